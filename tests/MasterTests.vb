Imports System.IO
Imports System.Reflection

Public Class MasterTests
    ''' <summary>
    ''' Each text is typed into the wizard's box and followed by Next, so one text answers one step;
    ''' an empty text tests how a step refuses.
    ''' </summary>
    Private Shared Sub Steps(e As frmEdit, ParamArray texts() As String)
        For Each t In texts
            e.txtParts.Text = t
            Click(e.btnNext)
        Next
    End Sub

    <Fact>
    Public Sub MasterScreenListsTheMaster()
        Using main = StartRegister()
            Settings(main, Sub(m)
                               ' StartRegister removes the data folder, so the master written on
                               ' that first start gives four rows; row 0 has a loaded bitmap in
                               ' column 3 and its file's path in column 4.
                               Assert.Equal(4, m.dgvMaster.Rows.Count)
                               Dim row = m.dgvMaster.Rows(0)
                               Assert.Equal({"4901234567894", "りんご", "120"}, {row.Cells(0).Value, row.Cells(1).Value, row.Cells(2).Value})
                               Assert.IsType(Of Drawing.Bitmap)(row.Cells(3).Value)
                               Assert.Equal(Path.Combine(DataFolder, "Picture", "apple.png"), row.Cells(4).Value)
                               ' Row 2 has no picture field, and frmMaster_Load then leaves column
                               ' 4 as an empty string, not Nothing.
                               Assert.Equal("", m.dgvMaster.Rows(2).Cells(4).Value)
                           End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub AddedAndEditedItemsReachTheRegister()
        Dim picture = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Picture", "orange.png")
        Using main = StartRegister()
            Settings(main, Sub(m)
                               Answer(Of frmEdit)(Sub(e)
                                                      Steps(e, "1111", "えんぴつ", "30")
                                                      Dim drop As New DataObject(DataFormats.FileDrop, New String() {picture})
                                                      ' A real drag cannot happen in a test, so the
                                                      ' picture box's protected OnDragDrop is called by
                                                      ' reflection with a file-drop payload that names the
                                                      ' picture.
                                                      GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(e.picParts,
                                                          {New DragEventArgs(drop, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
                                                      Click(e.btnNext)
                                                  End Sub)
                               Click(m.btnAdd)
                               ' btnEdit opens nothing without a current row, so row 1, which
                               ' holds code 4901234567801, is made current first.
                               m.dgvMaster.CurrentCell = m.dgvMaster(0, 1)
                               Answer(Of frmEdit)(Sub(e)
                                                      ' The wizard opens on the selected row's code.
                                                      Assert.Equal("4901234567801", e.txtParts.Text)
                                                      Steps(e, "4901234567801", "オレンジ", "90")
                                                      ' The existing row already has a picture, which
                                                      ' btnDelPicture then removes; the scan at the end
                                                      ' confirms that it is gone.
                                                      Assert.NotNull(e.picParts.Image)
                                                      Click(e.btnDelPicture)
                                                      Click(e.btnNext)
                                                  End Sub)
                               Click(m.btnEdit)
                               ' Four rows plus the one added, because the edit changed row 1 in
                               ' place.
                               Assert.Equal(5, m.dgvMaster.Rows.Count)
                           End Sub)
            ' The register reads the master that btnClose rewrote, so the new item and the edited
            ' name, price and missing picture show at the next scan.
            Scan(main, "1111")
            Assert.Equal("えんぴつ", main.lblLine1.Text)
            Assert.Equal("\30", main.lblLine2.Text)
            Assert.NotNull(main.picParts.Image)
            Scan(main, "4901234567801")
            Assert.Equal("オレンジ", main.lblLine1.Text)
            Assert.Equal("\90", main.lblLine2.Text)
            Assert.Null(main.picParts.Image)
        End Using
    End Sub

    <Fact>
    Public Sub EditOpensNothingWithoutASelectedRow()
        Using main = StartRegister()
            Settings(main, Sub(m)
                               ' Clearing the current cell leaves CurrentRow as Nothing, so
                               ' btnEdit returns at once.
                               m.dgvMaster.CurrentCell = Nothing
                               Click(m.btnEdit)
                           End Sub)
            ' Only the password and master dialogs appear, and frmEdit never opens.
            Assert.Equal({"frmPassword", "frmMaster"}, Seen)
        End Using
    End Sub

    <Fact>
    Public Sub WizardRefusesEmptyStepsAndGoesBack()
        Using main = StartRegister()
            Settings(main, Sub(m)
                               Answer(Of frmEdit)(Sub(e)
                                                      ' An empty code keeps the wizard on its first step
                                                      ' with the barcode prompt, and the refusal dialog's
                                                      ' text goes into Seen.
                                                      Steps(e, "")
                                                      Assert.Equal("バーコードを読み取ってください。", e.lblMessage.Text)
                                                      Steps(e, "2222", "")
                                                      Assert.Equal("商品の名前を入力してください。", e.lblMessage.Text)
                                                      Steps(e, "けしゴム", "")
                                                      Assert.Equal("ねだんを入力してください。", e.lblMessage.Text)
                                                      ' Two Pre clicks from the price step lead back to
                                                      ' the code step.
                                                      Click(e.btnPre)
                                                      Click(e.btnPre)
                                                      Assert.Equal("バーコードを読み取ってください。", e.lblMessage.Text)
                                                      Click(e.btnPre)
                                                  End Sub)
                               Click(m.btnAdd)
                               ' A Pre on the first step ends the wizard: ShowDialog has returned
                               ' and the row count is still four.
                               Assert.Equal(4, m.dgvMaster.Rows.Count)
                           End Sub)
            ' The three refusals reach Seen as dialog texts, after the form names, in the order
            ' the empty steps were tried.
            Assert.Equal({"frmPassword", "frmMaster", "frmEdit", "バーコードの値が入力されていません。",
                          "商品名が入力されていません。", "ねだんが入力されていません。"}, Seen)
        End Using
    End Sub
End Class
