' Builds the page header of a service usage application form by appending print cells to a list
' the caller owns. It reads the selected user from the cache manager, then the insurance
' certificate in force on the application date, the service office and the insurer. It lays out a
' title, the application date and an office block on the left, and an applicant block on the
' right. It then draws a shaded user-information heading followed by label/value rows, each closed
' by a rule line. Vertical placement runs on one shared cursor, 高さ基準変数, which the rows raise and
' lower in order, so inserting or reordering rows shifts every row below.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib
Imports FCLib.fc

Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本




    ''' <summary>
    ''' Appends cells to pdList in drawing order without clearing it. printWidth is the page's right
    ''' edge: the title is centred across it, the date is right-aligned to it, and most rule lines
    ''' stretch to it.
    ''' </summary>
    Private Sub printHeader(ByRef pdList As List(Of c印刷_Cell), printWidth As Integer)
        Dim s事業所 As cCashJigyosyo
        Dim s保険者 As cデータ_保険者
        Dim l As cCashRiyosya
        Dim lh As cCashHokensyo

        Dim p As c印刷_Cell
        Dim 作成日 As String
        Dim 開始日 As String
        Dim 終了日 As String

        Dim wk() As String = New String(0) {}

        Dim lngColorTMP As Color
        ' This light grey is used only for the background bar behind the 【利用者情報】 heading.
        lngColorTMP = Color.FromArgb(212, 212, 212)

        Dim lngcellWidth As Integer

        Dim サービス名称 As String
        ' lh starts as an empty certificate and is replaced only when an application date exists.
        ' Without a date, the insurer, insured number, application class, care level and validity
        ' period all come from that empty object.
        l = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        lh = New cCashHokensyo
        If Not isNullDate(Me.申込日) Then
            lh = l.GetHokensyoInf(Me.申込日, False, "")

        End If

        s事業所 = Nothing
        s事業所 = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所番号)
        s保険者 = Nothing
        ' The insurer lookup uses lh.HokensyaNo, so it must run after lh has been resolved for the
        ' application date.
        s保険者 = mCashManager.Get保険者情報(lh.HokensyaNo)


        サービス名称 = ""
        ' Maps the stored service-type code string to the wording printed in the title. Any other
        ' value falls to Case Else, which leaves サービス名称 empty, so the title reads only "利用申込書"
        ' with its padding.
        Select Case Me.サービス種類
            Case "11.訪問介護"
                サービス名称 = "訪問介護サービス"
            Case "12.訪問入浴介護"
                サービス名称 = "訪問入浴サービス"
            Case "13.訪問看護"
                サービス名称 = "訪問看護"
            Case "14.訪問リハビリ"
                サービス名称 = "訪問リハビリテーション"
            Case "15.通所介護"
                サービス名称 = "通所介護（デイサービス）"
            Case "16.通所リハビリ"
                サービス名称 = "通所リハビリテーション"
            Case "17.福祉用具貸与"
                サービス名称 = "福祉用具貸与"
            Case "21.短期入所・療養"
                サービス名称 = "短期入所（ショートステイ）"
            Case "78.地域密着型通所介護"
                サービス名称 = "地域密着型通所介護"

            Case Else

        End Select


        'Title
        p = New c印刷_Cell()
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .WithUnderLine = 4
            ' The three spaces on each side widen the underlined span. Height 0 with width
            ' printWidth centres the title across the whole page.
            .Text1 = "   " & サービス名称 & "利用申込書   "
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = 0
            .top = 170
            .height = 0
            .width = printWidth

        End With
        高さ基準変数 = 50

        '申込日付
        p = New c印刷_Cell()
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' With no application date, blank year/month/day slots are printed so the date can be
            ' filled in by hand.
            If isNullDate(Me.申込日) Then
                .Text1 = "　" & "年" & "　" & "月" & "　" & "日"
            Else
                .Text1 = d日付関係.和暦YMD(Me.申込日, False)
            End If
            .Text1 = "申込日：" & .Text1
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            ' Left at printWidth with width 0 anchors the right-aligned date at the page's right
            ' edge.
            .left = printWidth
            .top = 高さ基準変数
            .height = 0
            .width = 0

        End With
        高さ基準変数 = 高さ基準変数 + 220


        '事業所住所
        wk = MakeSentence(s事業所.名称, 29, vbCrLf, False)
        ' ReDim Preserve keeps indices up to 2 valid, so wk(1) and wk(2) can be read even when the
        ' office name wraps to a single line. The code reads the result starting from index 1.
        ReDim Preserve wk(2)

        p = New c印刷_Cell()
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = wk(1)
            .Text2 = wk(2) & " "
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 30
            ' The date row sits at cursor 50, and the cursor then moves to 270, so the office name
            ' is drawn at 260 and 60 high.
            .top = 高さ基準変数 - 10
            .height = 60
            .width = 0

        End With
        高さ基準変数 = 高さ基準変数 + 90


        '事業所TEL番(3行目)
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "TEL " & s事業所.TEL
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .top = 高さ基準変数
            .width = 0
        End With

        '事業所FAX
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "FAX " & s事業所.FAX
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 350
            .width = 0
        End With
        高さ基準変数 = 高さ基準変数 - 20

        '担当者名  
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.下, 1)
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            ' Pads with 10 spaces and keeps the first 10 characters, so "様" always falls at the
            ' same position. A 2-character name, for example, is followed by 8 spaces.
            .Text1 = Mid(Me.担当者名 + Space(10), 1, 10) & "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 30
            .top = 高さ基準変数
            .height = 0
            .width = 0

        End With
        高さ基準変数 = 高さ基準変数 - 65


        '申込者氏名
        p = New c印刷_Cell()
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "申込者氏名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 990
            ' lngcellWidth holds this left edge (990) so the address label below can realign with
            ' it.
            lngcellWidth = .left
            .top = 高さ基準変数
            .height = 35
            .width = 250

        End With
        ' wkp holds the label cell of the current row. Later rows are copied downward from it so
        ' labels stay in one column.
        Dim wkp As c印刷_Cell = p
        '申込者氏名
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10

            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.申込者_氏名, 0) & Space(3) & "様"

            ' The name is measured before ConvertSecretString is applied, and names longer than 8
            ' characters drop from 10pt to 8pt.
            If Len(Me.申込者_氏名) > 8 Then
                .Fontsize = 8
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .width = 320

        End With


        '申込者住所（1行目）
        高さ基準変数 = 高さ基準変数 + 45
        ' The address label is copied down from the name label, 45 below it, and forced back to
        ' left lngcellWidth.
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "住　　所"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下上寄せ

            .NoFrame = True
            .left = lngcellWidth
            .top = 高さ基準変数
            .height = 20

            .width = 170
        End With

        wkp = p

        Dim strFontSize As Integer
        Dim is2Row As Boolean

        ' The joined address is measured before conversion. Example: 37 characters is more than
        ' 36, so it prints at 7pt and wraps at 24 characters; 36 or fewer prints at 9pt and wraps
        ' at 18.
        is2Row = (Me.申込者_住所_結合.Length > (18 * 2))

        If is2Row Then
            strFontSize = 7
        Else
            strFontSize = 9
        End If


        '郵便番号
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = strFontSize
            .FontBold = False

            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.申込者_住所_郵便番号, 0)
            ' "〒" is prefixed only when the converted postal code is non-empty, so an empty code
            ' leaves the cell blank.
            If .Text1 <> "" Then
                .Text1 = "〒 " & .Text1
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .width = 0

        End With

        '申込者住所（2行目）
        高さ基準変数 = 高さ基準変数 + 20
        ' The address is converted first and then wrapped. ReDim Preserve keeps wk(1) to wk(3)
        ' readable even when the address wraps to fewer lines.
        wk = MakeSentence(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.申込者_住所_結合, 0), If(is2Row, 24, 18), vbCrLf, False)
        ReDim Preserve wk(3)

        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = strFontSize
            .top = 高さ基準変数

            .height = 55
            ' With one wrapped line, only Text1 is filled. With more, the cell moves down 10,
            ' carries three lines, and the cursor gains an extra 30 so the TEL row clears them.
            If wk(2) = Nothing Then
                .Text1 = wk(1)
            Else
                .top = .top + 10
                .Text1 = wk(1)
                .Text2 = wk(2)
                .Text3 = wk(3)
                高さ基準変数 = 高さ基準変数 + 30

            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下上寄せ
            .NoFrame = True
            ' The address text is offset 215 from the label copy (990 becomes 1205), which places
            ' it beside the postal code.
            .left = .left + 215

            .width = 0

        End With


        高さ基準変数 = 高さ基準変数 + 65
        ' The applicant TEL row starts 65 below the address cursor, again copied down from the
        ' address label.
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "TEL"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

            .NoFrame = True
            .top = 高さ基準変数
            .height = 0
            .width = 60

        End With

        'TEL
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.申込者_TEL, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

            .NoFrame = True
            .width = 250

        End With

        '続柄
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "続柄："

            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .width = 90

        End With


        '続柄
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .Fontsize = 9
            .Text1 = Me.申込者_続柄

            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .width = 0

        End With

        Dim full2harf9 As Integer
        Dim full2harf5 As Integer
        Dim full2harf7 As Integer
        Dim full2harf15 As Integer

        Dim margin As Integer

        Dim w利用者情報欄 As Integer


        margin = 50

        full2harf9 = 30
        full2harf5 = 90
        full2harf7 = 280
        full2harf15 = 410
        ' The heading bar spans from left 30 to the page edge. Example: printWidth 1400 gives a
        ' width of 1370.
        w利用者情報欄 = printWidth - full2harf9


        'workcell
        高さ基準変数 = 高さ基準変数 + 40
        ' The grey bar is appended first. The near-white label cell that follows overlaps it at
        ' left 90, so the heading appears set into the bar.
        p = New c印刷_Cell()
        pdList.Add(p)
        With p

            .NoFrame = True
            .BackColor = lngColorTMP
            .left = full2harf9
            .top = 高さ基準変数
            .height = 30

            .width = w利用者情報欄

        End With


        p = New c印刷_Cell()
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【利用者情報】"
            .left = 90
            .top = 高さ基準変数
            .height = 30
            .width = 240
        End With


        '保険者
        高さ基準変数 = 高さ基準変数 + 70
        ' The insurer row opens the user section 70 below the heading. Its centred label cell
        ' becomes wkp for the rule line under it.
        p = New c印刷_Cell()
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "保険者"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = True
            .left = full2harf5
            .top = 高さ基準変数
            .height = 40
            .width = 120

        End With
        wkp = p

        '保険者番号
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' s保険者 is the insurer fetched with lh.HokensyaNo, so these values follow the
            ' certificate chosen for the application date.
            .Text1 = s保険者.保険者番号

            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

            .width = 130

        End With

        '保険者名
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = s保険者.保険者名

        End With

        高さ基準変数 = 高さ基準変数 + 40
        '線 
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            .width = 700
            .top = 高さ基準変数
            .height = 0

        End With

        高さ基準変数 = 高さ基準変数 - 40

        ' The cursor was stepped back by 40, so the insured-number label shares the insurer row,
        ' moved right to left 1050.
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "被保険者番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .top = 高さ基準変数
            .left = 1050
            .width = 240

        End With
        wkp = p

        '被保険者番号
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, lh.HihoNo, 0)
        End With


        '線 
        高さ基準変数 = 高さ基準変数 + 40
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            ' The rule runs from the label's left to the page edge. Example: left 1050 with
            ' printWidth 1400 gives a width of 350.
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With
        高さ基準変数 = 高さ基準変数 + 50

        ' The user-name row starts 50 below the previous rule. Its label cell becomes the anchor
        ' copied by every later row in this section.
        p = New c印刷_Cell()
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "利用者名："
            .left = full2harf5
            .height = 60
            .top = 高さ基準変数
            .width = 320
        End With

        wkp = p

        '利用者名
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, l.simei, 0)
            'シークレット対応
            If Len(l.simei) > 8 Then
                .Fontsize = 9
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ

            .width = 350

        End With

        '様
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)


        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            ' For names longer than 8 characters, "様" moves a further 200 right to clear the
            ' longer text.
            If Len(l.simei) > 8 Then
                .left = .left + 200
            End If
        End With

        '線
        高さ基準変数 = 高さ基準変数 + 60
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With

        ' Each later row copies the previous label cell downward, inheriting its font and width,
        ' and only replaces the label text.
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)
        p.Text1 = "生年月日："

        wkp = p

        '生年月日
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9

            作成日 = ""
            If Not isNullDate(l.birth) Then
                作成日 = d日付関係.和暦YMD(l.birth, False)
            End If
            ' 作成日 is reused for the birth date. It stays empty when the date is null, while the
            ' age part is computed in every case.
            .Text1 = 作成日 & "　　" & d日付関係.年齢(l.birth, Date.MinValue) & "  歳"

            .width = 700

        End With


        '線
        高さ基準変数 = 高さ基準変数 + 50
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With

        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)
        p.Text1 = "申請区分："

        wkp = p


        '申請区分
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10


            ' "認定" is tested before "申請", so a value containing both marks 認定済み. A value
            ' containing neither leaves both circles hollow.
            If InStr(lh.SinseiKubun, "認定") > 0 Then
                p.Text1 = "●認定済み　○申請中"
            ElseIf InStr(lh.SinseiKubun, "申請") > 0 Then
                p.Text1 = "○認定済み　●申請中"

            Else
                p.Text1 = "○認定済み　○申請中"

            End If

        End With

        '線
        高さ基準変数 = 高さ基準変数 + 60
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With

        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)
        p.Text1 = "認定結果："

        wkp = p

        '認定結果
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)
        With p
            .Fontsize = 10


            ' Only exact matches on the listed care levels fill in a mark. Any other value leaves
            ' Text1 as CellCopy produced it.
            If lh.Yokaigodo = "要介護１" Then
                .Text1 = "●要介護１　○要介護２　○要介護３　○要介護４　○要介護５"

            ElseIf lh.Yokaigodo = "要介護２" Then
                .Text1 = "○要介護１　●要介護２　○要介護３　○要介護４　○要介護５"

            ElseIf lh.Yokaigodo = "要介護３" Then
                .Text1 = "○要介護１　○要介護２　●要介護３　○要介護４　○要介護５"

            ElseIf lh.Yokaigodo = "要介護４" Then
                .Text1 = "○要介護１　○要介護２　○要介護３　●要介護４　○要介護５"

            ElseIf lh.Yokaigodo = "要介護５" Then
                .Text1 = "○要介護１　○要介護２　○要介護３　○要介護４　●要介護５"


            ElseIf lh.Yokaigodo = "要支援１" Then
                .Text1 = "●要支援１　○要支援２"
            ElseIf lh.Yokaigodo = "要支援２" Then
                .Text1 = "○要支援１　●要支援２"
            ElseIf lh.Yokaigodo = "事業対象者" Then
                .Text1 = "●事業対象者"

            End If


        End With
        '線
        高さ基準変数 = 高さ基準変数 + 60
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With

        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)
        p.Text1 = "認定有効期間："
        wkp = p

        '認定有効期間
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10

            '認定有効期間（開始日）
            開始日 = ""
            If Not isNullDate(lh(False)) Then
                開始日 = d日付関係.和暦YMD(lh(False), False)
            End If
            '認定有効期間（終了日）
            終了日 = ""
            If Not isNullDate(lh.syuryoBi(False)) Then
                ' An end date equal to 12/31/2099 is left blank, so only the start date and "～"
                ' are printed.
                If #12/31/2099# <> lh.syuryoBi(False) Then

                    終了日 = d日付関係.和暦YMD(lh.syuryoBi(False), False)
                End If
            End If

            .Text1 = 開始日 + "　～　" & 終了日

        End With

        '線
        高さ基準変数 = 高さ基準変数 + 60
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With

        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)
        p.Text1 = "住　　所:"
        wkp = p

        Dim seiso As String
        seiso = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, l.jusyo, 0)

        Dim is3Row As Boolean
        ' The converted address is measured. Example: 65 characters is more than 64, so it wraps
        ' at 45 characters and prints at 7pt; otherwise it wraps at 32 at 10pt.
        is3Row = (seiso.Length > (32 * 2))

        '住所（1行目）
        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)
        ' wkp2 is an upward copy of the address cell and carries the postal code above the wrapped
        ' address lines, at the same font size.
        Dim wkp2 As c印刷_Cell = p.CellCopy(p, pdList, en.印刷セル_コピー方向.上, 1)

        With wkp2
            .Text1 = "〒 " + m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, l.yubinNo, 0)
            .FontName = "ＭＳ ゴシック"
            .Fontsize = If(is3Row, 7, 10)

        End With

        wk = MakeSentence(seiso, If(is3Row, 45, 32), vbCrLf, False)
        ReDim Preserve wk(3)


        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = If(is3Row, 7, 10)
            .FontBold = False
            ' When the address needs a second line, the cell grows to 90 high and the cursor gains
            ' 40 so the next rule clears it.
            If wk(2) <> "" Then
                .height = 90
                高さ基準変数 = 高さ基準変数 + 40
            End If
            .left = .left + 200
            .Text1 = wk(1)
            .Text2 = wk(2)
            .Text3 = wk(3)


        End With

        '線
        高さ基準変数 = 高さ基準変数 + 60
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        With p
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With

        '-------------------------------------
        'TEL/FAX
        '-------------------------------------
        高さ基準変数 = 高さ基準変数 + 10
        ' The TEL/FAX row starts 10 below the address rule. Both numbers go through
        ' ConvertSecretString and share one text cell.
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.下, 1)

        With p
            .Text1 = "TEL/FAX："
            .top = 高さ基準変数
        End With

        wkp = p

        p = p.CellCopy(p, pdList, en.印刷セル_コピー方向.右, 1)

        With p
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .top = 高さ基準変数

            .Text1 = "TEL：" &
            m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, l.TEL, 0) &
            Space(4) & "FAX：" &
            m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, l.FAX, 0)
        End With
        高さ基準変数 = 高さ基準変数 + 50
        '線
        p = p.CellCopy(wkp, pdList, en.印刷セル_コピー方向.上, 1)

        ' This closing rule leaves 高さ基準変数 at its own top, which is where the cursor stands when
        ' the method returns.
        With p
            .AttrLine = True
            .FrameBold = 4
            .width = printWidth - .left
            .top = 高さ基準変数
            .height = 0

        End With
    End Sub
End Class
