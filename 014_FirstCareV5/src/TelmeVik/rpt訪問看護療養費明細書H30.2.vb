' Fills a one-page A4 section report with a single month's home-nursing fee claim, taken from a
' cデータ_医療_保険請求 object and shaped by the print-option flags passed to the public constructor. The
' constructor first calls InitializeComponent so that every control exists. It then copies header,
' patient, instruction-period, visit and amount fields into text boxes and shows option circles.
' It builds the fee-row text through create基本療養費 and create精神基本療養費, and hands the per-day symbol
' lists from create訪問日 to a visit-day sub-report. The target請求データ and 初期値情報 fields are set at the
' start of construction and read later by the canPrint properties and by create訪問日.
Imports FirstCareV5
Partial Public Class rpt訪問看護療養費明細書H30
    Inherits GrapeCity.ActiveReports.SectionReport


    ''' <summary>
    ''' Returns the unit text "回". create精神基本療養費 passes it as the unit for its Ⅳ rows, where every
    ''' other row passes "日".
    ''' </summary>
    Public Function 回数表記_基本Ⅲと精神Ⅳ() As String
        Return "回"
    End Function

    ''' <summary>
    ''' Private parameterless constructor that only builds the controls, so the report cannot be
    ''' created from outside without claim data.
    ''' </summary>
    Private Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#Region "様式4を変数にあてはめてフィールドに表示する"
    ''' <summary>
    ''' InitializeComponent must run before anything else here, because every following line writes
    ''' to controls that it creates.
    ''' </summary>
    Public Sub New(ByVal arg請求データ As cデータ_医療_保険請求, _
                   ByVal arg初期値情報 As cデータ_登録_初期値情報, _
                   ByVal arg印刷オプション_負担金額_公費 As Boolean, _
                   ByVal arg印刷オプション_負担金額_公費_0円でも記載 As Boolean, _
                   ByVal arg印刷オプション_実日数 As Boolean, _
                   ByVal arg印刷オプション_訪問日 As Boolean, _
                   ByVal arg印刷オプション_給付率 As Boolean, _
                   ByVal arg印刷オプション_給付率_自県分省略 As Boolean)

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The canPrint公費1 and canPrint公費2 properties read this field, so it has to be assigned
        ' before the fee-row builders run further down.
        Me.target請求データ = arg請求データ
        Me.初期値情報 = arg初期値情報

        Dim class医療Cast As cデータ_医療_保険請求 = arg請求データ
        ' The integer target month is turned into the first day of that month, formatted as a
        ' Japanese-era year and month, and given the suffix "分".
        lbl請求対象年月.Text = (FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(class医療Cast.出力対象年月), False)) & "分"

        txt都道府県番号.Text = class医療Cast.都道府県番号
        txtステーションコード.Text = class医療Cast.訪問看護ステーションコード
        txt保険_種類.Text = class医療Cast.印刷_保険_種類
        txt保険_単独併用.Text = class医療Cast.単独併用
        txt保険_本人家族.Text = class医療Cast.印刷_本人_家族
        txt公費負担者番号_1.Text = class医療Cast.公費負担者番号(0)
        txt公費負担者番号_2.Text = class医療Cast.公費負担者番号(1)
        txt公費負担医療受給者番号_1.Text = class医療Cast.公費負担医療の受給者番号(0)
        txt公費負担医療受給者番号_2.Text = class医療Cast.公費負担医療の受給者番号(1)
        ' The insurer number is forced to a fixed width of 8 half-width characters, and a PropIni_
        ' setting decides whether it is left-aligned.
        txt保険者番号.Text = FCLib.fc.s文字関係.To文字列_半角文字数桁固定(class医療Cast.保険者番号, 8, PropIni_.医療_様式四_保険者番号左詰め)
        txt被保険者証_記号番号.Text = class医療Cast.記号_番号

        ' When the benefit-rate option is on and the claim is public-expense only ("公費" with "1
        ' 単独"), the rate on the claim object is overwritten with 10 before it is drawn.
        If arg印刷オプション_給付率 Then
            If "公費" = class医療Cast.保険種類 AndAlso "1 単独" = class医療Cast.単独併用 Then
                class医療Cast.給付割合 = 10
            End If
        End If

        ' Any insurance type containing "社保" turns off the benefit-rate marks entirely (see
        ' is印刷給付割合 below).
        Dim is印刷_給付率_その他 As Boolean = (Strings.InStr(class医療Cast.保険種類, "社保") > 0)

        ' With the own-prefecture option on, a 国保 claim whose insurer number starts with the
        ' station's prefecture number is also left without a rate. For example, prefecture "27"
        ' and insurer number "27xxxxxx" suppress it.
        Dim is印刷_国保_自県分 As Boolean = False
        If arg印刷オプション_給付率_自県分省略 Then
            If Strings.InStr(class医療Cast.保険種類, "国保") > 0 Then
                If class医療Cast.都道府県番号 = Mid(class医療Cast.保険者番号, 1, 2) Then
                    '国保　かつ　ボリューム給付割合_自県分省略　か つ　　自県分　の場合
                    is印刷_国保_自県分 = True
                End If
            End If
        End If

        ' The rate is printed only when neither of the two suppressing cases applies.
        Dim is印刷給付割合 As Boolean = Not (is印刷_給付率_その他 OrElse is印刷_国保_自県分)


        If is印刷給付割合 Then
            Me.draw給付割合(class医療Cast.給付割合)
        End If
        ' The その他 circle is a fallback. It is shown when none of the 10/9/8/7 circles was made
        ' visible, the rate is positive and printing is allowed. A rate of 6 that lights none of
        ' the four, for example, prints "(6)". In every other case the text keeps an empty "(   )"
        ' placeholder.
        If circle給付_10割.Visible = False And circle給付_9割.Visible = False And circle給付_8割.Visible = False And circle給付_7割.Visible = False And class医療Cast.給付割合 > 0 And is印刷給付割合 Then
            circle給付割合_その他.Visible = True
            txt給付割合_その他.Text = String.Format("({0})", class医療Cast.給付割合)
        Else
            txt給付割合_その他.Text = "(   )"
        End If

        ' The patient name is looked up through mCashManager using the claim's 利用者 key, not read
        ' from the claim itself.
        txt氏名.Text = mCashManager.Get利用者情報(class医療Cast.FK_利用者).simei
        draw性別(class医療Cast.性別)
        ' Only the first two characters of the full era date are passed on, to choose which era
        ' circle is lit.
        draw生年月日_年号(Mid(FCLib.fc.d日付関係.和暦YMD(class医療Cast.生年月日, False), 1, 2))
        ' Two characters from position 2 of the short era string become the year, and CInt drops
        ' any leading zero, so "05" prints as 5. Month and day come straight from the birth date.
        txt生年月日.Text = String.Format("{0} . {1} . {2}", CInt(Mid(FCLib.fc.d日付関係.和暦年号のみ簡略YM(class医療Cast.生年月日), 2, 2)), class医療Cast.生年月日.Month, class医療Cast.生年月日.Day)
        txt訪問した住所.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(class医療Cast.印刷_訪問した住所, 28, vbCrLf, False), 2)


        ' The stored reason code is converted to an integer and matched against the three circles,
        ' whose Tags are 1 to 3.
        Me.drawCircleByIntValue(FCLib.fc.ToInt(class医療Cast.職務上の理由, False), {circle職務上の理由_1, circle職務上の理由_2, circle職務上の理由_3})
        txt特記.Text = class医療Cast.印刷_特記()
        txt訪問看護ステーションの住所及び名称.Text = class医療Cast.印刷_訪問看護ステーションの住所地及び名称(32, False).ToString
        txt心身の状態.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(class医療Cast.心身の状態, True), 38, vbCrLf, False), 5)
        txt主たる傷病名.Text = class医療Cast.印刷_主たる傷病名(33)


        ' All three disease circles are cleared first so that exactly the matching ones end up
        ' visible.
        circle疾病の有無_1.Visible = False
        circle疾病の有無_2.Visible = False
        circle疾病の有無_3.Visible = False
        Select Case class医療Cast.基準告示第２の１に規定する疾病等の有無
            Case "1.別表7"
                circle疾病の有無_1.Visible = True
            Case "2.別表8"
                circle疾病の有無_2.Visible = True
            ' "4.別表7と8" lights both the 別表7 and 別表8 circles.
            Case "4.別表7と8"
                circle疾病の有無_1.Visible = True
                circle疾病の有無_2.Visible = True
            ' Any other value, empty included, is shown as "3 無".
            Case Else
                '3なしにしよう
                circle疾病の有無_3.Visible = True
        End Select
        txt該当する疾病等.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(class医療Cast.該当する疾病等, True), 34, vbCrLf, False), 3)

        ' Each row is laid out as "start～end／start2～end2". Every date goes through create指示期間,
        ' including the second period.
        txt指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.指示期間_開始), create指示期間(class医療Cast.指示期間_終了), create指示期間(class医療Cast.指示期間２_開始), create指示期間(class医療Cast.指示期間２_終了))
        txt特別指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.特別指示１_開始), create指示期間(class医療Cast.特別指示１_終了), create指示期間(class医療Cast.特別指示２_開始), create指示期間(class医療Cast.特別指示２_終了))

        txt精神指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.精神指示期間_開始), create指示期間(class医療Cast.精神指示期間_終了), create指示期間(class医療Cast.精神指示期間２_開始), create指示期間(class医療Cast.精神指示期間２_終了))
        txt精神特別指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.精神特別指示１_開始), create指示期間(class医療Cast.精神特別指示１_終了), create指示期間(class医療Cast.精神特別指示２_開始), create指示期間(class医療Cast.精神特別指示２_終了))

        txt訪問開始年月日.Text = FCLib.fc.d日付関係.和暦YMD(class医療Cast.訪問開始年月日, True)
        ' The end date is followed by a 12-hour time with a morning/afternoon prefix.
        txt訪問終了年月日時刻.Text = FCLib.fc.d日付関係.和暦YMD(class医療Cast.訪問終了年月日, True) & " " & FCLib.fc.d日付関係.convertDateToString午前午後12時間表記(class医療Cast.訪問終了時刻)

        ' Same circle-by-code pattern as 職務上の理由, with codes 1 to 5.
        Me.drawCircleByIntValue(FCLib.fc.ToInt(class医療Cast.訪問終了の状況, False), {circle訪問終了の状況_1, circle訪問終了の状況_2, circle訪問終了の状況_3, circle訪問終了の状況_4, circle訪問終了の状況_5})
        ' Mid keeps at most the first 13 characters, so longer text is cut rather than wrapped.
        txt訪問終了の状況_その他.Text = Mid(class医療Cast.訪問終了の状況_その他, 1, 13)

        'これもしVB2010で無ければ PropIni_ にいれるか？ -->　UPDATE:無くなったので.mdb(access2003まで)に移行したとき桁制限長かったら消してしまって下さい
        txt主治医の属する医療機関の名称.Text = Mid(class医療Cast.主治医の属する医療機関の名称, 1, 29)
        ' Cut to 29 characters, like the medical institution name above.
        txt主治医の氏名.Text = Mid(class医療Cast.主治医の氏名, 1, 29)

        ' The "##" format prints nothing for zero, so a claim with 0 insured days leaves the box
        ' blank.
        txt実日数_保険.Text = Strings.Format(class医療Cast.実日数_保険, "##")

        txt実日数_公費1.Text = ""
        ' A public-expense day count equal to the insured count is printed only when the 実日数
        ' option is on. A different count is always printed. For example, with insured 12 and 公費1
        ' 12, the box stays empty unless the option is set.
        If class医療Cast.実日数_保険 = class医療Cast.実日数_公費１ Then
            If arg印刷オプション_実日数 Then
                txt実日数_公費1.Text = Strings.Format(class医療Cast.実日数_公費１, "##")
            End If
        Else
            txt実日数_公費1.Text = Strings.Format(class医療Cast.実日数_公費１, "##")
        End If
        txt実日数_公費2.Text = ""
        If class医療Cast.実日数_保険 = class医療Cast.実日数_公費２ Then
            If arg印刷オプション_実日数 Then
                txt実日数_公費2.Text = Strings.Format(class医療Cast.実日数_公費２, "##")
            End If
        Else
            txt実日数_公費2.Text = Strings.Format(class医療Cast.実日数_公費２, "##")
        End If

        '基本療養費
        Me.create基本療養費(arg請求データ)
        '精神基本療養費
        Me.create精神基本療養費(arg請求データ)

        txt主治医への直近報告年月日.Text = FCLib.fc.d日付関係.和暦YMD(class医療Cast.主治医への直近報告年月日, True)

        ' When the terminal-care fee is zero, the death fields are blanked and the death-place
        ' circles keep the hidden state given by InitializeComponent.
        If class医療Cast.hasターミナルケア療養費_金額ゼロ = True Then
            txt死亡の状況_年月日時刻.Text = ""
            txt死亡の状況_場所_その他.Text = ""
        Else

            txt死亡の状況_年月日時刻.Text = FCLib.fc.d日付関係.和暦YMD(class医療Cast.死亡の状況_年月日, True) & " " & FCLib.fc.d日付関係.convertDateToString午前午後12時間表記(class医療Cast.死亡の状況_時刻)
            Me.drawCircleByIntValue(FCLib.fc.ToInt(class医療Cast.死亡の状況_場所, False), {circle死亡の状況_1, circle死亡の状況_2, circle死亡の状況_3, circle死亡の状況_4, circle死亡の状況_5})
            txt死亡の状況_場所_その他.Text = class医療Cast.死亡の状況_場所_その他
        End If
        ' When the information-provision fee is zero, all three recipient names are blanked and
        ' their circles stay hidden.
        If class医療Cast.has情報提供療養費_金額ゼロ = True Then
            txt情報提供先の市区町村等の名称.Text = ""
            txt情報提供先の学校の名称.Text = ""
            txt情報提供先の医療機関等の名称.Text = ""
        Else
            '情報提供療養費  1.市区町村　２.学校　３.医療機関
            Me.drawCircleByIntValue(Convert.ToInt32(class医療Cast.情報提供療養費1), {circle情報提供_市区町村})
            Me.drawCircleByIntValue(Convert.ToInt32(class医療Cast.情報提供療養費2), {circle情報提供_学校})
            Me.drawCircleByIntValue(Convert.ToInt32(class医療Cast.情報提供療養費3), {circle情報提供_医療機関})

            If Convert.ToInt32(class医療Cast.情報提供療養費1) > 0 Then
                txt情報提供先の市区町村等の名称.Text = Mid(class医療Cast.情報提供先の市区町村の名称, 1, 29)
            Else
                txt情報提供先の市区町村等の名称.Text = ""
            End If

            If Convert.ToInt32(class医療Cast.情報提供療養費2) > 0 Then
                txt情報提供先の学校の名称.Text = Mid(class医療Cast.情報提供先の学校の名称, 1, 29)
            Else
                txt情報提供先の学校の名称.Text = ""
            End If

            If Convert.ToInt32(class医療Cast.情報提供療養費3) > 0 Then
                txt情報提供先の医療機関等の名称.Text = Mid(class医療Cast.情報提供先の医療機関の名称, 1, 29)
            Else
                txt情報提供先の医療機関等の名称.Text = ""
            End If
        End If

        '訪問日
        Dim l日付M_記号配列 = create訪問日(arg請求データ, arg印刷オプション_訪問日)

        Dim reportSubSheet As GrapeCity.ActiveReports.SectionReport
        ' The sub-report receives the weekday index of the month's first day, the value derived
        ' from the month's last day, the symbol rule, the per-day lists and the fixed-start
        ' setting.
        reportSubSheet = New rpt訪問看護療養費明細書_訪問日( _
                                                FCLib.fc.d日付関係.曜日_Index(FCLib.fc.d日付関係.月初(class医療Cast.出力対象年月), True), _
                                                FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(class医療Cast.出力対象年月)), _
                                                Me.初期値情報.医療看護_訪問日記号_ルール, _
                                                l日付M_記号配列, _
                                                初期値情報.医療看護_様式四_訪問日_表示開始位置固定)
        SubReport1.Report = reportSubSheet

        txt特記事項.Text = create特記事項(arg請求データ)

        ' The "#,###,###" format prints nothing for zero and uses thousands separators for other
        ' values, so 12345 prints as "12,345".
        txt合計_請求_保険.Text = Strings.Format(class医療Cast.請求金額_保険, "#,###,###")
        ' A public-expense claim amount is shown only when it differs from the insured amount. An
        ' equal amount leaves the box blank.
        If class医療Cast.請求金額_保険 <> class医療Cast.請求金額_公費１ Then
            txt合計_請求_公費1.Text = Strings.Format(class医療Cast.請求金額_公費１, "#,###,###")
        Else
            txt合計_請求_公費1.Text = ""
        End If
        If class医療Cast.請求金額_保険 <> class医療Cast.請求金額_公費２ Then
            txt合計_請求_公費2.Text = Strings.Format(class医療Cast.請求金額_公費２, "#,###,###")
        Else
            txt合計_請求_公費2.Text = ""
        End If

        txt負担金額_保険.Text = ""
        ' When the patient share has a public-expense part, two lines are printed, the part in
        ' parentheses above the total. For example, 3000 with 1000 gives " (1,000)" and then "
        ' 3,000". A share of 0 or less leaves the box empty.
        If class医療Cast.一部負担金 > 0 Then
            If class医療Cast.一部負担金_公費分 > 0 Then
                txt負担金額_保険.Text = " (" & Strings.Format(class医療Cast.一部負担金_公費分, "#,###,###") & ")"
                txt負担金額_保険.Text &= vbCrLf
                txt負担金額_保険.Text &= "  " & Strings.Format(class医療Cast.一部負担金, "#,###,###")
            Else
                txt負担金額_保険.Text = "  " & Strings.Format(class医療Cast.一部負担金, "#,###,###")
            End If
        End If
        txt負担金額_公費1.Text = ""
        txt負担金額_公費2.Text = ""

        ' Public-expense burden amounts are printed only with this option. Within it, a payer slot
        ' with an empty 公費負担者番号 stays blank.
        If arg印刷オプション_負担金額_公費 Then

            '公費負担者番号が空なら金額を表示しない
            If "" <> class医療Cast.公費負担者番号(0) Then
                ' The zero-amount option swaps in "#,###,##0" so that 0 prints as "0". Without the
                ' option, "#,###,###" turns 0 into an empty box.
                If 0 = class医療Cast.負担金額_公費１ AndAlso arg印刷オプション_負担金額_公費_0円でも記載 <> False Then
                    txt負担金額_公費1.Text = Strings.Format(class医療Cast.負担金額_公費１, "#,###,##0")
                Else
                    txt負担金額_公費1.Text = Strings.Format(class医療Cast.負担金額_公費１, "#,###,###")
                End If
            End If

            If "" <> class医療Cast.公費負担者番号(1) Then
                If 0 = class医療Cast.負担金額_公費２ AndAlso arg印刷オプション_負担金額_公費_0円でも記載 <> False Then
                    txt負担金額_公費2.Text = Strings.Format(class医療Cast.負担金額_公費２, "#,###,##0")
                Else
                    txt負担金額_公費2.Text = Strings.Format(class医療Cast.負担金額_公費２, "#,###,###")
                End If
            End If

        End If


        ' The reduction value is printed only when the flag is exactly "減額". Its "###" format also
        ' blanks a zero.
        If "減額" = class医療Cast.負担金額_減額_有無 Then
            txt負担金額_減額_値.Text = Strings.Format(class医療Cast.負担金額_減額_値, "###")
        Else
            txt負担金額_減額_値.Text = ""
        End If

        ' Each circle's visibility is the result of an exact string comparison, so a unit other
        ' than "割" or "円" leaves both circles hidden.
        circle負担金額_減額_単位_割.Visible = "割" = class医療Cast.負担金額_減額_単位
        circle負担金額_減額_単位_円.Visible = "円" = class医療Cast.負担金額_減額_単位

        circle負担金額_減額_状態_免除.Visible = "免除" = class医療Cast.負担金額_減額_状態
        circle負担金額_減額_状態_支払猶予.Visible = "支払猶予" = class医療Cast.負担金額_減額_状態

        ' The remarks are decoded and broken into lines by MakeSentence, then passed through
        ' ConvertSentenceeStringBuilder with a limit of 3, the same pattern used for the other
        ' multi-line boxes.
        txt備考.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(class医療Cast.備考, True), 12, vbCrLf, False), 3)

    End Sub

