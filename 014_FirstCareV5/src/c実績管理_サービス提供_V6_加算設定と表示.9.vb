' Builds the printed cell layout for monthly summaries of add-on and subtraction items, either one
' row per day or one row per user, and connects the base list class to its settings form. The
' count functions read each schedule record's value for every item by reflection, using the
' property name the item holds, and return counts per item. The body printers put those counts
' into a row of cells and add them to the per-item and overall totals held in fields. The footer
' printers then turn those totals into sums and averages. The per-user printer zeroes the overall
' totals, splits rows into pages of 30 and hands each page's cell list to m印刷処理.
Option Explicit On

Imports FCLib
Imports FirstCareV5.c実績管理_V6_サービス提供_基本OBJ集
Imports FirstCareV5.Run

Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス

#Region "月別表示_統括"

    ''' <summary>
    ''' Page count for the per-user layout, worked out as rows divided by 30, rounded up.
    ''' </summary>
    Private m全体ページ数 As Int32
    ''' <summary>
    ''' Widths of the user-name and date columns; each footer reuses one of them so its label cell
    ''' lines up with that column.
    ''' </summary>
    Private m印刷Cell幅_利用者名 As Int32
    Private m印刷Cell幅_月日 As Int32


#Region "月別表示_日付毎"
    ''' <summary>
    ''' Settings form whose controls the overriding members at the end of the class hand to the base
    ''' class.
    ''' </summary>
    Private クライアントForm As f実績管理_サービス提供_V6_加減算設定

    ''' <summary>加減算の件数_項目毎</summary>
    Private a加算毎件数() As Int32

    ''' <summary>
    ''' Running totals shared by both layouts: body printers add to them and footer printers read
    ''' them, so they must be zeroed before the first row of a print run.
    ''' </summary>
    Private m月別表示日付毎_合計利用者数 As Int32
    Private m月別表示日付毎_合計利用回数 As Int32
    Private m月別表示日付毎_合計件数 As Int32
    Private m月別表示日付毎_合計金額 As Int32

    ''' <summary>日付単位の合計_月別表示日付毎</summary>
    Private Function f_count日付単位の合計_月別表示日付毎(ByVal iDic一日のスケジュール As Dictionary(Of String, c月間DB_データ),
            ByVal i加減算_項目List() As c加減算_項目, ByRef o加減算別_件数List() As Int32) As Int32

        ' RC counts every applied occurrence over all records and items, so it always equals the
        ' sum of the output array.
        Dim RC As Integer = 0
        ' A fresh, zeroed array each call, with one slot per item in the same order as the item
        ' list.
        o加減算別_件数List = New Integer(i加減算_項目List.Length - 1) {}

        For Each ity As KeyValuePair(Of String, c月間DB_データ) In iDic一日のスケジュール

            Dim c月間DB_データ As c月間DB_データ = ity.Value
            Dim 項目For As New cFor(Of c加減算_項目)(i加減算_項目List, cFor(Of c加減算_項目).en処理順.先頭から)
            For Each c加減算_項目 As c加減算_項目 In 項目For

                ' Each item's schedule property name must exist on c月間DB_データ; the value is read as
                ' a string and compared after ToInt.
                Dim Pi As System.Reflection.PropertyInfo = c月間DB_データ.GetType.GetProperty(c加減算_項目.スケジュール_プロパティ名)
                Dim pvalue As String = CType(Pi.GetValue(c月間DB_データ, Nothing), String)
                ' ADL値 items are never counted. Other ADL items count only at a matching level:
                ' a heading with Ⅰ needs the value 2, and a heading with Ⅱ needs the value 3.
                If 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "ADL値") Then
                    Continue For
                ElseIf 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "ADL") Then
                    If 0 < InStr(c加減算_項目.見出し名, "Ⅰ") AndAlso 2 = ToInt(pvalue) Then
                    ElseIf 0 < InStr(c加減算_項目.見出し名, "Ⅱ") AndAlso 3 = ToInt(pvalue) Then
                    Else
                        Continue For
                    End If
                End If
                ' Otherwise a value of 2 or more marks the item as applied. In this layout every
                ' such record counts, with no per-month cap.
                If 2 <= ToInt(pvalue) Then
                    ' The index 項目For reports for the current item places the count in that item's
                    ' slot.
                    o加減算別_件数List(項目For._pInt処理中Index) += 1
                    RC += 1
                End If
            Next
        Next

        Return RC

    End Function

    ''' <summary>日付単位の合計_月別表示利用者毎</summary>
    Private Function f_count日付単位の合計_月別表示利用者毎(ByVal iDic一日のスケジュール As Dictionary(Of String, c月間DB_データ),
            ByVal i加減算_項目List() As c加減算_項目, ByRef o加減算別_件数List() As Int32,
            ByRef o加減算別_表示List() As String) As Int32


        ' Both outputs are rebuilt for each row: counts per item, plus display text that only ADL値
        ' items fill in.
        o加減算別_件数List = New Integer(i加減算_項目List.Length - 1) {}
        o加減算別_表示List = New String(i加減算_項目List.Length - 1) {}

        For Each ity As KeyValuePair(Of String, c月間DB_データ) In iDic一日のスケジュール
            Dim c月間DB_データ As c月間DB_データ = ity.Value

            Dim 項目For As New cFor(Of c加減算_項目)(i加減算_項目List, cFor(Of c加減算_項目).en処理順.先頭から)
            For Each c加減算_項目 As c加減算_項目 In 項目For

                Dim Pi As System.Reflection.PropertyInfo = c月間DB_データ.GetType.GetProperty(c加減算_項目.スケジュール_プロパティ名)
                Dim pvalue As String = ""


                pvalue = CType(Pi.GetValue(c月間DB_データ, Nothing), String)

                If 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "ADL") Then 'ADLが含まれるための特殊処理
                    If 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "ADL値") Then

                        Dim str As String = pvalue
                        If Not String.IsNullOrEmpty(str) Then
                            ' Pads the value with two spaces on each side, so "12" becomes "  12
                            ' ". A later record with a non-empty value overwrites an earlier one.
                            o加減算別_表示List(項目For._pInt処理中Index) = $"{" ", 2}{str}{" ", 2}"
                        End If

                    Else
                        If 0 < InStr(c加減算_項目.見出し名, "Ⅰ") AndAlso 2 = ToInt(pvalue) Then
                        ElseIf 0 < InStr(c加減算_項目.見出し名, "Ⅱ") AndAlso 3 = ToInt(pvalue) Then
                        Else
                            Continue For
                        End If

                        ' Set to 1 rather than incremented, so a matching ADL level counts once
                        ' per user however many records match.
                        o加減算別_件数List(項目For._pInt処理中Index) = 1
                    End If
                Else
                    If 2 <= ToInt(pvalue) Then
                        ' A monthly-type item is capped at 1 per user. Other items count every
                        ' record, so four records holding 2 give 4.
                        If c加減算_項目.項目タイプ = en加減算_項目タイプ.一月 Then
                            o加減算別_件数List(項目For._pInt処理中Index) = 1
                        Else
                            o加減算別_件数List(項目For._pInt処理中Index) += 1
                        End If
                    End If
                End If

            Next


        Next

        ' ADL値 slots stay 0, so they add nothing to the returned total.
        Return o加減算別_件数List.Sum

    End Function

    ''' <summary>明細１件を印刷する</summary>
    Private Sub s_printBody月別表示日付毎(ByVal 通しNo As Int32, ByRef RefTop As Int32, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Int32, ByVal i日付毎データ As c一覧表示_データクラス)

        Dim Dic一行分の月間スケジュール As Dictionary(Of String, c月間DB_データ) = i日付毎データ.Dic一行分の月間スケジュール
        Dim 利用者ID文字列 As cSqlString

        Dim c月間スケジュール As c月間DB_データ = Nothing
        Dim d開始時間 As Date = Nothing

        利用者ID文字列 = New cSqlString

        Dim 利用者数 = 0
        ' A single pass collects the row's start date, the user IDs and the number of users.
        For Each ity As KeyValuePair(Of String, c月間DB_データ) In Dic一行分の月間スケジュール
            c月間スケジュール = ity.Value
            ' d開始時間 is taken from a record only while mAdo.isNullDate reports it empty, so the
            ' first record sets the date label.
            If mAdo.isNullDate(d開始時間) Then
                d開始時間 = c月間スケジュール.サービス開始日時
            End If
            利用者ID文字列.Add(c月間スケジュール.FK_利用者, True, "'", ",")
            利用者数 += 1
        Next

        Dim Base印刷Cell As c印刷_Cell
        Base印刷Cell = New c印刷_Cell
        PrintDataList.Add(Base印刷Cell)

        '通しNo
        With Base印刷Cell
            .NoFrame = False
            .top = RefTop
            .Text1 = 通しNo
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_中央
            .height = 45
            .width = 80
            ' Even serial numbers get a light grey background, so the printed rows alternate in
            ' shade.
            If 通しNo Mod 2 = 0 Then
                .BackColor = Color.FromArgb(244, 244, 244) ' &HF4F4F4
            Else
                .BackColor = Color.White
            End If
        End With

        '年月日
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .width = m印刷Cell幅_月日
            .left = 80
            .Text1 = fc.d日付関係.日付D(d開始時間) & "日" & fc.d日付関係.曜日_カッコつき1文字(d開始時間)


        End With

        ' The next row starts 45 units lower; the cells that follow are copied to the right and
        ' keep this row's top.
        RefTop = Base印刷Cell.top + Base印刷Cell.height

        '利用者数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            ' The dictionary count is the same as 利用者数, which is what gets added to the footer
            ' total.
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(Dic一行分の月間スケジュール.Count, 2) & " 名"
            .width = 200
        End With
        m月別表示日付毎_合計利用者数 = m月別表示日付毎_合計利用者数 + 利用者数


        Dim o加減算別_件数List() As Int32 = Nothing
        ' The same item list sets the loop bounds below, so the output array indices match the
        ' item columns.
        Dim 集計件数 As Int32 = f_count日付単位の合計_月別表示日付毎(Dic一行分の月間スケジュール, f_get加減算_項目List(f_get選択中_サービス種類), o加減算別_件数List)

        '集計件数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(集計件数, 2) & " 件"
            .width = 200
        End With
        m月別表示日付毎_合計件数 = m月別表示日付毎_合計件数 + 集計件数

        '項目数
        For ii As Int32 = 0 To f_get加減算_項目List(f_get選択中_サービス種類).Length - 1
            Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With Base印刷Cell
                ' Adds to the per-item totals for the footer; a加算毎件数 needs at least as many slots
                ' as there are items.
                a加算毎件数(ii) += o加減算別_件数List(ii) ' 加算[i] + cnt加算

                If 0 < o加減算別_件数List(ii) Then
                    .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(o加減算別_件数List(ii), 3) & " 件"
                End If
                If ii = 0 Then
                    ' Only the first item cell's width is set; the rest are copied from it.
                    ' Example: printable width 2000 and left 680 with 6 items gives CInt(1320 / 6)
                    ' = 220.
                    .width = CInt((m印刷処理.PrintableSize.Width - .left) / f_get加減算_項目List(f_get選択中_サービス種類).Length)
                End If
            End With
        Next

    End Sub

    ''' <summary>締め行の印刷</summary>
    Private Sub s_printFooter月別表示日付毎(ByRef RefTop As Int32, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Int32, ByVal サービス件数 As Integer)

        Dim Base印刷Cell As c印刷_Cell
        Base印刷Cell = New c印刷_Cell
        PrintDataList.Add(Base印刷Cell)

        Dim c印刷Cell下段 As c印刷_Cell

        ' A zero-height line cell spanning the full width draws a rule under the last row.
        With Base印刷Cell
            .AttrLine = True
            .top = RefTop
            .width = PrintWidth
            .height = 0
        End With

        ' A second rule copied from the first and moved down 4 units gives a double line above the
        ' totals.
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.上, 1)
        With Base印刷Cell
            .top += 4
        End With

        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With Base印刷Cell
            .AttrLine = False
            .NoFrame = True
            .left = 80
            .height = 45
            .width = m印刷Cell幅_月日

            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_中央

            .Text1 = "上段：延べ"

        End With
        ' The lower row of each column holds the averages and the upper row holds the sums.
        c印刷Cell下段 = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With c印刷Cell下段
            .Text1 = "下段：平均"
        End With

        '利用者数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .width = 200
            .Text1 = Format(m月別表示日付毎_合計利用者数, "##,##0") & " 名"
        End With
        c印刷Cell下段 = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With c印刷Cell下段
            ' CInt rounds halves to even: 75 users over 30 services is 2.5, which prints as 2.
            .Text1 = CInt(m月別表示日付毎_合計利用者数 / サービス件数) & " 名"
        End With

        '件数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .Text1 = Format(m月別表示日付毎_合計件数, "##,##0") & " 件"
        End With
        c印刷Cell下段 = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With c印刷Cell下段
            .Text1 = CInt(m月別表示日付毎_合計件数 / サービス件数) & " 件"
        End With

        '項目数
        For ii As Int32 = 0 To UBound(a加算毎件数)
            Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With Base印刷Cell
                If a加算毎件数(ii) <> 0 Then
                    .Text1 = "計 " & a加算毎件数(ii) & " 件"
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_中央
                If ii = 0 Then
                    .width = CInt((m印刷処理.PrintableSize.Width - .left) / f_get加減算_項目List(f_get選択中_サービス種類).Length)
                End If
            End With
        Next

        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With Base印刷Cell
            ' A one-unit cell at the right edge, aligned right, prints the note so that it ends at
            ' the print width.
            .left = PrintWidth
            .width = 1
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_右
            .Text1 = "※加減算オプション合計件数"

        End With

    End Sub

