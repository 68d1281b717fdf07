' Builds the print layout of a service-use application form by appending c印刷_Cell objects to a
' caller-supplied list. Each cell carries its own position, size, font, frame and text.
' printFooter lays out the support-office block (office name, staff, address, phone) and a
' reception area whose rows depend on the first two characters of サービス種類. printSyurui11 lays out
' the request-details block: start date, frequency text, checkbox rows for service items and four
' remark lines. The methods share the field 高さ基準変数 as a running vertical cursor: printFooter
' assigns it an absolute value, while printSyurui11 only adds to it, so its block lands wherever
' the cursor was last left.
Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本


    '*****************************************************************
    '内　容：居宅介護支援事業者欄・御社利用欄の印刷
    '*****************************************************************
    Private Sub printFooter(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        ' Fixed horizontal columns: left is the grey band's start and line2 is where headings and
        ' labels begin.
        Dim left As Integer = 30       '左位置
        Dim line2 As Integer = 90
        Dim line3 As Integer = 280
        Dim line4 As Integer = 410
        ' Vertical base of the whole footer; it starts at 2230 or 2330 and grows further when the
        ' address wraps onto extra lines.
        Dim sen As Integer      '最上の罫線基準位置

        Dim strs() As String
        Dim pd As c印刷_Cell
        ' Width of the grey heading band, so the band runs from left to the right edge of the
        ' printable width.
        Dim w As Integer = printWidth - left
        Dim fline As Boolean
        Dim s As String
        Dim items() As String
        Dim ps As c印刷_Cell
        Dim p2 As String
        Dim Y As Integer

        Dim table As cCashRiyosya
        Dim jigyosyo As cCashJigyosyo

        ReDim strs(0)

        Dim bekoColor As Color = Color.FromArgb(212, 212, 212)

        ' jigyosyo supplies the address, postal code, TEL and FAX; table supplies TantosyaId for
        ' the currently selected user.
        jigyosyo = mCashManager.get自社_居宅介護支援事業者()
        table = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        p2 = Mid(サービス種類, 1, 2)
        ' The two-character prefix shifts the footer down by 100 for codes 15, 21 and 78, e.g.
        ' "15xx" gives sen = 2330, anything else gives 2230.
        If p2 = "15" Or p2 = "21" Or p2 = "78" Then
            sen = 2330
        Else
            sen = 2230
        End If

        ' Borderless grey band 30 high at sen. Y records its top so the heading cell below sits at
        ' exactly the same height.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .NoFrame = True
            .BackColor = bekoColor
            .left = left
            .top = sen
            Y = .top
            .height = 30
            .width = w
        End With

        ' Heading cell drawn over the band at line2 with its own near-white background and a fixed
        ' width of 420.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            ' The heading text depends on whether the company is registered for preventive-care
            ' support; otherwise it uses the home-care support label.
            Dim id As String = If(mCashManager.has自社_介護予防支援事業(), "地域包括支援センター", "居宅介護支援事業者")
            .Text1 = "【" + id + "】"
            .left = line2
            .top = Y
            .height = 30
            .width = 420
        End With

        Dim pd2 As c印刷_Cell
        Dim pd3 As c印刷_Cell
        ' First label row sits 45 below sen. pd2 keeps this label, while the following cells are
        ' chained to its right with CellCopy.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "事業者名："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = line2
            .top = sen + 45
            .height = 40
            .width = 180
        End With
        pd2 = pd
        ' The company name is passed to MakeSentence with a width of 25. ReDim Preserve fixes the
        ' upper bound at 2 so items(1) and items(2) can be read even when fewer parts come back.
        items = m印刷処理.MakeSentence(mCashManager.get居宅介護支援_自社事業所名称, 25, vbCrLf, False)
        ReDim Preserve items(2)
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            ' A long first line is printed smaller: more than 20 characters gives size 8,
            ' otherwise 11.
            .Fontsize = If(items(1).Length > 20, 8, 11)
            .Text1 = items(1)
            .Text2 = items(2)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 800
        End With

        ' The staff label and staff name continue the same row to the right of the 800-wide
        ' company name cell.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "担当者名："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 180
        End With
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' The staff record is looked up twice with the same TantosyaId, once for the family
            ' name and once for the given name, joined by a space.
            .Text1 = mCashManager.Get職員情報(table.TantosyaId).Sei + " " + mCashManager.Get職員情報(table.TantosyaId).Mei
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With

        ' Address label row starts 55 below the name row, at sen + 100.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "住　　所："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = line2
            .top = sen + 100
            .height = 40
            .width = 180
        End With
        pd2 = pd

        ' The cursor is set 110 below the unshifted sen value, e.g. 2340 versus 2230, using the
        ' same 100-unit shift as the footer base.
        If p2 = "15" Or p2 = "21" Or p2 = "78" Then
            高さ基準変数 = 2440
        Else
            高さ基準変数 = 2340
        End If
        s = jigyosyo.住所_市区町村 + jigyosyo.住所_その他 + jigyosyo.住所_その他2
        ' Addresses longer than 66 characters switch to compact mode. For example, a 70-character
        ' address gets font 7, a wrap width of 52 and a left shift of 140, instead of 10, 33 and
        ' 200.
        fline = s.Length > 66

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        ' The postal-code cell is copied downward from the address cell before that cell's left
        ' offset and font are changed.
        ps = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With ps
            .Text1 = "〒" + jigyosyo.住所_郵便番号
            .FontName = "ＭＳ ゴシック"
            .Fontsize = If(fline, 7, 10)
        End With

        ' Up to three address lines are kept; ReDim Preserve to bound 3 drops any further parts
        ' and pads missing ones with Nothing.
        items = m印刷処理.MakeSentence(s, If(fline, 52, 33), vbCrLf, False)
        ReDim Preserve items(3)
        With pd
            .left += If(fline, 140, 200)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = If(fline, 7, 10)
            .Text1 = items(1)
            .Text2 = items(2)
            .Text3 = items(3)
            ' In VB, Nothing compares equal to "", so padded entries count as empty here. A second
            ' line moves the cell to the cursor and pushes the cursor and sen down 30; a third
            ' line adds another 15.
            If items(2) <> "" Then
                .top = 高さ基準変数
                高さ基準変数 += 30
                sen += 30
            End If
            If items(3) <> "" Then
                高さ基準変数 += 15
                sen += 15
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With

        ' The TEL/FAX row follows the address at cursor + 30. For example, a two-line address with
        ' a non-shifted code gives cursor 2340 + 30 = 2370, so the row prints at 2400.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "TEL：" + jigyosyo.TEL + Space(3) + "FAX：" + jigyosyo.FAX
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = line2
            .top = 高さ基準変数 + 30
            .height = 40
            .width = 280
        End With

        ' Codes 13, 14 and 16 get a reception area with instruction, contact and insurance-type
        ' rows; all other codes get a single large remarks row.
        If p2 = "13" Or p2 = "14" Or p2 = "16" Then
            高さ基準変数 += 90
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .Text1 = "【御社利用欄】"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .NoFrame = True
                .left = 0
                .top = 高さ基準変数
                .height = 30
            End With

            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .Text1 = "受付年月日"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                .left = 0
                .top = 高さ基準変数 + 40
                .height = 50
                .width = 200
            End With
            ' pd2 advances to each new row label as rows are added, while pd3 stays on this first
            ' label so the bold outer frame can be anchored to it at the end.
            pd2 = pd
            pd3 = pd

            ' The date cell, receiver-name label and receiver-name field are chained to the right
            ' of the label, and the last cell stretches to printWidth.
            ps = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With ps
                .Text1 = "　　　　　年　　月　　日"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                .width = 630
            End With
            ps = ps.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With ps
                .Text1 = "受付者氏名"
                .width = 250
            End With
            ps = ps.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With ps
                .width = printWidth - .left
            End With

            ' Each following row copies its label from pd2 with direction 右, then copies a value
            ' cell beside it that is widened to reach printWidth.
            pd = ps.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .Text1 = "指示書依頼"
            End With
            pd2 = pd
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With pd
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Text1 = "　　未　・　済　（　　　月　　　日）"
                .width = printWidth - .left
            End With
            pd = pd.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .Text1 = "利用連絡者"
            End With
            pd2 = pd
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With pd
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Text1 = "　　未　・　済　"
                .width = printWidth - .left
            End With
            pd = pd.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .Text1 = "保険の種類"
            End With
            pd2 = pd
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)

            With pd
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Text1 = "　　介護保険　・　医療保険　"
                .width = printWidth - .left
            End With
            ' The last row has a blank label and an empty value cell spanning to the edge.
            pd = pd.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .Text1 = "　　　　　"
            End With
            pd2 = pd

            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With pd
                .width = printWidth - .left
            End With

            ' Bold outer frame around the reception rows. Because the cursor sits 110 below sen
            ' and grew by 90, the first label is at sen + 240, so the frame's top lines up with
            ' it; its height is 250.
            pd = pd.CellCopy(pd3, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .FrameBold = 7
                .top = sen + 240
                .height = 250
                .width = printWidth - .left
            End With
        Else
            ' Default reception area, positioned directly from sen: heading at sen + 190 and the
            ' date row at sen + 230.
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .Text1 = "【御社利用欄】"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .NoFrame = True
                .left = 0
                .top = sen + 190
                .height = 30
            End With

            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .Text1 = "受付年月日"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                .left = 0
                .top = sen + 230
                .height = 50
                .width = 200
            End With
            pd2 = pd
            ps = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With ps
                .Text1 = "　　　　　年　　月　　日"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                .width = 630
            End With
            ps = ps.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With ps
                .Text1 = "受付者氏名"
                .width = 250
            End With
            ps = ps.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With ps
                .width = printWidth - .left
            End With
            ' The remarks row is 130 high so it leaves space for handwriting.
            pd = ps.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .Text1 = "備　　考"
                .height = 130
            End With
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
            With pd
                .width = printWidth - .left
            End With

            ' Bold frame from sen + 230, the top of the date row, and 180 high, which equals the
            ' 50-high date row plus the 130-high remarks row.
            pd = pd.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With pd
                .FrameBold = 7
                .top = sen + 230
                .height = 180
                .width = printWidth - .left
            End With
        End If
    End Sub


    '******************************************************************************
    'タイトル:サービス種類(1-1)11種類の利用申込内容の印刷(居宅・予防支援等)
    '******************************************************************************
    Private Sub printSyurui11(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        ' Advances 高さ基準変数 from its current value, drawing each row label, its value and an
        ' underline cell (AttrLine with height 0) at the new cursor; the whole block moves the
        ' cursor down by 650 in total.
        Dim left As Integer       '左位置
        Dim line2 As Integer
        Dim line3 As Integer
        Dim line4 As Integer
        Dim myLine As Integer

        Dim strs() As String
        Dim pd As c印刷_Cell
        Dim s As String
        Dim items() As String
        Dim ps As c印刷_Cell
        Dim ps2 As c印刷_Cell

        ReDim strs(0)

        Dim bekoColor As Color = Color.FromArgb(212, 212, 212)

        myLine = 50

        left = 30
        line2 = 90
        line3 = 280
        line4 = 410

        高さ基準変数 += 90
        ' Unlike the footer band, this band has a fixed width of 1791 and does not depend on
        ' printWidth.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .NoFrame = True
            .BackColor = bekoColor
            .left = left
            .top = 高さ基準変数
            .height = 30
            .width = 1791
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用申込内容】"
            .left = line2
            .top = 高さ基準変数
            .height = 30
            .width = 300
        End With

        高さ基準変数 += 50
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望利用開始日："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .NoFrame = True
            .left = line2
            .top = 高さ基準変数
            .height = 50
            .width = 320
        End With
        ' ps holds the current row's label and serves as the anchor for both the underline below
        ' it and the next row's label.
        ps = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            s = ""
            ' The start date is printed as a Japanese-era date followed by " から" only when it is
            ' not a null date; otherwise the value cell stays empty.
            If Not FCLib.mAdo.isNullDate(利用開始日) Then
                s = FCLib.fc.d日付関係.和暦YMD(利用開始日, False) + " から"
            End If
            .Text1 = s
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = 130
        End With

        高さ基準変数 += 50
        ' The underline is copied downward from the label, moved to the new cursor and stretched
        ' to printWidth; height 0 makes it a line.
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0
        End With

        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "希望回数・時間："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 80
        End With
        ps = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        ' wr is passed to MakeSentence with a width of 31 and printed on two lines in an 80-high
        ' row, which is why the cursor then moves 80.
        items = m印刷処理.MakeSentence(wr, 31, vbCrLf, False)
        ReDim Preserve items(2)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = items(1)
            .Text2 = items(2)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        高さ基準変数 += 80
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0
        End With

        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "サービス内容："
            .height = 50
        End With
        ps = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            ' Each service item adds ■ when its flag is set and □ when it is not, followed by its
            ' name, so all five items always appear.
            If 種類11_生活_調理_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "調理　"
            If 種類11_生活_洗濯_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "洗濯　"
            If 種類11_生活_掃除_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "掃除　"
            If 種類11_生活_買物_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "買物　"
            If 種類11_生活_その他_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "その他"
            ' Free text for the other item is cut to its first 10 characters and wrapped in
            ' full-width brackets; it is omitted when empty.
            If 種類11_生活_その他 <> "" Then .Text1 = .Text1 + "（" + Mid(種類11_生活_その他, 1, 10) + "）"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        高さ基準変数 += 50
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0
        End With

        高さ基準変数 += 40
        ' The body-care checkbox rows are indented to line4 and are 40 high, under the
        ' service-content label held in ps.
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            If 種類11_身体_食事_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "食事　"
            If 種類11_身体_衣類_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "衣類着脱　"
            If 種類11_身体_清拭_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "清拭　"
            If 種類11_身体_外出_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "外出　"
            .top += 40
            .left = line4
            .height = 40
        End With
        ps2 = pd

        高さ基準変数 += 40
        pd = pd.CellCopy(ps2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            ' The underlines for the indented rows start at line4, so their width is printWidth -
            ' line4 rather than running from the left edge.
            .width = printWidth - line4
            .height = 0
        End With

        高さ基準変数 += 10
        pd = pd.CellCopy(ps2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            If 種類11_身体_排泄_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "排泄　"
            If 種類11_身体_入浴_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "入浴　　　"
            If 種類11_身体_洗髪_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "洗髪　"
            If 種類11_身体_その他_有無 Then .Text1 = .Text1 + "■" Else .Text1 = .Text1 + "□"
            .Text1 = .Text1 + "その他　"
            If 種類11_身体_その他 <> "" Then .Text1 = .Text1 + "（" + Mid(種類11_身体_その他, 1, 10) + "）"
            .top = 高さ基準変数
            .left = line4
        End With
        ps2 = pd

        高さ基準変数 += 40
        pd = pd.CellCopy(ps2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .height = 0
            .width = printWidth - line4
            .top = 高さ基準変数
        End With

        高さ基準変数 += 40

        ' The remarks label is copied from the service-content label so it stays in the same
        ' column, then placed at the cursor.
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = "備　　考："
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .height = 40
            .width = 200
            .top = 高さ基準変数
        End With

        ' 備考 is passed to MakeSentence with a width of 34 and kept to four lines; padded entries
        ' print blank, but each line still gets its own 40-high row and underline.
        items = m印刷処理.MakeSentence(備考, 34, vbCrLf, False)
        ReDim Preserve items(4)
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.横, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = items(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        ps = pd

        高さ基準変数 += 40
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0
        End With

        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = items(2)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        ps = pd

        高さ基準変数 += 40
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0
        End With

        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = items(3)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        ps = pd

        高さ基準変数 += 40
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0
        End With

        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = items(4)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With
        ps = pd

        高さ基準変数 += 40
        ' Final underline; at this point the cursor has moved 90+50+50+80+50+40+40+10+40+40+4×40 =
        ' 650 below its starting value.
        pd = pd.CellCopy(ps, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0
        End With

    End Sub
End Class
