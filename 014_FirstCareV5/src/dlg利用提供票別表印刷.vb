' Sets up a print-options dialog for usage slips, provision slips and their attached tables.
' InitControls works out batch mode from the active list tab and fax mode from the product mode
' and the caller's flag. It then resizes and arranges the panels and, in batch mode, fills the
' staff and support-office combos. Next it seeds the PropRes print flags from mode-specific
' defaults, overwrites many of them from saved PropIni options, and copies them into the controls.
' mIsCreate is True only while InitControls runs.
Imports FCLib

Partial Public Class dlg利用提供票別表印刷
    Inherits System.Windows.Forms.Form

    '帳票を一括印刷するか
    Dim mIs一括印刷 As Boolean
    ''' <summary>
    ''' Set in InitControls from whether the major tab is 実績管理; it drives the dialog title, which
    ''' controls are hidden or disabled, and which default print flags are chosen.
    ''' </summary>
    Dim Is実績 As Boolean         'サービス提供 実績
    ''' <summary>
    ''' True only when the caller asked for fax and the mode combination permits it, so a fax
    ''' request in a mode that cannot fax is ignored.
    ''' </summary>
    Dim IsFax送信モード As Boolean
    ''' <summary> Set by ApplySettings when a batch-print check fails or the user declines; the caller clears it. </summary>
    Public Is一括印刷_取消し As Boolean
    ''' <summary>
    ''' True only in service-provision mode for results; when False, a saved care-manager sort order
    ''' is not restored and the name or insured-number order is used instead.
    ''' </summary>
    Dim ケアマネ名順Enabled As Boolean
    ''' <summary>
    ''' Shared, so these defaults outlive a single dialog instance; InitControls reads them only
    ''' when fc._IsDebug is set and this flag is True.
    ''' </summary>
    Private Shared IsDefaultSet As Boolean
    Private Shared IsDefault利用票印刷あり As Boolean
    Private Shared IsDefault利用票別表印刷あり As Boolean
    Private Shared IsDefault提供票印刷あり As Boolean
    Private Shared IsDefault提供票別表印刷あり As Boolean
    ''' <summary>
    ''' Raised at the start of InitControls and lowered at its end, so it marks the window in which
    ''' controls are being filled programmatically.
    ''' </summary>
    Dim mIsCreate As Boolean

    Friend WithEvents panelBottom As System.Windows.Forms.Panel
    Friend WithEvents radio個人情報保護_塗り潰し As System.Windows.Forms.RadioButton
    Friend WithEvents radio個人情報保護_虫食い As System.Windows.Forms.RadioButton
    Friend WithEvents radio個人情報保護_なし As System.Windows.Forms.RadioButton
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents radio提供票印刷_指定事業所のみ As System.Windows.Forms.RadioButton
    Friend WithEvents radio提供票印刷_サービス毎 As System.Windows.Forms.RadioButton
    Friend WithEvents radio提供票印刷_全サービス一枚 As System.Windows.Forms.RadioButton
    Friend WithEvents cmb指定事業所 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb指定サービス As System.Windows.Forms.ComboBox
    Friend WithEvents chkプランが暫定のとき印刷しない As System.Windows.Forms.CheckBox
    Friend WithEvents chk申請中請求対象外を除外 As System.Windows.Forms.CheckBox

    Public Sub InitControls(Optional ByVal isFax送信指定 As Boolean = False)

        mIsCreate = True

        ' Batch printing applies only when the dialog is opened from the plan list or results list
        ' tab; otherwise mIs一括印刷 keeps its default of False.
        If Run.MinorNo = en.タブシート_番号.予定管理_一覧 OrElse Run.MinorNo = en.タブシート_番号.実績管理_一覧 Then
            mIs一括印刷 = True
        End If

        Is実績 = (Run.MajorNo = en.タブボタン_番号.実績管理)
        ' AndAlso binds tighter than OrElse, so this reads (居宅 and not results) or (service
        ' provision and results). For example, 居宅支援モード on the plan tab gives True, and 居宅支援モード on
        ' the results tab gives False.
        Dim fax送信可能 As Boolean = fc.Is居宅支援モード AndAlso Not Is実績 OrElse fc.Isサービス提供モード AndAlso Is実績
        Me.IsFax送信モード = fax送信可能 AndAlso isFax送信指定

        Dim lngLeft As Integer = 10
        Dim lngTop As Integer = 5
        If mIs一括印刷 Then
            ' Batch layout stacks the target-user panel above the condition panel, with a gap of
            ' lngTop, and adds the bottom panel. The single-user layout only needs the condition
            ' panel and the bottom panel.
            Me.ClientSize = New Size(panel条件設定.Left + panel対象利用者.Width + lngLeft, panel条件設定.Top + panel対象利用者.Height + lngTop + panel条件設定.Height + panelBottom.Height)

        Else
            Me.ClientSize = New Size(panel条件設定.Right + lngLeft, panel条件設定.Bottom + panelBottom.Height)
        End If

        ' The goods-name option is shown only when the debug INI flag for the other-information
        ' tab is on.
        chk福祉用具に商品名を印刷.Visible = PropIni.IsDebug_その他情報タブ表示

        If fc.Isサービス提供モード AndAlso Is実績 Then
            Me.Text = "サービス提供票（実績報告）印刷"
            radio包括支援センター分一括印刷.Text = "支援事業所分一括印刷"
            ' Moving left by 30 and widening by 30 keeps the combo's right edge fixed while making
            ' room for the longer label.
            cmb包括支援センター別指定.Left = cmb包括支援センター別指定.Left - 30
            cmb包括支援センター別指定.Width = cmb包括支援センター別指定.Width + 30
            chk支援事業所ごと.Visible = True
            ケアマネ名順Enabled = True
            radioケアマネ名順.Visible = True
            chk別表に償還払いの時文言印刷.Enabled = True

        Else
            chk支援事業所ごと.Visible = False
            ケアマネ名順Enabled = False
            radioケアマネ名順.Visible = False
            ' With the care-manager radio hidden, the name radio takes its slot, and the
            ' insured-number radio is placed 30 pixels to the right of the name radio.
            radio名前順.Top = 25
            radio名前順.Left = radioケアマネ名順.Left
            radio被保番号順.Top = 25
            radio被保番号順.Left = radio名前順.Left + radio名前順.Width + 30
            chk別表に償還払いの時文言印刷.Enabled = True
        End If
        If fc.Isサービス提供モード Then
            ' In service-provision mode the PDF-unit group appears only when faxing is possible;
            ' in other modes it keeps its designer visibility.
            grpPDFファイル単位.Visible = fax送信可能
        End If

        If mIs一括印刷 Then

            With Me
                ' The target-user panel takes the condition panel's old position before the
                ' condition panel moves. Reversing these two steps would make the panels overlap.
                .panel対象利用者.Left = .panel条件設定.Left : .panel対象利用者.Top = .panel条件設定.Top
                .panel条件設定.Top = .panel対象利用者.Top + .panel対象利用者.Height + lngTop
                .ControlBox = False
                .Text = Replace(.Text, "個別_", "")
                With Me.OK_Button
                    .Parent.BringToFront()
                End With

                ' Centring runs after the resize so the window is centred at its final size.
                fc_.センタリング_ウィンドウ(Me)
                .panel条件設定.Left = .panel対象利用者.Left
                .chk利用者の限定.Left = .grp介護区分.Left + 8
                .chk利用者の限定.Top = .grp介護区分.Top + 1
                .Radio全利用者一括印刷.Checked = True : .Radio限定なし.Checked = True
                .panel対象利用者.Visible = True

                Dim intTantoMe As Integer = 0

                ' Index 0 of the staff combo is the "(指定なし)" entry, so staff entry i sits at index
                ' i+1. In 居宅 mode the login user's entry is preselected: for example, if the user
                ' is tantoData(2), SelectedIndex becomes 3. If no entry matches, index 0 is
                ' selected; if several entries match, the last one wins.
                Dim tantoData() As cComboData = mCashManager.Get職員_氏名リスト(True, True, False)
                .cmb担当者別指定.Items.Add(New cComboData("（指定なし）", ""))
                Dim i As Integer
                For i = 0 To tantoData.Length - 1
                    .cmb担当者別指定.Items.Add(tantoData(i))
                    If fc.Is居宅支援モード AndAlso tantoData(i).内部キー = PropRes.LoginUserId Then
                        .radio担当者分一括印刷.Checked = True
                        intTantoMe = i + 1
                    End If

                Next
                .cmb担当者別指定.SelectedIndex = intTantoMe
                With .cmb包括支援センター別指定.Items
                    .Clear()
                    .Add(New cComboData("（指定なし）", ""))
                    'ここから
                    For Each j In mCashManager.mJigyosyoJoho_V2
                        If j Is Nothing Then Continue For
                        If "" = j.事業所番号 Then Continue For

                        '--表示条件調整--
                        If fc.Is居宅支援モード = True Then
                            ' In 居宅 mode an office is listed only if it handles 総合相談業務.
                            If Not j.GetTantoService(enサービス種類.総合相談業務) Then
                                Continue For
                            End If
                        End If
                        ' In service-provision mode an office is listed if it handles either
                        ' 介護予防ケアマネジメント or 総合相談業務.
                        If fc.Isサービス提供モード = True Then
                            If Not j.GetTantoService(enサービス種類.介護予防ケアマネジメント) _
                            AndAlso Not j.GetTantoService(enサービス種類.総合相談業務) Then
                                Continue For
                            End If
                        End If
                        '-------------

                        If m認証.Is包括支援版 Then
                            ' In the 包括支援 edition under 居宅 mode, the company's own office is
                            ' inserted at index 1, directly after "(指定なし)", wherever it appears in
                            ' the loop. Other offices are added only if they are marked as
                            ' delegation targets, and their labels prefer the 総合相談業務 name.
                            If fc.Is居宅支援モード AndAlso mCashManager.Get自社情報().事業所番号 = j.事業所番号 Then
                                .Insert(1, New cComboData("" & j.事業所番号 & " " & CStr(IIf(j.GetTantoService(enサービス種類.総合相談業務), j.GetKobetuMeisyo(enサービス種類.総合相談業務), j.GetKobetuMeisyo(enサービス種類.介護予防ケアマネジメント))), j.PK_サービス事業者))
                            Else
                                If fc.Is居宅支援モード AndAlso Not j.詳細_介護予防居宅介護支援_委託先 Then
                                    Continue For
                                End If
                                .Add(New cComboData("" & j.事業所番号 & " " & CStr(IIf(j.GetTantoService(enサービス種類.総合相談業務), j.GetKobetuMeisyo(enサービス種類.総合相談業務), j.GetKobetuMeisyo(enサービス種類.介護予防ケアマネジメント))), j.PK_サービス事業者))
                            End If
                        Else
                            ' Outside the 包括支援 edition, 居宅 mode leaves out the company's own
                            ' office, and labels prefer the 介護予防ケアマネジメント name.
                            If fc.Is居宅支援モード AndAlso mCashManager.Get自社情報().事業所番号 = j.事業所番号 Then
                                Continue For
                            End If
                            .Add(New cComboData("" & j.事業所番号 & " " & CStr(IIf(j.GetTantoService(enサービス種類.介護予防ケアマネジメント), j.GetKobetuMeisyo(enサービス種類.介護予防ケアマネジメント), j.GetKobetuMeisyo(enサービス種類.総合相談業務))), j.PK_サービス事業者))
                        End If
                    Next j
                    '--これまで
                End With
                .cmb包括支援センター別指定.SelectedIndex = 0

                Call c統計情報.MakeCombo基準年月(.cmb対象年月, 0, Nothing)

                .chk支援事業所ごと.Checked = (PropIni_.PrintOption利用提供票別表_支援事業所ごと = True)
                .radioPdf事業所ごと.Checked = (PropIni_.PrintOption利用提供票別表_PDF支援事業所ごと = True)
                ' A care-manager order is restored only when ケアマネ名順Enabled is True. Otherwise any
                ' saved value other than 氏名順 selects insured-number order.
                If ケアマネ名順Enabled AndAlso (PropIni_.PrintOption利用提供票別表_一括印刷ソート順_ケアマネ = True) Then
                    .radioケアマネ名順.Checked = True
                Else
                    If PropIni_.PrintOption利用提供票別表_一括印刷ソート順_氏名Or被保険者番号 = en.印刷_ソート順.氏名順 Then
                        .radio名前順.Checked = True
                    Else
                        .radio被保番号順.Checked = True
                    End If
                End If
                ' For results, the provisional-plan checkbox is hidden and the exclusion checkbox
                ' moves up into its place, and the label text also covers 請求対象外.
                If Is実績 Then
                    .chkプランが暫定のとき印刷しない.Visible = False
                    .chk申請中請求対象外を除外.Top = .chkプランが暫定のとき印刷しない.Top
                Else
                    .chkプランが暫定のとき印刷しない.Visible = True
                    .chkプランが暫定のとき印刷しない.Checked = PropIni_.PrintOption利用提供票別表_プランが暫定のときは印刷しない
                End If
                .chk申請中請求対象外を除外.Text = If(Is実績, "申請中、その他、請求対象外を印刷しない", "申請中、その他を印刷しない")
            End With
        End If

        '事業所・時間順印刷指定は隠しに近い
        chk提供票を事業所_時間順に印刷.Visible = PropIni.IsDebug提供票印刷_サービス事業所_時間順
        ' The saved checked state is restored only when the same debug flag has made the checkbox
        ' visible.
        If PropIni.IsDebug提供票印刷_サービス事業所_時間順 Then chk提供票を事業所_時間順に印刷.Checked = PropIni.Is印刷_提供票_事業所_時間順

        ' **** 設定  ****
        PropRes.DlgPrintDate = fc.d日付関係.当日(False)
        PropRes.印刷設定_居宅サービス計画_枠外作成年月日 = Nothing
        ' Mode-specific defaults are chosen in this order: service provision, then facility types,
        ' then 居宅 results, then fax, then normal plan printing. The calendar, stamp, copy count
        ' and per-office flags set here are overwritten further down from PropIni.
        If fc.Isサービス提供モード Then
            ' 別表基本サービスのみ。（施設保険以外）
            PropRes.DlgPrintRiyohyo = False
            PropRes.DlgPrintTeikyohyo = True
            PropRes.DlgPrintRiyoBepyo = False
            PropRes.DlgPrintTeikyoBepyo = PropIni_.PrintOption利用提供票別表_提供モード_別表あり
            PropRes.DlgPrintCalendar = True
            PropRes.DlgPrintByJigyosyo = False

        ElseIf PropRes.IsSisetu_32_33_51 = True Then
            ' 施設４形態時
            PropRes.DlgPrintRiyohyo = False
            PropRes.DlgPrintTeikyohyo = True
            PropRes.DlgPrintRiyoBepyo = False
            PropRes.DlgPrintTeikyoBepyo = False
            PropRes.DlgPrintCalendar = False
            PropRes.DlgPrintByJigyosyo = False

        Else
            If Is実績 Then
                PropRes.DlgPrintRiyohyo = True
                PropRes.DlgPrintTeikyohyo = True
                PropRes.DlgPrintRiyoBepyo = True
                PropRes.DlgPrintTeikyoBepyo = True
                PropRes.DlgPrintCalendar = False
                PropRes.DlgPrintByJigyosyo = False
            ElseIf Me.IsFax送信モード Then
                PropRes.DlgPrintRiyohyo = False
                PropRes.DlgPrintTeikyohyo = True
                PropRes.DlgPrintRiyoBepyo = False
                PropRes.DlgPrintTeikyoBepyo = True
                PropRes.DlgPrintCalendar = False
                PropRes.DlgPrintByJigyosyo = False
            Else
                PropRes.DlgPrintRiyohyo = True
                PropRes.DlgPrintTeikyohyo = True
                PropRes.DlgPrintRiyoBepyo = True
                PropRes.DlgPrintTeikyoBepyo = True
                PropRes.DlgPrintCalendar = True
                PropRes.DlgPrintByJigyosyo = False
            End If
        End If


        ' In debug builds, defaults stored in the shared fields replace the four slip and table
        ' flags chosen above.
        If fc._IsDebug Then
            If IsDefaultSet Then
                PropRes.DlgPrintRiyohyo = IsDefault利用票印刷あり
                PropRes.DlgPrintRiyoBepyo = IsDefault利用票別表印刷あり
                PropRes.DlgPrintTeikyohyo = IsDefault提供票印刷あり
                PropRes.DlgPrintTeikyoBepyo = IsDefault提供票別表印刷あり
            End If
        End If

        ' Reset here, then replaced by the saved values further down in the With block.
        PropRes.DlgPrint利用提供票別表_印刷部数 = 0
        PropRes.DlgPrintStampBox = False


        ' The monthly schedule checkbox exists only for the plan tab under a debug flag. Fax mode
        ' leaves it unchecked.
        If PropIni.IsDebug_月間予定表印刷 AndAlso Run.MajorNo = en.タブボタン_番号.予定管理 Then
            chk月間予定表.Visible = True
            If IsFax送信モード = False Then chk月間予定表.Checked = PropIni.PrintOption月間予定表印刷
            chk月間予定表.Enabled = True
        Else
            chk月間予定表.Visible = False
            chk月間予定表.Enabled = False
        End If

        '---初期値設定----
        cmb指定事業所.Enabled = False
        cmb指定サービス.Enabled = False


        With Me
            .chkCalendar.Enabled = True


            ' ***** 設定 > 画面 *****
            .txtPrintDate._My日付 = PropRes.DlgPrintDate
            ' A null date leaves the outside-frame date box empty instead of assigning a null-date
            ' value.
            If mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                .txtWakugaiInsatuBi._My日付 = Nothing
            Else
                .txtWakugaiInsatuBi._My日付 = PropRes.印刷設定_居宅サービス計画_枠外作成年月日
            End If

            .chkTeikyohyo.Checked = PropRes.DlgPrintTeikyohyo
            .chkTeikyoBepyo.Checked = PropRes.DlgPrintTeikyoBepyo

            ' The usage-slip checkboxes are filled only in 居宅 mode; in service-provision mode they
            ' keep their designer state and are disabled below.
            If fc.Is居宅支援モード Then
                .chkRiyohyo.Checked = PropRes.DlgPrintRiyohyo
                .chkRiyoBepyo.Checked = PropRes.DlgPrintRiyoBepyo
            End If

            .chkYoboKaisu.Checked = PropRes.DlgPrintYoboKaisu
            If IsFax送信モード Then
                .chkCalendar.Checked = False
            Else
                ' Fax mode forces the calendar off. Otherwise the saved calendar option replaces
                ' the mode default chosen earlier.
                PropRes.DlgPrintCalendar = PropIni.PrintOptionCalendar
                .chkCalendar.Checked = PropRes.DlgPrintCalendar
            End If

            PropRes.DlgPrintStampBox = (PropIni.PrintOptionStamp = True)
            .chkOptRiyoran.Checked = PropRes.DlgPrintStampBox
            PropRes.DlgPrint利用提供票別表_印刷部数 = PropIni_.PrintOption利用提供票別表_印刷部数

            ' The saved copy count is clamped to combo index 0 to 9. For example, 0 gives index 0,
            ' 3 gives index 2, and 15 gives index 9.
            .cmbBusu.SelectedIndex = Math.Max(0, Math.Min(9, PropRes.DlgPrint利用提供票別表_印刷部数 - 1))

            PropRes.DlgPrintByJigyosyo = PropIni.PrintOptionJigyosyaSuCopies
            .chkOptJigyosya.Checked = PropRes.DlgPrintByJigyosyo
            ' When per-office printing is off, its two sub-options and the office/time-order
            ' option start disabled.
            If .chkOptJigyosya.Checked = False Then
                .radioJigyosyo_1.Enabled = False
                .radioJigyosyo_2.Enabled = False
                .chk提供票を事業所_時間順に印刷.Enabled = False
            End If


            PropRes.DlgPrintBy1CopyByJigyosyo = False
            ' Only the value read from PropIni remains, because the False assignment just above it
            ' is overwritten.
            PropRes.DlgPrintBy1CopyByJigyosyo = PropIni.PrintOptionJigyosyaSuSitei
            .radioJigyosyo_1.Checked = PropRes.DlgPrintBy1CopyByJigyosyo
            PropRes.DlgPrintOrderJigyosyo = False
            PropRes.DlgPrintOrderJigyosyo = PropIni.PrintOptionJigyosyaOrderSitei
            .radioJigyosyo_2.Checked = PropRes.DlgPrintOrderJigyosyo

            PropRes.DlgPrintKohi = PropIni.PrintOptionKohi
            .chkOptKohi.Checked = PropRes.DlgPrintKohi

            ' radioAmikake_1 is checked first, so any stored value other than 1 or 2 falls back to
            ' it. A value of 1 selects radioAmikake_2, and 2 selects radioAmikake_3.
            PropRes.DlgPrintAmikake = PropIni.PrintOptionAmikake
            .radioAmikake_1.Checked = True
            If PropRes.DlgPrintAmikake = 1 Then
                .radioAmikake_2.Checked = True
            ElseIf PropRes.DlgPrintAmikake = 2 Then
                .radioAmikake_3.Checked = True
            End If


            PropRes.DlgPrintSyurui99 = PropIni.PrintOptionNotSyurui99
            .chkSyurui99.Checked = PropRes.DlgPrintSyurui99

            PropRes.DlgPrintSakuseibi = False
            ' The creation-date group is enabled only when the saved option is on; otherwise both
            ' the checkbox and the group start off.
            If PropIni.PrintSakuseibi Then
                PropRes.DlgPrintSakuseibi = True
                .chk作成年月日有無.Checked = True
                .grp作成年月日.Enabled = True

            Else
                .chk作成年月日有無.Checked = False
                .grp作成年月日.Enabled = False
            End If

            .txt枠外作成日タイトル.Text = mCashManager.m初期値情報.利用票提供票_枠外作成年月日_タイトル
            PropRes.DlgPrintNotWakugaiSakuseibi = False
            ' The saved outside-frame option can only turn this flag on; the flag is reset to
            ' False just above.
            If PropIni.PrintWakugaiSakuseibi Then
                PropRes.DlgPrintNotWakugaiSakuseibi = True
                .chk枠外作成日なし.Checked = True
            End If


            PropRes.DlgPrintSenmonin = PropIni.PrintOptionSenmon
            .chkSenmon.Checked = PropRes.DlgPrintSenmonin

            '月一回サービスは実回数印刷出来ます
            PropRes.DlgPrintYoboKaisu = False
            If PropIni.Print月一サービス_実回数印刷 Then
                PropRes.DlgPrintYoboKaisu = True
                .chkYoboKaisu.Checked = True
            End If

            PropRes.DlgPrintCalendarNotPrintNintisyo = False
            If PropIni.Printカレンダ_認知症印刷抑止 Then
                PropRes.DlgPrintCalendarNotPrintNintisyo = True
                .chkCalendarMoji.Checked = True
            End If

            PropRes.DlgPrintNotPrintSeibetu = False
            If PropIni.Print性別表示しない Then
                PropRes.DlgPrintNotPrintSeibetu = True
                .chk性別表示有無.Checked = True
            End If


            PropRes.Is小多機能サービス種別表示 = False
            If PropIni.Print小多機能サービス種別表示 Then
                PropRes.Is小多機能サービス種別表示 = True
                .chk小多機能サービス種別非表示.Checked = True
            End If

            '実績報告書の返書[事業者から＞居宅へ]の為の、実績報告の印字
            .chk実施結果記入欄を印刷.Enabled = True
            .chk実施結果記入欄を印刷.Checked = PropIni.Is印刷_実績報告記入欄あり


            'form印刷 用の scope としての[プロパティ]
            PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷 = PropIni.PrintOption利用提供票_福祉用具で商品名を印刷
            .chk福祉用具に商品名を印刷.Enabled = True
            .chk福祉用具に商品名を印刷.Checked = PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷

            ' Service-provision mode hides the designated-office choice, so only per-service or
            ' all-services-on-one-sheet can be chosen. Each mode reads its own saved preference.
            If fc.Isサービス提供モード Then
                If PropIni_.PrintOptionサービス種類毎に印刷_提供 Then
                    Me.radio提供票印刷_サービス毎.Checked = True
                Else
                    Me.radio提供票印刷_全サービス一枚.Checked = True
                End If
                Me.radio提供票印刷_指定事業所のみ.Visible = False
                Me.cmb指定事業所.Visible = False
            Else
                If PropIni_.PrintOptionサービス種類毎に印刷_支援 Then
                    Me.radio提供票印刷_サービス毎.Checked = True
                Else
                    Me.radio提供票印刷_全サービス一枚.Checked = True
                End If
            End If

            ' In service-provision mode the copy-count combo is disabled in both branches. For
            ' results, almost every plan-side option is disabled as well.
            If fc.Isサービス提供モード Then
                If Is実績 Then
                    .chk月間予定表.Enabled = False
                    .chkCalendar.Enabled = False
                    .chkRiyohyo.Enabled = False
                    .chkRiyoBepyo.Enabled = False
                    .chkOptJigyosya.Enabled = False '事業所あてプチ＋
                    .chk提供票を事業所_時間順に印刷.Enabled = False
                    .radioJigyosyo_1.Enabled = False
                    .radioJigyosyo_2.Enabled = False
                    .cmbBusu.Enabled = False
                    .lbl印刷部数.ForeColor = Color.Gray
                    .chkSyurui99.Visible = True
                    .txt枠外作成日タイトル.Enabled = False
                    .lbl枠外作成年月日タイトル.Enabled = False
                    .chk枠外作成日なし.Enabled = False
                Else
                    .chk月間予定表.Enabled = True
                    .chkCalendar.Enabled = True
                    .chkTeikyohyo.Enabled = True
                    .chkTeikyoBepyo.Enabled = True
                    .chkRiyohyo.Enabled = False
                    .chkRiyoBepyo.Enabled = False

                    .chkOptJigyosya.Enabled = True '事業所あてプチ＋
                    .chk提供票を事業所_時間順に印刷.Enabled = True
                    .cmbBusu.Enabled = False
                    .lbl印刷部数.ForeColor = Color.Gray

                End If


                '-------------------------------
                If .chkTeikyoBepyo.Checked Then
                    .chkOptKohi.Enabled = True
                Else
                    .chkOptKohi.Enabled = False
                End If


            Else
                ' In 居宅 mode for results, only the monthly schedule and the calendar are disabled.
                If Is実績 Then
                    .chk月間予定表.Enabled = False
                    .chkCalendar.Enabled = False

                End If
            End If


            Dim AryWorker() As FCLib.cComboData
            AryWorker = mCashManager.Get職員_氏名リスト(True, True, False)

            ' cmbTanto2 starts with a blank entry so that no staff member need be chosen; the
            ' staff list follows it.
            .cmbTanto2.Items.Add(New cComboData("", ""))
            If fc.Is小規模多機能版_認証済み Then
                .chk小多機能サービス種別非表示.Visible = True
            Else
                .chk小多機能サービス種別非表示.Visible = False
            End If

            For i As Integer = 0 To AryWorker.Length - 1
                .cmbTanto2.Items.Add(AryWorker(i))
            Next

            ' Fax mode forces and locks the settings. 居宅 mode keeps the provision table on, and
            ' service mode keeps the provision slip on with one output per support office. Both
            ' modes lock per-office output in office order.
            If IsFax送信モード Then
                If fc.Is居宅支援モード Then
                    chkTeikyoBepyo.Checked = True
                    chkTeikyoBepyo.Enabled = False
                    chk提供票を事業所_時間順に印刷.Enabled = True
                Else
                    chkTeikyohyo.Checked = True
                    chkTeikyohyo.Enabled = False
                    chk支援事業所ごと.Checked = True
                    chk支援事業所ごと.Enabled = False
                End If
                chkOptJigyosya.Checked = True
                chkOptJigyosya.Enabled = False
                radioJigyosyo_2.Checked = True
                radioJigyosyo_2.Enabled = False
                radioJigyosyo_1.Enabled = False
            End If
            Me.chk別表に償還払いの時文言印刷.Checked = PropIni_.PrintOption別表_償還払い時の文言印刷


        End With

        ' ***** 設定 > 画面 *****
        radio個人情報保護_なし.Checked = PropIni.PrintOption個人情報印刷抑止 = FCLib.en.印刷_セキュリティ考慮.なし
        radio個人情報保護_虫食い.Checked = PropIni.PrintOption個人情報印刷抑止 = FCLib.en.印刷_セキュリティ考慮.虫食い
        radio個人情報保護_塗り潰し.Checked = PropIni.PrintOption個人情報印刷抑止 = FCLib.en.印刷_セキュリティ考慮.塗り潰し

        ' Cleared last, after every control has been given its initial value.
        mIsCreate = False
    End Sub


End Class
