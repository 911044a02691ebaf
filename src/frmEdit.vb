' Walks the user through a four-step wizard that collects a product's barcode, name, price and
' optional picture, then writes them into a new row or the current row of frmMaster.dgvMaster.
' pEditMode records the current step. btnNext_Click checks the field through a Check function,
' which stores the trimmed text in a p-field, and then enters the next step. btnPre_Click steps
' back without checking. The single text box txtParts serves the three text steps, and the picture
' step swaps it for picParts; the final Next calls PartsMstEntry, which copies the stored values
' into grid columns 0 to 4 and closes the form.
Imports System.IO

Public Class frmEdit
    Private Enum EditMode
        None
        Barcode
        Name
        Price
        Picture
    End Enum
    ''' <summary>
    ''' Must be set before the form loads: True appends a new grid row, False edits
    ''' dgvMaster.CurrentRow, which must then exist.
    ''' </summary>
    Public NewEntry As Boolean
    Private pStrPartsNo As String
    Private pStrPartsName As String
    Private pStrPrice As String
    Private pStrPicture As String
    ''' <summary>
    ''' The step on screen; it decides what the Back and Next buttons and TextChanged do.
    ''' </summary>
    Private pEditMode As EditMode

    ''' <summary>
    ''' バーコード入力開始
    ''' </summary>
    Private Sub EditModeBarcode()
        pEditMode = EditMode.Barcode
        ' Stays empty until CheckBarcode passes again, so stepping back here always requires
        ' revalidation.
        pStrPartsNo = ""
        lblMessage.Text = "バーコードを読み取ってください。"
        If NewEntry = True Then
            txtParts.Text = ""
        Else
            ' The box is refilled from the grid every time this step is entered, so going Back
            ' from a later step discards text typed earlier.
            txtParts.Text = frmMaster.dgvMaster.CurrentRow.Cells(0).FormattedValue
        End If
        txtParts.SelectionStart = 0
        txtParts.SelectionLength = 0
        ' Together with the digits-only check in txtParts_TextChanged, this limits the barcode to
        ' 13 characters.
        txtParts.MaxLength = 13
        txtParts.Visible = True
        picParts.Visible = False
        lblPicture.Visible = False
        btnPre.Text = "キャンセル"
        btnNext.Text = "次へ >>"
        btnDelPicture.Visible = False
    End Sub
    ''' <summary>
    ''' バーコードチェック
    ''' </summary>
    Private Function CheckBarcode() As Boolean
        ' Whitespace-only input counts as empty, and the stored value is the trimmed text.
        If Not String.IsNullOrEmpty(txtParts.Text.Trim) Then
            pStrPartsNo = txtParts.Text.Trim
            Return True
        Else
            MessageBox.Show("バーコードの値が入力されていません。", "商品登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    ''' <summary>
    ''' 商品名入力開始
    ''' </summary>
    Private Sub EditModeName()
        pEditMode = EditMode.Name
        pStrPartsName = ""
        lblMessage.Text = "商品の名前を入力してください。"
        If NewEntry = True Then
            txtParts.Text = ""
        Else
            txtParts.Text = frmMaster.dgvMaster.CurrentRow.Cells(1).FormattedValue
        End If
        txtParts.SelectionStart = 0
        txtParts.SelectionLength = 0
        txtParts.MaxLength = 20
        txtParts.Visible = True
        picParts.Visible = False
        lblPicture.Visible = False
        btnPre.Text = "<< 戻る"
        btnNext.Text = "次へ >>"
        btnDelPicture.Visible = False
    End Sub

    ''' <summary>
    ''' 商品名チェック
    ''' </summary>
    Private Function CheckPartsName() As Boolean
        If Not String.IsNullOrEmpty(txtParts.Text.Trim) Then
            pStrPartsName = txtParts.Text.Trim
            Return True
        Else
            MessageBox.Show("商品名が入力されていません。", "商品登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    ''' <summary>
    ''' ねだん入力開始
    ''' </summary>
    Private Sub EditModePrice()
        pEditMode = EditMode.Price
        pStrPrice = ""
        lblMessage.Text = "ねだんを入力してください。"
        If NewEntry = True Then
            txtParts.Text = ""
        Else
            txtParts.Text = frmMaster.dgvMaster.CurrentRow.Cells(2).FormattedValue
        End If
        txtParts.SelectionStart = 0
        txtParts.SelectionLength = 0
        ' The price is kept as text, at most 8 characters, and is restricted by the same numeric
        ' check as the barcode.
        txtParts.MaxLength = 8
        txtParts.Visible = True
        picParts.Visible = False
        lblPicture.Visible = False
        btnPre.Text = "<< 戻る"
        btnNext.Text = "次へ >>"
        btnDelPicture.Visible = False
    End Sub

    ''' <summary>
    ''' ねだんチェック
    ''' </summary>
    Private Function CheckPrice() As Boolean
        If Not String.IsNullOrEmpty(txtParts.Text.Trim) Then
            pStrPrice = txtParts.Text.Trim
            Return True
        Else
            MessageBox.Show("ねだんが入力されていません。", "商品登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
    End Function

    ''' <summary>
    ''' 商品画像設定開始
    ''' </summary>
    Private Sub EditModePicture()
        pEditMode = EditMode.Picture
        pStrPicture = ""
        ' A doubled ampersand shows as a single "&" in label text.
        lblMessage.Text = "レジに商品の画像を表示する場合は画像ファイルをドラッグ&&ドロップしてください。"
        txtParts.Text = ""
        txtParts.Visible = False
        picParts.Visible = True
        lblPicture.Visible = True
        lblPicture.BringToFront()
        ' Image.FromFile keeps its file locked, so any previous image is disposed before another
        ' is loaded.
        If Not picParts.Image Is Nothing Then
            picParts.Image.Dispose()
            picParts.Image = Nothing
        End If
        If NewEntry = False Then
            Dim wStrFileName As String
            ' Column 4 holds the picture file path and column 3 holds the bitmap built from it.
            wStrFileName = frmMaster.dgvMaster.CurrentRow.Cells(4).FormattedValue

            ' If the saved path no longer exists, pStrPicture stays empty, so registering without
            ' dropping a new file clears the row's picture.
            If (Not String.IsNullOrEmpty(wStrFileName)) AndAlso File.Exists(wStrFileName) Then
                lblPicture.Visible = False
                picParts.Image = Image.FromFile(wStrFileName)
                pStrPicture = wStrFileName
            End If
        End If
        btnPre.Text = "<< 戻る"
        btnNext.Text = "登録"
        btnDelPicture.Visible = True
    End Sub

    ''' <summary>
    ''' 商品登録・更新処理
    ''' </summary>
    Private Sub PartsMstEntry()
        If NewEntry = True Then
            Dim iRow As Integer
            frmMaster.dgvMaster.Rows.Add()
            ' The row just added is taken to be the last row.
            iRow = frmMaster.dgvMaster.Rows.Count - 1
            frmMaster.dgvMaster(0, iRow).Value = pStrPartsNo
            frmMaster.dgvMaster(1, iRow).Value = pStrPartsName
            frmMaster.dgvMaster(2, iRow).Value = pStrPrice
            If Not String.IsNullOrEmpty(pStrPicture) Then
                ' New Bitmap loads a separate copy for the grid, so disposing picParts.Image on
                ' close does not affect the grid cell.
                frmMaster.dgvMaster(3, iRow).Value = New Bitmap(pStrPicture)
            Else
                frmMaster.dgvMaster(3, iRow).Value = Nothing
            End If
            frmMaster.dgvMaster(4, iRow).Value = pStrPicture
        Else
            frmMaster.dgvMaster.CurrentRow.Cells(0).Value = pStrPartsNo
            frmMaster.dgvMaster.CurrentRow.Cells(1).Value = pStrPartsName
            frmMaster.dgvMaster.CurrentRow.Cells(2).Value = pStrPrice
            ' The old grid bitmap keeps its file open until it is disposed.
            Dim oldImage As Image = TryCast(frmMaster.dgvMaster.CurrentRow.Cells(3).Value, Image)
            If Not String.IsNullOrEmpty(pStrPicture) Then
                ' The cell is emptied before the new bitmap is assigned and before the old one is
                ' disposed, so the grid never shows a disposed image.
                frmMaster.dgvMaster.CurrentRow.Cells(3).Value = Nothing
                frmMaster.dgvMaster.CurrentRow.Cells(3).Value = New Bitmap(pStrPicture)
            Else
                frmMaster.dgvMaster.CurrentRow.Cells(3).Value = Nothing
            End If
            ' The old bitmap is disposed only after no cell refers to it, which releases its file.
            If Not oldImage Is Nothing Then
                oldImage.Dispose()
            End If
            frmMaster.dgvMaster.CurrentRow.Cells(4).Value = pStrPicture
        End If
        ' Closing raises FormClosed, which releases the preview image.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 編集画面表示
    ''' </summary>
    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '画像のドラッグ受入可能にする
        picParts.AllowDrop = True
        ' Every session starts at the barcode step, whether it adds a product or edits one.
        EditModeBarcode()
    End Sub

    ''' <summary>
    ''' 編集画面終了：表示中の画像とそのファイルを解放する
    ''' </summary>
    Private Sub frmEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Releases the lock Image.FromFile holds on the picture file.
        If Not picParts.Image Is Nothing Then
            picParts.Image.Dispose()
            picParts.Image = Nothing
        End If
    End Sub

    ''' <summary>
    ''' 前へボタン
    ''' </summary>
    Private Sub btnPre_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPre.Click
        Select Case pEditMode
            Case EditMode.Barcode
                ' Back on the first step cancels: the form closes and nothing is written to the
                ' grid.
                Me.Close()
            Case EditMode.Name
                EditModeBarcode()
            Case EditMode.Price
                EditModeName()
            Case EditMode.Picture
                EditModePrice()
        End Select
    End Sub
    ''' <summary>
    ''' 次へボタン
    ''' </summary>
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Input is checked only when moving forward; the picture step has no check because the
        ' picture is optional.
        Select Case pEditMode
            Case EditMode.Barcode
                If CheckBarcode() Then
                    EditModeName()
                End If
            Case EditMode.Name
                If CheckPartsName() Then
                    EditModePrice()
                End If
            Case EditMode.Price
                If CheckPrice() Then
                    EditModePicture()
                End If
            Case EditMode.Picture
                PartsMstEntry()
        End Select
    End Sub

    ''' <summary>
    ''' 画像ドラッグアンドドロップ（ドロップ処理）
    ''' </summary>
    Private Sub picParts_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picParts.DragDrop
        Dim wStrDropFiles() As String
        Dim wStrExt As String

        ' Only the first dropped file is used; any others are ignored.
        wStrDropFiles = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        ' A dropped folder fails File.Exists and is ignored.
        If File.Exists(wStrDropFiles(0)) = True Then
            ' The extension is lowercased, so ".PNG" matches; any other type is ignored and the
            ' current picture is kept.
            wStrExt = Path.GetExtension(wStrDropFiles(0)).ToLower
            Select Case wStrExt
                Case ".jpg", ".gif", ".bmp", ".png"
                    If Not picParts.Image Is Nothing Then
                        picParts.Image.Dispose()
                        picParts.Image = Nothing
                    End If
                    lblPicture.Visible = False
                    picParts.Image = Image.FromFile(wStrDropFiles(0))
                    pStrPicture = wStrDropFiles(0)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' 画像ドラッグアンドドロップ（ドロップ受入処理）
    ''' </summary>
    Private Sub picParts_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles picParts.DragEnter
        ' Any file drop is accepted here; DragDrop checks the file type afterwards.
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' 画像削除ボタン
    ''' </summary>
    Private Sub btnDelPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelPicture.Click
        ' The placeholder label is shown even when there is no image. Registering after this
        ' leaves the picture cells empty.
        lblPicture.Visible = True
        If picParts.Image Is Nothing Then
            Return
        End If
        picParts.Image.Dispose()
        picParts.Image = Nothing
        pStrPicture = ""
    End Sub

    ''' <summary>
    ''' テキストボックスの値が変わったとき
    ''' </summary>
    Private Sub txtParts_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtParts.TextChanged
        ' The barcode and price steps share the numeric check, while the name step takes free
        ' text.
        Select Case pEditMode
            Case EditMode.Barcode, EditMode.Price
                ComFunc.fncTextBoxNumberCheck(txtParts, False, False, False)
        End Select
    End Sub
End Class
