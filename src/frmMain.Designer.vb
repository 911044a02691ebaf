<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.btn01 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn02 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn03 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn04 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn05 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn06 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn07 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn08 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn09 = New KidsRegister.Extentions.NotSelectableButton
        Me.btn00 = New KidsRegister.Extentions.NotSelectableButton
        Me.btnDot = New KidsRegister.Extentions.NotSelectableButton
        Me.picParts = New System.Windows.Forms.PictureBox
        Me.lblLine1 = New System.Windows.Forms.Label
        Me.lblLine2 = New System.Windows.Forms.Label
        Me.lblLine3 = New System.Windows.Forms.Label
        Me.btnReset = New KidsRegister.Extentions.NotSelectableButton
        Me.btnSetting = New KidsRegister.Extentions.NotSelectableButton
        Me.btnEnd = New KidsRegister.Extentions.NotSelectableButton
        Me.picMain = New System.Windows.Forms.PictureBox
        Me.btnEnter = New KidsRegister.Extentions.NotSelectableButton
        Me.lblMessage = New System.Windows.Forms.Label
        Me.txtEnter = New System.Windows.Forms.TextBox
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.picParts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 18.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btn01, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btn02, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btn03, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btn04, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btn05, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btn06, 4, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btn07, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btn08, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btn09, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btn00, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnDot, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.picParts, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLine1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLine2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblLine3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnReset, 5, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSetting, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEnd, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.picMain, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEnter, 5, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMessage, 0, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(120, 8)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1032, 672)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btn01
        '
        Me.btn01.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn01.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn01.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num1
        Me.btn01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn01.Location = New System.Drawing.Point(291, 471)
        Me.btn01.Name = "btn01"
        Me.btn01.Size = New System.Drawing.Size(179, 94)
        Me.btn01.TabIndex = 1
        Me.btn01.TabStop = False
        Me.btn01.UseVisualStyleBackColor = False
        '
        'btn02
        '
        Me.btn02.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn02.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn02.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num2
        Me.btn02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn02.Location = New System.Drawing.Point(476, 471)
        Me.btn02.Name = "btn02"
        Me.btn02.Size = New System.Drawing.Size(179, 94)
        Me.btn02.TabIndex = 2
        Me.btn02.TabStop = False
        Me.btn02.UseVisualStyleBackColor = False
        '
        'btn03
        '
        Me.btn03.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn03.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn03.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num3
        Me.btn03.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn03.Location = New System.Drawing.Point(661, 471)
        Me.btn03.Name = "btn03"
        Me.btn03.Size = New System.Drawing.Size(179, 94)
        Me.btn03.TabIndex = 3
        Me.btn03.TabStop = False
        Me.btn03.UseVisualStyleBackColor = False
        '
        'btn04
        '
        Me.btn04.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn04.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn04.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num4
        Me.btn04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn04.Location = New System.Drawing.Point(291, 371)
        Me.btn04.Name = "btn04"
        Me.btn04.Size = New System.Drawing.Size(179, 94)
        Me.btn04.TabIndex = 4
        Me.btn04.TabStop = False
        Me.btn04.UseVisualStyleBackColor = False
        '
        'btn05
        '
        Me.btn05.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn05.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn05.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num5
        Me.btn05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn05.Location = New System.Drawing.Point(476, 371)
        Me.btn05.Name = "btn05"
        Me.btn05.Size = New System.Drawing.Size(179, 94)
        Me.btn05.TabIndex = 5
        Me.btn05.TabStop = False
        Me.btn05.UseVisualStyleBackColor = False
        '
        'btn06
        '
        Me.btn06.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn06.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn06.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num6
        Me.btn06.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn06.Location = New System.Drawing.Point(661, 371)
        Me.btn06.Name = "btn06"
        Me.btn06.Size = New System.Drawing.Size(179, 94)
        Me.btn06.TabIndex = 6
        Me.btn06.TabStop = False
        Me.btn06.UseVisualStyleBackColor = False
        '
        'btn07
        '
        Me.btn07.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn07.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn07.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num7
        Me.btn07.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn07.Location = New System.Drawing.Point(291, 271)
        Me.btn07.Name = "btn07"
        Me.btn07.Size = New System.Drawing.Size(179, 94)
        Me.btn07.TabIndex = 7
        Me.btn07.TabStop = False
        Me.btn07.UseVisualStyleBackColor = False
        '
        'btn08
        '
        Me.btn08.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn08.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn08.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num8
        Me.btn08.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn08.Location = New System.Drawing.Point(476, 271)
        Me.btn08.Name = "btn08"
        Me.btn08.Size = New System.Drawing.Size(179, 94)
        Me.btn08.TabIndex = 8
        Me.btn08.TabStop = False
        Me.btn08.UseVisualStyleBackColor = False
        '
        'btn09
        '
        Me.btn09.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn09.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn09.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num9
        Me.btn09.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btn09.Location = New System.Drawing.Point(661, 271)
        Me.btn09.Name = "btn09"
        Me.btn09.Size = New System.Drawing.Size(179, 94)
        Me.btn09.TabIndex = 9
        Me.btn09.TabStop = False
        Me.btn09.UseVisualStyleBackColor = False
        '
        'btn00
        '
        Me.btn00.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn00.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btn00.BackgroundImage = Global.KidsRegister.My.Resources.Resources.num0
        Me.btn00.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.TableLayoutPanel1.SetColumnSpan(Me.btn00, 2)
        Me.btn00.Location = New System.Drawing.Point(291, 571)
        Me.btn00.Name = "btn00"
        Me.btn00.Size = New System.Drawing.Size(364, 98)
        Me.btn00.TabIndex = 10
        Me.btn00.TabStop = False
        Me.btn00.UseVisualStyleBackColor = False
        '
        'btnDot
        '
        Me.btnDot.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDot.BackColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(92, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.btnDot.BackgroundImage = Global.KidsRegister.My.Resources.Resources.けす
        Me.btnDot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnDot.Location = New System.Drawing.Point(661, 571)
        Me.btnDot.Name = "btnDot"
        Me.btnDot.Size = New System.Drawing.Size(179, 98)
        Me.btnDot.TabIndex = 11
        Me.btnDot.TabStop = False
        Me.btnDot.UseVisualStyleBackColor = False
        '
        'picParts
        '
        Me.picParts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picParts.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.SetColumnSpan(Me.picParts, 2)
        Me.picParts.Location = New System.Drawing.Point(661, 3)
        Me.picParts.Name = "picParts"
        Me.TableLayoutPanel1.SetRowSpan(Me.picParts, 3)
        Me.picParts.Size = New System.Drawing.Size(368, 195)
        Me.picParts.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picParts.TabIndex = 16
        Me.picParts.TabStop = False
        '
        'lblLine1
        '
        Me.lblLine1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine1.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblLine1, 4)
        Me.lblLine1.Font = New System.Drawing.Font("HGｺﾞｼｯｸE", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine1.ForeColor = System.Drawing.Color.Cyan
        Me.lblLine1.Location = New System.Drawing.Point(3, 0)
        Me.lblLine1.Name = "lblLine1"
        Me.lblLine1.Size = New System.Drawing.Size(652, 67)
        Me.lblLine1.TabIndex = 21
        Me.lblLine1.Text = "いらっしゃいませ"
        Me.lblLine1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLine2
        '
        Me.lblLine2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine2.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblLine2, 4)
        Me.lblLine2.Font = New System.Drawing.Font("HGｺﾞｼｯｸE", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine2.ForeColor = System.Drawing.Color.Cyan
        Me.lblLine2.Location = New System.Drawing.Point(3, 67)
        Me.lblLine2.Name = "lblLine2"
        Me.lblLine2.Size = New System.Drawing.Size(652, 67)
        Me.lblLine2.TabIndex = 22
        Me.lblLine2.Text = "あいう　　12345"
        Me.lblLine2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLine3
        '
        Me.lblLine3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLine3.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblLine3, 4)
        Me.lblLine3.Font = New System.Drawing.Font("HGｺﾞｼｯｸE", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLine3.ForeColor = System.Drawing.Color.Cyan
        Me.lblLine3.Location = New System.Drawing.Point(3, 134)
        Me.lblLine3.Name = "lblLine3"
        Me.lblLine3.Size = New System.Drawing.Size(652, 67)
        Me.lblLine3.TabIndex = 23
        Me.lblLine3.Text = "か　　　　12345"
        Me.lblLine3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnReset
        '
        Me.btnReset.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(39, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(147, Byte), Integer))
        Me.btnReset.BackgroundImage = Global.KidsRegister.My.Resources.Resources.はじめから
        Me.btnReset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnReset.Location = New System.Drawing.Point(846, 271)
        Me.btnReset.Name = "btnReset"
        Me.TableLayoutPanel1.SetRowSpan(Me.btnReset, 2)
        Me.btnReset.Size = New System.Drawing.Size(183, 194)
        Me.btnReset.TabIndex = 13
        Me.btnReset.TabStop = False
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'btnSetting
        '
        Me.btnSetting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetting.BackColor = System.Drawing.Color.FromArgb(CType(CType(174, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(168, Byte), Integer))
        Me.btnSetting.BackgroundImage = Global.KidsRegister.My.Resources.Resources.せってい
        Me.btnSetting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnSetting.Location = New System.Drawing.Point(147, 571)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(138, 98)
        Me.btnSetting.TabIndex = 14
        Me.btnSetting.TabStop = False
        Me.btnSetting.UseVisualStyleBackColor = False
        '
        'btnEnd
        '
        Me.btnEnd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(126, Byte), Integer), CType(CType(123, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.btnEnd.BackgroundImage = Global.KidsRegister.My.Resources.Resources.おわり
        Me.btnEnd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnEnd.Location = New System.Drawing.Point(3, 571)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(138, 98)
        Me.btnEnd.TabIndex = 15
        Me.btnEnd.TabStop = False
        Me.btnEnd.UseVisualStyleBackColor = False
        '
        'picMain
        '
        Me.picMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.SetColumnSpan(Me.picMain, 2)
        Me.picMain.Image = Global.KidsRegister.My.Resources.Resources.KidsRegister
        Me.picMain.Location = New System.Drawing.Point(3, 271)
        Me.picMain.Name = "picMain"
        Me.TableLayoutPanel1.SetRowSpan(Me.picMain, 3)
        Me.picMain.Size = New System.Drawing.Size(282, 294)
        Me.picMain.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMain.TabIndex = 21
        Me.picMain.TabStop = False
        '
        'btnEnter
        '
        Me.btnEnter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnter.BackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(193, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.btnEnter.BackgroundImage = Global.KidsRegister.My.Resources.Resources.けってい
        Me.btnEnter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnEnter.Location = New System.Drawing.Point(846, 471)
        Me.btnEnter.Name = "btnEnter"
        Me.TableLayoutPanel1.SetRowSpan(Me.btnEnter, 2)
        Me.btnEnter.Size = New System.Drawing.Size(183, 198)
        Me.btnEnter.TabIndex = 12
        Me.btnEnter.TabStop = False
        Me.btnEnter.UseVisualStyleBackColor = False
        '
        'lblMessage
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.lblMessage, 6)
        Me.lblMessage.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Crimson
        Me.lblMessage.Location = New System.Drawing.Point(3, 201)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(1026, 63)
        Me.lblMessage.TabIndex = 24
        Me.lblMessage.Text = "バーコードをよんでね。バーコードをよまずに決定ボタンをおすと、ごうけいがひょうじされるよ。"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEnter
        '
        Me.txtEnter.BackColor = System.Drawing.Color.LavenderBlush
        Me.txtEnter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEnter.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEnter.ForeColor = System.Drawing.Color.LavenderBlush
        Me.txtEnter.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtEnter.Location = New System.Drawing.Point(1160, 16)
        Me.txtEnter.Name = "txtEnter"
        Me.txtEnter.Size = New System.Drawing.Size(88, 11)
        Me.txtEnter.TabIndex = 0
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(26.0!, 48.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(251, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1274, 691)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.txtEnter)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(13, 12, 13, 12)
        Me.Name = "frmMain"
        Me.Text = "KidsRegister"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.picParts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btn01 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn02 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn03 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn04 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn05 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn06 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn07 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn08 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn09 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btn00 As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnEnter As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnDot As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnSetting As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnEnd As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents picParts As System.Windows.Forms.PictureBox
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents lblLine3 As System.Windows.Forms.Label
    Friend WithEvents txtEnter As System.Windows.Forms.TextBox
    Friend WithEvents btnReset As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents picMain As System.Windows.Forms.PictureBox
    Friend WithEvents lblMessage As System.Windows.Forms.Label

End Class
