<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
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
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.pnlBack = New System.Windows.Forms.Panel()
        Me.lblFurigana02 = New System.Windows.Forms.Label()
        Me.lblFurigana01 = New System.Windows.Forms.Label()
        Me.btnClose = New KidsRegister.Extentions.NotSelectableButton()
        Me.lblFurigana03 = New System.Windows.Forms.Label()
        Me.pnlBack.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(8, 32)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(552, 48)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "割引できないよ"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBack
        '
        Me.pnlBack.BackColor = System.Drawing.Color.White
        Me.pnlBack.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBack.Controls.Add(Me.lblFurigana03)
        Me.pnlBack.Controls.Add(Me.lblFurigana02)
        Me.pnlBack.Controls.Add(Me.lblFurigana01)
        Me.pnlBack.Controls.Add(Me.lblMessage)
        Me.pnlBack.Location = New System.Drawing.Point(0, 0)
        Me.pnlBack.Name = "pnlBack"
        Me.pnlBack.Size = New System.Drawing.Size(568, 168)
        Me.pnlBack.TabIndex = 2
        '
        'lblFurigana02
        '
        Me.lblFurigana02.AutoSize = True
        Me.lblFurigana02.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFurigana02.Location = New System.Drawing.Point(264, 8)
        Me.lblFurigana02.Name = "lblFurigana02"
        Me.lblFurigana02.Size = New System.Drawing.Size(24, 16)
        Me.lblFurigana02.TabIndex = 2
        Me.lblFurigana02.Text = "か"
        '
        'lblFurigana01
        '
        Me.lblFurigana01.AutoSize = True
        Me.lblFurigana01.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFurigana01.Location = New System.Drawing.Point(144, 8)
        Me.lblFurigana01.Name = "lblFurigana01"
        Me.lblFurigana01.Size = New System.Drawing.Size(40, 16)
        Me.lblFurigana01.TabIndex = 1
        Me.lblFurigana01.Text = "かね"
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.Location = New System.Drawing.Point(152, 104)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(264, 56)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "✖"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'lblFurigana03
        '
        Me.lblFurigana03.AutoSize = True
        Me.lblFurigana03.Font = New System.Drawing.Font("HG丸ｺﾞｼｯｸM-PRO", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFurigana03.Location = New System.Drawing.Point(120, 8)
        Me.lblFurigana03.Name = "lblFurigana03"
        Me.lblFurigana03.Size = New System.Drawing.Size(72, 16)
        Me.lblFurigana03.TabIndex = 3
        Me.lblFurigana03.Text = "わりびき"
        '
        'frmMessage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(26.0!, 48.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 171)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pnlBack)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMessage"
        Me.TopMost = True
        Me.pnlBack.ResumeLayout(False)
        Me.pnlBack.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnClose As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents pnlBack As System.Windows.Forms.Panel
    Friend WithEvents lblFurigana02 As System.Windows.Forms.Label
    Friend WithEvents lblFurigana01 As System.Windows.Forms.Label
    Friend WithEvents lblFurigana03 As System.Windows.Forms.Label

End Class
