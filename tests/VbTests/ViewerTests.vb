Imports FCLib
Imports _請求viewer

''' <summary>002's billing viewer: the CSV check and the grouping of records into forms.</summary>
Public Class ViewerTests

    ''' <summary>The offices and users the viewer reads come from a database made from 014's schema script.</summary>
    Private Shared ReadOnly DbName As String = NewDatabase()

    Private Shared Function NewDatabase() As String
        PropRes.SQL_DbName = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        fc._AdoObj_CloseAll()
        Assert.True(mAdo.MSEE_CreateDataBase(PropRes.SQL_DbName, False))
        mSchema.UpdateSqlSchema(New Resources.ResourceManager("FirstCareV5.Resources", Reflection.Assembly.Load("FirstCareV7")).GetString("CreateTable_SQL_V6_居宅版"), Nothing, Nothing)
        Return PropRes.SQL_DbName
    End Function

    Private Shared Function NewScreen() As c請求viewer_メイン画面
        If PropRes.SQL_DbName <> DbName Then
            PropRes.SQL_DbName = DbName
            fc._AdoObj_CloseAll()
        End If
        PropRes.IsFC起動 = False
        m共通情報.FC事業所情報データ = New cFC事業所データ
        m共通情報.FC利用者情報データ = New cFC利用者情報データ
        Return New c請求viewer_メイン画面
    End Function

    Private Shared Function Check(screen As c請求viewer_メイン画面, line As String) As String
        Dim m = GetType(c請求viewer_メイン画面).GetMethod("ErrorCheck", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return CStr(m.Invoke(screen, New Object() {"K.csv", line.Split(","c), New String() {}, 2}))
    End Function

    <Fact>
    Public Sub ErrorCheck_DropsRecordsBefore200604AndUnknownCodes()
        Dim screen = NewScreen()
        Assert.Equal("", Check(screen, "2,1,8222,200604,131011,1310100001,1"))
        Assert.Contains("2006年3月以前", Check(screen, "2,1,8222,200603,131011,1310100001,1"))
        Assert.Contains("交換情報識別番号が設定されていません", Check(screen, "2,1,9999,200604"))
        Assert.Contains("コントロールレコードの項目が少なすぎます", Check(screen, "1,1,0,0,0,0,0,0,0,0,202404"))
        Assert.Contains("レコード種別が判別できません", Check(screen, "4,1,8222,200604"))
    End Sub

    Private Shared Function Record8222(office As String, user As String, month As String) As cRecord
        Dim f(30) As String
        For i = 0 To 30 : f(i) = "" : Next
        f(0) = "2" : f(1) = "1" : f(2) = "8222" : f(3) = month : f(4) = "131011" : f(5) = office : f(6) = "1" : f(10) = user
        Dim r As New cRecord
        r.SetRecord(f)
        Return r
    End Function

    <Fact>
    Public Sub Grouping_OneFormPerOfficeInTheOrderTheyCame()
        Dim screen = NewScreen()
        m共通情報.Is一覧印刷 = False
        Dim records As New List(Of cRecord) From {
            Record8222("1310100002", "0000000001", "202404"),
            Record8222("1310100001", "0000000001", "202404"),
            Record8222("1310100002", "0000000002", "202405")}
        Dim groups = screen.makeListFromAllRecored(records, False)
        Assert.Equal({"1310100002", "1310100001"}, groups.Select(Function(g) g.事業所番号).ToArray())
        Assert.Equal(2, groups(0)._MyListOfRecord.Count)
        Assert.Equal(2, groups(0)._MyList利用者毎.Count)
    End Sub

    <Fact>
    Public Sub Form7_TotalLineWithoutServiceCodeReadsAndTheDetailListHasNineSlots()
        NewScreen()
        Dim f = "2,2,8124,1370100022,1,202504,131011,1090,0000000001,,,19400115,1,23,20240401,20260331,20240401,99,,,,,1076,11727,00000001,".Split(","c)
        Dim total As New cRecord
        total.SetRecord(f)
        Assert.Equal("", total.サービス名称)
        Dim user As New cListRiyosyaRecords(total)
        user.ListOfRecord.Add(total)
        Dim slots = user._My様式七_明細List
        Assert.Equal(9, slots.Length)
        Assert.Same(total, slots(1))
        Assert.Null(slots(2))
    End Sub

    <Fact>
    Public Sub Form2_OfficeNameAndAddressPrintFromTheirFirstWrappedLine()
        NewScreen()
        m共通情報.FC事業所情報データ._My事業所情報データリスト.Add(New cFC事業所データ.c事業所情報 With {
            .事業所番号 = "1370100011", .名称 = "ひまわり訪問介護", .住所_郵便番号 = "1000001",
            .住所 = "東京都千代田区千代田一丁目一番一号ひまわりビル二階東側"})
        Dim f(57) As String
        For i = 0 To 57 : f(i) = "" : Next
        f(0) = "2" : f(1) = "2" : f(2) = "7131" : f(3) = "01" : f(4) = "202103" : f(5) = "1370100011" : f(6) = "131011"
        f(7) = "0000000001" : f(14) = "19400115" : f(15) = "2" : f(16) = "22" : f(18) = "20200401" : f(19) = "20220331" : f(20) = "1" : f(30) = "90"
        Dim basic As New cRecord
        basic.SetRecord(f)
        Dim cells As New List(Of FirstCareV5.c印刷_Cell)
        GetType(cListRecord).GetMethod("print様式2_3_4_5_6_7no3_8_9_基本情報", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(New cListRecord(basic), New Object() {cells, basic, 0})

        ' 19 characters a line: the address cell's lines are the address's first and second.
        Dim address = cells.Single(Function(c) c.Text1 = "東京都千代田区千代田一丁目一番一号ひま" OrElse c.Text2 = "東京都千代田区千代田一丁目一番一号ひま")
        Assert.Equal("東京都千代田区千代田一丁目一番一号ひま", address.Text1)
        Assert.Equal("わりビル二階東側", address.Text2)
        ' The name cell beside it prints the name on its first line.
        Assert.Contains(cells, Function(c) c.Text1 = "ひまわり訪問介護")
    End Sub

    <Fact>
    Public Sub Form7List_UnitsAndAmountPrintWithSeparatorsAndYen()
        Dim screen = NewScreen()
        m共通情報.Is一覧印刷 = True
        Dim total As New cRecord
        total.SetRecord("2,2,8125,1370100022,1,202504,131011,1090,0000000001,,,19400115,1,12,20240401,20260331,20240401,99,,,,,1076,11727,00000001,".Split(","c))
        FirstCareV5.m印刷処理.PrintDataListOfList = New List(Of List(Of FirstCareV5.c印刷_Cell))
        screen.makeListFromAllRecored(New List(Of cRecord) From {total}, True).Single().print様式7_2_一覧表_DoPrint()

        ' The user's row: the cells beside its 被保険者番号 (the footer totals print apart, below).
        Dim cells = FirstCareV5.m印刷処理.PrintDataListOfList.SelectMany(Function(page) page).ToList()
        Dim rowTop = cells.Single(Function(c) c.Text1 = "0000000001").top
        Dim texts = cells.Where(Function(c) c.top = rowTop).Select(Function(c) c.Text1).ToList()
        Assert.Contains("1,076", texts)
        Assert.Contains("\ 11,727", texts)
        m共通情報.Is一覧印刷 = False
    End Sub

End Class
