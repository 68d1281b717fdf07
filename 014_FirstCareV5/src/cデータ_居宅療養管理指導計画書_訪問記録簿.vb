' Holds one visit-record sheet: a header record from the plan basic-info table, plus its visit
' rows, which it also lays out as print cells. LoadData reads the header, builds the row query
' keyed by PK_計画基準 and fills the shared 行データ_リスト. SaveData_Ado and PrintKeikakusyo both work from
' that list, and SaveData_Ado reuses the query text stored by LoadData, so LoadData must run
' first. Saving matches stored records to list rows by 更新キー to delete, update or insert them.
' Printing splits each row into numbered items, pages them, and then emits header, body and
' page-numbered footer cells per page; the second class is the row record itself.
Imports FCLib
Partial Public Class cデータ_居宅療養管理指導計画書_訪問記録簿
    Inherits cデータ_基本
    Implements Iデータ_居宅療養管理指導計画書
    Public FK_利用者 As String
    Public PK_計画基準 As Integer
    Public 対象年月 As String
    Public 作成年月日 As Date
    Public 利用者氏名 As String

    ''' <summary>
    ''' Exposes PK_計画基準 as the key through the interface; the same value links every visit row to
    ''' this header.
    ''' </summary>
    Public ReadOnly Property GetPK_Key() As Integer Implements Iデータ_居宅療養管理指導計画書.GetPK_Key
        Get
            Return PK_計画基準
        End Get
    End Property
    Public ReadOnly Property Get作成年月日() As Date Implements Iデータ_居宅療養管理指導計画書.Get作成年月日
        Get
            Return 作成年月日
        End Get
    End Property
    Public ReadOnly Property Get対象年月() As String Implements Iデータ_居宅療養管理指導計画書.Get対象年月
        Get
            Return 対象年月
        End Get
    End Property


    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Binds the header to the plan basic-info table; LoadData passes that same table name and
    ''' ignores its defaultTblName argument.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_療養管理_薬剤師_計画書_基本情報")
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("PK_計画基準")
        ModifyList("対象年月")
        ModifyList("作成年月日")
    End Sub
    ''' <summary>
    ''' The header loads first and a False result stops here, so the row list is only rebuilt after
    ''' a successful header load.
    ''' </summary>
    Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional defaultFindStr As String = "", Optional defaultOrderStr As String = "") As Boolean
        Dim ret = MyBase.LoadData("T_サービス計画_療養管理_薬剤師_計画書_基本情報", defaultFindStr, defaultOrderStr)
        If ret = False Then Return ret
        ' Stores the row query for SaveData_Ado to reuse: rows whose PK_計画基準 equals this header's
        ' key, ordered by 訪問日, so the list and the printout follow visit date. The AdoMakeSqlWhere
        ' result sits between the table name and the key condition.
        mSqlText = String.Format("Select * From [{0}] {1} [PK_計画基準] = '{2}' order by [訪問日]",
                                 "T_サービス計画_療養管理_薬剤師_訪問記録簿",
                                 mAdo.AdoMakeSqlWhere("", False),
                                 PK_計画基準)
        Return LoadData_行()
    End Function

    ''' <summary>
    ''' Shared, so every instance reads and replaces the same list; LoadData_行 assigns a new one on
    ''' each load, and saving and printing use whatever it holds last.
    ''' </summary>
    Public Shared 行データ_リスト As List(Of cデータ_居宅療養管理指導計画書_訪問記録簿_行)
    Private mSqlText As String
    ''' <summary>
    ''' The list is replaced before reading, so an empty result leaves an empty list rather than
    ''' rows from an earlier load; the function returns True once the recordset is exhausted.
    ''' </summary>
    Private Function LoadData_行() As Boolean
        行データ_リスト = New List(Of cデータ_居宅療養管理指導計画書_訪問記録簿_行)

        Dim adoObj = fc.AdoObj_Seq
        adoObj.GetRs(mSqlText)
        Do While adoObj.EOF = False
            Dim row As New cデータ_居宅療養管理指導計画書_訪問記録簿_行
            row.LoadData_Ado(adoObj)
            行データ_リスト.Add(row)
            adoObj.MoveNext()
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Reconciles the visit-record table with 行データ_リスト in three passes keyed on 更新キー: stored rows
    ''' missing from the list are deleted, stored rows still in the list are overwritten, and list
    ''' rows with no stored record are inserted.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        'まず格納ずみの行をロードし変更をしているか、追加の時は削除をしてから追加する
        Dim 既存行データ_list As New List(Of cデータ_居宅療養管理指導計画書_訪問記録簿_行)
        ' Re-reads the stored rows with the query text from LoadData, so only rows under this
        ' header's PK_計画基準 are compared.
        adoObj.GetRs(mSqlText)
        Do While adoObj.EOF = False
            Dim row As New cデータ_居宅療養管理指導計画書_訪問記録簿_行
            row.LoadData_Ado(adoObj)
            既存行データ_list.Add(row)
            adoObj.MoveNext()
        Loop

        Dim updKey As New cSqlString
        ' Example: stored keys A, B and C against list keys A and C put only B into the delete
        ' filter; A and C are left for the update pass.
        For Each d行 In 既存行データ_list
            Dim isFound As Boolean = False
            For Each s行 In 行データ_リスト
                If d行.更新キー = s行.更新キー Then
                    isFound = True
                    Exit For
                End If
            Next
            If isFound = False Then
                updKey.Add(d行.更新キー, "'", ",", "")
            End If
        Next
        ' The delete pass runs only when at least one stored row has no list entry, and it removes
        ' every record the 更新キー filter returns.
        If updKey.IsEmpty = False Then
            adoObj.GetRs_Update(
                "T_サービス計画_療養管理_薬剤師_訪問記録簿",
                updKey.Text("更新キー", False, False)
                )

            Do While adoObj.EOF = False
                adoObj.Delete()
                adoObj.Update()
                adoObj.MoveNext()
            Loop
        End If

        '更新されずに残っているのを追加する
        Dim updList As New List(Of cデータ_居宅療養管理指導計画書_訪問記録簿_行)
        ' Only list rows with a non-empty FK_利用者 are insert candidates. A row built with New
        ' leaves it Nothing, which VB string comparison treats as "", so blank rows such as the
        ' placeholders PrintKeikakusyo adds are never inserted.
        For Each s行 In 行データ_リスト
            If "" = s行.FK_利用者 Then
                Continue For
            End If
            updList.Add(s行)
        Next

        'あればみつかれば更新、見つからなければ追加
        adoObj.GetRs_Update(
            "T_サービス計画_療養管理_薬剤師_訪問記録簿",
            String.Format("[PK_計画基準] = '{0}'", Me.PK_計画基準)
            )
        ' For each stored record under this key, every list row with the same 更新キー is written into
        ' it with the selected user's key and then dropped from updList, so the insert pass does
        ' not add that row again.
        Do While adoObj.EOF = False
            For Each row In 行データ_リスト
                If row.更新キー = adoObj.GetString("更新キー") Then
                    row.FK_利用者 = Selected利用者Key
                    row.SaveData_Ado(adoObj, False)
                    adoObj.Update()
                    updList.Remove(row)
                End If
            Next
            adoObj.MoveNext()
        Loop
        '残りを追加
        For Each row In updList
            row.FK_利用者 = Selected利用者Key
            row.PK_計画基準 = PK_計画基準
            row.利用者氏名 = mCashManager.Get利用者情報(Selected利用者Key).simei
            row.対象年月 = 対象年月
            row.SaveData(True, "T_サービス計画_療養管理_薬剤師_訪問記録簿", "")
        Next
        Return True
    End Function

    ''' <summary>
    ''' One printed block for a visit row on one page; 行数 counts its items and GyoList keeps them in
    ''' order. A row that crosses a page break gets a second block on the next page with the same
    ''' 行データ.
    ''' </summary>
    Private Class cPrintGyoData
        Public 行数 As Integer
        Public 行データ As cデータ_居宅療養管理指導計画書_訪問記録簿_行

        Public GyoList As List(Of cPrintGyoDataSyosai)
        Sub New()
            GyoList = New List(Of cPrintGyoDataSyosai)
        End Sub
    End Class
    ''' <summary>
    ''' 項目 is the section number 1 to 8 that PrintBody switches on; 行Str carries one wrapped text
    ''' line for sections 4, 6 and 8 and is empty for the others.
    ''' </summary>
    Private Class cPrintGyoDataSyosai
        Public 項目 As Integer
        Public 行Str As String
    End Class

    ''' <summary>
    ''' pageDataList is the page being filled and AllpageDataList holds the finished pages; SetGyo
    ''' closes and replaces pageDataList when a page fills.
    ''' </summary>
    Private pageDataList As New List(Of cPrintGyoData)
    Private AllpageDataList As New List(Of List(Of cPrintGyoData))
    ''' <summary>
    ''' Converts 行データ_リスト into print cells, one cell list per page, and adds each list to
    ''' m印刷処理.PrintDataListOfList.
    ''' </summary>
    Public Sub PrintKeikakusyo(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer)
        ' With no visit rows, four blank rows are added so the form still prints four empty
        ' entries; they go into the shared list, but the FK_利用者 check in SaveData_Ado keeps them
        ' from being inserted.
        If 行データ_リスト.Count = 0 Then
            For i As Integer = 1 To 4
                Dim pd As New cデータ_居宅療養管理指導計画書_訪問記録簿_行
                行データ_リスト.Add(pd)
            Next
        End If

        AllpageDataList = New List(Of List(Of cPrintGyoData))
        pageDataList = New List(Of cPrintGyoData)

        'データセット
        Dim GyoNo As Integer = 0
        ' Each visit row adds fixed items 1, 2, 3, 5 and 7, plus one item per wrapped line of
        ' 特記事項, 服薬指導 and 指導事項; the wrapped arrays are read from index 1 onward.
        For Each gd In 行データ_リスト
            Dim pd As New cPrintGyoData
            pageDataList.Add(pd)
            Me.SetGyo(GyoNo, pd, gd, 1)
            Me.SetGyo(GyoNo, pd, gd, 2)
            Me.SetGyo(GyoNo, pd, gd, 3)

            Dim texts As String()

            texts = mBrivariaModule.行指定MakeSentence(gd.特記事項, 30, 3)
            For i As Integer = 1 To texts.Length - 1
                Me.SetGyo(GyoNo, pd, gd, 4, texts(i))
            Next
            Me.SetGyo(GyoNo, pd, gd, 5)

            texts = mBrivariaModule.行指定MakeSentence(gd.服薬指導, 30, 2)
            For i As Integer = 1 To texts.Length - 1
                Me.SetGyo(GyoNo, pd, gd, 6, texts(i))
            Next

            Me.SetGyo(GyoNo, pd, gd, 7)

            texts = mBrivariaModule.行指定MakeSentence(gd.指導事項, 30, 2)
            For i As Integer = 1 To texts.Length - 1
                Me.SetGyo(GyoNo, pd, gd, 8, texts(i))
            Next
        Next
        ' Adds the last, possibly partial, page; earlier full pages were already added by SetGyo.
        AllpageDataList.Add(pageDataList)

        Dim printDataListOfList As New List(Of List(Of c印刷_Cell))
        Dim pageNo As Integer = 0
        Dim 印刷の右端 = 0
        For Each dataList In AllpageDataList
            Dim printDataList As New List(Of c印刷_Cell)

            ' PrintHeader sets 印刷の右端 to the first body top, and each PrintBody call moves it down
            ' by the height of its block, so blocks stack under the header.
            PrintHeader(kd, printWidth, printDataList, 印刷の右端)
            For Each pd In dataList
                ' A block can be empty: when the first item of a row triggers a page break, the
                ' block added for that row stays empty on the old page, and it is skipped here.
                If pd.GyoList.Count <> 0 Then
                    PrintBody(pd, printWidth, printDataList, 印刷の右端)
                End If
            Next
            ' The same list object goes into both collections, so the footers added below also
            ' appear in m印刷処理's list.
            m印刷処理.PrintDataListOfList.Add(printDataList)
            printDataListOfList.Add(printDataList)
        Next

        ' Footers are added only after all pages exist, so each one can show its page number and
        ' the total page count.
        For i As Integer = 0 To printDataListOfList.Count - 1
            Me.PrintFooter(kd, printWidth, printDataListOfList(i), i + 1, printDataListOfList.Count)
        Next
        Exit Sub
    End Sub

    ''' <summary>
    ''' Appends one item and handles paging. GyoNo counts the items on the current page; when the
    ''' increment reaches 49, the page is closed and a fresh page and block are started. Because pd
    ''' is ByRef, the caller's remaining items go to the new block. Example: the first page holds
    ''' items 1 to 48, and the 49th resets GyoNo to 0 and opens page two.
    ''' </summary>
    Private Sub SetGyo(ByRef GyoNo As Integer, ByRef pd As cPrintGyoData, gd As cデータ_居宅療養管理指導計画書_訪問記録簿_行, 項目 As Integer, Optional str As String = "")
        GyoNo += 1
        If GyoNo >= 49 Then
            AllpageDataList.Add(pageDataList)
            pageDataList = New List(Of cPrintGyoData)
            GyoNo = 0
            pd = New cPrintGyoData
            pageDataList.Add(pd)
        End If
        pd.行数 += 1
        pd.行データ = gd

        Dim pds As New cPrintGyoDataSyosai
        pds.項目 = 項目
        pds.行Str = str
        pd.GyoList.Add(pds)
    End Sub

    ''' <summary>
    ''' Emits the centred title, the user-name line and the target-month line, then sets refTop 35
    ''' below the last header cell for the body.
    ''' </summary>
    Private Sub PrintHeader(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef refTop As Integer)
        Dim pCell As c印刷_Cell

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = False
            .NoFrame = True
            .Text1 = "訪 問 記 録 簿"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = printWidth
            .left = 0
            .top = 50
            .height = 50
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Fontsize = 9
            ' The name passes through ConvertSecretString under the print-suppression option, so
            ' the printed text depends on that setting.
            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0) & "　様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 1100 + 300
            .height = 40
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            ' 対象年月 is parsed as an integer year-month and turned into the first day of that month
            ' before being formatted as a Japanese-era year and month.
            .Text1 = "対象年月：" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(fc.ToInt(Me.対象年月, False)), False)
        End With
        refTop = pCell.top + pCell.height + 35
    End Sub
    ''' <summary>
    ''' Lays out one block. Sections that have items are drawn top to bottom from refTop, with
    ''' NowTop tracking their bottom. A date cell at the left then spans the whole block, and refTop
    ''' moves to its bottom.
    ''' </summary>
    Private Sub PrintBody(pd As cPrintGyoData, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef refTop As Integer)
        Dim cnt As Integer
        Dim NowTop As Integer = refTop
        Dim hasKenkou As Boolean = False
        Dim hasDoosa As Boolean = False
        Dim hasShokuyoku As Boolean = False

        Dim sList As New List(Of String)
        Dim has服薬指導 As Boolean = False
        Dim has保管状況 As Boolean = False
        Dim sList2 As New List(Of String)
        Dim sList4 As New List(Of String)
        ' Items are only tallied here; the drawing order below is fixed by section number, not by
        ' item order.
        For Each pds In pd.GyoList
            cnt += 1
            Select Case pds.項目
                Case 1
                    hasKenkou = True
                Case 2
                    hasDoosa = True
                Case 3
                    hasShokuyoku = True
                Case 4
                    sList.Add(pds.行Str)
                Case 5
                    has服薬指導 = True
                Case 6
                    sList2.Add(pds.行Str)
                Case 7
                    has保管状況 = True
                Case 8
                    sList4.Add(pds.行Str)
            End Select
        Next

        Dim pCell As New c印刷_Cell

        ' Each checkbox section draws a caption row with PrintMultiLine and then two three-choice
        ' groups on it: one for the section's own value and one under a second caption, e.g. 健康状態
        ' with 排泄状態.
        If hasKenkou Then
            PrintMultiLine("健康状態", New List(Of String), printWidth, pCell, pdList, NowTop)
            PrintCheckes("排泄状態", pd.行データ.健康状態, pd.行データ.排泄状態, printWidth, pCell, pdList)

        End If
        If hasDoosa Then
            PrintMultiLine("動作", New List(Of String), printWidth, pCell, pdList, NowTop)
            PrintCheckes("皮膚状態", pd.行データ.動作, pd.行データ.皮膚状態, printWidth, pCell, pdList)

        End If
        If hasShokuyoku Then
            PrintMultiLine("食欲", New List(Of String), printWidth, pCell, pdList, NowTop)
            PrintCheckes("睡眠", pd.行データ.食欲, pd.行データ.睡眠, printWidth, pCell, pdList)

        End If
        If sList.Count <> 0 Then
            PrintMultiLine("特記事項", sList, printWidth, pCell, pdList, NowTop)
        End If
        If has服薬指導 Then
            PrintMultiLine("服薬状況", New List(Of String), printWidth, pCell, pdList, NowTop)

            ' Two-choice group 良好・不安; the option whose text equals the stored value is circled,
            ' and neither is circled if the value matches neither.
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.縦, 1)
            With pCell
                .Fontsize = 9
                .NoFrame = True
                .Text1 = "良好"
                .width = 150
                If .Text1 = pd.行データ.服薬状況 Then
                    .WithCircle = 30
                End If
            End With
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
            With pCell
                .Text1 = "・"
                .width = 50
            End With
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
            With pCell
                .Text1 = "不安"
                .width = 150
                If .Text1 = pd.行データ.服薬状況 Then
                    .WithCircle = 30
                End If
            End With
        End If
        If sList2.Count <> 0 Then
            PrintMultiLine("服薬指導", sList2, printWidth, pCell, pdList, NowTop)
        End If
        If has保管状況 Then
            PrintMultiLine("保管状況", New List(Of String), printWidth, pCell, pdList, NowTop)

            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.縦, 1)
            With pCell
                .Fontsize = 9
                .NoFrame = True
                .Text1 = "良好"
                .width = 150
                If .Text1 = pd.行データ.保管状況 Then
                    .WithCircle = 30
                End If
            End With
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
            With pCell
                .Text1 = "・"
                .width = 50
            End With
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
            With pCell
                .Text1 = "不安"
                .width = 150
                If .Text1 = pd.行データ.保管状況 Then
                    .WithCircle = 30
                End If
            End With
        End If
        If sList4.Count <> 0 Then
            PrintMultiLine("指導事項", sList4, printWidth, pCell, pdList, NowTop)
        End If
        Dim 訪問日 As String
        ' A null visit date prints a blank date template in place of a real date.
        If mAdo.isNullDate(pd.行データ.訪問日) Then
            訪問日 = "　月　日（　）"
        Else
            訪問日 = fc.d日付関係.和暦MD(pd.行データ.訪問日, False) & String.Format("({0})", fc.d日付関係.曜日_String(pd.行データ.訪問日))
        End If
        pCell = New c印刷_Cell
        pdList.Add(pCell)

        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = 訪問日
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 300
            .left = 0
            .top = refTop
            ' The date box spans from the block's top to the bottom of its last section, so it
            ' matches the block's height.
            .height = NowTop - refTop
        End With
        refTop = pCell.top + pCell.height


    End Sub
    ''' <summary>
    ''' Draws two 良好・普通・不調 groups separated by a framed caption cell; an option is circled only when
    ''' its text equals ChkStr1 or ChkStr2 exactly. pCell is ByRef so the caller continues from the
    ''' last cell drawn.
    ''' </summary>
    Private Sub PrintCheckes(見出しStr As String, ChkStr1 As String, ChkStr2 As String, printWidth As Integer, ByRef pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell))
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.縦, 1)
        With pCell
            .Fontsize = 9
            .NoFrame = True
            .Text1 = "良好"
            .width = 150
            If .Text1 = ChkStr1 Then
                .WithCircle = 30
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "・"
            .width = 50
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "普通"
            .width = 150
            If .Text1 = ChkStr1 Then
                .WithCircle = 30
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "・"
            .width = 50
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "不調"
            .width = 150
            If .Text1 = ChkStr1 Then
                .WithCircle = 30
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = 見出しStr
            .width = 200
            .NoFrame = False
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .NoFrame = True
            .Text1 = "良好"
            .width = 150
            If .Text1 = ChkStr2 Then
                .WithCircle = 30
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "・"
            .width = 50
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "普通"
            .width = 150
            If .Text1 = ChkStr2 Then
                .WithCircle = 30
            End If
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "・"
            .width = 50
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        With pCell
            .Text1 = "不調"
            .width = 150
            If .Text1 = ChkStr2 Then
                .WithCircle = 30
            End If
        End With
    End Sub

    ''' <summary>
    ''' Draws a framed caption at left 300, width 200, and a framed cell from there to printWidth.
    ''' When lines exist, it adds one frameless, left-aligned cell per line. The caption is 45 high
    ''' per line, or 60 when there are no lines, and NowTop moves to its bottom; e.g. three 特記事項
    ''' lines give a 135-high caption and three 45-high line cells.
    ''' </summary>
    Private Sub PrintMultiLine(見出しStr As String, sList As List(Of String), printWidth As Integer, ByRef pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell), ByRef NowTop As Integer)
        pCell = New c印刷_Cell
        pdList.Add(pCell)

        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = 見出しStr
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 200
            .left = 300
            .top = NowTop
            If sList.Count = 0 Then
                .height = 45 * 1 + 15
            Else
                .height = 45 * sList.Count
            End If
        End With
        NowTop = pCell.top + pCell.height

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
        pCell.width = printWidth - pCell.left

        If sList.Count = 0 Then Exit Sub

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.縦, 1)
        With pCell
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = sList(0)
            .height = 45
        End With

        For i = 1 To sList.Count - 1
            pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pCell
                .Text1 = sList(i)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Prints the user name, filtered the same way as in the header, followed by "PageNo / MaxNo",
    ''' right-aligned 150 above the bottom of the printable area.
    ''' </summary>
    Private Sub PrintFooter(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer, MaxNo As Integer)
        Dim pCell As c印刷_Cell

        pCell = New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0) & String.Format(" 様  {0} / {1}", PageNo, MaxNo)
            .top = m印刷処理.PrintableSize.Top + m印刷処理.PrintableSize.Height - 150
            .width = printWidth
            .left = 0
            .height = 40
        End With
    End Sub
