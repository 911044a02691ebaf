''' <summary>
''' Closes the alarm dialog, first setting ShowMes to 0 and saving the ini file when the checkbox is
''' ticked.
''' </summary>
Public Class frmAlarm

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        If chkMessage.Checked Then
            IniFileIO.gblTypSetting.ShowMes = 0
            IniFileIO.WriteIniFile()
        End If
        Me.Close()
    End Sub
End Class
