''' <summary>
''' Shows one of three messages chosen by DispMessage when the form loads, with its matching
''' furigana label, and closes on the button or Enter.
''' </summary>
Public Class frmMessage
    ''' <summary>
    ''' Set this before showing the form, because Load reads it only once.
    ''' </summary>
    Public DispMessage As Integer
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmMessage_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' vbCr is the character Enter sends.
        If e.KeyChar = vbCr Then
            Me.Close()
        End If
    End Sub

    Private Sub frmMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hides all three labels first so at most one furigana label shows.
        lblFurigana01.Visible = False
        lblFurigana02.Visible = False
        lblFurigana03.Visible = False
        Select Case DispMessage
            Case MSG_NOINPUT
                lblMessage.Text = "まだなにも買ってないよ"
                lblFurigana02.Visible = True
            Case MSG_SHORTAGE
                lblMessage.Text = "お金がたりないよ"
                lblFurigana01.Visible = True
            Case MSG_CANNOTUSE
                lblMessage.Text = "割引できないよ"
                lblFurigana03.Visible = True

            ' Unknown codes show placeholder text with no furigana.
            Case Else
                lblMessage.Text = "？？？"
        End Select

    End Sub
End Class
