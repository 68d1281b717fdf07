Imports FirstCareV5
Partial Public Class rpt訪問看護療養費明細書H30
    Inherits GrapeCity.ActiveReports.SectionReport


    Public Function 回数表記_基本Ⅲと精神Ⅳ() As String
        Return "回"
    End Function

    Private Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#Region "様式4を変数にあてはめてフィールドに表示する"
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

        Me.target請求データ = arg請求データ
        Me.初期値情報 = arg初期値情報

        Dim class医療Cast As cデータ_医療_保険請求 = arg請求データ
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
        ' Fixed to 8 half-width characters. The alignment side comes from the ini setting.
        txt保険者番号.Text = FCLib.fc.s文字関係.To文字列_半角文字数桁固定(class医療Cast.保険者番号, 8, PropIni_.医療_様式四_保険者番号左詰め)
        txt被保険者証_記号番号.Text = class医療Cast.記号_番号

        ' Publicly funded, single-insurance claims are printed as full benefit (10). This must run
        ' before the ratio circle is drawn below.
        If arg印刷オプション_給付率 Then
            If "公費" = class医療Cast.保険種類 AndAlso "1 単独" = class医療Cast.単独併用 Then
                class医療Cast.給付割合 = 10
            End If
        End If

        ' Any insurance type containing "社保" suppresses the benefit ratio mark.
        Dim is印刷_給付率_その他 As Boolean = (Strings.InStr(class医療Cast.保険種類, "社保") > 0)

        Dim is印刷_国保_自県分 As Boolean = False
        If arg印刷オプション_給付率_自県分省略 Then
            If Strings.InStr(class医療Cast.保険種類, "国保") > 0 Then
                ' Own-prefecture means the first two characters of the insurer number equal the
                ' prefecture number, e.g. prefecture "27" and an insurer number starting "27".
                If class医療Cast.都道府県番号 = Mid(class医療Cast.保険者番号, 1, 2) Then
                    '国保　かつ　ボリューム給付割合_自県分省略　か つ　　自県分　の場合
                    is印刷_国保_自県分 = True
                End If
            End If
        End If

        Dim is印刷給付割合 As Boolean = Not (is印刷_給付率_その他 OrElse is印刷_国保_自県分)


        If is印刷給付割合 Then
            Me.draw給付割合(class医療Cast.給付割合)
        End If
        ' Relies on draw給付割合 having already set the 10/9/8/7 circles. A positive ratio with none
        ' of them shown is printed as "other", e.g. 6 becomes "(6)".
        If circle給付_10割.Visible = False And circle給付_9割.Visible = False And circle給付_8割.Visible = False And circle給付_7割.Visible = False And class医療Cast.給付割合 > 0 And is印刷給付割合 Then
            circle給付割合_その他.Visible = True
            txt給付割合_その他.Text = String.Format("({0})", class医療Cast.給付割合)
        Else
            txt給付割合_その他.Text = "(   )"
        End If

        txt氏名.Text = mCashManager.Get利用者情報(class医療Cast.FK_利用者).simei
        draw性別(class医療Cast.性別)
        ' The first two characters of the Japanese-era birth date select the era circle.
        draw生年月日_年号(Mid(FCLib.fc.d日付関係.和暦YMD(class医療Cast.生年月日, False), 1, 2))
        ' CInt drops a leading zero from the two-character year. Non-numeric text raises an
        ' exception.
        txt生年月日.Text = String.Format("{0} . {1} . {2}", CInt(Mid(FCLib.fc.d日付関係.和暦年号のみ簡略YM(class医療Cast.生年月日), 2, 2)), class医療Cast.生年月日.Month, class医療Cast.生年月日.Day)
        txt訪問した住所.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(class医療Cast.印刷_訪問した住所, 28, vbCrLf, False), 2)


        Me.drawCircleByIntValue(FCLib.fc.ToInt(class医療Cast.職務上の理由, False), {circle職務上の理由_1, circle職務上の理由_2, circle職務上の理由_3})
        txt特記.Text = class医療Cast.印刷_特記()
        txt訪問看護ステーションの住所及び名称.Text = class医療Cast.印刷_訪問看護ステーションの住所地及び名称(32, False).ToString
        txt心身の状態.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(class医療Cast.心身の状態, True), 38, vbCrLf, False), 5)
        txt主たる傷病名.Text = class医療Cast.印刷_主たる傷病名(33)


        circle疾病の有無_1.Visible = False
        circle疾病の有無_2.Visible = False
        circle疾病の有無_3.Visible = False
        ' Any other value, including empty, marks "3" (none).
        Select Case class医療Cast.基準告示第２の１に規定する疾病等の有無
            Case "1.別表7"
                circle疾病の有無_1.Visible = True
            Case "2.別表8"
                circle疾病の有無_2.Visible = True
            Case "4.別表7と8"
                circle疾病の有無_1.Visible = True
                circle疾病の有無_2.Visible = True
            Case Else
                '3なしにしよう
                circle疾病の有無_3.Visible = True
        End Select
        txt該当する疾病等.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(class医療Cast.該当する疾病等, True), 34, vbCrLf, False), 3)

        txt指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.指示期間_開始), create指示期間(class医療Cast.指示期間_終了), create指示期間(class医療Cast.指示期間２_開始), create指示期間(class医療Cast.指示期間２_終了))
        txt特別指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.特別指示１_開始), create指示期間(class医療Cast.特別指示１_終了), create指示期間(class医療Cast.特別指示２_開始), create指示期間(class医療Cast.特別指示２_終了))

        txt精神指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.精神指示期間_開始), create指示期間(class医療Cast.精神指示期間_終了), create指示期間(class医療Cast.精神指示期間２_開始), create指示期間(class医療Cast.精神指示期間２_終了))
        txt精神特別指示期間.Text = String.Format("{0}～{1}／{2}～{3}", create指示期間(class医療Cast.精神特別指示１_開始), create指示期間(class医療Cast.精神特別指示１_終了), create指示期間(class医療Cast.精神特別指示２_開始), create指示期間(class医療Cast.精神特別指示２_終了))

        txt訪問開始年月日.Text = FCLib.fc.d日付関係.和暦YMD(class医療Cast.訪問開始年月日, True)
        txt訪問終了年月日時刻.Text = FCLib.fc.d日付関係.和暦YMD(class医療Cast.訪問終了年月日, True) & " " & FCLib.fc.d日付関係.convertDateToString午前午後12時間表記(class医療Cast.訪問終了時刻)

        Me.drawCircleByIntValue(FCLib.fc.ToInt(class医療Cast.訪問終了の状況, False), {circle訪問終了の状況_1, circle訪問終了の状況_2, circle訪問終了の状況_3, circle訪問終了の状況_4, circle訪問終了の状況_5})
        ' Truncated to 13 characters to fit the field.
        txt訪問終了の状況_その他.Text = Mid(class医療Cast.訪問終了の状況_その他, 1, 13)

        'これもしVB2010で無ければ PropIni_ にいれるか？ -->　UPDATE:無くなったので.mdb(access2003まで)に移行したとき桁制限長かったら消してしまって下さい
        txt主治医の属する医療機関の名称.Text = Mid(class医療Cast.主治医の属する医療機関の名称, 1, 29)
        txt主治医の氏名.Text = Mid(class医療Cast.主治医の氏名, 1, 29)

        ' Format "##" prints nothing for 0, so zero days leave the field blank.
        txt実日数_保険.Text = Strings.Format(class医療Cast.実日数_保険, "##")

        txt実日数_公費1.Text = ""
        ' Public-funding days are printed when they differ from insurance days. Equal days are
        ' printed only with the actual-days option.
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

        ' When the terminal-care fee flag is set, only the texts are cleared. The place circles
        ' are not touched.
        If class医療Cast.hasターミナルケア療養費_金額ゼロ = True Then
            txt死亡の状況_年月日時刻.Text = ""
            txt死亡の状況_場所_その他.Text = ""
        Else

            txt死亡の状況_年月日時刻.Text = FCLib.fc.d日付関係.和暦YMD(class医療Cast.死亡の状況_年月日, True) & " " & FCLib.fc.d日付関係.convertDateToString午前午後12時間表記(class医療Cast.死亡の状況_時刻)
            Me.drawCircleByIntValue(FCLib.fc.ToInt(class医療Cast.死亡の状況_場所, False), {circle死亡の状況_1, circle死亡の状況_2, circle死亡の状況_3, circle死亡の状況_4, circle死亡の状況_5})
            txt死亡の状況_場所_その他.Text = class医療Cast.死亡の状況_場所_その他
        End If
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
        ' The sub-report receives the weekday index of the month's first day and the day number of
        ' its last day along with the per-day lists.
        reportSubSheet = New rpt訪問看護療養費明細書_訪問日( _
                                                FCLib.fc.d日付関係.曜日_Index(FCLib.fc.d日付関係.月初(class医療Cast.出力対象年月), True), _
                                                FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(class医療Cast.出力対象年月)), _
                                                Me.初期値情報.医療看護_訪問日記号_ルール, _
                                                l日付M_記号配列, _
                                                初期値情報.医療看護_様式四_訪問日_表示開始位置固定)
        SubReport1.Report = reportSubSheet

        txt特記事項.Text = create特記事項(arg請求データ)

        ' "#,###,###" renders 0 as blank. Public amounts appear only when they differ from the
        ' insurance amount.
        txt合計_請求_保険.Text = Strings.Format(class医療Cast.請求金額_保険, "#,###,###")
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
        ' Nothing is printed unless the co-payment is positive. The public share goes in
        ' parentheses on the line above, e.g. " (400)" then "  1,200".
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

        If arg印刷オプション_負担金額_公費 Then

            '公費負担者番号が空なら金額を表示しない
            If "" <> class医療Cast.公費負担者番号(0) Then
                ' "#,###,##0" prints "0" where "#,###,###" would print blank. A zero amount is
                ' therefore shown only with the print-zero option.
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


        If "減額" = class医療Cast.負担金額_減額_有無 Then
            txt負担金額_減額_値.Text = Strings.Format(class医療Cast.負担金額_減額_値, "###")
        Else
            txt負担金額_減額_値.Text = ""
        End If

        ' Exact text match. Any other unit leaves both circles hidden.
        circle負担金額_減額_単位_割.Visible = "割" = class医療Cast.負担金額_減額_単位
        circle負担金額_減額_単位_円.Visible = "円" = class医療Cast.負担金額_減額_単位

        circle負担金額_減額_状態_免除.Visible = "免除" = class医療Cast.負担金額_減額_状態
        circle負担金額_減額_状態_支払猶予.Visible = "支払猶予" = class医療Cast.負担金額_減額_状態

        txt備考.Text = ConvertSentenceeStringBuilder(m印刷処理.MakeSentence(FCLib.fc.s文字関係.DecodeChar(class医療Cast.備考, True), 12, vbCrLf, False), 3)

    End Sub

