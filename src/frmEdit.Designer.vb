<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEdit))
        Me.lblMessage = New System.Windows.Forms.Label
        Me.txtParts = New System.Windows.Forms.TextBox
        Me.picParts = New System.Windows.Forms.PictureBox
        Me.lblPicture = New System.Windows.Forms.Label
        Me.btnDelPicture = New KidsRegister.Extentions.NotSelectableButton
        Me.btnNext = New KidsRegister.Extentions.NotSelectableButton
        Me.btnPre = New KidsRegister.Extentions.NotSelectableButton
        CType(Me.picParts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.ForeColor = System.Drawing.Color.Blue
        Me.lblMessage.Location = New System.Drawing.Point(8, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(376, 88)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "バーコードを読み取ってください"
        '
        'txtParts
        '
        Me.txtParts.Font = New System.Drawing.Font("HGｺﾞｼｯｸE", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtParts.Location = New System.Drawing.Point(40, 104)
        Me.txtParts.Name = "txtParts"
        Me.txtParts.Size = New System.Drawing.Size(304, 34)
        Me.txtParts.TabIndex = 1
        Me.txtParts.Text = "1234567890123"
        '
        'picParts
        '
        Me.picParts.BackColor = System.Drawing.Color.White
        Me.picParts.Location = New System.Drawing.Point(48, 96)
        Me.picParts.Name = "picParts"
        Me.picParts.Size = New System.Drawing.Size(288, 152)
        Me.picParts.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picParts.TabIndex = 4
        Me.picParts.TabStop = False
        '
        'lblPicture
        '
        Me.lblPicture.BackColor = System.Drawing.Color.White
        Me.lblPicture.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPicture.ForeColor = System.Drawing.Color.Gray
        Me.lblPicture.Location = New System.Drawing.Point(96, 136)
        Me.lblPicture.Name = "lblPicture"
        Me.lblPicture.Size = New System.Drawing.Size(192, 56)
        Me.lblPicture.TabIndex = 5
        Me.lblPicture.Text = "ここに画像をドラッグ&&ドロップしてください。"
        '
        'btnDelPicture
        '
        Me.btnDelPicture.BackColor = System.Drawing.Color.DeepSkyBlue
        Me.btnDelPicture.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDelPicture.Location = New System.Drawing.Point(48, 248)
        Me.btnDelPicture.Name = "btnDelPicture"
        Me.btnDelPicture.Size = New System.Drawing.Size(288, 32)
        Me.btnDelPicture.TabIndex = 6
        Me.btnDelPicture.Text = "この画像を使用しない"
        Me.btnDelPicture.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnNext.Location = New System.Drawing.Point(256, 296)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(128, 48)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = "次へ >>"
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'btnPre
        '
        Me.btnPre.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnPre.Location = New System.Drawing.Point(128, 296)
        Me.btnPre.Name = "btnPre"
        Me.btnPre.Size = New System.Drawing.Size(128, 48)
        Me.btnPre.TabIndex = 2
        Me.btnPre.Text = "<< 戻る"
        Me.btnPre.UseVisualStyleBackColor = False
        '
        'frmEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 27.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(394, 355)
        Me.Controls.Add(Me.btnDelPicture)
        Me.Controls.Add(Me.lblPicture)
        Me.Controls.Add(Me.picParts)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPre)
        Me.Controls.Add(Me.txtParts)
        Me.Controls.Add(Me.lblMessage)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(8, 6, 8, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEdit"
        Me.Text = "商品の追加"
        CType(Me.picParts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents txtParts As System.Windows.Forms.TextBox
    Friend WithEvents btnPre As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnNext As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents picParts As System.Windows.Forms.PictureBox
    Friend WithEvents lblPicture As System.Windows.Forms.Label
    Friend WithEvents btnDelPicture As KidsRegister.Extentions.NotSelectableButton

End Class