#End Region

#Region "月別表示_利用者毎"

    ''' <summary>月別の表示　「行単位」で印刷データ作成</summary>
    ''' <remarks>以下の条件の時、明細毎に改行する</remarks>
    Private Sub s_print月別表示利用者毎(ByVal PrintWidth As Int32, ByVal d基準年月 As String,
        selected利用者 As String, i一覧データ_リスト As List(Of c一覧表示_データクラス))
        ' Rows per page are fixed at 30 through EndPoint.
        Dim RowsCount As Int32 = 0
        Dim EndPoint As Int32 = 0
        Dim TopPos As Int32
        Dim PrintDataList As List(Of c印刷_Cell)
        EndPoint = 30

        ' Rounds up: 61 rows give Fix((61 + 29) / 30) = 3 pages.
        Me.m全体ページ数 = CType(Fix((i一覧データ_リスト.Count + EndPoint - 1) / EndPoint), Integer)

        PrintDataList = New List(Of c印刷_Cell)
        '合計の計算初期化
        Me.m月別表示日付毎_合計利用者数 = 0
        Me.m月別表示日付毎_合計利用回数 = 0
        Me.m月別表示日付毎_合計件数 = 0
        Me.m月別表示日付毎_合計金額 = 0

        Dim i行数 As Integer = 1
        For i行ループ As Int32 = 0 To i一覧データ_リスト.Count - 1

            ' i行数 counts rows within the page. Row 1 starts a new cell list with a header, and row
            ' 30 closes the page.
            If i行数 = 1 Then
                RowsCount += 1
                TopPos = 0
                PrintDataList = New List(Of c印刷_Cell)

                Call s_printHeader(TopPos, PrintDataList, PrintWidth, Date.MinValue, selected利用者, d基準年月, Date.MinValue, RowsCount)
                s_printBody月別表示利用者毎(i行ループ + 1, TopPos, PrintDataList, PrintWidth, i一覧データ_リスト(i行ループ))
            ElseIf i行数 = EndPoint Then
                s_printBody月別表示利用者毎(i行ループ + 1, TopPos, PrintDataList, PrintWidth, i一覧データ_リスト(i行ループ))
                ' The last page is not added here; it is added after the footer below, so a list
                ' of exactly 30 rows gives one page that includes the footer.
                If i行ループ < i一覧データ_リスト.Count - 1 Then
                    m印刷処理.PrintDataListOfList.Add(PrintDataList)
                End If
                ' Set to 0 because the increment below makes it 1, so the next row opens a new
                ' page.
                i行数 = 0
            Else
                s_printBody月別表示利用者毎(i行ループ + 1, TopPos, PrintDataList, PrintWidth, i一覧データ_リスト(i行ループ))
            End If
            i行数 += 1

        Next
        ' An empty list adds no page at all.
        If RowsCount > 0 Then
            Me.PrintFooter月別表示利用者毎(TopPos, PrintDataList, PrintWidth, i一覧データ_リスト.Count)

            m印刷処理.PrintDataListOfList.Add(PrintDataList)
        End If
    End Sub

    ''' <summary>明細１件を印刷する</summary>
    Private Sub s_printBody月別表示利用者毎(ByVal 通しNo As Int32, ByRef RefTop As Int32, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Int32, ByVal i利用者毎_一覧データ As c一覧表示_データクラス)


        Dim Base印刷Cell As c印刷_Cell
        Base印刷Cell = New c印刷_Cell
        PrintDataList.Add(Base印刷Cell)

        '通しNo
        With Base印刷Cell
            .NoFrame = False
            .top = RefTop
            .AttrLine = False
            .height = 45
            .width = 80
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_中央
            .Text1 = 通しNo

            If 通しNo Mod 2 = 0 Then
                .BackColor = Color.FromArgb(244, 244, 244) ' &HF4F4F4
            Else
                .BackColor = Color.White
            End If
        End With

        '利用者名
        RefTop = Base印刷Cell.top + Base印刷Cell.height
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_左
            ' The name is cut to 15 half-width characters so it fits the fixed column.
            .Text1 = fc.s文字関係.Mid_半角文字数指定(i利用者毎_一覧データ.利用者キャッシュデータ.simei, 15)
            .width = m印刷Cell幅_利用者名
        End With
        '利用回数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_中央
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(i利用者毎_一覧データ.Dic一行分の月間スケジュール.Count, 2) & " 件"
            .width = 200
        End With

        ' The count of schedule records in the row is this user's usage count.
        m月別表示日付毎_合計利用回数 += i利用者毎_一覧データ.Dic一行分の月間スケジュール.Count


        Dim o加減算別_件数List() As Int32 = Nothing
        Dim o加減算別_表示List() As String = Nothing
        Dim count As Integer
        count = f_count日付単位の合計_月別表示利用者毎(i利用者毎_一覧データ.Dic一行分の月間スケジュール,
            f_get加減算_項目List(f_get選択中_サービス種類), o加減算別_件数List, o加減算別_表示List)
        '集計件数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(count, 2) & " 件"
            .width = 200
        End With
        m月別表示日付毎_合計件数 += count

        '項目数
        Dim selected_a加算項目() As c加減算_項目 = Me.f_get加減算_項目List(f_get選択中_サービス種類)
        Dim firstwidth As Integer = 0
        For ii As Int32 = 0 To selected_a加算項目.Length - 1
            Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With Base印刷Cell
                a加算毎件数(ii) += o加減算別_件数List(ii)
                ' ADL値 columns print the value text, and other columns print counts with " 件".
                If 0 < InStr(selected_a加算項目(ii).スケジュール_プロパティ名, "ADL値") Then
                    If Not String.IsNullOrEmpty(o加減算別_表示List(ii)) Then
                        .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(o加減算別_表示List(ii), 3)
                    End If
                Else
                    If 0 < o加減算別_件数List(ii) Then
                        .Text1 = fc.s文字関係.To文字列_半角文字数桁固定(o加減算別_件数List(ii), 3) & " 件"
                    End If
                End If
                If ii = 0 Then
                    ' Keeps the left edge of the first item column for the width correction below.
                    firstwidth = .left
                    .width = CInt((m印刷処理.PrintableSize.Width - .left) / selected_a加算項目.Length)
                End If
            End With
        Next
        ' Only on page 3 with service type 78, the last item cell takes the width that rounding
        ' leaves over. Example: 1310 over 6 items gives 218 each, so dif = 2 and the last cell
        ' becomes 220.
        If 3 = PageNo AndAlso 78 = f_get選択中_サービス種類() Then
            Dim dif As Integer = m印刷処理.PrintableSize.Width - firstwidth - selected_a加算項目.Length * Base印刷Cell.width
            If 0 < dif Then
                Base印刷Cell.width += dif
            End If
        End If
        ' A zero-height full-width line from x = 0 underlines each user row.
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With Base印刷Cell

            .left = 0
            .AttrLine = True
            .width = PrintWidth
            .height = 0
        End With

    End Sub

    ''' <summary>締め行の印刷</summary>
    Private Sub PrintFooter月別表示利用者毎(ByRef RefTop As Int32, ByVal PrintDataList As List(Of c印刷_Cell), ByVal PrintWidth As Int32, ByVal サービス件数 As Integer)

        Dim Base印刷Cell As c印刷_Cell
        Base印刷Cell = New c印刷_Cell
        PrintDataList.Add(Base印刷Cell)

        Dim c印刷Cell下段 As c印刷_Cell

        With Base印刷Cell
            .AttrLine = True
            .top = RefTop
            .width = PrintWidth
            .height = 0
        End With

        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.上, 1)
        With Base印刷Cell
            .top += 4
        End With

        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With Base印刷Cell
            .AttrLine = False
            .NoFrame = True
            .left = 80
            .height = 45
            .width = m印刷Cell幅_利用者名

            .FontBold = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_中央

            .Text1 = "上段：延べ"
        End With
        c印刷Cell下段 = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With c印刷Cell下段
            .Text1 = "下段：平均"
        End With

        '利用回数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .width = 200
            .Text1 = Format(m月別表示日付毎_合計利用回数, "##,##0") & " 件"
        End With
        c印刷Cell下段 = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With c印刷Cell下段
            ' The divisor is the number of user rows passed in by s_print月別表示利用者毎.
            .Text1 = CInt(m月別表示日付毎_合計利用回数 / サービス件数) & " 件"
        End With

        '件数
        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
        With Base印刷Cell
            .Text1 = Format(m月別表示日付毎_合計件数, "##,##0") & " 件"
        End With
        c印刷Cell下段 = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With c印刷Cell下段
            .Text1 = CInt(m月別表示日付毎_合計件数 / サービス件数) & " 件"
        End With

        '項目数
        For ii As Int32 = 0 To UBound(a加算毎件数)
            Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.右, 1)
            With Base印刷Cell

                If a加算毎件数(ii) <> 0 Then
                    ' Service type 78 prints the total without a space before 件.
                    If f_get選択中_サービス種類() = 78 Then
                        .Text1 = "計 " & a加算毎件数(ii) & "件"
                    Else
                        .Text1 = "計 " & a加算毎件数(ii) & " 件"
                    End If
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_中央
                If ii = 0 Then
                    .width = CInt((m印刷処理.PrintableSize.Width - .left) / f_get加減算_項目List(f_get選択中_サービス種類).Length)
                End If
            End With
        Next

        Base印刷Cell = Base印刷Cell.CellCopy(Base印刷Cell, PrintDataList, en.印刷セル_コピー方向.下, 1)
        With Base印刷Cell
            .left = PrintWidth
            .width = 1
            .TextAlignH = en.印刷セル_テキスト印刷位置.印刷セル_右
            .Text1 = "※加減算オプション合計件数"

        End With

    End Sub


#End Region


#End Region

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Sub クライアントForm_Nothing()

    End Sub

    ''' <summary>
    ''' Setting the flag also enables or disables the form's save button, so the two stay in step.
    ''' </summary>
    Public Overrides Property IsUpdate() As Boolean
        Get
            Return MyBase.IsUpdate
        End Get
        Set(ByVal value As Boolean)
            MyBase.IsUpdate = value
            Me.クライアントForm.btn保存.Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' These properties give the base class the form's count label, selection list and service-type
    ''' button.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl表示件数 As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_SelectList As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectList_加減算設定_MyComboButton1.My一覧SelectList1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Myサービス種類Button As Myサービス種類ボタン
        Get
            Return Me.クライアントForm.Myサービス種類ボタン1
        End Get
    End Property

End Class
