' Builds the printable list of add-on and subtraction settings for the selected service type, in
' one of four layouts chosen by Run.PageNo. InvokePrintData clears the page list and the per-item
' counters, then hands the display data to a page routine. That routine builds a header, one body
' row per record and a footer, each as c印刷_Cell objects added to a per-page list. Those cells
' share a vertical cursor (RefTop, passed ByRef), the counters in a加算毎件数 and the column edge in
' Left合計Start. m全体ページ数 must be set before each header prints its "page/total" text, and the footer
' must come after every row because it reads the totals the rows accumulate.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.fc

Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Running total of the add-on hits counted by s_printBody利用者別 (values of 2 or more); reset at
    ''' the start of each per-user print run.
    ''' </summary>
    Private m対象日数合計件数 As Integer
    ''' <summary>
    ''' Column widths for the start-end and service-name columns, set in InvokePrintData before any
    ''' header or body cell is built.
    ''' </summary>
    Private m印刷Cell幅_開始終了 As Integer
    Private m印刷Cell幅_サービス名称 As Integer
    ''' <summary>
    ''' Rewritten by every body row; the footer uses the value left by the last row to line up its
    ''' "合計：" label.
    ''' </summary>
    Private Left合計Start As Integer    'サービスコード名称セルの左座標（右に合計セルを作る）
    Private m月別表示利用者毎_合計利用者数 As Integer
    Private m月別表示利用者毎_合計件数 As Integer
    Private m月別表示利用者毎_合計金額 As Integer
    Private Const m一行当りの項目数 As Integer = 9
    Private mIs画面遷移または対象年月変更 As Boolean

