Imports FCLib
Imports FirstCareV5

''' <summary>
''' Issue 58.3-4: an existing 職員グループ saved under the name it was loaded under, and 経過記録's 文例 dialog
''' (初期値情報 → 内容設定) listing each category's own templates, on DataLayerTests' database.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub StaffGroupScreen_SavesAGroupUnderItsOwnNameAndRefusesAnotherGroupsName()
        Try
            OpenOtherInfo("-1", en.画面PageNo_登録情報_その他情報.職員グループ)
            Dim screen = DirectCast(Run.クライアントClass, c登録_職員グループ画面)
            Dim data As Object = GetType(c登録_職員グループ画面).GetField("mData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(screen)
            For Each name In {"訪問チーム", "夜勤チーム"}
                screen.InvokeClearData()
                data.グループ名 = name
                data.職員コード_リスト = New List(Of String) From {"G101", "G102"}
                Assert.True(screen.InvokeSaveData(True))
            Next
            screen.クライアントForm_Myプログラム開始()
            ' 訪問チーム is picked in the list as the mouse does (its row button, numbered from 1).
            Dim list = DirectCast(Run.クライアントForm.Controls.Find("lst職員グループ情報", True)(0), MyGradSelectList)
            Dim row As Integer = list.List.FindIndex(Function(c) c.ToString = "訪問チーム") + 1
            FollowUpTests.Press(list.Panel1.Controls.OfType(Of MyButton)().First(Function(b) CStr(b.Tag) = CStr(row)))
            Assert.Equal("訪問チーム", data.グループ名)

            Dim ok As Boolean
            Assert.Null(DataFilesTests.ShownText(Sub() ok = screen.bc保存時に二重登録の可否確認()))
            Assert.True(ok)
            data.グループ名 = "夜勤チーム"
            Assert.Equal("グループ名 (夜勤チーム) は、すでに存在します", DataFilesTests.ShownText(Sub() ok = screen.bc保存時に二重登録の可否確認()))
            Assert.False(ok)
        Finally
            CloseOtherInfo()
        End Try
    End Sub

    ''' <summary>A choice (M_記録設定_選択項目) or a template (M_記録設定_経過記録) as 初期値情報 keeps them.</summary>
    Private Shared Sub AddRecordSetting(table As String, item As String, no As Object, text As String, seq As Integer)
        For Each rec As cAdo In New SelectAppend(table, fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("項目名", item)
            rec.SetString(If(item = "経過記録_内容", "文例", "値"), text)
            rec.SetInt("登録seq番号", seq)
            If TypeOf no Is Integer Then rec.SetInt("選択項目", CInt(no))
            If TypeOf no Is String Then rec.SetString("選択項目", CStr(no))
        Next
    End Sub

    <Fact>
    Public Sub TemplateDialog_ShowsEachCategorysOwnTemplatesAndKeepsOneAddedUnderACategory()
        mログイン.Setログインユーザー(New cデータ_ログイン With {.SyokuinCode = "admin", .IsYuko = True, .Is権限_Admin = True})
        AddRecordSetting("M_記録設定_選択項目", "経過記録_分類", 801, "入浴", 1)
        AddRecordSetting("M_記録設定_選択項目", "経過記録_分類", 802, "食事", 2)
        AddRecordSetting("M_記録設定_経過記録", "経過記録_内容", "801", "入浴を楽しまれた", 1)
        AddRecordSetting("M_記録設定_経過記録", "経過記録_内容", "802", "完食された", 1)
        AddRecordSetting("M_記録設定_経過記録", "経過記録_内容", Nothing, "来所された", 1)
        Dim shown As New Dictionary(Of String, String())
        Dim read As Action(Of dlg経過記録_設定) =
            Sub(dlg)
                shown.Clear()
                For i = 0 To dlg.cmb分類.ComboBox1.Items.Count - 1
                    dlg.cmb分類.ComboBox1.SelectedIndex = i
                    shown(dlg.cmb分類.ComboBox1.Items(i).ToString) = dlg.lbBunrei.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(0).Value)).ToArray
                Next
            End Sub

        Dim box = DataFilesTests.ShownText(
            Sub()
                Using dlg As New dlg経過記録_設定()
                    dlg.Show()
                    read(dlg)
                    ' A template typed under 入浴 and added, then the dialog saved.
                    dlg.cmb分類.ComboBox1.SelectedIndex = 0
                    dlg.txtBunrei.ForeColor = Color.Black
                    dlg.txtBunrei.Text = "湯船につかられた"
                    dlg.cmb分類.ComboBox1.SelectedIndex = 3
                    dlg.btn新規.PerformClick()
                    dlg.btn保存.PerformClick()
                End Using
            End Sub)
        Assert.Null(box)
        Assert.Equal({"", "未設定(登録はできません)", "食事", "入浴"}, shown.Keys)
        Assert.Empty(shown(""))
        Assert.Equal({"来所された"}, shown("未設定(登録はできません)"))
        Assert.Equal({"完食された"}, shown("食事"))
        Assert.Equal({"入浴を楽しまれた"}, shown("入浴"))

        Using dlg As New dlg経過記録_設定()
            dlg.Show()
            read(dlg)
        End Using
        Assert.Equal({"湯船につかられた", "入浴を楽しまれた"}, shown("入浴"))
        Assert.Equal({"来所された"}, shown("未設定(登録はできません)"))
    End Sub

End Class
