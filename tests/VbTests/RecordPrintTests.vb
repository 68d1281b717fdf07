Imports FCLib
Imports FirstCareV5

''' <summary>
''' 日常業務's record prints (issue 40): the レポート list's 発行, called as its button calls it, without its dialog shown.
''' </summary>
Public Class RecordPrintTests

    Shared Sub New()
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        mSchema.UpdateSqlSchema(New Global.System.Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版"), Nothing, Nothing)
    End Sub

    <Fact>
    Public Sub Report_IssuesItsRecordsWithoutItsDialogShown()
        Dim record As New cデータ_ケア記録用_経過記録 With {.年月日 = New Date(2023, 4, 3), .時刻 = New Date(2023, 4, 3, 9, 30, 0),
                                                          .姓名 = "記録 花子", .報告者 = "admin", .分類 = "食事", .支援経過内容 = "朝食を全量摂取"}
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "report_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Try
            ' cレポート一覧's 発行: the printer made with the file name, date form and folder, then DoPrint.
            Dim printer As New c印刷_日常業務_レポート(Nothing, New List(Of Iデータ_レポート) From {record},
                                                  New cレポート_データ_検索条件.検索条件, "レポート", cファイル名_共通.en_日付形式.西暦, folder)
            printer.DoPrint()
            Assert.Equal(DialogResult.OK, printer.PrintDialogResult)
            Assert.True(printer.IsOK)
            Assert.Single(IO.Directory.GetFiles(folder, "レポート*.pdf"))
        Finally
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub TrainingRecord_WithoutAdditionFlagShowsItsText()
        ' A 機能訓練記録 made for a day with no schedule has an empty 機能訓練加算を算定 (f_Make…'s own default).
        Dim record As New cデータ_機能訓練記録01_基本 With {.機能訓練加算を算定 = ""}
        Assert.StartsWith("個別機能訓練加算の算定：", record.GetString内容)
        Assert.StartsWith("個別機能訓練加算の算定：", DirectCast(record, Iデータ_レポート).GetString内容)
    End Sub

    <Fact>
    Public Sub ReportSearch_KeepsItsListHeightsOverClears()
        ' 居宅支援 mode: each クリア on the report list sets the search dialog's defaults again.
        Dim mode As Boolean = fc.Is居宅支援モード
        If mCashManager.m初期値情報 Is Nothing Then mCashManager.m初期値情報 = New cデータ_登録_初期値情報
        Try
            fc.Is居宅支援モード = True
            Using form As New fレポート_検索条件指定
                Dim search As New cレポート_画面制御_検索設定(form, Nothing)
                Dim heights = {form.grp経過記録.Height, form.lst経過記録_分類.Height, form.lst経過記録_場所.Height}
                search.ClearForm()
                search.ClearForm()
                Assert.Equal(heights, {form.grp経過記録.Height, form.lst経過記録_分類.Height, form.lst経過記録_場所.Height})
            End Using
        Finally
            fc.Is居宅支援モード = mode
        End Try
    End Sub

    <Fact>
    Public Sub ReportSearch_CancelPutsBackOnlyTheSavedCategory()
        ' A saved search on the 分類 食事; the user adds 入浴 in the dialog, then cancels it.
        Dim mode As Boolean = fc.Is居宅支援モード
        If mCashManager.m初期値情報 Is Nothing Then mCashManager.m初期値情報 = New cデータ_登録_初期値情報
        MySentakuCombo.saveToDBヒストリー項目("経過記録_分類", "食事")
        MySentakuCombo.saveToDBヒストリー項目("経過記録_分類", "入浴")
        Try
            fc.Is居宅支援モード = True
            Using form As New fレポート_検索条件指定
                Dim saved As New cレポート_データ_検索条件.検索条件 With {.経過記録分類リスト = {New cレポート_データ_検索条件.経過記録条件 With {.名称 = "食事"}}}
                Dim search As New cレポート_画面制御_検索設定(form, saved)
                form.lst経過記録_分類.SelectedItem = form.lst経過記録_分類.Items.Cast(Of cComboData)().First(Function(c) c.内部キー = "入浴")
                search.Click_btnキャンセル()
                Assert.Equal({"食事"}, form.lst経過記録_分類.SelectedItems.Cast(Of cComboData)().Select(Function(c) c.内部キー))
            End Using
        Finally
            fc.Is居宅支援モード = mode
        End Try
    End Sub

    <Fact>
    Public Sub CareRecordSearch_SeveralCategoriesReplaceTheOneSavedBefore()
        ' The user's saved search held the one 分類 食事; the user now searches on 入浴 and 排泄.
        Dim mode As Boolean = fc.Is居宅支援モード, login As String = PropRes.LoginUserId, file As String = Nothing
        If mCashManager.m初期値情報 Is Nothing Then mCashManager.m初期値情報 = New cデータ_登録_初期値情報
        For Each name As String In {"食事", "入浴", "排泄"}
            MySentakuCombo.saveToDBヒストリー項目("経過記録_分類", name)
        Next
        Try
            fc.Is居宅支援モード = True
            PropRes.LoginUserId = "admin"
            Dim first As New cケア記録_画面制御_検索条件(False, New cケア記録_データ_検索条件.検索条件 With {.経過記録分類 = "食事"}, True)
            file = CStr(GetType(cケア記録_画面制御_検索条件).GetField("_pFileNameXml", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(first))
            Dim several = {"入浴", "排泄"}.Select(Function(n) New cケア記録_データ_検索条件.経過記録条件 With {.名称 = n}).ToArray()
            Dim second As New cケア記録_画面制御_検索条件(False, New cケア記録_データ_検索条件.検索条件 With {.経過記録分類リスト = several}, True)
            Dim restored As New cケア記録_画面制御_検索条件(False, Nothing, False)
            Assert.Equal({"入浴", "排泄"}.OrderBy(Function(n) n), restored.get検索条件セット.経過記録分類リスト.Select(Function(c) c.名称).OrderBy(Function(n) n))
        Finally
            If file IsNot Nothing Then IO.File.Delete(file)
            fc.Is居宅支援モード = mode
            PropRes.LoginUserId = login
        End Try
    End Sub

End Class