#Region "印刷処理  ------------------------------------------"
    ''' <summary>
    ''' Resets a加算毎件数 to one zeroed counter per add-on item on each call, so totals never carry over
    ''' between prints. Run.PageNo 0 uses the selected date, 1 uses the first day of _p対象年月, and 2
    ''' and 3 use that month as era-year text.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        Dim IsFromPreview As Boolean
        Dim PrintWidth As Integer
        Dim 加算Array() As c加減算_項目

        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
        Dim fプレビュー As New c印刷プレビュー(FCLib.en.印刷_方向.縦, "サービス種類別加算設定一覧表")
        PrintWidth = m印刷処理.PrintableSize.Width
        加算Array = f_get加減算_項目List(f_get選択中_サービス種類())
        ReDim a加算毎件数(加算Array.Length - 1)
        m全体ページ数 = 0
        m印刷Cell幅_利用者名 = 240
        m印刷Cell幅_月日 = 140
        m印刷Cell幅_開始終了 = 200
        m印刷Cell幅_サービス名称 = 450
        If 0 = Run.PageNo Then
            s_print利用者別(PrintWidth, クライアントForm.date対象年月日._My日付, 表示データリスト)
        ElseIf 1 = Run.PageNo Then
            s_print利用者別(PrintWidth, d日付関係.月初(_p対象年月), 表示データリスト)
        ElseIf 2 = Run.PageNo Then
            s_print月別表示日付毎(PrintWidth, d日付関係.和暦YM(d日付関係.月初(_p対象年月), False), mFirstCare_共通情報.Selected利用者Key, 表示データリスト)
        ElseIf 3 = Run.PageNo Then
            s_print月別表示利用者毎(PrintWidth, d日付関係.和暦YM(d日付関係.月初(_p対象年月), False), mFirstCare_共通情報.Selected利用者Key, 表示データリスト)
        End If

        ' Shows every page collected by the chosen routine, indexed 0 through Count-1.
        fプレビュー.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

        Return IsFromPreview
    End Function

    Private Sub s_print利用者別(i一行_印刷最大幅 As Integer, i対象年月日 As DateTime, i一覧データ_リスト As List(Of c一覧表示_データクラス))

        Dim ページ番号 As Integer = 0
        Dim PrintDataList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)
        m対象日数合計件数 = 0
        Dim ページ中行数 As Integer = 31
        ' Rounds up to whole pages of 31 rows, so 70 rows give (70+30)/31 = 3 pages. An empty list
        ' gives 0.
        m全体ページ数 = CInt(Fix((i一覧データ_リスト.Count + ページ中行数 - 1) / ページ中行数))
        Dim 行カウント As Integer = 1
        Dim i As Integer
        Dim RefTop As Integer
        For i = 0 To i一覧データ_リスト.Count - 1

            ' 行カウント runs 1 to 31 within a page. Row 1 starts a new cell list and prints the
            ' header, which moves RefTop below the column titles.
            If 行カウント = 1 Then
                ページ番号 += 1
                RefTop = 0
                PrintDataList = New List(Of c印刷_Cell)
                s_printHeader(RefTop, PrintDataList, i一行_印刷最大幅, i対象年月日, "", "", Nothing, ページ番号)
                s_printBody利用者別(i + 1, RefTop, PrintDataList, i一行_印刷最大幅, i一覧データ_リスト(i)) 'boday
            ElseIf 行カウント = ページ中行数 Then
                s_printBody利用者別(i + 1, RefTop, PrintDataList, i一行_印刷最大幅, i一覧データ_リスト(i)) 'boday
                ' A full page is stored here unless it holds the very last row. That page is
                ' stored after the loop instead, so the footer lands on the final page; 62 rows
                ' end on row 31 of page 2 and still get their footer.
                If i < i一覧データ_リスト.Count - 1 Then m印刷処理.PrintDataListOfList.Add(PrintDataList) 'テンポラリにページを追加
                行カウント = 0
            Else
                s_printBody利用者別(i + 1, RefTop, PrintDataList, i一行_印刷最大幅, i一覧データ_リスト(i)) 'boday
            End If
            行カウント += 1
        Next

        ' With no rows, no page at all is added.
        If ページ番号 > 0 Then
            s_printFooter利用者別(RefTop, PrintDataList, i一行_印刷最大幅, i一覧データ_リスト.Count)
            m印刷処理.PrintDataListOfList.Add(PrintDataList) 'テンポラリにページを追加
        End If

    End Sub

    ''' <summary>
    ''' Header cells are chained with CellCopy, so each new cell starts from the previous cell's
    ''' settings and only the changed properties are set. RefTop returns the y-coordinate where body
    ''' rows begin.
    ''' </summary>
    Private Sub s_printHeader(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), PrintWidth As Integer, d対象年月日 As DateTime, Selected利用者名 As String, Selected基準年月 As String, d退院日または認定日 As DateTime, ページ番号 As Integer)
        Dim cf As c印刷_Cell
        Dim keep_cf As c印刷_Cell
        Dim 列タイトルArray(0) As String
        Dim PrintLeft As Integer
        Dim PrintTop As Integer
        Dim PrintBackColor As Color = mBrivariaModule.mPrintBackColor_Gray
        Dim ステータス1 As String = ""
        Dim ステータス2 As String = ""
        Dim ステータス3 As String = ""

        'タイトル情報
        cf = New c印刷_Cell
        PrintDataList.Add(cf)
        With cf
            .NoFrame = True
            .Text1 = "印刷：" & d日付関係.和暦YMD(Now, False)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右より
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' Left at PrintWidth with zero width and right alignment anchors the print date to the
            ' right edge.
            .left = PrintWidth
            .top = 0
            PrintTop = .top

            .width = 0
            .height = 40

        End With

        keep_cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With keep_cf
            .top += 10
            .Text1 = ページ番号 & "/" & m全体ページ数 & " ページ"
        End With

        'タイトル
        cf = New c印刷_Cell
        PrintDataList.Add(cf)
        With cf
            .Text1 = ""
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左より
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = PrintTop
            .width = 0
            .height = 40
        End With

        keep_cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With keep_cf
            If 0 = Run.PageNo Then
                .Text1 = d日付関係.和暦YMD(d対象年月日, False) & "：" & d日付関係.曜日_String(d対象年月日)
            ElseIf 1 = Run.PageNo Then
                .Text1 = "利用者名：" & mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
            End If
        End With


        ' Modes 1–3 add the target month 500 units to the right of the date or user-name text.
        If 1 = Run.PageNo OrElse 2 = Run.PageNo OrElse 3 = Run.PageNo Then '月利用者別・月日付別・利用者月別

            keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With keep_cf
                .left += 500
                .Text1 = d日付関係.和暦YM(d日付関係.月初(_p対象年月), False)
            End With

        End If

        cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With cf
            .Fontsize = 9
            .FontBold = False
            .FontColor = Color.Black
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左より
            .left = 1110
            .width = PrintWidth - .left
            .height = 40
        End With

        'タイトル
        cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With cf
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .Text1 = c請求_基本.Getサービス種類名称(f_get選択中_サービス種類(), en.Getサービス種類名称_オプション.番号なし, False) & " 利用者加減算一覧表"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = 0 : .width = PrintWidth
            .height = 50
        End With

        ' Copied upward from the main title and shifted 800 right, this subtitle names the layout
        ' for the current Run.PageNo.
        keep_cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.上へコピー, 1)
        With keep_cf
            .Fontsize = 10
            .FontBold = False
            .left += 800
            If 0 = Run.PageNo Then
                .Text1 = "（日付別設定：全利用者）"
            ElseIf 1 = Run.PageNo Then
                .Text1 = "（利用者別設定：基準年月）"
            ElseIf 2 = Run.PageNo Then
                .Text1 = "（月別表示：日付毎）"
            ElseIf 3 = Run.PageNo Then
                .Text1 = "（月別表示：利用者毎）"
            End If

        End With

        cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With cf
            .BackColor = PrintBackColor
            .NoFrame = True
            .left = PrintLeft
            .height = 20
            .width = PrintWidth
        End With

        '見出しマス1
        cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With cf
            .NoFrame = False
            .top += 30
            .left = .left
            .Fontsize = 10
            .FontBold = False
            .BackColor = Color.White
            .height = 80 : .width = 80
        End With

        ' With PrintLeft 0, the number column spans 0–80. The next column holds user names in
        ' modes 0 and 3 and dates in modes 1 and 2.
        cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With cf
            If 0 = Run.PageNo OrElse 3 = Run.PageNo Then
                .Text1 = "利用者氏名"
                .width = m印刷Cell幅_利用者名
            ElseIf 1 = Run.PageNo OrElse 2 = Run.PageNo Then
                .Text1 = "月日"
                .width = m印刷Cell幅_月日
            End If

        End With

        If 0 = Run.PageNo OrElse 1 = Run.PageNo Then
            cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With cf
                .Text1 = "開始-終了"
                .width = m印刷Cell幅_開始終了
            End With
            cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With cf
                .Text1 = "介護保険サービス名称"
                .width = m印刷Cell幅_サービス名称

            End With
        ElseIf 2 = Run.PageNo OrElse 3 = Run.PageNo Then
            ' In modes 2 and 3 two count columns follow, both 200 wide, because the second
            ' inherits the width of the first.
            cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With cf
                If 2 = Run.PageNo Then
                    .Text1 = "利用者数"
                ElseIf 3 = Run.PageNo Then
                    .Text1 = "利用回数"
                End If
                .width = 200

            End With
            cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With cf
                .Text1 = "件数※"
            End With


        End If
        ' Remembers the last fixed column so the spacer below can be placed under the header row
        ' after the add-on columns are drawn.
        keep_cf = cf
        Dim 加減算_項目Array() As c加減算_項目 = f_get加減算_項目List(f_get選択中_サービス種類())
        Dim 列ループAy As Integer
        Dim LeftStart加減算 As Integer = 0
        Dim 死亡日プラス As Integer
        For 列ループAy = 0 To 加減算_項目Array.Length - 1

            cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With cf
                列タイトルArray = Get印刷用加算名称(加減算_項目Array(列ループAy).列タイトル)
                ' Forces indices 0–2 to exist, so a short name that wraps into fewer lines still
                ' fills Text1 and Text2 safely; index 0 is not printed.
                ReDim Preserve 列タイトルArray(2)
                .Text1 = 列タイトルArray(1)
                .Text2 = 列タイトルArray(2)
                If 列ループAy = 0 Then
                    死亡日プラス = 0
                    If 0 = Run.PageNo AndAlso Is死亡日_退院日あり(f_get選択中_サービス種類()) Then
                        死亡日プラス = 1
                    End If

                    ' Only the first add-on column gets a width; later copies inherit it. On page
                    ' 0, left = 80+240+200+450 = 970, so with a printable width of 1900 and 8
                    ' items plus the date column: (1900-970)/9 ≈ 103.
                    .width = CInt((m印刷処理.PrintableSize.Width - .left) / (加減算_項目Array.Length + 死亡日プラス))
                    LeftStart加減算 = .left
                End If

                ' More than nine items forces 6-point titles so they fit the narrower columns.
                If 加減算_項目Array.Length > 9 Then
                    .Fontsize = 6
                ElseIf Run.PageNo = 0 Then
                    .Fontsize = 7                '中見出し用フォント設定
                Else
                    .Fontsize = 8                '中見出し用フォント設定
                End If

            End With

        Next
        If Run.PageNo = 3 AndAlso Me.f_get選択中_サービス種類() = 78 Then
            ' Because of CInt rounding, the columns may not reach the edge. In this case, the last
            ' add-on column is widened by the remainder.
            Dim 余白 As Integer = m印刷処理.PrintableSize.Width - (LeftStart加減算) - (加減算_項目Array.Length * cf.width)
            If 余白 > 0 Then
                cf.width += 余白
            End If
        End If
        If 0 = Run.PageNo AndAlso Is死亡日_退院日あり(f_get選択中_サービス種類()) Then
            cf = cf.CellCopy(cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With cf
                .Text1 = "退院日・"
                .Text2 = "認定日"
            End With
        End If

        '2番目の見出し
        cf = cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        ' A 5-unit full-width strip under the titles; its bottom becomes the top of the first body
        ' row.
        With cf
            .left = 0
            .width = PrintWidth
            .height = 5
        End With

        RefTop = cf.top + cf.height
    End Sub

    ''' <summary>
    ''' True when the current selection is service type 14 or 16; the answer comes from
    ''' f_get選択中_サービス種類.
    ''' </summary>
    Public Function Is死亡日_退院日あり(iNo As Integer) As Boolean
        If 14 = Me.f_get選択中_サービス種類() Or 16 = Me.f_get選択中_サービス種類() Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Wraps an add-on title into lines of up to 20 units, split on vbCrLf, for the two-line column
    ''' headings.
    ''' </summary>
    Private Function Get印刷用加算名称(Str加算名称 As String) As String()
        Dim WwPrintAdress As Integer = 5
        WwPrintAdress = 20
        Return m印刷処理.MakeSentence(Str加算名称, WwPrintAdress, vbCrLf, False)
    End Function
    '------------------------------------------------------------------------
    Private Sub s_printBody利用者別(ByVal 通しNo As Integer, ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), PrintWidth As Integer, ByVal i利用者データ As c一覧表示_データクラス)
        ' Draws one data row at RefTop. The row's first cell moves RefTop down by 45, and the rest
        ' are copied rightward at the same height.
        Dim keep_cf As New c印刷_Cell
        PrintDataList.Add(keep_cf)
        '見出しマス通しナンバー
        With keep_cf
            .NoFrame = False
            .top = RefTop
            .AttrLine = False
            .height = 45
            .width = 80
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = 通しNo
            ' Even serial numbers get a light gray fill, so rows alternate shading.
            If 通しNo Mod 2 = 0 Then
                .BackColor = Color.FromArgb(244, 244, 244)
            Else
                .BackColor = Color.White
            End If

        End With
        RefTop = keep_cf.top + keep_cf.height
        keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With keep_cf

            If 0 = Run.PageNo Then
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左より
                .Text1 = s文字関係.Mid_半角文字数指定(i利用者データ.利用者キャッシュデータ.simei, 15, False) 'm利用者名
                .width = m印刷Cell幅_利用者名
            Else
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = d日付関係.日付D(i利用者データ.月間スケジュール.サービス開始日時) & "日" & d日付関係.曜日_カッコつき1文字(i利用者データ.月間スケジュール.サービス開始日時)
                .width = m印刷Cell幅_月日
            End If

        End With
        keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With keep_cf
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            ' The service code passed is the first two characters of the service type followed by
            ' the service code.
            .Text1 = f_editサービス日付String(Mid(i利用者データ.月間スケジュール.対象_サービス種類, 1, 2) & i利用者データ.月間スケジュール.対象_サービスコード, i利用者データ.月間スケジュール.サービス開始日時, i利用者データ.月間スケジュール.サービス終了日時,
                                                    i利用者データ.月間スケジュール.Is福祉用具, i利用者データ.月間スケジュール.Is通院乗降)
            .width = m印刷Cell幅_開始終了
        End With
        Left合計Start = keep_cf.left + keep_cf.width

        keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With keep_cf
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左より
            .FontName = "ＭＳ ゴシック"
            ' The font shrinks with the name's length: up to 12 characters use 8 points, 13–17 use
            ' 7 and 18 or more use 6.
            If Len(i利用者データ.月間スケジュール.サービスコード名称) > 12 Then
                If Len(i利用者データ.月間スケジュール.サービスコード名称) > 17 Then        '１７文字オーバー
                    .Fontsize = 6
                Else
                    .Fontsize = 7
                End If
            Else
                .Fontsize = 8
            End If
            .Text1 = i利用者データ.月間スケジュール.サービスコード名称
            .width = m印刷Cell幅_サービス名称
        End With
        Dim 加算数 As Integer = 0
        Dim 加算リスト() As c加減算_項目 = f_get加減算_項目List(Me.f_get選択中_サービス種類())
        Dim 加算があったProName As New List(Of String)

        ' Each add-on's value is read by reflection from the schedule property named in the item.
        ' A numeric value of 2 or more counts as one hit toward m対象日数合計件数.
        For Each c As c加減算_項目 In 加算リスト
            Dim prp2 As System.Reflection.PropertyInfo
            prp2 = i利用者データ.月間スケジュール.GetType().GetProperty(c.スケジュール_プロパティ名)

            Dim sv2 As String
            sv2 = CType(prp2.GetValue(i利用者データ.月間スケジュール, Nothing), String)
            If 2 <= fc.ToInt(sv2, False) Then
                加算があったProName.Add(c.スケジュール_プロパティ名)
                加算数 += 1
            End If

        Next
        ' One cell per add-on item, in the same order as the header columns and a加算毎件数. Empty
        ' values, or values containing なし or 非該当, print as "---".
        For i As Integer = 0 To 加算リスト.Length - 1
            keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)

            Dim prp As System.Reflection.PropertyInfo
            prp = i利用者データ.月間スケジュール.GetType().GetProperty(加算リスト(i).スケジュール_プロパティ名)
            Dim sv As String
            sv = CType(prp.GetValue(i利用者データ.月間スケジュール, Nothing), String)

            '該当なしは　---
            If "" = sv OrElse 0 < InStr(sv, "なし") OrElse 0 < InStr(sv, "非該当") Then

                keep_cf.Text1 = "---"
            Else


                ' Transport items marked 予防 print "---" for non-preventive insured persons, and
                ' items marked 居宅 print "---" for preventive ones.
                If 加算リスト(i).見出し名.Contains("送迎") AndAlso 加算リスト(i).見出し名.Contains("予防") AndAlso Not i利用者データ.被保険者証データ.IsYobo Then
                    keep_cf.Text1 = "---"
                ElseIf 加算リスト(i).見出し名.Contains("送迎") AndAlso 加算リスト(i).見出し名.Contains("居宅") AndAlso i利用者データ.被保険者証データ.IsYobo Then
                    keep_cf.Text1 = "---"
                Else

                    ' The counter is raised for every value that reaches this branch, before the
                    ' label is chosen below.
                    a加算毎件数(i) += 1

                    If 加算リスト(i).見出し名.Contains("送迎") AndAlso 加算リスト(i).見出し名.Contains("予防") AndAlso i利用者データ.被保険者証データ.IsYobo AndAlso 0 < InStr(加算リスト(i).見出し名, "減算") AndAlso 4 = fc.ToInt(sv, False) Then
                        keep_cf.Text1 = "減算"
                    ElseIf 加算リスト(i).見出し名 = "送迎減算" Then
                        keep_cf.Text1 = creatCellbodyText(sv)
                    ElseIf 0 < InStr(加算リスト(i).見出し名, "居住減算") AndAlso c請求_基本.is総合事業_訪問型(i利用者データ.月間スケジュール.対象_サービス種類) = False Then

                        ' Residence subtraction labels depend on the selected service type. For
                        ' 11, 12, 13, 14 and 71, values 2 and 3 become 減算１ and 減算２; for 31 they
                        ' become （二） and （三）. Other types show 減算 only for 2.
                        Select Case Me.f_get選択中_サービス種類()
                            Case 11, 12, 13, 14, 71
                                Select Case fc.ToInt(sv, False)
                                    Case 2
                                        keep_cf.Text1 = "減算１"
                                    Case 3
                                        keep_cf.Text1 = "減算２"
                                    Case Else
                                        keep_cf.Text1 = "---"
                                End Select
                            Case 31
                                Select Case fc.ToInt(sv, False)
                                    Case 2
                                        keep_cf.Text1 = "（二）"
                                    Case 3
                                        keep_cf.Text1 = "（三）"
                                    Case Else
                                        keep_cf.Text1 = "---"
                                End Select

                            Case Else

                                If 2 = fc.ToInt(sv, False) Then
                                    keep_cf.Text1 = "減算"
                                End If
                        End Select

                    ElseIf 0 < InStr(加算リスト(i).見出し名, "減算") AndAlso 2 = fc.ToInt(sv, False) Then
                        keep_cf.Text1 = "減算"
                    ElseIf 0 < InStr(sv, ".あり") Then
                        keep_cf.Text1 = "該当"
                    Else
                        keep_cf.Text1 = creatCellbodyText(sv)
                    End If
                End If
            End If

            If i = 0 Then
                Dim 死亡日Plas As Integer = 0
                If 0 = Run.PageNo And Is死亡日_退院日あり(Me.f_get選択中_サービス種類()) Then
                    死亡日Plas = 1
                End If

                ' Uses the same width formula as the header, so body cells line up with the column
                ' titles.
                keep_cf.width = CInt((m印刷処理.PrintableSize.Width - keep_cf.left) / (加算リスト.Length + 死亡日Plas))
            End If
            keep_cf.TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            keep_cf.Fontsize = 7
        Next

        Dim 行のサービス種類 As Integer = fc.ToInt(i利用者データ.月間スケジュール.対象_サービス種類, False)

        ' On page 0, rows whose own service type is 14, 16, 64 or 66 add one more cell. Types 14
        ' and 64 read 対象_14_退院日, 16 reads 対象_16_退院日, and null dates leave the text unset.
        If 0 = Run.PageNo Then
            '退院日・認定日
            Select Case 行のサービス種類
                Case 14, 16, 64, 66

                    keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
                    With keep_cf
                        If 14 = 行のサービス種類 OrElse 64 = 行のサービス種類 Then
                            If Not mAdo.isNullDate(i利用者データ.月単位情報.対象_14_退院日) Then
                                .Text1 = d日付関係.和暦簡略Dot表示YMD(i利用者データ.月単位情報.対象_14_退院日)
                            End If
                        ElseIf 16 = 行のサービス種類 Then
                            If Not mAdo.isNullDate(i利用者データ.月単位情報.対象_16_退院日) Then
                                .Text1 = d日付関係.和暦簡略Dot表示YMD(i利用者データ.月単位情報.対象_16_退院日)
                            End If
                        End If
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 8
                    End With
            End Select
        End If
        m対象日数合計件数 += 加算数
        ' Ends the row with a zero-height full-width line cell that separates it from the next
        ' row.
        keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)

        With keep_cf
            .left = 0 : .AttrLine = True : .width = PrintWidth
            .height = 0
        End With

    End Sub
    ''' <summary>
    ''' Returns the text after the first dot, with と turned into ・. For example, "2.AとB" gives
    ''' "A・B". Without a dot the result is empty.
    ''' </summary>
    Private Function creatCellbodyText(ByVal value As String) As String
        Dim Out As String = ""
        If 0 < InStr(value, ".") Then
            Out = Mid(value, InStr(value, ".") + 1)
            Out = Replace(Out, "と", "・")
        End If
        Return Out
    End Function
    Private Function f_editサービス日付String(ByVal サービスコード As String, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByVal is福祉用具 As Boolean = False, Optional ByVal is通院乗降 As Boolean = False) As String

        ' Welfare equipment rows show a day range. 通院乗降 rows show only the start time, and all
        ' others show start and end times.
        If is福祉用具 Then '福祉用具だけ日付で対応
            Return d日付関係.日付D(StartDate) & "日" & " ～ " & d日付関係.日付D(EndDate) & "日"
        Else
            If is通院乗降 Then
                Return d日付関係.時間HM(StartDate, False)
            Else
                Return d日付関係.時間HM(StartDate, False) & "-" & d日付関係.時間HM(EndDate, False)
            End If
        End If

    End Function
    ''' <summary>
    ''' Draws two full-width rules 4 units apart at RefTop. Below them it prints the row count, a
    ''' "合計：" label over the service-name column, and one "計 n件" cell per add-on counter.
    ''' </summary>
    Private Sub s_printFooter利用者別(ByRef RefTop As Integer, ByVal PrintDataList As List(Of c印刷_Cell), PrintWidth As Integer, 利用者数 As Integer)
        Dim i As Integer
        Dim keep_cf As New c印刷_Cell
        PrintDataList.Add(keep_cf)

        With keep_cf
            .AttrLine = True
            .top = RefTop
            .width = PrintWidth
            .height = 0
        End With
        keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.上へコピー, 1)
        With keep_cf
            .top += 4
        End With
        keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.下へコピー, 1)
        With keep_cf
            .AttrLine = False
            .NoFrame = True
            .left = 80
            .height = 45
            .width = 220
            .FontBold = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = "介護保険サービス件数：" & 利用者数 & "件"
        End With
        keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
        With keep_cf
            .left = Left合計Start
            .width = 450
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右より
            .Text1 = "合計："
        End With
        ' Counters that stayed at 0 leave their cell blank. The first total cell uses the header's
        ' width formula, so totals align with their columns.
        For i = 0 To UBound(a加算毎件数)
            keep_cf = keep_cf.CellCopy(keep_cf, PrintDataList, FCLib.en.印刷セル_コピー方向.右へコピー, 1)
            With keep_cf
                If a加算毎件数(i) <> 0 Then
                    .Text1 = "計 " & a加算毎件数(i) & "件"
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                If i = 0 Then
                    Dim 死亡日Plas As Integer = 0
                    Select Case Me.f_get選択中_サービス種類()
                        Case 14, 16
                            If 0 = Run.PageNo Then
                                死亡日Plas = 1
                            End If
                    End Select
                    .width = CInt((m印刷処理.PrintableSize.Width - .left) / (f_get加減算_項目List(Me.f_get選択中_サービス種類()).Length + 死亡日Plas))
                End If

            End With
        Next

    End Sub
    '------------------------------------------------------------------------
    Private Sub s_print月別表示日付毎(ByVal PrintWidth As Integer, ByVal d基準年月 As String, ByVal selected利用者 As String, ByVal i一覧データ_リスト As List(Of c一覧表示_データクラス))

        Dim ページ番号 As Integer = 0
        Dim PrintDataList As List(Of c印刷_Cell) = New List(Of c印刷_Cell)

        ' Fixed at one page: every row goes on the single page started at 行カウント 1, with no page
        ' break.
        m全体ページ数 = 1

        Dim 行カウント As Integer = 1
        Dim i As Integer
        Dim RefTop As Integer

        ' Totals for this layout are cleared before the rows are drawn.
        m月別表示日付毎_合計利用者数 = 0
        m月別表示日付毎_合計件数 = 0
        For i = 0 To i一覧データ_リスト.Count - 1

            If 行カウント = 1 Then
                ページ番号 += 1
                RefTop = 0
                PrintDataList = New List(Of c印刷_Cell)
                s_printHeader(RefTop, PrintDataList, PrintWidth, Nothing, selected利用者, d基準年月, Nothing, ページ番号)
                s_printBody月別表示日付毎(i + 1, RefTop, PrintDataList, PrintWidth, i一覧データ_リスト(i)) 'boday
            Else
                s_printBody月別表示日付毎(i + 1, RefTop, PrintDataList, PrintWidth, i一覧データ_リスト(i)) 'boday
            End If
            行カウント += 1

        Next

        ' The footer and the single page are added only when there was at least one row.
        If ページ番号 > 0 Then
            s_printFooter月別表示日付毎(RefTop, PrintDataList, PrintWidth, i一覧データ_リスト.Count)
            m印刷処理.PrintDataListOfList.Add(PrintDataList) 'テンポラリにページを追加
        End If
    End Sub
#End Region

End Class
