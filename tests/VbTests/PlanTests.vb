Imports FCLib
Imports FirstCareV5

''' <summary>Assessments and plans (issue 30), on DataLayerTests' database.</summary>
Partial Public Class DataLayerTests

    <Fact>
    Public Sub Plan_NewAssessmentTakesTheNextNumberAmongItsUsersSheets()
        Dim numbers As New List(Of Integer)
        For i As Integer = 1 To 10
            Dim sheet As New cデータ_簡易アセスメント
            sheet.ClearData()
            sheet.FK_利用者 = "AS1"
            sheet.作成年月日 = New Date(2023, 4, i)
            Assert.True(sheet.SaveData(True))
            numbers.Add(sheet.作成番号)
        Next
        Assert.Equal(Enumerable.Range(1, 10), numbers)

        Dim other As New cデータ_簡易アセスメント
        other.ClearData()
        other.FK_利用者 = "AS2"
        other.SaveData(True)
        Assert.Equal(1, other.作成番号)

        ' As the screen lists them: the user's sheets, newest number first.
        Dim listed = cデータ_基本.MakeList(Of cデータ_簡易アセスメント)(mAdo.TBL_ASESUMENTO, "[FK_利用者] = 'AS1'", "[作成番号] desc")
        Assert.Equal(10, listed(0).作成番号)
        Assert.Equal(New Date(2023, 4, 10), listed(0).作成年月日)
    End Sub

    <Fact>
    Public Sub Plan_AServiceDroppedOnTheWeekTakesTheDayAndTimeOfItsPlace()
        ' As 週間計画表 drops a service button on its view: a provisional block marked as dropped, placed on
        ' Monday's column two hours below the view's top hour, becomes Monday 9:00-10:00.
        Dim view As New Myビュー_週間_スケジュール
        view._MyTop時間 = 7
        view.LoadData(New List(Of c表示用スケジュール_共通))
        Dim block = c表示用スケジュール_共通.Create仮作成_表示用スケジュール("11", "KY1", "", New Date(2026, 12, 15), New Date(2026, 12, 15), "")
        block.left = 0 : block.top = 4 * view._MyTimeHeight : block.width = view._MyTimeWidth : block.height = 2 * view._MyTimeHeight
        block.Isボタン_状態 = en.ボタン_状態.選択中_Checked
        view._My表示ViewManager.表示用スケジュールリスト.Add(block)

        Assert.Same(block, view.Calcドット数To時間())
        Assert.Equal("月曜日", block.対象_曜日)
        Assert.Equal({9, 10}, {block.サービス開始日時.Hour, block.サービス終了日時.Hour})
    End Sub

    <Fact>
    Public Sub Plan_AListRowInItsPlainStateIsPaintedAsPlain()
        ' As 一覧表示 and the side lists paint their rows: a MyButton not pressed, hovered or disabled hands its
        ' _MyPainting handlers the state they draw a plain row for (一覧表示's rows came out as pressed, grey and
        ' without text, the user list's all grey).
        Dim row As New MyButton With {.Size = New Size(200, 20)}
        Dim seen As New List(Of en.ボタン_表示状態)
        AddHandler row._MyPainting, Sub(sender As MyButton, g As Graphics, status As en.ボタン_表示状態, ByRef isNoDisp As Boolean, ByRef g3dList As Collection) seen.Add(status)
        Using f As New Form
            f.Controls.Add(row)
            f.Show()
            row.Refresh()
            Application.DoEvents()
        End Using
        Assert.NotEmpty(seen)
        Assert.Equal(en.ボタン_表示状態.通常, seen(0))
    End Sub

    <Fact>
    Public Sub Plan_APrintCellCopiedUpOrNowhereStaysOnItsSourceCell()
        ' As 予防 基本情報1's print places its header texts: a copy made "上"/"なし"/"左" and then moved by an
        ' offset starts on the cell it was copied from (a copy placed nowhere fell to 0,0 and overprinted the header).
        Dim cells As New List(Of c印刷_Cell)
        Dim source As New c印刷_Cell With {.left = 100, .top = 200, .width = 50, .height = 30}
        cells.Add(source)
        For Each direction In {en.印刷セル_コピー方向.上, en.印刷セル_コピー方向.なし, en.印刷セル_コピー方向.左}
            Dim copy As c印刷_Cell = source.CellCopy(cells, direction)
            Assert.Equal({100, 200}, {copy.left, copy.top})
        Next
        Assert.Equal({100, 230}, {source.CellCopy(cells, en.印刷セル_コピー方向.下).left, source.CellCopy(cells, en.印刷セル_コピー方向.下).top})
    End Sub

    <Fact>
    Public Sub Plan_AHistoryComboFieldIsReadAndShownThroughItsValue()
        ' As 計画書1 binds the user's 都道府県 (a MyHistoryCombo tagged 利用者住所_都道府県) to its record.
        Dim combo As New MyHistoryCombo
        Dim items As New List(Of cItemData)
        cItemData.Add(items, combo, "MyHistoryCombo", "利用者住所_都道府県,varchar", Nothing)
        Dim plan As New cデータ_計画書_計画書1(items, mAdo.TBL_KEIKAKUSYO_1)

        combo._Myデータ取得または設定 = "東京都"
        plan.Screen2Data()
        Assert.Equal("東京都", plan.利用者住所_都道府県)

        plan.利用者住所_都道府県 = "大阪府"
        plan.Data2Screen()
        Assert.Equal("大阪府", combo._Myデータ取得または設定)
    End Sub

    <Fact>
    Public Sub Plan_MeetingKeepsItsAttendeeLinesAndIsListedWithItsNumber()
        mFirstCare_共通情報.Selected利用者Key = "MT1"
        Dim plan As New cデータ_計画書_計画書1
        plan.ClearData()
        plan.FK_利用者 = "MT1"
        plan.S計画変更日 = New Date(2023, 4, 1)
        Assert.True(plan.SaveData(True))

        ' As 担当者会議's 新規 and 保存 make a meeting of the plan: the box's lines are read into the record.
        Run.MajorNo = en.タブボタン_番号.居宅サービス計画
        If Run.利用者リストForm Is Nothing Then Run.利用者リストForm = New f利用者リスト()
        Dim screen As New c計画書_サービス担当者会議()
        Run.クライアントClass = screen
        Dim form = DirectCast(Run.クライアントForm, f計画書_サービス担当者会議)
        Dim keys As New List(Of String)
        Try
            For Each attendees In {"山田 太郎" & vbCrLf & "佐藤 花子", "鈴木 一郎" & vbLf & vbLf & "田中 次郎"}
                screen.InvokeClearData()
                screen.Invoke新規作成時DataSet(New Date(2023, 4, 10), plan, "", Nothing)
                form.txt出席者.Text = attendees
                Assert.True(screen.InvokeScreen2Data())
                Assert.True(screen.PropData.SaveData(True))
                keys.Add(screen.PropData.更新キー)
            Next
        Finally
            form.Close()
            screen.クライアントForm_Nothing()
            Run.クライアントForm = Nothing
            Run.クライアントClass = Nothing
        End Try

        Dim saved As New cデータ_サービス担当者会議
        Assert.True(saved.LoadDataBy更新キー(keys(1)))
        Assert.Equal("鈴木 一郎" & vbCr & vbCr & "田中 次郎", saved.出席者)
        Dim history As New List(Of String)
        For Each rec As cAdo In New SelectAll("M_履歴", "[項目名] = '担当者会議（出席者）'", "[登録seq番号]", Nothing)
            history.Add(rec.GetString("値"))
        Next
        Assert.Equal({"山田 太郎", "佐藤 花子", "鈴木 一郎", "田中 次郎"}, history)

        ' The list joins each meeting to its plan, keyed by the meeting, newest number first.
        Dim listed = Abstractデータ_サービス計画_居宅サービス計画_4_5_6.getViewListLeftJoin居宅サービス計画書1(New cデータ_サービス担当者会議, mAdo.TBL_KEIKAKUSYO_4, "T_サービス計画_居宅_計画書4.回数 desc").Cast(Of cデータ_サービス担当者会議).ToArray()
        Assert.Equal({keys(1), keys(0)}, listed.Select(Function(m) m.更新キー))
        Assert.Equal({2, 1}, listed.Select(Function(m) m.回数))
    End Sub

    <Fact>
    Public Sub Plan_ANewSheetWhoseOwnRowIsRefusedAddsNoRelatedRows()
        ' A new sheet with a related row: when its own save is refused, the related row is not written either.
        Dim sheet As New SheetWithARelatedRow
        Dim ado As cAdo = fc.AdoObj_Upd
        Assert.True(sheet.SaveData_Lock直後(ado, True))
        ado.GetRs_Update(sheet.SQL_TblName, "[更新キー] Is Null")
        Assert.False(sheet.SaveData_Ado(ado, True))

        Dim related As Integer = 0
        For Each rec As cAdo In New SelectAll(RelatedRowOfASheet.Table, "[FK_利用者] = 'RR1'", "", Nothing)
            related += 1
        Next
        Assert.Equal(0, related)
    End Sub

    <Fact>
    Public Sub Plan_ASheetWhoseOwnRowIsNotFoundKeepsItsRelatedRows()
        ' Deleting a sheet whose own row is no longer there: the base delete refuses it, and its related row stays.
        For Each rec As cAdo In New SelectAppend(RelatedRowOfASheet.Table, fc.AdoObj_Upd)
            rec.Append()
            rec.SetString("更新キー", Guid.NewGuid().ToString())
            rec.SetString("FK_利用者", "RD1")
        Next
        Dim sheet As New SheetWithARelatedRow With {.FK_利用者 = "RD1"}
        Dim ado As cAdo = fc.AdoObj_Upd
        ado.GetRs_Update(sheet.SQL_TblName, "[更新キー] Is Null")
        Dim deleted As Boolean = True
        DataFilesTests.ShownText(Sub() deleted = sheet.DeleteData_Ado(ado))

        Assert.False(deleted)
        Assert.Equal(1, fc.AdoObj_Seq.GetRs_SelectCount(RelatedRowOfASheet.Table, "[FK_利用者] = 'RD1'"))
    End Sub

    Private Class SheetWithARelatedRow
        Inherits Abstractデータ_計画書系_新規_複写_関連データ有
        Public FK_利用者 As String = "RR1"
        Public Sub New()
            MyBase.New(Nothing, "T_サービス計画_提供_機能訓練計画書01_基本")
        End Sub
        Public Overrides Function GetDataClassType() As Type
            Return Me.GetType
        End Function
        Public Overrides Sub Create関連データリストインスタンス(argList As List(Of cデータ_基本))
            argList.Add(New RelatedRowOfASheet)
        End Sub
        Public Overrides Function Load関連データリストAt複写時(argList As List(Of cデータ_基本), adoObj As cAdo) As Boolean
            Return True
        End Function
        Public Overrides Function Load関連データリストAt削除時(argList As List(Of cデータ_基本), adoObj As cAdo) As Boolean
            Return Add関連データToリスト(Of RelatedRowOfASheet)(argList, RelatedRowOfASheet.Table, "[FK_利用者] = '" & FK_利用者 & "'", "", adoObj)
        End Function
        Public Overrides Function 新規作成時の処理AtSaveDataLocked(adoObj As cAdo) As Boolean
            Return True
        End Function
        Public Overrides Function SaveData_Extra(adoObj As cAdo, ByRef isUpdate As Boolean) As Boolean
            Return False
        End Function
    End Class

    Private Class RelatedRowOfASheet
        Inherits cデータ_基本
        Implements Iデータ_計画書系_新規_複写_関連データ有
        Public Const Table As String = "T_サービス計画_提供_機能訓練計画書04_評価"
        Public FK_利用者 As String
        Public Sub New()
            MyBase.New(Nothing, Table)
        End Sub
        Public Overrides Function GetDataClassType() As Type
            Return Me.GetType
        End Function
        Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
            Return New RelatedRowOfASheet
        End Function
        Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
            FK_利用者 = DirectCast(ParentData, SheetWithARelatedRow).FK_利用者
        End Sub
    End Class

End Class