#End Region 'OK



#Region "【Testing】canNotPrint Tester"

    ''' <summary>
    ''' Builds the basic-fee rows from a hand-filled claim holding one 基本療養費Ⅰ row.
    ''' </summary>
    Private Sub test()
        Dim testData As New cデータ_医療_保険請求

        testData.基本療養費Ⅰ_看護師等３日まで_単価 = 5000
        testData.基本療養費Ⅰ_看護師等３日まで_日数 = 11
        testData.基本療養費Ⅰ_看護師等３日まで_合計 = 15000
        testData.基本療養費Ⅰ_看護師等３日まで_公費金額１ = 5000
        testData.基本療養費Ⅰ_看護師等３日まで_公費金額２ = 5000

        Me.create基本療養費(testData)

    End Sub


#Region "【印刷】基本療養費"
    ''' <summary>
    ''' Reads the public-expense-1 print flag from the claim stored by the constructor, so it needs
    ''' target請求データ to be set.
    ''' </summary>
    Private ReadOnly Property canPrint公費1() As Boolean
        Get
            Return Me.target請求データ.CanPrint様式四_公費1金額
        End Get
    End Property
    ''' <summary>
    ''' Same as canPrint公費1 for the second public-expense payer.
    ''' </summary>
    Private ReadOnly Property canPrint公費2() As Boolean
        Get
            Return Me.target請求データ.CanPrint様式四_公費2金額
        End Get
    End Property

#End Region


#End Region

