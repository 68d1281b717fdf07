' Lays out a landscape weekly service plan sheet entirely inside its constructor, reading plan
' data from a 計画書3 object and, optionally, a 計画書1 object. Header text, the user's name and gender,
' the non-weekly services text and the footer office name are set on designer controls first. A
' half-hour row height is then derived from two ruled lines and drives every position below: 24
' hourly text boxes of daily activities, and one gray box plus three labels per weekly entry,
' placed by weekday column and start time. Boxes and labels are collected in two lists and added
' to the Detail section only after all entries are laid out, and the consent subreport is switched
' on last.
Imports FCLib

Partial Public Class rpt週間サービス計画表
    Inherits BelriTix.AbstractRptFc標準フォーマット_横_HF無し


    ''' <summary>
    ''' All parameters are optional. c計画書1 only supplies the draft creation date and the support
    ''' office number for the footer, and Is署名捺印欄計画書1のみ suppresses the consent section for
    ''' non-prevention plans.
    ''' </summary>
    Sub New(Optional ByVal c計画書1 As cデータ_計画書_計画書1 = Nothing, Optional ByVal c計画書3 As cデータ_計画書_計画書3 = Nothing, Optional ByVal Is署名捺印欄計画書1のみ As Boolean = False)
        MyBase.New()

        ' この呼び出しは、Windows Form デザイナで必要です。
        InitializeComponent()

        txtH_タイトル.Text = "週間サービス計画表"
        txtH_見出し1.Text = "第３表"
        ' Every later step dereferences c計画書3, so without it the report keeps only the title and
        ' heading set above.
        If c計画書3 Is Nothing Then
            Exit Sub
        End If
        With c計画書3
            ' For prevention plans (Is予防) the draft suffix and the creation date line are not
            ' touched; only non-prevention plans set them.
            If .Is予防 Then
            Else
                If PropIni_.Is居宅サービス計画書_原案印刷 Then
                    txtH_タイトル.Text &= "（原案）"
                End If

                ' The creation date starts from the print setting value and is replaced by the
                ' plan's draft creation date only when that option is on and c計画書1 was passed. If
                ' the date is empty and empty-printing is off, the line is hidden. If it is empty
                ' and allowed, a blank form is printed. Otherwise it prints as a Japanese-era
                ' date.
                Dim 作成日 As Date
                作成日 = PropRes.印刷設定_居宅サービス計画_枠外作成年月日
                If PropIni_.Is居宅サービス計画書_原案作成日を印刷 AndAlso c計画書1 IsNot Nothing Then
                    作成日 = c計画書1.原案作成日
                End If
                If PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 = False AndAlso mAdo.isNullDate(作成日) Then
                    txtH_作成年月日.Visible = False
                Else
                    If mAdo.isNullDate(作成日) Then
                        txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
                    Else
                        txtH_作成年月日.Text = "作成年月日　" & fc.d日付関係.和暦YMD(作成日, False)
                    End If
                End If
            End If

            ' The user is looked up by the plan's user key, and the name goes through
            ' ConvertSecretString with the personal-information suppression option, so the printed
            ' text may differ from simei.
            With mCashManager.Get利用者情報(.FK_利用者)
                Dim pt氏名 As String = .simei
                Dim pt性別 As String = .seibetu

                Dim 印刷Pt氏名 As String = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, pt氏名, 0)
                lbl性別.Text = pt性別
                ' Converted names longer than 8 characters print at 8pt and shorter ones at 11pt,
                ' both bottom-aligned. The split point is the 1-based position of the first space,
                ' or 8 if there is none, and the two Mid parts are rejoined in order. For example,
                ' "ABCD EFGHIJ" gives position 5, so "ABCD " and "EFGHIJ" are joined.
                If Len(印刷Pt氏名) > 8 Then
                    Dim 空白位置 As Integer = 0

                    If InStr(印刷Pt氏名, " ") > 0 Then
                        空白位置 = InStr(印刷Pt氏名, " ")
                    Else
                        空白位置 = 8
                    End If
                    txt利用者.Font = New Font("ＭＳ ゴシック", 8)
                    txt利用者.Text = Mid(印刷Pt氏名, 1, 空白位置) & Mid(印刷Pt氏名, 空白位置 + 1)
                    txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
                Else
                    txt利用者.Font = New Font("ＭＳ ゴシック", 11)
                    txt利用者.Text = 印刷Pt氏名
                    txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
                End If
            End With
        End With

        With c計画書3
            Dim Moji() As String

            Dim s As String

            Moji = m印刷処理.MakeSentence(.週単位以外のサービス, 69, vbCrLf, False)  '4個以上は無視
            ' ReDim Preserve fixes the upper bound at 2, so Moji(1) and Moji(2) always exist, with
            ' Nothing concatenating as empty, and anything past index 2 is dropped; only indexes 1
            ' and 2 reach the text box.
            ReDim Preserve Moji(2)
            txt週単位以外のサービス.Text = Moji(1) & vbCrLf & Moji(2)
            txt週単位以外のサービス.Font = New Font("ＭＳ ゴシック", 9)

            ' With c計画書1, each support service type is tried against the plan's support office
            ' number, and the first lookup returning a non-empty number appends that office name.
            ' The footer is shown even when nothing matches, leaving just the label. Without
            ' c計画書1, the own-company office is tried per type and the first hit's type-specific
            ' name is used; if none is found, visibility is not changed here.
            If c計画書1 IsNot Nothing Then
                Dim 予定 As String = "", 居宅支援事業所番号 As String = "", 居宅支援事業所名 As String = ""
                Txtフッタ左.Text = "居宅介護支援事業者："
                For Each s In mCashManager.支援事業サービス種類群
                    Dim jigyositeisu As Boolean = False
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(s, c計画書1.支援事業所_番号, 居宅支援事業所番号, 居宅支援事業所名, jigyositeisu, "", "", True)
                    If String.IsNullOrEmpty(居宅支援事業所番号) = False Then
                        Txtフッタ左.Text &= 居宅支援事業所名
                        Exit For
                    End If

                Next
                Txtフッタ左.Visible = True
            Else
                Dim 予定 As String = "", JigyosyoNo As String = "", jigyousyomei As String = ""
                Dim JigyosyoSyurui As String
                For Each JigyosyoSyurui In mCashManager.支援事業サービス種類群
                    mCashManager.Get自社情報_JigyosyoNo(JigyosyoSyurui, JigyosyoNo, 予定, jigyousyomei, False, False, "", "")

                    If String.IsNullOrEmpty(JigyosyoNo) = False Then
                        Dim 事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(JigyosyoNo)
                        Txtフッタ左.Text = "居宅介護支援事業者：" & 事業所.GetKobetuMeisyo(JigyosyoSyurui)
                        Txtフッタ左.Visible = True
                        Exit For
                    End If
                Next
            End If
        End With

        ' Half the gap between l0400 and l0500 is used below as the height of 30 minutes: every Y
        ' offset is minutes / 30 * iTop時間. For example, a gap of 0.5 gives 0.25 per half hour.
        Dim iTop時間 As Single = (l0500.Top - l0400.Top) / 2

        With c計画書3
            Dim store1() As String

            ' The activity text is split on vbCr, one entry per half-hour row. The loop reads
            ' indexes 0 through 47, so the text is expected to hold at least 48 entries. Each of
            ' the 24 boxes takes two entries and is two rows tall, starting at l0400.Top + i行数 *
            ' iTop時間: box 0 shows entries 0 and 1, and box 23 shows entries 46 and 47.
            store1 = Split(.主な日常生活上の活動, vbCr)
            Dim i行数 As Integer = 0
            For i行数 = 0 To 46 Step 2
                Dim t As New GrapeCity.ActiveReports.SectionReportModel.TextBox
                Dim Fnt As New Font("ＭＳ ゴシック", 8)
                t.Font = Fnt
                t.Left = txt日常生活.Left
                t.Top = l0400.Top + iTop時間 * CSng(i行数)
                t.Height = iTop時間 * 2


                t.Width = txt日常生活.Width
                t.Text = store1(i行数) & " " & vbCrLf & store1(i行数 + 1) & " "
                Detail.Controls.Add(t)
            Next
        End With

        '曜日ごとに処理する
        Dim 一列幅 As Single

        一列幅 = txt週_日.Width

        With c計画書3
            Dim Pg As New GrapeCity.ActiveReports.Document.Section.Page
            Dim ListCussor1 As List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
            Dim ListCussor2 As List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
            ListCussor1 = New List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
            ListCussor2 = New List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
            Dim Lis As New List(Of c週間DB_計画書)

            '小規模多機能だった場合　初回の曜日に表示
            For Each one As c週間DB_計画書 In .計画書_週間リスト
                If fc.ToInt(one.対象_7X_小規模多機能_サービス種別, False) = 3 Then Lis.Add(one)
            Next

            For Each one As c週間DB_計画書 In .計画書_週間リスト
                If fc.ToInt(one.対象_7X_小規模多機能_サービス種別, False) = 3 Then
                Else
                    Lis.Add(one)
                End If
            Next

            For Each w As c週間DB_計画書 In Lis
                ' The column is the position of the weekday's first character in "日月火水木金土"; for
                ' example, "火" gives 3 and the 火 column. A character not in the string gives 0, no
                ' Case matches, and defX stays 0.
                Dim Week週 As Integer = InStr("日月火水木金土", Mid(w.対象_曜日, 1, 1))
                Dim date3 As Date = w.サービス開始日時
                Dim date4 As Date = w.サービス終了日時

                ' With the licensed small-scale edition, kind-3 entries are stretched over 4:00 to
                ' 4:00 the next day: 1440 minutes, or 48 half-hour rows, which the clamp below
                ' cuts at the grid end. Only the time of day of date3 affects defY.
                If fc.Is小規模多機能版_認証済み Then
                    If fc.ToInt(w.対象_7X_小規模多機能_サービス種別, False) = 3 Then
                        date3 = DateJp.CDate("2099-01-01 4:00")
                        date4 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(date3, 1)) & " 4:00")
                    End If
                End If

                Dim defX As Single = 0
                Dim defY As Single = 0
                Dim Hei時間枠 As Single = 0
                Select Case Week週
                    Case 1
                        defX = txt週_日.Left
                    Case 2
                        defX = txt週_月.Left
                    Case 3
                        defX = txt週_火.Left
                    Case 4
                        defX = txt週_水.Left
                    Case 5
                        defX = txt週_木.Left
                    Case 6
                        defX = txt週_金.Left
                    Case 7
                        defX = txt週_土.Left
                End Select
                ' Times of day from 4:00 onward are measured from l0400, and earlier ones from
                ' l0000 using minutes since midnight. For example, 9:30 is 330 minutes, 11 rows
                ' below l0400, and 2:00 is 120 minutes, 4 rows below l0000.
                If DateJp.CDate("4:00") <= DateJp.CDate(fc.d日付関係.時間HM(date3, False)) Then
                    defY = l0400.Top + CSng(DateDiff("n", DateJp.CDate("4:00"), DateJp.CDate(fc.d日付関係.時間HM(date3, False))) / 30 * iTop時間)
                Else
                    defY = l0000.Top + CSng(DateDiff("n", DateJp.CDate("0:00"), DateJp.CDate(fc.d日付関係.時間HM(date3, False))) / 30 * iTop時間)
                End If
                ' The height is the full start-to-end span in half-hour rows, but never less than
                ' one row, so zero or negative spans still get a one-row box; 60 minutes gives 2
                ' rows. The box is then cut so its bottom stops a quarter row below l0400_END.
                Hei時間枠 = Math.Max(iTop時間, CSng(DateDiff("n", date3, date4) / 30 * iTop時間))
                If defY + Hei時間枠 > l0400_END.Top + iTop時間 / 4 Then
                    Hei時間枠 = l0400_END.Top + iTop時間 / 4 - defY
                End If
                Dim t As New GrapeCity.ActiveReports.SectionReportModel.TextBox
                ' A gray, bordered box one weekday column wide; it is held in ListCussor1 until
                ' every entry has been processed.
                t.BackColor = System.Drawing.Color.FromArgb(CType(232, Byte), CType(232, Byte), CType(232, Byte))
                t.Left = defX
                t.Top = defY
                t.Height = Hei時間枠
                t.Width = 一列幅
                t.Border.Style = GrapeCity.ActiveReports.BorderLineStyle.Solid
                ListCussor1.Add(t)

                Dim jigyousyomeiStr As String = ""
                Dim HoumonTime As String = ""
                If PropIni.Is印刷_週間計画書_サービス事業所名なし = False AndAlso "" <> w.対象_サービス事業所名 Then
                    jigyousyomeiStr = "　" & w.対象_サービス事業所名
                End If
                ' The time text uses the entry's own start and end times, not the adjusted date3
                ' and date4.
                If PropIni.Is印刷_週間計画書_サービス提供時間あり Then
                    HoumonTime = "　" & fc.d日付関係.時間HM(w.サービス開始日時, False) & "～" & fc.d日付関係.時間HM(w.サービス終了日時, False)
                End If

                ' When the time is enabled, it always ends up on the second label: with the name
                ' suppressed the third label is empty, otherwise the name moves to the third. With
                ' the time disabled, the name stays on the second label and the third is empty.
                If PropIni.Is印刷_週間計画書_サービス事業所名なし = True AndAlso PropIni.Is印刷_週間計画書_サービス提供時間あり = True Then
                    jigyousyomeiStr = HoumonTime
                    HoumonTime = ""
                ElseIf PropIni.Is印刷_週間計画書_サービス事業所名なし = False AndAlso PropIni.Is印刷_週間計画書_サービス提供時間あり = True Then
                    Dim st As String
                    st = jigyousyomeiStr
                    jigyousyomeiStr = HoumonTime
                    HoumonTime = st
                End If


                ' Blocks of at most two rows (one hour or less after clamping) use 7pt labels
                ' stacked one row apart; taller blocks use 8pt labels stacked 1.4 rows apart.
                If Hei時間枠 <= iTop時間 * 2 Then
                    Dim tQ As New Font("ＭＳ ゴシック", 7)
                    Dim lb3交換内容 As New GrapeCity.ActiveReports.SectionReportModel.Label
                    Dim lbl交換地域 As New GrapeCity.ActiveReports.SectionReportModel.Label
                    Dim lb交換事業者 As New GrapeCity.ActiveReports.SectionReportModel.Label

                    lb3交換内容.Left = defX
                    lb3交換内容.Top = defY
                    lb3交換内容.Font = tQ
                    lb3交換内容.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap

                    lbl交換地域.Left = defX
                    lbl交換地域.Top = lb3交換内容.Top + iTop時間
                    lbl交換地域.Font = tQ
                    lbl交換地域.Text = jigyousyomeiStr
                    lbl交換地域.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap

                    lb交換事業者.Left = defX
                    lb交換事業者.Top = lbl交換地域.Top + iTop時間
                    lb交換事業者.Font = tQ
                    lb交換事業者.Text = HoumonTime
                    lb交換事業者.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
                    lb交換事業者.Width = 一列幅 * 2
                    ListCussor2.Add(lb3交換内容)
                    ListCussor2.Add(lbl交換地域)
                    ListCussor2.Add(lb交換事業者)

                    ' The caption is 通院乗降 first; otherwise it is the service type name cut to 8
                    ' characters, or, for type 99, the type text from its fourth character on. The
                    ' Select Case blocks below run regardless and can overwrite it for types 76,
                    ' 73, 75 and 77.
                    If w.Is通院乗降 Then
                        lb3交換内容.Text = "　通院乗降"

                    ElseIf (fc.ToInt(w.対象_サービス種類, False) <> 99) Then
                        lb3交換内容.Text = "　" & Mid(c請求_基本.Getサービス種類名称(fc.ToInt(w.対象_サービス種類, False), en.Getサービス種類名称_オプション.番号なし, True), 1, 8)

                    Else
                        lb3交換内容.Text = "　" & Mid(w.対象_サービス種類, 4)
                    End If

                    Dim i種類 As Integer = fc.ToInt(w.対象_サービス種類, False)

                    Select Case i種類
                        Case 76
                            lb3交換内容.Text = "　定期巡回・随時"
                    End Select

                    ' For 73 and 75, the small-scale abbreviation replaces the caption only with
                    ' the licensed edition and a defined 小規模多機能 kind; otherwise the earlier
                    ' caption stays.
                    Select Case i種類
                        Case 73, 75
                            If fc.Is小規模多機能版_認証済み Then
                                If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(w.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                    lb3交換内容.Text = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(i種類, w.対象_7X_小規模多機能_サービス種別, False)
                                End If
                            End If
                    End Select

                    ' Type 77 follows the same rule under the composite-service license, passing
                    ' True and expanding "訪介" and "訪看" to the full words.
                    Select Case i種類
                        Case 77
                            If fc_.Is複合型サービス版_認証済み Then
                                If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(w.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                    lb3交換内容.Text = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(i種類, w.対象_7X_小規模多機能_サービス種別, True)
                                    lb3交換内容.Text = Replace(lb3交換内容.Text, "訪介", "訪問介護")
                                    lb3交換内容.Text = Replace(lb3交換内容.Text, "訪看", "訪問看護")
                                End If
                            End If
                    End Select

                    ' Pg is used only to measure text. Each label gets the measured width of its
                    ' own text in the caption's font, so labels never wrap and may extend past one
                    ' column.
                    Pg.Font = lb3交換内容.Font
                    lb3交換内容.Width = Pg.MeasureText(lb3交換内容.Text).Width
                    lbl交換地域.Width = Pg.MeasureText(lbl交換地域.Text).Width
                    lb交換事業者.Width = Pg.MeasureText(lb交換事業者.Text).Width

                Else
                    Dim Fnt As New System.Drawing.Font("ＭＳ ゴシック", 8)

                    Dim lb3交換内容 As New GrapeCity.ActiveReports.SectionReportModel.Label
                    Dim lbl交換地域 As New GrapeCity.ActiveReports.SectionReportModel.Label
                    Dim lb交換事業者 As New GrapeCity.ActiveReports.SectionReportModel.Label

                    lb3交換内容.Font = Fnt
                    lbl交換地域.Font = Fnt
                    lb交換事業者.Font = Fnt

                    lb3交換内容.Left = defX
                    lb3交換内容.Top = defY
                    lb3交換内容.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap

                    lbl交換地域.Left = defX
                    lbl交換地域.Top = lb3交換内容.Top + iTop時間 * 1.4!
                    lbl交換地域.Text = jigyousyomeiStr
                    lbl交換地域.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap

                    lb交換事業者.Left = defX
                    lb交換事業者.Top = lbl交換地域.Top + iTop時間 * 1.4!
                    lb交換事業者.Text = HoumonTime
                    lb交換事業者.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap

                    ListCussor2.Add(lb3交換内容)
                    ListCussor2.Add(lbl交換地域)
                    ListCussor2.Add(lb交換事業者)

                    ' The tall-block caption starts from the service type name cut to 8
                    ' characters. Types 76, 78 and licensed 73, 75 and 77 override it, and 73 or
                    ' 75 without a defined kind shows 小規模多機能. Type 99 replaces all of this further
                    ' down with the type text from its fourth character.
                    Dim s訪問内容 As String = "　" & Mid(c請求_基本.Getサービス種類名称(fc.ToInt(w.対象_サービス種類, False), en.Getサービス種類名称_オプション.番号なし, True), 1, 8)

                    Dim i種類 As Integer = fc.ToInt(w.対象_サービス種類, False)

                    Select Case i種類
                        Case 76
                            s訪問内容 = "　定期巡回・随時"
                    End Select

                    Select Case i種類
                        Case 73, 75
                            s訪問内容 = "小規模多機能"
                            If fc.Is小規模多機能版_認証済み Then
                                If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(w.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                    s訪問内容 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(i種類, w.対象_7X_小規模多機能_サービス種別, False)
                                End If
                            End If
                    End Select

                    Select Case i種類
                        Case 77
                            If fc_.Is複合型サービス版_認証済み Then
                                If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(w.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                    s訪問内容 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(i種類, w.対象_7X_小規模多機能_サービス種別, True)
                                    s訪問内容 = Replace(s訪問内容, "訪介", "訪問介護")
                                    s訪問内容 = Replace(s訪問内容, "訪看", "訪問看護")
                                End If
                            End If
                    End Select

                    Select Case i種類
                        Case 78
                            s訪問内容 = "　地域通所"
                    End Select

                    If (fc.ToInt(w.対象_サービス種類, False) <> 99) Then

                        If Len(s訪問内容) >= 8 Then
                            Fnt = New Font("ＭＳ ゴシック", 8)
                            lb3交換内容.Font = Fnt
                            lbl交換地域.Font = Fnt
                            lb交換事業者.Font = Fnt
                        End If

                    Else
                        s訪問内容 = "　" & Mid(w.対象_サービス種類, 4)
                    End If

                    ' For services longer than 90 minutes, measured by the entry's own times, with
                    ' either text line empty, the stack is pushed down 0.9 rows and spaced 1.8
                    ' rows apart. For example, 120 minutes with the time only puts the labels at
                    ' defY plus 0.9, 2.7 and 4.5 rows.
                    If CInt(DateDiff("n", w.サービス開始日時, w.サービス終了日時)) > 90 Then
                        If "" = jigyousyomeiStr OrElse "" = HoumonTime Then
                            lb3交換内容.Top = defY + iTop時間 * 0.9!
                            lbl交換地域.Top = lb3交換内容.Top + iTop時間 * 1.8!
                            lb交換事業者.Top = lbl交換地域.Top + iTop時間 * 1.8!
                        End If
                    End If

                    lb3交換内容.Text = s訪問内容
                    Pg.Font = lb3交換内容.Font
                    lb3交換内容.Width = Pg.MeasureText(lb3交換内容.Text).Width
                    lbl交換地域.Width = Pg.MeasureText(lbl交換地域.Text).Width
                    lb交換事業者.Width = Pg.MeasureText(lb交換事業者.Text).Width
                End If

            Next

            ' All boxes are added before any label, so in Detail.Controls every label comes after
            ' every box.
            For Each c In ListCussor1
                Detail.Controls.Add(c)
            Next
            For Each c1 In ListCussor2
                Detail.Controls.Add(c1)
            Next
            ' For prevention plans, the consent section shows when the prevention consent option
            ' is set. Otherwise it is skipped when Is署名捺印欄計画書1のみ is set, and shown when 計画書_居宅_署名欄
            ' is 0 or 2. It is hidden first, so every other case leaves it off.
            Dim On署名捺印欄印刷 As Boolean = False
            If .Is予防 Then
                If PropIni.計画書_予防_利用者同意欄印刷 Then On署名捺印欄印刷 = True
            Else
                If Is署名捺印欄計画書1のみ Then
                Else
                    If PropIni.計画書_居宅_署名欄 = 0 OrElse PropIni.計画書_居宅_署名欄 = 2 Then On署名捺印欄印刷 = True
                End If
            End If
            sr_同意欄.Visible = False
            If On署名捺印欄印刷 Then
                ' Prevention plans use the fixed sentence; other plans take their text from
                ' PropRes.Dlg計画書_利用者同意欄の文章.
                If .Is予防 Then
                    Dim s As New rpt_s居宅サービス居閏_同意欄_同意("上記の内容について説明を受け同意いたします。")
                    sr_同意欄.Report = s
                Else
                    Dim s As New rpt_s居宅サービス居閏_同意欄_同意(PropRes.Dlg計画書_利用者同意欄の文章)
                    sr_同意欄.Report = s
                End If
                sr_同意欄.Visible = True
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns the later of the two dates; on a tie, date2 is returned.
    ''' </summary>
    Private Function 時間_比較_最大値(ByVal date1 As Date, ByVal date2 As Date) As Date
        If date1 > date2 Then Return date1 Else Return date2
    End Function
End Class