End Class

Partial Public Class cデータ_居宅療養管理指導計画書_訪問記録簿_行
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public FK_利用者 As String
    Public PK_計画基準 As Integer
    Public 対象年月 As String
    Public 作成年月日 As Date
    Public 利用者氏名 As String

    Public 訪問日 As Date
    Public 健康状態 As String
    Public 動作 As String
    Public 食欲 As String
    Public 排泄状態 As String
    Public 皮膚状態 As String
    Public 睡眠 As String
    Public 特記事項 As String
    Public 服薬状況 As String
    Public 服薬指導 As String
    Public 保管状況 As String
    Public 指導事項 As String

    ''' <summary>
    ''' Returns a fresh row object for the interface's new/copy handling.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_居宅療養管理指導計画書_訪問記録簿_行
    End Function
    ''' <summary>
    ''' When a new plan is created, copies the plan key, user key, name and target month from the
    ''' parent; the CType cast requires the parent to be a cデータ_居宅療養管理指導計画書_基本.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim src As cデータ_居宅療養管理指導計画書_基本 = CType(ParentData, cデータ_居宅療養管理指導計画書_基本)
        Me.PK_計画基準 = src.PK_計画基準
        Me.FK_利用者 = src.FK_利用者
        Me.利用者氏名 = src.利用者氏名
        Me.対象年月 = src.対象年月
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Binds the row to the visit-record table, the same table the header queries and saves into.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_療養管理_薬剤師_訪問記録簿")
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("PK_計画基準")
        ModifyList("対象年月")
        ModifyList("作成年月日")
        ModifyList("利用者氏名")
    End Sub
End Class
