' Holds one day-care plan record mapped to the 01 base table, together with two child records kept
' in the 02 (goals) and 03 (support contents) tables, and lays the plan out as print cells.
' SetParamaterTo関連データAt新規作成時 seeds a new record from its parent basic-information record.
' LoadData_Ado and SaveData_Ado run the base operation first and then each child, in turn, on one
' shared cAdo. PrintKeikakusyo draws the headers and then passes every text section through the
' same path: MakeSentence for each column, padding each row to one line count, ChangePageList to
' split rows over pages, and a PrintBody routine for each row. RefTop (the vertical cursor, passed
' ByRef), the Int1ページ目書き込み行 line counter and ThisPageNo are shared by all the print routines, and
' PageRenew resets RefTop and the counter whenever a section spills onto a new page.
Option Strict Off
Option Explicit On
Imports FCLib
Imports system.text
Imports FirstCareV5.m印刷処理

''' <summary>
''' The base constructor receives the table name, and the Load/Save overrides extend the base calls
''' so the two child records always travel with this one.
''' </summary>
Public Class cデータ_提供サービス計画書_通所介護計画書
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    '/// <summary> 計画基準のPK </summary>
    Public FK_計画基準 As Integer

    '/// <summary> 計画書番号 </summary>
    Public 計画書番号 As Integer

    '/// <summary> 利用者のPK </summary>
    Public FK_利用者 As String

    '/// <summary> 利用者氏名 </summary>
    Public 利用者_氏名 As String


    '/// <summary> 作成日 </summary>
    Public 作成日 As Date
    ''' <summary>
    ''' Set from the login name when a record is created, and left empty for the admin login;
    ''' PrintHeader1 prints it, or a 16-space underline when it is empty.
    ''' </summary>
    Public 作成者 As String
    '/// <summary> 送り </summary>
    Public 送り As String
    '/// <summary> 迎え </summary>
    Public 迎え As String


    '/// <summary> サービス提供開始 </summary>
    Public プログラム時間1 As Date
    ''' <summary>
    ''' Times 2 to 6 sit beside プログラム内容1 to 5 in the schedule table, and each prints only when
    ''' isNullDate is false.
    ''' </summary>
    Public プログラム時間2 As Date
    Public プログラム時間3 As Date
    Public プログラム時間4 As Date
    Public プログラム時間5 As Date
    Public プログラム時間6 As Date
    '/// <summary> 昼食 </summary>
    Public プログラム時間7 As Date
    ''' <summary>
    ''' Times 8 to 15 sit beside プログラム内容6 to 13, the rows between the lunch row and the end row.
    ''' </summary>
    Public プログラム時間8 As Date
    Public プログラム時間9 As Date
    Public プログラム時間10 As Date
    Public プログラム時間11 As Date
    Public プログラム時間12 As Date
    Public プログラム時間13 As Date
    Public プログラム時間14 As Date
    Public プログラム時間15 As Date
    '/// <summary> サービス提供終了 </summary>
    Public プログラム時間16 As Date

    ''' <summary>
    ''' Printed cut to 14 characters by Left; 内容1 to 5 fill the rows between the start row and the
    ''' lunch row, and 内容6 to 13 fill the rows between the lunch row and the end row.
    ''' </summary>
    Public プログラム内容1 As String
    Public プログラム内容2 As String
    Public プログラム内容3 As String
    Public プログラム内容4 As String
    Public プログラム内容5 As String
    Public プログラム内容6 As String
    Public プログラム内容7 As String
    Public プログラム内容8 As String
    Public プログラム内容9 As String
    Public プログラム内容10 As String
    Public プログラム内容11 As String
    Public プログラム内容12 As String
    Public プログラム内容13 As String

    Public プログラム内容14_旧昼食 As String

    '/// <summary> 時間 </summary>
    Public 提供時間開始 As DateTime
    '/// <summary> 時間 </summary>
    Public 提供時間終了 As DateTime
    '/// <summary> 報酬区分1 </summary>
    Public 報酬区分1 As String
    '/// <summary> 報酬区分2 </summary>
    Public 報酬区分2 As String

    ''' <summary>
    ''' Each weekday flag prints as ■ when True and as □ when False, in the cell under that day's
    ''' label in PrintBody週間.
    ''' </summary>
    Public 利用予定_月 As Boolean
    Public 利用予定_火 As Boolean
    Public 利用予定_水 As Boolean
    Public 利用予定_木 As Boolean
    Public 利用予定_金 As Boolean
    Public 利用予定_土 As Boolean
    Public 利用予定_日 As Boolean


    ''' <summary>
    ''' Printed in 和暦 when isNullDate is false; otherwise a blank year/month/day template is
    ''' printed.
    ''' </summary>
    Public 評価年月日 As Date

    Public 評価者 As String

    ''' <summary>
    ''' Wrapped by MakeSentence with 29 and drawn by PrintBody評価 beside the weekly table, always at
    ''' least three lines tall.
    ''' </summary>
    Public 評価 As String

    ''' <summary>
    ''' Child record for the 02 table. Both constructors create it, and it is loaded and saved
    ''' through this object; its texts feed the goals row and the wishes row of the printout.
    ''' </summary>
    Private _援助目標データ As cデータ_提供サービス計画書_通所介護_援助目標

    ''' <summary>
    ''' Child record for the 03 table; its 項目, 内容 and 留意事項 fields 1 to 3 become the three rows of
    ''' the individual support table.
    ''' </summary>
    Private _援助内容データ As cデータ_提供サービス計画書_通所介護_援助内容

    ''' <summary>
    ''' Factory for the interface: it returns a fresh instance, which already has both child records
    ''' because the parameterless constructor creates them.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画書_通所介護計画書()
    End Function

    ''' <summary>
    ''' Seeds a new plan from its parent basic-information record: the plan key, plan number, user
    ''' key and user name, the creation date taken from the parent's 計画基準日, and the creator taken
    ''' from the login name.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        ' CType raises InvalidCastException when the parent is not this basic-information type, so
        ' only that record type can start a plan.
        Dim kihon As Abstractデータ_提供サービス計画書_基本情報v5 = CType(ParentData, Abstractデータ_提供サービス計画書_基本情報v5)
        With kihon
            FK_計画基準 = .PK_計画基準
            計画書番号 = .計画書番号
            FK_利用者 = .FK_利用者
            利用者_氏名 = .利用者_氏名
            作成日 = .計画基準日
            作成者 = FCLib.PropRes.LoginUserName
            ' LCase makes the comparison ignore case, so Admin or ADMIN also leaves 作成者 empty, and
            ' the header then prints a blank underline instead.
            If "admin" = LCase(作成者) Then 作成者 = ""
        End With
    End Sub

    ''' <summary>
    ''' The getter and setter expose the private field directly. Load, save and print all read the
    ''' field, so a replacement set here is what they use, and setting Nothing makes them throw
    ''' NullReferenceException.
    ''' </summary>
    Public Property 援助目標データ() As cデータ_提供サービス計画書_通所介護_援助目標
        Get
            援助目標データ = _援助目標データ
        End Get
        Set(Value As cデータ_提供サービス計画書_通所介護_援助目標)
            _援助目標データ = Value
        End Set
    End Property

    ''' <summary>
    ''' Same pattern as 援助目標データ, here for the 03-table child that the support-item table and the
    ''' save path read.
    ''' </summary>
    Public Property 援助内容データ() As cデータ_提供サービス計画書_通所介護_援助内容
        Get
            援助内容データ = _援助内容データ
        End Get
        Set(Value As cデータ_提供サービス計画書_通所介護_援助内容)
            _援助内容データ = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the runtime type, so a derived class reports its own type instead of this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


    ''' <summary>
    ''' Binds the object to the 01 base table with no item list. The chained constructor already
    ''' creates both children, and the two lines below replace them with new empty ones.
    ''' </summary>
    Sub New()
        Me.New(Nothing, "T_サービス計画_提供_通所介護計画書01_基本")
        _援助目標データ = New cデータ_提供サービス計画書_通所介護_援助目標
        _援助内容データ = New cデータ_提供サービス計画書_通所介護_援助内容
    End Sub


    ''' <summary>
    ''' Hands the item list and table name to the base class and passes the four key columns to
    ''' ModifyList. It then creates empty child records, so the children exist before any load or
    ''' save.
    ''' </summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画基準")
        ModifyList("計画書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
        _援助目標データ = New cデータ_提供サービス計画書_通所介護_援助目標
        _援助内容データ = New cデータ_提供サービス計画書_通所介護_援助内容

    End Sub


    ''' <summary> SQL WHREE分 利用者の関連レコード</summary>
    Private Function SqlIs関連レコード() As String
        ' Builds the WHERE clause used by both child loads. Each ' in the user key is doubled
        ' inside the quoted literal. Example: FK_利用者 a'b with FK_計画基準 12 gives [FK_利用者] = 'a''b'
        ' And [FK_計画基準] ='12'.
        Return String.Format("[FK_利用者] = '{0}' And [FK_計画基準] ='{1}'", Replace(Me.FK_利用者, "'", "''"), FK_計画基準)
    End Function


    '/// <summary>FK_利用者にて指定したレコードを読み込みます</summary>
    Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean
        '計画書モジュールの値を取得
        Dim blnOk As Boolean = MyBase.LoadData_Ado(adoObj)
        ' Order matters here: the shared adoObj is pointed at this user's and this plan's rows in
        ' the 02 table just before the child load that reads them, and the same is done for the 03
        ' table below.
        adoObj.GetRs_SelectAll("T_サービス計画_提供_通所介護計画書02_援助目標", SqlIs関連レコード(), "")
        Dim blnOk_目標 As Boolean = _援助目標データ.LoadData_Ado(adoObj)
        adoObj.GetRs_SelectAll("T_サービス計画_提供_通所介護計画書03_援助内容", SqlIs関連レコード(), "")
        Dim blnOk_内容 As Boolean = _援助内容データ.LoadData_Ado(adoObj)
        ' All three loads have already run before this check; the result is True only when the
        ' base load and both child loads succeed.
        Return blnOk And blnOk_目標 And blnOk_内容
    End Function


    '/// <summary>レコードの内容を更新します</summary>
    '/// <remarks>レコードが存在しない場合は内容を追加します</remarks>
    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' Saves the base row first, then copies the four keys into each child so the child rows
        ' carry the same plan, number and user.
        Dim blnOk As Boolean = MyBase.SaveData_Ado(adoObj, isNew)
        With _援助目標データ
            .FK_計画基準 = Me.FK_計画基準
            .計画書番号 = Me.計画書番号
            .FK_利用者 = Me.FK_利用者
            .利用者_氏名 = Me.利用者_氏名
        End With
        ' The child save recordset is filtered by FK_計画基準 alone, written unquoted because it is an
        ' Integer; isNew is passed unchanged to each child.
        adoObj.GetRs_Update("T_サービス計画_提供_通所介護計画書02_援助目標", String.Format("[FK_計画基準] = {0}", FK_計画基準))
        Dim blnOk_目標 As Boolean = _援助目標データ.SaveData_Ado(adoObj, isNew)
        With _援助内容データ
            .FK_計画基準 = Me.FK_計画基準
            .計画書番号 = Me.計画書番号
            .FK_利用者 = Me.FK_利用者
            .利用者_氏名 = Me.利用者_氏名
        End With
        adoObj.GetRs_Update("T_サービス計画_提供_通所介護計画書03_援助内容", String.Format("[FK_計画基準] = {0}", FK_計画基準))
        Dim blnOk_内容 As Boolean = _援助内容データ.SaveData_Ado(adoObj, isNew)

        ' True only when all three saves succeed; a failed base save does not stop the child saves
        ' from running.
        Return blnOk And blnOk_目標 And blnOk_内容
    End Function


    ''' <summary>
    ''' Lays out the whole plan as print cells. RefTop is the vertical cursor in print units,
    ''' Int1ページ目書き込み行 counts the text lines used on the current page, and ThisPageNo counts page
    ''' breaks. Finished pages are collected in ThisBlockPdList, and the list still open at the end
    ''' returns to the caller through printDataList.
    ''' </summary>
    Sub PrintKeikakusyo(kd As Abstractデータ_提供サービス計画書_基本情報v5, printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell))
        Dim i As Integer

        ' Collects each page's cell list when PageRenew closes it, so that page numbers can be
        ' stamped on every page once layout is done.
        Dim ThisBlockPdList As New List(Of List(Of c印刷_Cell))()
        Dim pageRecordList As New List(Of List(Of m印刷処理.c複数行))()
        Dim oneRecordPrintCell As New List(Of m印刷処理.c複数行)()
        Dim OneRecordPrintCellElement As New m印刷処理.c複数行()
        Dim PageNo As Integer

        Dim oneRecordList As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim oneRecord As List(Of List(Of m印刷処理.c複数行))
        Dim onePage As List(Of m印刷処理.c複数行)
        Dim cntRecord As Integer


        Dim oneElement As m印刷処理.c複数行
        Dim MaxRows As Integer = 0

        Dim destPageNo As Integer
        Dim JorudanList As List(Of String)
        Dim JorudanLists As List(Of List(Of String))
        Dim StrList As New List(Of Integer)()

        Dim RefTop As Integer = 0
        Dim ThisPageNo As Integer
        ThisPageNo = 0

        ' Header1 leaves RefTop under the title band; Header2 draws the user block and the
        ' goal-table headings and moves RefTop below them.
        PrintHeader1(kd, printWidth, printDataList, RefTop)
        PrintHeader2(kd, printWidth, printDataList, RefTop)

        MaxRows = 0
        oneRecordPrintCell = New List(Of m印刷処理.c複数行)()
        OneRecordPrintCellElement = New m印刷処理.c複数行()
        ' The three goal texts are wrapped with 24 for the 890-wide column and with 12 for each of
        ' the two 450-wide columns.
        OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(Me._援助目標データ.解決すべき課題, 24, vbCrLf, False)
        StrList.Add(OneRecordPrintCellElement.行数)
        oneRecordPrintCell.Add(OneRecordPrintCellElement)


        OneRecordPrintCellElement = New m印刷処理.c複数行()
        OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(Me._援助目標データ.長期目標, 12, vbCrLf, False)
        StrList.Add(OneRecordPrintCellElement.行数)
        oneRecordPrintCell.Add(OneRecordPrintCellElement)

        OneRecordPrintCellElement = New m印刷処理.c複数行()
        OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(Me._援助目標データ.短期目標, 12, vbCrLf, False)
        StrList.Add(OneRecordPrintCellElement.行数)
        oneRecordPrintCell.Add(OneRecordPrintCellElement)


        ' MaxRows becomes the largest line count of the three columns, and every column then takes
        ' it as its 行数 so the whole row prints at one height.
        For Each i In StrList
            If i > MaxRows Then MaxRows = i
        Next

        For Each oneElement In oneRecordPrintCell
            oneElement.行数 = MaxRows
        Next

        ' ReDim Preserve pads the arrays to an upper bound of at least 5, and the print routines
        ' use indices 1 up to that bound. Example: texts of 2, 7 and 3 lines give bound 7; texts
        ' of 1, 2 and 2 lines give bound 5.
        For Each oneElement In oneRecordPrintCell
            If MaxRows <= 5 Then
                ReDim Preserve oneElement.見出し(5)
                ReDim Preserve oneElement.本文(5)
            Else
                ReDim Preserve oneElement.見出し(MaxRows)
                ReDim Preserve oneElement.本文(MaxRows)
            End If
        Next


        pageRecordList.Add(oneRecordPrintCell)

        cntRecord = 0
        ThisPageNo = 0
        ' ChangePageList receives the lines left on the current page and 58 for later pages. Each
        ' oneRecord it returns is printed on its own page, and each onePage inside it is one row.
        oneRecordList = m印刷処理.ChangePageList(pageRecordList, Int書き込み可能行数(ThisPageNo), Int2ページ目以降行数, True)
        PageNo = 0

        For Each oneRecord In oneRecordList
            PageNo += 1
            ' No PageRenew before the first page, because the first page continues the page the
            ' headers already started.
            If PageNo <> 1 Then
                PageRenew(kd, printWidth, RefTop, ThisPageNo, printDataList, ThisBlockPdList)
            End If
            cntRecord = 0
            For Each onePage In oneRecord
                cntRecord += 1
                ' The row's 行数 is added before it is printed, so the next Int書き込み可能行数 call sees
                ' the lines already used; PageRenew resets this count to 0.
                Int1ページ目書き込み行 += onePage(0).行数
                PrintBody1(PageNo, printDataList, RefTop, onePage, cntRecord, printWidth)
            Next
        Next
        ' One line is counted for the wishes heading row that is drawn next.
        Int1ページ目書き込み行 += 1
        PrintBody2Tytle(printDataList, RefTop, printWidth)
        pageRecordList = New List(Of List(Of m印刷処理.c複数行))()

        MaxRows = 0
        oneRecordPrintCell = New List(Of m印刷処理.c複数行)()
        StrList = New List(Of Integer)()
        OneRecordPrintCellElement = New m印刷処理.c複数行()
        ' Wishes and requests are both wrapped with 24, for columns that are 890 and 900 wide.
        OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(Me._援助目標データ.本人家族の希望, 24, vbCrLf, False)
        StrList.Add(OneRecordPrintCellElement.行数)
        oneRecordPrintCell.Add(OneRecordPrintCellElement)

        OneRecordPrintCellElement = New m印刷処理.c複数行()
        OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(Me._援助目標データ.お願い, 24, vbCrLf, False)
        StrList.Add(OneRecordPrintCellElement.行数)
        oneRecordPrintCell.Add(OneRecordPrintCellElement)


        For Each i In StrList
            If i > MaxRows Then MaxRows = i
        Next

        For Each oneElement In oneRecordPrintCell
            oneElement.行数 = MaxRows
        Next

        ' Same rule as the goals row: each wishes row is at least five lines tall.
        For Each oneElement In oneRecordPrintCell
            If MaxRows <= 5 Then
                ReDim Preserve oneElement.見出し(5)
                ReDim Preserve oneElement.本文(5)
            Else
                ReDim Preserve oneElement.見出し(MaxRows)
                ReDim Preserve oneElement.本文(MaxRows)
            End If
        Next


        pageRecordList.Add(oneRecordPrintCell)

        oneRecordList = New List(Of List(Of List(Of m印刷処理.c複数行)))()

        oneRecordList = m印刷処理.ChangePageList(pageRecordList, Int書き込み可能行数(ThisPageNo), Int2ページ目以降行数, True)
        PageNo = 0
        For Each oneRecord In oneRecordList
            PageNo += 1
            If PageNo <> 1 Then
                PageRenew(kd, printWidth, RefTop, ThisPageNo, printDataList, ThisBlockPdList)
            End If
            cntRecord = 0
            For Each onePage In oneRecord
                cntRecord += 1
                Int1ページ目書き込み行 += onePage(0).行数
                PrintBody2(PageNo, printDataList, RefTop, onePage, cntRecord, printWidth)
            Next
        Next

        ' The schedule and the support-item table need a large block, so a new page starts when
        ' fewer than 1200 units remain below RefTop.
        If m印刷処理.PrintableSize.Height - RefTop < 1200 Then
            PageRenew(kd, printWidth, RefTop, ThisPageNo, printDataList, ThisBlockPdList)
        End If

        Dim Syukan2FTop As Integer = 0
        ' PrintBodySchedule leaves RefTop unchanged and returns the bottom of the schedule in
        ' Syukan2FTop. The support-item table therefore starts at the same RefTop, to the right of
        ' the schedule.
        PrintBodySchedule(printDataList, RefTop, printWidth, Syukan2FTop)
        ' Two lines are counted for the support-item title and heading rows.
        Int1ページ目書き込み行 += 2
        PrintBody3Tytle(printDataList, RefTop, printWidth)
        pageRecordList = New List(Of List(Of m印刷処理.c複数行))()

        MaxRows = 0
        JorudanLists = New List(Of List(Of String))()
        JorudanList = New List(Of String)()
        ' Each JorudanList holds one row's 項目, 内容 and 留意事項; three rows are built from fields 1 to
        ' 3.
        JorudanList.Add(Me._援助内容データ.項目1)
        JorudanList.Add(Me._援助内容データ.内容1)
        JorudanList.Add(Me._援助内容データ.留意事項1)
        JorudanLists.Add(JorudanList)
        JorudanList = New List(Of String)()
        JorudanList.Add(Me._援助内容データ.項目2)
        JorudanList.Add(Me._援助内容データ.内容2)
        JorudanList.Add(Me._援助内容データ.留意事項2)
        JorudanLists.Add(JorudanList)

        JorudanList = New List(Of String)()
        JorudanList.Add(Me._援助内容データ.項目3)
        JorudanList.Add(Me._援助内容データ.内容3)
        JorudanList.Add(Me._援助内容データ.留意事項3)
        JorudanLists.Add(JorudanList)

        ' MaxRows is set to 0 for each support row. So each row is padded to its own largest
        ' line count: texts of 12, 4 and 6 lines give rows of 12, 9 and 9.
        For Each JorudanList In JorudanLists

            oneRecordPrintCell = New List(Of m印刷処理.c複数行)()
            StrList = New List(Of Integer)()
            MaxRows = 0

            OneRecordPrintCellElement = New m印刷処理.c複数行()
            ' The three texts are wrapped with 5, 8 and 14 for columns that are 220, 320 and 540
            ' wide.
            OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(JorudanList(0), 5, vbCrLf, False)
            StrList.Add(OneRecordPrintCellElement.行数)
            oneRecordPrintCell.Add(OneRecordPrintCellElement)

            OneRecordPrintCellElement = New m印刷処理.c複数行()
            OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(JorudanList(1), 8, vbCrLf, False)
            StrList.Add(OneRecordPrintCellElement.行数)
            oneRecordPrintCell.Add(OneRecordPrintCellElement)

            OneRecordPrintCellElement = New m印刷処理.c複数行()
            OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(JorudanList(2), 14, vbCrLf, False)
            StrList.Add(OneRecordPrintCellElement.行数)
            oneRecordPrintCell.Add(OneRecordPrintCellElement)


            For Each i In StrList
                If i > MaxRows Then MaxRows = i
            Next

            For Each oneElement In oneRecordPrintCell
                oneElement.行数 = MaxRows
            Next

            For Each oneElement In oneRecordPrintCell
                ' Support rows use a nine-line minimum instead of the five lines used in the goals
                ' and wishes sections.
                If MaxRows <= 9 Then
                    ReDim Preserve oneElement.見出し(9)
                    ReDim Preserve oneElement.本文(9)
                Else
                    ReDim Preserve oneElement.見出し(MaxRows)
                    ReDim Preserve oneElement.本文(MaxRows)
                End If
            Next

            pageRecordList.Add(oneRecordPrintCell)

        Next

        oneRecordList = New List(Of List(Of List(Of m印刷処理.c複数行)))()

        ' The support rows are split with the lines left after the goals, wishes and the two
        ' heading lines.
        oneRecordList = m印刷処理.ChangePageList(pageRecordList, Int書き込み可能行数(ThisPageNo), Int2ページ目以降行数, True)
        PageNo = 0
        For Each oneRecord In oneRecordList
            PageNo += 1
            If PageNo <> 1 Then
                ' After a page break the schedule lies on the earlier page, so its bottom no
                ' longer pushes RefTop down on the new page.
                Syukan2FTop = 0
                PageRenew(kd, printWidth, RefTop, ThisPageNo, printDataList, ThisBlockPdList)
            End If
            cntRecord = 0
            For Each onePage In oneRecord
                cntRecord += 1
                Int1ページ目書き込み行 += onePage(0).行数
                PrintBody3(PageNo, printDataList, RefTop, onePage, cntRecord, printWidth)
            Next
        Next
        ' RefTop takes the lower bottom of the two side-by-side columns. Example: a schedule
        ' ending at 1900 and support rows ending at 1600 leave RefTop at 1900.
        If RefTop < Syukan2FTop Then
            RefTop = Syukan2FTop
        End If

        ' The weekly table starts on a new page when fewer than 300 units remain.
        If m印刷処理.PrintableSize.Height - RefTop < 300 Then
            PageRenew(kd, printWidth, RefTop, ThisPageNo, printDataList, ThisBlockPdList)
        End If

        Dim Syukan3FTop As Integer
        ' Like the schedule, the weekly table returns its bottom in Syukan3FTop. RefTop is moved
        ' only to below the evaluation-date row on the right, which is where the evaluation text
        ' starts.
        PrintBody週間(printDataList, RefTop, printWidth, Syukan3FTop)
        pageRecordList = New List(Of List(Of m印刷処理.c複数行))()

        MaxRows = 0
        oneRecordPrintCell = New List(Of m印刷処理.c複数行)()
        StrList = New List(Of Integer)()
        OneRecordPrintCellElement = New m印刷処理.c複数行()
        ' The evaluation text is wrapped with 29 for the 1070-wide column and padded to at least
        ' three lines.
        OneRecordPrintCellElement.本文 = m印刷処理.MakeSentence(Me.評価, 29, vbCrLf, False)
        StrList.Add(OneRecordPrintCellElement.行数)
        oneRecordPrintCell.Add(OneRecordPrintCellElement)

        For Each i In StrList
            If i > MaxRows Then MaxRows = i
        Next

        For Each oneElement In oneRecordPrintCell
            oneElement.行数 = MaxRows
        Next

        For Each oneElement In oneRecordPrintCell
            ' Example: an evaluation of 1 or 2 lines still gets bound 3, so PrintBody評価 draws a
            ' frame 3 × 35 + 10 = 115 units high.
            If MaxRows <= 3 Then
                ReDim Preserve oneElement.見出し(3)
                ReDim Preserve oneElement.本文(3)
            Else
                ReDim Preserve oneElement.見出し(MaxRows)
                ReDim Preserve oneElement.本文(MaxRows)
            End If
        Next

        pageRecordList.Add(oneRecordPrintCell)

        oneRecordList = New List(Of List(Of List(Of m印刷処理.c複数行)))()

        oneRecordList = m印刷処理.ChangePageList(pageRecordList, Int書き込み可能行数(ThisPageNo), Int2ページ目以降行数, True)
        PageNo = 0
        For Each oneRecord In oneRecordList
            PageNo += 1
            If PageNo <> 1 Then
                Syukan3FTop = 0
                PageRenew(kd, printWidth, RefTop, ThisPageNo, printDataList, ThisBlockPdList)
            End If
            cntRecord = 0
            For Each onePage In oneRecord
                cntRecord += 1
                Int1ページ目書き込み行 += onePage(0).行数
                PrintBody評価(PageNo, printDataList, RefTop, onePage, cntRecord, printWidth)
            Next
        Next

        ' As after the support table, the consent block starts below whichever is lower: the
        ' weekly table or the evaluation text.
        If RefTop < Syukan3FTop Then
            RefTop = Syukan3FTop

        End If

        ' The consent block needs about 400 units, so less space than that starts a new page.
        If m印刷処理.PrintableSize.Height - RefTop < 400 Then
            PageRenew(kd, printWidth, RefTop, ThisPageNo, printDataList, ThisBlockPdList)
        End If
        PrintBodyDouiran(printDataList, RefTop, printWidth)

        ' Closed pages are numbered 1, 2 and so on in the order PageRenew added them, and the open
        ' page gets the next number. Example: two page breaks number the closed pages 1 and 2, and
        ' the current page 3.
        destPageNo = 1
        Dim pageList As List(Of c印刷_Cell)
        For Each pageList In ThisBlockPdList
            PrintPageNo(printWidth, pageList, destPageNo)
            destPageNo += 1
        Next
        PrintPageNo(printWidth, printDataList, destPageNo)

    End Sub

    ''' <summary>
    ''' Adds a frameless page number, centred across the full print width at top 2750. PageNo is
    ''' assigned to Text1 with no explicit conversion, which Option Strict Off permits.
    ''' </summary>
    Private Sub PrintPageNo(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer)
        Dim pd印刷Cell As New c印刷_Cell
        pdList.Add(pd印刷Cell)
        With pd印刷Cell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = PageNo
        End With

    End Sub

    ''' <summary>
    ''' Closes the current page. Its list is added both to m印刷処理.PrintDataListOfList and to
    ''' ThisBlockPdList, printDataList is replaced by a new list through ByRef, and the new page
    ''' gets only PrintHeader1, not the user block.
    ''' </summary>
    Private Sub PageRenew(kd As Abstractデータ_提供サービス計画書_基本情報v5, printWidth As Integer, ByRef RefTop As Integer, ByRef Page数 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)))
        RefTop = 0
        ' The line count restarts, so the next Int書き込み可能行数 call measures from the top of the new
        ' page.
        Me.Int1ページ目書き込み行 = 0

        ' Page数 is the caller's ThisPageNo; once it is above 0, Int書き込み可能行数 uses the later-page
        ' count.
        Page数 += 1
        m印刷処理.PrintDataListOfList.Add(printDataList)
        ThisBlockPdList.Add(printDataList)
        printDataList = New List(Of c印刷_Cell)()
        PrintHeader1(kd, printWidth, printDataList, RefTop)
        ' Leaves 10 units of space under the short header on continued pages.
        RefTop += 10


    End Sub

    ''' <summary>
    ''' Text lines used on the current page; PrintKeikakusyo raises it for every row and heading,
    ''' and PageRenew sets it back to 0.
    ''' </summary>
    Dim Int1ページ目書き込み行 As Integer = 0
    ''' <summary>
    ''' Usable text lines on each page after the first.
    ''' </summary>
    Dim Int2ページ目以降行数 As Integer = 58
    ''' <summary>
    ''' Lines still free on the current page, passed to ChangePageList. Both branches start from 58,
    ''' so the page number makes no difference while Int2ページ目以降行数 stays 58. Example: a 7-line goals
    ''' row plus the 1-line heading leave 58 − 8 = 50 lines.
    ''' </summary>
    Private Function Int書き込み可能行数(Page数 As Integer) As Integer
        If Page数 = 0 Then
            Return 58 - Int1ページ目書き込み行
        Else
            Return Int2ページ目以降行数 - Int1ページ目書き込み行
        End If

    End Function


    ''' <summary>
    ''' Draws the top band: the optional configured creation date, the plan number at the left, the
    ''' title in the middle, and the creator and creation date on the right. It sets RefTop below
    ''' the last cell, and it is the only header repeated on continued pages.
    ''' </summary>
    Sub PrintHeader1(kd As Abstractデータ_提供サービス計画書_基本情報v5, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim pd印刷Cell As c印刷_Cell
        Dim jōhō(0) As String
        Dim _f利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(kd.FK_利用者)
        ' The out-of-frame date cell is added only when the print setting holds a date, which is
        ' printed in 和暦.
        If Not FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
            pd印刷Cell = New c印刷_Cell
            pdList.Add(pd印刷Cell)
            With pd印刷Cell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                    .Text1 = "作成年月日　　　年　　月　　日"
                Else
                    .Text1 = "作成年月日　" & FCLib.fc.d日付関係.和暦YMD(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = 570
                .left = 0
                .top = 0
                .height = 50

            End With
        End If
        pd印刷Cell = New c印刷_Cell
        pdList.Add(pd印刷Cell)
        With pd印刷Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = "No. " & kd.計画書番号
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 0
            .top = 50
            .height = 50
            .width = 600

        End With

        pd印刷Cell = New c印刷_Cell
        pdList.Add(pd印刷Cell)
        With pd印刷Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .NoFrame = True
            .Text1 = "通所介護計画書"
            ' When the preventive-care print setting is on, the title gets the 介護予防 prefix and a
            ' font one point smaller.
            If FCLib.PropRes.Is提供サービス計画書_介護予防印刷 Then
                .Text1 = "介護予防" & .Text1
                .Fontsize = 14
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = 600
            .top = 50
            .height = 50
            .width = 600

        End With


        ' The creator cell is a copy taken to the right of the title cell and then moved 50 units
        ' further right.
        pd印刷Cell = pd印刷Cell.CellCopy(pd印刷Cell, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        If Me.作成者 <> "" Then
            pd印刷Cell.Text1 = "作成者氏名：" & Me.作成者
        Else
            ' An empty creator prints 16 spaces over an underline, leaving room to write a name by
            ' hand.
            pd印刷Cell.Text1 = "作成者氏名：" & Space(16)
        End If
        pd印刷Cell.Fontsize = 10
        pd印刷Cell.FontBold = False
        pd印刷Cell.FontName = "ＭＳ ゴシック"
        pd印刷Cell.left = pd印刷Cell.left + 50
        pd印刷Cell.NoFrame = True
        pd印刷Cell.WithUnderLine = en.罫線.下
        pd印刷Cell.TextAlignH = en.印刷セル_テキスト印刷位置.左

        ' The creation date sits under the creator; a null date prints a blank 年月日 template.
        pd印刷Cell = pd印刷Cell.CellCopy(pd印刷Cell, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(作成日) Then
            pd印刷Cell.Text1 = "作成年月日：" & FCLib.fc.d日付関係.和暦YMD(作成日, False)
        Else
            pd印刷Cell.Text1 = "作成年月日：　　　年　月　日"
        End If
        pd印刷Cell.WithUnderLine = en.罫線.下

        ' RefTop ends below the date cell, where PrintHeader2, or the body on a continued page,
        ' starts.
        RefTop = pd印刷Cell.top + pd印刷Cell.height

    End Sub


    ''' <summary>
    ''' Draws the user block (name, gender, birth date, care level, address and phone) and the
    ''' headings of the goals table. Most cells are copies of a neighbour with only the differing
    ''' settings changed. pd印刷Cell2 is reserved early below the name label and is filled later as
    ''' the 【援助目標】 label.
    ''' </summary>
    Sub PrintHeader2(kd As Abstractデータ_提供サービス計画書_基本情報v5, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim 住所 As String
        Dim jōhō(0) As String
        ' Name, gender and birth date come from the cached user record for kd.FK_利用者; care level,
        ' address and phone come from kd.
        Dim _f利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(kd.FK_利用者)
        Dim pd印刷Cell1 As New c印刷_Cell
        pdList.Add(pd印刷Cell1)
        Dim right1Width As Integer

        Dim pd印刷Cell2 As c印刷_Cell, pd印刷Cell4 As c印刷_Cell
        With pd印刷Cell1
            .Fontsize = 10
            .FontName = "ＭＳ ゴシック"
            .left = 0
            .top = RefTop + 10
            .width = 160
            .Text1 = "利用者"
            .Text2 = "氏　名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .height = 100
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)

        pd印刷Cell4 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell4.BackColor = Color.White
        pd印刷Cell4.width = 400
        right1Width = pd印刷Cell4.width
        pd印刷Cell4.Text1 = _f利用者情報.simei
        pd印刷Cell4.TextAlignH = en.印刷セル_テキスト印刷位置.左
        pd印刷Cell4.FontName = "ＭＳ ゴシック"
        pd印刷Cell4 = pd印刷Cell4.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell4.left = pd印刷Cell4.left - 100
        pd印刷Cell4.Text1 = "男"
        ' A circle of size 20 is drawn around 男 or 女 when the cached gender text contains that
        ' character; when it contains neither, nothing is circled.
        If InStr(_f利用者情報.seibetu, "男") > 0 Then
            pd印刷Cell4.WithCircle = 20
        End If
        pd印刷Cell4.width = 30
        pd印刷Cell4.NoFrame = True
        pd印刷Cell4.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell4 = pd印刷Cell4.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell4.Text1 = "・"
        pd印刷Cell4 = pd印刷Cell4.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell4.Text1 = "女"
        If InStr(_f利用者情報.seibetu, "女") > 0 Then
            pd印刷Cell4.WithCircle = 20
        End If

        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        ' right1Width moves the birth-date label past the 400-wide name cell.
        pd印刷Cell1.left = pd印刷Cell1.left + right1Width
        pd印刷Cell1.height = 50
        pd印刷Cell1.Text1 = "生年月日"
        pd印刷Cell1.FontName = "ＭＳ ゴシック"
        pd印刷Cell4 = pd印刷Cell4.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell4.left = pd印刷Cell1.left + pd印刷Cell1.width
        If Not FCLib.mAdo.isNullDate(_f利用者情報.birth) Then
            pd印刷Cell4.Text1 = FCLib.fc.d日付関係.和暦YMD(_f利用者情報.birth, False)
        End If
        pd印刷Cell4.height = 50
        pd印刷Cell4.width = 320
        pd印刷Cell4.NoFrame = False
        pd印刷Cell4.FontName = "ＭＳ ゴシック"


        ' The care-level value is a copy taken below the birth-date value cell.
        pd印刷Cell4 = pd印刷Cell1.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell4.Text1 = kd.要介護度

        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell1.Text1 = "要介護度"
        pd印刷Cell1.FontName = "ＭＳ ゴシック"

        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.left = pd印刷Cell4.left + pd印刷Cell4.width
        pd印刷Cell1.top = pd印刷Cell4.top - 50
        pd印刷Cell1.width = 80
        pd印刷Cell1.height = 100
        pd印刷Cell1.Text1 = "住"
        pd印刷Cell1.Text2 = "所"

        pd印刷Cell4 = pd印刷Cell1.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell4.left = pd印刷Cell1.left + pd印刷Cell1.width
        pd印刷Cell4.top = pd印刷Cell1.top
        ' The address frame runs from its left edge to 1790, the same right edge the body tables
        ' reach (890 + 450 + 450).
        pd印刷Cell4.width = 1790 - (pd印刷Cell4.left)

        pd印刷Cell4.height = 100
        pd印刷Cell4.Fontsize = 10
        pd印刷Cell4.TextAlignH = en.印刷セル_テキスト印刷位置.左

        住所 = kd.利用者_住所1 & kd.利用者_住所2
        jōhō = m印刷処理.MakeSentence(住所, 20, vbCrLf, False)
        ReDim Preserve jōhō(2)
        ' A frameless text cell over the address frame holds the two lines; it is moved 10 down
        ' and made 50 shorter.
        pd印刷Cell4 = pd印刷Cell1.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.無し, 1)
        pd印刷Cell4.NoFrame = True
        pd印刷Cell4.top = pd印刷Cell4.top + 10
        pd印刷Cell4.Text1 = jōhō(1)
        pd印刷Cell4.Text2 = jōhō(2)
        pd印刷Cell4.height = pd印刷Cell4.height - 50
        pd印刷Cell4.FontName = "ＭＳ ゴシック"
        pd印刷Cell4.Fontsize = 9

        pd印刷Cell4 = pd印刷Cell1.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell4.Text1 = "(連絡先)" + kd.利用者_TEL

        ' The cell reserved below the name label becomes the frameless 【援助目標】 title.
        pd印刷Cell2.Text1 = "【援助目標】"
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        pd印刷Cell2.NoFrame = True
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2.height = 60
        pd印刷Cell2.FontName = "ＭＳ ゴシック"

        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = "解決すべき課題（目標）"
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell2.NoFrame = False
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2.height = 50
        ' The heading widths 890, 450 and 450 match the columns that PrintBody1 draws.
        pd印刷Cell2.width = 890
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2.Text1 = "長期目標"
        pd印刷Cell2.width = 450

        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "短期目標"
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        RefTop = pd印刷Cell2.top + pd印刷Cell2.height

    End Sub

    ''' <summary>
    ''' Draws one goals row from three c複数行 columns. Each column gets a framed cell as tall as the
    ''' row and one frameless text cell per line, from index 1 to the upper bound, starting 5 units
    ''' inside the frame. Only the first column moves RefTop, which is enough because the padding in
    ''' PrintKeikakusyo gives all columns one bound.
    ''' </summary>
    Private Sub PrintBody1(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim 行間 As Integer = 35
        Dim Page数 As Integer = 0
        Dim pd印刷Cell1 As c印刷_Cell, pd印刷Cell2 As c印刷_Cell
        Dim RowCnt As Integer
        Dim jōhō() As String
        Dim iB As Integer = RefTop
        jōhō = StrList(0).本文
        ' A text with no lines is padded to index 1, so jōhō(1) exists and the column gets one
        ' empty line.
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        ' If the first line contains a carriage return, the line pitch drops from 35 to 10 for the
        ' whole row.
        If InStr(jōhō(1), vbCr) > 0 Then
            行間 = 10
        End If
        pd印刷Cell1 = New c印刷_Cell
        pdList.Add(pd印刷Cell1)

        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 0
            ' Height = bound × pitch + 10. Example: a row padded to bound 5 at pitch 35 is 5 × 35
            ' + 10 = 185 units high.
            .height = (jōhō.Length - 1) * 行間 + 10
            .width = 890
        End With
        RefTop = pd印刷Cell1.top + pd印刷Cell1.height
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 1
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next

        jōhō = StrList(1).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        ' The next frame is a copy taken to the right of the previous one, so it keeps the same
        ' top and height.
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .NoFrame = False
            .width = 450
            .BackColor = Color.White
        End With
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next

        jōhō = StrList(2).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .NoFrame = False
            .width = 450
        End With
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next
    End Sub


    ''' <summary>
    ''' Draws the grey heading row for wishes (890 wide) and requests (900 wide) and moves RefTop
    ''' below it. RefTop is taken from the first cell because both cells share one height.
    ''' </summary>
    Private Sub PrintBody2Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)

        Dim pd印刷Cell1 As New c印刷_Cell
        pdList.Add(pd印刷Cell1)
        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "本人及び家族の希望"
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .top = RefTop
            .left = 0
            .height = 50
            .width = 890
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        RefTop = pd印刷Cell1.top + pd印刷Cell1.height
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .Text1 = "お願い（サービス提供上の留意点）"
            .width = 900
        End With
    End Sub

    ''' <summary>
    ''' Same row layout as PrintBody1 but with two columns, 890 and 900 wide, so the row again ends
    ''' at 1790.
    ''' </summary>
    Private Sub PrintBody2(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim 行間 As Integer = 35
        Dim Page数 As Integer = 0
        Dim pd印刷Cell1 As c印刷_Cell, pd印刷Cell2 As c印刷_Cell
        Dim RowCnt As Integer
        Dim jōhō() As String
        Dim iB As Integer = RefTop
        jōhō = StrList(0).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        If InStr(jōhō(1), vbCr) > 0 Then
            行間 = 10
        End If
        pd印刷Cell1 = New c印刷_Cell
        pdList.Add(pd印刷Cell1)

        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 0
            .height = (jōhō.Length - 1) * 行間 + 10
            .width = 890
        End With
        RefTop = pd印刷Cell1.top + pd印刷Cell1.height
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 1
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next

        jōhō = StrList(1).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .NoFrame = False
            .width = 900
            .BackColor = Color.White
        End With
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)

        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next
    End Sub


    ''' <summary>
    ''' Draws the day's program table on the left: a 150-wide time column and a 540-wide content
    ''' column, 690 in all, with pickup marks in the top row and drop-off marks in the bottom row.
    ''' RefTop is read but never changed; the caller gets the table's bottom through ScheduleTop.
    ''' </summary>
    Private Sub PrintBodySchedule(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer, ByRef ScheduleTop As Integer)
        Dim pd印刷Cell1 As c印刷_Cell, pd印刷Cell2 As c印刷_Cell, pd印刷Cell3 As c印刷_Cell
        Dim jōhō(0) As String
        pd印刷Cell3 = New c印刷_Cell
        pdList.Add(pd印刷Cell3)
        With pd印刷Cell3
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "【援助内容】"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 0
            .height = 60
            .width = 600
        End With

        ' This frameless cell at RefTop is the base that the framed cells below are copied from.
        pd印刷Cell1 = New c印刷_Cell
        pdList.Add(pd印刷Cell1)
        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 0
            .height = 60
            .width = 600
        End With


        ' The copy is called on pd印刷Cell1 but with pd印刷Cell3 as the source; the heading spans both
        ' columns.
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = "プログラム"
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell2.width = 690
        pd印刷Cell2.height = 50
        pd印刷Cell2.NoFrame = False
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray

        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        ' The first framed row goes directly under the heading. It stays empty in the time column
        ' and holds the pickup marks in the content column.
        pd印刷Cell1.top = pd印刷Cell2.top + pd印刷Cell2.height
        pd印刷Cell1.width = 150
        pd印刷Cell1.NoFrame = False

        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        ' Times print only when isNullDate is false. Rows 1, 7 and 16 are grey. Time 1 sits beside
        ' サービス提供開始, 2–6 beside 内容1–5, 7 beside 昼食, 8–15 beside 内容6–13, and 16 beside サービス提供終了.
        If Not FCLib.mAdo.isNullDate(プログラム時間1) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間1, False)
        End If
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間2) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間2, False)
        End If
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間3) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間3, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間4) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間4, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間5) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間5, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間6) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間6, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間7) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間7, False)
        End If
        ' This grey applies to the time-7 cell just filled, which is the lunch row; the next copy
        ' is set back to white.
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間8) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間8, False)
        End If
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間9) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間9, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間10) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間10, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間11) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間11, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間12) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間12, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間13) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間13, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間14) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間14, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間15) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間15, False)
        End If
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        If Not FCLib.mAdo.isNullDate(プログラム時間16) Then
            pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム時間16, False)
        End If
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        ' A blank row closes the time column, level with the drop-off row in the content column.
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = ""
        pd印刷Cell2.BackColor = Color.White
        ' The content column's first frame sits beside the empty time row and holds the pickup
        ' marks.
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.width = 540
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)

        ' The pickup marks are frameless cells laid over that frame, reading 迎え ( 有 ・ 無 ); 有 or 無
        ' is circled only when 迎え equals that text exactly.
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        pd印刷Cell1.NoFrame = True
        pd印刷Cell1.Text1 = "迎え"
        pd印刷Cell1.left = pd印刷Cell1.left + 50
        pd印刷Cell1.width = 100
        pd印刷Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell1.FontName = "ＭＳ ゴシック"
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = "（"
        pd印刷Cell1.width = 70
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = "有"
        If 迎え = "有" Then
            pd印刷Cell1.WithCircle = 20
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = "・"
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = "無"
        If 迎え = "無" Then
            pd印刷Cell1.WithCircle = 20
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = "）"

        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell2.Text1 = "サービス提供開始"
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        ' Left keeps at most 14 characters of each program entry.
        pd印刷Cell2.Text1 = Left(プログラム内容1, 14)
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容2, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容3, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容4, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容5, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = "昼　食"
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容6, 14)
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容7, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容8, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容9, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容10, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容11, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容12, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = Left(プログラム内容13, 14)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = "サービス提供終了"
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.Text1 = ""
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2.FontName = "ＭＳ ゴシック"

        ' ScheduleTop is taken from the blank last row before the drop-off marks are laid over it.
        ScheduleTop = pd印刷Cell2.top + pd印刷Cell2.height


        ' The drop-off marks repeat the pickup layout over the blank last row, keyed on 送り.
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.無し, 1)
        pd印刷Cell2.NoFrame = True
        pd印刷Cell2.Text1 = "送り"
        pd印刷Cell2.left = pd印刷Cell2.left + 50
        pd印刷Cell2.width = 100
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "（"
        pd印刷Cell2.width = 70
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "有"
        If 送り = "有" Then
            pd印刷Cell2.WithCircle = 20
        End If
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "・"
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "無"
        If 送り = "無" Then
            pd印刷Cell2.WithCircle = 20
        End If
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "）"

    End Sub


    ''' <summary>
    ''' Draws the 【個別援助内容】 title and the 項目, 内容 and 留意事項 headings (220, 320 and 540 wide) starting
    ''' at left 710, to the right of the schedule.
    ''' </summary>
    Private Sub PrintBody3Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim pd印刷Cell1 As New c印刷_Cell
        pdList.Add(pd印刷Cell1)
        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "【個別援助内容】"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 710
            .height = 60
            .width = 1200
        End With

        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        With pd印刷Cell1
            .Text1 = "項　目"
            .width = 220
            .height = 50
            .NoFrame = False
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        ' RefTop follows the heading row, not the title, so the PrintBody3 rows start directly
        ' under the headings.
        RefTop = pd印刷Cell1.top + pd印刷Cell1.height
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .Text1 = "内　容"
            .width = 320
        End With
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .Text1 = "留意事項"
            .width = 540
        End With

    End Sub

    ''' <summary>
    ''' Same row layout as PrintBody1, but at left 710 with widths 220, 320 and 540, so the row ends
    ''' at 1790.
    ''' </summary>
    Private Sub PrintBody3(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim 行間 As Integer = 35
        Dim Page数 As Integer = 0
        Dim pd印刷Cell1 As c印刷_Cell, pd印刷Cell2 As c印刷_Cell
        Dim RowCnt As Integer
        Dim jōhō() As String
        Dim iB As Integer = RefTop
        jōhō = StrList(0).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        If InStr(jōhō(1), vbCr) > 0 Then
            行間 = 10
        End If
        pd印刷Cell1 = New c印刷_Cell
        pdList.Add(pd印刷Cell1)

        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 710
            .height = (jōhō.Length - 1) * 行間 + 10
            .width = 220
        End With
        RefTop = pd印刷Cell1.top + pd印刷Cell1.height
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 1
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next

        jōhō = StrList(1).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .NoFrame = False
            .width = 320
            .BackColor = Color.White
        End With
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next

        jōhō = StrList(2).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell1
            .NoFrame = False
            .width = 540
        End With
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next

    End Sub

    ''' <summary>
    ''' Draws the weekly table on the left (provision time, fee class and planned days, 690 wide)
    ''' and the evaluation-date row on the right at left 720. SyukanTop returns the bottom of the
    ''' day-mark row, while RefTop is set only to below the evaluation-date row, so PrintBody評価
    ''' fills the space beside the weekly table.
    ''' </summary>
    Private Sub PrintBody週間(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer, ByRef SyukanTop As Integer)
        Dim pd印刷Cell1 As c印刷_Cell, pd印刷Cell2 As c印刷_Cell, pd印刷Cell3 As c印刷_Cell, pd印刷Cell4 As c印刷_Cell
        Dim jōhō(0) As String
        pd印刷Cell1 = New c印刷_Cell
        pdList.Add(pd印刷Cell1)
        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "【週間予定表】"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop + 10
            .left = 0
            .height = 60
            .width = 690
        End With


        ' pd印刷Cell4 is kept as the right-hand copy of the title and later becomes 【評価】, 30 units
        ' further right.
        pd印刷Cell4 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell1.Text1 = "提供時間"
        pd印刷Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell1.NoFrame = False
        pd印刷Cell1.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell1.height = 50
        pd印刷Cell1.width = 250
        ' pd印刷Cell3 reserves the row under the heading; it is later moved down 50 to become the
        ' two-row-high 利用予定 label.
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)

        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.BackColor = Color.White

        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.無し, 1)
        pd印刷Cell2.NoFrame = True
        pd印刷Cell2.width = 100
        ' The start and end times print in 100-wide cells with a 50-wide ～ cell between them.
        pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(提供時間開始, False)
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "～"
        pd印刷Cell2.width = 50
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = FCLib.fc.d日付関係.時間HM(提供時間終了, False)
        pd印刷Cell2.width = 100

        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = "報酬区分"
        pd印刷Cell1.width = 440
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.無し, 1)
        ' An empty fee class prints two spaces before 時間以上, leaving a gap to fill by hand; 報酬区分2
        ' works the same way before 時間未満.
        If 報酬区分1 <> "" Then
            pd印刷Cell2.Text1 = 報酬区分1
        Else
            pd印刷Cell2.Text1 = Space(2)
        End If
        pd印刷Cell2.NoFrame = True
        pd印刷Cell2.width = 40
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "時間以上"
        pd印刷Cell2.width = 180

        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        If 報酬区分2 <> "" Then
            pd印刷Cell2.Text1 = 報酬区分2
        Else
            pd印刷Cell2.Text1 = Space(2)
        End If
        pd印刷Cell2.width = 40
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "時間未満"
        pd印刷Cell2.width = 180

        pd印刷Cell3.top = pd印刷Cell3.top + 50
        pd印刷Cell3.height = 100
        pd印刷Cell3.Text1 = "利用予定"
        pd印刷Cell3.width = 220
        ' The 470-wide frame beside the 220-wide label brings the table to its 690 width; the
        ' seven day cells are 65 wide each.
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell3.BackColor = Color.White
        pd印刷Cell3.width = 470
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.無し, 1)
        pd印刷Cell3.Text1 = "月"
        pd印刷Cell3.FontName = "ＭＳ ゴシック"
        pd印刷Cell3.height = 50
        pd印刷Cell3.width = 65
        pd印刷Cell3.NoFrame = True

        ' The mark row is a copy taken below the 月 label, and SyukanTop is the bottom of that row.
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        SyukanTop = pd印刷Cell1.top + pd印刷Cell1.height

        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell3.Text1 = "火"
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell3.Text1 = "水"
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell3.Text1 = "木"
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell3.Text1 = "金"
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell3.Text1 = "土"
        pd印刷Cell3 = pd印刷Cell1.CellCopy(pd印刷Cell3, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell3.Text1 = "日"

        ' The marks are filled from left to right in the order 月 to 日, each copy taken to the
        ' right of the previous one.
        If 利用予定_月 Then
            pd印刷Cell1.Text1 = "■"
        Else
            pd印刷Cell1.Text1 = "□"
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)

        If 利用予定_火 Then
            pd印刷Cell1.Text1 = "■"
        Else
            pd印刷Cell1.Text1 = "□"
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        If 利用予定_水 Then
            pd印刷Cell1.Text1 = "■"
        Else
            pd印刷Cell1.Text1 = "□"
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        If 利用予定_木 Then
            pd印刷Cell1.Text1 = "■"
        Else
            pd印刷Cell1.Text1 = "□"
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        If 利用予定_金 Then
            pd印刷Cell1.Text1 = "■"
        Else
            pd印刷Cell1.Text1 = "□"
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        If 利用予定_土 Then
            pd印刷Cell1.Text1 = "■"
        Else
            pd印刷Cell1.Text1 = "□"
        End If
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        If 利用予定_日 Then
            pd印刷Cell1.Text1 = "■"
        Else
            pd印刷Cell1.Text1 = "□"
        End If

        pd印刷Cell4.Text1 = "【評価】"
        pd印刷Cell4.left = pd印刷Cell4.left + 30
        pd印刷Cell4.FontName = "ＭＳ ゴシック"
        ' The evaluation row starts under 【評価】 at left 720; its widths 250 + 400 + 150 + 270 add
        ' up to 1070, the width of PrintBody評価.
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell4, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)

        pd印刷Cell1.Text1 = "評価年月日"
        pd印刷Cell1.NoFrame = False
        pd印刷Cell1.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell1.height = 50
        pd印刷Cell1.width = 250
        pd印刷Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell1.FontName = "ＭＳ ゴシック"
        ' RefTop is moved below this row, so the evaluation text starts under it, beside the
        ' weekly table.
        RefTop = pd印刷Cell1.top + pd印刷Cell1.height

        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.BackColor = Color.White
        pd印刷Cell1.width = 400
        pd印刷Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.左
        If Not FCLib.mAdo.isNullDate(評価年月日) Then
            pd印刷Cell1.Text1 = FCLib.fc.d日付関係.和暦YMD(評価年月日, False)
        Else
            pd印刷Cell1.Text1 = "　　　　年　月　日"
        End If
        pd印刷Cell1.FontName = "ＭＳ ゴシック"
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = "評価者"
        pd印刷Cell1.width = 150
        pd印刷Cell1.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell1.FontName = "ＭＳ ゴシック"
        pd印刷Cell1 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell1.Text1 = 評価者
        pd印刷Cell1.TextAlignH = en.印刷セル_テキスト印刷位置.左
        pd印刷Cell1.FontName = "ＭＳ ゴシック"
        pd印刷Cell1.width = 270
        pd印刷Cell1.BackColor = Color.White

    End Sub


    ''' <summary>
    ''' Draws the closing consent block at RefTop + 10. It holds the statement line, the explanation
    ''' date and the explainer with a seal mark, the office name, the consent statement, the consent
    ''' date and the signature field. Its date fields are blank 年月日 templates, and it does not move
    ''' RefTop.
    ''' </summary>
    Private Sub PrintBodyDouiran(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim pd印刷Cell1 As c印刷_Cell, pd印刷Cell2 As c印刷_Cell, pd印刷Cell3 As c印刷_Cell
        Dim jōhō(0) As String
        pd印刷Cell1 = New c印刷_Cell
        pdList.Add(pd印刷Cell1)
        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = Space(2) & "上記の通所介護計画によりサービス提供を行います。"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop + 10
            .left = 0
            .height = 80
            .width = 690
        End With

        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.left = 0
        pd印刷Cell2.NoFrame = False
        pd印刷Cell2.Text1 = "説明日"
        pd印刷Cell2.width = 150
        pd印刷Cell2.height = 50
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "　　　　年　　月　　日"
        pd印刷Cell2.width = 450
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.Text1 = "説明者"
        pd印刷Cell2.width = 150
        pd印刷Cell2.BackColor = mBrivariaModule.mPrintBackColor_Gray
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2.width = 500
        pd印刷Cell2.BackColor = Color.White
        pd印刷Cell2.FontName = "ＭＳ ゴシック"
        pd印刷Cell2.Text1 = Space(22) & "印"

        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        pd印刷Cell2.NoFrame = True
        pd印刷Cell2.left = 0
        ' The office comes from mCashManager: the own-company record's 自己_PK_事業所_15 selects the
        ' office record, and GetKobetuMeisyo(15) gives the printed name.
        pd印刷Cell2.Text1 = "　事業者名称：" & mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_15).GetKobetuMeisyo(15)
        pd印刷Cell2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        pd印刷Cell2.width = 900

        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        With pd印刷Cell2
            .BackColor = Color.Transparent
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "上記計画書の説明を受け内容の同意をしました。"
            .Fontsize = 9
            .width = 700
        End With
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        With pd印刷Cell2
            .NoFrame = False
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
            .Text1 = "同意日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .height = 50
            .width = 350
        End With
        pd印刷Cell3 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell3
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .BackColor = Color.Transparent
            .Text1 = "　　　　　年　　　月　　　日 "
            .width = 540
        End With
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
        With pd印刷Cell2
            .Text1 = "利用者同意署名欄"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .width = 350
            .height = 100
            .FontName = "ＭＳ ゴシック"

        End With
        pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.横Plus方向, 1)
        With pd印刷Cell2
            .BackColor = Color.Transparent
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 540
            .Text1 = Space(24) & "印"
            .FontName = "ＭＳ ゴシック"

        End With

    End Sub


    ''' <summary>
    ''' Draws the evaluation text as one framed column, 1070 wide at left 720. It uses the same
    ''' line-pitch and height rule as PrintBody1 and moves RefTop down by the frame height.
    ''' </summary>
    Private Sub PrintBody評価(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim 行間 As Integer = 35
        Dim Page数 As Integer = 0
        Dim pd印刷Cell1 As c印刷_Cell, pd印刷Cell2 As c印刷_Cell
        Dim RowCnt As Integer
        Dim jōhō() As String
        Dim iB As Integer = RefTop
        jōhō = StrList(0).本文
        If jōhō.Length <= 1 Then
            ReDim Preserve jōhō(1)
        End If
        If InStr(jōhō(1), vbCr) > 0 Then
            行間 = 10
        End If
        pd印刷Cell1 = New c印刷_Cell
        pdList.Add(pd印刷Cell1)

        With pd印刷Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 720
            .height = (jōhō.Length - 1) * 行間 + 10
            .width = 1070
        End With
        RefTop = pd印刷Cell1.top + pd印刷Cell1.height
        pd印刷Cell2 = pd印刷Cell1.CellCopy(pd印刷Cell1, pdList, en.印刷セル_コピー方向.無し, 1)
        With pd印刷Cell2
            .FontBold = False
            .NoFrame = True
            .Text1 = jōhō(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 1
            .height = 行間
        End With
        For RowCnt = 2 To jōhō.Length - 1
            pd印刷Cell2 = pd印刷Cell2.CellCopy(pd印刷Cell2, pdList, en.印刷セル_コピー方向.縦Plus方向, 1)
            pd印刷Cell2.Text1 = jōhō(RowCnt)
        Next


    End Sub

End Class
