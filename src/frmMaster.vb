Imports System.IO

''' <summary>
''' Item master screen. The grid holds code, name, price, picture and picture path in that
''' order; frmEdit adds and changes its rows, and closing writes them back to the master file.
''' </summary>
Public Class frmMaster
    ' Master lines that cannot be read, written back unchanged on close.
    Private pLstErrorLines As New List(Of String)

    ''' <summary>
    ''' 画面読込時処理
    ''' </summary>
    Private Sub frmMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim strAllFilePath As String = IniFileIO.gblAppIniPath & MSTFILE_NAME
        Dim objReader As FileIO.TextFieldParser
        Dim astrText() As String
        Dim iRow As Integer

        ' The bitmaps of the last load keep their files open until they are disposed.
        For Each row As DataGridViewRow In dgvMaster.Rows
            If TypeOf row.Cells(3).Value Is Image Then
                CType(row.Cells(3).Value, Image).Dispose()
            End If
        Next
        dgvMaster.Rows.Clear()
        pLstErrorLines.Clear()
        If Not File.Exists(strAllFilePath) Then
            Return
        End If

        'Shift JISで読み込む
        objReader = New FileIO.TextFieldParser(strAllFilePath, System.Text.Encoding.GetEncoding("shift_jis"))
        objReader.TextFieldType = FileIO.FieldType.Delimited
        objReader.SetDelimiters(",")
        While objReader.EndOfData = False
            Try
                astrText = objReader.ReadFields()
            Catch ex As FileIO.MalformedLineException
                pLstErrorLines.Add(objReader.ErrorLine)
                Continue While
            End Try
            ' Lines with fewer than three fields are skipped, as GetPartsInfo skips them.
            If astrText.Length >= 3 Then
                iRow = dgvMaster.Rows.Add()
                dgvMaster(0, iRow).Value = astrText(0)
                dgvMaster(1, iRow).Value = astrText(1)
                dgvMaster(2, iRow).Value = astrText(2)
                dgvMaster(4, iRow).Value = ""
                If astrText.Length >= 4 Then
                    dgvMaster(4, iRow).Value = astrText(3)
                    If File.Exists(astrText(3)) Then
                        dgvMaster(3, iRow).Value = New Bitmap(astrText(3))
                    End If
                End If
            End If
        End While
        objReader.Close()
    End Sub

    ''' <summary>
    ''' 追加ボタン
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        frmEdit.NewEntry = True
        frmEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' 変更ボタン
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' frmEdit reads the current row, so nothing opens without one.
        If dgvMaster.CurrentRow Is Nothing Then
            Return
        End If
        frmEdit.NewEntry = False
        frmEdit.ShowDialog()
    End Sub

    ''' <summary>
    ''' 閉じるボタン：マスターファイルに書き戻す
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim strOUTPUT As String

        Using objWriter As New StreamWriter(IniFileIO.gblAppIniPath & MSTFILE_NAME, False, System.Text.Encoding.GetEncoding("shift_jis"))
            For Each row As DataGridViewRow In dgvMaster.Rows
                strOUTPUT = row.Cells(0).FormattedValue & "," & QuoteField(row.Cells(1).FormattedValue) & "," & row.Cells(2).FormattedValue
                If Not String.IsNullOrEmpty(row.Cells(4).FormattedValue) Then
                    strOUTPUT &= "," & QuoteField(row.Cells(4).FormattedValue)
                End If
                objWriter.WriteLine(strOUTPUT)
            Next
            For Each strLine As String In pLstErrorLines
                objWriter.WriteLine(strLine)
            Next
        End Using
        Me.Close()
    End Sub
End Class
