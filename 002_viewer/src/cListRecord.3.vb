Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class cListRecord

    '請求情報


    Private Const DeltaXFor負担割合追加 As Integer = 190 '## 2005/01/28
    '****************************************************************************************
    '* @name       : print様式3_4_一覧表_医療分含む_Header
    '* @type       : Sub
    '* @return     : なし
    '* @argument   : pdList, Nengetu, PageNo, printWidth
    '* @parameter  : なし
    '* @remarks    : ページのヘッダ部を印刷する
    '* @create     : 00/10/20
    '* @history    : 2005/04/04
    '*               2005/01/28
    '*               00/10/20 新規作成
    '****************************************************************************************
    Private Sub print様式3_4_一覧表_医療分含む_Header(ByVal pdList As List(Of c印刷_Cell), ByVal Nengetu As String, ByVal PageNo As Integer, ByVal printWidth As Integer)
        Dim bColor As Long
        Dim leftMgn, topMgn As Integer
        Dim cm As c印刷_Cell
        Dim pdCell As c印刷_Cell
        Dim noteCell As c印刷_Cell
        Dim sarea() As String
        ReDim sarea(0)

        bColor = RGB(212, 212, 212)

        '余白
        leftMgn = 100
        topMgn = 50
        '帳票名
        cm = New c印刷_Cell
        pdList.Add(cm)
        With cm
            ' The form-number label is chosen by 交換情報識別番号; any code not listed leaves Text1 as the
            ' new cell had it, so nothing specific is printed.
            Select Case 交換情報識別番号
                Case "7143" : .Text1 = "様式番号 ０３"
                Case "7144" : .Text1 = "様式番号 ０３の２"
                Case "7155" : .Text1 = "様式番号 ０４"
                Case "7156" : .Text1 = "様式番号 ０４の２"
                Case "7157" : .Text1 = "様式番号 ０４の３"
                Case "7158" : .Text1 = "様式番号 ０４の４"
            End Select
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = False
            .left = leftMgn + 1500 + 300
            .top = topMgn + 50
            .width = 0
        End With
        '作成年月
        cm = New c印刷_Cell
        pdList.Add(cm)
        ' Nengetu is read as year then month: the first four characters plus those from the fifth
        ' onward build a "yyyy/mm/01 00:00:00" string for Print対象年月_文字列設定, so a six-character
        ' value such as "yyyymm" is required.
        With cm
            '2017/08/29 ライン10上段 明細書上部の出力年月を和暦に
            .Text1 = "給付明細内容一覧《医療・食費等》（" & m共通情報.Print対象年月_文字列設定(Mid(Nengetu, 1, 4) & "/" & Mid(Nengetu, 5, 6) & "/01 00:00:00") & " 月分）"

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 18
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .NoFrame = True
            .left = leftMgn + 0
            .top = topMgn + 50
            .height = 0
            .width = 0
        End With
        '頁数の表示
        cm = New c印刷_Cell
        pdList.Add(cm)
        With cm
            ' Facility label for codes matched here; other codes leave the label blank apart from
            ' the padding below.
            Select Case 交換情報識別番号
                Case "7183" : .Text1 = "特養"
                Case "7194", "7195" : .Text1 = "老健"
                Case "7196" : .Text1 = "医療院"
            End Select
            ' The 20 trailing spaces push the right-aligned label left of printWidth, keeping it
            ' clear of the page number later drawn at the same position.
            .Text1 = .Text1 & Space(20)  '2式、3式、4式から呼ばれる為
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = printWidth
            .top = topMgn + 50
            .height = 0
        End With
        ' The office number uses pdCell rather than cm, so cm still refers to the facility-label
        ' cell when it is copied for the page number.
        pdCell = New c印刷_Cell
        pdList.Add(pdCell)
        With pdCell
            .NoFrame = True
            .Text1 = 事業所番号
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.下寄せ
            .left = 0
            .top = topMgn + 5
            .height = 0
            .width = printWidth
        End With
        ' The page number is a copy of the facility-label cell in the same position with a smaller
        ' font, so both share the right edge at printWidth.
        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.同位置, 1)
        With cm
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "P" & PageNo & " "
        End With

        ' These widths are written to class fields so Detail and Footer read them. Derived values:
        ' 医療分_請求額 = 190 − 30 = 160, 医療分_利用者負担額 = 160 − 30 = 130, 医療分_公費請求額 = 160 − 30 = 130,
        ' 医療分_本人負担額 = 130 − 30 = 100, and the 特定入所者サービス費 widths repeat these four (160, 130, 130,
        ' 100).
        m一覧医療系含む_Width保険者番号 = 120                                          '## 2005/01/28
        m一覧医療系含む_Width被保険者番号 = 160
        m一覧医療系含む_Width氏名 = 200
        m一覧医療系含む_Width費用総額 = DeltaXFor負担割合追加
        m一覧医療系含む_Width利用者負担額 = 160

        m一覧医療系含む_Width保険分_請求額 = DeltaXFor負担割合追加               '## 2005/01/28
        m一覧医療系含む_Width保険分_利用者負担額 = 160
        m一覧医療系含む_Width保険分_公費請求額 = m一覧医療系含む_Width保険分_請求額
        m一覧医療系含む_Width保険分_本人負担額 = m一覧医療系含む_Width保険分_利用者負担額
        m一覧医療系含む_Width医療分_請求額 = m一覧医療系含む_Width保険分_請求額 - 30
        m一覧医療系含む_Width医療分_利用者負担額 = m一覧医療系含む_Width保険分_利用者負担額 - 30
        m一覧医療系含む_Width医療分_公費請求額 = m一覧医療系含む_Width医療分_請求額 - 30
        m一覧医療系含む_Width医療分_本人負担額 = m一覧医療系含む_Width医療分_利用者負担額 - 30
        m一覧医療系含む_Width特定入所者サービス費_請求額 = m一覧医療系含む_Width医療分_請求額
        m一覧医療系含む_Width特定入所者サービス費_利用者負担額 = m一覧医療系含む_Width医療分_利用者負担額
        m一覧医療系含む_Width特定入所者サービス費_公費請求額 = m一覧医療系含む_Width医療分_公費請求額
        m一覧医療系含む_Width特定入所者サービス費_本人負担額 = m一覧医療系含む_Width医療分_本人負担額


        '見出し部====================================================================
        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.下, 1)
        With cm
            .top = .top + 20
            .left = leftMgn + 60

            ' Detail rows place their 保険者番号 cell at this left, so moving this heading also moves
            ' the data column under it.
            m一覧医療系含む_Left保険者番号 = .left                            '## 2005/01/28
            .width = m一覧医療系含む_Width保険者番号
            .height = 70
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "保険者"
            .Text2 = "番号　"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With

        ' Only width and text change here; font, height, frame and alignment come from the
        ' previous heading cell through the copy.
        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            .width = m一覧医療系含む_Width被保険者番号
            .Text1 = "被保険者"
            .Text2 = "番号"
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            .width = m一覧医療系含む_Width氏名
            .Text1 = "　"
            .Text2 = "氏名"
            .BackColor = Color.White
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            .width = m一覧医療系含む_Width費用総額 + 10
            ' Width is 190 + 10 = 200, and this cell's left is recorded in the shared 費用総額 field.
            m一覧医療系含む_Left費用総額 = .left                          '## 2005/01/28
            .Text1 = "　　　　" '全角×４個
            .Text2 = "費用合計"
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .BackColor = Color.White
        End With

        '利用者負担割合
        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            .width = 85
            .left = 840
            ' Font size 7 fits the two-line label in the narrow width of 85; the next cell sets
            ' size 9 again, so later copies do not inherit 7.
            .Fontsize = 7
            .Text1 = "利用者"
            .Text2 = "負担割合"
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            ' Width is 160 − 30 = 130.
            .width = m一覧医療系含む_Width利用者負担額 - 30 '## 2005/01/28
            .left = 980
            .Fontsize = 9                                           '## 2005/01/28
            .Text1 = "利用者"
            .Text2 = "負担額"
            .BackColor = Color.White
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            ' One heading spans two data columns, the claim and the burden amount: 190 + 160 = 350
            ' wide, with both sub-captions on the second line.
            .width = m一覧医療系含む_Width保険分_請求額 + m一覧医療系含む_Width保険分_利用者負担額                              ''## 2005/01/28
            .left = 1080
            .Text1 = "　　介護保険分　"
            .Text2 = "請求額　　負担額"
            .BackColor = Color.White
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            .width = m一覧医療系含む_Width保険分_公費請求額 + m一覧医療系含む_Width保険分_本人負担額                     ''## 2005/01/28
            .left = 1380
            .Text1 = "　　介護公費分　"
            .Text2 = "請求額　　負担額"
            .BackColor = Color.White
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            ' Width is 160 + 130 = 290 from the derived medical widths.
            .width = m一覧医療系含む_Width医療分_請求額 + m一覧医療系含む_Width医療分_利用者負担額
            .left = 1700
            .Text1 = "　　医療保険分　"
            .Text2 = "　請求額　負担額"
            .BackColor = Color.White
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            ' Width is 130 + 100 = 230.
            .width = m一覧医療系含む_Width医療分_公費請求額 + m一覧医療系含む_Width医療分_本人負担額
            .left = 2005
            .Text1 = "　　医療公費分　"
            .Text2 = "　 請求額 負担額"
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            ' Width is 160 + 130 = 290, because these fields copy the medical ones.
            .width = m一覧医療系含む_Width特定入所者サービス費_請求額 + m一覧医療系含む_Width特定入所者サービス費_利用者負担額
            .left = 2200
            .Text1 = "　　食費等保険分 "
            .Text2 = "　 請求額  負担額"
            .BackColor = Color.White
        End With

        ' The legend goes in its own noteCell, raised by its height plus 10 so it sits above the
        ' heading; cm still refers to the food-cost heading, so the next copy continues the row
        ' from there.
        noteCell = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.同位置, 1)
        With noteCell
            .top = .top - (.height + 10)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 6
            ' The legend wording depends on 交換情報識別番号: the three codes named here get one text, and
            ' any other code gets the other.
            If (交換情報識別番号.Equals("7157")) OrElse (交換情報識別番号.Equals("7158")) Then
                .Text1 = "　　　「医療」・・・・特定治療・特別診療費"
            ElseIf (交換情報識別番号.Equals("7196")) Then
                .Text1 = "　　　「医療」・・・・特定治療・特別診療費"
            Else
                .Text1 = "　　　「医療」・・・・特定治療・特別療養費"
            End If
            .Text2 = "　　　「食費等」・・・特定入所者サービス費"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        End With

        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
        With cm
            ' Width is 130 + 100 = 230.
            .width = m一覧医療系含む_Width特定入所者サービス費_公費請求額 + m一覧医療系含む_Width特定入所者サービス費_本人負担額
            .left = 2520
            .Text1 = "　　食費等公費分 "
            .Text2 = "　 請求額 負担額"
        End With
        ' A thick rule (FrameBold 8) below the headings runs from leftMgn to printWidth.
        cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.下, 1)

        With cm
            '罫線
            .left = leftMgn
            .width = printWidth - .left
            .top = .top + 10
            .height = 0
            .AttrLine = True
            .FrameBold = 8
        End With

    End Sub

    '******************************************************************************
    '* @name       : print様式3_4_一覧表_医療分含む_Detail
    '* @type       : Sub
    '* @return     : なし
    '* @argument   : pdList, iKyufuMeisaiItiran, lineCnt, personCnt, printWidth, endOfTop
    '* @parameter  : なし
    '* @remarks    : 明細行を印刷する
    '* @create     : 00/10/23
    '* @history    : 2005/01/30
    '*               00/10/23 新規作成
    '******************************************************************************
    Private Sub print様式3_4_一覧表_医療分含む_Detail(ByVal pdList As List(Of c印刷_Cell), _
    ByVal iKyufuMeisaiItiran() As cListRecord.Type様式2_3_4_一覧, ByRef lineCnt As Integer, _
    ByRef personCnt As Integer, ByVal printWidth As Integer, ByRef endOfTop As Integer)

        Dim bColor As Long
        Dim leftMgn As Integer
        Dim Cnt As Integer
        Dim pdCell As c印刷_Cell
        Dim sarea() As String
        ReDim sarea(0)

        bColor = RGB(212, 212, 212)

        '余白
        leftMgn = 100

        ' Prints at most 36 rows, and stops early when the records run out. Row lineCnt is read
        ' before the bound check, so the caller must not call with lineCnt above UBound.
        For Cnt = 1 To 36   '2017/03/14 縦に線を当てる行数(33→36) （A4横　上下縦(0,35行)を切った）
            '連番
            pdCell = New c印刷_Cell
            pdList.Add(pdCell)
            With pdCell
                .NoFrame = True
                .left = leftMgn + 45
                .width = 0
                .top = endOfTop
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' The serial number is lineCnt itself, so numbering carries on across pages.
                .Text1 = lineCnt & Space(1)
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = m一覧医療系含む_Left保険者番号        '## 2005/01/28
                .width = m一覧医療系含む_Width保険者番号
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                ' Only the last six characters of 保険者番号 are printed.
                .Text1 = Right(iKyufuMeisaiItiran(lineCnt).保険者番号, 6)
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .width = m一覧医療系含む_Width被保険者番号                                    '## 2005/01/28
                .Text1 = iKyufuMeisaiItiran(lineCnt).被保番号
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .width = m一覧医療系含む_Width氏名                                            '## 2005/01/28

                ' Names longer than 8 characters are cut to the first 7, while an 8-character name
                ' prints whole: a 9-character name shows 7.
                If Len(iKyufuMeisaiItiran(lineCnt).氏名) > 8 Then
                    .Text1 = Mid(iKyufuMeisaiItiran(lineCnt).氏名, 1, 7)
                Else
                    .Text1 = iKyufuMeisaiItiran(lineCnt).氏名
                End If

            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                ' Amount cells are right-aligned with width 0 at fixed lefts; the footer uses the
                ' same lefts, so totals line up under the rows. "#,###,##0" prints 1234567 as
                ' "1,234,567" and 0 as "0".
                .left = 830
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).費用合計, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 940
                ' A 被保番号 starting with "H" always shows 0. Otherwise the share is (100 − 保険給付率) /
                ' 10, so a rate of 90 prints 1 and a rate of 70 prints 3.
                If "H" = Mid(iKyufuMeisaiItiran(lineCnt).被保番号, 1, 1) Then
                    .Text1 = "0"
                Else
                    .Text1 = Format((100 - iKyufuMeisaiItiran(lineCnt).保険給付率) / 10, "#0")
                End If
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 1100
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).利用者負担額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 1270
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).保険請求額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 1420
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).保険利用者負担額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 1570
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).公費請求額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 1720
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).公費本人負担額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 1850
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_保険請求額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 1980
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_利用者負担額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 2110
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_公費請求額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 2230
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).医療分_公費本人負担額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = 2370
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_保険請求額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                ' The last three columns step right by the shared widths from the left the copy
                ' starts with; if that is the previous left, 2370 becomes 2500, then 2630, then
                ' 2730.
                .left = .left + m一覧医療系含む_Width特定入所者サービス費_利用者負担額     '## 2005/01/28
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_利用者負担額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = .left + m一覧医療系含む_Width特定入所者サービス費_公費請求額         '## 2005/01/28
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_公費請求額, "#,###,##0")
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右, 1)
            With pdCell
                .left = .left + m一覧医療系含む_Width特定入所者サービス費_本人負担額         '## 2005/01/28
                .Text1 = Format(iKyufuMeisaiItiran(lineCnt).特定入所者サービス費_公費本人負担額, "#,###,##0")
            End With

            ' endOfTop moves by the row height less 2, then the thin rule is drawn there. With a
            ' height of 40, one row plus the gap below it takes 38 + 5 = 43 units.
            endOfTop = endOfTop + pdCell.height - 2

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)

            With pdCell
                '罫線
                .left = leftMgn
                .width = printWidth - .left
                .top = endOfTop
                .height = 0
                .AttrLine = True
                .FrameBold = 1
            End With

            ' The extra 5 separates the rule from the next row's text; the caller's footer starts
            ' from this final value.
            endOfTop = endOfTop + 5

            ' Both counters are ByRef and move together once per printed row, so the caller sees
            ' how many records this page used.
            lineCnt = lineCnt + 1
            personCnt = personCnt + 1

            ' After 36 rows without running out, lineCnt already points at the first unprinted
            ' record for the next page.
            If lineCnt > UBound(iKyufuMeisaiItiran) Then
                Exit For
            End If
        Next Cnt

    End Sub

    '******************************************************************************
    '* @name       : print様式3_4_一覧表_医療分含む_Footer
    '* @type       : Sub
    '* @return     : なし
    '* @argument   : pdList, kensu, iKyufuMeisaiItiran, printWidth, endOfTop
    '* @parameter  : なし
    '* @remarks    : ページのフッタ部を印刷する
    '* @create     : 00/10/23
    '* @history    : 2005/01/30
    '*               2005/01/28
    '*               00/10/23 新規作成
    '******************************************************************************
    Private Sub print様式3_4_一覧表_医療分含む_Footer(ByVal pdList As List(Of c印刷_Cell), ByVal kensu As Integer, _
        ByVal iKyufuMeisaiItiran As Type様式2_3_4_一覧, ByVal printWidth As Integer, ByVal endOfTop As Integer)
        Dim bColor As Long
        Dim leftMgn, topMgn As Integer
        Dim cm As c印刷_Cell
        Dim pdCell As c印刷_Cell
        Dim sarea() As String
        ReDim sarea(0)

        bColor = RGB(212, 212, 212)

        '余白
        leftMgn = 100
        topMgn = 50
        '罫線
        cm = New c印刷_Cell
        pdList.Add(cm)
        With cm
            .left = leftMgn
            .width = printWidth - .left
            .top = endOfTop + 20
            .height = 0
            .AttrLine = True
            .FrameBold = 8
        End With
        ' When kensu is 0, only the closing rule is printed, with no count, label or totals.
        If kensu > 0 Then
            '件数
            cm = New c印刷_Cell
            pdList.Add(cm)
            With cm
                .NoFrame = True
                .left = leftMgn + 40
                .width = 0
                .top = endOfTop + 30
                .height = 40
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                ' The count is right-aligned ending at leftMgn + 40, with "件" just after it at
                ' leftMgn + 60 and "合計" at leftMgn + 400.
                .Text1 = kensu & Space(1)
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "件"
                .left = leftMgn + 60
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .Text1 = "合計"
                .left = leftMgn + 400
            End With

            ' Totals are bold from here on, because each later copy inherits FontBold. Lefts match
            ' the detail amount columns, and the burden-share column at 940 gets no total.
            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .FontBold = True
                .left = 830
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = Format(iKyufuMeisaiItiran.費用合計, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 1100
                .Text1 = Format(iKyufuMeisaiItiran.利用者負担額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 1270
                .Text1 = Format(iKyufuMeisaiItiran.保険請求額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 1420
                .Text1 = Format(iKyufuMeisaiItiran.保険利用者負担額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 1570
                .Text1 = Format(iKyufuMeisaiItiran.公費請求額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 1720
                .Text1 = Format(iKyufuMeisaiItiran.公費本人負担額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 1850
                .Text1 = Format(iKyufuMeisaiItiran.医療分_保険請求額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 1980
                .Text1 = Format(iKyufuMeisaiItiran.医療分_利用者負担額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 2110
                .Text1 = Format(iKyufuMeisaiItiran.医療分_公費請求額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 2230
                .Text1 = Format(iKyufuMeisaiItiran.医療分_公費本人負担額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = 2370
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_保険請求額, "#,###,##0")
            End With

            ' The same relative stepping as the detail rows keeps these three totals under their
            ' columns.
            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = .left + m一覧医療系含む_Width特定入所者サービス費_利用者負担額     '## 2005/01/28
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_利用者負担額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = .left + m一覧医療系含む_Width特定入所者サービス費_公費請求額         '## 2005/01/28
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_公費請求額, "#,###,##0")
            End With

            cm = cm.CellCopy(cm, pdList, en.印刷セル_コピー方向.右, 1)
            With cm
                .left = .left + m一覧医療系含む_Width特定入所者サービス費_本人負担額         '## 2005/01/28
                .Text1 = Format(iKyufuMeisaiItiran.特定入所者サービス費_公費本人負担額, "#,###,##0")
            End With

        End If

    End Sub

End Class
