''' <summary>
''' Runs a password dialog in one of three layouts chosen by DispMode: plain entry, change of
''' password, or first registration. Load shows the layout for the current DispMode, and btnChange
''' can switch to the change layout later. OK runs the matching check against
''' gblTypSetting.SetPassword, the value ReadIniFile loads. The change and registration checks store
''' the new password and call WriteIniFile. A passed check closes the form with DialogResult OK, a
''' failed one keeps it open, and Cancel closes it with DialogResult Cancel.
''' </summary>
Public Class frmPassword
    ''' <summary>
    ''' 表示モード
    ''' </summary>
    ''' <remarks></remarks>
    Public DispMode As Int32

    ''' <summary>
    ''' 表示：通常
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Disp_Normal()
        '表示モード
        Me.DispMode = PW_INPUT

        'メッセージ
        Me.lblMessage01.Text = "パスワードを入力してください。"

        'パスワード
        Me.lblPassword.Visible = True
        ' Each layout sets this label's text again because Disp_Change relabels the same box as
        ' the current password.
        Me.lblPassword.Text = "パスワード"
        ' Every layout clears all three boxes, so text typed before a switch through btnChange
        ' does not carry over.
        Me.txtPassword.Text = ""
        Me.txtPassword.Visible = True

        '新しいパスワード
        Me.lblNewPassword.Visible = False
        Me.txtNewPassword.Text = ""
        Me.txtNewPassword.Visible = False

        'パスワード入力確認
        Me.lblConfirmPassword.Visible = False
        Me.txtConfirmPassword.Text = ""
        Me.txtConfirmPassword.Visible = False

        'パスワード変更
        Me.btnChange.Visible = True

        'フォーカス
        Me.txtPassword.Select()
    End Sub

    ''' <summary>
    ''' 表示：パスワード変更
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Disp_Change()
        '表示モード
        Me.DispMode = PW_CHANGE

        'メッセージ
        Me.lblMessage01.Text = "パスワードを変更します。"

        'パスワード
        Me.lblPassword.Visible = True
        ' In change mode this box holds the current password, which PWCheck_Change compares with
        ' the stored one.
        Me.lblPassword.Text = "変更前パスワード"
        Me.txtPassword.Text = ""
        Me.txtPassword.Visible = True

        '新しいパスワード
        Me.lblNewPassword.Visible = True
        Me.txtNewPassword.Text = ""
        Me.txtNewPassword.Visible = True

        'パスワード確認
        Me.lblConfirmPassword.Visible = True
        Me.txtConfirmPassword.Text = ""
        Me.txtConfirmPassword.Visible = True

        'パスワード変更
        Me.btnChange.Visible = False

        'フォーカス
        Me.txtPassword.Select()
    End Sub

    ''' <summary>
    ''' 表示：新規登録
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Disp_NewEnt()
        '表示モード
        Me.DispMode = PW_NEWENT

        'メッセージ
        Me.lblMessage01.Text = "お子様が設定操作を行わないよう" & Environment.NewLine & _
            "パスワードを設定してください。"

        'パスワード
        Me.lblPassword.Visible = False
        ' Registration has no current password, so this box is hidden, PWCheck_NewEnt never reads
        ' it, and focus goes to txtNewPassword instead.
        Me.txtPassword.Text = ""
        Me.txtPassword.Visible = False

        '新しいパスワード
        Me.lblNewPassword.Visible = True
        Me.txtNewPassword.Text = ""
        Me.txtNewPassword.Visible = True

        'パスワード確認
        Me.lblConfirmPassword.Visible = True
        Me.txtConfirmPassword.Text = ""
        Me.txtConfirmPassword.Visible = True

        'パスワード変更
        Me.btnChange.Visible = False

        'フォーカス
        Me.txtNewPassword.Select()
    End Sub

    ''' <summary>
    ''' パスワードチェック：通常
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PWCheck_Normal() As Boolean
        ' Empty input is rejected before the comparison, so it is reported as missing rather than
        ' wrong.
        If String.IsNullOrEmpty(Me.txtPassword.Text) Then
            MessageBox.Show("パスワードを入力してください。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ''パスワードチェック
        If gblTypSetting.SetPassword = Me.txtPassword.Text Then
            ' Compares exactly with the decrypted value that ReadIniFile left in gblTypSetting.
            Return True
        Else
            MessageBox.Show("パスワードが違います。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    ''' <summary>
    ''' パスワードチェック：変更
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PWCheck_Change() As Boolean
        ''パスワード入力チェック
        If String.IsNullOrEmpty(Me.txtPassword.Text) Then
            ' The boxes are checked in order, current then new then confirm. The first empty one
            ' shows its message and ends the check, so only one message appears.
            MessageBox.Show("変更前パスワードを入力してください。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If String.IsNullOrEmpty(Me.txtNewPassword.Text) Then
            MessageBox.Show("新しいパスワードを入力してください。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If String.IsNullOrEmpty(Me.txtConfirmPassword.Text) Then
            MessageBox.Show("パスワードの確認を入力してください。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ''パスワードチェック
        If gblTypSetting.SetPassword <> Me.txtPassword.Text Then
            ' The current password is verified before new and confirm are compared, so a wrong
            ' current password is reported even when the new entries also differ.
            MessageBox.Show("変更前パスワードが違います。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ''新しいパスワード版チェック
        If Me.txtNewPassword.Text = Me.txtConfirmPassword.Text Then
            'INIファイルに書み込み
            gblTypSetting.SetPassword = Me.txtNewPassword.Text
            ' SetPassword is changed in memory first because WriteIniFile writes every setting
            ' from gblTypSetting, including ShowMes.
            IniFileIO.WriteIniFile()
            ' WriteIniFile's result is not checked. A failed write shows only its own warning, and
            ' the dialog still closes with OK.
            Return True
        Else
            ' On a mismatch the stored password is not touched and the form stays open for another
            ' try.
            MessageBox.Show("新しいパスワードとパスワードの確認が異なります。", _
                            "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    ''' <summary>
    ''' パスワードチェック：新規
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function PWCheck_NewEnt() As Boolean
        ''パスワード入力チェック
        If String.IsNullOrEmpty(Me.txtNewPassword.Text) Then
            ' Only the new and confirm boxes are checked, because registration has no current
            ' password.
            MessageBox.Show("新しいパスワードを入力してください。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If String.IsNullOrEmpty(Me.txtConfirmPassword.Text) Then
            MessageBox.Show("パスワードの確認を入力してください。", "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        ''新しいパスワード版チェック
        If Me.txtNewPassword.Text = Me.txtConfirmPassword.Text Then
            'INIファイルに書み込み
            gblTypSetting.SetPassword = Me.txtNewPassword.Text

            'INIファイル書き込み
            IniFileIO.WriteIniFile()
            Return True
        Else
            MessageBox.Show("新しいパスワードとパスワードの確認が異なります。", _
                            "パスワード入力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    ''' <summary>
    ''' 画面読込時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load reads DispMode, so the caller must set it before showing the form. Any value other
        ' than PW_CHANGE or PW_NEWENT gets the plain entry layout.
        Select Case DispMode
            Case PW_CHANGE
                'パスワード変更用表示
                Disp_Change()

            Case PW_NEWENT
                '新規登録用表示
                Disp_NewEnt()

            Case Else
                '通常用表示
                Disp_Normal()
        End Select
    End Sub

    ''' <summary>
    ''' パスワード変更ボタンクリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click
        'パスワード変更用表示
        Call Disp_Change()
    End Sub

    ''' <summary>
    ''' ＯＫボタンクリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Uses DispMode as it is now, which btnChange may have switched to PW_CHANGE after Load.
        Select Case DispMode
            Case PW_CHANGE
                If PWCheck_Change() Then
                    'パスワード変更用表示
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    ' The form closes only after a check passes. Each failing check has already
                    ' shown its own message.
                    Me.Close()
                End If

            Case PW_NEWENT
                If PWCheck_NewEnt() Then
                    '新規登録用表示
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If

            Case Else
                If PWCheck_Normal() Then
                    '通常用表示
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' キャンセルボタンクリック時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is saved here. Settings change only when a check run by OK succeeds.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' テキスト変更時処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged, txtNewPassword.TextChanged, txtConfirmPassword.TextChanged
        ' One handler serves all three boxes, and sender tells which box raised the event. The
        ' cast holds because only TextBox events are wired to this handler.
        Dim txt As TextBox = CType(sender, TextBox)

        '半角英数チェック
        fncTextBoxAbcNumCheck(txt, "")
    End Sub

End Class
