Imports FCLib
Imports FirstCareV5

''' <summary>
''' 保険者's 県別に登録 (dlg保険者県別設定) on DataLayerTests' database: an insurer ticked in the list is saved valid,
''' also one whose row (with its kana) was made 無効.
''' </summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub InsurersByPrefecture_SavesATickedInsurerThatWasMadeInvalidAsValid()
        For Each rec As cAdo In New SelectAppend("M_登録情報_保険者", fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("保険者番号", "139991")
            rec.SetString("保険者名", "県別市")
            rec.SetString("保険者名_フリガナ", "ｹﾝﾍﾞﾂｼ")
            rec.SetBoolean("有効フラグ", False)
        Next
        Dim ok As Boolean
        Using dlg As New dlg保険者県別設定
            ' The row as the dialog lists it (number, name, kana), ticked.
            Dim row As New c一覧ComboData(True, "", "", "139991")
            For Each shown In {"139991", "県別市", "ｹﾝﾍﾞﾂｼ"}
                row.表示テキスト情報.Add(New cComboData.ComboTextItem With {.表示テキスト = shown})
            Next
            dlg.My一覧SelectList1.Items.Add(row)
            Dim save = GetType(dlg保険者県別設定).GetMethod("saveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Assert.Null(DataFilesTests.ShownText(Sub() ok = CBool(save.Invoke(dlg, Nothing))))
        End Using
        Assert.True(ok)
        Assert.Equal({"1"}, New SelectAll("M_登録情報_保険者", "[保険者番号] = '139991'").Select(Function(r) r.GetString("有効フラグ")).ToArray())
    End Sub

End Class