#End Region 'OK



#Region "【Testing】canNotPrint Tester"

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
    ''' Reads the data stored by the public constructor. It is Nothing when only the designer
    ''' constructor ran.
    ''' </summary>
    Private ReadOnly Property canPrint公費1() As Boolean
        Get
            Return Me.target請求データ.CanPrint様式四_公費1金額
        End Get
    End Property
    Private ReadOnly Property canPrint公費2() As Boolean
        Get
            Return Me.target請求データ.CanPrint様式四_公費2金額
        End Get
    End Property

#End Region


#End Region

#Region "【印刷】訪問日"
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
    Private Function create訪問日(ByVal arg請求データ As cデータ_医療_保険請求, _
                                  ByVal argChk訪問日 As Boolean) _
                              As System.Collections.Generic.List(Of String)()
        ' Upper bound 31 gives 32 slots, so days 1 to 31 index the array directly. Slot 0 is never
        ' filled and stays Nothing.
        Dim l日付M_記号配列(31) As System.Collections.Generic.List(Of String)

        With arg請求データ
            ' Every day 1 to 31 is built whatever the month's length. Only non-empty marks are
            ' collected, so a day with no marks gets an empty list.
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

                If "" <> .訪問日_実施日(l日付) Then l日付Mの予備.Add(.訪問日_実施日(l日付))
                If "" <> .訪問日_長時間(l日付) Then l日付Mの予備.Add(.訪問日_長時間(l日付))
                If "" <> .訪問日_複数名(l日付) Then l日付Mの予備.Add(.訪問日_複数名(l日付))
                If argChk訪問日 AndAlso "" <> .訪問日_緊急訪問(l日付) Then l日付Mの予備.Add(.訪問日_緊急訪問(l日付))


                Dim l日付M_一覧 As New System.Collections.Generic.List(Of String)

                '表示する優先順位でこのList(Of String)を完成させる
                If l日付Mの予備.Contains(.訪問日_特別複数回(l日付)) Then
                    l日付M_一覧.Add(.訪問日_特別複数回(l日付))
                End If
                ' Output order is the special multiple-visit mark, then the emergency mark, then
                ' marks in the order of the six configured symbols.
                If l日付Mの予備.Contains(.訪問日_緊急訪問(l日付)) Then
                    l日付M_一覧.Add(.訪問日_緊急訪問(l日付))
                End If

                If True Then
                    Dim l条件 As String() = {初期値情報.医療看護_訪問日記号_一, 初期値情報.医療看護_訪問日記号_二, 初期値情報.医療看護_訪問日記号_三, 初期値情報.医療看護_訪問日記号_四, 初期値情報.医療看護_訪問日記号_五, 初期値情報.医療看護_訪問日記号_六}
                    For Each k As String In l条件
                        For Each f As String In l日付Mの予備
                            ' Matches when the collected mark occurs anywhere inside the
                            ' configured setting, e.g. mark "△" inside "02.△" gives InStr 4. A
                            ' mark found in no setting is dropped. A mark found in several
                            ' settings, or collected twice, is added once per match.
                            If 0 < InStr(k, f) Then
                                l日付M_一覧.Add(f)
                            End If
                        Next
                    Next
                End If
                l日付M_記号配列(l日付) = l日付M_一覧
            Next
        End With
        Return l日付M_記号配列
    End Function
#End Region

End Class
