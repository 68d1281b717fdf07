Imports FirstCareV5

''' <summary>The rules of 014's shared input controls that the screens' jobs rest on.</summary>
Public Class CommonControlsTests

    <Fact>
    Public Sub MyNumeric_keeps_only_the_numbers_its_settings_allow()
        Using n As New MyNumeric()
            n.Text = "12"
            n.Text = "1.5"
            Assert.Equal("12", n.Text)
            n.Text = "-3"
            Assert.Equal("12", n.Text)

            n.Isピリオドを許可する = True
            n.Isマイナスを許可する = True
            n.Text = "-1.5"
            Assert.Equal("-1.5", n.Text)
            n.Text = "1.5.2"
            Assert.Equal("-1.5", n.Text)
            n.Text = "3-"
            Assert.Equal("-1.5", n.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TransTextbox_grows_by_whole_lines_and_lines_up_with_its_group()
        Using t As New TransTextbox()
            t.Width = 300
            t.行数 = 2
            Assert.Equal(t.fontHeight * 2, t.Height)
            t._MyText = "1" & vbCrLf & "2" & vbCrLf & "3" & vbCrLf & "4" & vbCrLf & "5"
            Assert.Equal(5, t.入力行数)
            Assert.Equal(t.fontHeight * 5, t.Height)

            t.グループ最大行数 = 7
            t.ChangeHeight()
            Assert.Equal(t.fontHeight * 7, t.Height)

            t._hasMaxHeight = True
            Assert.Equal(t.fontHeight * 2, t.Height)
        End Using
    End Sub

    <Fact>
    Public Sub Furigana_reports_the_kana_typed_as_hiragana()
        Using box As New TextBox()
            Dim readings As New List(Of String)
            Dim f As New IMEComp.Furigana(box)
            AddHandler f.Converted, Sub(s, e) readings.Add(e.FuriganaString)
            box.Text = "やま"
            box.Text = "山"
            box.Text = "山ダ"
            box.Text = "山"
            Assert.Equal(New String() {"やま", "だ"}, readings.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub DateBox_keeps_a_whole_day_typed_before_the_era()
        Dim shown As String = ""
        Assert.True(MyDate.parseDate(10, "　　 05年04月15日", shown))
        Assert.Equal("　　 05年04月15日", shown)
    End Sub

    <Fact>
    Public Sub SelectList_keeps_the_selected_item_when_another_is_removed()
        Using l As New MySelectList()
            l.Size = New Size(150, 150)
            l.ListAdd(New FCLib.cComboData("一", "1"))
            l.ListAdd(New FCLib.cComboData("二", "2"))
            l.ListAdd(New FCLib.cComboData("三", "3"))
            l.ListIndex = 2
            l.ListDel(0)
            Assert.Equal(1, l.ListIndex)
            l.ListDel(1)
            Assert.Equal(-1, l.ListIndex)
        End Using
    End Sub

    <Fact>
    Public Sub TableLayoutPanel_RemoveRows_disposes_every_control_of_the_panel()
        ' As the list screens empty their row tables before a reload: every control goes, none is
        ' skipped (disposing while walking the panel's own collection missed every other one).
        Dim removeRows = GetType(MyNumeric).Assembly.GetType("FirstCareV5.TableLayoutPanelExtensions").GetMethod("RemoveRows", {GetType(TableLayoutPanel)})
        Using panel As New TableLayoutPanel With {.ColumnCount = 1, .RowCount = 4}
            Dim labels As New List(Of Label)
            For row As Integer = 0 To 3
                labels.Add(New Label With {.Text = "行" & row})
                panel.Controls.Add(labels(row), 0, row)
            Next
            removeRows.Invoke(Nothing, New Object() {panel})
            Assert.All(labels, Sub(l) Assert.True(l.IsDisposed))
            Assert.Equal(0, panel.Controls.Count)
        End Using
    End Sub

    <Fact>
    Public Sub MonthCombo_lists_すべて_and_the_months_without_an_empty_entry()
        Using cb As New Windows.Forms.ComboBox()
            mBrivariaModule.Make対象年月Combo(cb)
            Assert.Equal("すべて", DirectCast(cb.SelectedItem, FCLib.cComboData).内部キー)
            Assert.DoesNotContain(Nothing, cb.Items.Cast(Of Object)())
        End Using
    End Sub

    <Fact>
    Public Sub SelectedRowFrame_leaves_the_paint_Graphics_usable_for_the_rest_of_the_paint()
        ' As a selected row's Paint handler: the frame on the event's Graphics, then more drawing on it.
        Using page As New Bitmap(40, 20), g As Graphics = Graphics.FromImage(page)
            g.Clear(Color.White)
            FcColeredRectangleCreater.Draw(g, New Rectangle(0, 0, 40, 20))
            g.FillRectangle(Brushes.Black, 10, 5, 10, 5)
            g.Flush()
            Assert.Equal(Color.FromArgb(61, 123, 173).ToArgb(), page.GetPixel(0, 10).ToArgb())
            Assert.Equal(Color.Black.ToArgb(), page.GetPixel(15, 7).ToArgb())
        End Using
    End Sub

    Private Shared Sub DropOn(box As MyImage, data As DataObject)
        Dim picture = box.Controls.Find("PictureBox1", True)(0)
        GetType(MyImage).GetMethod("PictureBox1_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(box, {picture, New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)})
    End Sub

    <Fact>
    Public Sub MyImage_takes_a_dropped_photo_and_leaves_its_file_closed()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".jpg")
        Using photo As New Bitmap(8, 8)
            photo.Save(path, Imaging.ImageFormat.Jpeg)
        End Using
        Try
            Using box As New MyImage()
                DropOn(box, New DataObject(DataFormats.FileDrop, New String() {path}))
                Assert.Equal(8, box._MyOrgImage.Width)
                ' Nothing holds the file: it opens for writing, shared with no one.
                Using New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                End Using
            End Using
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub MyImage_takes_a_bitmap_dropped_from_outside()
        ' No box of this program started the drag: no source box is recorded.
        GetType(MyImage).Assembly.GetType("FirstCareV5.mBrivariaModule").GetField("MyImage_DroppedBox").SetValue(Nothing, Nothing)
        Using box As New MyImage(), photo As New Bitmap(6, 4)
            DropOn(box, New DataObject(DataFormats.Bitmap, photo))
            Assert.Same(photo, box._MyOrgImage)
        End Using
    End Sub

End Class
