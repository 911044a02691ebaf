<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage01 = New System.Windows.Forms.Label
        Me.lblPassword = New System.Windows.Forms.Label
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtNewPassword = New System.Windows.Forms.TextBox
        Me.lblNewPassword = New System.Windows.Forms.Label
        Me.lblMessage02 = New System.Windows.Forms.Label
        Me.txtConfirmPassword = New System.Windows.Forms.TextBox
        Me.lblConfirmPassword = New System.Windows.Forms.Label
        Me.btnCancel = New KidsRegister.Extentions.NotSelectableButton
        Me.btnOK = New KidsRegister.Extentions.NotSelectableButton
        Me.btnChange = New KidsRegister.Extentions.NotSelectableButton
        Me.SuspendLayout()
        '
        'lblMessage01
        '
        Me.lblMessage01.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage01.ForeColor = System.Drawing.Color.Blue
        Me.lblMessage01.Location = New System.Drawing.Point(8, 16)
        Me.lblMessage01.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblMessage01.Name = "lblMessage01"
        Me.lblMessage01.Size = New System.Drawing.Size(408, 64)
        Me.lblMessage01.TabIndex = 0
        Me.lblMessage01.Text = "お子様が設定操作を行わないよう" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "パスワードを設定してください。"
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(8, 88)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(208, 32)
        Me.lblPassword.TabIndex = 1
        Me.lblPassword.Text = "変更前パスワード"
        '
        'txtPassword
        '
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPassword.Location = New System.Drawing.Point(216, 88)
        Me.txtPassword.MaxLength = 12
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(280, 34)
        Me.txtPassword.TabIndex = 2
        '
        'txtNewPassword
        '
        Me.txtNewPassword.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtNewPassword.Location = New System.Drawing.Point(216, 128)
        Me.txtNewPassword.MaxLength = 12
        Me.txtNewPassword.Name = "txtNewPassword"
        Me.txtNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPassword.Size = New System.Drawing.Size(280, 34)
        Me.txtNewPassword.TabIndex = 4
        '
        'lblNewPassword
        '
        Me.lblNewPassword.Location = New System.Drawing.Point(8, 128)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.Size = New System.Drawing.Size(208, 32)
        Me.lblNewPassword.TabIndex = 3
        Me.lblNewPassword.Text = "新しいパスワード"
        '
        'lblMessage02
        '
        Me.lblMessage02.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage02.ForeColor = System.Drawing.Color.Blue
        Me.lblMessage02.Location = New System.Drawing.Point(8, 216)
        Me.lblMessage02.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblMessage02.Name = "lblMessage02"
        Me.lblMessage02.Size = New System.Drawing.Size(456, 40)
        Me.lblMessage02.TabIndex = 7
        Me.lblMessage02.Text = "設定操作は保護者の方が行ってください。"
        '
        'txtConfirmPassword
        '
        Me.txtConfirmPassword.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtConfirmPassword.Location = New System.Drawing.Point(216, 168)
        Me.txtConfirmPassword.MaxLength = 12
        Me.txtConfirmPassword.Name = "txtConfirmPassword"
        Me.txtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtConfirmPassword.Size = New System.Drawing.Size(280, 34)
        Me.txtConfirmPassword.TabIndex = 6
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.Location = New System.Drawing.Point(8, 168)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.Size = New System.Drawing.Size(208, 32)
        Me.lblConfirmPassword.TabIndex = 5
        Me.lblConfirmPassword.Text = "パスワードの確認"
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(288, 256)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(128, 48)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnOK.Location = New System.Drawing.Point(136, 256)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(128, 48)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnChange
        '
        Me.btnChange.BackColor = System.Drawing.Color.Aquamarine
        Me.btnChange.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnChange.ForeColor = System.Drawing.Color.Blue
        Me.btnChange.Location = New System.Drawing.Point(424, 8)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(120, 56)
        Me.btnChange.TabIndex = 8
        Me.btnChange.Text = "パスワードの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "変更"
        Me.btnChange.UseVisualStyleBackColor = False
        '
        'frmPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 27.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.ClientSize = New System.Drawing.Size(554, 315)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtConfirmPassword)
        Me.Controls.Add(Me.lblConfirmPassword)
        Me.Controls.Add(Me.lblMessage02)
        Me.Controls.Add(Me.txtNewPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.btnChange)
        Me.Controls.Add(Me.lblMessage01)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(6, 7, 6, 7)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "パスワード"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage01 As System.Windows.Forms.Label
    Friend WithEvents btnChange As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPassword As System.Windows.Forms.Label
    Friend WithEvents lblMessage02 As System.Windows.Forms.Label
    Friend WithEvents txtConfirmPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblConfirmPassword As System.Windows.Forms.Label
    Friend WithEvents btnCancel As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnOK As KidsRegister.Extentions.NotSelectableButton
End Class