#Region "【印刷】訪問日"
    ''' <summary>
    ''' Sets day 1 to "○" and configures six symbol settings. Tracing create訪問日, day 1's list
    ''' becomes {"○"}, because setting 一 "01.○" contains "○".
    ''' </summary>
    Private Sub testCreate訪問日()
        Dim testData As New cデータ_医療_保険請求
        testData.訪問日_実施日(1) = "○"
        Me.初期値情報 = New cデータ_登録_初期値情報
        With Me.初期値情報
            .医療看護_訪問日記号_ルール = "右"
            .医療看護_訪問日記号_一 = "01.○"
            .医療看護_訪問日記号_二 = "02.△"
            .医療看護_訪問日記号_三 = "03.◎"
            .医療看護_訪問日記号_四 = "04.◇"
            .医療看護_訪問日記号_五 = "05.□"
            .医療看護_訪問日記号_六 = "06.▽"
        End With

        Dim tmp = create訪問日(testData, True)
    End Sub
    ''' <summary>
    ''' Builds the symbol lists for days 1 to 31, reading each day's symbol arrays from the claim
    ''' and the order of symbols from 初期値情報. argChk訪問日 decides whether the special-multiple and
    ''' urgent symbols take part.
    ''' </summary>
    Private Function create訪問日(ByVal arg請求データ As cデータ_医療_保険請求, _
                                  ByVal argChk訪問日 As Boolean) _
                              As System.Collections.Generic.List(Of String)()
        ' Declared with upper bound 31, so the array holds 32 entries and day numbers can be used
        ' directly as indexes.
        Dim l日付M_記号配列(31) As System.Collections.Generic.List(Of String)

        With arg請求データ
            For l日付 As Integer = 1 To 31
                '日付ごとにつくる

                Dim l日付Mの予備 As New System.Collections.Generic.List(Of String)
                '最終的に何を記載するかの集合

                If argChk訪問日 AndAlso "" <> .訪問日_特別複数回(l日付) Then
                    l日付Mの予備.Add(.訪問日_特別複数回(l日付))
                Else
                    If "" <> .訪問日_２回(l日付) Then l日付Mの予備.Add(.訪問日_２回(l日付))
                    If "" <> .訪問日_３回(l日付) Then l日付Mの予備.Add(.訪問日_３回(l日付))
                    If "" <> .訪問日_特別(l日付) Then l日付Mの予備.Add(.訪問日_特別(l日付))
                End If

                ' Empty strings are never added, so the collection holds only symbols that are
                ' actually set for the day.
                If "" <> .訪問日_実施日(l日付) Then l日付Mの予備.Add(.訪問日_実施日(l日付))
                If "" <> .訪問日_長時間(l日付) Then l日付Mの予備.Add(.訪問日_長時間(l日付))
                If "" <> .訪問日_複数名(l日付) Then l日付Mの予備.Add(.訪問日_複数名(l日付))
                ' The urgent-visit symbol is collected only when argChk訪問日 is on.
                If argChk訪問日 AndAlso "" <> .訪問日_緊急訪問(l日付) Then l日付Mの予備.Add(.訪問日_緊急訪問(l日付))


                Dim l日付M_一覧 As New System.Collections.Generic.List(Of String)

                '表示する優先順位でこのList(Of String)を完成させる
                If l日付Mの予備.Contains(.訪問日_特別複数回(l日付)) Then
                    l日付M_一覧.Add(.訪問日_特別複数回(l日付))
                End If
                If l日付Mの予備.Contains(.訪問日_緊急訪問(l日付)) Then
                    l日付M_一覧.Add(.訪問日_緊急訪問(l日付))
                End If

                If True Then
                    ' The remaining order follows settings 一 to 六. A candidate is appended
                    ' whenever its text occurs inside a setting string, so "○" matches "01.○".
                    ' Duplicates are not removed. A symbol found in two settings, or already added
                    ' above, appears again.
                    Dim l条件 As String() = {初期値情報.医療看護_訪問日記号_一, 初期値情報.医療看護_訪問日記号_二, 初期値情報.医療看護_訪問日記号_三, 初期値情報.医療看護_訪問日記号_四, 初期値情報.医療看護_訪問日記号_五, 初期値情報.医療看護_訪問日記号_六}
                    For Each k As String In l条件
                        For Each f As String In l日付Mの予備
                            If 0 < InStr(k, f) Then
                                l日付M_一覧.Add(f)
                            End If
                        Next
                    Next
                End If
                ' A day with no symbols still gets an empty list, not Nothing.
                l日付M_記号配列(l日付) = l日付M_一覧
            Next
        End With
        Return l日付M_記号配列
    End Function
#End Region


    ' InitializeComponent of rpt訪問看護療養費明細書H30, written from the field declarations in its designer parts: every declared section and control is created and named and the controls are placed in the detail section, then laid out (the block at its end).
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txt訪問した住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line36 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line37 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line38 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt特記 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.circle職務上の理由_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle職務上の理由_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle職務上の理由_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle性別_男 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle性別_女 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_明治 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_大正 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_昭和 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_平成 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_10割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_9割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_8割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_7割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt給付割合_その他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line41 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line46 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line47 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line50 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line51 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line53 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line54 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line55 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle疾病の有無_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle疾病の有無_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle疾病の有無_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt心身の状態 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt主たる傷病名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line56 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line52 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line57 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line58 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label53 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label54 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label55 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label56 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt特別指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神特別指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label58 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label59 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label61 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label63 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label64 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle訪問終了の状況_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt訪問終了の状況_その他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label65 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label66 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label67 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label68 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt訪問開始年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問終了年月日時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt死亡の状況_年月日時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt主治医の属する医療機関の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt主治医の氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.circle死亡の状況_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label69 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle死亡の状況_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label70 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle死亡の状況_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label71 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label72 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label73 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label74 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt死亡の状況_場所_その他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label75 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle死亡の状況_4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle死亡の状況_5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label76 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label77 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line64 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label78 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label79 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label80 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label81 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt情報提供療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line66 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt主治医への直近報告年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line68 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label83 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label84 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line69 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line70 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line71 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line72 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line73 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.LineUnder = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt情報提供先の市区町村等の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtターミナルケア療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label85 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label86 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label87 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line74 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt実日数_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実日数_公費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実日数_公費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label88 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label89 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label90 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label91 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label92 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label93 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label94 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label95 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label96 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label97 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label98 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line76 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label99 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line77 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label100 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label101 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label102 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label103 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label104 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label105 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label106 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line78 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label107 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label108 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt特記事項 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt合計_請求_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt合計_請求_公費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt合計_請求_公費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt負担金額_減額_値 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt負担金額_公費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt負担金額_公費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line79 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt基本療養費ⅠおよびⅡ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line80 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label109 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt精神療養費Ⅰ及びⅢ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label110 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label111 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label112 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label113 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt基本療養費Ⅲ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt管理療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神療養費Ⅳ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label114 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label116 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label117 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt備考 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.circle給付割合_その他 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt負担金額_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label118 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle負担金額_減額_単位_割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_単位_円 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_状態_免除 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_状態_支払猶予 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label119 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label120 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label121 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line82 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line83 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line84 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line85 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line86 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line87 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line88 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line89 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line90 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line91 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line92 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line94 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line95 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line93 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line96 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line97 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line98 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line99 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line100 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line101 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line102 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line103 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line104 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line81 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt該当する疾病等 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt情報提供先の学校の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt情報提供先の医療機関等の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line67 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line75 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label115 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line105 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line106 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.circle情報提供_市区町村 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle情報提供_学校 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl請求対象年月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt被保険者証_記号番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問看護ステーションの住所及び名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt都道府県番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtステーションコード = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt生年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape31 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt公費負担者番号_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担者番号_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt公費負担医療受給者番号_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担医療受給者番号_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt保険_種類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt保険_単独併用 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt保険_本人家族 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.circle情報提供_医療機関 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line107 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl生年月日_新元 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle生年月日_令和 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt訪問した住所.Name = "txt訪問した住所"
        Me.Line33.Name = "Line33"
        Me.Line34.Name = "Line34"
        Me.Line35.Name = "Line35"
        Me.Line36.Name = "Line36"
        Me.Line37.Name = "Line37"
        Me.Line38.Name = "Line38"
        Me.txt特記.Name = "txt特記"
        Me.circle職務上の理由_1.Name = "circle職務上の理由_1"
        Me.circle職務上の理由_2.Name = "circle職務上の理由_2"
        Me.circle職務上の理由_3.Name = "circle職務上の理由_3"
        Me.circle性別_男.Name = "circle性別_男"
        Me.circle性別_女.Name = "circle性別_女"
        Me.circle生年月日_明治.Name = "circle生年月日_明治"
        Me.circle生年月日_大正.Name = "circle生年月日_大正"
        Me.circle生年月日_昭和.Name = "circle生年月日_昭和"
        Me.circle生年月日_平成.Name = "circle生年月日_平成"
        Me.circle給付_10割.Name = "circle給付_10割"
        Me.circle給付_9割.Name = "circle給付_9割"
        Me.circle給付_8割.Name = "circle給付_8割"
        Me.circle給付_7割.Name = "circle給付_7割"
        Me.txt給付割合_その他.Name = "txt給付割合_その他"
        Me.Line14.Name = "Line14"
        Me.Line16.Name = "Line16"
        Me.Line39.Name = "Line39"
        Me.Line40.Name = "Line40"
        Me.Line41.Name = "Line41"
        Me.Label4.Name = "Label4"
        Me.Line42.Name = "Line42"
        Me.Line43.Name = "Line43"
        Me.Line44.Name = "Line44"
        Me.Label5.Name = "Label5"
        Me.Label12.Name = "Label12"
        Me.Line45.Name = "Line45"
        Me.Line46.Name = "Line46"
        Me.Line47.Name = "Line47"
        Me.Label17.Name = "Label17"
        Me.Line48.Name = "Line48"
        Me.Label31.Name = "Label31"
        Me.Line49.Name = "Line49"
        Me.Line50.Name = "Line50"
        Me.Label36.Name = "Label36"
        Me.Label42.Name = "Label42"
        Me.Label43.Name = "Label43"
        Me.Label44.Name = "Label44"
        Me.Line51.Name = "Line51"
        Me.Line53.Name = "Line53"
        Me.Line54.Name = "Line54"
        Me.Label45.Name = "Label45"
        Me.Label46.Name = "Label46"
        Me.Line55.Name = "Line55"
        Me.Label48.Name = "Label48"
        Me.Label47.Name = "Label47"
        Me.circle疾病の有無_1.Name = "circle疾病の有無_1"
        Me.Label49.Name = "Label49"
        Me.Label50.Name = "Label50"
        Me.circle疾病の有無_2.Name = "circle疾病の有無_2"
        Me.circle疾病の有無_3.Name = "circle疾病の有無_3"
        Me.Label51.Name = "Label51"
        Me.txt心身の状態.Name = "txt心身の状態"
        Me.txt主たる傷病名.Name = "txt主たる傷病名"
        Me.Line56.Name = "Line56"
        Me.Line52.Name = "Line52"
        Me.Line57.Name = "Line57"
        Me.Line58.Name = "Line58"
        Me.Label52.Name = "Label52"
        Me.Label53.Name = "Label53"
        Me.Label54.Name = "Label54"
        Me.Label55.Name = "Label55"
        Me.Label56.Name = "Label56"
        Me.txt指示期間.Name = "txt指示期間"
        Me.txt特別指示期間.Name = "txt特別指示期間"
        Me.txt精神指示期間.Name = "txt精神指示期間"
        Me.txt精神特別指示期間.Name = "txt精神特別指示期間"
        Me.Label57.Name = "Label57"
        Me.Label58.Name = "Label58"
        Me.Label59.Name = "Label59"
        Me.Label60.Name = "Label60"
        Me.Label61.Name = "Label61"
        Me.Label62.Name = "Label62"
        Me.Label63.Name = "Label63"
        Me.Label64.Name = "Label64"
        Me.circle訪問終了の状況_1.Name = "circle訪問終了の状況_1"
        Me.circle訪問終了の状況_2.Name = "circle訪問終了の状況_2"
        Me.circle訪問終了の状況_3.Name = "circle訪問終了の状況_3"
        Me.circle訪問終了の状況_4.Name = "circle訪問終了の状況_4"
        Me.circle訪問終了の状況_5.Name = "circle訪問終了の状況_5"
        Me.txt訪問終了の状況_その他.Name = "txt訪問終了の状況_その他"
        Me.Label65.Name = "Label65"
        Me.Label66.Name = "Label66"
        Me.Line59.Name = "Line59"
        Me.Label67.Name = "Label67"
        Me.Label68.Name = "Label68"
        Me.txt訪問開始年月日.Name = "txt訪問開始年月日"
        Me.txt訪問終了年月日時刻.Name = "txt訪問終了年月日時刻"
        Me.txt死亡の状況_年月日時刻.Name = "txt死亡の状況_年月日時刻"
        Me.txt主治医の属する医療機関の名称.Name = "txt主治医の属する医療機関の名称"
        Me.txt主治医の氏名.Name = "txt主治医の氏名"
        Me.circle死亡の状況_1.Name = "circle死亡の状況_1"
        Me.Label69.Name = "Label69"
        Me.circle死亡の状況_2.Name = "circle死亡の状況_2"
        Me.Label70.Name = "Label70"
        Me.circle死亡の状況_3.Name = "circle死亡の状況_3"
        Me.Label71.Name = "Label71"
        Me.Label72.Name = "Label72"
        Me.Label73.Name = "Label73"
        Me.Label74.Name = "Label74"
        Me.txt死亡の状況_場所_その他.Name = "txt死亡の状況_場所_その他"
        Me.Label75.Name = "Label75"
        Me.circle死亡の状況_4.Name = "circle死亡の状況_4"
        Me.circle死亡の状況_5.Name = "circle死亡の状況_5"
        Me.Line60.Name = "Line60"
        Me.Label76.Name = "Label76"
        Me.Line61.Name = "Line61"
        Me.Line62.Name = "Line62"
        Me.Label77.Name = "Label77"
        Me.Line63.Name = "Line63"
        Me.Line64.Name = "Line64"
        Me.Label78.Name = "Label78"
        Me.Label79.Name = "Label79"
        Me.Label80.Name = "Label80"
        Me.Label81.Name = "Label81"
        Me.txt情報提供療養費.Name = "txt情報提供療養費"
        Me.Line66.Name = "Line66"
        Me.txt主治医への直近報告年月日.Name = "txt主治医への直近報告年月日"
        Me.Line68.Name = "Line68"
        Me.Label83.Name = "Label83"
        Me.Label84.Name = "Label84"
        Me.Line69.Name = "Line69"
        Me.Line70.Name = "Line70"
        Me.Line71.Name = "Line71"
        Me.Line72.Name = "Line72"
        Me.Line73.Name = "Line73"
        Me.LineUnder.Name = "LineUnder"
        Me.txt情報提供先の市区町村等の名称.Name = "txt情報提供先の市区町村等の名称"
        Me.txtターミナルケア療養費.Name = "txtターミナルケア療養費"
        Me.Label85.Name = "Label85"
        Me.Label86.Name = "Label86"
        Me.Label87.Name = "Label87"
        Me.Line74.Name = "Line74"
        Me.txt実日数_保険.Name = "txt実日数_保険"
        Me.txt実日数_公費1.Name = "txt実日数_公費1"
        Me.txt実日数_公費2.Name = "txt実日数_公費2"
        Me.Label88.Name = "Label88"
        Me.Label89.Name = "Label89"
        Me.Label90.Name = "Label90"
        Me.Label91.Name = "Label91"
        Me.Label92.Name = "Label92"
        Me.Label93.Name = "Label93"
        Me.Label94.Name = "Label94"
        Me.Label95.Name = "Label95"
        Me.Label96.Name = "Label96"
        Me.Label97.Name = "Label97"
        Me.Label98.Name = "Label98"
        Me.Line76.Name = "Line76"
        Me.Label99.Name = "Label99"
        Me.Line77.Name = "Line77"
        Me.Label100.Name = "Label100"
        Me.Label101.Name = "Label101"
        Me.Label102.Name = "Label102"
        Me.Label103.Name = "Label103"
        Me.Label104.Name = "Label104"
        Me.Label105.Name = "Label105"
        Me.Label106.Name = "Label106"
        Me.Line78.Name = "Line78"
        Me.Label107.Name = "Label107"
        Me.Label108.Name = "Label108"
        Me.txt特記事項.Name = "txt特記事項"
        Me.txt合計_請求_保険.Name = "txt合計_請求_保険"
        Me.txt合計_請求_公費1.Name = "txt合計_請求_公費1"
        Me.txt合計_請求_公費2.Name = "txt合計_請求_公費2"
        Me.txt負担金額_減額_値.Name = "txt負担金額_減額_値"
        Me.txt負担金額_公費1.Name = "txt負担金額_公費1"
        Me.txt負担金額_公費2.Name = "txt負担金額_公費2"
        Me.Line79.Name = "Line79"
        Me.txt基本療養費ⅠおよびⅡ.Name = "txt基本療養費ⅠおよびⅡ"
        Me.Line80.Name = "Line80"
        Me.Label109.Name = "Label109"
        Me.txt精神療養費Ⅰ及びⅢ.Name = "txt精神療養費Ⅰ及びⅢ"
        Me.Label110.Name = "Label110"
        Me.Label111.Name = "Label111"
        Me.Label112.Name = "Label112"
        Me.Label113.Name = "Label113"
        Me.txt基本療養費Ⅲ.Name = "txt基本療養費Ⅲ"
        Me.txt管理療養費.Name = "txt管理療養費"
        Me.txt精神療養費Ⅳ.Name = "txt精神療養費Ⅳ"
        Me.Label114.Name = "Label114"
        Me.Label116.Name = "Label116"
        Me.Label117.Name = "Label117"
        Me.txt備考.Name = "txt備考"
        Me.SubReport1.Name = "SubReport1"
        Me.circle給付割合_その他.Name = "circle給付割合_その他"
        Me.txt負担金額_保険.Name = "txt負担金額_保険"
        Me.Label118.Name = "Label118"
        Me.circle負担金額_減額_単位_割.Name = "circle負担金額_減額_単位_割"
        Me.circle負担金額_減額_単位_円.Name = "circle負担金額_減額_単位_円"
        Me.circle負担金額_減額_状態_免除.Name = "circle負担金額_減額_状態_免除"
        Me.circle負担金額_減額_状態_支払猶予.Name = "circle負担金額_減額_状態_支払猶予"
        Me.Label119.Name = "Label119"
        Me.Label120.Name = "Label120"
        Me.Label121.Name = "Label121"
        Me.Line82.Name = "Line82"
        Me.Line83.Name = "Line83"
        Me.Line84.Name = "Line84"
        Me.Line85.Name = "Line85"
        Me.Line86.Name = "Line86"
        Me.Line87.Name = "Line87"
        Me.Line88.Name = "Line88"
        Me.Line89.Name = "Line89"
        Me.Line90.Name = "Line90"
        Me.Line91.Name = "Line91"
        Me.Line92.Name = "Line92"
        Me.Line94.Name = "Line94"
        Me.Line95.Name = "Line95"
        Me.Line93.Name = "Line93"
        Me.Line96.Name = "Line96"
        Me.Line97.Name = "Line97"
        Me.Line98.Name = "Line98"
        Me.Line99.Name = "Line99"
        Me.Line100.Name = "Line100"
        Me.Line101.Name = "Line101"
        Me.Line102.Name = "Line102"
        Me.Line103.Name = "Line103"
        Me.Line104.Name = "Line104"
        Me.Label20.Name = "Label20"
        Me.Line81.Name = "Line81"
        Me.txt該当する疾病等.Name = "txt該当する疾病等"
        Me.txt情報提供先の学校の名称.Name = "txt情報提供先の学校の名称"
        Me.txt情報提供先の医療機関等の名称.Name = "txt情報提供先の医療機関等の名称"
        Me.Line67.Name = "Line67"
        Me.Line75.Name = "Line75"
        Me.Label21.Name = "Label21"
        Me.Label22.Name = "Label22"
        Me.Label115.Name = "Label115"
        Me.Line105.Name = "Line105"
        Me.Line106.Name = "Line106"
        Me.circle情報提供_市区町村.Name = "circle情報提供_市区町村"
        Me.circle情報提供_学校.Name = "circle情報提供_学校"
        Me.Label1.Name = "Label1"
        Me.Label2.Name = "Label2"
        Me.Label3.Name = "Label3"
        Me.Label7.Name = "Label7"
        Me.Label8.Name = "Label8"
        Me.Label14.Name = "Label14"
        Me.Label15.Name = "Label15"
        Me.Line3.Name = "Line3"
        Me.lbl請求対象年月.Name = "lbl請求対象年月"
        Me.Line4.Name = "Line4"
        Me.Label23.Name = "Label23"
        Me.Label24.Name = "Label24"
        Me.Label25.Name = "Label25"
        Me.txt被保険者証_記号番号.Name = "txt被保険者証_記号番号"
        Me.txt訪問看護ステーションの住所及び名称.Name = "txt訪問看護ステーションの住所及び名称"
        Me.Label6.Name = "Label6"
        Me.Label9.Name = "Label9"
        Me.Label10.Name = "Label10"
        Me.Label11.Name = "Label11"
        Me.txt都道府県番号.Name = "txt都道府県番号"
        Me.txtステーションコード.Name = "txtステーションコード"
        Me.txt氏名.Name = "txt氏名"
        Me.Label13.Name = "Label13"
        Me.Label18.Name = "Label18"
        Me.Label19.Name = "Label19"
        Me.Label26.Name = "Label26"
        Me.Label27.Name = "Label27"
        Me.Label28.Name = "Label28"
        Me.Label29.Name = "Label29"
        Me.Label30.Name = "Label30"
        Me.Label32.Name = "Label32"
        Me.txt生年月日.Name = "txt生年月日"
        Me.Label33.Name = "Label33"
        Me.TextBox19.Name = "TextBox19"
        Me.Label34.Name = "Label34"
        Me.Label35.Name = "Label35"
        Me.Label37.Name = "Label37"
        Me.Label38.Name = "Label38"
        Me.Label39.Name = "Label39"
        Me.Label40.Name = "Label40"
        Me.Shape31.Name = "Shape31"
        Me.txt公費負担者番号_1.Name = "txt公費負担者番号_1"
        Me.txt公費負担者番号_2.Name = "txt公費負担者番号_2"
        Me.Label16.Name = "Label16"
        Me.txt公費負担医療受給者番号_2.Name = "txt公費負担医療受給者番号_2"
        Me.txt公費負担医療受給者番号_1.Name = "txt公費負担医療受給者番号_1"
        Me.TextBox27.Name = "TextBox27"
        Me.Label41.Name = "Label41"
        Me.Line1.Name = "Line1"
        Me.Line2.Name = "Line2"
        Me.Line5.Name = "Line5"
        Me.Line6.Name = "Line6"
        Me.Line7.Name = "Line7"
        Me.Line8.Name = "Line8"
        Me.Line9.Name = "Line9"
        Me.Line10.Name = "Line10"
        Me.Line11.Name = "Line11"
        Me.txt保険_種類.Name = "txt保険_種類"
        Me.Line12.Name = "Line12"
        Me.Line13.Name = "Line13"
        Me.txt保険_単独併用.Name = "txt保険_単独併用"
        Me.txt保険_本人家族.Name = "txt保険_本人家族"
        Me.Line15.Name = "Line15"
        Me.Line17.Name = "Line17"
        Me.Line18.Name = "Line18"
        Me.Line19.Name = "Line19"
        Me.Line20.Name = "Line20"
        Me.Line21.Name = "Line21"
        Me.Line22.Name = "Line22"
        Me.Line23.Name = "Line23"
        Me.Line24.Name = "Line24"
        Me.Line25.Name = "Line25"
        Me.Shape1.Name = "Shape1"
        Me.Line26.Name = "Line26"
        Me.txt保険者番号.Name = "txt保険者番号"
        Me.Line28.Name = "Line28"
        Me.Line29.Name = "Line29"
        Me.Line27.Name = "Line27"
        Me.Line30.Name = "Line30"
        Me.Line31.Name = "Line31"
        Me.Line32.Name = "Line32"
        Me.circle情報提供_医療機関.Name = "circle情報提供_医療機関"
        Me.Line107.Name = "Line107"
        Me.lbl生年月日_新元.Name = "lbl生年月日_新元"
        Me.circle生年月日_令和.Name = "circle生年月日_令和"
        Me.Detail.Name = "Detail"
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {
            Me.txt訪問した住所,
            Me.Line33,
            Me.Line34,
            Me.Line35,
            Me.Line36,
            Me.Line37,
            Me.Line38,
            Me.txt特記,
            Me.circle職務上の理由_1,
            Me.circle職務上の理由_2,
            Me.circle職務上の理由_3,
            Me.circle性別_男,
            Me.circle性別_女,
            Me.circle生年月日_明治,
            Me.circle生年月日_大正,
            Me.circle生年月日_昭和,
            Me.circle生年月日_平成,
            Me.circle給付_10割,
            Me.circle給付_9割,
            Me.circle給付_8割,
            Me.circle給付_7割,
            Me.txt給付割合_その他,
            Me.Line14,
            Me.Line16,
            Me.Line39,
            Me.Line40,
            Me.Line41,
            Me.Label4,
            Me.Line42,
            Me.Line43,
            Me.Line44,
            Me.Label5,
            Me.Label12,
            Me.Line45,
            Me.Line46,
            Me.Line47,
            Me.Label17,
            Me.Line48,
            Me.Label31,
            Me.Line49,
            Me.Line50,
            Me.Label36,
            Me.Label42,
            Me.Label43,
            Me.Label44,
            Me.Line51,
            Me.Line53,
            Me.Line54,
            Me.Label45,
            Me.Label46,
            Me.Line55,
            Me.Label48,
            Me.Label47,
            Me.circle疾病の有無_1,
            Me.Label49,
            Me.Label50,
            Me.circle疾病の有無_2,
            Me.circle疾病の有無_3,
            Me.Label51,
            Me.txt心身の状態,
            Me.txt主たる傷病名,
            Me.Line56,
            Me.Line52,
            Me.Line57,
            Me.Line58,
            Me.Label52,
            Me.Label53,
            Me.Label54,
            Me.Label55,
            Me.Label56,
            Me.txt指示期間,
            Me.txt特別指示期間,
            Me.txt精神指示期間,
            Me.txt精神特別指示期間,
            Me.Label57,
            Me.Label58,
            Me.Label59,
            Me.Label60,
            Me.Label61,
            Me.Label62,
            Me.Label63,
            Me.Label64,
            Me.circle訪問終了の状況_1,
            Me.circle訪問終了の状況_2,
            Me.circle訪問終了の状況_3,
            Me.circle訪問終了の状況_4,
            Me.circle訪問終了の状況_5,
            Me.txt訪問終了の状況_その他,
            Me.Label65,
            Me.Label66,
            Me.Line59,
            Me.Label67,
            Me.Label68,
            Me.txt訪問開始年月日,
            Me.txt訪問終了年月日時刻,
            Me.txt死亡の状況_年月日時刻,
            Me.txt主治医の属する医療機関の名称,
            Me.txt主治医の氏名,
            Me.circle死亡の状況_1,
            Me.Label69,
            Me.circle死亡の状況_2,
            Me.Label70,
            Me.circle死亡の状況_3,
            Me.Label71,
            Me.Label72,
            Me.Label73,
            Me.Label74,
            Me.txt死亡の状況_場所_その他,
            Me.Label75,
            Me.circle死亡の状況_4,
            Me.circle死亡の状況_5,
            Me.Line60,
            Me.Label76,
            Me.Line61,
            Me.Line62,
            Me.Label77,
            Me.Line63,
            Me.Line64,
            Me.Label78,
            Me.Label79,
            Me.Label80,
            Me.Label81,
            Me.txt情報提供療養費,
            Me.Line66,
            Me.txt主治医への直近報告年月日,
            Me.Line68,
            Me.Label83,
            Me.Label84,
            Me.Line69,
            Me.Line70,
            Me.Line71,
            Me.Line72,
            Me.Line73,
            Me.LineUnder,
            Me.txt情報提供先の市区町村等の名称,
            Me.txtターミナルケア療養費,
            Me.Label85,
            Me.Label86,
            Me.Label87,
            Me.Line74,
            Me.txt実日数_保険,
            Me.txt実日数_公費1,
            Me.txt実日数_公費2,
            Me.Label88,
            Me.Label89,
            Me.Label90,
            Me.Label91,
            Me.Label92,
            Me.Label93,
            Me.Label94,
            Me.Label95,
            Me.Label96,
            Me.Label97,
            Me.Label98,
            Me.Line76,
            Me.Label99,
            Me.Line77,
            Me.Label100,
            Me.Label101,
            Me.Label102,
            Me.Label103,
            Me.Label104,
            Me.Label105,
            Me.Label106,
            Me.Line78,
            Me.Label107,
            Me.Label108,
            Me.txt特記事項,
            Me.txt合計_請求_保険,
            Me.txt合計_請求_公費1,
            Me.txt合計_請求_公費2,
            Me.txt負担金額_減額_値,
            Me.txt負担金額_公費1,
            Me.txt負担金額_公費2,
            Me.Line79,
            Me.txt基本療養費ⅠおよびⅡ,
            Me.Line80,
            Me.Label109,
            Me.txt精神療養費Ⅰ及びⅢ,
            Me.Label110,
            Me.Label111,
            Me.Label112,
            Me.Label113,
            Me.txt基本療養費Ⅲ,
            Me.txt管理療養費,
            Me.txt精神療養費Ⅳ,
            Me.Label114,
            Me.Label116,
            Me.Label117,
            Me.txt備考,
            Me.SubReport1,
            Me.circle給付割合_その他,
            Me.txt負担金額_保険,
            Me.Label118,
            Me.circle負担金額_減額_単位_割,
            Me.circle負担金額_減額_単位_円,
            Me.circle負担金額_減額_状態_免除,
            Me.circle負担金額_減額_状態_支払猶予,
            Me.Label119,
            Me.Label120,
            Me.Label121,
            Me.Line82,
            Me.Line83,
            Me.Line84,
            Me.Line85,
            Me.Line86,
            Me.Line87,
            Me.Line88,
            Me.Line89,
            Me.Line90,
            Me.Line91,
            Me.Line92,
            Me.Line94,
            Me.Line95,
            Me.Line93,
            Me.Line96,
            Me.Line97,
            Me.Line98,
            Me.Line99,
            Me.Line100,
            Me.Line101,
            Me.Line102,
            Me.Line103,
            Me.Line104,
            Me.Label20,
            Me.Line81,
            Me.txt該当する疾病等,
            Me.txt情報提供先の学校の名称,
            Me.txt情報提供先の医療機関等の名称,
            Me.Line67,
            Me.Line75,
            Me.Label21,
            Me.Label22,
            Me.Label115,
            Me.Line105,
            Me.Line106,
            Me.circle情報提供_市区町村,
            Me.circle情報提供_学校,
            Me.Label1,
            Me.Label2,
            Me.Label3,
            Me.Label7,
            Me.Label8,
            Me.Label14,
            Me.Label15,
            Me.Line3,
            Me.lbl請求対象年月,
            Me.Line4,
            Me.Label23,
            Me.Label24,
            Me.Label25,
            Me.txt被保険者証_記号番号,
            Me.txt訪問看護ステーションの住所及び名称,
            Me.Label6,
            Me.Label9,
            Me.Label10,
            Me.Label11,
            Me.txt都道府県番号,
            Me.txtステーションコード,
            Me.txt氏名,
            Me.Label13,
            Me.Label18,
            Me.Label19,
            Me.Label26,
            Me.Label27,
            Me.Label28,
            Me.Label29,
            Me.Label30,
            Me.Label32,
            Me.txt生年月日,
            Me.Label33,
            Me.TextBox19,
            Me.Label34,
            Me.Label35,
            Me.Label37,
            Me.Label38,
            Me.Label39,
            Me.Label40,
            Me.Shape31,
            Me.txt公費負担者番号_1,
            Me.txt公費負担者番号_2,
            Me.Label16,
            Me.txt公費負担医療受給者番号_2,
            Me.txt公費負担医療受給者番号_1,
            Me.TextBox27,
            Me.Label41,
            Me.Line1,
            Me.Line2,
            Me.Line5,
            Me.Line6,
            Me.Line7,
            Me.Line8,
            Me.Line9,
            Me.Line10,
            Me.Line11,
            Me.txt保険_種類,
            Me.Line12,
            Me.Line13,
            Me.txt保険_単独併用,
            Me.txt保険_本人家族,
            Me.Line15,
            Me.Line17,
            Me.Line18,
            Me.Line19,
            Me.Line20,
            Me.Line21,
            Me.Line22,
            Me.Line23,
            Me.Line24,
            Me.Line25,
            Me.Shape1,
            Me.Line26,
            Me.txt保険者番号,
            Me.Line28,
            Me.Line29,
            Me.Line27,
            Me.Line30,
            Me.Line31,
            Me.Line32,
            Me.circle情報提供_医療機関,
            Me.Line107,
            Me.lbl生年月日_新元,
            Me.circle生年月日_令和
        })
        ' Layout: each value under a heading that names it, within one A4 page (inches); what no value needs is hidden.
        Me.Label4.Location = New PointF(0.000!, 0.000!) : Me.Label4.Size = New SizeF(0.900!, 0.089!) : Me.Label4.Text = "請求対象年月" : Me.Label4.Style = "font-size: 4pt"
        Me.lbl請求対象年月.Location = New PointF(0.000!, 0.089!) : Me.lbl請求対象年月.Size = New SizeF(0.900!, 0.111!)
        Me.Label5.Location = New PointF(0.960!, 0.000!) : Me.Label5.Size = New SizeF(0.550!, 0.089!) : Me.Label5.Text = "都道府県番号" : Me.Label5.Style = "font-size: 4pt"
        Me.txt都道府県番号.Location = New PointF(0.960!, 0.089!) : Me.txt都道府県番号.Size = New SizeF(0.550!, 0.111!)
        Me.Label12.Location = New PointF(1.570!, 0.000!) : Me.Label12.Size = New SizeF(0.750!, 0.089!) : Me.Label12.Text = "ステーションコード" : Me.Label12.Style = "font-size: 4pt"
        Me.txtステーションコード.Location = New PointF(1.570!, 0.089!) : Me.txtステーションコード.Size = New SizeF(0.750!, 0.111!)
        Me.Label17.Location = New PointF(2.380!, 0.000!) : Me.Label17.Size = New SizeF(0.700!, 0.089!) : Me.Label17.Text = "保険種類" : Me.Label17.Style = "font-size: 4pt"
        Me.txt保険_種類.Location = New PointF(2.380!, 0.089!) : Me.txt保険_種類.Size = New SizeF(0.700!, 0.111!)
        Me.Label31.Location = New PointF(3.140!, 0.000!) : Me.Label31.Size = New SizeF(0.600!, 0.089!) : Me.Label31.Text = "単独・併用" : Me.Label31.Style = "font-size: 4pt"
        Me.txt保険_単独併用.Location = New PointF(3.140!, 0.089!) : Me.txt保険_単独併用.Size = New SizeF(0.600!, 0.111!)
        Me.Label36.Location = New PointF(3.800!, 0.000!) : Me.Label36.Size = New SizeF(0.600!, 0.089!) : Me.Label36.Text = "本人・家族" : Me.Label36.Style = "font-size: 4pt"
        Me.txt保険_本人家族.Location = New PointF(3.800!, 0.089!) : Me.txt保険_本人家族.Size = New SizeF(0.600!, 0.111!)
        Me.Label42.Location = New PointF(4.460!, 0.000!) : Me.Label42.Size = New SizeF(0.700!, 0.089!) : Me.Label42.Text = "保険者番号" : Me.Label42.Style = "font-size: 4pt"
        Me.txt保険者番号.Location = New PointF(4.460!, 0.089!) : Me.txt保険者番号.Size = New SizeF(0.700!, 0.111!)
        Me.Label43.Location = New PointF(0.000!, 0.220!) : Me.Label43.Size = New SizeF(0.850!, 0.089!) : Me.Label43.Text = "公費負担者番号①" : Me.Label43.Style = "font-size: 4pt"
        Me.txt公費負担者番号_1.Location = New PointF(0.000!, 0.309!) : Me.txt公費負担者番号_1.Size = New SizeF(0.850!, 0.111!)
        Me.Label44.Location = New PointF(0.910!, 0.220!) : Me.Label44.Size = New SizeF(1.350!, 0.089!) : Me.Label44.Text = "公費負担医療の受給者番号①" : Me.Label44.Style = "font-size: 4pt"
        Me.txt公費負担医療受給者番号_1.Location = New PointF(0.910!, 0.309!) : Me.txt公費負担医療受給者番号_1.Size = New SizeF(1.350!, 0.111!)
        Me.Label45.Location = New PointF(2.320!, 0.220!) : Me.Label45.Size = New SizeF(0.850!, 0.089!) : Me.Label45.Text = "公費負担者番号②" : Me.Label45.Style = "font-size: 4pt"
        Me.txt公費負担者番号_2.Location = New PointF(2.320!, 0.309!) : Me.txt公費負担者番号_2.Size = New SizeF(0.850!, 0.111!)
        Me.Label46.Location = New PointF(3.230!, 0.220!) : Me.Label46.Size = New SizeF(1.350!, 0.089!) : Me.Label46.Text = "公費負担医療の受給者番号②" : Me.Label46.Style = "font-size: 4pt"
        Me.txt公費負担医療受給者番号_2.Location = New PointF(3.230!, 0.309!) : Me.txt公費負担医療受給者番号_2.Size = New SizeF(1.350!, 0.111!)
        Me.Label48.Location = New PointF(4.640!, 0.220!) : Me.Label48.Size = New SizeF(2.300!, 0.089!) : Me.Label48.Text = "被保険者証・被保険者手帳等の記号・番号" : Me.Label48.Style = "font-size: 4pt"
        Me.txt被保険者証_記号番号.Location = New PointF(4.640!, 0.309!) : Me.txt被保険者証_記号番号.Size = New SizeF(2.300!, 0.222!)
        Me.Label47.Location = New PointF(0.000!, 0.551!) : Me.Label47.Size = New SizeF(1.864!, 0.089!) : Me.Label47.Text = "給付割合" : Me.Label47.Style = "font-size: 4pt"
        Me.circle給付_10割.Location = New PointF(0.000!, 0.652!) : Me.circle給付_10割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_10割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_10割.Visible = False : Me.circle給付_10割.Tag = 10
        Me.Label49.Location = New PointF(0.090!, 0.640!) : Me.Label49.Size = New SizeF(0.203!, 0.111!) : Me.Label49.Text = "10割"
        Me.circle給付_9割.Location = New PointF(0.293!, 0.652!) : Me.circle給付_9割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_9割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_9割.Visible = False : Me.circle給付_9割.Tag = 9
        Me.Label50.Location = New PointF(0.383!, 0.640!) : Me.Label50.Size = New SizeF(0.161!, 0.111!) : Me.Label50.Text = "9割"
        Me.circle給付_8割.Location = New PointF(0.544!, 0.652!) : Me.circle給付_8割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_8割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_8割.Visible = False : Me.circle給付_8割.Tag = 8
        Me.Label51.Location = New PointF(0.634!, 0.640!) : Me.Label51.Size = New SizeF(0.161!, 0.111!) : Me.Label51.Text = "8割"
        Me.circle給付_7割.Location = New PointF(0.795!, 0.652!) : Me.circle給付_7割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_7割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_7割.Visible = False : Me.circle給付_7割.Tag = 7
        Me.Label52.Location = New PointF(0.885!, 0.640!) : Me.Label52.Size = New SizeF(0.161!, 0.111!) : Me.Label52.Text = "7割"
        Me.circle給付割合_その他.Location = New PointF(1.046!, 0.652!) : Me.circle給付割合_その他.Size = New SizeF(0.080!, 0.080!) : Me.circle給付割合_その他.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付割合_その他.Visible = False
        Me.Label53.Location = New PointF(1.136!, 0.640!) : Me.Label53.Size = New SizeF(0.258!, 0.111!) : Me.Label53.Text = "その他"
        Me.txt給付割合_その他.Location = New PointF(1.414!, 0.640!) : Me.txt給付割合_その他.Size = New SizeF(0.450!, 0.111!)
        Me.Label54.Location = New PointF(1.924!, 0.551!) : Me.Label54.Size = New SizeF(1.400!, 0.089!) : Me.Label54.Text = "氏名" : Me.Label54.Style = "font-size: 4pt"
        Me.txt氏名.Location = New PointF(1.924!, 0.640!) : Me.txt氏名.Size = New SizeF(1.400!, 0.111!)
        Me.Label55.Location = New PointF(3.384!, 0.551!) : Me.Label55.Size = New SizeF(0.419!, 0.089!) : Me.Label55.Text = "性別" : Me.Label55.Style = "font-size: 4pt"
        Me.circle性別_男.Location = New PointF(3.384!, 0.652!) : Me.circle性別_男.Size = New SizeF(0.080!, 0.080!) : Me.circle性別_男.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle性別_男.Visible = False
        Me.Label56.Location = New PointF(3.474!, 0.640!) : Me.Label56.Size = New SizeF(0.119!, 0.111!) : Me.Label56.Text = "男"
        Me.circle性別_女.Location = New PointF(3.594!, 0.652!) : Me.circle性別_女.Size = New SizeF(0.080!, 0.080!) : Me.circle性別_女.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle性別_女.Visible = False
        Me.Label57.Location = New PointF(3.684!, 0.640!) : Me.Label57.Size = New SizeF(0.119!, 0.111!) : Me.Label57.Text = "女"
        Me.Label58.Location = New PointF(3.863!, 0.551!) : Me.Label58.Size = New SizeF(2.014!, 0.089!) : Me.Label58.Text = "生年月日" : Me.Label58.Style = "font-size: 4pt"
        Me.circle生年月日_明治.Location = New PointF(3.863!, 0.652!) : Me.circle生年月日_明治.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_明治.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_明治.Visible = False : Me.circle生年月日_明治.Tag = "明治"
        Me.Label59.Location = New PointF(3.953!, 0.640!) : Me.Label59.Size = New SizeF(0.189!, 0.111!) : Me.Label59.Text = "明治"
        Me.circle生年月日_大正.Location = New PointF(4.142!, 0.652!) : Me.circle生年月日_大正.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_大正.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_大正.Visible = False : Me.circle生年月日_大正.Tag = "大正"
        Me.Label60.Location = New PointF(4.232!, 0.640!) : Me.Label60.Size = New SizeF(0.189!, 0.111!) : Me.Label60.Text = "大正"
        Me.circle生年月日_昭和.Location = New PointF(4.421!, 0.652!) : Me.circle生年月日_昭和.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_昭和.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_昭和.Visible = False : Me.circle生年月日_昭和.Tag = "昭和"
        Me.Label61.Location = New PointF(4.511!, 0.640!) : Me.Label61.Size = New SizeF(0.189!, 0.111!) : Me.Label61.Text = "昭和"
        Me.circle生年月日_平成.Location = New PointF(4.700!, 0.652!) : Me.circle生年月日_平成.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_平成.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_平成.Visible = False : Me.circle生年月日_平成.Tag = "平成"
        Me.Label62.Location = New PointF(4.790!, 0.640!) : Me.Label62.Size = New SizeF(0.189!, 0.111!) : Me.Label62.Text = "平成"
        Me.circle生年月日_令和.Location = New PointF(4.979!, 0.652!) : Me.circle生年月日_令和.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_令和.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_令和.Visible = False : Me.circle生年月日_令和.Tag = "令和"
        Me.lbl生年月日_新元.Location = New PointF(5.069!, 0.640!) : Me.lbl生年月日_新元.Size = New SizeF(0.189!, 0.111!) : Me.lbl生年月日_新元.Text = "令和"
        Me.txt生年月日.Location = New PointF(5.278!, 0.640!) : Me.txt生年月日.Size = New SizeF(0.600!, 0.111!)
        Me.Label63.Location = New PointF(0.000!, 0.771!) : Me.Label63.Size = New SizeF(1.300!, 0.089!) : Me.Label63.Text = "訪問した場所" : Me.Label63.Style = "font-size: 4pt"
        Me.txt訪問した住所.Location = New PointF(0.000!, 0.860!) : Me.txt訪問した住所.Size = New SizeF(1.300!, 0.222!)
        Me.Label64.Location = New PointF(1.360!, 0.771!) : Me.Label64.Size = New SizeF(2.600!, 0.089!) : Me.Label64.Text = "訪問看護ステーションの所在地及び名称" : Me.Label64.Style = "font-size: 4pt"
        Me.txt訪問看護ステーションの住所及び名称.Location = New PointF(1.360!, 0.860!) : Me.txt訪問看護ステーションの住所及び名称.Size = New SizeF(2.600!, 0.556!)
        Me.Label65.Location = New PointF(4.020!, 0.771!) : Me.Label65.Size = New SizeF(1.614!, 0.089!) : Me.Label65.Text = "職務上の理由" : Me.Label65.Style = "font-size: 4pt"
        Me.circle職務上の理由_1.Location = New PointF(4.020!, 0.872!) : Me.circle職務上の理由_1.Size = New SizeF(0.080!, 0.080!) : Me.circle職務上の理由_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle職務上の理由_1.Visible = False : Me.circle職務上の理由_1.Tag = 1
        Me.Label66.Location = New PointF(4.110!, 0.860!) : Me.Label66.Size = New SizeF(0.342!, 0.111!) : Me.Label66.Text = "1 職務上"
        Me.circle職務上の理由_2.Location = New PointF(4.452!, 0.872!) : Me.circle職務上の理由_2.Size = New SizeF(0.080!, 0.080!) : Me.circle職務上の理由_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle職務上の理由_2.Visible = False : Me.circle職務上の理由_2.Tag = 2
        Me.Label67.Location = New PointF(4.542!, 0.860!) : Me.Label67.Size = New SizeF(0.592!, 0.111!) : Me.Label67.Text = "2 下船後3月以内"
        Me.circle職務上の理由_3.Location = New PointF(5.133!, 0.872!) : Me.circle職務上の理由_3.Size = New SizeF(0.080!, 0.080!) : Me.circle職務上の理由_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle職務上の理由_3.Visible = False : Me.circle職務上の理由_3.Tag = 3
        Me.Label68.Location = New PointF(5.223!, 0.860!) : Me.Label68.Size = New SizeF(0.411!, 0.111!) : Me.Label68.Text = "3 通勤災害"
        Me.Label69.Location = New PointF(5.694!, 0.771!) : Me.Label69.Size = New SizeF(0.600!, 0.089!) : Me.Label69.Text = "特記" : Me.Label69.Style = "font-size: 4pt"
        Me.txt特記.Location = New PointF(5.694!, 0.860!) : Me.txt特記.Size = New SizeF(0.600!, 0.111!)
        Me.Label70.Location = New PointF(0.000!, 1.436!) : Me.Label70.Size = New SizeF(1.700!, 0.089!) : Me.Label70.Text = "心身の状態" : Me.Label70.Style = "font-size: 4pt"
        Me.txt心身の状態.Location = New PointF(0.000!, 1.524!) : Me.txt心身の状態.Size = New SizeF(1.700!, 0.556!)
        Me.Label71.Location = New PointF(1.760!, 1.436!) : Me.Label71.Size = New SizeF(2.000!, 0.089!) : Me.Label71.Text = "主たる傷病名" : Me.Label71.Style = "font-size: 4pt"
        Me.txt主たる傷病名.Location = New PointF(1.760!, 1.524!) : Me.txt主たる傷病名.Size = New SizeF(2.000!, 0.556!)
        Me.Label72.Location = New PointF(3.820!, 1.436!) : Me.Label72.Size = New SizeF(1.101!, 0.089!) : Me.Label72.Text = "基準告示第２の１に規定する疾病等の有無" : Me.Label72.Style = "font-size: 4pt"
        Me.circle疾病の有無_1.Location = New PointF(3.820!, 1.536!) : Me.circle疾病の有無_1.Size = New SizeF(0.080!, 0.080!) : Me.circle疾病の有無_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle疾病の有無_1.Visible = False
        Me.Label73.Location = New PointF(3.910!, 1.524!) : Me.Label73.Size = New SizeF(0.314!, 0.111!) : Me.Label73.Text = "1 別表7"
        Me.circle疾病の有無_2.Location = New PointF(4.224!, 1.536!) : Me.circle疾病の有無_2.Size = New SizeF(0.080!, 0.080!) : Me.circle疾病の有無_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle疾病の有無_2.Visible = False
        Me.Label74.Location = New PointF(4.314!, 1.524!) : Me.Label74.Size = New SizeF(0.314!, 0.111!) : Me.Label74.Text = "2 別表8"
        Me.circle疾病の有無_3.Location = New PointF(4.628!, 1.536!) : Me.circle疾病の有無_3.Size = New SizeF(0.080!, 0.080!) : Me.circle疾病の有無_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle疾病の有無_3.Visible = False
        Me.Label75.Location = New PointF(4.718!, 1.524!) : Me.Label75.Size = New SizeF(0.203!, 0.111!) : Me.Label75.Text = "3 無"
        Me.Label76.Location = New PointF(4.981!, 1.436!) : Me.Label76.Size = New SizeF(1.500!, 0.089!) : Me.Label76.Text = "該当する疾病等" : Me.Label76.Style = "font-size: 4pt"
        Me.txt該当する疾病等.Location = New PointF(4.981!, 1.524!) : Me.txt該当する疾病等.Size = New SizeF(1.500!, 0.333!)
        Me.Label77.Location = New PointF(0.000!, 2.100!) : Me.Label77.Size = New SizeF(3.300!, 0.089!) : Me.Label77.Text = "指示期間" : Me.Label77.Style = "font-size: 4pt"
        Me.txt指示期間.Location = New PointF(0.000!, 2.189!) : Me.txt指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label78.Location = New PointF(3.360!, 2.100!) : Me.Label78.Size = New SizeF(3.300!, 0.089!) : Me.Label78.Text = "特別指示期間" : Me.Label78.Style = "font-size: 4pt"
        Me.txt特別指示期間.Location = New PointF(3.360!, 2.189!) : Me.txt特別指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label79.Location = New PointF(0.000!, 2.320!) : Me.Label79.Size = New SizeF(3.300!, 0.089!) : Me.Label79.Text = "精神指示期間" : Me.Label79.Style = "font-size: 4pt"
        Me.txt精神指示期間.Location = New PointF(0.000!, 2.409!) : Me.txt精神指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label80.Location = New PointF(3.360!, 2.320!) : Me.Label80.Size = New SizeF(3.300!, 0.089!) : Me.Label80.Text = "精神特別指示期間" : Me.Label80.Style = "font-size: 4pt"
        Me.txt精神特別指示期間.Location = New PointF(3.360!, 2.409!) : Me.txt精神特別指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label81.Location = New PointF(0.000!, 2.540!) : Me.Label81.Size = New SizeF(0.950!, 0.089!) : Me.Label81.Text = "訪問開始年月日" : Me.Label81.Style = "font-size: 4pt"
        Me.txt訪問開始年月日.Location = New PointF(0.000!, 2.629!) : Me.txt訪問開始年月日.Size = New SizeF(0.950!, 0.111!)
        Me.Label83.Location = New PointF(1.010!, 2.540!) : Me.Label83.Size = New SizeF(1.500!, 0.089!) : Me.Label83.Text = "訪問終了年月日・時刻" : Me.Label83.Style = "font-size: 4pt"
        Me.txt訪問終了年月日時刻.Location = New PointF(1.010!, 2.629!) : Me.txt訪問終了年月日時刻.Size = New SizeF(1.500!, 0.111!)
        Me.Label84.Location = New PointF(2.570!, 2.540!) : Me.Label84.Size = New SizeF(3.039!, 0.089!) : Me.Label84.Text = "訪問終了の状況" : Me.Label84.Style = "font-size: 4pt"
        Me.circle訪問終了の状況_1.Location = New PointF(2.570!, 2.641!) : Me.circle訪問終了の状況_1.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_1.Visible = False : Me.circle訪問終了の状況_1.Tag = 1
        Me.Label85.Location = New PointF(2.660!, 2.629!) : Me.Label85.Size = New SizeF(0.272!, 0.111!) : Me.Label85.Text = "1 軽快"
        Me.circle訪問終了の状況_2.Location = New PointF(2.932!, 2.641!) : Me.circle訪問終了の状況_2.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_2.Visible = False : Me.circle訪問終了の状況_2.Tag = 2
        Me.Label86.Location = New PointF(3.022!, 2.629!) : Me.Label86.Size = New SizeF(0.272!, 0.111!) : Me.Label86.Text = "2 施設"
        Me.circle訪問終了の状況_3.Location = New PointF(3.294!, 2.641!) : Me.circle訪問終了の状況_3.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_3.Visible = False : Me.circle訪問終了の状況_3.Tag = 3
        Me.Label87.Location = New PointF(3.384!, 2.629!) : Me.Label87.Size = New SizeF(0.411!, 0.111!) : Me.Label87.Text = "3 医療機関"
        Me.circle訪問終了の状況_4.Location = New PointF(3.796!, 2.641!) : Me.circle訪問終了の状況_4.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_4.Visible = False : Me.circle訪問終了の状況_4.Tag = 4
        Me.Label88.Location = New PointF(3.886!, 2.629!) : Me.Label88.Size = New SizeF(0.272!, 0.111!) : Me.Label88.Text = "4 死亡"
        Me.circle訪問終了の状況_5.Location = New PointF(4.158!, 2.641!) : Me.circle訪問終了の状況_5.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_5.Visible = False : Me.circle訪問終了の状況_5.Tag = 5
        Me.Label89.Location = New PointF(4.248!, 2.629!) : Me.Label89.Size = New SizeF(0.342!, 0.111!) : Me.Label89.Text = "5 その他"
        Me.txt訪問終了の状況_その他.Location = New PointF(4.609!, 2.629!) : Me.txt訪問終了の状況_その他.Size = New SizeF(1.000!, 0.111!)
        Me.Label90.Location = New PointF(0.000!, 2.760!) : Me.Label90.Size = New SizeF(1.500!, 0.089!) : Me.Label90.Text = "死亡の年月日・時刻" : Me.Label90.Style = "font-size: 4pt"
        Me.txt死亡の状況_年月日時刻.Location = New PointF(0.000!, 2.849!) : Me.txt死亡の状況_年月日時刻.Size = New SizeF(1.500!, 0.111!)
        Me.Label91.Location = New PointF(1.560!, 2.760!) : Me.Label91.Size = New SizeF(2.770!, 0.089!) : Me.Label91.Text = "死亡の場所" : Me.Label91.Style = "font-size: 4pt"
        Me.circle死亡の状況_1.Location = New PointF(1.560!, 2.861!) : Me.circle死亡の状況_1.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_1.Visible = False : Me.circle死亡の状況_1.Tag = 1
        Me.Label92.Location = New PointF(1.650!, 2.849!) : Me.Label92.Size = New SizeF(0.272!, 0.111!) : Me.Label92.Text = "1 自宅"
        Me.circle死亡の状況_2.Location = New PointF(1.922!, 2.861!) : Me.circle死亡の状況_2.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_2.Visible = False : Me.circle死亡の状況_2.Tag = 2
        Me.Label93.Location = New PointF(2.012!, 2.849!) : Me.Label93.Size = New SizeF(0.272!, 0.111!) : Me.Label93.Text = "2 施設"
        Me.circle死亡の状況_3.Location = New PointF(2.284!, 2.861!) : Me.circle死亡の状況_3.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_3.Visible = False : Me.circle死亡の状況_3.Tag = 3
        Me.Label94.Location = New PointF(2.374!, 2.849!) : Me.Label94.Size = New SizeF(0.272!, 0.111!) : Me.Label94.Text = "3 病院"
        Me.circle死亡の状況_4.Location = New PointF(2.647!, 2.861!) : Me.circle死亡の状況_4.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_4.Visible = False : Me.circle死亡の状況_4.Tag = 4
        Me.Label95.Location = New PointF(2.737!, 2.849!) : Me.Label95.Size = New SizeF(0.342!, 0.111!) : Me.Label95.Text = "4 診療所"
        Me.circle死亡の状況_5.Location = New PointF(3.078!, 2.861!) : Me.circle死亡の状況_5.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_5.Visible = False : Me.circle死亡の状況_5.Tag = 5
        Me.Label96.Location = New PointF(3.168!, 2.849!) : Me.Label96.Size = New SizeF(0.342!, 0.111!) : Me.Label96.Text = "5 その他"
        Me.txt死亡の状況_場所_その他.Location = New PointF(3.530!, 2.849!) : Me.txt死亡の状況_場所_その他.Size = New SizeF(0.800!, 0.111!)
        Me.Label97.Location = New PointF(4.390!, 2.760!) : Me.Label97.Size = New SizeF(0.550!, 0.089!) : Me.Label97.Text = "実日数 保険" : Me.Label97.Style = "font-size: 4pt"
        Me.txt実日数_保険.Location = New PointF(4.390!, 2.849!) : Me.txt実日数_保険.Size = New SizeF(0.550!, 0.111!)
        Me.Label98.Location = New PointF(5.000!, 2.760!) : Me.Label98.Size = New SizeF(0.600!, 0.089!) : Me.Label98.Text = "実日数 公費①" : Me.Label98.Style = "font-size: 4pt"
        Me.txt実日数_公費1.Location = New PointF(5.000!, 2.849!) : Me.txt実日数_公費1.Size = New SizeF(0.600!, 0.111!)
        Me.Label99.Location = New PointF(5.660!, 2.760!) : Me.Label99.Size = New SizeF(0.600!, 0.089!) : Me.Label99.Text = "実日数 公費②" : Me.Label99.Style = "font-size: 4pt"
        Me.txt実日数_公費2.Location = New PointF(5.660!, 2.849!) : Me.txt実日数_公費2.Size = New SizeF(0.600!, 0.111!)
        Me.Label100.Location = New PointF(0.000!, 2.980!) : Me.Label100.Size = New SizeF(2.500!, 0.089!) : Me.Label100.Text = "主治医の属する医療機関の名称" : Me.Label100.Style = "font-size: 4pt"
        Me.txt主治医の属する医療機関の名称.Location = New PointF(0.000!, 3.069!) : Me.txt主治医の属する医療機関の名称.Size = New SizeF(2.500!, 0.111!)
        Me.Label101.Location = New PointF(2.560!, 2.980!) : Me.Label101.Size = New SizeF(1.600!, 0.089!) : Me.Label101.Text = "主治医の氏名" : Me.Label101.Style = "font-size: 4pt"
        Me.txt主治医の氏名.Location = New PointF(2.560!, 3.069!) : Me.txt主治医の氏名.Size = New SizeF(1.600!, 0.111!)
        Me.Label102.Location = New PointF(4.220!, 2.980!) : Me.Label102.Size = New SizeF(1.200!, 0.089!) : Me.Label102.Text = "主治医への直近報告年月日" : Me.Label102.Style = "font-size: 4pt"
        Me.txt主治医への直近報告年月日.Location = New PointF(4.220!, 3.069!) : Me.txt主治医への直近報告年月日.Size = New SizeF(1.200!, 0.111!)
        Me.Label103.Location = New PointF(0.000!, 3.200!) : Me.Label103.Size = New SizeF(3.500!, 0.089!) : Me.Label103.Text = "訪問看護基本療養費(Ⅰ)及び(Ⅱ)" : Me.Label103.Style = "font-size: 4pt"
        Me.txt基本療養費ⅠおよびⅡ.Location = New PointF(0.000!, 3.289!) : Me.txt基本療養費ⅠおよびⅡ.Size = New SizeF(3.500!, 3.131!) : Me.txt基本療養費ⅠおよびⅡ.CanGrow = False : Me.txt基本療養費ⅠおよびⅡ.ShrinkToFit = True : Me.txt基本療養費ⅠおよびⅡ.Style = "font-size: 4pt"
        Me.Label104.Location = New PointF(0.000!, 6.440!) : Me.Label104.Size = New SizeF(3.500!, 0.089!) : Me.Label104.Text = "訪問看護基本療養費(Ⅲ)" : Me.Label104.Style = "font-size: 4pt"
        Me.txt基本療養費Ⅲ.Location = New PointF(0.000!, 6.529!) : Me.txt基本療養費Ⅲ.Size = New SizeF(3.500!, 0.198!) : Me.txt基本療養費Ⅲ.CanGrow = False : Me.txt基本療養費Ⅲ.ShrinkToFit = True : Me.txt基本療養費Ⅲ.Style = "font-size: 4pt"
        Me.Label105.Location = New PointF(0.000!, 6.747!) : Me.Label105.Size = New SizeF(3.500!, 0.089!) : Me.Label105.Text = "訪問看護管理療養費" : Me.Label105.Style = "font-size: 4pt"
        Me.txt管理療養費.Location = New PointF(0.000!, 6.836!) : Me.txt管理療養費.Size = New SizeF(3.500!, 1.087!) : Me.txt管理療養費.CanGrow = False : Me.txt管理療養費.ShrinkToFit = True : Me.txt管理療養費.Style = "font-size: 4pt"
        Me.Label106.Location = New PointF(3.600!, 3.200!) : Me.Label106.Size = New SizeF(3.500!, 0.089!) : Me.Label106.Text = "精神科訪問看護基本療養費(Ⅰ)及び(Ⅲ)" : Me.Label106.Style = "font-size: 4pt"
        Me.txt精神療養費Ⅰ及びⅢ.Location = New PointF(3.600!, 3.289!) : Me.txt精神療養費Ⅰ及びⅢ.Size = New SizeF(3.500!, 4.198!) : Me.txt精神療養費Ⅰ及びⅢ.CanGrow = False : Me.txt精神療養費Ⅰ及びⅢ.ShrinkToFit = True : Me.txt精神療養費Ⅰ及びⅢ.Style = "font-size: 4pt"
        Me.Label107.Location = New PointF(3.600!, 7.507!) : Me.Label107.Size = New SizeF(3.500!, 0.089!) : Me.Label107.Text = "精神科訪問看護基本療養費(Ⅳ)" : Me.Label107.Style = "font-size: 4pt"
        Me.txt精神療養費Ⅳ.Location = New PointF(3.600!, 7.596!) : Me.txt精神療養費Ⅳ.Size = New SizeF(3.500!, 0.198!) : Me.txt精神療養費Ⅳ.CanGrow = False : Me.txt精神療養費Ⅳ.ShrinkToFit = True : Me.txt精神療養費Ⅳ.Style = "font-size: 4pt"
        Me.Label108.Location = New PointF(0.000!, 7.942!) : Me.Label108.Size = New SizeF(2.900!, 0.089!) : Me.Label108.Text = "訪問看護情報提供療養費" : Me.Label108.Style = "font-size: 4pt"
        Me.txt情報提供療養費.Location = New PointF(0.000!, 8.031!) : Me.txt情報提供療養費.Size = New SizeF(2.900!, 0.111!) : Me.txt情報提供療養費.CanGrow = False : Me.txt情報提供療養費.ShrinkToFit = True : Me.txt情報提供療養費.Style = "font-size: 5pt"
        Me.Label109.Location = New PointF(2.960!, 7.942!) : Me.Label109.Size = New SizeF(2.900!, 0.089!) : Me.Label109.Text = "訪問看護ターミナルケア療養費" : Me.Label109.Style = "font-size: 4pt"
        Me.txtターミナルケア療養費.Location = New PointF(2.960!, 8.031!) : Me.txtターミナルケア療養費.Size = New SizeF(2.900!, 0.111!) : Me.txtターミナルケア療養費.CanGrow = False : Me.txtターミナルケア療養費.ShrinkToFit = True : Me.txtターミナルケア療養費.Style = "font-size: 5pt"
        Me.Label110.Location = New PointF(0.000!, 8.162!) : Me.Label110.Size = New SizeF(1.114!, 0.089!) : Me.Label110.Text = "情報提供先" : Me.Label110.Style = "font-size: 4pt"
        Me.circle情報提供_市区町村.Location = New PointF(0.000!, 8.263!) : Me.circle情報提供_市区町村.Size = New SizeF(0.080!, 0.080!) : Me.circle情報提供_市区町村.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle情報提供_市区町村.Visible = False : Me.circle情報提供_市区町村.Tag = 1
        Me.Label111.Location = New PointF(0.090!, 8.251!) : Me.Label111.Size = New SizeF(0.328!, 0.111!) : Me.Label111.Text = "市区町村"
        Me.circle情報提供_学校.Location = New PointF(0.418!, 8.263!) : Me.circle情報提供_学校.Size = New SizeF(0.080!, 0.080!) : Me.circle情報提供_学校.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle情報提供_学校.Visible = False : Me.circle情報提供_学校.Tag = 1
        Me.Label112.Location = New PointF(0.508!, 8.251!) : Me.Label112.Size = New SizeF(0.189!, 0.111!) : Me.Label112.Text = "学校"
        Me.circle情報提供_医療機関.Location = New PointF(0.697!, 8.263!) : Me.circle情報提供_医療機関.Size = New SizeF(0.080!, 0.080!) : Me.circle情報提供_医療機関.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle情報提供_医療機関.Visible = False : Me.circle情報提供_医療機関.Tag = 1
        Me.Label113.Location = New PointF(0.787!, 8.251!) : Me.Label113.Size = New SizeF(0.328!, 0.111!) : Me.Label113.Text = "医療機関"
        Me.Label114.Location = New PointF(1.174!, 8.162!) : Me.Label114.Size = New SizeF(1.600!, 0.089!) : Me.Label114.Text = "情報提供先の市区町村等の名称" : Me.Label114.Style = "font-size: 4pt"
        Me.txt情報提供先の市区町村等の名称.Location = New PointF(1.174!, 8.251!) : Me.txt情報提供先の市区町村等の名称.Size = New SizeF(1.600!, 0.111!)
        Me.Label116.Location = New PointF(2.834!, 8.162!) : Me.Label116.Size = New SizeF(1.600!, 0.089!) : Me.Label116.Text = "情報提供先の学校の名称" : Me.Label116.Style = "font-size: 4pt"
        Me.txt情報提供先の学校の名称.Location = New PointF(2.834!, 8.251!) : Me.txt情報提供先の学校の名称.Size = New SizeF(1.600!, 0.111!)
        Me.Label117.Location = New PointF(4.494!, 8.162!) : Me.Label117.Size = New SizeF(1.600!, 0.089!) : Me.Label117.Text = "情報提供先の医療機関等の名称" : Me.Label117.Style = "font-size: 4pt"
        Me.txt情報提供先の医療機関等の名称.Location = New PointF(4.494!, 8.251!) : Me.txt情報提供先の医療機関等の名称.Size = New SizeF(1.600!, 0.111!)
        Me.Label118.Location = New PointF(0.000!, 8.382!) : Me.Label118.Size = New SizeF(2.800!, 0.089!) : Me.Label118.Text = "訪問日" : Me.Label118.Style = "font-size: 4pt"
        Me.SubReport1.Location = New PointF(0.000!, 8.471!) : Me.SubReport1.Size = New SizeF(2.800!, 0.950!)
        Me.Label119.Location = New PointF(2.860!, 8.382!) : Me.Label119.Size = New SizeF(2.400!, 0.089!) : Me.Label119.Text = "特記事項" : Me.Label119.Style = "font-size: 4pt"
        Me.txt特記事項.Location = New PointF(2.860!, 8.471!) : Me.txt特記事項.Size = New SizeF(2.400!, 1.556!) : Me.txt特記事項.CanGrow = False
        Me.Label120.Location = New PointF(5.320!, 8.382!) : Me.Label120.Size = New SizeF(0.800!, 0.089!) : Me.Label120.Text = "請求 保険" : Me.Label120.Style = "font-size: 4pt"
        Me.txt合計_請求_保険.Location = New PointF(5.320!, 8.471!) : Me.txt合計_請求_保険.Size = New SizeF(0.800!, 0.111!)
        Me.Label121.Location = New PointF(6.180!, 8.382!) : Me.Label121.Size = New SizeF(0.800!, 0.089!) : Me.Label121.Text = "負担金額 保険" : Me.Label121.Style = "font-size: 4pt"
        Me.txt負担金額_保険.Location = New PointF(6.180!, 8.471!) : Me.txt負担金額_保険.Size = New SizeF(0.800!, 0.222!)
        Me.Label20.Location = New PointF(5.320!, 8.713!) : Me.Label20.Size = New SizeF(0.800!, 0.089!) : Me.Label20.Text = "請求 公費①" : Me.Label20.Style = "font-size: 4pt"
        Me.txt合計_請求_公費1.Location = New PointF(5.320!, 8.802!) : Me.txt合計_請求_公費1.Size = New SizeF(0.800!, 0.111!)
        Me.Label21.Location = New PointF(6.180!, 8.713!) : Me.Label21.Size = New SizeF(0.800!, 0.089!) : Me.Label21.Text = "負担金額 公費①" : Me.Label21.Style = "font-size: 4pt"
        Me.txt負担金額_公費1.Location = New PointF(6.180!, 8.802!) : Me.txt負担金額_公費1.Size = New SizeF(0.800!, 0.111!)
        Me.Label22.Location = New PointF(5.320!, 8.933!) : Me.Label22.Size = New SizeF(0.800!, 0.089!) : Me.Label22.Text = "請求 公費②" : Me.Label22.Style = "font-size: 4pt"
        Me.txt合計_請求_公費2.Location = New PointF(5.320!, 9.022!) : Me.txt合計_請求_公費2.Size = New SizeF(0.800!, 0.111!)
        Me.Label115.Location = New PointF(6.180!, 8.933!) : Me.Label115.Size = New SizeF(0.800!, 0.089!) : Me.Label115.Text = "負担金額 公費②" : Me.Label115.Style = "font-size: 4pt"
        Me.txt負担金額_公費2.Location = New PointF(6.180!, 9.022!) : Me.txt負担金額_公費2.Size = New SizeF(0.800!, 0.111!)
        Me.Label1.Location = New PointF(5.320!, 9.153!) : Me.Label1.Size = New SizeF(0.789!, 0.089!) : Me.Label1.Text = "減額" : Me.Label1.Style = "font-size: 4pt"
        Me.circle負担金額_減額_単位_割.Location = New PointF(5.320!, 9.254!) : Me.circle負担金額_減額_単位_割.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_単位_割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_単位_割.Visible = False
        Me.Label2.Location = New PointF(5.410!, 9.242!) : Me.Label2.Size = New SizeF(0.119!, 0.111!) : Me.Label2.Text = "割"
        Me.circle負担金額_減額_単位_円.Location = New PointF(5.529!, 9.254!) : Me.circle負担金額_減額_単位_円.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_単位_円.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_単位_円.Visible = False
        Me.Label3.Location = New PointF(5.619!, 9.242!) : Me.Label3.Size = New SizeF(0.119!, 0.111!) : Me.Label3.Text = "円"
        Me.txt負担金額_減額_値.Location = New PointF(5.759!, 9.242!) : Me.txt負担金額_減額_値.Size = New SizeF(0.350!, 0.111!)
        Me.Label7.Location = New PointF(5.320!, 9.373!) : Me.Label7.Size = New SizeF(0.697!, 0.089!) : Me.Label7.Text = "減額の状態" : Me.Label7.Style = "font-size: 4pt"
        Me.circle負担金額_減額_状態_免除.Location = New PointF(5.320!, 9.474!) : Me.circle負担金額_減額_状態_免除.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_状態_免除.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_状態_免除.Visible = False
        Me.Label8.Location = New PointF(5.410!, 9.462!) : Me.Label8.Size = New SizeF(0.189!, 0.111!) : Me.Label8.Text = "免除"
        Me.circle負担金額_減額_状態_支払猶予.Location = New PointF(5.599!, 9.474!) : Me.circle負担金額_減額_状態_支払猶予.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_状態_支払猶予.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_状態_支払猶予.Visible = False
        Me.Label14.Location = New PointF(5.689!, 9.462!) : Me.Label14.Size = New SizeF(0.328!, 0.111!) : Me.Label14.Text = "支払猶予"
        Me.Label15.Location = New PointF(5.320!, 9.593!) : Me.Label15.Size = New SizeF(1.600!, 0.089!) : Me.Label15.Text = "備考" : Me.Label15.Style = "font-size: 4pt"
        Me.txt備考.Location = New PointF(5.320!, 9.682!) : Me.txt備考.Size = New SizeF(1.600!, 0.333!)
        Me.Line33.Visible = False : Me.Line34.Visible = False : Me.Line35.Visible = False : Me.Line36.Visible = False : Me.Line37.Visible = False : Me.Line38.Visible = False : Me.Line14.Visible = False : Me.Line16.Visible = False
        Me.Line39.Visible = False : Me.Line40.Visible = False : Me.Line41.Visible = False : Me.Line42.Visible = False : Me.Line43.Visible = False : Me.Line44.Visible = False : Me.Line45.Visible = False : Me.Line46.Visible = False
        Me.Line47.Visible = False : Me.Line48.Visible = False : Me.Line49.Visible = False : Me.Line50.Visible = False : Me.Line51.Visible = False : Me.Line53.Visible = False : Me.Line54.Visible = False : Me.Line55.Visible = False
        Me.Line56.Visible = False : Me.Line52.Visible = False : Me.Line57.Visible = False : Me.Line58.Visible = False : Me.Line59.Visible = False : Me.Line60.Visible = False : Me.Line61.Visible = False : Me.Line62.Visible = False
        Me.Line63.Visible = False : Me.Line64.Visible = False : Me.Line66.Visible = False : Me.Line68.Visible = False : Me.Line69.Visible = False : Me.Line70.Visible = False : Me.Line71.Visible = False : Me.Line72.Visible = False
        Me.Line73.Visible = False : Me.LineUnder.Visible = False : Me.Line74.Visible = False : Me.Line76.Visible = False : Me.Line77.Visible = False : Me.Line78.Visible = False : Me.Line79.Visible = False : Me.Line80.Visible = False
        Me.Line82.Visible = False : Me.Line83.Visible = False : Me.Line84.Visible = False : Me.Line85.Visible = False : Me.Line86.Visible = False : Me.Line87.Visible = False : Me.Line88.Visible = False : Me.Line89.Visible = False
        Me.Line90.Visible = False : Me.Line91.Visible = False : Me.Line92.Visible = False : Me.Line94.Visible = False : Me.Line95.Visible = False : Me.Line93.Visible = False : Me.Line96.Visible = False : Me.Line97.Visible = False
        Me.Line98.Visible = False : Me.Line99.Visible = False : Me.Line100.Visible = False : Me.Line101.Visible = False : Me.Line102.Visible = False : Me.Line103.Visible = False : Me.Line104.Visible = False : Me.Line81.Visible = False
        Me.Line67.Visible = False : Me.Line75.Visible = False : Me.Line105.Visible = False : Me.Line106.Visible = False : Me.Line3.Visible = False : Me.Line4.Visible = False : Me.Label23.Visible = False : Me.Label24.Visible = False
        Me.Label25.Visible = False : Me.Label6.Visible = False : Me.Label9.Visible = False : Me.Label10.Visible = False : Me.Label11.Visible = False : Me.Label13.Visible = False : Me.Label18.Visible = False : Me.Label19.Visible = False
        Me.Label26.Visible = False : Me.Label27.Visible = False : Me.Label28.Visible = False : Me.Label29.Visible = False : Me.Label30.Visible = False : Me.Label32.Visible = False : Me.Label33.Visible = False : Me.TextBox19.Visible = False
        Me.Label34.Visible = False : Me.Label35.Visible = False : Me.Label37.Visible = False : Me.Label38.Visible = False : Me.Label39.Visible = False : Me.Label40.Visible = False : Me.Shape31.Visible = False : Me.Label16.Visible = False
        Me.TextBox27.Visible = False : Me.Label41.Visible = False : Me.Line1.Visible = False : Me.Line2.Visible = False : Me.Line5.Visible = False : Me.Line6.Visible = False : Me.Line7.Visible = False : Me.Line8.Visible = False
        Me.Line9.Visible = False : Me.Line10.Visible = False : Me.Line11.Visible = False : Me.Line12.Visible = False : Me.Line13.Visible = False : Me.Line15.Visible = False : Me.Line17.Visible = False : Me.Line18.Visible = False
        Me.Line19.Visible = False : Me.Line20.Visible = False : Me.Line21.Visible = False : Me.Line22.Visible = False : Me.Line23.Visible = False : Me.Line24.Visible = False : Me.Line25.Visible = False : Me.Shape1.Visible = False
        Me.Line26.Visible = False : Me.Line28.Visible = False : Me.Line29.Visible = False : Me.Line27.Visible = False : Me.Line30.Visible = False : Me.Line31.Visible = False : Me.Line32.Visible = False : Me.Line107.Visible = False
        Me.Detail.Height = 10.05!
        Me.PrintWidth = 7.1!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4 : Me.PageSettings.PaperWidth = 8.267716! : Me.PageSettings.PaperHeight = 11.69291!
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: ＭＳ ゴシック; font-size: 5pt", "Normal"))
        Me.Sections.Add(Me.Detail)
    End Sub

    ' The psychiatric home-nursing fee rows of rpt訪問看護療養費明細書H30 (精神科訪問看護基本療養費 Ⅰ and Ⅲ with their additions, and Ⅳ), written from create基本療養費 beside it and the 精神基本療養費 fields of cデータ_医療_保険請求.
    Private Sub create精神基本療養費(ByVal arg請求データ As cデータ_医療_保険請求)
        ' Every psychiatric Ⅰ and Ⅲ row and the psychiatric addition rows go into one builder,
        ' each row made by create療養費_行 from label, unit price, day count, total and the two
        ' public-expense amounts, with "日" as the unit.
        Dim sb As New System.Text.StringBuilder
        With arg請求データ
            sb.Append(create療養費_行("(31)看護師等(週3日目まで)30分以上", .精神基本療養費Ⅰ_看護師等３日まで_30分以上_単価, .精神基本療養費Ⅰ_看護師等３日まで_30分以上_日数, .精神基本療養費Ⅰ_看護師等３日まで_30分以上_合計, .精神基本療養費Ⅰ_看護師等３日まで_30分以上_公費金額１, .精神基本療養費Ⅰ_看護師等３日まで_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅰ_看護師等３日まで_30分未満_単価, .精神基本療養費Ⅰ_看護師等３日まで_30分未満_日数, .精神基本療養費Ⅰ_看護師等３日まで_30分未満_合計, .精神基本療養費Ⅰ_看護師等３日まで_30分未満_公費金額１, .精神基本療養費Ⅰ_看護師等３日まで_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅰ_看護師等４日以降_30分以上_単価, .精神基本療養費Ⅰ_看護師等４日以降_30分以上_日数, .精神基本療養費Ⅰ_看護師等４日以降_30分以上_合計, .精神基本療養費Ⅰ_看護師等４日以降_30分以上_公費金額１, .精神基本療養費Ⅰ_看護師等４日以降_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅰ_看護師等４日以降_30分未満_単価, .精神基本療養費Ⅰ_看護師等４日以降_30分未満_日数, .精神基本療養費Ⅰ_看護師等４日以降_30分未満_合計, .精神基本療養費Ⅰ_看護師等４日以降_30分未満_公費金額１, .精神基本療養費Ⅰ_看護師等４日以降_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(32)作業療法士(週3日目迄)30分以上", .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_単価, .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_日数, .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_合計, .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_公費金額１, .精神基本療養費Ⅰ_作業療法士３日まで_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅰ_作業療法士３日まで_30分未満_単価, .精神基本療養費Ⅰ_作業療法士３日まで_30分未満_日数, .精神基本療養費Ⅰ_作業療法士３日まで_30分未満_合計, .精神基本療養費Ⅰ_作業療法士３日まで_30分未満_公費金額１, .精神基本療養費Ⅰ_作業療法士３日まで_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅰ_作業療法士４日以降_30分以上_単価, .精神基本療養費Ⅰ_作業療法士４日以降_30分以上_日数, .精神基本療養費Ⅰ_作業療法士４日以降_30分以上_合計, .精神基本療養費Ⅰ_作業療法士４日以降_30分以上_公費金額１, .精神基本療養費Ⅰ_作業療法士４日以降_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅰ_作業療法士４日以降_30分未満_単価, .精神基本療養費Ⅰ_作業療法士４日以降_30分未満_日数, .精神基本療養費Ⅰ_作業療法士４日以降_30分未満_合計, .精神基本療養費Ⅰ_作業療法士４日以降_30分未満_公費金額１, .精神基本療養費Ⅰ_作業療法士４日以降_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(33)准看護師(週3日目まで)30分以上", .精神基本療養費Ⅰ_准看護師３日まで_30分以上_単価, .精神基本療養費Ⅰ_准看護師３日まで_30分以上_日数, .精神基本療養費Ⅰ_准看護師３日まで_30分以上_合計, .精神基本療養費Ⅰ_准看護師３日まで_30分以上_公費金額１, .精神基本療養費Ⅰ_准看護師３日まで_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅰ_准看護師３日まで_30分未満_単価, .精神基本療養費Ⅰ_准看護師３日まで_30分未満_日数, .精神基本療養費Ⅰ_准看護師３日まで_30分未満_合計, .精神基本療養費Ⅰ_准看護師３日まで_30分未満_公費金額１, .精神基本療養費Ⅰ_准看護師３日まで_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅰ_准看護師４日以降_30分以上_単価, .精神基本療養費Ⅰ_准看護師４日以降_30分以上_日数, .精神基本療養費Ⅰ_准看護師４日以降_30分以上_合計, .精神基本療養費Ⅰ_准看護師４日以降_30分以上_公費金額１, .精神基本療養費Ⅰ_准看護師４日以降_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅰ_准看護師４日以降_30分未満_単価, .精神基本療養費Ⅰ_准看護師４日以降_30分未満_日数, .精神基本療養費Ⅰ_准看護師４日以降_30分未満_合計, .精神基本療養費Ⅰ_准看護師４日以降_30分未満_公費金額１, .精神基本療養費Ⅰ_准看護師４日以降_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(34)看護師等(週3日目まで)30分以上", .精神基本療養費Ⅲ_看護師等３日まで_30分以上_単価, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_日数, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_合計, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_公費金額１, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅲ_看護師等３日まで_30分未満_単価, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_日数, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_合計, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_公費金額１, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅲ_看護師等４日以降_30分以上_単価, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_日数, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_合計, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_公費金額１, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅲ_看護師等４日以降_30分未満_単価, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_日数, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_合計, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_公費金額１, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_公費金額２, 33, "日"))
            ' The Ⅲ rows have a separate "３人以上" variant for each staff type, read from their own
            ' _３人以上 fields.
            sb.Append(create療養費_行("(34)３人以上(週3日目まで)30分以上", .精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_単価, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_日数, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_合計, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_公費金額１, .精神基本療養費Ⅲ_看護師等３日まで_30分以上_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_単価, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_日数, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_合計, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_公費金額１, .精神基本療養費Ⅲ_看護師等３日まで_30分未満_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_単価, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_日数, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_合計, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_公費金額１, .精神基本療養費Ⅲ_看護師等４日以降_30分以上_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_単価, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_日数, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_合計, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_公費金額１, .精神基本療養費Ⅲ_看護師等４日以降_30分未満_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(35)作業療法士(週3日目迄)30分以上", .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_単価, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_日数, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_合計, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_公費金額１, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_単価, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_日数, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_合計, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_公費金額１, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_単価, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_日数, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_合計, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_公費金額１, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_単価, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_日数, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_合計, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_公費金額１, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(35)３人以上(週3日目まで)30分以上", .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_単価, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_日数, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_合計, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_公費金額１, .精神基本療養費Ⅲ_作業療法士３日まで_30分以上_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_単価, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_日数, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_合計, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_公費金額１, .精神基本療養費Ⅲ_作業療法士３日まで_30分未満_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_単価, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_日数, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_合計, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_公費金額１, .精神基本療養費Ⅲ_作業療法士４日以降_30分以上_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_単価, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_日数, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_合計, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_公費金額１, .精神基本療養費Ⅲ_作業療法士４日以降_30分未満_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(36)准看護師(週3日目まで)30分以上", .精神基本療養費Ⅲ_准看護師３日まで_30分以上_単価, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_日数, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_合計, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_公費金額１, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅲ_准看護師３日まで_30分未満_単価, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_日数, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_合計, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_公費金額１, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅲ_准看護師４日以降_30分以上_単価, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_日数, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_合計, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_公費金額１, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅲ_准看護師４日以降_30分未満_単価, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_日数, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_合計, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_公費金額１, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(36)３人以上(週3日目まで)30分以上", .精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_単価, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_日数, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_合計, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_公費金額１, .精神基本療養費Ⅲ_准看護師３日まで_30分以上_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週3日目まで)30分未満", .精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_単価, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_日数, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_合計, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_公費金額１, .精神基本療養費Ⅲ_准看護師３日まで_30分未満_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分以上", .精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_単価, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_日数, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_合計, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_公費金額１, .精神基本療養費Ⅲ_准看護師４日以降_30分以上_３人以上_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    (週4日目以降)30分未満", .精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_単価, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_日数, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_合計, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_公費金額１, .精神基本療養費Ⅲ_准看護師４日以降_30分未満_３人以上_公費金額２, 33, "日"))
            ' The rows from (37) onward are additions. They use the same row format and feed the
            ' same builder as the base fees.
            sb.Append(create療養費_行("(37)精神科緊急訪問看護加算", .緊急訪問看護加算_精神_単価, .緊急訪問看護加算_精神_日数, .緊急訪問看護加算_精神_合計, .緊急訪問看護加算_精神_公費金額１, .緊急訪問看護加算_精神_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(38)長時間精神科訪問看護加算", .長時間訪問看護加算_精神_単価, .長時間訪問看護加算_精神_日数, .長時間訪問看護加算_精神_合計, .長時間訪問看護加算_精神_公費金額１, .長時間訪問看護加算_精神_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(39)複数名訪問 看護師等", .複数名訪問看護加算_精神_看護師等_単価, .複数名訪問看護加算_精神_看護師等_日数, .複数名訪問看護加算_精神_看護師等_合計, .複数名訪問看護加算_精神_看護師等_公費金額１, .複数名訪問看護加算_精神_看護師等_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    作業療法士", .複数名訪問看護加算_精神_作業療法士_単価, .複数名訪問看護加算_精神_作業療法士_日数, .複数名訪問看護加算_精神_作業療法士_合計, .複数名訪問看護加算_精神_作業療法士_公費金額１, .複数名訪問看護加算_精神_作業療法士_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    准看護師", .複数名訪問看護加算_精神_准看護師_単価, .複数名訪問看護加算_精神_准看護師_日数, .複数名訪問看護加算_精神_准看護師_合計, .複数名訪問看護加算_精神_准看護師_公費金額１, .複数名訪問看護加算_精神_准看護師_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    看護補助者", .複数名訪問看護加算_精神_看護補助者_単価, .複数名訪問看護加算_精神_看護補助者_日数, .複数名訪問看護加算_精神_看護補助者_合計, .複数名訪問看護加算_精神_看護補助者_公費金額１, .複数名訪問看護加算_精神_看護補助者_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    精神保健福祉士", .複数名訪問看護加算_精神_精神保健福祉士_単価, .複数名訪問看護加算_精神_精神保健福祉士_日数, .複数名訪問看護加算_精神_精神保健福祉士_合計, .複数名訪問看護加算_精神_精神保健福祉士_公費金額１, .複数名訪問看護加算_精神_精神保健福祉士_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(40)夜間・早朝訪問看護加算", .夜間早朝加算_精神_単価, .夜間早朝加算_精神_日数, .夜間早朝加算_精神_合計, .夜間早朝加算_精神_公費金額１, .夜間早朝加算_精神_公費金額２, 33, "日"))
            sb.Append(create療養費_行("(41)深夜訪問看護加算", .深夜加算_精神_単価, .深夜加算_精神_日数, .深夜加算_精神_合計, .深夜加算_精神_公費金額１, .深夜加算_精神_公費金額２, 33, "日"))
            ' The multiple-visit addition is split into a two-visit row and a three-or-more row.
            ' The second row's label is indented with full-width spaces.
            sb.Append(create療養費_行("(42)精神科複数回訪問加算 ２回", .精神科複数回訪問加算２回_単価, .精神科複数回訪問加算２回_日数, .精神科複数回訪問加算２回_合計, .精神科複数回訪問加算２回_公費金額１, .精神科複数回訪問加算２回_公費金額２, 33, "日"))
            sb.Append(create療養費_行("    　　　　　　　　３回以上", .精神科複数回訪問加算３回以上_単価, .精神科複数回訪問加算３回以上_日数, .精神科複数回訪問加算３回以上_合計, .精神科複数回訪問加算３回以上_公費金額１, .精神科複数回訪問加算３回以上_公費金額２, 33, "日"))
        End With

        ' The Ⅳ rows are kept in a separate builder because they print in their own text box, and
        ' they use the 回 unit returned by 回数表記_基本Ⅲと精神Ⅳ.
        Dim sbⅣ As New System.Text.StringBuilder
        With arg請求データ
            sbⅣ.Append(create療養費_行("(43)看護師等", .精神基本療養費Ⅳ_看護師等_単価, .精神基本療養費Ⅳ_看護師等_日数, .精神基本療養費Ⅳ_看護師等_合計, .精神基本療養費Ⅳ_看護師等_公費金額１, .精神基本療養費Ⅳ_看護師等_公費金額２, 33, 回数表記_基本Ⅲと精神Ⅳ()))
            sbⅣ.Append(create療養費_行("    作業療法士", .精神基本療養費Ⅳ_作業療法士_単価, .精神基本療養費Ⅳ_作業療法士_日数, .精神基本療養費Ⅳ_作業療法士_合計, .精神基本療養費Ⅳ_作業療法士_公費金額１, .精神基本療養費Ⅳ_作業療法士_公費金額２, 33, 回数表記_基本Ⅲと精神Ⅳ()))
        End With

        ' Word wrap is set before the text is assigned. Line breaks are inserted by InsertCrLf
        ' with the argument 81, and ShrinkToFit (set in InitializeComponent) keeps the rows inside
        ' the fixed-height box.
        Me.txt精神療養費Ⅰ及びⅢ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.WordWrap
        Me.txt精神療養費Ⅰ及びⅢ.Text = BelriTix.c印刷関連.InsertCrLf(sb.ToString, 81)

        ' Same wrapping and line-break treatment as the Ⅰ and Ⅲ box, applied to the Ⅳ rows.
        Me.txt精神療養費Ⅳ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.WordWrap
        Me.txt精神療養費Ⅳ.Text = BelriTix.c印刷関連.InsertCrLf(sbⅣ.ToString, 81)
    End Sub
End Class
