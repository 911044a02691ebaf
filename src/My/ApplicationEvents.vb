Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' 終了時処理: ダイアログの既定インスタンスを破棄し、ファイナライザに残さない
        ''' </summary>
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown
            ' Setting each default instance to Nothing makes My.Forms dispose it, so no dialog is
            ' left undisposed for the finalizer when the application exits.
            My.Forms.frmEdit = Nothing
            My.Forms.frmMaster = Nothing
            My.Forms.frmPassword = Nothing
            My.Forms.frmMessage = Nothing
            My.Forms.frmAlarm = Nothing
        End Sub

    End Class

End Namespace
