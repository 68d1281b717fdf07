' Lays out billing form 4 (様式第四) for each medical-insurance claim, and, when a debug setting is
' on, adds a page of print cells that lists selected fee items. Print様式第四 walks the claim list and
' picks a report layout by billing month. It runs each report and records it with the running page
' counter pageカウント, which the class shares across calls; when the debug flag is set it then calls
' s_PrintV5Data_Debug中 for the same item. That method fills six parallel 28-slot arrays from the
' claim data. It writes a header row and one row per slot as print cells between the form's header
' and footer cells, and appends the finished cell list to pdListOfList.
Option Explicit On
Imports FCLib
Imports BelriTix

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本
#Region "フィールド"
#End Region
#Region "プロパティ"
#End Region
#Region "AC"
#End Region
#Region "Public"
#End Region
#Region "Public プロパティ"
#End Region
#Region "Private Sub"
    ''' <summary>
    ''' Builds one debug page of print cells for a single claim: a header, a title, a six-column
    ''' table of fee rows and a footer. The page is a new list, so each call adds exactly one entry
    ''' to pdListOfList.
    ''' </summary>
    Private Sub s_PrintV5Data_Debug中(ByVal iData As cデータ_医療_保険請求, ByRef pdListOfList As List(Of List(Of c印刷_Cell)))
        Dim pdList As New List(Of c印刷_Cell)
        ' The header cells go into the page list first, so the title and table follow them.
        Print様式第四_Header(iData, pdList)

        Dim pd As New c印刷_Cell()
        With pd
            .top = 700
            .Text1 = "H24改定による追加項目"
            .FontSet(10,, False, False)
        End With
        pdList.Add(pd)

        ' CellCopy returns the next cell to fill, and pd always points at the latest copy. After
        ' the first explicit Add, cells reach pdList only through these calls, which are handed
        ' the list.
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下, 1)


        ' Slot i here and in 単価, 回数, 合計, 公費金額1 and 公費金額2 describe the same row. A new row must use
        ' the same index in all six arrays, and all six must keep the same bound, because the
        ' print loop runs to UBound(単価). Each code is "13" plus a service code from the
        ' home-nursing schedule class, and it is used only to look up the printed service name.
        Dim 項目配列() As String
        ReDim 項目配列(27)
        項目配列(0) = "13" & c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰがん看
        項目配列(1) = "13" & c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ褥瘡看
        項目配列(2) = "13" & c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱがん看
        項目配列(3) = "13" & c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ褥瘡看
        項目配列(4) = "13" & c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅲ正看
        項目配列(5) = "13" & c月間スケジュール13_訪問看護.Code医療_夜間早朝訪問看護加算
        項目配列(6) = "13" & c月間スケジュール13_訪問看護.Code医療_深夜訪問看護加算
        項目配列(7) = "13" & c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算補助者
        項目配列(8) = "13" & c月間スケジュール13_訪問看護.Code医療_複数名訪問看護加算精神福祉士
        項目配列(9) = "13" & c月間スケジュール13_訪問看護.Code医療_特別管理指導加算１

        項目配列(10) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分未満
        項目配列(11) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分以上

        項目配列(12) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分未満
        項目配列(13) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分以上

        項目配列(14) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分未満
        項目配列(15) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分以上
        項目配列(16) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分未満
        項目配列(17) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分以上

        項目配列(19) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分未満
        項目配列(20) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分以上
        項目配列(21) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分未満
        項目配列(22) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分以上

        項目配列(23) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分未満
        項目配列(24) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分以上
        項目配列(25) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分未満
        項目配列(26) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分以上

        項目配列(27) = "13" & c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅳ正看

        ' Slot 9 holds Integer.MinValue as a marker. The print loop checks for it and leaves both
        ' the price and the count cells blank for that row, while the total and public amounts
        ' still print. Slot 18 is zero in every numeric array.
        Dim 単価(27) As Integer
        単価(0) = iData.基本療養費Ⅰ_がん緩和ケア専門看護師_単価
        単価(1) = iData.基本療養費Ⅰ_褥瘡ケア専門看護師_単価
        単価(2) = iData.基本療養費Ⅱ_がん緩和ケア専門看護師_単価
        単価(3) = iData.基本療養費Ⅱ_褥瘡ケア専門看護師_単価
        単価(4) = iData.基本療養費Ⅲ_看護師等_単価
        単価(5) = iData.夜間早朝加算_単価
        単価(6) = iData.深夜加算_単価
        単価(7) = iData.複数名訪問看護加算_看護補助者_単価
        単価(8) = iData.複数名訪問看護加算_精神_精神保健福祉士_単価
        単価(9) = Integer.MinValue
        単価(10) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分未満_単価
        単価(11) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分以上_単価
        単価(12) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分未満_単価
        単価(13) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分以上_単価
        単価(14) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分未満_単価
        単価(15) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分以上_単価
        単価(16) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分未満_単価
        単価(17) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分以上_単価
        単価(18) = 0
        単価(19) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分未満_単価
        単価(20) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分以上_単価
        単価(21) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分未満_単価
        単価(22) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分以上_単価
        単価(23) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分未満_単価
        単価(24) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分以上_単価
        単価(25) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分未満_単価
        単価(26) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分以上_単価
        単価(27) = iData.精神基本療養費Ⅳ_看護師等_単価

        ' Counts are the claim's _日数 day values. Slot 9 is filled but never shown, because the
        ' blanking test looks only at 単価.
        Dim 回数(27) As Integer
        回数(0) = iData.基本療養費Ⅰ_がん緩和ケア専門看護師_日数
        回数(1) = iData.基本療養費Ⅰ_褥瘡ケア専門看護師_日数
        回数(2) = iData.基本療養費Ⅱ_がん緩和ケア専門看護師_日数
        回数(3) = iData.基本療養費Ⅱ_褥瘡ケア専門看護師_日数
        回数(4) = iData.基本療養費Ⅲ_看護師等_日数
        回数(5) = iData.夜間早朝加算_日数
        回数(6) = iData.深夜加算_日数
        回数(7) = iData.複数名訪問看護加算_看護補助者_日数
        回数(8) = iData.複数名訪問看護加算_精神_精神保健福祉士_日数
        回数(9) = iData.特別管理指導加算_日数

        回数(10) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分未満_日数
        回数(11) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分以上_日数
        回数(12) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分未満_日数
        回数(13) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分以上_日数
        回数(14) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分未満_日数
        回数(15) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分以上_日数
        回数(16) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分未満_日数
        回数(17) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分以上_日数
        回数(18) = 0
        回数(19) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分未満_日数
        回数(20) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分以上_日数
        回数(21) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分未満_日数
        回数(22) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分以上_日数
        回数(23) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分未満_日数
        回数(24) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分以上_日数
        回数(25) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分未満_日数
        回数(26) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分以上_日数

        回数(27) = iData.精神基本療養費Ⅳ_看護師等_日数

        ' Totals come from the claim as stored, and nothing here recomputes price × days, so the
        ' printed total is whatever the data holds.
        Dim 合計(27) As Integer
        合計(0) = iData.基本療養費Ⅰ_がん緩和ケア専門看護師_合計
        合計(1) = iData.基本療養費Ⅰ_褥瘡ケア専門看護師_合計
        合計(2) = iData.基本療養費Ⅱ_がん緩和ケア専門看護師_合計
        合計(3) = iData.基本療養費Ⅱ_褥瘡ケア専門看護師_合計
        合計(4) = iData.基本療養費Ⅲ_看護師等_合計
        合計(5) = iData.夜間早朝加算_合計
        合計(6) = iData.深夜加算_合計
        合計(7) = iData.複数名訪問看護加算_看護補助者_合計
        合計(8) = iData.複数名訪問看護加算_精神_精神保健福祉士_合計
        合計(9) = iData.特別管理指導加算_合計

        合計(10) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分未満_合計
        合計(11) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分以上_合計
        合計(12) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分未満_合計
        合計(13) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分以上_合計
        合計(14) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分未満_合計
        合計(15) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分以上_合計
        合計(16) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分未満_合計
        合計(17) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分以上_合計
        合計(18) = 0
        合計(19) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分未満_合計
        合計(20) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分以上_合計
        合計(21) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分未満_合計
        合計(22) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分以上_合計
        合計(23) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分未満_合計
        合計(24) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分以上_合計
        合計(25) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分未満_合計
        合計(26) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分以上_合計
        合計(27) = iData.精神基本療養費Ⅳ_看護師等_合計

        ' Amounts charged to the first public payer, printed in the second-to-last column.
        Dim 公費金額1(27) As Integer
        公費金額1(0) = iData.基本療養費Ⅰ_がん緩和ケア専門看護師_公費金額１
        公費金額1(1) = iData.基本療養費Ⅰ_褥瘡ケア専門看護師_公費金額１
        公費金額1(2) = iData.基本療養費Ⅱ_がん緩和ケア専門看護師_公費金額１
        公費金額1(3) = iData.基本療養費Ⅱ_褥瘡ケア専門看護師_公費金額１
        公費金額1(4) = iData.基本療養費Ⅲ_看護師等_公費金額１
        公費金額1(5) = iData.夜間早朝加算_公費金額１
        公費金額1(6) = iData.深夜加算_公費金額１
        公費金額1(7) = iData.複数名訪問看護加算_看護補助者_公費金額１
        公費金額1(8) = iData.複数名訪問看護加算_精神_精神保健福祉士_公費金額１

        公費金額1(9) = iData.特別管理指導加算_公費金額１

        公費金額1(10) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分未満_公費金額１
        公費金額1(11) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分以上_公費金額１
        公費金額1(12) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分未満_公費金額１
        公費金額1(13) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分以上_公費金額１
        公費金額1(14) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分未満_公費金額１
        公費金額1(15) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分以上_公費金額１
        公費金額1(16) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分未満_公費金額１
        公費金額1(17) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分以上_公費金額１
        公費金額1(18) = 0
        公費金額1(19) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分未満_公費金額１
        公費金額1(20) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分以上_公費金額１
        公費金額1(21) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分未満_公費金額１
        公費金額1(22) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分以上_公費金額１
        公費金額1(23) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分未満_公費金額１
        公費金額1(24) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分以上_公費金額１
        公費金額1(25) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分未満_公費金額１
        公費金額1(26) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分以上_公費金額１

        公費金額1(27) = iData.精神基本療養費Ⅳ_看護師等_公費金額１

        ' Amounts charged to the second public payer, printed in the last column.
        Dim 公費金額2(27) As Integer
        公費金額2(0) = iData.基本療養費Ⅰ_がん緩和ケア専門看護師_公費金額２
        公費金額2(1) = iData.基本療養費Ⅰ_褥瘡ケア専門看護師_公費金額２
        公費金額2(2) = iData.基本療養費Ⅱ_がん緩和ケア専門看護師_公費金額２
        公費金額2(3) = iData.基本療養費Ⅱ_褥瘡ケア専門看護師_公費金額２
        公費金額2(4) = iData.基本療養費Ⅲ_看護師等_公費金額２
        公費金額2(5) = iData.夜間早朝加算_公費金額２
        公費金額2(6) = iData.深夜加算_公費金額２
        公費金額2(7) = iData.複数名訪問看護加算_看護補助者_公費金額２
        公費金額2(8) = iData.複数名訪問看護加算_精神_精神保健福祉士_公費金額２

        公費金額2(9) = iData.特別管理指導加算_公費金額２

        公費金額2(10) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分未満_公費金額２
        公費金額2(11) = iData.精神基本療養費Ⅰ_看護師等３日まで_30分以上_公費金額２
        公費金額2(12) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分未満_公費金額２
        公費金額2(13) = iData.精神基本療養費Ⅰ_看護師等４日以降_30分以上_公費金額２
        公費金額2(14) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分未満_公費金額２
        公費金額2(15) = iData.精神基本療養費Ⅰ_准看護師３日まで_30分以上_公費金額２
        公費金額2(16) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分未満_公費金額２
        公費金額2(17) = iData.精神基本療養費Ⅰ_准看護師４日以降_30分以上_公費金額２
        公費金額2(18) = 0
        公費金額2(19) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分未満_公費金額２
        公費金額2(20) = iData.精神基本療養費Ⅲ_看護師等３日まで_30分以上_公費金額２
        公費金額2(21) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分未満_公費金額２
        公費金額2(22) = iData.精神基本療養費Ⅲ_看護師等４日以降_30分以上_公費金額２
        公費金額2(23) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分未満_公費金額２
        公費金額2(24) = iData.精神基本療養費Ⅲ_准看護師３日まで_30分以上_公費金額２
        公費金額2(25) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分未満_公費金額２
        公費金額2(26) = iData.精神基本療養費Ⅲ_准看護師４日以降_30分以上_公費金額２

        公費金額2(27) = iData.精神基本療養費Ⅳ_看護師等_公費金額２


        ' Column edges on the page. The name cell ends at 470 and is 450 wide, so it starts at 20.
        ' Price runs 470–650 (180 wide), count 650–725 (75), total 725–900 (175), and the two
        ' public columns are each 175 wide, at 900–1075 and 1075–1250.
        Dim 項目 As Integer = 470
        Dim 単価列 As Integer = 650
        Dim 回数列 As Integer = 725
        Dim 合計列 As Integer = 900
        Dim 公費1 As Integer = 175

        With pd
            'ヘッダ行
            .FontSet(F_FSM,, False, False)
            .Text1 = "サービス名称"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .top = .top + 30
            .width = 450
            .left = 項目 - .width
            .height = 30

            .BackColor = Color.White
            .NoFrame = True
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .Text1 = "単価"
            ' Each width is the gap between two column edges; here 650 − 470 = 180.
            .width = 単価列 - 項目
            .left = 項目
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .Text1 = "単位"
            .width = 回数列 - 単価列
            .left = 単価列
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .Text1 = "合計"
            .width = 合計列 - 回数列
            .left = 回数列
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .Text1 = "公費1"
            .width = 公費1
            .left = 合計列
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        With pd
            .Text1 = "公費2"
            .width = 公費1
            .left = 合計列 + 公費1
        End With
        ' This last copy becomes the cell that the first data row overwrites, so the loop starts
        ' from a cell at the header's top.
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)

        ' One row per array slot, 28 in all. Each row starts 30 below the previous one and is 20
        ' high, which leaves a 10-unit gap between rows.
        For i As Integer = 0 To UBound(単価)
            With pd
                '項目列
                .FontSet(F_FSM,, False, False)
                Dim サービス名称 As String = ""
                Dim 単位数 As Integer = 0

                ' Looks up the display name for the code, passing fixed dates and an empty string.
                ' The unit count returned into 単位数 is not used.
                Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Date.MinValue, 項目配列(i), サービス名称, 単位数, Date.MinValue, "")

                .Text1 = サービス名称

                .TextAlignH = en.印刷セル_テキスト印刷位置.右
                .top = .top + 30
                .width = 450
                .left = 項目 - .width
                .height = 20

                .BackColor = Color.White
                .NoFrame = True
            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                ' Integer.MinValue marks a row without a price; the price cell and, below, the
                ' count cell are blanked for it.
                If 単価(i) <> Integer.MinValue Then
                    ' "###,###" groups thousands, so 1234 becomes "1,234". A zero formats to an
                    ' empty string, so only the suffix is printed.
                    .Text1 = Format(単価(i), "###,###") & "円×"
                Else
                    .Text1 = ""
                End If
                .width = 単価列 - 項目
                .left = 項目
            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                If 単価(i) <> Integer.MinValue Then
                    .Text1 = Format(回数(i), "###,###") & "日"
                Else
                    .Text1 = ""
                End If
                .width = 回数列 - 単価列
                .left = 単価列
            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                ' The total prints even for the marker row. Its suffix is the txt円 member rather
                ' than a literal.
                .Text1 = Format(合計(i), "###,###") & txt円
                .width = 合計列 - 回数列
                .left = 回数列
            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                .Text1 = Format(公費金額1(i), "###,###") & txt円
                .width = 公費1
                .left = 合計列
            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
            With pd
                .Text1 = Format(公費金額2(i), "###,###") & txt円
                .width = 公費1
                .left = 合計列 + 公費1
            End With
            ' After each row, pd is a new copy to the right of the 公費2 cell. The next pass moves
            ' it back to the name column and one row down.
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右, 1)
        Next

        ' The footer cells follow the table in the same page list.
        Print様式第四_Footer(iData, pdList)

        pdListOfList.Add(pdList)

    End Sub
#End Region
#Region "Public Sub"
    ''' <summary>
    ''' Renders form 4 for every claim in the list, one report per claim, and registers each report
    ''' with the next page number. The pdList argument is not used here; debug cells go into
    ''' pdListOfList.
    ''' </summary>
    Public Sub Print様式第四(ByVal i医療請求データリスト As List(Of cデータ_医療_保険請求), ByRef pdList As List(Of c印刷_Cell), ByRef pdListOfList As List(Of List(Of c印刷_Cell)))
        ' Print settings are read once and applied to every report's margins.
        Dim 印刷設定 As c印刷関連_定義 = fcReport印刷.Get印刷設定(True, True)
        For Each item As cデータ_医療_保険請求 In i医療請求データリスト
            Dim sectionReport As GrapeCity.ActiveReports.SectionReport
            ' 出力対象年月 is compared as a yyyymm integer. 202004 and later use the Base layout with an
            ' options object; earlier months, such as 202003, use the H30 layout, which takes the
            ' same six checkbox values as separate arguments.
            If item.出力対象年月 >= 202004 Then
                ' 令和2年4月以降
                Dim print_options As New c画面_請求_医療保険請求_印刷オプション
                ' Each option copies a checkbox on the client form as it stands at print time.
                print_options.Is負担金額_公費 = クライアントForm.chk負担金額_公費.Checked
                print_options.Is負担金額_公費_0円でも記載 = クライアントForm.chk負担金額_公費_0円でも記載.Checked
                print_options.Is実日数 = クライアントForm.chk実日数.Checked
                print_options.Is訪問日 = クライアントForm.chk訪問日.Checked
                print_options.Is給付率 = クライアントForm.chk給付率.Checked
                print_options.Is給付率_自県分は省略 = クライアントForm.chk給付率_自県分は省略.Checked
                sectionReport = New rpt訪問看護療養費明細書Base(item, mCashManager.m初期値情報, print_options)
            Else
                sectionReport = New rpt訪問看護療養費明細書H30(item, mCashManager.m初期値情報, クライアントForm.chk負担金額_公費.Checked, クライアントForm.chk負担金額_公費_0円でも記載.Checked, クライアントForm.chk実日数.Checked, クライアントForm.chk訪問日.Checked, クライアントForm.chk給付率.Checked, クライアントForm.chk給付率_自県分は省略.Checked)
            End If
            ' The margins are adjusted before the report runs.
            c印刷関連.AdjustMargins(sectionReport, 印刷設定)
            sectionReport.Run(False)
            ' pageカウント goes up once per claim, not once per rendered page, so the stored number is
            ' the claim's place in the print order.
            Me.list印刷_様式第四.Add(New 印刷_様式第四_ページ数管理(pageカウント, sectionReport))
            pageカウント = pageカウント + 1

            ' The debug table is built only when the ini flag is on, and only for the item just
            ' printed.
            If PropIni.IsDebug_医療_精神科療養費表示 Then
                s_PrintV5Data_Debug中(item, pdListOfList)
            End If

            sectionReport.Dispose()
        Next item
    End Sub
#End Region
End Class
