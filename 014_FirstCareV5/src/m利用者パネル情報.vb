' Fills the user panel shown at the top of the screens from cached records: a care recipient's
' name, sex, birth date, care level, certification period, public-expense and reduction flags,
' supporting office and contact tooltip. It writes either into a My利用者パネル or into separate labels
' and picture boxes. Set利用者パネル情報_プラン関係 hands the shared labels to Set利用者パネル情報2 and then fills the
' care manager label and the other-support icon. The current tab number MajorNo is read throughout
' to pick icon sets and which month's public-expense and reduction values apply, so it must be set
' before any of these run. Other routines fill the same name labels for a staff login, a service
' office, or a free-text name from the inquiry screen.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.mAdo
Imports FCLib.fc.d日付関係

Module m利用者パネル情報

    ''' 利用者パネル情報に情報設定(全部)************************************************************
    ''' <summary>
    ''' 利用者パネル情報に情報設定(全部)
    ''' </summary>
    ''' <param name="myPanel"></param>
    ''' <param name="cr"></param>
    ''' <param name="対象年月日"></param>
    ''' <remarks></remarks>
    Public Sub Set利用者パネル情報(ByVal myPanel As My利用者パネル,
                                   ByVal cr As cCashRiyosya,
                                   Optional ByVal 対象年月日 As Date = Nothing)

        ' The panel is always placed at the same spot (left 18, top 45), whatever position it had
        ' before, and every field below is overwritten from cr.
        With myPanel
            .Left = 18
            .Top = 45

            ' The panel keeps the current tab number, so the same user can be drawn differently
            ' per tab.
            ._MyMajorNo = MajorNo
            ._My氏名_姓 = cr.Sei
            ._My氏名_姓_カナ = cr.KanaSei
            ._My氏名_名 = cr.Mei
            ._My氏名_名_カナ = cr.KanaMei

            ._My性別 = cr.seibetu
            ._My生年月日 = cr.birth
            ._Myケアマネージャ = cr.TantosyaSimei

            ' The period colour starts black and only turns dark red when the month has no valid
            ' card and the newest card is shown instead.
            ._My認定有効期間_文字色 = Color.Black
            ' When isNullDate reports the date as null, including when the optional argument was
            ' left out, today's date from 当日 is used. The card is then looked up for the last day
            ' of that month.
            If isNullDate(対象年月日) Then
                対象年月日 = 当日(False)
            End If

            '保険証情報は、最低限必要な情報しかセットされていない
            'したがって、使える情報としては限りがある
            Dim SrvHife As FirstCareV5.cCashHokensyo = cr.GetHokensyoInf(月末(対象年月日), True, "")

            ' An empty insured number is how a card lookup signals that nothing was found.
            If SrvHife.HihoNo <> "" Then
                ''サービス計画書作成画面で利用者選択直後でも有効保険証が取得できている
                ._My申請区分 = Mid(SrvHife.SinseiKubun, 3)
                ' SrvHife(False) is the card's default member called with False, read here as the
                ' period start next to syuryoBi, the period end.
                ._My認定有効期間_開始日 = SrvHife(False)
                ._My認定有効期間_終了日 = SrvHife.syuryoBi(False)
                ._My要介護度 = SrvHife.Yokaigodo
            Else
                'その月の有効期間内保険証情報が見当たらない場合
                '利用者パネル情報は、最新保険証情報を優先する
                SrvHife = cr.GetHokensyoInf(#12/31/2099#, False, "")

                ' The fallback lookup asks for the card in force up to the far date #12/31/2099#
                ' with False instead of True. A found card fills the same fields, but only for
                ' users who are not 自立.
                If SrvHife.HihoNo <> "" Then
                    If cr.Is自立 Then
                    Else
                        ' Dark red (C0, 00, 00) marks that the period shown is not valid in the
                        ' target month.
                        ._My認定有効期間_文字色 = Color.FromArgb(&HC0, &H0, &H0)
                        ._My申請区分 = Mid(SrvHife.SinseiKubun, 3)
                        ._My認定有効期間_開始日 = SrvHife(False)
                        ._My認定有効期間_終了日 = SrvHife.syuryoBi(False)
                        ._My要介護度 = SrvHife.Yokaigodo
                    End If
                Else
                    '保険証情報が無い
                    ._My要介護度 = ""
                    ._My申請区分 = ""
                    ._Myケアマネージャ = ""
                    'プラン作成ではクリアされない
                End If
            End If
            '要介護状態が空だったら
            If ._My要介護度 = "" Then
                '要介護状態区分が自立だったら
                If cr.Is自立 Then
                    ._My要介護度 = "自立"
                End If
            End If

            ' The public-expense scheme starts from the system's current month and is switched to
            ' the plan's target month on the 予定管理, 日常業務 and 実績管理 tabs.
            Dim zKohiSeido As String
            zKohiSeido = cr.システム当月_KohiSeido

            If MajorNo = en.タブボタン_番号.予定管理 OrElse _
                MajorNo = en.タブボタン_番号.日常業務 Then
                zKohiSeido = cr.プラン対象年月_KohiSeido
            ElseIf MajorNo = en.タブボタン_番号.実績管理 Then
                zKohiSeido = cr.プラン対象年月_KohiSeido
            End If

            ' The flag needs a real user key as well as a scheme. An unsaved user (empty PK_Key)
            ' never shows public expense, whatever month value is cached.
            ._MyIs公費あり = cr.PK_Key <> "" AndAlso zKohiSeido <> ""


            ' The reduction scheme follows the same month choice as the public-expense scheme
            ' above.
            Dim zFutanSeido As String
            zFutanSeido = cr.システム当月_FutanSeido

            If MajorNo = en.タブボタン_番号.予定管理 OrElse _
                MajorNo = en.タブボタン_番号.日常業務 Then
                zFutanSeido = cr.プラン対象年月_FutanSeido
            ElseIf MajorNo = en.タブボタン_番号.実績管理 Then
                zFutanSeido = cr.プラン対象年月_FutanSeido
            End If

            ._MyIs負担額減額あり = cr.PK_Key <> "" AndAlso zFutanSeido <> ""

            ' SrvHife here is either the card valid in the target month, the newest card, or an
            ' empty card. The other-support office number and name therefore come from whichever
            ' card was found.
            ._MyIs他支援事業所 = SrvHife.IsTajigyosyo
            ._My他支援事業所番号 = SrvHife.SiteiJigyosyoNo43_Jno

            ' These empty strings are passed to the lookup and read back afterwards as the found
            ' office's PK key and name. zWork1 and zWork2 are only used as scratch.
            Dim zIryokikan_PK As String = ""
            Dim s他支援事業所 As String = ""
            Dim zShien As String = ""
            Dim zWork1 As String = ""
            Dim zWork2 As String = ""
            ' The office number from the card is first looked up with the code 43.
            mCashManager.Get_サービス事業所情報_JigyosyoNo(43, SrvHife.SiteiJigyosyoNo43_Jno, zIryokikan_PK, s他支援事業所, False, zWork1, zWork2, True)
            ._My他支援事業所名 = s他支援事業所

            ' The lookup counts as failed when the office found by that PK key has an empty 有効フラグ,
            ' or when no name came back.
            Dim zJigyosyo2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(zIryokikan_PK)
            If zJigyosyo2.有効フラグ = "" OrElse s他支援事業所 = "" Then
                'なぜ、事業所番号のみで他支援をひっぱってきちゃいけないのか理解できんけど
                'とりあえず46でも調べる。
                zWork2 = ""
                zWork1 = ""
                mCashManager.Get_サービス事業所情報_JigyosyoNo(46 _
                                   , SrvHife.SiteiJigyosyoNo43_Jno _
                                   , zIryokikan_PK _
                                   , zShien _
                                   , False _
                                   , zWork2 _
                                   , zWork1 _
                                   , True)
                Dim zJigyosyo3 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(zIryokikan_PK)
                ' If the second lookup also fails, the name from the first lookup stays, even when
                ' it is empty. That empty name is caught by the 包括 fallback below.
                If zJigyosyo3.有効フラグ = "" OrElse zShien = "" Then
                    ._My他支援事業所名 = s他支援事業所
                Else
                    ._My他支援事業所名 = zShien
                End If
            End If

            ' The 包括支援センター record is fetched by the card's HokatuJigyosyoNo. Its individual name
            ' is read for both the fallback and the 包括 label.
            Dim zJigyosyo As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(SrvHife.HokatuJigyosyoNo)
            Dim hokatu名 As String = zJigyosyo.GetKobetuMeisyo(en保険者住所録個別番号.包括支援センター)

            ' When no other-support office name was found, the panel shows the center's number and
            ' name in its place.
            If ._My他支援事業所名 = "" Then
                ._My他支援事業所番号 = zJigyosyo.事業所番号
                ._My他支援事業所名 = hokatu名
            End If

            ' The person in charge always comes from the card, even when the office name was
            ' replaced by the center's.
            ._My他支援事業所_担当者名 = SrvHife.SiteiJigyosyoNo43_Tanto
            ._My包括支援センター名 = ""
            '包括を表示する
            If Mid(._My要介護度, 1, 3) = "要支援" OrElse _
               Mid(._My要介護度, 1, 2) = "事業" Then
                'デフォルトは自社
                If ._My他支援事業所番号 <> zJigyosyo.事業所番号 Then
                    ._My包括支援センター名 = hokatu名
                End If
            End If

            'ツールチップ連絡先設定
            Dim s連絡先 As String
            ' The tooltip is built as " TEL：… 携帯：…", with "(なし)" for any empty number. For
            ' example, a user with only a home phone gets " TEL：<number> 携帯：(なし)".
            s連絡先 = " TEL："

            If cr.TEL <> "" Then
                s連絡先 &= cr.TEL
            Else
                s連絡先 &= "(なし)"
            End If

            s連絡先 &= " 携帯："
            If cr.TEL_keitai <> "" Then
                s連絡先 &= cr.TEL_keitai
            Else
                s連絡先 &= "(なし)"
            End If

            ' The first emergency contact is appended only when it has a name. It is shown as
            ' name(relation) followed by its own TEL and 携帯 parts, each with the same "(なし)" rule.
            If cr.Renraku1_Simei <> "" Then
                s連絡先 &= " 連絡先："
                s連絡先 &= cr.Renraku1_Simei & "(" & cr.Renraku1_Kankei & ")"
                s連絡先 &= " TEL："
                If cr.Renraku1_TEL <> "" Then
                    s連絡先 &= cr.Renraku1_TEL
                Else
                    s連絡先 &= "(なし)"
                End If

                s連絡先 &= " 携帯："
                If cr.Renraku1_TEL_Keitai <> "" Then
                    s連絡先 &= cr.Renraku1_TEL_Keitai
                Else
                    s連絡先 &= "(なし)"
                End If
            End If
            ._My利用者連絡先ツールチップ情報 = s連絡先

        End With

    End Sub
    ''' 利用者パネル情報に情報設定(全部)************************************************************

    ''' 利用者パネル情報に情報設定(計画関係項目を除く)
    ''' <summary>
    ''' 利用者パネル情報に情報設定(計画関係項目を除く)
    ''' </summary>
    ''' <param name="cr"></param>
    ''' <param name="i姓_フリガナ"></param>
    ''' <param name="i名_フリガナ"></param>
    ''' <param name="i姓"></param>
    ''' <param name="i名"></param>
    ''' <param name="i性別"></param>
    ''' <param name="i年齢"></param>
    ''' <param name="i保険証_最新有効期間"></param>
    ''' <param name="i申請区分"></param>
    ''' <param name="i要介護度アイコン"></param>
    ''' <param name="i公費アイコン"></param>
    ''' <param name="i減額アイコン"></param>
    ''' <param name="iケアマネージャ"></param>
    ''' <param name="i他支援アイコン"></param>
    ''' <param name="is自社の利用者"></param>
    ''' <remarks></remarks>
    Public Sub Set利用者パネル情報_プラン関係(ByVal cr As cCashRiyosya _
            , ByVal i姓_フリガナ As Label _
            , ByVal i名_フリガナ As Label _
            , ByVal i姓 As Label _
            , ByVal i名 As Label _
            , ByVal i性別 As Label _
            , ByVal i年齢 As Label _
            , ByVal i保険証_最新有効期間 As Label _
            , ByVal i申請区分 As Label _
            , ByVal i要介護度アイコン As PictureBox _
            , ByVal i公費アイコン As PictureBox _
            , ByVal i減額アイコン As PictureBox _
            , ByVal iケアマネージャ As Label _
            , ByVal i他支援アイコン As PictureBox _
            , ByVal is自社の利用者 As Boolean)

        ' The shared labels and icons are filled first. Only the care manager label and the
        ' other-support icon are handled here.
        Call Set利用者パネル情報2(cr, i姓_フリガナ, i名_フリガナ, i姓, i名, i性別, i年齢, i保険証_最新有効期間, i申請区分, i要介護度アイコン, i公費アイコン, i減額アイコン)

        If iケアマネージャ IsNot Nothing Then
            With iケアマネージャ
                ' The care manager label takes its back colour from the current tab's colour
                ' scheme. Its text is cleared so that a missing or unsaved user leaves it blank.
                .BackColor = Run.Get背景色と枠色(MajorNo)
                .Text = ""
                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then
                    .Text = "担当者：" & cr.TantosyaSimei
                End If
            End With
        End If

        If i他支援アイコン IsNot Nothing Then
            With i他支援アイコン
                ' The other-support icon shows only for users who are not the company's own and
                ' who have a kana surname. Any missing cr hides it.
                .Visible = (is自社の利用者 = False AndAlso cr IsNot Nothing AndAlso cr.KanaSei <> "")
            End With
        End If


    End Sub

    ''' 利用者パネル情報に情報設定計画関係項目を除く
    ''' <summary>
    ''' 利用者パネル情報に情報設定(計画関係項目を除く)
    ''' </summary>
    ''' <param name="cr"></param>
    ''' <param name="i姓_フリガナ"></param>
    ''' <param name="i名_フリガナ"></param>
    ''' <param name="i姓"></param>
    ''' <param name="i名"></param>
    ''' <param name="i性別"></param>
    ''' <param name="i年齢"></param>
    ''' <param name="i保険証_最新有効期間"></param>
    ''' <param name="i申請区分"></param>
    ''' <param name="i要介護度アイコン"></param>
    ''' <param name="i公費アイコン"></param>
    ''' <param name="i減額アイコン"></param>
    ''' <remarks></remarks>
    Public Sub Set利用者パネル情報2(ByVal cr As cCashRiyosya _
        , ByVal i姓_フリガナ As Label _
        , ByVal i名_フリガナ As Label _
        , ByVal i姓 As Label _
        , ByVal i名 As Label _
        , ByVal i性別 As Label _
        , ByVal i年齢 As Label _
        , ByVal i保険証_最新有効期間 As Label _
        , ByVal i申請区分 As Label _
        , ByVal i要介護度アイコン As PictureBox _
        , ByVal i公費アイコン As PictureBox _
        , ByVal i減額アイコン As PictureBox _
        )

        ' Each control is optional. Nothing skips it, and a present control is cleared first, then
        ' filled only when cr exists and has a PK key. Selecting no user therefore blanks the
        ' panel.
        If i姓_フリガナ IsNot Nothing Then
            With i姓_フリガナ
                ' Name labels get a fixed light grey back colour (EB, EB, EB).
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then
                    .Text = cr.KanaSei
                End If
            End With
        End If

        If i名_フリガナ IsNot Nothing Then
            With i名_フリガナ
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If cr IsNot Nothing AndAlso
                   cr.PK_Key <> "" Then
                    .Text = cr.KanaMei
                End If
            End With
        End If

        If i姓 IsNot Nothing Then
            With i姓
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then
                    .Text = cr.Sei
                End If
            End With
        End If

        If i名 IsNot Nothing Then
            With i名
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then
                    .Text = cr.Mei
                End If
            End With
        End If

        If i性別 IsNot Nothing Then
            With i性別
                .Text = ""
                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then
                    .Text = cr.seibetu
                    ' Only "男" and "女" get "性" appended ("男" becomes "男性"). Any other value is
                    ' shown as it stands.
                    If .Text = "男" Or .Text = "女" Then
                        .Text &= "性"
                    End If
                End If
            End With
        End If

        If i年齢 IsNot Nothing Then
            With i年齢
                .Text = ""
                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then
                    ' The age comes from 年齢 with the birth date and Nothing, followed by "歳".
                    .Text = 年齢(cr.birth, Nothing) & "歳"
                End If
            End With
        End If

        '保険証情報は、最低限必要な情報しかセットされていない
        'したがって、使える情報としては限りがある
        '薬情Ｈ27.9.10対応
        Dim SrvHife As FirstCareV5.cCashHokensyo = If(cr Is Nothing, Nothing, cr.GetHokensyoInf(Nothing, False, ""))

        ' Unlike the routine above, this card lookup passes Nothing as the date with False. A null
        ' cr gives a null SrvHife, which every use below checks.
        If i保険証_最新有効期間 IsNot Nothing Then
            With i保険証_最新有効期間
                .Text = "認定有効期間："
                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then


                    If SrvHife IsNot Nothing AndAlso
                        isNullDate(SrvHife(False)) = False Then
                        ' The period is shown as start～end in Japanese-era form. It is used only
                        ' when the card's start date is not null; otherwise "(保険証なし)" is added.
                        .Text &= 和暦YMD(SrvHife(False), False) & "～" & 和暦YMD(SrvHife.syuryoBi(False), False)
                    Else
                        .Text &= "　(保険証なし)"
                    End If

                End If
            End With
        End If


        If i要介護度アイコン IsNot Nothing Then

            ' Rows are indexed by MajorNo (0 to 4) and columns by care level (0 to 9). Rows 1 and 4
            ' hold Nothing in every column, so tabs 1 and 4 show no level icon.
            Dim sIcon(4, 9) As Bitmap

            ' Each care level maps to a column: 0 for undecided, 1 and 2 for 要支援, 3 for 経過介護, 4 to
            ' 8 for 要介護１ to ５, and 9 for 事業対象者.
            sIcon(0, 0) = My.Resources.アイコン_1_利用者情報_未定
            sIcon(0, 1) = My.Resources.アイコン_1_利用者情報_要支援1
            sIcon(0, 2) = My.Resources.アイコン_1_利用者情報_要支援2
            sIcon(0, 3) = My.Resources.アイコン_1_利用者情報_経過介護
            sIcon(0, 4) = My.Resources.アイコン_1_利用者情報_要介護1
            sIcon(0, 5) = My.Resources.アイコン_1_利用者情報_要介護2
            sIcon(0, 6) = My.Resources.アイコン_1_利用者情報_要介護3
            sIcon(0, 7) = My.Resources.アイコン_1_利用者情報_要介護4
            sIcon(0, 8) = My.Resources.アイコン_1_利用者情報_要介護5
            sIcon(0, 9) = My.Resources.アイコン_1_利用者情報_事業

            sIcon(1, 0) = Nothing
            sIcon(1, 1) = Nothing
            sIcon(1, 2) = Nothing
            sIcon(1, 3) = Nothing
            sIcon(1, 4) = Nothing
            sIcon(1, 5) = Nothing
            sIcon(1, 6) = Nothing
            sIcon(1, 7) = Nothing
            sIcon(1, 8) = Nothing
            sIcon(1, 9) = Nothing

            sIcon(2, 0) = My.Resources.アイコン_2_サービス計画_未定
            sIcon(2, 1) = My.Resources.アイコン_2_サービス計画_要支援1
            sIcon(2, 2) = My.Resources.アイコン_2_サービス計画_要支援2
            sIcon(2, 3) = My.Resources.アイコン_2_サービス計画_経過介護
            sIcon(2, 4) = My.Resources.アイコン_2_サービス計画_要介護1
            sIcon(2, 5) = My.Resources.アイコン_2_サービス計画_要介護2
            sIcon(2, 6) = My.Resources.アイコン_2_サービス計画_要介護3
            sIcon(2, 7) = My.Resources.アイコン_2_サービス計画_要介護4
            sIcon(2, 8) = My.Resources.アイコン_2_サービス計画_要介護5
            sIcon(2, 9) = My.Resources.アイコン_2_サービス計画_事業

            sIcon(3, 0) = My.Resources.アイコン_3_プラン情報_未定
            sIcon(3, 1) = My.Resources.アイコン_3_プラン情報_要支援1
            sIcon(3, 2) = My.Resources.アイコン_3_プラン情報_要支援2
            sIcon(3, 3) = My.Resources.アイコン_3_プラン情報_経過介護
            sIcon(3, 4) = My.Resources.アイコン_3_プラン情報_要介護1
            sIcon(3, 5) = My.Resources.アイコン_3_プラン情報_要介護2
            sIcon(3, 6) = My.Resources.アイコン_3_プラン情報_要介護3
            sIcon(3, 7) = My.Resources.アイコン_3_プラン情報_要介護4
            sIcon(3, 8) = My.Resources.アイコン_3_プラン情報_要介護5
            sIcon(3, 9) = My.Resources.アイコン_3_プラン情報_事業

            Dim ico As PictureBox = i要介護度アイコン

            With ico

                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then
                    ' The level stays 0, the undecided icon, when there is no card with a start
                    ' date or when the level text matches none of the strings below. Only exact
                    ' full-width digit strings match.
                    Dim level As Integer

                    level = 0
                    If SrvHife IsNot Nothing AndAlso
                        isNullDate(SrvHife(False)) = False Then

                        If SrvHife.Yokaigodo = "要支援１" Then
                            level = 1
                        ElseIf SrvHife.Yokaigodo = "要支援２" Then
                            level = 2
                        ElseIf SrvHife.Yokaigodo = "経過介護" Then
                            level = 3
                        ElseIf SrvHife.Yokaigodo = "要介護１" Then
                            level = 4
                        ElseIf SrvHife.Yokaigodo = "要介護２" Then
                            level = 5
                        ElseIf SrvHife.Yokaigodo = "要介護３" Then
                            level = 6
                        ElseIf SrvHife.Yokaigodo = "要介護４" Then
                            level = 7
                        ElseIf SrvHife.Yokaigodo = "要介護５" Then
                            level = 8
                        ElseIf SrvHife.Yokaigodo = "事業対象者" Then
                            level = 9
                        End If
                    End If

                    ' MajorNo picks the row, so it must lie in 0 to 4 or the array access throws
                    ' IndexOutOfRangeException. For example, tab 2 with "要介護３" shows sIcon(2, 6).
                    .Image = sIcon(MajorNo, level)
                    .Visible = True
                Else
                    ' With no user the icon is made visible without changing its image, so it
                    ' keeps the image it last showed.
                    .Visible = True
                End If

            End With
        End If

        If i申請区分 IsNot Nothing Then
            With i申請区分
                .Text = "申請区分："

                If cr IsNot Nothing AndAlso
                    cr.PK_Key <> "" Then

                    If SrvHife IsNot Nothing AndAlso
                        isNullDate(SrvHife(False)) = False Then

                        .Text &= Mid(SrvHife.SinseiKubun, 3)
                    Else
                        .Text &= "　----"
                    End If
                End If
            End With
        End If


        Dim top As Integer = 0
        ' The icons sit one pixel below this row value, at top 71.
        top = 70
        If i公費アイコン IsNot Nothing AndAlso cr IsNot Nothing Then
            ' One icon per tab, indexed by MajorNo, so MajorNo must be 0 to 4 here as well.
            Dim icoKbn(4) As Bitmap
            Dim 対象月 As String
            icoKbn(0) = My.Resources.アイコン_1_利用者情報_公費
            icoKbn(1) = My.Resources.アイコン_2_サービス計画_公費
            icoKbn(2) = My.Resources.アイコン_3_プラン情報_公費
            icoKbn(3) = My.Resources.アイコン_4_日常業務_公費
            icoKbn(4) = My.Resources.アイコン_5_ケア実績_公費

            With i公費アイコン
                対象月 = cr.システム当月_KohiSeido

                ' アセスメント and 居宅サービス計画 keep the system month, 予定管理 switches to the plan month, and
                ' every other tab keeps the system month.
                If en.タブボタン_番号.アセスメント = MajorNo OrElse en.タブボタン_番号.居宅サービス計画 = MajorNo _
                    Then
                    'システム当月でOK
                ElseIf en.タブボタン_番号.予定管理 = MajorNo _
                    Then
                    対象月 = cr.プラン対象年月_KohiSeido
                End If

                ' With an unsaved user the icon's visibility, image and position are left as they
                ' were. An empty scheme hides it, and a set scheme shows it at left 641.
                If cr.PK_Key <> "" Then
                    '＊システム当月を対象年月に直してみる
                    If 対象月 <> "" Then
                        .Image = icoKbn(MajorNo)
                        .Top = top + 1
                        .Left = 641
                        .Visible = True
                    Else
                        .Visible = False
                    End If
                End If
            End With

        End If

        If i減額アイコン IsNot Nothing AndAlso cr IsNot Nothing Then
            Dim icoFut(4) As Bitmap
            Dim 対象月 As String

            icoFut(0) = My.Resources.アイコン_1_利用者情報_減額
            icoFut(1) = My.Resources.アイコン_2_サービス計画_減額
            icoFut(2) = My.Resources.アイコン_3_プラン情報_減額
            icoFut(3) = My.Resources.アイコン_4_日常業務_減額
            icoFut(4) = My.Resources.アイコン_5_ケア実績_減額

            ' The reduction icon follows the same month choice and visibility rules as the
            ' public-expense icon, placed at left 679.
            With i減額アイコン
                対象月 = cr.システム当月_FutanSeido

                If en.タブボタン_番号.アセスメント = MajorNo OrElse en.タブボタン_番号.居宅サービス計画 = MajorNo _
                    Then
                    'システム当月でOK
                ElseIf en.タブボタン_番号.予定管理 = MajorNo _
                    Then
                    対象月 = cr.プラン対象年月_FutanSeido
                Else
                    '日常業務は持分自体が存在しないので念のため
                End If

                If cr.PK_Key <> "" Then
                    '＊システム当月を対象年月に直してみる
                    If 対象月 <> "" Then
                        .Image = icoFut(MajorNo)
                        .Top = top + 1
                        .Left = 679
                        .Visible = True
                    Else
                        .Visible = False
                    End If
                End If
            End With
        End If
    End Sub


    ''' <summary>
    ''' 利用者パネル情報に情報設定(職員用)
    ''' </summary>
    ''' <param name="sd"></param>
    ''' <param name="i姓_フリガナ"></param>
    ''' <param name="i名_フリガナ"></param>
    ''' <param name="i姓"></param>
    ''' <param name="i名"></param>
    ''' <param name="i性別"></param>
    ''' <param name="i年齢"></param>
    ''' <remarks></remarks>
    Public Sub Set利用者パネル情報_職員(ByVal sd As cデータ_ログイン, ByVal i姓_フリガナ As Label, ByVal i名_フリガナ As Label, ByVal i姓 As Label, ByVal i名 As Label, ByVal i性別 As Label, ByVal i年齢 As Label)

        ' The staff version uses the same clear-then-fill pattern, with SyokuinCode as the
        ' presence key instead of PK_Key. Each name label is also brought to the front so it is
        ' not hidden behind other controls.
        If i姓_フリガナ IsNot Nothing Then
            With i姓_フリガナ
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If sd IsNot Nothing AndAlso
                    sd.SyokuinCode <> "" Then
                    .Text = sd.SeiFurigana
                End If
                .BringToFront()
            End With
        End If

        If i名_フリガナ IsNot Nothing Then
            With i名_フリガナ
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If sd IsNot Nothing AndAlso _
                   sd.SyokuinCode <> "" Then
                    .Text = sd.MeiFurigana
                End If
                .BringToFront()
            End With
        End If


        If i姓 IsNot Nothing Then
            With i姓
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If sd IsNot Nothing AndAlso
                    sd.SyokuinCode <> "" Then
                    .Text = sd.Sei
                End If
                .BringToFront()
            End With
        End If

        If i名 IsNot Nothing Then
            With i名
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If sd IsNot Nothing AndAlso
                    sd.SyokuinCode <> "" Then
                    .Text = sd.Mei
                End If
                .BringToFront()
            End With
        End If

        If i性別 IsNot Nothing Then
            With i性別
                .Text = ""
                If sd IsNot Nothing AndAlso
                    sd.SyokuinCode <> "" Then
                    .Text = sd.Sex
                    If .Text = "男" Or .Text = "女" Then
                        .Text &= "性"
                    End If
                End If
            End With
        End If

        If i年齢 IsNot Nothing Then
            With i年齢
                .Text = ""
                If sd IsNot Nothing AndAlso
                    sd.SyokuinCode <> "" Then
                    ' A null birth date leaves the age blank instead of computing an age from it.
                    If isNullDate(sd.birth) = True Then
                        .Text = ""
                    Else
                        .Text = 年齢(sd.birth, Nothing) & "歳"
                    End If
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' 利用者パネル情報に情報設定 事業所情報用
    ''' </summary>
    ''' <param name="jjV2"></param>
    ''' <param name="iフリガナ"></param>
    ''' <param name="i名"></param>
    ''' <param name="i事業所番号"></param>
    ''' <param name="i地域区分"></param>
    ''' <param name="i事業区分"></param>
    ''' <param name="iTel"></param>
    ''' <param name="iFAX"></param>
    ''' <param name="i生活保護法指定"></param>
    ''' <remarks></remarks>
    Public Sub Set利用者パネル情報_事業所情報(ByVal jjV2 As cCashJigyosyo _
        , ByVal iフリガナ As Label _
        , ByVal i名 As Label _
        , ByVal i事業所番号 As Label _
        , ByVal i地域区分 As Label _
        , ByVal i事業区分 As Label _
        , ByVal iTel As Label _
        , ByVal iFAX As Label _
        , ByVal i生活保護法指定 As Label)


        ' For an office, the furigana and name labels are filled only when PK_サービス事業者 is
        ' non-empty. Both are brought to the front.
        If iフリガナ IsNot Nothing Then
            With iフリガナ
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If jjV2 IsNot Nothing AndAlso
                    jjV2.PK_サービス事業者 <> "" Then
                    .Text = jjV2.名称_フリガナ
                End If

                .BringToFront()
            End With
        End If

        If i名 IsNot Nothing Then
            With i名
                .BackColor = Color.FromArgb(&HEB, &HEB, &HEB)
                .Text = ""
                If jjV2 IsNot Nothing AndAlso
                    jjV2.PK_サービス事業者 <> "" Then
                    .Text = jjV2.名称
                End If
                .BringToFront()
            End With
        End If


    End Sub

    ''' <summary>
    ''' 利用者パネル情報に情報設定 問い合わせ用
    ''' </summary>
    ''' <param name="myPanel"></param>
    ''' <param name="simei"></param>
    ''' <param name="kana"></param>
    ''' <remarks></remarks>
    Public Sub Set利用者パネル情報_問合せ管理画面(ByVal myPanel As My利用者パネル, _
                                                 ByVal simei As String, _
                                                 ByVal kana As String)
        With myPanel
            ' Every name field is cleared first, so an empty input leaves the panel blank.
            .Label1.Text = ""
            ._My氏名_姓 = ""
            ._My氏名_名 = ""
            ._My氏名_姓_カナ = ""
            ._My氏名_名_カナ = ""

            ' Full-width spaces are turned into half-width ones so that either kind can separate
            ' the surname from the given name.
            simei = Replace(simei, "　", " ")
            kana = Replace(kana, "　", " ")

            ' The text is split at the first space: for "AB CD", InStr gives 3, Mid(kana, 1, 2)
            ' gives "AB" and Mid(kana, 4) gives "CD". Text with no space goes wholly into the
            ' surname, and later spaces stay in the given name.
            If 0 < InStr(kana, " ") Then
                ._My氏名_姓_カナ = Mid(kana, 1, InStr(kana, " ") - 1)
                ._My氏名_名_カナ = Mid(kana, InStr(kana, " ") + 1)
            Else
                ._My氏名_姓_カナ = kana
            End If

            If 0 < InStr(simei, " ") Then
                ._My氏名_姓 = Mid(simei, 1, InStr(simei, " ") - 1)
                ._My氏名_名 = Mid(simei, InStr(simei, " ") + 1)
            Else
                ._My氏名_姓 = simei
            End If

        End With
    End Sub
End Module
