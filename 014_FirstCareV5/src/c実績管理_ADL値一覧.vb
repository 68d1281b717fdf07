' Builds a per-user list of monthly ADL values over an evaluation span that runs from a chosen
' start month to December of the same year, for the offices the cache manager returns for service
' types 15 and 78. Create利用者一覧 runs one grouped query and derives, for each user, the six-month
' run of use, whether records of five hours or more outnumber shorter ones, and the gain between
' the run's first and last ADL values; it also fills summary counts kept in shared fields.
' Reload画面上のリスト then filters that list through Is条件_一致 and fills the grid through show表示行. Screen
' options are held as strings, where "非表示" turns a filter on and "" turns it off. The grid, the
' printed pages built by s_print and the CSV export all format cells through the same 出力内容編集 and
' 出力文字色 helpers, and mSort表示順 is shared with the nested comparer that orders the list.
Imports FCLib
Imports System.Text

Public Class c実績管理_ADL値一覧
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Total printed page count, set by s_print before any header is drawn so that each header can
    ''' show "n/total".
    ''' </summary>
    Private m全体ページ数 As Integer
    ''' <summary>
    ''' Printed column widths indexed by en列 value. A width of 0 drops the column from the printed
    ''' header and body, and the 利用者名 slot receives whatever page width the other columns leave.
    ''' </summary>
    Private m項目List_項目幅() As Integer
    Private クライアントForm As f実績管理_ADL値一覧
    Private Const mタイトル As String = "ADL値一覧"
    ''' <summary>
    ''' Every user found by Create利用者一覧 for the current evaluation span, before filtering; after a
    ''' query it is sorted and passed to Make初期データリスト.
    ''' </summary>
    Public m利用者_全利用者List() As c一覧表示_データクラス

    ''' <summary>
    ''' Filter switches read by Is条件_一致: "非表示" makes a filter active and "" disables it. These
    ''' defaults are replaced by Init抽出条件 and again on every call of the option handler.
    ''' </summary>
    Private Option無効利用者も表示 As String = "非表示"
    Private Option申請中も表示 As String = "非表示"
    Private Option6月連続以外かつ提供時間条件外を非表示 As String = "非表示"
    ''' <summary>
    ''' Sub-filters of the six-month group; at most one of these four is set to "非表示" at a time, by
    ''' whichever radio is checked.
    ''' </summary>
    Private Option開始月に要介護３から５ As String = ""
    Private Option開始月に初回認定から１２月以内 As String = ""
    Private Option両月にADL値提出 As String = ""
    Private Option利得値降順上位 As String = ""

    ''' <summary>
    ''' Shared so that the nested comparer cSort表示順 can read the active sort key; it holds an
    ''' en一覧ソート順 value that also equals the cmb表示順 index.
    ''' </summary>
    Private Shared mSort表示順 As Integer
    Private Shared m初期表示年月 As Integer
    ''' <summary>
    ''' Texts echoed on the fourth line of the print header: the chosen condition, and the captions
    ''' of the inactive and pending check boxes, or "" when those boxes are unchecked.
    ''' </summary>
    Private Shared m表示条件 As String
    Private Shared m対象外表示条件 As String
    Private Shared m無効表示 As String
    Private Shared m申請中表示 As String

    ''' <summary>
    ''' While True, the combo and option handlers return at once, so code that sets control values
    ''' does not trigger a reload.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    Private mIsIgnoreRenew As Boolean

    ''' <summary>
    ''' Grid background colours for months inside the six-month run, other used months, and months
    ''' without use; initControls also paints the legend labels with them.
    ''' </summary>
    Private m6月連続利用月_セル背景色 As Color = Color.FromArgb(240, 215, 215)
    Private m利用あり_セル背景色 As Color = Color.White
    Private m利用なし_セル背景色 As Color = Color.LightGray

    Private iscmb評価期間年月Click As Boolean = False

    ''' <summary>
    ''' Rebuilds the print page lists from 表示データリスト, the filtered and sorted rows, then opens a
    ''' landscape preview over every page produced. The period texts are the start month and
    ''' December of the evaluation year, in Japanese era form.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        Dim frm印刷 As New c印刷プレビュー(en.印刷_方向.横向き, "ADL値一覧表")

        Dim printWidth As Integer = m印刷処理.PrintableSize.Width

        m全体ページ数 = 0
        Call s_print(printWidth _
                    , fc.d日付関係.和暦YM(fc.d日付関係.月初(_p評価開始年月), False) _
                    , fc.d日付関係.和暦YM(fc.d日付関係.月末(_p評価終了年月), False) _
                    , 表示データリスト)
        frm印刷.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
    End Function


    ''' <summary>
    ''' Lays the filtered rows out in pages of 27 rows. Each page gets its own header and cell list,
    ''' and only the last page gets the footer with the count and the summary block.
    ''' </summary>
    Private Sub s_print(PrintWidth As Integer, i基準年月開始 As String, i基準年月終了 As String, i一覧データ_リスト As List(Of c一覧表示_データクラス))
        Dim 行数 As Integer
        Dim PrintDataList As List(Of c印刷_Cell)
        Dim Top As Integer
        Dim ページカンポうい As Integer = 0
        Dim ページ件数Max As Integer

        ページ件数Max = 27

        ' Ceiling division: 27 rows give 1 page, and 28 rows give (28+26)/27, which Fix turns into
        ' 2.
        m全体ページ数 = Fix((i一覧データ_リスト.Count + ページ件数Max - 1) / ページ件数Max)

        PrintDataList = New List(Of c印刷_Cell)

        Dim rest As Integer = PrintWidth
        For Each WK As Object In [Enum].GetValues(GetType(en列))
            Dim column As Integer = CInt(WK)
            Dim width As Integer = 0

            Select Case column
                Case en列.PK_利用者 : width = 80
                Case en列.利用者名 : width = 0
                Case en列.要介護度 : width = 145
                Case en列.申請区分 : width = 145
                Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6 _
                        , en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12
                    width = 100
                Case en列.提供5H以上5H未満 : width = 135
                Case en列.利得値 : width = 100
                Case en列.利得値_判定区分 : width = 80
                Case en列.開始月 : width = 100
                Case en列.提供6月連続 : width = 120
                Case en列.提供5H以上
                Case en列.提供5H未満
                Case en列.初回認定日 : width = 180
                Case en列.初回認定_12月以内 : width = 135
                Case en列.サービス種類
                Case en列.事業所番号
                Case en列.有効フラグ
            End Select
            ReDim Preserve m項目List_項目幅(column)
            m項目List_項目幅(column) = width
            rest -= m項目List_項目幅(column)
        Next
        m項目List_項目幅(en列.利用者名) = rest

        行数 = 1

        ' 行数 is the row position on the current page. A value of 1 starts a new page with its
        ' header, 27 closes the page, and resetting to 0 before the increment makes the next row
        ' start a new page. A full page is added to PrintDataListOfList here only if more rows
        ' follow; the last page, full or not, is added after the loop together with the footer.
        For index = 0 To i一覧データ_リスト.Count - 1
            If 行数 = 1 Then
                ページカンポうい += 1
                Top = 0
                PrintDataList = New List(Of c印刷_Cell)
                Call s_printHeader(Top, PrintDataList, PrintWidth, i基準年月開始, i基準年月終了, ページカンポうい)

                Call s_printBody(index + 1, Top, PrintDataList, PrintWidth, i一覧データ_リスト(index))
            ElseIf 行数 = ページ件数Max Then
                Call s_printBody(index + 1, Top, PrintDataList, PrintWidth, i一覧データ_リスト(index))

                If index < i一覧データ_リスト.Count - 1 Then '最後以外でなければ。（端数などはないはず）
                    m印刷処理.PrintDataListOfList.Add(PrintDataList)
                End If
                行数 = 0
            Else
                Call s_printBody(index + 1, Top, PrintDataList, PrintWidth, i一覧データ_リスト(index))
            End If

            行数 += 1
        Next
        ' With no rows no page is ever started, so nothing is added and no footer is drawn.
        If ページカンポうい > 0 Then
            Call PrintFooter(Top, PrintDataList, PrintWidth, i一覧データ_リスト.Count)
            m印刷処理.PrintDataListOfList.Add(PrintDataList)

        End If

    End Sub

    ''' <summary>
    ''' Draws one page header into PrintDataList and returns through RefTop the y position where the
    ''' first body row goes. Cells are chained with CellCopy, whose direction argument places the
    ''' copy relative to its source, so each later cell takes its position from the cell before it.
    ''' </summary>
    Private Sub s_printHeader(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, i開始年月日 As String, i終了年月日 As String, ページ番号 As Integer)
        Dim ary((1 - 1)) As String
        Dim backColor As Color = mPrintBackColor_Gray
        Dim Top As Integer
        Dim baseCell As c印刷_Cell
        Dim copyCell As c印刷_Cell


        Dim block1 As String = ""
        Dim block2 As String = ""
        Dim block3 As String = ""


        ''１行目
        baseCell = New c印刷_Cell

        PrintDataList.Add(baseCell)

        With baseCell
            .NoFrame = True
            ' The print date is anchored at the right page edge through left = PrintWidth, width 0
            ' and right alignment.
            .Text1 = "印刷：" & fc.d日付関係.和暦YMD(Now, False)
            .FontName = "ＭＳ ゴシック"

            .Fontsize = 8

            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .left = PrintWidth
            .top = 0
            Top = .top
            .width = 0
            .Height = 40
        End With

        ' The page number cell sits 10 units below the date and uses m全体ページ数 from s_print.
        copyCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With copyCell
            .top += 10
            .Text1 = ページ番号 & "/" & m全体ページ数 & " ページ"
        End With

        ''２行目
        baseCell = New c印刷_Cell

        PrintDataList.Add(baseCell)

        With baseCell
            .Text1 = ""
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央

            .left = 0
            .top = Top
            .width = 0
            .Height = 40
        End With

        ' The second row carries the evaluation span passed in by InvokePrintData.
        copyCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With copyCell
            .Text1 = String.Format("評価対象期間：{0}～{1}", i開始年月日, i終了年月日)
        End With

        ''３行目
        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)

        With baseCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = "ADL値一覧表"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True

            .left = 0
            .width = PrintWidth
            .Height = 50
        End With
        ''４行目
        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .Fontsize = 8
            .FontBold = False
            .width = PrintWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            Dim stat As String = ""
            ' Builds the visibility note. If both check captions are set, the combined text is
            ' used; if one is set, that caption is used; if neither is set, stat stays "". The "、"
            ' separator appears only when stat is not empty, so with only 無効 checked the line
            ' reads 印刷対象：<condition>、<chk無効 caption>.
            If Not (String.IsNullOrEmpty(m無効表示)) Then
                If Not (String.IsNullOrEmpty(m申請中表示)) Then
                    stat = "無効利用者と申請中利用者も表示"
                Else
                    stat = m無効表示
                End If
            Else
                If Not (String.IsNullOrEmpty(m申請中表示)) Then
                    stat = m申請中表示
                End If
            End If
            .Text1 = String.Format("印刷対象：{0}{1}{2}", m表示条件, IIf(String.IsNullOrEmpty(stat), "", "、"), stat)

        End With

        ''印刷順行
        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.左, 1)
        With baseCell
            .Fontsize = 8
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            ' Enum.Parse on the numeric string turns the sort index into the member name; for
            ' example, 2 becomes 利得値.
            .Text1 = String.Format("印刷順：{0}", [Enum].Parse(GetType(en一覧ソート順), mSort表示順.ToString).ToString)

        End With


        ' A grey band of height 20 separates the title block from the column headings.
        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .BackColor = backColor
            .NoFrame = True
            .Height = 20
        End With


        '表頭
        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .NoFrame = False
            ' Headings sit 30 units below the grey band.
            .top = .top + 30
            .FontBold = False
            .BackColor = Color.White
            .Height = 80
            .width = 0
            .left = 0
            .Text1 = ""
            .Fontsize = 8
        End With

        copyCell = baseCell

        ' Headings follow en列 order and skip zero-width columns, the same rule s_printBody uses,
        ' so headings and body cells line up. The first column is copied to the left of the
        ' zero-width anchor at left 0, and each later column to the right of the one before it.
        For Each WK As Object In [Enum].GetValues(GetType(en列))
            Dim column As Integer = CInt(WK)
            If m項目List_項目幅(column) = 0 Then
                Continue For
            End If

            If column = en列.PK_利用者 Then
                baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.左, 1)
            Else
                baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            End If

            With baseCell
                .Text1 = 表示用名称(column, True)
                ' Headings longer than 9 characters drop to font size 6 so they fit their cell.
                If .Text1.Length > 9 Then
                    .Fontsize = 6
                Else
                    .Fontsize = 8
                End If
                .NoFrame = False
                .width = m項目List_項目幅(column)
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央

            End With

        Next

        baseCell = baseCell.CellCopy(copyCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .left = 0
            .width = PrintWidth
            .Height = 5

        End With

        ' RefTop ends below the 5-unit spacer, and s_printBody starts the first data row there.
        RefTop = baseCell.top + baseCell.Height

    End Sub

    ''' <summary>
    ''' Adds one 45-unit data row for a single user at RefTop, and moves RefTop down by that height
    ''' before the cells are filled. 通しNo is the 1-based position in the whole list; it is printed
    ''' in the PK_利用者 column and shades even rows light grey.
    ''' </summary>
    Private Sub s_printBody(通しNo As Integer, ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, i一覧データ_リスト As c一覧表示_データクラス)
        Dim cellBody As New c印刷_Cell
        PrintDataList.Add(cellBody)

        Dim column As Integer
        With cellBody
            .NoFrame = False
            .top = RefTop
            .AttrLine = False
            .Height = 45
            .width = m項目List_項目幅(0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Fontsize = 8

            If 通しNo Mod 2 = 0 Then
                .BackColor = System.Drawing.Color.FromArgb(&HF4, &HF4, &HF4)
            Else
                .BackColor = System.Drawing.Color.White
            End If
        End With
        RefTop = cellBody.top + cellBody.Height

        Dim baseCell As c印刷_Cell

        ' Uses the same column walk and width rule as the heading loop, so each body cell sits
        ' under its heading.
        For Each WK As Object In [Enum].GetValues(GetType(en列))
            column = CInt(WK)

            If m項目List_項目幅(column) = 0 Then
                Continue For
            End If

            If column = en列.PK_利用者 Then
                cellBody = cellBody.CellCopy(cellBody, PrintDataList, en.印刷セル_コピー方向.左, 1)
            Else
                cellBody = cellBody.CellCopy(cellBody, PrintDataList, en.印刷セル_コピー方向.右, 1)
            End If

            With cellBody
                .width = m項目List_項目幅(column)
                .FontColor = Color.Black
                Select Case column
                    Case en列.PK_利用者
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        ' The printed first column shows the running number, not the user key.
                        .Text1 = 通しNo
                    Case en列.利用者名
                        .TextAlignH = en.印刷セル_テキスト印刷位置.左
                        .FontColor = 出力文字色(i一覧データ_リスト, column, True)
                        .Text1 = 出力内容編集(i一覧データ_リスト, column, True)
                    Case en列.申請区分
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        .Text1 = 出力内容編集(i一覧データ_リスト, column, True)
                        .FontColor = 出力文字色(i一覧データ_リスト, column, True)
                    Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6, en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12, en列.利得値, en列.利得値_判定区分
                        .TextAlignH = en.印刷セル_テキスト印刷位置.右
                        ' Month and gain columns are right aligned, and the trailing space keeps
                        ' the text off the cell border.
                        .Text1 = 出力内容編集(i一覧データ_リスト, column, True) & " "
                    Case Else
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        .Text1 = 出力内容編集(i一覧データ_リスト, column, True)
                End Select

                ' For a user whose IsYuko is False, the text turns red and an extra black cell
                ' with AttrLine set is copied next to the cell. 出力文字色 with is帳票 True already
                ' returns red for such users.
                If Not i一覧データ_リスト.利用者キャッシュデータ.IsYuko Then
                    .FontColor = Color.Red
                    baseCell = cellBody.CellCopy(cellBody, PrintDataList, en.印刷セル_コピー方向.左, 1)
                    With baseCell
                        .FontColor = Color.Black
                        .AttrLine = True
                    End With
                End If
            End With
        Next

        ' A zero-height, full-width cell with AttrLine set is placed below the row and closes it
        ' with a line.
        cellBody = cellBody.CellCopy(cellBody, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With cellBody
            .FontColor = Color.Black
            .left = 0
            .AttrLine = True
            .width = PrintWidth
            .Height = 0

        End With

    End Sub

    Private Sub PrintFooter(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Integer, i件数 As Integer)
        Dim baseCell As New c印刷_Cell
        Dim row As Integer
        PrintDataList.Add(baseCell)

        With baseCell
            .AttrLine = True
            .top = RefTop
            .width = PrintWidth
            .Height = 0
        End With


        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.左, 1)
        With baseCell
            .top += 4
        End With

        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .AttrLine = False
            .NoFrame = True
            .left = 0
            .Height = 45
            .width = 240
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = "印刷件数：" & i件数 & " 件"
        End With

        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.左, 1)
        With baseCell
            .AttrLine = False
            .NoFrame = True
            .left = 0
            .Height = 45
            .width = PrintWidth
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .Text1 = "6月連続対象外の月はADL値を(　)で表示しています。"
        End With

        baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With baseCell
            .AttrLine = False
            .NoFrame = True
            .left = 0
            .Height = 45
            .width = 240
            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Fontsize = 9
            .Text1 = _p集計タイトル
        End With

        ' baseFooter receives the overlay cells copied to the left, while baseCell keeps pointing
        ' at the framed box, so the next copy to the right continues the row after that box.
        Dim baseFooter As c印刷_Cell = baseCell

        ' One row per en集計行 value, labelled (1) to (5) because the enum starts at 1.
        For Each WK As Object In [Enum].GetValues(GetType(en集計行))
            row = CInt(WK)

            baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.下, 1)
            With baseCell
                .left = 0
                .NoFrame = False
                .width = m項目List_項目幅(0)
                .Text1 = String.Format("({0})", row)
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            End With

            baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                Select Case row
                    Case en集計行.評価対象者数
                        .Text1 = _p条件1内容
                    Case en集計行.重度者の割合
                        .Text1 = _p条件2内容
                    Case en集計行.直近12月以内認定の割合
                        .Text1 = _p条件3内容
                    Case en集計行.評価報告者の割合
                        .Text1 = _p条件4内容
                    Case en集計行.ADL利得の状況
                        .Text1 = _p条件5内容
                End Select
                .width = 1600
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
            End With

            baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                Dim p人数文字 As String = ""
                Select Case row
                    Case en集計行.評価対象者数
                        p人数文字 = _p条件1_人数
                    Case en集計行.重度者の割合
                        p人数文字 = _p条件2_人数
                    Case en集計行.直近12月以内認定の割合
                        p人数文字 = _p条件3_人数
                    Case en集計行.評価報告者の割合
                        p人数文字 = _p条件4_人数
                    Case en集計行.ADL利得の状況
                        p人数文字 = _p条件5_人数
                End Select
                .NoFrame = False
                ' The label texts come from set集計値, and their first character is the circled
                ' number. For "①  12人", the framed box shows "①" and the overlay, shifted 15 units
                ' and right aligned, shows the trimmed rest, "12人".
                .Text1 = Mid(p人数文字, 1, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .width = 160
            End With

            baseFooter = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.左, 1)
            With baseFooter
                Dim p人数文字 As String = ""
                Select Case row
                    Case en集計行.評価対象者数
                        p人数文字 = _p条件1_人数
                    Case en集計行.重度者の割合
                        p人数文字 = _p条件2_人数
                    Case en集計行.直近12月以内認定の割合
                        p人数文字 = _p条件3_人数
                    Case en集計行.評価報告者の割合
                        p人数文字 = _p条件4_人数
                    Case en集計行.ADL利得の状況
                        p人数文字 = _p条件5_人数
                End Select
                .left = .left + 15
                .NoFrame = True
                .Text1 = Trim(Mid(p人数文字, 2))
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .width = 130
            End With

            baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                Dim p割合文字 As String = ""

                Select Case row
                    Case en集計行.評価対象者数
                        p割合文字 = ""
                    Case en集計行.重度者の割合
                        p割合文字 = _p条件2_割合
                    Case en集計行.直近12月以内認定の割合
                        p割合文字 = _p条件3_割合
                    Case en集計行.評価報告者の割合
                        p割合文字 = _p条件4_割合
                    Case en集計行.ADL利得の状況
                        p割合文字 = _p条件5_割合
                End Select
                .NoFrame = False
                ' Ratio texts are split the same way, so "③ 35.0％" gives "③" and " 35.0％", which
                ' is not trimmed. Row (1) has no ratio, so both parts are empty.
                .Text1 = Mid(p割合文字, 1, 1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .width = 175
            End With

            baseFooter = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.左, 1)
            With baseFooter
                Dim p割合文字 As String = ""
                Select Case row
                    Case en集計行.評価対象者数
                        p割合文字 = ""
                    Case en集計行.重度者の割合
                        p割合文字 = _p条件2_割合
                    Case en集計行.直近12月以内認定の割合
                        p割合文字 = _p条件3_割合
                    Case en集計行.評価報告者の割合
                        p割合文字 = _p条件4_割合
                    Case en集計行.ADL利得の状況
                        p割合文字 = _p条件5_割合
                End Select
                .left = .left + 15
                .NoFrame = True
                .Text1 = Mid(p割合文字, 2)
                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .width = 145
            End With

            baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                .NoFrame = False
                .Text1 = "→"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = 60
            End With


            baseCell = baseCell.CellCopy(baseCell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With baseCell
                Select Case row
                    Case en集計行.評価対象者数
                        .Text1 = _p要件1内容
                    Case en集計行.重度者の割合
                        .Text1 = _p要件2内容
                    Case en集計行.直近12月以内認定の割合
                        .Text1 = _p要件3内容
                    Case en集計行.評価報告者の割合
                        .Text1 = _p要件4内容
                    Case en集計行.ADL利得の状況
                        .Text1 = _p要件5内容
                End Select
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .width = 180
            End With


        Next

    End Sub
#Region "データ収集・リスト作成"
    ''' <summary>
    ''' Sort keys. The values match the item order of cmb表示順, so SelectedIndex and the ini value can
    ''' be stored in mSort表示順 directly.
    ''' </summary>
    Private Enum en一覧ソート順
        利用者名 = 0
        要介護度 = 1
        利得値 = 2

    End Enum
    ''' <summary>
    ''' The column set shared by the grid, the print layout and the CSV. Enum order is column order,
    ''' the value indexes m項目List_項目幅, and the member name is the grid column name. 月情報_1 to 月情報_12
    ''' must stay consecutive, because 列名To月Index and the colour functions use a To range over them.
    ''' </summary>
    Private Enum en列
        PK_利用者
        利用者名
        要介護度
        申請区分
        有効フラグ
        月情報_1
        月情報_2
        月情報_3
        月情報_4
        月情報_5
        月情報_6
        月情報_7
        月情報_8
        月情報_9
        月情報_10
        月情報_11
        月情報_12
        提供5H以上5H未満
        利得値
        利得値_判定区分
        開始月
        提供6月連続
        提供5H以上
        提供5H未満
        初回認定日
        初回認定_12月以内
        サービス種類
        事業所番号
    End Enum

    Private Enum en集計行
        評価対象者数 = 1
        重度者の割合
        直近12月以内認定の割合
        評価報告者の割合
        ADL利得の状況
    End Enum

    ''' <summary>
    ''' Summary counters filled by Create利用者一覧 and cleared by Init集計値. The ratios are percentages of
    ''' m6月連続利用かつ5時間以上が多い利用者数.
    ''' </summary>
    Private Shared m6月連続利用者数 As Integer = 0
    Private Shared m6月連続利用かつ5時間以上が多い利用者数 As Integer = 0
    Private Shared m利用開始月に要介護度３から５の利用者数 As Integer = 0
    Private Shared m利用開始月に要介護度３から５の割合 As Double = 0
    Private Shared m利用開始月に初回認定から１２月以内の利用者数 As Integer = 0
    Private Shared m利用開始月に初回認定から１２月以内の割合 As Double = 0
    Private Shared m利用開始月と６月目にADL値を提出した利用者数 As Integer = 0
    Private Shared m利用開始月と６月目にADL値を提出した割合 As Double = 0
    Private Shared m利得値降順上位利用者数 As Integer = 0
    Private Shared m利得値降順上位利用者の区分計 As Integer = 0
    ''' <summary>
    ''' Orders list entries by up to three keys: the first is chosen by mSort表示順 and the others act
    ''' as fallbacks. Nothing entries sort first.
    ''' </summary>
    Private Class cSort表示順
        Implements IComparer(Of c一覧表示_データクラス)


        Function Compare(x As c一覧表示_データクラス, y As c一覧表示_データクラス) As Integer Implements System.Collections.Generic.IComparer(Of c一覧表示_データクラス).Compare
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing AndAlso y IsNot Nothing Then Return -1
            If x IsNot Nothing AndAlso y Is Nothing Then Return 1

            ' The default key order is 利用者名, 要介護度, 利得値. The 要介護度 setting puts care level first,
            ' and the 利得値 setting puts gain first.
            Dim SortList() As Integer = New Integer() {en一覧ソート順.利用者名, en一覧ソート順.要介護度, en一覧ソート順.利得値}
            If en一覧ソート順.要介護度 = mSort表示順 Then
                SortList = New Integer() {en一覧ソート順.要介護度, en一覧ソート順.利用者名, en一覧ソート順.利得値}
            ElseIf en一覧ソート順.利得値 = mSort表示順 Then
                SortList = New Integer() {en一覧ソート順.利得値, en一覧ソート順.利用者名, en一覧ソート順.要介護度}
            End If

            For Each Sort As Integer In SortList
                Select Case Sort
                    Case en一覧ソート順.利用者名
                        ' Names are compared with StrComp on the adjusted kana; equal names fall
                        ' through to the next key.
                        If StrComp(cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(x.利用者キャッシュデータ.simeiKana_Trimなし), _
                                   cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(y.利用者キャッシュデータ.simeiKana_Trimなし)) < 0 Then
                            Return -1
                        Else
                            If StrComp(cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(x.利用者キャッシュデータ.simeiKana_Trimなし), _
                                   cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(y.利用者キャッシュデータ.simeiKana_Trimなし)) > 0 Then
                                Return 1
                            End If
                        End If
                    Case en一覧ソート順.要介護度
                        ' Care levels become ranks: 事業対象者 10, anything not listed 11, 要支援２ 12, and
                        ' 要介護１ to ５ 21 to 25. Higher ranks sort first, so 要介護３ (23) comes before
                        ' 要支援２ (12). Equal ranks are ordered by name before the remaining keys are
                        ' tried.
                        Dim x値 As Integer = 11 '事前認定かな
                        Dim y値 As Integer = 11 '事前認定かな
                        If "要支援２" = x.ADL一覧_要介護度 Then
                            x値 = 12
                        End If
                        If "要介護１" = x.ADL一覧_要介護度 Then
                            x値 = 21
                        End If
                        If "要介護２" = x.ADL一覧_要介護度 Then
                            x値 = 22
                        End If
                        If "要介護３" = x.ADL一覧_要介護度 Then
                            x値 = 23
                        End If
                        If "要介護４" = x.ADL一覧_要介護度 Then
                            x値 = 24
                        End If
                        If "要介護５" = x.ADL一覧_要介護度 Then
                            x値 = 25
                        End If
                        If "事業対象者" = x.ADL一覧_要介護度 Then
                            x値 = 10
                        End If
                        If "要支援２" = y.ADL一覧_要介護度 Then
                            y値 = 12
                        End If
                        If "要介護１" = y.ADL一覧_要介護度 Then
                            y値 = 21
                        End If
                        If "要介護２" = y.ADL一覧_要介護度 Then
                            y値 = 22
                        End If
                        If "要介護３" = y.ADL一覧_要介護度 Then
                            y値 = 23
                        End If
                        If "要介護４" = y.ADL一覧_要介護度 Then
                            y値 = 24
                        End If
                        If "要介護５" = y.ADL一覧_要介護度 Then
                            y値 = 25
                        End If
                        If "事業対象者" = y.ADL一覧_要介護度 Then
                            y値 = 10
                        End If
                        If x値 < y値 Then
                            Return 1
                        ElseIf x値 > y値 Then
                            Return -1
                        ElseIf x値 = y値 Then
                            If StrComp(cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(x.利用者キャッシュデータ.simeiKana_Trimなし), _
                                   cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(y.利用者キャッシュデータ.simeiKana_Trimなし)) < 0 Then
                                Return -1
                            Else
                                If StrComp(cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(x.利用者キャッシュデータ.simeiKana_Trimなし), _
                                   cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(y.利用者キャッシュデータ.simeiKana_Trimなし)) > 0 Then
                                    Return 1
                                End If
                            End If


                        End If
                    Case en一覧ソート順.利得値
                        '利得値がなくて方向を指定しているとき
                        If String.IsNullOrEmpty(x.ADL一覧_利得値) And Not String.IsNullOrEmpty(y.ADL一覧_利得値) Then
                            Return 1
                        End If
                        If String.IsNullOrEmpty(y.ADL一覧_利得値) And Not String.IsNullOrEmpty(x.ADL一覧_利得値) Then
                            Return -1
                        End If

                        If x.ADL一覧_利得値 = y.ADL一覧_利得値 Then
                            If StrComp(cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(x.利用者キャッシュデータ.simeiKana_Trimなし), _
                                       cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(y.利用者キャッシュデータ.simeiKana_Trimなし)) < 0 Then
                                Return -1
                            Else
                                If StrComp(cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(x.利用者キャッシュデータ.simeiKana_Trimなし), _
                                           cCashComparer(Of c一覧表示_データクラス).f_Adjustソート用_姓名(y.利用者キャッシュデータ.simeiKana_Trimなし)) > 0 Then
                                    Return 1
                                End If
                            End If
                        Else
                            ' Gains are compared as integers, larger first, so 15 comes before 3
                            ' and 3 before -2.
                            If CInt(x.ADL一覧_利得値) < CInt(y.ADL一覧_利得値) Then
                                Return 1
                            ElseIf CInt(x.ADL一覧_利得値) > CInt(y.ADL一覧_利得値) Then
                                Return -1
                            End If
                        End If
                End Select
            Next

            ' Reached only when every key compares equal.
            Return 0

        End Function


    End Class

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function


    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

#End Region
    Public Overrides ReadOnly Property 画面_lbl表示件数 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property
    ''' <summary>
    ''' This screen has no My一覧SelectList, so the base class gets Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_よみSelect As MySelectYomi
        Get
            Return クライアントForm.MySelectYomi1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_基準年月combo As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb基準年月
        End Get
    End Property

    ''' <summary>
    ''' Creates the form and registers it with Run, then builds the controls and attaches the
    ''' handlers while mIsIgnoreEvent is set. Any error is shown in a message box with its stack
    ''' trace instead of being rethrown.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f実績管理_ADL値一覧
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Using wait As New cWaitカーソル(クライアントForm, True)
            With クライアントForm
                Try
                    mIsIgnoreEvent = True
                    Call initControls()
                    Call addHandler_Sub()
                    mIsIgnoreEvent = False
                Catch ex As Exception
                    MsgBox(String.Format("スケジュール実績 {0}表示 でエラー - " & ex.Message & vbCr & ex.StackTrace, mタイトル))
                    If fc._IsDebug() Then Debugger.Break()
                End Try
            End With
        End Using
    End Sub

    ''' <summary>
    ''' After the form is shown, offers to reopen the last evaluation start month stored in the ini
    ''' file. The matching year and month items are selected with events ignored, and the query runs
    ''' once, through Reload画面上のリスト(True), only when both items were found.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myフォーム表示直後()
        m初期表示年月 = PropIni_.画面_ADL値一覧_初期表示年月
        Dim 前回年 As Integer
        Dim 前回月 As Integer
        If m初期表示年月 > 0 Then
            前回年 = fc.d日付関係.西暦Y_Int(fc.d日付関係.西暦YM_Int2Date月初(m初期表示年月))
            前回月 = fc.d日付関係.西暦M_Int(fc.d日付関係.西暦YM_Int2Date月初(m初期表示年月))
            If MsgBox("前回表示した評価期間で画面を表示しますか？" & vbCrLf & String.Format("　評価対象期間：{0}から12月", fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(m初期表示年月), False)) & vbCrLf & "※データの取得には時間がかかる場合があります。", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                With クライアントForm
                    mIsIgnoreEvent = True
                    .cmb評価年.SelectedItem = Nothing
                    For Each item As Object In .cmb評価年.Items
                        ' Year items hold a date key, so the year is compared after conversion;
                        ' month items hold the month number.
                        If 前回年 = fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(item, cComboData).内部キー)) Then
                            .cmb評価年.SelectedItem = item
                            Exit For
                        End If
                    Next
                    .cmb評価月.SelectedItem = Nothing
                    For Each item As Object In .cmb評価月.Items
                        If 前回月 = CInt(CType(item, cComboData).内部キー) Then
                            .cmb評価月.SelectedItem = item
                            Exit For
                        End If
                    Next
                    If .cmb評価年.SelectedItem IsNot Nothing AndAlso .cmb評価月.SelectedItem IsNot Nothing Then
                        Call Reload画面上のリスト(True)
                    End If
                    mIsIgnoreEvent = False
                End With
            End If
        End If
    End Sub

    Private Sub initControls()
        With クライアントForm
            ' The sort combo index comes from the ini value and the evaluation year from the
            ' shared 基準年月; the month combo is left without a selection.
            Call Set表示順Combo()
            Call Set評価開始年月Combo()
            Call Init利用者一覧()
            Call Init集計値()
            Call Init抽出条件()
            .lblMsgデータ取得中.Visible = False
            .lbl凡例_利用あり.BackColor = m利用あり_セル背景色
            .lbl凡例_利用なし.BackColor = m利用なし_セル背景色
            .lbl凡例_6月連続.BackColor = m6月連続利用月_セル背景色
            mBtn印刷 = .btn印刷
        End With
    End Sub

    Private Sub Set表示順Combo()
        With クライアントForm
            .cmb表示順.Items.Add(New cComboData("利用者名", "利用者名"))
            .cmb表示順.Items.Add(New cComboData("要介護度", "要介護度"))
            .cmb表示順.Items.Add(New cComboData("利得値", "利得値"))
            ' The saved ini value is used directly as the combo index, matching en一覧ソート順.
            mSort表示順 = PropIni_.画面_ADL値一覧_表示順
            .cmb表示順.SelectedIndex = mSort表示順
        End With
    End Sub

    ''' <summary>
    ''' Fills the evaluation year combo with each distinct year found in cmb基準年月, and the month
    ''' combo with 1 to 12. When the month of 基準年月 is below 4, the initial year-month is first
    ''' shifted with offset -1. If the initial year is not among the items, the last year is
    ''' selected. No month is selected here, so Reload画面上のリスト exits until one is chosen.
    ''' </summary>
    Private Sub Set評価開始年月Combo()
        Dim 基準年月 As Integer = mFirstCare_共通情報.Selected基準年月
        If fc.d日付関係.西暦M_Int(fc.d日付関係.西暦YM_Int2Date月初(基準年月)) < 4 Then
            m初期表示年月 = fc.d日付関係.西暦YM_Int翌年または前年(基準年月, -1)
        Else
            m初期表示年月 = 基準年月
        End If
        Dim 初期表示年 As Integer = fc.d日付関係.西暦Y_Int(fc.d日付関係.西暦YM_Int2Date月初(m初期表示年月))
        Dim idx As Integer
        Dim isAdd As Boolean
        Dim 年初 As Date
        With クライアントForm
            c統計情報.MakeCombo基準年月(.cmb基準年月, 基準年月, DateTime.MinValue)
            .cmb評価年.Items.Clear()
            .cmb評価月.Items.Clear()
            idx = 0
            For Each 年月 As Object In .cmb基準年月.Items
                isAdd = True
                ' A year is added only once, however many base months share it, and idx counts the
                ' added years so it matches the index of the item just added.
                For Each 年 As Object In .cmb評価年.Items
                    If fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(年月, cComboData).内部キー)) = fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(年, cComboData).内部キー)) Then
                        isAdd = False
                    End If
                Next
                If isAdd Then
                    年初 = DateSerial(fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(年月, cComboData).内部キー)), 1, 1)
                    .cmb評価年.Items.Add(New cComboData(fc.d日付関係.和暦Y(年初, False), CStr(年初)))
                    If 初期表示年 = fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(年月, cComboData).内部キー)) Then
                        .cmb評価年.SelectedIndex = idx
                    End If
                    idx += 1
                End If
            Next
            For idx = 1 To 12
                .cmb評価月.Items.Add(New cComboData(String.Format("{0}月", idx), CStr(idx)))
            Next
            If .cmb評価年.SelectedIndex < 0 Then
                If .cmb評価年.Items.Count > 0 Then
                    .cmb評価年.SelectedIndex = .cmb評価年.Items.Count - 1
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Clears the shared counters and the summary labels before a query runs. The print footer
    ''' reads those labels, so an empty label prints empty boxes.
    ''' </summary>
    Private Sub Init集計値()
        m6月連続利用者数 = 0
        m6月連続利用かつ5時間以上が多い利用者数 = 0
        m利用開始月に要介護度３から５の利用者数 = 0
        m利用開始月に要介護度３から５の割合 = 0
        m利用開始月に初回認定から１２月以内の利用者数 = 0
        m利用開始月に初回認定から１２月以内の割合 = 0
        m利用開始月と６月目にADL値を提出した利用者数 = 0
        m利用開始月と６月目にADL値を提出した割合 = 0
        m利得値降順上位利用者数 = 0
        m利得値降順上位利用者の区分計 = 0
        With クライアントForm
            .lbl表示件数.Text = ""
            .lbl条件1.Text = ""
            .lbl条件2.Text = ""
            .lbl条件2割合.Text = ""
            .lbl条件3.Text = ""
            .lbl条件3割合.Text = ""
            .lbl条件4.Text = ""
            .lbl条件4割合.Text = ""
            .lbl条件5.Text = ""
            .lbl条件5割合.Text = ""
        End With
    End Sub

    ''' <summary>
    ''' Sets the default options: the six-month radio is checked with its filter on, and inactive
    ''' and pending users are shown. The handlers are not attached yet, so these changes do not run
    ''' the option handler.
    ''' </summary>
    Private Sub Init抽出条件()
        With クライアントForm
            .rdo6月連続かつ提供時間条件.Checked = True
            Option6月連続以外かつ提供時間条件外を非表示 = "非表示"
            .chk無効.Checked = True
            Option無効利用者も表示 = ""
            .chk申請中.Checked = True
            Option申請中も表示 = ""
            m表示条件 = .rdo6月連続かつ提供時間条件.Text
            m無効表示 = .chk無効.Text
            m申請中表示 = .chk申請中.Text
        End With
    End Sub

    Private Sub Init利用者一覧()
        Dim alignment As DataGridViewContentAlignment
        Dim column As Integer
        Dim col As DataGridViewTextBoxColumn
        Dim visible As Boolean
        Dim width As Integer
        ' Grid columns are built from en列 in order, each named after its member, so show表示行 can
        ' address cells through 出力セル名.
        With クライアントForm.dgvADL一覧
            .BorderStyle = BorderStyle.FixedSingle
            .ColumnHeadersVisible = True
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .ColumnHeadersDefaultCellStyle.BackColor = クライアントForm.Panel1.BackColor
            .ColumnHeadersHeight = 30
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .RowTemplate.Height = 30
            .ScrollBars = ScrollBars.Both
            .Rows.Clear()
            .Columns.Clear()

            For Each WK As Object In [Enum].GetValues(GetType(en列))
                column = CInt(WK)
                width = 50
                col = New DataGridViewTextBoxColumn
                alignment = DataGridViewContentAlignment.MiddleCenter
                visible = True
                Select Case column
                    Case en列.利用者名 : width = 140
                    Case en列.要介護度 : width = 70
                    Case en列.申請区分 : width = 70
                    Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6 _
                            , en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12
                        width = 40
                    Case en列.提供5H以上5H未満 : width = 60
                    Case en列.利得値 : width = 50
                    Case en列.利得値_判定区分 : width = 60
                    Case en列.開始月 : width = 50
                    Case en列.提供6月連続 : width = 60
                    Case en列.提供5H以上 : width = 50
                    Case en列.提供5H未満 : width = 50
                    Case en列.初回認定日 : width = 75
                    Case en列.初回認定_12月以内 : width = 65
                    Case Else
                        ' Columns not listed get width 100 but are hidden.
                        width = 100
                        visible = False
                End Select
                Select Case column
                    Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6 _
                            , en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12 _
                            , en列.利得値, en列.利得値_判定区分
                        alignment = DataGridViewContentAlignment.MiddleRight
                    Case en列.利用者名
                        alignment = DataGridViewContentAlignment.MiddleLeft
                End Select
                ' The key, flag, start month, service type and office number columns are hidden;
                ' the CSV still writes them from the data.
                Select Case column
                    Case en列.PK_利用者, en列.有効フラグ, en列.開始月, en列.サービス種類, en列.事業所番号
                        visible = False
                End Select
                col.Name = 出力セル名(column)
                col.HeaderText = 表示用名称(column, False)
                col.Width = width
                col.DefaultCellStyle.Alignment = alignment
                col.Visible = visible
                .Columns.Add(col)
            Next

            ' Sorting by header click is turned off, so row order comes only from cSort表示順.
            For Each gridColumn As DataGridViewColumn In .Columns
                gridColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                gridColumn.HeaderCell.SortGlyphDirection = SortOrder.None
                ' Freezing index 1 (利用者名) keeps the name, and the hidden key column to its left,
                ' fixed while the month columns scroll.
                If gridColumn.Index = 1 Then gridColumn.Frozen = True
            Next
        End With
    End Sub

    Private Sub addHandler_Sub()
        With クライアントForm
            AddHandler .btn保存.Click, AddressOf Click_保存ボタン
            AddHandler .btn印刷.Click, AddressOf Click_印刷ボタン
            AddHandler .btn実績データCSV出力.Click, AddressOf クライアントForm_ADL一覧CSV出力
            AddHandler .cmb評価年.SelectedIndexChanged, AddressOf クライアントForm_cmb評価期間年月Click
            AddHandler .cmb評価月.SelectedIndexChanged, AddressOf クライアントForm_cmb評価期間年月Click
            AddHandler .cmb表示順.SelectedIndexChanged, AddressOf クライアントForm_cmb表示順Click
            AddHandler .rdo開始月に要介護３から５.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .rdo初回認定から12月以内.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .rdo両月にADL値提出.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .rdo6月連続かつ提供時間条件.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .rdo利得値降順上位.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .chk対象外も表示.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .chk無効.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .chk申請中.CheckedChanged, AddressOf クライアントForm_chk対象外を非表示Click
            AddHandler .dgvADL一覧.Click, AddressOf クライアントForm_行Click
        End With
    End Sub


    ''' <summary>
    ''' Stores the chosen sort index in mSort表示順 and the ini file, re-sorts the existing list and
    ''' redraws it without running the query again. The value finally stored is SelectedIndex, which
    ''' works because the combo items follow en一覧ソート順 order.
    ''' </summary>
    Private Sub クライアントForm_cmb表示順Click(sender As Object, e As EventArgs)
        If Not mIsIgnoreEvent Then
            If 0 < InStr(CType(クライアントForm.cmb表示順.SelectedItem, cComboData).内部キー, "利用者") Then
                mSort表示順 = en一覧ソート順.利用者名
            ElseIf 0 < InStr(CType(クライアントForm.cmb表示順.SelectedItem, cComboData).内部キー, "要介護") Then
                mSort表示順 = en一覧ソート順.要介護度
            ElseIf 0 < InStr(CType(クライアントForm.cmb表示順.SelectedItem, cComboData).内部キー, "利得値") Then
                mSort表示順 = en一覧ソート順.利得値
            End If
            mSort表示順 = クライアントForm.cmb表示順.SelectedIndex
            PropIni_.画面_ADL値一覧_表示順 = mSort表示順

            Call sortRiyosyaList()
            Call Reload画面上のリスト(False)
        End If

    End Sub
    ''' <summary>
    ''' A change of evaluation year or month always reruns the query.
    ''' </summary>
    Private Sub クライアントForm_cmb評価期間年月Click(sender As Object, e As EventArgs)
        If Not mIsIgnoreEvent Then
            Call Reload画面上のリスト(True)
        End If

    End Sub
    ''' <summary>
    ''' Recomputes every filter option from the current control state and redraws the list without a
    ''' new query.
    ''' </summary>
    Private Sub クライアントForm_chk対象外を非表示Click(sender As Object, e As EventArgs)
        If Not mIsIgnoreEvent Then
            Dim selectedName As String = ""
            Dim selectedRdo As RadioButton
            With クライアントForm
                ' A radio change fires CheckedChanged on both the radio being cleared and the
                ' radio being checked. The cleared one returns here, so the list is rebuilt only
                ' once.
                If sender.Equals(.rdo6月連続かつ提供時間条件) AndAlso Not (.rdo6月連続かつ提供時間条件.Checked) OrElse _
                   sender.Equals(.rdo開始月に要介護３から５) AndAlso Not (.rdo開始月に要介護３から５.Checked) OrElse _
                   sender.Equals(.rdo初回認定から12月以内) AndAlso Not (.rdo初回認定から12月以内.Checked) OrElse _
                   sender.Equals(.rdo両月にADL値提出) AndAlso Not (.rdo両月にADL値提出.Checked) OrElse _
                   sender.Equals(.rdo利得値降順上位) AndAlso Not (.rdo利得値降順上位.Checked) Then
                    Exit Sub
                End If

                Option無効利用者も表示 = "非表示"
                Option申請中も表示 = "非表示"
                Option6月連続以外かつ提供時間条件外を非表示 = "非表示"
                Option開始月に要介護３から５ = ""
                Option開始月に初回認定から１２月以内 = ""
                Option両月にADL値提出 = ""
                Option利得値降順上位 = ""

                ' Showing excluded users disables pnl集計値 and turns off the six-month filter. The
                ' panel state changes only when this check box is the sender.
                If sender.Equals(.chk対象外も表示) Then
                    .pnl集計値.Enabled = Not .chk対象外も表示.Checked
                End If

                If .pnl集計値.Enabled Then
                    ' If no radio is checked, selectedRdo stays a new RadioButton and m表示条件 takes
                    ' its Text. The six-month radio sets no sub-filter, because the six-month
                    ' filter itself stays on whenever the panel is enabled.
                    selectedRdo = New RadioButton
                    If .rdo6月連続かつ提供時間条件.Checked Then
                        selectedRdo = .rdo6月連続かつ提供時間条件
                    ElseIf .rdo開始月に要介護３から５.Checked Then
                        selectedRdo = .rdo開始月に要介護３から５
                        Option開始月に要介護３から５ = "非表示"
                    ElseIf .rdo初回認定から12月以内.Checked Then
                        selectedRdo = .rdo初回認定から12月以内

                        Option開始月に初回認定から１２月以内 = "非表示"
                    ElseIf .rdo両月にADL値提出.Checked Then
                        selectedRdo = .rdo両月にADL値提出
                        Option両月にADL値提出 = "非表示"
                    ElseIf .rdo利得値降順上位.Checked Then
                        selectedRdo = .rdo利得値降順上位
                        Option利得値降順上位 = "非表示"
                    End If
                    m表示条件 = selectedRdo.Text
                Else
                    Option6月連続以外かつ提供時間条件外を非表示 = ""
                    m表示条件 = .chk対象外も表示.Text
                End If

                ' A checked box shows those users (option "") and puts its caption into the print
                ' header. An unchecked box leaves the filter active and clears the caption.
                If .chk無効.Checked Then
                    m無効表示 = .chk無効.Text
                    Option無効利用者も表示 = ""
                Else
                    m無効表示 = ""
                End If
                If .chk申請中.Checked Then
                    m申請中表示 = .chk申請中.Text
                    Option申請中も表示 = ""
                Else
                    m申請中表示 = ""
                End If
            End With
            Call Reload画面上のリスト(False)

        End If
    End Sub


#Region "グリッド操作"
    ''' <summary>
    ''' The selected row index is used as the position in 表示データリスト. An entry with an empty key is
    ''' ignored; otherwise the common selected-user key is set.
    ''' </summary>
    Private Sub クライアントForm_行Click(sender As Object, e As EventArgs)
        If 0 < 表示データリスト.Count Then
            If クライアントForm.dgvADL一覧.SelectedRows.Count > 0 Then
                Dim Index As Integer = クライアントForm.dgvADL一覧.SelectedRows(0).Index

                If "" = 表示データリスト(Index).利用者キャッシュデータ.PK_Key Then
                Else

                    m利用者リスト.UnSelectRiyosyaList()
                    mFirstCare_共通情報.Selected利用者Key = 表示データリスト(Index).利用者キャッシュデータ.PK_Key
                End If
            End If
        End If
    End Sub


#End Region

    ''' <summary>
    ''' Sorts the full list with the comparer and rebuilds the display data from it; a Nothing or
    ''' empty array is left alone.
    ''' </summary>
    Private Sub sortRiyosyaList()
        If m利用者_全利用者List Is Nothing OrElse m利用者_全利用者List.Count() = 0 Then
        Else
            Array.Sort(m利用者_全利用者List, New cSort表示順)
            Call Make初期データリスト(m利用者_全利用者List)
        End If
    End Sub

    ''' <summary>
    ''' Runs one grouped query over the evaluation span and turns each user's row into a
    ''' c一覧表示_データクラス holding monthly ADL values, use flags, the six-month run, the gain and its
    ''' sign, and adds the user to the shared counters. Afterwards it flags the top-gain users,
    ''' restores the saved sort order and stores the start month in the ini file.
    ''' </summary>
    Private Sub Create利用者一覧()
        ' Starts as a one-slot array holding Nothing. With no matching rows that slot remains, and
        ' the comparer's handling of Nothing applies to it when the list is sorted.
        ReDim m利用者_全利用者List(0)
        Dim ado As cAdo
        Dim is15 As Boolean
        Dim is78 As Boolean
        Dim sql As StringBuilder
        Dim sqlWork As String
        Dim 事業所15 As String = mCashManager.認証適用後のサービス種類別自社FK_事業所List("15")
        Dim 事業所78 As String = mCashManager.認証適用後のサービス種類別自社FK_事業所List("78")

        is15 = False
        is78 = False
        If Not String.IsNullOrEmpty(事業所15) Then is15 = True
        If Not String.IsNullOrEmpty(事業所78) Then is78 = True
        ' Without an office for either service type nothing is queried, and the list keeps its
        ' single empty slot.
        If Not is15 AndAlso Not is78 Then
            Exit Sub
        End If

        Dim 件数 As Integer = 0
        Dim 評価年 As Integer = fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(クライアントForm.cmb評価年.SelectedItem, cComboData).内部キー))
        Dim 評価終了日 As Date
        Dim 評価開始日 As Date
        ' The span runs from the chosen month to December of the chosen year; months before 評価開始月
        ' are never queried or read.
        Dim 評価開始月 As Integer = CInt(CType(クライアントForm.cmb評価月.SelectedItem, cComboData).内部キー)
        評価開始日 = fc.d日付関係.月初(_p評価開始年月)
        評価終了日 = DateSerial(fc.d日付関係.西暦Y_Int(評価開始日), 12, 31)
        sqlWork = ""
        ado = fc.AdoObj_Seq
        sql = New StringBuilder

        Dim whereサービス As String
        Dim where15 As String
        Dim where78 As String
        Dim 基準分 As Integer
        Dim where月 As String
        Dim where開始日時 As String
        Dim where5H以上 As String
        Dim where5H未満 As String
        Dim cr As cCashRiyosya
        Dim hokensyo As cCashHokensyo
        Dim 連続月数 As Integer
        Dim 開始月 As Integer
        Dim 終了月 As Integer
        Dim is6月連続 As Boolean
        Dim is利用あり As Boolean
        Dim 初回利用月 As Integer
        Dim 合計5H以上 As Integer
        Dim 合計5H未満 As Integer
        Dim サービス種類 As String

        With ado
            sql.AppendFormat("Select [FK_利用者]")
            ' Each service filter matches the first two characters of the service type and the
            ' office FK; when both types are present, the two filters are joined with Or.
            where15 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' AND [FK_サービス事業所] = '{1}')", 15, 事業所15)
            where78 = String.Format("(SubString([対象_サービス種類], 1, 2) = '{0}' AND [FK_サービス事業所] = '{1}')", 78, 事業所78)
            whereサービス = ""
            If is15 And is78 Then whereサービス = String.Format("({0} Or {1})", where15, where78)
            If is15 And Not is78 Then whereサービス = where15
            If Not is15 And is78 Then whereサービス = where78

            Dim サービス種類List() As String = New String() {"15", "78"}
            ' For each month from the start month, correlated subqueries tied to the outer user by
            ' M.[FK_利用者] fetch that month's latest ADL value and its measurement date, ordered by
            ' service start time descending. They also count, per service type, the records longer
            ' than 基準分 minutes and those at most that long. Aliases such as ADL値_5月 or 5H以上_5月_15
            ' are read back by name in the row loop and must stay identical.
            For 月 As Integer = 1 To 12
                If 月 >= 評価開始月 Then
                    Dim 月初日 As Date = DateSerial(評価年, 月, 1)
                    where開始日時 = mTBL.サービス開始日時Between(月初日, DateTime.MinValue)
                    where月 = String.Format("{0}{1} And {2} And M.[FK_利用者] = [FK_利用者]", mAdo.AdoMakeSqlWhere("", False), whereサービス, where開始日時)
                    sql.AppendFormat(",(Select TOP 1 [対象_通所_ADL値] From [{0}] {1} Order by [サービス開始日時] Desc) As [ADL値_{2}月] ", "T_実績管理_居宅_月間", where月, 月)
                    sql.AppendFormat(",(Select TOP 1 [対象_通所_ADL値測定日] From [{0}] {1} Order by [サービス開始日時] Desc) As [ADL値_{2}月_測定日] ", "T_実績管理_居宅_月間", where月, 月)
                    For Each 種類 As String In サービス種類List
                        ' A type without an office gets no count columns, and the row loop reads
                        ' only the columns of the types present.
                        If 種類 = "15" And Not is15 OrElse 種類 = "78" And Not is78 Then
                            Continue For
                        End If
                        基準分 = 300
                        If Ver4対応_サービスコード.Isサービス提供時間_以上(種類) Then 基準分 -= 1
                        where5H以上 = String.Format("SubString([対象_サービス種類], 1, 2) = '{0}' AND DATEDIFF(minute, [サービス開始日時], [サービス終了日時]) > {1}", 種類, 基準分)
                        where5H未満 = String.Format("SubString([対象_サービス種類], 1, 2) = '{0}' AND DATEDIFF(minute, [サービス開始日時], [サービス終了日時]) <= {1}", 種類, 基準分)
                        sql.AppendFormat(",(Select Count(*) From [{0}] {1} And {2}) As [5H以上_{3}月_{4}] ", "T_実績管理_居宅_月間", where月, where5H以上, 月, 種類)
                        sql.AppendFormat(",(Select Count(*) From [{0}] {1} And {2}) As [5H未満_{3}月_{4}] ", "T_実績管理_居宅_月間", where月, where5H未満, 月, 種類)
                    Next
                End If
            Next
            ' The outer query takes one row per user from T_実績管理_月単位情報 whose 実績_対象年月 lies inside
            ' the span.
            sql.AppendFormat(" From [{0}] M {1} [実績_対象年月] >= {2} and [実績_対象年月] <= {3} Group By [FK_利用者]", "T_実績管理_月単位情報", mAdo.AdoMakeSqlWhere("", False), fc.d日付関係.西暦YM_Int(評価開始日), fc.d日付関係.西暦YM_Int(評価終了日))
            .GetRs(sql.ToString())

            Do While Not .EOF
                Dim データ As New c一覧表示_データクラス
                ' These arrays have 13 slots indexed by month 1 to 12; slot 0 is not used.
                Dim ADL値(12) As Integer
                Dim ADL測定日(12) As Date
                Dim 月別件数(12) As Integer
                連続月数 = 0
                開始月 = 0
                終了月 = 0
                is6月連続 = False
                is利用あり = False
                Dim 回数5H以上(12) As Integer
                Dim 回数5H未満(12) As Integer
                初回利用月 = 0
                合計5H以上 = 0
                合計5H未満 = 0
                サービス種類 = ""
                For 月 As Integer = 1 To 12
                    If 月 >= 評価開始月 Then
                        If is15 Then
                            回数5H以上(月) += ado.GetInt(String.Format("5H以上_{0}月_15", 月))
                            回数5H未満(月) += ado.GetInt(String.Format("5H未満_{0}月_15", 月))
                            ' サービス種類 ends up as the last type with records: within a month 78 wins
                            ' over 15, and later months win over earlier ones.
                            If ado.GetInt(String.Format("5H以上_{0}月_15", 月)) > 0 OrElse ado.GetInt(String.Format("5H未満_{0}月_15", 月)) > 0 Then サービス種類 = "15"
                        End If
                        If is78 Then
                            回数5H以上(月) += ado.GetInt(String.Format("5H以上_{0}月_78", 月))
                            回数5H未満(月) += ado.GetInt(String.Format("5H未満_{0}月_78", 月))
                            If ado.GetInt(String.Format("5H以上_{0}月_78", 月)) > 0 OrElse ado.GetInt(String.Format("5H未満_{0}月_78", 月)) > 0 Then サービス種類 = "78"
                        End If
                        合計5H以上 += 回数5H以上(月)
                        合計5H未満 += 回数5H未満(月)
                        ' A used month extends the run and an unused month resets it. When the run
                        ' reaches exactly six, 開始月 and 終了月 record that window: use in months 4 to
                        ' 10 gives 開始月 4 and 終了月 9, and month 10 does not move it. A second
                        ' six-month run would need 13 months, so the first window is the only one.
                        If 回数5H以上(月) + 回数5H未満(月) > 0 Then
                            If 初回利用月 = 0 Then 初回利用月 = 月
                            is利用あり = True
                            連続月数 += 1
                            If 連続月数 = 6 Then
                                開始月 = 月 - 5
                                終了月 = 月
                                is6月連続 = True
                            End If
                        Else
                            連続月数 = 0
                        End If
                        ' The ADL value and date are read for every month from the start month on,
                        ' used or not.
                        ADL値(月) = ado.GetInt(String.Format("ADL値_{0}月", 月))
                        ADL測定日(月) = ado.GetDate(String.Format("ADL値_{0}月_測定日", 月))
                    End If
                Next

                ' Only users with at least one used month and a cached record that has a key are
                ' kept.
                cr = mCashManager.Get利用者情報(.GetString("FK_利用者"))
                If is利用あり AndAlso 初回利用月 > 0 AndAlso cr IsNot Nothing AndAlso "" <> cr.PK_Key Then
                    ' Insurance data is taken as of the first day of the run's start month, or of
                    ' the first used month when there is no run; the care level and application
                    ' class come from it.
                    Dim 判定日 As Date = DateSerial(fc.d日付関係.西暦Y_Int(評価開始日), CInt(IIf(開始月 > 0, 開始月, 初回利用月)), 1)
                    hokensyo = cr.GetHokensyoInf(判定日, False, "")
                    ReDim Preserve m利用者_全利用者List(件数)
                    m利用者_全利用者List(件数) = データ
                    With データ
                        .利用者キャッシュデータ = cr
                        .よみ = cr.simeiKana
                        .Chk有効 = cr.IsYuko
                        .被保険者証データ = hokensyo
                        .ADL一覧_申請区分 = hokensyo.SinseiKubun
                        .ADL一覧_要介護度 = hokensyo.Yokaigodo
                        If hokensyo.Yokaigodo = "要介護３" OrElse hokensyo.Yokaigodo = "要介護４" OrElse hokensyo.Yokaigodo = "要介護５" Then
                            .ADL一覧_要介護3から5 = True
                        End If
                        If 開始月 > 0 Then .ADL一覧_開始月 = 開始月
                        If 終了月 > 0 Then .ADL一覧_終了月 = 終了月
                        .ADL一覧_サービス種類 = サービス種類
                        If サービス種類 = "15" Then
                            .ADL一覧_事業所番号 = 事業所15
                        ElseIf サービス種類 = "78" Then
                            .ADL一覧_事業所番号 = 事業所78
                        End If
                        For 月 As Integer = 1 To 12
                            If 月 >= 評価開始月 Then
                                .ADL一覧_ADL値(月) = ADL値(月)
                                .ADL一覧_ADL値測定日(月) = ADL測定日(月)
                                If 回数5H未満(月) + 回数5H以上(月) > 0 Then .ADL一覧_月別利用有無(月) = True
                            End If
                        Next
                        .ADL一覧_5H以上_回数 = 合計5H以上
                        .ADL一覧_5H未満_回数 = 合計5H未満
                        ' A tie, such as 5 and 5, does not set the flag.
                        If 合計5H以上 > 合計5H未満 Then .ADL一覧_5H以上が5H未満より多い = True
                        .ADL一覧_6月連続利用 = is6月連続
                        If .ADL一覧_6月連続利用 Then
                            If 開始月 > 0 And 終了月 > 0 Then
                                ' The gain needs values in both end months, and Integer.MinValue
                                ' is treated as missing. With 60 in the start month and 75 in the
                                ' end month, the gain is 15 and 区分 is 1; a fall gives -1 and no
                                ' change gives 0.
                                If ADL値(終了月) <> Integer.MinValue AndAlso ADL値(開始月) <> Integer.MinValue Then
                                    Dim 利得値 As Integer = ADL値(終了月) - ADL値(開始月)
                                    .ADL一覧_利得値 = 利得値.ToString
                                    Dim 区分 As Integer = 0
                                    If 利得値 = 0 Then
                                        区分 = 0
                                    ElseIf 利得値 > 0 Then
                                        区分 = 1
                                    ElseIf 利得値 < 0 Then
                                        区分 = -1
                                    End If
                                    .ADL一覧_区分 = 区分
                                    .ADL一覧_両月にADL値提出 = True
                                End If
                            End If
                            .ADL一覧_初回認定から12月以内 = False
                            Dim 開始月初日 As Date = DateJp.CDate(fc.d日付関係.西暦Y_Int(評価開始日).ToString & "/" & CStr(開始月) & "/1")
                            ' When the application class text from its third character on contains
                            ' both 認定済 and 新規, the certificate's NinteiBi is taken as the first
                            ' certification date; otherwise the date is looked up from the user as
                            ' of the run's start.
                            If InStr(Mid(hokensyo.SinseiKubun, 3), "認定済") > 0 AndAlso InStr(Mid(hokensyo.SinseiKubun, 3), "新規") > 0 Then
                                .ADL一覧_初回認定日 = hokensyo.NinteiBi
                            Else
                                .ADL一覧_初回認定日 = cr.Get初回認定日(開始月初日)
                            End If
                            If Not mAdo.isNullDate(.ADL一覧_初回認定日) Then
                                ' The lower bound is exclusive and the upper bound inclusive; a
                                ' missing date leaves the flag False.
                                If fc.d日付関係.数ヶ月後の前日(開始月初日, -11) < .ADL一覧_初回認定日 AndAlso .ADL一覧_初回認定日 <= fc.d日付関係.数ヶ月後の前日(開始月初日, 1) Then
                                    .ADL一覧_初回認定から12月以内 = True
                                End If
                            End If
                            ' Every six-month user counts toward m6月連続利用者数. The other counts take
                            ' only users whose records of 5 hours or more also outnumber the
                            ' shorter ones, which is the base of every ratio.
                            m6月連続利用者数 += 1
                            If .ADL一覧_5H以上が5H未満より多い Then
                                m6月連続利用かつ5時間以上が多い利用者数 += 1
                                If .ADL一覧_要介護3から5 Then m利用開始月に要介護度３から５の利用者数 += 1
                                If .ADL一覧_初回認定から12月以内 Then m利用開始月に初回認定から１２月以内の利用者数 += 1
                                If .ADL一覧_両月にADL値提出 Then m利用開始月と６月目にADL値を提出した利用者数 += 1
                            End If
                        End If
                    End With
                    件数 += 1
                End If
                .MoveNext()
            Loop
        End With

        ' Ratios and top-gain flags are computed only when the base group is not empty, which
        ' keeps the divisions below from dividing by zero.
        If m6月連続利用かつ5時間以上が多い利用者数 > 0 Then
            ' VB's / yields a Double, so 7 of 20 gives 35 rather than 0.
            m利用開始月に要介護度３から５の割合 = m利用開始月に要介護度３から５の利用者数 / m6月連続利用かつ5時間以上が多い利用者数 * 100
            m利用開始月に初回認定から１２月以内の割合 = m利用開始月に初回認定から１２月以内の利用者数 / m6月連続利用かつ5時間以上が多い利用者数 * 100
            m利用開始月と６月目にADL値を提出した割合 = m利用開始月と６月目にADL値を提出した利用者数 / m6月連続利用かつ5時間以上が多い利用者数 * 100
            ' The top group is 85% of the users with both ADL values, rounded up: 13 gives
            ' Ceiling(11.05) = 12.
            Dim 上位人数 As Double = Math.Ceiling(m利用開始月と６月目にADL値を提出した利用者数 * 0.85)
            ' Sorting by gain puts the largest gains first and empty gains last. The walk below
            ' flags qualifying users in that order and adds up their 区分 until 上位人数 users are
            ' flagged.
            mSort表示順 = en一覧ソート順.利得値
            Array.Sort(m利用者_全利用者List, New cSort表示順)
            Call Make初期データリスト(m利用者_全利用者List)
            m利得値降順上位利用者数 = 0
            For Each 利用者 As c一覧表示_データクラス In m利用者_全利用者List
                With 利用者
                    ' Only users in the base group who have both ADL values can be flagged; others
                    ' are passed over without being counted.
                    If .ADL一覧_5H以上が5H未満より多い AndAlso .ADL一覧_6月連続利用 AndAlso .ADL一覧_両月にADL値提出 Then
                        .ADL一覧_利得値降順上位 = True
                        m利得値降順上位利用者の区分計 += .ADL一覧_区分
                        m利得値降順上位利用者数 += 1
                        ' The walk stops once the flagged count reaches 上位人数, so among equal gains
                        ' at that point the name order decides who is included.
                        If 上位人数 <= m利得値降順上位利用者数 Then
                            Exit For
                        End If
                    End If
                End With
            Next
        End If

        ' Restores the saved sort order for display and stores the evaluation start month so the
        ' next opening can offer it.
        mSort表示順 = PropIni_.画面_ADL値一覧_表示順
        Array.Sort(m利用者_全利用者List, New cSort表示順)
        Call Make初期データリスト(m利用者_全利用者List)
        ' The ini value is written only when both combos still have a selection.
        If クライアントForm.cmb評価年.SelectedItem IsNot Nothing AndAlso クライアントForm.cmb評価月.SelectedItem IsNot Nothing Then
            m初期表示年月 = _p評価開始年月
            PropIni_.画面_ADL値一覧_初期表示年月 = _p評価開始年月
        End If
    End Sub

    ''' <summary>
    ''' Adds one grid row for each displayed entry that has user data, filling the value, colours
    ''' and tooltip by column name. The selection colours equal the normal ones, so selecting a row
    ''' does not recolour it.
    ''' </summary>
    Private Sub show表示行()
        Dim rowIndex As Integer
        Dim cellName As String
        With クライアントForm.dgvADL一覧
            For Each id As c一覧表示_データクラス In 表示データリスト
                If id.利用者キャッシュデータ IsNot Nothing Then
                    .Rows.Add()
                    rowIndex = .Rows.Count - 1
                    With .Rows(rowIndex)
                        For Each WK As Object In [Enum].GetValues(GetType(en列))
                            cellName = 出力セル名(CInt(WK))
                            .Cells(cellName).Value = 出力内容編集(id, CInt(WK))
                            .Cells(cellName).Style.ForeColor = 出力文字色(id, CInt(WK))
                            .Cells(cellName).Style.BackColor = 出力背景色(id, CInt(WK))
                            .Cells(cellName).ToolTipText = 出力ツールチップ内容(id, CInt(WK))
                            .Cells(cellName).Style.SelectionBackColor = .Cells(cellName).Style.BackColor
                            .Cells(cellName).Style.SelectionForeColor = .Cells(cellName).Style.ForeColor
                        Next
                    End With
                End If
            Next
        End With
    End Sub

    Public Overrides Sub Show表示件数()
        MyBase.Show表示件数()
    End Sub

    ''' <summary>
    ''' Writes the summary labels. Each text starts with one marker character, a circled number or a
    ''' full-width space, which the print footer splits off; counts are padded to three places, so 5
    ''' becomes "②   5人".
    ''' </summary>
    Private Sub set集計値()
        With クライアントForm
            .lbl条件1.Text = String.Format("① {0,3:0}人", m6月連続利用かつ5時間以上が多い利用者数)
            .lbl条件2.Text = String.Format("② {0,3:0}人", m利用開始月に要介護度３から５の利用者数)
            .lbl条件3.Text = String.Format("④ {0,3:0}人", m利用開始月に初回認定から１２月以内の利用者数)
            .lbl条件4.Text = String.Format("⑥ {0,3:0}人", m利用開始月と６月目にADL値を提出した利用者数)
            .lbl条件5.Text = String.Format("　  {0,3:0}人", m利得値降順上位利用者数)
            .lbl条件2割合.Text = String.Format("③ {0,4:0.#}％", m利用開始月に要介護度３から５の割合)
            .lbl条件3割合.Text = String.Format("⑤ {0,4:0.#}％", m利用開始月に初回認定から１２月以内の割合)
            .lbl条件4割合.Text = String.Format("⑦ {0,4:0.#}％", m利用開始月と６月目にADL値を提出した割合)
            ' ⑧ shows the sum of 区分 over the top-gain users, padded to six places.
            .lbl条件5割合.Text = String.Format("⑧ {0,6:0}", m利得値降順上位利用者の区分計)
        End With
    End Sub

    ''' <summary>
    ''' Clears the grid and returns when either evaluation combo has no selection. With isRenew True
    ''' the counters are reset, the query is rerun and the labels are refreshed; otherwise only the
    ''' existing list is refiltered and redrawn. The loading label is painted with Refresh before
    ''' the slow part starts.
    ''' </summary>
    Public Overrides Sub Reload画面上のリスト(Optional isRenew As Boolean = False)
        With クライアントForm
            .dgvADL一覧.Rows.Clear()
            If クライアントForm.cmb評価年.SelectedItem Is Nothing OrElse クライアントForm.cmb評価月.SelectedItem Is Nothing Then
                Exit Sub
            End If
            .lblMsgデータ取得中.BringToFront()
            .lblMsgデータ取得中.Visible = True
            .Refresh()
            .SuspendLayout()
            If isRenew Then
                Call Init集計値()
                Call Create利用者一覧()
                Call set集計値()
            End If
            Call Renew表示用リストBy条件一致()
            Call show表示行()
            .lblMsgデータ取得中.Visible = False
            .ResumeLayout()
        End With
        Call Show表示件数()
        If 表示データリスト.Count = 0 Then
            MsgBox("対象データはありません")
        End If
    End Sub

    Public Overrides Sub Renew表示用リストBy条件一致()
        MyBase.Renew表示用リストBy条件一致()
    End Sub

    ''' <summary>
    ''' Adds this screen's filters after the base class check. The six-month filter drops users
    ''' without a run or without the five-hour majority, then applies the one active sub-filter. The
    ''' inactive filter drops users whose IsYuko is False, and the pending filter keeps only entries
    ''' whose 申請区分 starts with "4" or "5".
    ''' </summary>
    Public Overrides Function Is条件_一致(id As c一覧表示_データクラス) As Boolean
        Dim result As Boolean = MyBase.Is条件_一致(id)
        If result Then
            If Option6月連続以外かつ提供時間条件外を非表示 <> "" Then
                If Not id.ADL一覧_6月連続利用 OrElse Not id.ADL一覧_5H以上が5H未満より多い Then
                    result = False
                Else
                    If Option開始月に要介護３から５ <> "" AndAlso Not id.ADL一覧_要介護3から5 Then result = False
                    If Option開始月に初回認定から１２月以内 <> "" AndAlso Not id.ADL一覧_初回認定から12月以内 Then result = False
                    If Option両月にADL値提出 <> "" AndAlso Not id.ADL一覧_両月にADL値提出 Then result = False
                    If Option利得値降順上位 <> "" AndAlso Not id.ADL一覧_利得値降順上位 Then result = False
                End If
            End If
            If Option無効利用者も表示 <> "" AndAlso Not id.利用者キャッシュデータ.IsYuko Then result = False
            If Option申請中も表示 <> "" AndAlso "4" <> Mid(id.ADL一覧_申請区分, 1, 1) AndAlso "5" <> Mid(id.ADL一覧_申請区分, 1, 1) Then result = False
        End If
        Return result
    End Function

    ''' <summary>
    ''' The start month as a year-month integer built from the two combos, or 0 when either combo
    ''' has no selection.
    ''' </summary>
    Public ReadOnly Property _p評価開始年月 As Integer
        Get
            Dim 年 As Integer
            Dim 月 As Integer
            With クライアントForm
                If .cmb評価年.SelectedItem IsNot Nothing AndAlso .cmb評価月.SelectedItem IsNot Nothing Then
                    年 = fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(クライアントForm.cmb評価年.SelectedItem, cComboData).内部キー))
                    月 = CInt(CType(クライアントForm.cmb評価月.SelectedItem, cComboData).内部キー)
                    Return fc.d日付関係.西暦YM_Int(DateSerial(年, 月, 1))
                Else
                    Return 0
                End If
            End With
        End Get
    End Property

    ''' <summary>
    ''' December of the selected year; the month combo must also have a selection, or the result is
    ''' 0.
    ''' </summary>
    Public ReadOnly Property _p評価終了年月 As Integer
        Get
            Dim 年 As Integer
            With クライアントForm
                If .cmb評価年.SelectedItem IsNot Nothing AndAlso .cmb評価月.SelectedItem IsNot Nothing Then
                    年 = fc.d日付関係.西暦Y_Int(DateJp.CDate(CType(クライアントForm.cmb評価年.SelectedItem, cComboData).内部キー))
                    Return fc.d日付関係.西暦YM_Int(DateSerial(年, 12, 31))
                Else
                    Return 0
                End If
            End With
        End Get
    End Property

    ''' <summary>
    ''' The summary values used for printing come straight from the form labels, so they show
    ''' whatever set集計値 last wrote.
    ''' </summary>
    Public ReadOnly Property _p条件1_人数 As String
        Get
            Return クライアントForm.lbl条件1.Text
        End Get
    End Property
    Public ReadOnly Property _p条件2_人数 As String
        Get
            Return クライアントForm.lbl条件2.Text
        End Get
    End Property
    Public ReadOnly Property _p条件2_割合 As String
        Get
            Return クライアントForm.lbl条件2割合.Text
        End Get
    End Property
    Public ReadOnly Property _p条件3_人数 As String
        Get
            Return クライアントForm.lbl条件3.Text
        End Get
    End Property
    Public ReadOnly Property _p条件3_割合 As String
        Get
            Return クライアントForm.lbl条件3割合.Text
        End Get
    End Property
    Public ReadOnly Property _p条件4_人数 As String
        Get
            Return クライアントForm.lbl条件4.Text
        End Get
    End Property
    Public ReadOnly Property _p条件4_割合 As String
        Get
            Return クライアントForm.lbl条件4割合.Text
        End Get
    End Property
    Public ReadOnly Property _p条件5_人数 As String
        Get
            Return クライアントForm.lbl条件5.Text
        End Get
    End Property
    Public ReadOnly Property _p条件5_割合 As String
        Get
            Return クライアントForm.lbl条件5割合.Text
        End Get
    End Property
    Public ReadOnly Property _p要件1内容 As String
        Get
            Return クライアントForm.lbl要件1.Text
        End Get
    End Property
    Public ReadOnly Property _p要件2内容 As String
        Get
            Return クライアントForm.lbl要件2.Text
        End Get
    End Property
    Public ReadOnly Property _p要件3内容 As String
        Get
            Return クライアントForm.lbl要件3.Text
        End Get
    End Property
    Public ReadOnly Property _p要件4内容 As String
        Get
            Return クライアントForm.lbl要件4.Text
        End Get
    End Property
    Public ReadOnly Property _p要件5内容 As String
        Get
            Return クライアントForm.lbl要件5.Text
        End Get
    End Property
    Public ReadOnly Property _p条件1内容 As String
        Get
            Return クライアントForm.rdo6月連続かつ提供時間条件.Text
        End Get
    End Property
    Public ReadOnly Property _p条件2内容 As String
        Get
            Return クライアントForm.rdo開始月に要介護３から５.Text
        End Get
    End Property
    Public ReadOnly Property _p条件3内容 As String
        Get
            Return クライアントForm.rdo初回認定から12月以内.Text
        End Get
    End Property
    Public ReadOnly Property _p条件4内容 As String
        Get
            Return クライアントForm.rdo両月にADL値提出.Text
        End Get
    End Property
    Public ReadOnly Property _p条件5内容 As String
        Get
            Return クライアントForm.rdo利得値降順上位.Text
        End Get
    End Property
    Public ReadOnly Property _p集計タイトル As String
        Get
            Return クライアントForm.lbl集計欄タイトル.Text
        End Get
    End Property

    ''' <summary>
    ''' Maps 月情報_n to n by stripping the prefix from the member name, so 月情報_7 gives 7; every other
    ''' column gives 0.
    ''' </summary>
    Private Function 列名To月Index(column As Integer) As Integer
        Dim 列名 As String
        Dim 月 As String
        Select Case column
            Case en列.月情報_1 To en列.月情報_12
                列名 = [Enum].Parse(GetType(en列), column.ToString).ToString
                月 = Replace(列名, "月情報_", String.Empty)
                Return fc.ToInt(月, False)
            Case Else
                Return 0
        End Select
    End Function

    Public Function 出力セル名(column As Integer) As String
        Return [Enum].Parse(GetType(en列), column.ToString).ToString
    End Function

    ''' <summary>
    ''' Heading text. Month columns become "n月", the five-hour column gets a fixed two-line caption,
    ''' the 提供 prefix is dropped, and otherwise underscores become line breaks, so 初回認定_12月以内 shows
    ''' on two lines. In print, PK_利用者 is blank and 利得値_判定区分 reads 判定/区分.
    ''' </summary>
    Public Function 表示用名称(column As Integer, Optional is帳票 As Boolean = False) As String
        Dim 名称 As String = [Enum].Parse(GetType(en列), column.ToString).ToString
        Select Case column
            Case en列.PK_利用者
                If is帳票 Then Return ""
            Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6 _
                    , en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12
                Return String.Format("{0}月", 列名To月Index(column))
            Case en列.提供5H以上5H未満
                Return "5H以上>" & vbCrLf & "5H未満"
            Case en列.提供6月連続, en列.提供5H以上, en列.提供5H未満
                Return Replace(名称, "提供", String.Empty)
            Case en列.利得値_判定区分
                If is帳票 Then Return "判定" & vbCrLf & "区分"
        End Select
        Return Replace(名称, "_", vbCrLf)
    End Function

    ''' <summary>
    ''' CSV names follow the same rules as the headings but drop underscores instead of breaking
    ''' lines.
    ''' </summary>
    Public Function CSVフィールド名(column As Integer) As String
        Dim 名称 As String = [Enum].Parse(GetType(en列), column.ToString).ToString
        Select Case column
            Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6 _
                    , en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12
                Return String.Format("{0}月", 列名To月Index(column))
            Case en列.提供5H以上5H未満
                Return "5H以上が5H未満より多い"
            Case en列.提供6月連続, en列.提供5H以上, en列.提供5H未満
                Return Replace(名称, "提供", String.Empty)
            Case Else
                Return Replace(名称, "_", "")
        End Select
    End Function

    ''' <summary>
    ''' Formats one cell for the grid, for print (is帳票) or for the CSV (isCSV). Month cells are
    ''' empty for unused months and show "---" for a used month without a value; in print, months
    ''' outside the run are bracketed, matching the footer note.
    ''' </summary>
    Public Function 出力内容編集(id As c一覧表示_データクラス, column As Integer, Optional is帳票 As Boolean = False, Optional isCSV As Boolean = False) As String
        Dim result As String = String.Empty
        Dim 文字色 As Color
        Dim 月 As Integer
        Dim ADL値 As String
        Dim 回数 As Integer
        With id
            Select Case column
                Case en列.PK_利用者
                    result = .利用者キャッシュデータ.PK_Key
                Case en列.利用者名
                    If is帳票 Then
                        ' Print cuts the name to 20 half-width characters so it fits the cell.
                        result = fc.s文字関係.Mid_半角文字数指定(.利用者キャッシュデータ.simei, 20, True)
                    Else
                        result = .利用者キャッシュデータ.simei
                    End If
                Case en列.要介護度
                    result = Mid(.ADL一覧_要介護度, 1, 4)
                Case en列.申請区分
                    文字色 = Color.Black
                    ' Edit申請区分 fills both result and a colour through its parameters; only the
                    ' text is used here.
                    c一覧表示_基本クラス.Edit申請区分(id.ADL一覧_申請区分, result, 文字色)
                Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6 _
                        , en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12
                    月 = 列名To月Index(column)
                    If .ADL一覧_月別利用有無(月) Then
                        ADL値 = IIf(mAdo.isNullInt(.ADL一覧_ADL値(月)), "---", .ADL一覧_ADL値(月)).ToString
                        If is帳票 Then
                            If 月 < .ADL一覧_開始月 OrElse 月 > .ADL一覧_終了月 Then
                                result = String.Format("({0})", ADL値)
                            Else
                                result = String.Format(" {0} ", ADL値)
                            End If
                        Else
                            result = ADL値
                        End If
                    End If
                Case en列.提供5H以上5H未満
                    result = IIf(.ADL一覧_5H以上が5H未満より多い, "該当", "").ToString
                Case en列.利得値
                    result = IIf(String.IsNullOrEmpty(.ADL一覧_利得値), "", .ADL一覧_利得値).ToString
                Case en列.利得値_判定区分
                    ' 区分 is shown only when a gain exists.
                    result = IIf(mAdo.isNullInt(.ADL一覧_区分) OrElse String.IsNullOrEmpty(.ADL一覧_利得値), "", .ADL一覧_区分).ToString
                Case en列.開始月
                    result = IIf(.ADL一覧_6月連続利用, String.Format("{0}月", .ADL一覧_開始月), "").ToString
                Case en列.提供6月連続
                    result = IIf(.ADL一覧_6月連続利用, "該当", "").ToString
                Case en列.提供5H以上, en列.提供5H未満
                    回数 = CInt(IIf(column = en列.提供5H以上, .ADL一覧_5H以上_回数, .ADL一覧_5H未満_回数))
                    result = IIf(mAdo.isNullInt(回数), "", String.Format("{0}回", 回数)).ToString
                Case en列.初回認定日
                    ' The CSV writes the first certification date in Western form; the screen and
                    ' print use the Japanese era dot form.
                    If Not isCSV Then
                        result = IIf(mAdo.isNullDate(.ADL一覧_初回認定日), "", fc.d日付関係.和暦簡略Dot表示YMD(.ADL一覧_初回認定日)).ToString
                    Else
                        result = IIf(mAdo.isNullDate(.ADL一覧_初回認定日), "", fc.d日付関係.西暦YMD(.ADL一覧_初回認定日)).ToString
                    End If
                Case en列.初回認定_12月以内
                    result = IIf(.ADL一覧_初回認定から12月以内, "該当", "").ToString
                Case en列.サービス種類
                    result = c請求_基本.Getサービス種類名称(.ADL一覧_サービス種類, en.Getサービス種類名称_オプション.番号つき, False)
                Case en列.事業所番号
                    result = .ADL一覧_事業所番号
                Case en列.有効フラグ
                    result = IIf(id.利用者キャッシュデータ.IsYuko, "1", "").ToString
            End Select
        End With
        Return result
    End Function

    ''' <summary>
    ''' In print, every column of an inactive user is red. Otherwise 利用者名 is red for inactive users,
    ''' the run's start month is red and its end month blue, and 申請区分 takes the colour Edit申請区分
    ''' returns.
    ''' </summary>
    Public Function 出力文字色(id As c一覧表示_データクラス, column As Integer, Optional is帳票 As Boolean = False) As Color
        Dim 文字色 As Color
        Dim 月 As Integer
        Dim 申請区分 As String
        If is帳票 AndAlso Not id.利用者キャッシュデータ.IsYuko Then
            Return Color.Red
        Else
            文字色 = Color.Black
            Select Case column
                Case en列.利用者名
                    If Not id.利用者キャッシュデータ.IsYuko Then 文字色 = Color.Red
                Case en列.月情報_1, en列.月情報_2, en列.月情報_3, en列.月情報_4, en列.月情報_5, en列.月情報_6 _
                        , en列.月情報_7, en列.月情報_8, en列.月情報_9, en列.月情報_10, en列.月情報_11, en列.月情報_12
                    月 = 列名To月Index(column)
                    If id.ADL一覧_月別利用有無(月) AndAlso id.ADL一覧_6月連続利用 Then
                        If 月 = id.ADL一覧_開始月 Then 文字色 = Color.Red
                        If 月 = id.ADL一覧_終了月 Then 文字色 = Color.Blue
                    End If
                Case en列.申請区分
                    申請区分 = ""
                    c一覧表示_基本クラス.Edit申請区分(id.ADL一覧_申請区分, 申請区分, 文字色)
            End Select
            Return 文字色
        End If
    End Function

    ''' <summary>
    ''' Month cells get the run colour for used months inside the six-month run, white for other
    ''' used months and grey for unused months; all other columns are white.
    ''' </summary>
    Public Function 出力背景色(id As c一覧表示_データクラス, column As Integer) As Color
        Dim 背景色 As Color = Color.White
        Select Case column
            Case en列.月情報_1 To en列.月情報_12
                Dim 月 As Integer = 列名To月Index(column)
                If id.ADL一覧_月別利用有無(月) Then
                    If id.ADL一覧_6月連続利用 AndAlso 月 >= id.ADL一覧_開始月 AndAlso 月 <= id.ADL一覧_終了月 Then
                        背景色 = m6月連続利用月_セル背景色
                    Else
                        背景色 = m利用あり_セル背景色
                    End If
                Else
                    背景色 = m利用なし_セル背景色
                End If
        End Select
        Return 背景色
    End Function

    ''' <summary>
    ''' For a month with an ADL value, the tooltip shows its measurement date, or 未入力 when the date
    ''' is DateTime.MinValue.
    ''' </summary>
    Public Function 出力ツールチップ内容(id As c一覧表示_データクラス, column As Integer) As String
        Dim tip As String = ""
        Select Case column
            Case en列.月情報_1 To en列.月情報_12
                Dim 月 As Integer = 列名To月Index(column)
                If Not mAdo.isNullInt(id.ADL一覧_ADL値(月)) Then
                    tip = String.Format("測定日：{0}", IIf(id.ADL一覧_ADL値測定日(月) = DateTime.MinValue, "未入力", fc.d日付関係.和暦YMD(id.ADL一覧_ADL値測定日(月), False)))
                End If
        End Select
        Return tip
    End Function

    ''' <summary>
    ''' Writes 表示データリスト, in display order, to a CSV file the user chooses, with an optional header
    ''' row. 利用者名 is replaced by four quoted name columns (surname, given name and their kana), and
    ''' every other en列 column follows, formatted by 出力内容編集 in CSV mode and wrapped in double
    ''' quotes.
    ''' </summary>
    Private Sub クライアントForm_ADL一覧CSV出力(sender As Object, e As EventArgs)
        Dim fileName As String
        Dim isFieldName As Boolean
        Dim lineIndex As Integer
        Dim lines As List(Of String)
        Dim csv() As String
        Dim header As cSqlString
        Try
            ' With nothing to export, message 1003 is shown and the method stops before the dialog
            ' opens.
            If 表示データリスト.Count = 0 Then
                PropMsg.Show("1003", MsgBoxStyle.OkOnly, "")
                Exit Sub
            End If
            With クライアントForm.SaveFileDialog1
                .Title = String.Format("{0}のCSVデータを保存するフォルダとファイル名を指定してください", mタイトル)
                .CheckPathExists = True
                .FileName = String.Format("{0}_{1}", mタイトル, fc.d日付関係.和暦YMD(fc.d日付関係.当日(False), False))
                .InitialDirectory = ""
                .Filter = "CSVファイル(*.CSV)|*.CSV|全てのファイル(*.*)|*.*"
                fileName = ""
                If .ShowDialog() = DialogResult.Cancel Then
                    Exit Sub
                End If
                fileName = .FileName
                isFieldName = False
                If MsgBox("先頭行に、フィールド名を出力しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then isFieldName = True
                ' The header goes into slot 0 first; data lines are gathered in lines and copied
                ' in after the array is resized.
                ReDim csv(2000)
                lineIndex = -1
                If isFieldName Then
                    header = New cSqlString
                    header.Add("姓", "", ",", "")
                    header.Add("名", "", ",", "")
                    header.Add("姓_ﾌﾘｶﾞﾅ", "", ",", "")
                    header.Add("名_ﾌﾘｶﾞﾅ", "", ",", "")
                    For Each WK As Object In [Enum].GetValues(GetType(en列))
                        Dim column As Integer = CInt(WK)
                        If column <> en列.利用者名 Then
                            Dim フィールド名 As String = CSVフィールド名(column)
                            header.Add(Replace(フィールド名, vbCrLf, ""), "", ",", "")
                        End If
                    Next
                    lineIndex += 1
                    csv(lineIndex) = header.TextExceptSQL()
                End If
                lines = New List(Of String)
                For Each id As c一覧表示_データクラス In 表示データリスト
                    With id
                        Dim cr As cCashRiyosya = .利用者キャッシュデータ
                        Dim line As New cSqlString
                        line.Add("""" & cr.Sei & """", "", ",", "")
                        line.Add("""" & cr.Mei & """", "", ",", "")
                        line.Add("""" & cr.KanaSei & """", "", ",", "")
                        line.Add("""" & cr.KanaMei & """", "", ",", "")
                        For Each WK As Object In [Enum].GetValues(GetType(en列))
                            Dim column As Integer = CInt(WK)
                            If column <> en列.利用者名 Then
                                Dim value As String = 出力内容編集(id, column, False, True)
                                line.Add("""" & value & """", "", ",", "")
                            End If
                        Next
                        lineIndex += 1
                        lines.Add(line.TextExceptSQL())
                    End With
                Next
                ' lineIndex counts the header and data lines, so the array is cut to lineIndex + 1
                ' slots. Data lines start at slot 1 when a header was written, otherwise at slot
                ' 0.
                ReDim Preserve csv(lineIndex)
                For i As Integer = 0 To lines.Count - 1
                    csv(i + CInt(IIf(isFieldName, 1, 0))) = lines(i)
                Next
                ' Stops without the completion message when WriteAll returns False.
                If Not cCsvFile.WriteAll(csv, fileName, Nothing) Then Exit Sub
            End With
            MsgBox(String.Format("{0}のCSV出力が完了しました。", mタイトル))
        Catch ex As Exception
            MsgBox("CSVファイルの書き出しに失敗しました。" & ex.Message)
        End Try
    End Sub
End Class
