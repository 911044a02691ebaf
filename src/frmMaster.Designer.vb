<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMaster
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
        Me.dgvMaster = New System.Windows.Forms.DataGridView
        Me.colPartsNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPartsName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPicture = New System.Windows.Forms.DataGridViewImageColumn
        Me.colPicturePath = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAdd = New KidsRegister.Extentions.NotSelectableButton
        Me.btnEdit = New KidsRegister.Extentions.NotSelectableButton
        Me.btnClose = New KidsRegister.Extentions.NotSelectableButton
        CType(Me.dgvMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvMaster
        '
        Me.dgvMaster.AllowUserToAddRows = False
        Me.dgvMaster.AllowUserToDeleteRows = False
        Me.dgvMaster.BackgroundColor = System.Drawing.Color.White
        Me.dgvMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPartsNo, Me.colPartsName, Me.colPrice, Me.colPicture, Me.colPicturePath})
        Me.dgvMaster.Location = New System.Drawing.Point(8, 8)
        Me.dgvMaster.MultiSelect = False
        Me.dgvMaster.Name = "dgvMaster"
        Me.dgvMaster.ReadOnly = True
        Me.dgvMaster.RowHeadersVisible = False
        Me.dgvMaster.RowTemplate.Height = 64
        Me.dgvMaster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMaster.Size = New System.Drawing.Size(776, 480)
        Me.dgvMaster.TabIndex = 0
        '
        'colPartsNo
        '
        Me.colPartsNo.HeaderText = "バーコード"
        Me.colPartsNo.Name = "colPartsNo"
        Me.colPartsNo.Width = 200
        '
        'colPartsName
        '
        Me.colPartsName.HeaderText = "商品名"
        Me.colPartsName.Name = "colPartsName"
        Me.colPartsName.Width = 280
        '
        'colPrice
        '
        Me.colPrice.HeaderText = "ねだん"
        Me.colPrice.Name = "colPrice"
        '
        'colPicture
        '
        Me.colPicture.HeaderText = "画像"
        Me.colPicture.ImageLayout = System.Windows.Forms.DataGridViewImageCellLayout.Zoom
        Me.colPicture.Name = "colPicture"
        Me.colPicture.Width = 170
        '
        'colPicturePath
        '
        Me.colPicturePath.HeaderText = "画像ファイル"
        Me.colPicturePath.Name = "colPicturePath"
        Me.colPicturePath.Visible = False
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnAdd.Location = New System.Drawing.Point(8, 496)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(128, 48)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "追加"
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnEdit.Location = New System.Drawing.Point(144, 496)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(128, 48)
        Me.btnEdit.TabIndex = 2
        Me.btnEdit.Text = "変更"
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.DodgerBlue
        Me.btnClose.Location = New System.Drawing.Point(656, 496)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(128, 48)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(14.0!, 27.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(792, 553)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.dgvMaster)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(8, 6, 8, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "商品の登録"
        CType(Me.dgvMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvMaster As System.Windows.Forms.DataGridView
    Friend WithEvents colPartsNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPartsName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPicture As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colPicturePath As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAdd As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnEdit As KidsRegister.Extentions.NotSelectableButton
    Friend WithEvents btnClose As KidsRegister.Extentions.NotSelectableButton
End Class
