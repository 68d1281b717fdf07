' Fills an ActiveReports section report with one medical visiting-nursing claim, copying fields
' from the claim object into labels, text boxes and circle shapes. The constructor first stores
' the claim and initial-settings objects, then chooses the H26 or H28 layout by comparing the
' claim's output year-month with 201604. It then runs through the form from top to bottom: header
' and insurer data, patient data, instruction periods, visit data, amounts and notes. create訪問日
' merges each day's visit marks into an ordered list, and that list goes to the visit-day
' subreport. The properties read target請求データ, so they only work after the constructor has assigned
' it.
Imports FCLib
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls

Partial Public Class rpt訪問看護療養費明細書H26
    Inherits SectionReport

    ''' <summary>
    ''' The two labels are hidden in the constructor when the H26 form is used; the two circles
    ''' follow the claim's 超重症児 and 準超重症児 flags.
    ''' </summary>
    Private WithEvents lbl超重症児 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl準超重症児 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents circle超重症児 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents circle準超重症児 As GrapeCity.ActiveReports.SectionReportModel.Shape

    ''' <summary>
    ''' Reads target請求データ directly, so this property raises an error if it is read before the public
    ''' constructor has assigned the claim.
    ''' </summary>
    Private ReadOnly Property canPrint公費1 As Boolean
        Get
            Return target請求データ.CanPrint様式四_公費1金額
        End Get
    End Property

    Private ReadOnly Property canPrint公費2 As Boolean
        Get
            Return target請求データ.CanPrint様式四_公費2金額
        End Get
    End Property


    ''' <summary>
    ''' H26年度様式を使うかどうか
    ''' </summary>
    Public ReadOnly Property isH26年度様式() As Boolean
        Get
            ' 出力対象年月 is compared as an integer year-month: 201603 gives True and 201604 gives
            ' False; isH28年度様式 is always its exact complement.
            Return target請求データ.出力対象年月 < 201604
        End Get
    End Property

    Public ReadOnly Property isH28年度様式() As Boolean
        Get
            Return 201604 <= target請求データ.出力対象年月
        End Get
    End Property

    ''' <summary>
    ''' Gives the count unit for the 基本Ⅲ and 精神Ⅳ rows: "回" on the H28 form, "日" on the H26 form.
    ''' </summary>
    Public Function 回数表記_基本Ⅲと精神Ⅳ() As String
        If isH28年度様式 Then
            Return "回"
        End If
        Return "日"
    End Function

    ''' <summary>
    ''' Calls only InitializeComponent and leaves the claim and settings unset, so the format
    ''' properties cannot be used on an instance built this way.
    ''' </summary>
    Private Sub New()
        ' この呼び出しは、Active Report デザイナーで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Order matters: InitializeComponent creates the controls, and the two fields must be assigned
    ''' before isH26年度様式 is read.
    ''' </summary>
    Public Sub New(ByVal arg請求データ As cデータ_医療_保険請求,
                   ByVal arg初期値情報 As cデータ_登録_初期値情報,
                   ByVal arg印刷オプション_負担金額_公費 As Boolean,
                   ByVal arg印刷オプション_負担金額_公費_0円でも記載 As Boolean,
                   ByVal arg印刷オプション_実日数 As Boolean,
                   ByVal arg印刷オプション_訪問日 As Boolean,
                   ByVal arg印刷オプション_給付率 As Boolean)

        ' この呼び出しは、Active Report デザイナーで必要です。
        InitializeComponent()

        Me.target請求データ = arg請求データ
        Me.初期値情報 = arg初期値情報

        ' On the H26 layout the 人工呼吸器 label moves down 0.1 cm (converted to inches), and the other
        ' labels and circles then copy its new Y; the lines below read that Y after the shift, so
        ' the shift must stay first.
        If isH26年度様式 = True Then
            lbl超重症児.Visible = False
            lbl準超重症児.Visible = False
            lbl人工呼吸器.Location = New PointF(lbl人工呼吸器.Location.X, lbl人工呼吸器.Location.Y + CmToInch(0.1))
            lbl気管カニューレ使用.Location = New PointF(lbl気管カニューレ使用.Location.X, lbl人工呼吸器.Location.Y)
            lbl真皮を超える褥瘡.Location = New PointF(lbl真皮を超える褥瘡.Location.X, lbl人工呼吸器.Location.Y)

            circle人工呼吸器.Location = New PointF(circle人工呼吸器.Location.X, lbl人工呼吸器.Location.Y)
            circle気管カニューレ.Location = New PointF(circle気管カニューレ.Location.X, lbl人工呼吸器.Location.Y)
            circle褥瘡.Location = New PointF(circle褥瘡.Location.X, lbl人工呼吸器.Location.Y)
        End If

        With arg請求データ

            ' The integer year-month becomes the first day of that month and is then printed as a
            ' Japanese-era year and month, followed by "分".
            lbl請求対象年月.Text = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(.出力対象年月), False) & "分"


            txt都道府県番号.Text = .都道府県番号
            txtステーションコード.Text = .訪問看護ステーションコード
            txt保険_種類.Text = .印刷_保険_種類
            txt保険_単独併用.Text = .単独併用
            txt保険_本人家族.Text = .印刷_本人_家族
            txt公費負担者番号_1.Text = .公費負担者番号(0)
            txt公費負担者番号_2.Text = .公費負担者番号(1)

            txt公費負担医療受給者番号_1.Text = .公費負担医療の受給者番号(0)
            txt公費負担医療受給者番号_2.Text = .公費負担医療の受給者番号(1)


            ' The insurer number is fixed at 8 half-width characters; the ini flag passed as the
            ' third argument controls its alignment.
            txt保険者番号.Text = fc.s文字関係.To文字列_半角文字数桁固定(.保険者番号, 8, PropIni_.医療_様式四_保険者番号左詰め)
            txt被保険者証_記号番号.Text = .記号_番号


            ' This writes into the claim object itself, so from here on a single-use public claim
            ' reads 給付割合 = 10 everywhere.
            If arg印刷オプション_給付率 Then
                If .保険種類 = "公費" AndAlso .単独併用 = "1 単独" Then
                    .給付割合 = 10
                End If
            End If

            ' Shakai-hoken claims, and kokuho claims for 高齢 or 高齢７, skip draw給付割合 and also the その他
            ' circle below.
            Dim is保険の印刷 As Boolean = 0 < InStr(.保険種類, "社保")
            Dim is国保の印刷 As Boolean = 0 < InStr(.保険種類, "国保") AndAlso (.本人_家族 = "高齢" OrElse .本人_家族 = "高齢７")
            Dim has社保保険者給付率の印刷 As Boolean = is保険の印刷 OrElse is国保の印刷
            If has社保保険者給付率の印刷 = False Then
                draw給付割合(.給付割合)
            End If
            ' When none of the four standard rate circles is visible and the rate is positive, the
            ' rate goes in the その他 box; a rate of 6 prints "(6)", and any other case prints the
            ' blank "(   )".
            If circle給付_10割.Visible = False And circle給付_9割.Visible = False And circle給付_8割.Visible = False And circle給付_7割.Visible = False And .給付割合 > 0 And has社保保険者給付率の印刷 = False Then
                '給付率その他として、印刷するか
                Me.circle給付割合_その他.Visible = True
                Me.txt給付割合_その他.Text = String.Format("({0})", .給付割合)
            Else
                Me.txt給付割合_その他.Text = "(   )"
            End If

            ' The name comes from the cached user record keyed by FK_利用者, not from the claim.
            txt氏名.Text = mCashManager.Get利用者情報(.FK_利用者).simei
            draw性別(.性別)

            ' The era circle is chosen from the first two characters of the era-formatted birth
            ' date.
            draw生年月日_年号(Mid(fc.d日付関係.和暦YMD(.生年月日, False), 1, 2))

            ' Characters 2–3 of the abbreviated era string are parsed with CInt, which drops a
            ' leading zero: "05" with March 7 prints "5 . 3 . 7".
            txt生年月日.Text = String.Format("{0} . {1} . {2}", CInt(Mid(fc.d日付関係.和暦年号のみ簡略YM(.生年月日), 2, 2)), .生年月日.Month, .生年月日.Day)

            ' Free text goes through MakeSentence with a per-field width and then
            ' ConvertSentenceeStringBuilder with a per-field count; 心身の状態, 提供した情報の概要 and 備考 follow
            ' the same pattern with DecodeChar applied first.
            txt訪問した住所.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(.印刷_訪問した住所, 28, vbNewLine, False), 2)


            drawCircleByIntValue(fc.ToInt(.職務上の理由, False), circle職務上の理由_1, circle職務上の理由_2, circle職務上の理由_3)

            txt特記.Text = .印刷_特記()

            txt訪問看護ステーションの住所及び名称.Text = .印刷_訪問看護ステーションの住所地及び名称(32, False).ToString
            txt心身の状態.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(.心身の状態, True), 38, vbNewLine, False), 5)
            txt主たる傷病名.Text = .印刷_主たる傷病名(33)
            ' All three circles are cleared first. "4.別表7と8" marks both 1 and 2, and any value not
            ' listed, including an empty one, marks 3.
            circle疾病の有無_1.Visible = False
            circle疾病の有無_2.Visible = False
            circle疾病の有無_3.Visible = False
            Select Case .基準告示第２の１に規定する疾病等の有無
                Case "1.別表7"
                    circle疾病の有無_1.Visible = True
                Case "2.別表8"
                    circle疾病の有無_2.Visible = True
                Case "4.別表7と8"
                    circle疾病の有無_1.Visible = True
                    circle疾病の有無_2.Visible = True
                Case Else
                    circle疾病の有無_3.Visible = True
            End Select

            circle人工呼吸器.Visible = .人工呼吸器使用の状態
            circle気管カニューレ.Visible = .気管カニューレ使用の状態
            circle褥瘡.Visible = .真皮を超える褥瘡の状態
            circle超重症児.Visible = .超重症児
            circle準超重症児.Visible = .準超重症児

            ' Each period line holds two ranges in the form "start～end／start～end", with every date
            ' formatted by create指示期間.
            txt指示期間.Text = String.Format("{0}～{1}／{2}～{3}", _
                                             create指示期間(.指示期間_開始), _
                                             create指示期間(.指示期間_終了), _
                                             create指示期間(.指示期間２_開始), _
                                             create指示期間(.指示期間２_終了))

            txt特別指示期間.Text = String.Format("{0}～{1}／{2}～{3}", _
                                                 create指示期間(.特別指示１_開始), _
                                                 create指示期間(.特別指示１_終了), _
                                                 create指示期間(.特別指示２_開始), _
                                                 create指示期間(.特別指示２_終了))

            txt精神指示期間.Text = String.Format("{0}～{1}／{2}～{3}", _
                                             create指示期間(.精神指示期間_開始), _
                                             create指示期間(.精神指示期間_終了), _
                                             create指示期間(.精神指示期間２_開始), _
                                             create指示期間(.精神指示期間２_終了))

            txt精神特別指示期間.Text = String.Format("{0}～{1}／{2}～{3}", _
                                                 create指示期間(.精神特別指示１_開始), _
                                                 create指示期間(.精神特別指示１_終了), _
                                                 create指示期間(.精神特別指示２_開始), _
                                                 create指示期間(.精神特別指示２_終了))


            txt訪問開始年月日.Text = fc.d日付関係.和暦YMD(.訪問開始年月日, True)
            txt訪問終了年月日時刻.Text = fc.d日付関係.和暦YMD(.訪問終了年月日, True) & " " & fc.d日付関係.convertDateToString午前午後12時間表記(.訪問終了時刻)
            drawCircleByIntValue(fc.ToInt(.訪問終了の状況, False), circle訪問終了の状況_1, circle訪問終了の状況_2, circle訪問終了の状況_3, circle訪問終了の状況_4, circle訪問終了の状況_5)
            ' Mid cuts these strings to their box widths (13 or 29 characters) and returns shorter
            ' strings whole.
            txt訪問終了の状況_その他.Text = Mid(.訪問終了の状況_その他, 1, 13)
            txt主治医の属する医療機関の名称.Text = Mid(.主治医の属する医療機関の名称, 1, 29)
            txt主治医の氏名.Text = Mid(.主治医の氏名, 1, 29)

            ' The "##" format prints zero as blank. A public day count equal to the insurance
            ' count is shown only when the 実日数 option is set; a different count is always shown.
            txt実日数_保険.Text = Format(.実日数_保険, "##")
            txt実日数_公費1.Text = ""
            If .実日数_保険 = .実日数_公費１ Then
                If arg印刷オプション_実日数 Then
                    txt実日数_公費1.Text = Format(.実日数_公費１, "##")
                End If
            Else
                txt実日数_公費1.Text = Format(.実日数_公費１, "##")
            End If
            txt実日数_公費2.Text = ""
            If .実日数_保険 = .実日数_公費２ Then
                If arg印刷オプション_実日数 Then
                    txt実日数_公費2.Text = Format(.実日数_公費２, "##")
                End If
            Else
                txt実日数_公費2.Text = Format(.実日数_公費２, "##")
            End If


            create基本療養費(arg請求データ)

            create精神基本療養費(arg請求データ)

            ' A 体制加算 code of 2 circles 対応 and 3 circles 連絡; any other code circles neither.
            circle24時間_対応.Visible = fc.ToInt(.体制加算_２４時間, False) = 2
            circle24時間_連絡.Visible = fc.ToInt(.体制加算_２４時間, False) = 3


            txt主治医への直近報告年月日.Text = fc.d日付関係.和暦YMD(.主治医への直近報告年月日, True)

            ' When terminal-care cost is zero, the death text is blank and drawCircleByIntValue is
            ' skipped, so the place circles keep their designer state.
            If .hasターミナルケア療養費_金額ゼロ Then
                ' 2015-08-27 印刷しない
                txt死亡の状況_年月日時刻.Text = ""
                txt死亡の状況_場所_その他.Text = ""
            Else
                txt死亡の状況_年月日時刻.Text = fc.d日付関係.和暦YMD(.死亡の状況_年月日, True) & " " & fc.d日付関係.convertDateToString午前午後12時間表記(.死亡の状況_時刻)
                drawCircleByIntValue(fc.ToInt(.死亡の状況_場所, False), circle死亡の状況_1, circle死亡の状況_2, circle死亡の状況_3, circle死亡の状況_4, circle死亡の状況_5)
                txt死亡の状況_場所_その他.Text = .死亡の状況_場所_その他
            End If

            ' The same rule applies to the information-provision section: a zero provision cost
            ' leaves both text fields empty.
            If .has情報提供療養費_金額ゼロ Then
                ' 2015-08-27 印刷しない
                txt提供した情報の概要.Text = ""
                txt情報提供先の市区町村等の名称.Text = ""
            Else
                txt提供した情報の概要.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(.提供した情報の概要, True), 34, vbNewLine, False), 3)
                txt情報提供先の市区町村等の名称.Text = Mid(.情報提供先の市区町村の名称, 1, 29)
            End If


            ' The subreport receives the weekday index of the month's first day, the last day
            ' number (30 for a 30-day month), the symbol rule, the per-day mark lists and the
            ' fixed-start flag.
            Dim 日毎の訪問日リスト As List(Of String)() = create訪問日(arg請求データ, arg印刷オプション_訪問日)
            Me.SubReport1.Report = New rpt訪問看護療養費明細書_訪問日(fc.d日付関係.曜日_Index(fc.d日付関係.月初(.出力対象年月), True), _
                                                                       fc.d日付関係.日付D_Int(fc.d日付関係.月末(.出力対象年月)), _
                                                                       Me.初期値情報.医療看護_訪問日記号_ルール, _
                                                                       日毎の訪問日リスト, _
                                                                       Me.初期値情報.医療看護_様式四_訪問日_表示開始位置固定)

            txt特記事項.Text = create特記事項(arg請求データ)


            ' "#,###,###" prints 12345 as "12,345" and zero as blank. A public total is printed
            ' only when it differs from the insurance total.
            txt合計_請求_保険.Text = Format(.請求金額_保険, "#,###,###")
            If .請求金額_保険 <> .請求金額_公費１ Then
                txt合計_請求_公費1.Text = Format(.請求金額_公費１, "#,###,###")
            Else
                txt合計_請求_公費1.Text = ""
            End If
            If .請求金額_保険 <> .請求金額_公費２ Then
                txt合計_請求_公費2.Text = Format(.請求金額_公費２, "#,###,###")
            Else
                txt合計_請求_公費2.Text = ""
            End If


            ' With 一部負担金 3000 and 公費分 1000, the box holds " (1,000)" on one line and "  3,000" on
            ' the next; a non-positive 一部負担金 leaves it empty.
            txt負担金額_保険.Text = ""
            If .一部負担金 > 0 Then
                If .一部負担金_公費分 > 0 Then
                    txt負担金額_保険.Text = " (" & Format(.一部負担金_公費分, "#,###,###") & ")"
                    txt負担金額_保険.Text += vbNewLine
                    txt負担金額_保険.Text += "  " & Format(.一部負担金, "#,###,###")
                Else
                    txt負担金額_保険.Text = "  " & Format(.一部負担金, "#,###,###")
                End If
            End If


            txt負担金額_公費1.Text = ""
            txt負担金額_公費2.Text = ""
            ' A public burden is printed only when the option is on and that slot's 負担者番号 is
            ' non-empty. A zero amount shows "0" only when the 0円 option is also set, and is blank
            ' otherwise.
            If arg印刷オプション_負担金額_公費 Then
                If "" <> .公費負担者番号(0) Then
                    If 0 = .負担金額_公費１ AndAlso arg印刷オプション_負担金額_公費_0円でも記載 Then
                        txt負担金額_公費1.Text = Format(.負担金額_公費１, "#,###,##0")
                    Else
                        txt負担金額_公費1.Text = Format(.負担金額_公費１, "#,###,###")
                    End If
                End If
                If "" <> .公費負担者番号(1) Then
                    If 0 = .負担金額_公費２ AndAlso arg印刷オプション_負担金額_公費_0円でも記載 Then
                        txt負担金額_公費2.Text = Format(.負担金額_公費２, "#,###,##0")
                    Else
                        txt負担金額_公費2.Text = Format(.負担金額_公費２, "#,###,###")
                    End If
                End If
            End If


            ' The reduction value appears only for "減額", while the unit and status circles follow
            ' their own text fields independently of it.
            If .負担金額_減額_有無 = "減額" Then
                txt負担金額_減額_値.Text = Format(.負担金額_減額_値, "###")
            Else
                txt負担金額_減額_値.Text = ""
            End If
            circle負担金額_減額_単位_割.Visible = .負担金額_減額_単位 = "割"
            circle負担金額_減額_単位_円.Visible = .負担金額_減額_単位 = "円"

            circle負担金額_減額_状態_免除.Visible = .負担金額_減額_状態 = "免除"
            circle負担金額_減額_状態_支払猶予.Visible = .負担金額_減額_状態 = "支払猶予"

            txt備考.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(fc.s文字関係.DecodeChar(.備考, True), 12, vbNewLine, False), 3)

        End With

    End Sub


    ''' <summary>
    ''' Builds a sample claim with "○" on day 1 and six symbol rules, which replace Me.初期値情報, then
    ''' runs create訪問日; day 1 should yield ["○"] because only "01.○" contains "○".
    ''' </summary>
    Private Sub testCreate訪問日()
        Dim arg請求データ As New cデータ_医療_保険請求

        arg請求データ.訪問日_実施日(1) = "○"
        初期値情報 = New cデータ_登録_初期値情報
        With 初期値情報
            .医療看護_訪問日記号_ルール = "右"
            .医療看護_訪問日記号_一 = "01.○"
            .医療看護_訪問日記号_二 = "02.△"
            .医療看護_訪問日記号_三 = "03.◎"
            .医療看護_訪問日記号_四 = "04.◇"
            .医療看護_訪問日記号_五 = "05.□"
            .医療看護_訪問日記号_六 = "06.▽"
        End With

        Dim 日毎の訪問日リスト As List(Of String)() = create訪問日(arg請求データ, True)


    End Sub


    ''' <summary>
    ''' Returns 32 slots, with index 0 unused and days 1–31 filled for every month; days past month
    ''' end are still built. 特別複数回 (with the option) replaces the 2回, 3回 and 特別 marks, and 緊急訪問 is
    ''' taken only with the option.
    ''' </summary>
    Private Function create訪問日(ByVal arg請求データ As cデータ_医療_保険請求, ByVal argChk訪問日 As Boolean) As List(Of String)()
        Dim ret(31) As List(Of String)

        Dim 訪問日記号 As String() = New String() {Me.初期値情報.医療看護_訪問日記号_一, _
                                            Me.初期値情報.医療看護_訪問日記号_二, _
                                            Me.初期値情報.医療看護_訪問日記号_三, _
                                            Me.初期値情報.医療看護_訪問日記号_四, _
                                            Me.初期値情報.医療看護_訪問日記号_五, _
                                            Me.初期値情報.医療看護_訪問日記号_六}

        With arg請求データ

            For 日にち As Integer = 1 To 31 '1日から31日まで繰り返し訪問日欄を作成する

                Dim 選択された訪問日Lst As New List(Of String)
                If argChk訪問日 AndAlso .訪問日_特別複数回(日にち) <> "" Then
                    選択された訪問日Lst.Add(.訪問日_特別複数回(日にち))
                Else
                    If .訪問日_２回(日にち) <> "" Then 選択された訪問日Lst.Add(.訪問日_２回(日にち))
                    If .訪問日_３回(日にち) <> "" Then 選択された訪問日Lst.Add(.訪問日_３回(日にち))
                    If .訪問日_特別(日にち) <> "" Then 選択された訪問日Lst.Add(.訪問日_特別(日にち))
                End If
                If .訪問日_実施日(日にち) <> "" Then 選択された訪問日Lst.Add(.訪問日_実施日(日にち))
                If .訪問日_長時間(日にち) <> "" Then 選択された訪問日Lst.Add(.訪問日_長時間(日にち))
                If .訪問日_複数名(日にち) <> "" Then 選択された訪問日Lst.Add(.訪問日_複数名(日にち))
                If argChk訪問日 AndAlso .訪問日_緊急訪問(日にち) <> "" Then 選択された訪問日Lst.Add(.訪問日_緊急訪問(日にち))

                ' 特別複数回 is placed first and 緊急訪問 second; the remaining marks follow the order of
                ' the six configured symbols, not their entry order.
                Dim retSub As New List(Of String)

                ' 入力の優先順位は以下です。
                ' 　１複特に入力されていれば、必ず複数回を表示して、対象は複数回のみとします。
                ' 　２緊急訪問欄が入力されていれば必ず表示する。　＊複特とは併用する。
                ' 　３あとは、入力されているものがあれば、その記号を表示する。


                If 選択された訪問日Lst.Contains(.訪問日_特別複数回(日にち)) Then retSub.Add(.訪問日_特別複数回(日にち))
                If 選択された訪問日Lst.Contains(.訪問日_緊急訪問(日にち)) Then retSub.Add(.訪問日_緊急訪問(日にち))

                ' A mark is kept when its text occurs inside a configured symbol: with symbols
                ' "01.○" and "02.△", day marks "△" (実施日) and "○" (長時間) come out as ["○","△"], and
                ' marks found in no symbol are dropped.
                For Each 記号 As String In 訪問日記号
                    For Each sym_val As String In 選択された訪問日Lst
                        If 0 < InStr(記号, sym_val) Then
                            retSub.Add(sym_val)
                        End If
                    Next
                Next

                ret(日にち) = retSub
            Next
        End With


        Return ret
    End Function


    ''' <summary>
    ''' Fills sample 基本療養費Ⅰ figures (unit price 5000, 11 days, total 15000, each public amount 5000)
    ''' and passes them to create基本療養費.
    ''' </summary>
    Private Sub test()
        Dim arg請求データ As New cデータ_医療_保険請求


        '基本療養費を設定する
        With arg請求データ
            .基本療養費Ⅰ_看護師等３日まで_単価 = 5000
            .基本療養費Ⅰ_看護師等３日まで_日数 = 11
            .基本療養費Ⅰ_看護師等３日まで_合計 = 15000
            .基本療養費Ⅰ_看護師等３日まで_公費金額１ = 5000
            .基本療養費Ⅰ_看護師等３日まで_公費金額２ = 5000
        End With

        create基本療養費(arg請求データ)
    End Sub

End Class
