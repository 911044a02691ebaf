<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class frmAlarm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarm))
        Me.lblMessage01 = New System.Windows.Forms.Label
        Me.lblMessage02 = New System.Windows.Forms.Label
        Me.lblMessage03 = New System.Windows.Forms.Label
        Me.lblMessage04 = New System.Windows.Forms.Label
        Me.lblMessage05 = New System.Windows.Forms.Label
        Me.chkMessage = New System.Windows.Forms.CheckBox
        Me.lblNo01 = New System.Windows.Forms.Label
        Me.lblNo02 = New System.Windows.Forms.Label
        Me.lblNo03 = New System.Windows.Forms.Label
        Me.pnlAlarm = New System.Windows.Forms.Panel
        Me.picAlarm01 = New System.Windows.Forms.PictureBox
        Me.btnOK = New KidsRegister.Extentions.NotSelectableButton
        Me.pnlAlarm.SuspendLayout()
        CType(Me.picAlarm01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage01
        '
        Me.lblMessage01.Location = New System.Drawing.Point(0, 0)
        Me.lblMessage01.Name = "lblMessage01"
        Me.lblMessage01.Size = New System.Drawing.Size(1072, 40)
        Me.lblMessage01.TabIndex = 0
        Me.lblMessage01.Text = "保護者の方へ"
        Me.lblMessage01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage02
        '
        Me.lblMessage02.Location = New System.Drawing.Point(0, 48)
        Me.lblMessage02.Name = "lblMessage02"
        Me.lblMessage02.Size = New System.Drawing.Size(1072, 64)
        Me.lblMessage02.TabIndex = 1
        Me.lblMessage02.Text = "KidsRegisterをダウンロードいただきありがとうございます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ご使用にあたり、以下の内容にご注意くだ" & _
            "さい。"
        Me.lblMessage02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMessage03
        '
        Me.lblMessage03.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage03.ForeColor = System.Drawing.Color.Red
        Me.lblMessage03.Location = New System.Drawing.Point(48, 120)
        Me.lblMessage03.Name = "lblMessage03"
        Me.lblMessage03.Size = New System.Drawing.Size(1016, 56)
        Me.lblMessage03.TabIndex = 2
        Me.lblMessage03.Text = "お子様が本ソフト、パソコン、スキャナをご使用になる際は、保護者の管理の下でのご" & _
            "使用をお願いします。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "パソコンや、データ等の破損に関しては責任を負いかねますのであ" & _
            "らかじめご了承ください。"
        '
        'lblMessage04
        '
        Me.lblMessage04.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage04.ForeColor = System.Drawing.Color.Red
        Me.lblMessage04.Location = New System.Drawing.Point(40, 64)
        Me.lblMessage04.Name = "lblMessage04"
        Me.lblMessage04.Size = New System.Drawing.Size(1016, 176)
        Me.lblMessage04.TabIndex = 3
        Me.lblMessage04.Text = resources.GetString("lblMessage04.Text")
        '
        'lblMessage05
        '
        Me.lblMessage05.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage05.ForeColor = System.Drawing.Color.Red
        Me.lblMessage05.Location = New System.Drawing.Point(40, 472)
        Me.lblMessage05.Name = "lblMessage05"
        Me.lblMessage05.Size = New System.Drawing.Size(1024, 40)
        Me.lblMessage05.TabIndex = 4
        Me.lblMessage05.Text = "その他、スキャナの取扱説明書にある注意事項をお守りください。"
        '
        'chkMessage
        '
        Me.chkMessage.AutoSize = True
        Me.chkMessage.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkMessage.Location = New System.Drawing.Point(32, 656)
        Me.chkMessage.Name = "chkMessage"
        Me.chkMessage.Size = New System.Drawing.Size(260, 20)
        Me.chkMessage.TabIndex = 5
        Me.chkMessage.Text = "次回からこのメッセージを表示しない。"
        Me.chkMessage.UseVisualStyleBackColor = True
        '
        'lblNo01
        '
        Me.lblNo01.AutoSize = True
        Me.lblNo01.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNo01.Location = New System.Drawing.Point(0, 8)
        Me.lblNo01.Name = "lblNo01"
        Me.lblNo01.Size = New System.Drawing.Size(42, 24)
        Me.lblNo01.TabIndex = 7
        Me.lblNo01.Text = "１．"
        '
        'lblNo02
        '
        Me.lblNo02.AutoSize = True
        Me.lblNo02.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNo02.Location = New System.Drawing.Point(0, 64)
        Me.lblNo02.Name = "lblNo02"
        Me.lblNo02.Size = New System.Drawing.Size(38, 24)
        Me.lblNo02.TabIndex = 8
        Me.lblNo02.Text = "2．"
        '
        'lblNo03
        '
        Me.lblNo03.AutoSize = True
        Me.lblNo03.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNo03.Location = New System.Drawing.Point(0, 472)
        Me.lblNo03.Name = "lblNo03"
        Me.lblNo03.Size = New System.Drawing.Size(38, 24)
        Me.lblNo03.TabIndex = 9
        Me.lblNo03.Text = "3．"
        '
        'pnlAlarm
        '
        Me.pnlAlarm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAlarm.Controls.Add(Me.lblMessage04)
        Me.pnlAlarm.Controls.Add(Me.picAlarm01)
        Me.pnlAlarm.Controls.Add(Me.lblMessage05)
        Me.pnlAlarm.Controls.Add(Me.lblNo01)
        Me.pnlAlarm.Controls.Add(Me.lblNo02)
        Me.pnlAlarm.Controls.Add(Me.lblNo03)
        Me.pnlAlarm.Location = New System.Drawing.Point(0, 112)
        Me.pnlAlarm.Name = "pnlAlarm"
        Me.pnlAlarm.Size = New System.Drawing.Size(1072, 520)
        Me.pnlAlarm.TabIndex = 10
        '
        'picAlarm01
        '
        Me.picAlarm01.BackColor = System.Drawing.Color.White
        Me.picAlarm01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picAlarm01.Image = Global.KidsRegister.My.Resources.Resources.禁止イラスト
        Me.picAlarm01.Location = New System.Drawing.Point(360, 240)
        Me.picAlarm01.Name = "picAlarm01"
        Me.picAlarm01.Size = New System.Drawing.Size(368, 216)
        Me.picAlarm01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picAlarm01.TabIndex = 10
        Me.picAlarm01.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnOK.Location = New System.Drawing.Point(936, 640)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(128, 48)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "ＯＫ"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'frmAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 27.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.ClientSize = New System.Drawing.Size(1074, 691)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblMessage03)
        Me.Controls.Add(Me.lblMessage02)
        Me.Controls.Add(Me.pnlAlarm)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkMessage)
        Me.Controls.Add(Me.lblMessage01)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(7)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ご使用になる前に"
        Me.TopMost = True
        Me.pnlAlarm.ResumeLayout(False)
        Me.pnlAlarm.PerformLayout()
        CType(Me.picAlarm01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblMessage01 As System.Windows.Forms.Label
    Friend WithEvents lblMessage02 As System.Windows.Forms.Label
    Friend WithEvents lblMessage03 As System.Windows.Forms.Label
    Friend WithEvents lblMessage04 As System.Windows.Forms.Label
    Friend WithEvents lblMessage05 As System.Windows.Forms.Label
    Friend WithEvents chkMessage As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents lblNo01 As System.Windows.Forms.Label
    Friend WithEvents lblNo02 As System.Windows.Forms.Label
    Friend WithEvents lblNo03 As System.Windows.Forms.Label
    Friend WithEvents pnlAlarm As System.Windows.Forms.Panel
    Friend WithEvents picAlarm01 As System.Windows.Forms.PictureBox
End Class
