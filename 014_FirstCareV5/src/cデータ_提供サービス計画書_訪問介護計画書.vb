' Holds one 訪問介護計画書 record, loads its two child row lists, and lays the plan out as printable
' cells. New and copied records go through the interface members: an empty instance is built, then
' the plan-base key, plan number, user key, user name and base date are pulled from a parent
' record. Printing starts in PrintKeikakusyo, which wraps each text section into multi-line
' blocks, lets m印刷処理.ChangePageList split them into pages, and draws them with the Body helpers.
' It swaps in a fresh cell list at each page break and stamps headers and page numbers last. The
' row counter Int1ページ目書き込み行 is shared by PrintKeikakusyo and Int書き込み可能行数, so each print must reset
' it first.
Imports FCLib
Imports FCLib.fc.d全角半角

Public Class cデータ_提供サービス計画書_訪問介護計画書
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    ''' <summary>
    ''' Key of the parent plan base. Both child loads filter on it, and the Clear methods pass it
    ''' when they build default rows.
    ''' </summary>
    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer
    ''' <summary>
    ''' User key. PrintHeader looks up the printed name from the cache with this key, and the Clear
    ''' methods pass it to CreateWithDescendants.
    ''' </summary>
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    ''' <summary>
    ''' Starts as the parent's 計画基準日 when copied. The header prints it as a date, or as the bare
    ''' label when it is a null date.
    ''' </summary>
    Public 作成日 As Date
    Public 作成者 As String
    Public 援助目標 As String
    Public 本人家族の希望 As String
    Public 本人家族へのお願い As String
    Public サービス区分 As String
    Public サービス内容 As String
    Public 派遣曜日時間 As String
    Public 評価 As String
    ''' <summary>
    ''' Chooses which of the two company office entries the 説明日 block prints for the office name and
    ''' phone number.
    ''' </summary>
    Public 定期巡回随時対応型訪問介護_中黒_看護計画書として作成 As Boolean
    Public 日常生活全般の状況 As String
    Public 理学療法士_医師等の助言 As String
    Public 特記事項 As String

    'データベースコピー時データのインスタンスを生成するときにコールされる。
    'コールされるのはデータベースコピーのみのため、
    'コピー後のその他の処理は記述する必要なし

    'データベースコピーは共有版でも行われるため要注意

    'よってデータベースコピーでコールされるのが前提の特別処理はここに記述する必要がある

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        ' The instance is built through the parameterless constructor, so it is bound to the main
        ' plan table.
        Return New cデータ_提供サービス計画書_訪問介護計画書
    End Function

    'データベースコピー及び新規作成の際、親データ関連のパラメータをコピーする。
    'データベースコピーの場合はパラメータがParentDataに設定されるが、表示上、
    '新規作成の場合はパラメータが設定された状態で作られるため、この関数は新規作成の場合は使用されない
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時

        ' The assignment casts ParentData to the plan base type, so a parent of any other type
        ' fails at runtime before any field is copied.
        Dim parentData2 As Abstractデータ_提供サービス計画書_基本情報v5 = ParentData

        With parentData2
            ' These are the same four fields the constructor passes to ModifyList, plus the
            ' creation date seeded from the parent's base date.
            Me.FK_計画基準 = .PK_計画基準
            Me.計画書番号 = .計画書番号
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名
            Me.作成日 = .計画基準日

        End With

    End Sub

    ''' <summary>
    ''' Returns the runtime type, so a derived class reports itself rather than this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function


    '詳細書き別クラス―////////////////////////////////////////////////////

    Public Property 訪問介護計画書_長期目標List() As List(Of cデータ_訪問介護計画書_援助目標01_長期目標)

    ''' <summary>
    ''' Filled by LoadData, replaced by Clear訪問介護計画書_援助内容List, and searched by EnumerateBrothers_2.
    ''' </summary>
    Public Property 訪問介護計画書_サービス区分List() As List(Of cデータ_訪問介護計画書_援助内容01_サービス区分)


    ''' <summary>
    ''' Child tables read by the two Load methods below, one per list property.
    ''' </summary>
    Const TBL_T_KEIKAKUSYO11_長期目標 As String = "T_サービス計画_提供_訪問介護計画書_援助目標01_長期目標"
    Const TBL_T_KEIKAKUSYO11_サービス区分 As String = "T_サービス計画_提供_訪問介護計画書_援助内容01_サービス区分"

    Public 印刷対象_状況 As Boolean = True
    Public 印刷対象_助言 As Boolean = True
    Public 印刷対象_特記事項 As Boolean = True


    Public 暫定版として作成 As Boolean

    ''' <summary>
    ''' Rows already used on the current page. PrintKeikakusyo adds to it and Int書き込み可能行数 subtracts
    ''' it from the page capacity.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ''' <summary>
    ''' Row capacity of every page after the first. The first page's capacity of 50 is fixed in
    ''' Int書き込み可能行数.
    ''' </summary>
    Private Int2ページ目以降行数 As Integer = 60

    Sub New()
        ' Passes no item list and binds the record to the main plan table.
        Me.New(Nothing, "T_サービス計画_提供_訪問介護計画書")

    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' The four fields registered here are the ones SetParamaterTo関連データAt新規作成時 copies from the
        ' parent.
        ModifyList("FK_計画基準")
        ModifyList("計画書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")

    End Sub

#Region "印刷"


    ''' <summary>
    ''' printDataList holds the cells of the current page. It is replaced at each page break, so the
    ''' caller gets back the last page's list. RefTop is the vertical cursor, and kd supplies the
    ''' plan number for the headers.
    ''' </summary>
    Sub PrintKeikakusyo(ByVal kd As Abstractデータ_提供サービス計画書_基本情報v5, ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim CellList2 As New List(Of List(Of c印刷_Cell))
        Dim Page As Integer
        ' The counter is an instance field, so without this reset a second print would start with
        ' the previous print's row count.
        Int1ページ目書き込み行 = 0
        Dim ListList1 As New List(Of List(Of m印刷処理.c複数行))
        Dim ListList2 As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim List As New List(Of m印刷処理.c複数行)
        Dim 左 As New m印刷処理.c複数行
        Dim CellData As c印刷_Cell

        Dim NiNum(0) As Integer
        ' Page index passed to Int書き込み可能行数. 0 selects the first-page capacity, and each page break
        ' increments it.
        Dim Ni As Integer = 0

        Ni = 0
        List = New List(Of m印刷処理.c複数行)
        左 = New m印刷処理.c複数行
        左.見出し = m印刷処理.MakeSentence("【援助目標】", 8, vbCrLf, False)
        左.本文 = m印刷処理.MakeSentence(Me.援助目標, 36, vbCrLf, False)
        ' Both arrays are resized to upper bound 行数. Body1 skips index 0 and sizes the body frame
        ' from the heading frame, so heading and body need equal lengths.
        ReDim Preserve 左.見出し(左.行数)
        ReDim Preserve 左.本文(左.行数)
        List.Add(左)

        ' Each section goes in as its own one-column row, so the paginator can place or break each
        ' of the three sections separately.
        ListList1.Add(List)

        List = New List(Of m印刷処理.c複数行)
        左 = New m印刷処理.c複数行
        左.見出し = m印刷処理.MakeSentence("【本人及び家族の希望】", 8, vbCrLf, False)
        左.本文 = m印刷処理.MakeSentence(Me.本人家族の希望, 36, vbCrLf, False)
        ReDim Preserve 左.見出し(左.行数)
        ReDim Preserve 左.本文(左.行数)
        List.Add(左)
        ListList1.Add(List)

        List = New List(Of m印刷処理.c複数行)
        左 = New m印刷処理.c複数行
        左.見出し = m印刷処理.MakeSentence("【本人及びご家族様へのお願い】", 9, vbCrLf, False)
        左.本文 = m印刷処理.MakeSentence(Me.本人家族へのお願い, 36, vbCrLf, False)
        ReDim Preserve 左.見出し(左.行数)
        ReDim Preserve 左.本文(左.行数)
        List.Add(左)
        ListList1.Add(List)

        Page = 0

        ' Capacity on the current page is what Int書き込み可能行数 returns; later pages get Int2ページ目以降行数.
        ' The outer result is walked as pages below.
        ListList2 = m印刷処理.ChangePageList(ListList1, Me.Int書き込み可能行数(Ni _
                                        ), Me.Int2ページ目以降行数, True)
        Dim k1 As Integer = 0
        For Each ListList In ListList2
            k1 += 1
            ' Every page after the first begins with a break. The cursor returns to 200, the row
            ' counter clears, Ni moves to later-page capacity, and the finished list is kept
            ' globally and in CellList2 for header stamping.
            If k1 <> 1 Then

                RefTop = 200
                Int1ページ目書き込み行 = 0
                Ni += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                CellList2.Add(printDataList)

                printDataList = New List(Of c印刷_Cell)


            End If
            Page = 0
            For Each List In ListList


                Page += 1


                ' Only the first column's 行数 is counted. For the multi-column service row below,
                ' all columns are equalized first, so this equals the row's height.
                Int1ページ目書き込み行 += List(0).行数

                Me.PrintKeikakusyoBody1(k1, printDataList, RefTop, List, Page _
                  , printWidth)


            Next
        Next
        ' Forces a new page when fewer than the remaining vertical units are left before the 援助内容
        ' title. The cursor and counters are reset just as in the pagination loops.
        If RefTop >= 2200 Then
            RefTop = 200
            Int1ページ目書き込み行 = 0
            Ni += 1
            m印刷処理.PrintDataListOfList.Add(printDataList)
            CellList2.Add(printDataList)

            printDataList = New List(Of c印刷_Cell)


        End If

        '援助内容
        Me.PrintKeikakusyoBody2Tytle(printDataList, RefTop, printWidth)

        'サービス区分/////////////////////////////////////////////////////////////////
        ListList1 = New List(Of List(Of m印刷処理.c複数行))
        ' One slot per column of the service row, holding each column's body line count.
        ReDim NiNum(2)
        List = New List(Of m印刷処理.c複数行)
        左 = New m印刷処理.c複数行
        左.見出し = m印刷処理.MakeSentence("サービス区分", 6, vbCrLf, False)
        左.本文 = m印刷処理.MakeSentence(Me.サービス区分, 5, vbCrLf, False)
        NiNum(0) = 左.行数
        List.Add(左)

        左 = New m印刷処理.c複数行
        左.見出し = m印刷処理.MakeSentence("サービス内容", 6, vbCrLf, False)
        左.本文 = m印刷処理.MakeSentence(Me.サービス内容, 15, vbCrLf, False)
        NiNum(1) = 左.行数
        List.Add(左)

        左 = New m印刷処理.c複数行
        左.見出し = m印刷処理.MakeSentence("派遣曜日・時間", 4, vbCrLf, False)
        左.本文 = m印刷処理.MakeSentence(Me.派遣曜日時間, 7, vbCrLf, False)
        NiNum(2) = 左.行数
        List.Add(左)
        '---
        Dim Max As Integer = 0
        ' Equalizes the three columns. For example, if the columns wrap to 2, 5 and 3 lines, Max
        ' is 5 and every heading and body array is resized to upper bound 5. Shorter ones are
        ' padded with Nothing entries, which print blank.
        For Each i1 In NiNum
            If i1 > Max Then
                Max = i1
            End If
        Next
        For Each l In List
            l.行数 = Max
        Next
        '--
        For Each l In List

            ' Body2 sizes all six cells from the first heading's length, so every array must reach
            ' the same bound or the later columns would be read past their end.
            ReDim Preserve l.見出し(Max)
            ReDim Preserve l.本文(Max)

        Next
        ListList1.Add(List)

        ListList2 = New List(Of List(Of List(Of m印刷処理.c複数行)))
        ' Ni already counts any page breaks made by the first section, so the capacity matches the
        ' page currently being filled.
        ListList2 = m印刷処理.ChangePageList(ListList1, Me.Int書き込み可能行数(Ni _
                    ), Me.Int2ページ目以降行数, True)
        Dim k2 As Integer = 0
        For Each ListList In ListList2
            k2 += 1
            If k2 <> 1 Then

                RefTop = 200
                Int1ページ目書き込み行 = 0
                Ni += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                CellList2.Add(printDataList)

                printDataList = New List(Of c印刷_Cell)


            End If
            Page = 0
            For Each List In ListList


                Page += 1


                ' Adds the shared row height so any later pagination sees the rows this page
                ' already uses.
                Int1ページ目書き込み行 += List(0).行数

                Me.PrintKeikakusyoBody2(k2, printDataList, RefTop, List, Page _
                  , printWidth)


            Next
        Next
        '-----------------------------------------------------------------
        ListList1 = New List(Of List(Of m印刷処理.c複数行))
        ' The evaluation section reuses the single-column layout of the first three sections.
        List = New List(Of m印刷処理.c複数行)
        左 = New m印刷処理.c複数行
        左.見出し = m印刷処理.MakeSentence("【サービス提供に関する評価】", 10, vbCrLf, False)
        左.本文 = m印刷処理.MakeSentence(Me.評価, 36, vbCrLf, False)
        ReDim Preserve 左.見出し(左.行数)
        ReDim Preserve 左.本文(左.行数)
        List.Add(左)
        ListList1.Add(List)

        ListList2 = New List(Of List(Of List(Of m印刷処理.c複数行)))
        ListList2 = m印刷処理.ChangePageList(ListList1, Me.Int書き込み可能行数(Ni _
                    ), Me.Int2ページ目以降行数, True)
        Dim k3 As Integer = 0
        For Each ListList In ListList2
            k3 += 1
            If k3 <> 1 Then

                RefTop = 200
                Int1ページ目書き込み行 = 0
                Ni += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                CellList2.Add(printDataList)

                printDataList = New List(Of c印刷_Cell)


            End If
            Page = 0
            For Each List In ListList


                Page += 1

                ' Drawn with the same one-column helper as the first sections, with a page break
                ' before every page after the first.
                Me.PrintKeikakusyoBody1(k3, printDataList, RefTop, List, Page _
                  , printWidth)


            Next
        Next

        ' Past this cursor position the 説明日 block starts a new page. The row counter and Ni are
        ' not reset because no further pagination follows.
        If RefTop >= 2485 Then

            RefTop = 200
            m印刷処理.PrintDataListOfList.Add(printDataList)
            CellList2.Add(printDataList)

            printDataList = New List(Of c印刷_Cell)

        End If
        Me.PrintKeikakusyo説明日(printDataList, RefTop, printWidth)
        ' Checked again because the 説明日 block moves the cursor, and the signature block needs its
        ' own room.
        If RefTop >= 2485 Then

            RefTop = 200

            m印刷処理.PrintDataListOfList.Add(printDataList)
            CellList2.Add(printDataList)

            printDataList = New List(Of c印刷_Cell)


        End If

        Me.PrintKeikakusyo署名欄(printDataList, RefTop, printWidth)

        '-------------------------------------------
        Page = 1
        ' CellList2 holds every flushed page in order, so they are numbered from 1. For example,
        ' two flushed pages get 1 and 2 and the current page gets 3.
        For Each PrintDataList2 In CellList2
            ' These are the same list objects already added to m印刷処理.PrintDataListOfList, so the
            ' header cells also appear in that global list.
            PrintHeader(kd, printWidth, PrintDataList2, Page)
            Page += 1
        Next

        ' The last page is not added to PrintDataListOfList here. It returns to the caller through
        ' the ByRef printDataList.
        PrintHeader(kd, printWidth, printDataList, Page)
    End Sub

    ''' <summary>
    ''' Adds the per-page header cells and a centered page number to pdList. Positions are absolute,
    ''' so the header draws the same way on any page.
    ''' </summary>
    Private Sub PrintHeader(ByVal kd As Abstractデータ_提供サービス計画書_基本情報v5, ByVal printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByVal PageNo As Integer)
        Dim CellData As c印刷_Cell
        Dim tmptop As Integer
        ' The top date cell is added only when the print setting holds a date.
        If FCLib.mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then
            CellData = New c印刷_Cell

            pdList.Add(CellData)
            With CellData
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                If FCLib.mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                    .Text1 = "作成年月日　　　年　　月　　日"

                Else
                    .Text1 = "作成年月日　" & FCLib.fc.d日付関係.和暦YMD(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .width = 570
                .left = 0
                .top = 0
                .height = 50

            End With

        End If

        '-----------
        CellData = New c印刷_Cell

        pdList.Add(CellData)
        With CellData
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .left = 1300
            Dim w As Integer = .left
            ' tmptop is never assigned and keeps its default of 0, so the user label sits at top
            ' 20.
            .top = tmptop + 20
            .height = 30
            .width = 50
            .Text1 = "利用者:"
            ' The name comes from the cache by this record's FK_利用者, not from kd. It may be masked
            ' according to the personal-information print option, and then gets the honorific
            ' appended.
            Dim str5 As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).simei, 0), "様", True)

            ' The name cell starts 120 right of the label. With the label at left 1300, it begins
            ' at 1420 and spans printWidth - 1420.
            Dim s As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, CellData, str5, 0, 0, 0, .left + 120, printWidth - .left - 120)

        End With

        ' Each following header line is copied downward from the previous one, stacking 利用者, No.,
        ' 作成年月日 and 作成者 in one column.
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With CellData
            .Text1 = "No." & Space(2) & kd.計画書番号 & Space(2)
        End With


        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        ' A null creation date prints only the label, so the date can be written in by hand.
        If FCLib.mAdo.isNullDate(Me.作成日) = False Then
            CellData.Text1 = "作成年月日:" & FCLib.fc.d日付関係.和暦YMD(Me.作成日, False)
        Else
            CellData.Text1 = "作成年月日:"
        End If

        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        CellData.Text1 = "作成者:" & Me.作成者

        ' The last copy is reused as the page number: full width, centered, at fixed top 2750
        ' regardless of the header column.
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With CellData
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = PageNo
        End With

    End Sub

    ''' <summary>
    ''' Draws one row of a single-column section: a gray heading frame 420 wide on the left, a white
    ''' body frame filling the rest, and frameless text cells laid over each frame, one per line.
    ''' </summary>
    Private Sub PrintKeikakusyoBody1(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer _
                          , ByVal printWidth As Integer)

        ' Line pitch is 35. If the first heading line contains a carriage return, the pitch drops
        ' to 10.
        Dim TmpHeight As Integer = 35
        Dim ChangeTopOfBorderTopLineData As Integer = 0
        Dim CellData As c印刷_Cell
        Dim Top As Integer = RefTop
        Dim str() As String

        str = StrList(0).見出し
        ' Arrays with fewer than two entries are padded so index 1 exists. An empty section then
        ' still prints one blank line, with frame height 1 * 35 + 10 = 45.
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If
        If InStr(str(1), vbCr) > 0 Then
            TmpHeight = 10
        End If
        CellData = New c印刷_Cell

        pdList.Add(CellData)


        With CellData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = RefTop

            .left = 0
            ' Index 0 is not printed, so lines = Length - 1. For example, an array of length 4
            ' gives 3 * 35 + 10 = 115.
            .height = (str.Length - 1) * TmpHeight + 10

            .width = 420
            .BackColor = mPrintBackColor_Gray
        End With
        ' The cursor moves past the frame first. The text cells placed next stay inside that frame
        ' and do not push it further.
        RefTop = CellData.top + CellData.height
        ' Text is drawn in separate frameless cells copied over the frame, inset 10 from the top
        ' and 1 from the left, each one line tall.
        Dim 特殊印刷 As c印刷_Cell = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 1
            .height = TmpHeight
        End With

        ' Each further line is a copy one step downward from the previous text cell.
        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next


        str = StrList(0).本文
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If
        ' The body frame is copied to the right of the heading frame and so takes its height. That
        ' is why the body array must have the same line count as the heading.
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .NoFrame = False
            ' The width fills from the body frame's left edge to printWidth.
            .width = printWidth - .left '少し幅あります
            .BackColor = System.Drawing.Color.White

        End With
        特殊印刷 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = TmpHeight
            .BackColor = System.Drawing.Color.White
        End With

        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next


    End Sub

    ''' <summary>
    ''' Full-width gray title row, 50 high, placed at the cursor. The cursor is then advanced past
    ''' it.
    ''' </summary>
    Private Sub PrintKeikakusyoBody2Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        Dim CellData As c印刷_Cell

        CellData = New c印刷_Cell
        pdList.Add(CellData)

        With CellData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "援助内容"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = RefTop
            .left = 0
            .height = 50
            .width = printWidth
            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = CellData.top + CellData.height

    End Sub
    ''' <summary>
    ''' Draws one service row as six side-by-side frames: heading 240, body 210, heading 260, body
    ''' 535, heading 175, body 400, for a total width of 1820. Each frame after the first is copied
    ''' rightward from the previous one.
    ''' </summary>
    Private Sub PrintKeikakusyoBody2(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer _
                                   , ByVal printWidth As Integer)

        Dim TmpHeight As Integer = 35
        Dim ChangeTopOfBorderTopLineData As Integer = 0
        Dim CellData As c印刷_Cell
        Dim Top As Integer = RefTop
        Dim str() As String

        str = StrList(0).見出し
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If
        ' The line pitch is decided by the first heading only and applies to all six columns.
        If InStr(str(1), vbCr) > 0 Then
            TmpHeight = 10
        End If
        CellData = New c印刷_Cell

        pdList.Add(CellData)


        With CellData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = RefTop

            .left = 0
            ' This height is inherited by all six frames through the rightward copies, which is
            ' why PrintKeikakusyo equalizes the column lengths beforehand.
            .height = (str.Length - 1) * TmpHeight + 10

            .width = 240
            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = CellData.top + CellData.height
        ' Same overlay technique as Body1. Heading text in the later columns is inset 5 from the
        ' left, and body text 5 from the top.
        Dim 特殊印刷 As c印刷_Cell = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 1
            .height = TmpHeight
        End With

        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next


        str = StrList(0).本文
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .NoFrame = False
            .width = 210 '少し幅あります
            .BackColor = System.Drawing.Color.White

        End With
        特殊印刷 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = TmpHeight
        End With

        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next

        '----------------------------
        str = StrList(1).見出し
        ' Padded so index 1 exists even when this column's array is shorter than two entries.
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If

        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .NoFrame = False
            .width = 260
            .BackColor = mPrintBackColor_Gray

        End With
        特殊印刷 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 5
            .height = TmpHeight
        End With

        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next


        str = StrList(1).本文
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .NoFrame = False
            .width = 535
            .BackColor = System.Drawing.Color.White

        End With
        特殊印刷 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = TmpHeight
        End With

        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next


        '------------------------
        str = StrList(2).見出し
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If

        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .NoFrame = False
            .width = 175
            .BackColor = mPrintBackColor_Gray

        End With
        特殊印刷 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .left = .left + 5
            .height = TmpHeight
        End With

        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next


        str = StrList(2).本文
        If str.Length <= 1 Then
            ReDim Preserve str(1)
        End If
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .NoFrame = False
            .width = 400
            .BackColor = System.Drawing.Color.White

        End With
        特殊印刷 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With 特殊印刷
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 5
            .height = TmpHeight
        End With

        For i1 As Integer = 2 To str.Length - 1
            特殊印刷 = 特殊印刷.CellCopy(特殊印刷, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            特殊印刷.Text1 = str(i1)
        Next

    End Sub

    ''' <summary>
    ''' Prints the statement line and the 説明日/説明者 row, then the office name and phone number. The
    ''' cursor ends below the phone cell.
    ''' </summary>
    Private Sub PrintKeikakusyo説明日(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        Dim 説明日 As c印刷_Cell
        Dim 事業所名称 As c印刷_Cell
        Dim 事業所連絡先 As c印刷_Cell

        ' The statement cell is placed at the cursor, 100 high. Every other cell in this block is
        ' positioned from it.
        Dim CellData = New c印刷_Cell
        pdList.Add(CellData)
        With CellData
            .Text1 = "上記の訪問介護計画に基づきサービス提供を行います。"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .NoFrame = True
            .height = 100
            .width = 1100
            .top = RefTop
        End With

        事業所名称 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        ' The statement cell is copied twice. The first copy is set aside as the 事業所名称 cell, and
        ' the second becomes the 説明日 row directly below.
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With CellData
            .height = 50
            .Text1 = "説明日"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 150
        End With

        ' The row continues rightward: a 430-wide blank for the date, a 150-wide 説明者 label, and a
        ' 350-wide blank for the name.
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .Text1 = "　　　  年　　月　　日"
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 430
        End With

        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .Text1 = "説明者"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 150
        End With

        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .Text1 = ""

            .width = 350
        End With

        ' Moved to 150 below the cursor, which is the 100-high statement plus the 50-high 説明日 row.
        With 事業所名称
            .Text1 = "事業所名称"
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .width = 350
            .height = 80
            .top = RefTop + 150
        End With

        事業所名称 = 事業所名称.CellCopy(事業所名称, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With 事業所名称

            ' The flag picks between the two company office entries. The matching number is passed
            ' to GetKobetuMeisyo, and the name is followed by a seal mark.
            If 定期巡回随時対応型訪問介護_中黒_看護計画書として作成 Then
                .Text1 = (mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_76)).GetKobetuMeisyo(76) & Space(4) & "印"

            Else
                .Text1 = (mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_11)).GetKobetuMeisyo(11) & Space(4) & "印"

            End If
            .NoFrame = False
            .height = 50
            .width = 900
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
        End With

        事業所連絡先 = 事業所名称.CellCopy(事業所名称, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        ' The phone cell sits to the right of the office name, pinned at left 1200, and reads the
        ' same office entry as the name.
        With 事業所連絡先
            If 定期巡回随時対応型訪問介護_中黒_看護計画書として作成 Then
                .Text1 = "事業所連絡先" & Space(2) & mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_76).TEL

            Else
                .Text1 = "事業所連絡先" & Space(2) & mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_11).TEL

            End If
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 890
            .left = 1200
        End With


        ' The cursor lands below the phone line, which shares its top with the office name line.
        RefTop = 事業所連絡先.top + 事業所連絡先.height

    End Sub

    ''' <summary>
    ''' Prints two side-by-side signature blocks at the cursor. The left block is for the user's
    ''' consent and the right block is for delivery. Each is a preset text line, a date row, and a
    ''' name row with a seal box.
    ''' </summary>
    Private Sub PrintKeikakusyo署名欄(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        Dim 同意署名欄 As c印刷_Cell
        Dim 交付者署名欄 As c印刷_Cell

        Dim CellData = New c印刷_Cell
        pdList.Add(CellData)


        With CellData
            .FontName = "ＭＳ ゴシック"
            .Text1 = mCashManager.m初期値情報.訪問介護計画書_利用者同意欄文章
            ' Texts longer than 26 characters drop to font size 6 so they fit the 100-high cell.
            If .Text1.Length > 26 Then .Fontsize = 6 Else .Fontsize = 9
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .width = 890
            .top = RefTop
            .height = 100
            .left = 0
        End With

        同意署名欄 = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        ' Date label, 350 wide and 50 high. It sits below the consent text and is also the anchor
        ' for the name row.
        With 同意署名欄
            .Text1 = "同意日"
            .NoFrame = False
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 350
            .height = 50
        End With

        ' The anchor is kept so the name row can be placed below the date label rather than below
        ' the date field.
        Dim 署名スタートセル As c印刷_Cell
        署名スタートセル = 同意署名欄

        CellData = 同意署名欄.CellCopy(同意署名欄, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With CellData
            .height = 50
            .Text1 = "　　　　　年　　　月　　　日"
            .NoFrame = False
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 470
        End With

        同意署名欄 = 署名スタートセル.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
        ' The 100-high name row: a 350-wide label, a 370-wide blank and a 100-wide seal box.
        With 同意署名欄
            .Text1 = "利用者同意署名欄"
            .NoFrame = False
            .height = 100
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 350
        End With

        CellData = 同意署名欄.CellCopy(同意署名欄, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 370
        End With
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .Text1 = "印"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 100
        End With

        署名スタートセル = New c印刷_Cell
        ' The delivery block restarts at the same cursor top as the consent block, so the two sit
        ' side by side.
        pdList.Add(署名スタートセル)
        With 署名スタートセル
            .Text1 = mCashManager.m初期値情報.訪問介護計画書_交付欄文章
            If .Text1.Length > 26 Then .Fontsize = 6 Else .Fontsize = 9
            .FontName = "ＭＳ ゴシック"
            .NoFrame = True
            .top = RefTop
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            ' The block starts 50 right of the consent block's seal box. For example, a seal box
            ' at left 720 and width 100 puts it at 870.
            .left = CellData.left + CellData.width + 50
            .height = 100
        End With

        交付者署名欄 = 署名スタートセル.CellCopy(署名スタートセル, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With 交付者署名欄
            .Text1 = "交付日"
            .NoFrame = False
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 250
            .height = 50
        End With

        ' The downward copy is taken from the 交付日 label before that variable is reassigned. This
        ' makes the signature row line up under the label rather than under the date field.
        CellData = 交付者署名欄.CellCopy(交付者署名欄, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        交付者署名欄 = 交付者署名欄.CellCopy(交付者署名欄, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

        With 交付者署名欄
            .Text1 = "　　　　　　年　　　月　　　日"
            .NoFrame = False
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 500
        End With

        With CellData
            .Text1 = "交付者署名欄"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 250
            .height = 100
        End With

        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 400
        End With
        CellData = CellData.CellCopy(CellData, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With CellData
            .Text1 = "印"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .width = 100
        End With
        ' The cursor is left at the bottom of the 交付日 row. PrintKeikakusyo draws nothing further
        ' below it.
        RefTop = 交付者署名欄.top + 交付者署名欄.height

    End Sub

    ''' <summary>
    ''' Returns how many rows still fit on the page being filled: 50 on the first page (Page数 = 0),
    ''' Int2ページ目以降行数 on later pages, minus rows already written. For example, 12 rows written on the
    ''' first page leaves 38.
    ''' </summary>
    Private Function Int書き込み可能行数(ByVal Page数 As Integer) As Integer
        If Page数 = 0 Then
            Return 50 - Int1ページ目書き込み行

        Else
            Return Int2ページ目以降行数 - Int1ページ目書き込み行

        End If
    End Function


#End Region
    ''' <summary>
    ''' The base load result is returned, but both child lists are reloaded whether or not the base
    ''' load succeeded.
    ''' </summary>
    Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean
        LoadData = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)

        '詳細書き別クラス読み込み

        Call Load訪問介護計画書_援助目標行データ()
        Call Load訪問介護計画書_援助内容行データ()

    End Function

    Sub Load訪問介護計画書_援助目標行データ()

        ' The filter uses the globally selected user key, not this record's FK_利用者, with single
        ' quotes doubled so a key containing ' stays inside the literal. The plan-base key is
        ' inserted unquoted as a number.
        Dim FindStr As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画基準] = {1}", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me.FK_計画基準)
        訪問介護計画書_長期目標List = cデータ_基本.MakeList(Of cデータ_訪問介護計画書_援助目標01_長期目標)(TBL_T_KEIKAKUSYO11_長期目標, FindStr, "[表示順]", "", Nothing).ToList
    End Sub

    ''' <summary>
    ''' Same filter and 表示順 ordering as the goal rows, applied to the service-category table.
    ''' </summary>
    Sub Load訪問介護計画書_援助内容行データ()
        Dim FindStr As String = String.Format("[FK_利用者] = '{0}' AND [FK_計画基準] = {1}", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me.FK_計画基準)
        訪問介護計画書_サービス区分List = cデータ_基本.MakeList(Of cデータ_訪問介護計画書_援助内容01_サービス区分)(TBL_T_KEIKAKUSYO11_サービス区分, FindStr, "[表示順]", "", Nothing).ToList

    End Sub

    'We need to be able to access any other row that belongs to the same parent using functions EnumerateBrothers_N(item) where _N_ is that parent's property number.

    Public Function EnumerateBrothers_1(ByVal item As cデータ_訪問介護計画書Base) As IEnumerable(Of cデータ_訪問介護計画書Base)

        ' A top-level row's siblings are the whole top-level list.
        If TypeOf item Is cデータ_訪問介護計画書_援助目標01_長期目標 Then
            Return Me.訪問介護計画書_長期目標List
        Else
            ' Otherwise each top-level row's tree is searched, and the children of the first
            ' parent found are returned. If no tree contains the item, the result is Nothing.
            For Each 長期目標行データ As cデータ_訪問介護計画書_援助目標01_長期目標 In Me.訪問介護計画書_長期目標List
                Dim parent As cデータ_訪問介護計画書Base = 長期目標行データ.FindParent(item)
                If parent IsNot Nothing Then Return parent.EnumerateChildren
            Next
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Same lookup as EnumerateBrothers_1, over the service-category rows.
    ''' </summary>
    Public Function EnumerateBrothers_2(ByVal item As cデータ_訪問介護計画書Base) As IEnumerable(Of cデータ_訪問介護計画書Base)
        If TypeOf item Is cデータ_訪問介護計画書_援助内容01_サービス区分 Then
            Return Me.訪問介護計画書_サービス区分List
        Else
            For Each サービス区分行データ As cデータ_訪問介護計画書_援助内容01_サービス区分 In Me.訪問介護計画書_サービス区分List
                Dim parent As cデータ_訪問介護計画書Base = サービス区分行データ.FindParent(item)
                If parent IsNot Nothing Then Return parent.EnumerateChildren
            Next
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Replaces any loaded goal rows with a single new row and its descendants, sort number 1.
    ''' </summary>
    Sub Clear訪問介護計画書_援助目標List()
        訪問介護計画書_長期目標List = New List(Of cデータ_訪問介護計画書_援助目標01_長期目標)
        Dim j1 As cデータ_訪問介護計画書_援助目標01_長期目標

        j1 = cデータ_訪問介護計画書_援助目標01_長期目標.CreateWithDescendants(Me.FK_計画基準, Me.FK_利用者)

        ' The row's sort number is set before SetDetailソート番号 is called on it.
        j1.表示用ソート番号 = 1
        j1.SetDetailソート番号()
        訪問介護計画書_長期目標List.Add(j1)

    End Sub

    ''' <summary>
    ''' Replaces the service-category rows with two new rows and their descendants, with sort
    ''' numbers 1 and 2.
    ''' </summary>
    Sub Clear訪問介護計画書_援助内容List()
        訪問介護計画書_サービス区分List = New List(Of cデータ_訪問介護計画書_援助内容01_サービス区分)
        Dim j1 As cデータ_訪問介護計画書_援助内容01_サービス区分
        For i1 As Integer = 0 To 1
            j1 = cデータ_訪問介護計画書_援助内容01_サービス区分.CreateWithDescendants(Me.FK_計画基準, Me.FK_利用者)

            j1.表示用ソート番号 = i1 + 1
            j1.SetDetailソート番号()
            訪問介護計画書_サービス区分List.Add(j1)

        Next


    End Sub


End Class
