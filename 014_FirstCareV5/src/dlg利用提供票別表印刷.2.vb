' Reads the print-options dialog for the usage/provision slips and their attached tables, checks
' the choices, and copies them into the print class, the per-run result settings
' (PropRes/PropRes_) and the saved ini settings (PropIni/PropIni_). The OK handler calls
' ApplySettings first. In batch mode, a failed check or a declined confirmation sets Is一括印刷_取消し
' instead of returning a value, and the handler reads that flag to keep the dialog open.
' Batch-only options are applied before the options common to both modes. Cancel only sets the
' dialog result.
Option Strict On
Option Explicit On
Imports System.Linq

Imports VB = Microsoft.VisualBasic
Imports FCLib
Imports FirstCareV5.PrintOption
Imports System.Text


Partial Public Class dlg利用提供票別表印刷
    Inherits System.Windows.Forms.Form

    Friend WithEvents grp個人情報印刷 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents grp提供票印刷単位 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' When this is checked, ApplySettings takes the printed office from cmb指定サービス instead of
    ''' cmb指定事業所.
    ''' </summary>
    Friend WithEvents radio提供票印刷_指定サービスのみ As System.Windows.Forms.RadioButton

#Region "✔一覧表示"
    Public Property 月間個人事業所サービス情報リスト As 事業所サービス情報()

    ''' <summary>
    ''' If ApplySettings set the cancel flag on a modal dialog, the flag is cleared and the handler
    ''' returns without a DialogResult, so the user can correct the input. In batch mode the form is
    ''' not closed here; only the DialogResult is set.
    ''' </summary>
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ApplySettings()
        If Me.Modal AndAlso Is一括印刷_取消し = True Then
            Is一括印刷_取消し = False
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        If mIs一括印刷 = False Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' In batch mode, any failed check or declined prompt returns before the settings code runs, so
    ''' nothing below is changed. The common settings from the date fields onward run in both batch
    ''' and single mode.
    ''' </summary>
    Public Sub ApplySettings()
        With Me
            If mIs一括印刷 = True Then
                ' When users are limited, one of the two care-type radios must be chosen.
                ' Otherwise the run is cancelled with a message.
                If .chk利用者の限定.Checked Then
                    If .radio介護給付のみ.Checked = False AndAlso .radio介護予防のみ.Checked = False Then
                        MsgBox("「介護給付のみ」か「介護予防のみ」を選択してください")
                        Is一括印刷_取消し = True
                        Exit Sub
                    End If
                End If

                If .cmb対象年月.SelectedItem Is Nothing Then
                    MsgBox("対象年月を選択してください")
                    Is一括印刷_取消し = True
                    Exit Sub
                End If

                ' For a FAX run whose shading option is not "なし" (radioAmikake_3), the user is
                ' warned. Choosing the first button switches the radio to "なし", and the shading
                ' mapping further down then stores 2.
                If IsFax送信モード Then
                    If radioAmikake_3.Checked = False Then
                        Dim strMsg As StringBuilder
                        Dim strAmikakeShitei As String = If(radioAmikake_1.Checked, radioAmikake_1.Text, radioAmikake_2.Text)

                        strMsg = New StringBuilder
                        strMsg.AppendFormat("網掛け指定を「{0}」で印刷しようとしています。", strAmikakeShitei).AppendLine()
                        strMsg.AppendLine()
                        strMsg.Append("FAX送信の場合は送信先で印刷できない場合があります。")

                        Using dlg As New TwoButtonMsgBox("網掛け指定の確認" _
                                                       , strMsg.ToString _
                                                       , "「なし」にして印刷" _
                                                       , "このまま印刷" _
                                                       , True)
                            dlg.ShowDialog()

                            Select Case True
                                Case dlg.Button1Selected
                                    radioAmikake_3.Checked = True
                                    Exit Select
                                Case Else
                                    Exit Select
                            End Select
                        End Using
                    End If
                End If

                ' User-specified printing with an empty selected-user key is treated the same as
                ' printing for all users, so it asks for the same confirmation.
                If (.radio利用者指定印刷.Checked AndAlso mFirstCare_共通情報.Selected利用者Key = "") OrElse .Radio全利用者一括印刷.Checked Then
                    If MsgBox("利用者全員が指定されました。印刷に時間がかかる可能性がありますが、よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        Is一括印刷_取消し = True
                        Exit Sub
                    End If
                End If

                ' Index 0 of the staff combo means all staff, as the message shows. The
                ' confirmation is only shown in that case, and because AndAlso short-circuits, it
                ' is asked only when the first two conditions hold.
                If .radio担当者分一括印刷.Checked AndAlso 0 = .cmb担当者別指定.SelectedIndex AndAlso MsgBox("担当者全員が指定されました。印刷に時間がかかる可能性がありますが、よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Is一括印刷_取消し = True
                    Exit Sub
                End If

                If .radio包括支援センター分一括印刷.Checked AndAlso 0 = .cmb包括支援センター別指定.SelectedIndex AndAlso MsgBox("全支援事業所が指定されました。印刷に時間がかかる可能性がありますが、よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Is一括印刷_取消し = True
                    Exit Sub
                End If


                ' Each key or code is written only when its radio is checked. When the radio is
                ' off, the print class keeps whatever value it held before.
                c印刷_利用提供票_別表.一括印刷_Is利用者指定 = .radio利用者指定印刷.Checked
                If c印刷_利用提供票_別表.一括印刷_Is利用者指定 Then
                    c印刷_利用提供票_別表.一括印刷_利用者指定時のKey = mFirstCare_共通情報.Selected利用者Key
                End If

                c印刷_利用提供票_別表.一括印刷_Is担当者指定 = .radio担当者分一括印刷.Checked
                If c印刷_利用提供票_別表.一括印刷_Is担当者指定 Then
                    c印刷_利用提供票_別表.一括印刷_担当者指定時のCode = DirectCast(.cmb担当者別指定.SelectedItem, cComboData).内部キー
                End If

                c印刷_利用提供票_別表.一括印刷_Is包括支援センター指定 = .radio包括支援センター分一括印刷.Checked
                If c印刷_利用提供票_別表.一括印刷_Is包括支援センター指定 Then
                    c印刷_利用提供票_別表.一括印刷_包括支援センター指定時のFK_事業所 = DirectCast(.cmb包括支援センター別指定.SelectedItem, cComboData).内部キー
                End If

                ' The limit flag is true for any radio other than 限定なし. The care-only and
                ' prevention-only flags are copied from their own radios.
                c印刷_利用提供票_別表.一括印刷_Is利用者の限定 = Not .Radio限定なし.Checked
                c印刷_利用提供票_別表.一括印刷_Is利用者_居宅のみ = .radio介護給付のみ.Checked
                c印刷_利用提供票_別表.一括印刷_Is利用者_予防のみ = .radio介護予防のみ.Checked

                c印刷_利用提供票_別表.一括印刷_Is申請中請求対象外を除外 = .chk申請中請求対象外を除外.Checked

                ' The selected month's internal key is turned into a date with DateJp.CDate. The
                ' empty-selection check above guarantees SelectedItem is set here.
                c印刷_利用提供票_別表.一括印刷_対象年月_YMD = DateJp.CDate(DirectCast(.cmb対象年月.SelectedItem, cComboData).内部キー)
                c印刷_利用提供票_別表.一括印刷_ソート支援事業所ごと = .chk支援事業所ごと.Checked
                PropIni_.PrintOption利用提供票別表_支援事業所ごと = .chk支援事業所ごと.Checked

                ' The care-manager sort choice is saved only while that option is enabled.
                If ケアマネ名順Enabled Then
                    PropIni_.PrintOption利用提供票別表_一括印刷ソート順_ケアマネ = .radioケアマネ名順.Checked
                End If

                ' Sort priority is care-manager order, then name order, with insured-number order
                ' as the fallback. Only a name or number choice is saved to the ini, so a
                ' care-manager choice leaves that saved value as it was.
                If .radioケアマネ名順.Checked Then
                    c印刷_利用提供票_別表.一括印刷_ソート順 = en.印刷_ソート順.ケアマネ名順
                Else
                    If .radio名前順.Checked Then
                        c印刷_利用提供票_別表.一括印刷_ソート順 = en.印刷_ソート順.氏名順
                    Else
                        c印刷_利用提供票_別表.一括印刷_ソート順 = en.印刷_ソート順.被保険者番号順
                    End If
                    PropIni_.PrintOption利用提供票別表_一括印刷ソート順_氏名Or被保険者番号 = c印刷_利用提供票_別表.一括印刷_ソート順
                End If

                Dim isPDF事業所ごと As Boolean

                ' The per-office PDF flag comes from radioPdf事業所ごと in service-provision mode and
                ' from chkOptJigyosya otherwise. The same value is set on the print class and
                ' saved.
                If fc.Isサービス提供モード Then
                    isPDF事業所ごと = .radioPdf事業所ごと.Checked
                Else
                    isPDF事業所ごと = chkOptJigyosya.Checked
                End If

                c印刷_利用提供票_別表.一括印刷_PDF事業所ごと = isPDF事業所ごと
                PropIni_.PrintOption利用提供票別表_PDF支援事業所ごと = isPDF事業所ごと

                c印刷_利用提供票_別表.一括印刷_Isプランが暫定は印刷しない = .chkプランが暫定のとき印刷しない.Checked
                PropIni_.PrintOption利用提供票別表_プランが暫定のときは印刷しない = .chkプランが暫定のとき印刷しない.Checked

            End If

            PropRes.DlgPrintDate = .txtPrintDate._My日付
            PropRes.印刷設定_居宅サービス計画_枠外作成年月日 = .txtWakugaiInsatuBi._My日付
            PropRes.印刷設定_枠外作成日タイトル = .txt枠外作成日タイトル.Text

            ' This runs after the title text is stored in PropRes.
            Save枠外作成日タイトル()
            PropRes.DlgPrintSakuseibi = .chk作成年月日有無.Checked
            PropIni.PrintSakuseibi = PropRes.DlgPrintSakuseibi

            PropRes.DlgPrintNotWakugaiSakuseibi = .chk枠外作成日なし.Checked
            PropIni.PrintWakugaiSakuseibi = PropRes.DlgPrintNotWakugaiSakuseibi

            PropRes.DlgPrintRiyohyo = .chkRiyohyo.Checked
            PropRes.DlgPrintTeikyohyo = .chkTeikyohyo.Checked
            PropRes.DlgPrintRiyoBepyo = .chkRiyoBepyo.Checked
            PropRes.DlgPrintTeikyoBepyo = .chkTeikyoBepyo.Checked

            If fc.Isサービス提供モード = True Then
                PropIni_.PrintOption利用提供票別表_提供モード_別表あり = PropRes.DlgPrintTeikyoBepyo
            End If

            PropRes.DlgPrintCalendar = .chkCalendar.Checked
            ' This value is stored as a string via CStr, unlike most of the Boolean ini options
            ' here.
            PropIni.PrintOptionCalendar = CStr(PropRes.DlgPrintCalendar)

            ' The default slip selections are recorded only in debug mode.
            If fc._IsDebug Then
                IsDefault利用票印刷あり = PropRes.DlgPrintRiyohyo
                IsDefault利用票別表印刷あり = PropRes.DlgPrintRiyoBepyo
                IsDefault提供票印刷あり = PropRes.DlgPrintTeikyohyo
                IsDefault提供票別表印刷あり = PropRes.DlgPrintTeikyoBepyo
                IsDefaultSet = True
            End If

            ' A disabled checkbox leaves the earlier monthly-schedule values untouched.
            If .chk月間予定表.Enabled Then
                PropRes.DlgPrint月間予定表 = .chk月間予定表.Checked
                PropIni.PrintOption月間予定表印刷 = PropRes.DlgPrint月間予定表
            End If

            ' The copy count defaults to 1 and is replaced by the selected item parsed with
            ' fc.ToInt, if there is one. The result is also saved to the ini.
            PropRes.DlgPrint利用提供票別表_印刷部数 = 1
            If .cmbBusu.SelectedItem IsNot Nothing Then
                PropRes.DlgPrint利用提供票別表_印刷部数 = fc.ToInt(CStr(.cmbBusu.SelectedItem), False)
            End If
            PropIni_.PrintOption利用提供票別表_印刷部数 = PropRes.DlgPrint利用提供票別表_印刷部数


            PropRes.DlgPrintYoboKaisu = .chkYoboKaisu.Checked
            PropIni.Print月一サービス_実回数印刷 = PropRes.DlgPrintYoboKaisu

            PropRes.DlgPrintCalendarNotPrintNintisyo = .chkCalendarMoji.Checked
            PropIni.Printカレンダ_認知症印刷抑止 = PropRes.DlgPrintCalendarNotPrintNintisyo

            PropRes.DlgPrintNotPrintSeibetu = .chk性別表示有無.Checked
            PropIni.Print性別表示しない = PropRes.DlgPrintNotPrintSeibetu

            PropRes.DlgPrintByJigyosyo = .chkOptJigyosya.Checked

            PropRes.Is小多機能サービス種別表示 = .chk小多機能サービス種別非表示.Checked
            PropIni.Print小多機能サービス種別表示 = PropRes.Is小多機能サービス種別表示

            ' This is reset to False on every call, so office/time ordering applies only while
            ' printing by office. The ini value is updated only in that case.
            c印刷_利用提供票_別表.提供票印刷_事業所_時間順 = False
            If PropRes.DlgPrintByJigyosyo Then
                c印刷_利用提供票_別表.提供票印刷_事業所_時間順 = .chk提供票を事業所_時間順に印刷.Checked
                PropIni.Is印刷_提供票_事業所_時間順 = .chk提供票を事業所_時間順に印刷.Checked
            End If

            PropIni.Is印刷_実績報告記入欄あり = .chk実施結果記入欄を印刷.Checked

            ' Putting all services on one page is true for either the all-services radio or the
            ' designated-office radio. The ini stores the inverse, per service type, under a
            ' separate key for each mode.
            PropRes_.DlgPrintAllServicesInPage = (.radio提供票印刷_全サービス一枚.Checked OrElse .radio提供票印刷_指定事業所のみ.Checked)
            If fc.Isサービス提供モード Then
                PropIni_.PrintOptionサービス種類毎に印刷_提供 = Not PropRes_.DlgPrintAllServicesInPage
            Else
                PropIni_.PrintOptionサービス種類毎に印刷_支援 = Not PropRes_.DlgPrintAllServicesInPage
            End If

            ' This defaults to a new ComboJigyosyo, which is replaced only when a designated
            ' office or service radio is checked and its combo has a selection (SelectedIndex >=
            ' 0).
            c印刷_利用提供票_別表.提供票や別表で指定事業所のみ印刷_事業所情報 = New ComboJigyosyo
            If .radio提供票印刷_指定事業所のみ.Checked AndAlso .cmb指定事業所.SelectedIndex >= 0 Then
                c印刷_利用提供票_別表.提供票や別表で指定事業所のみ印刷_事業所情報 = DirectCast(.cmb指定事業所.SelectedItem, ComboJigyosyo)
            ElseIf .radio提供票印刷_指定サービスのみ.Checked AndAlso .cmb指定サービス.SelectedIndex >= 0 Then
                c印刷_利用提供票_別表.提供票や別表で指定事業所のみ印刷_事業所情報 = DirectCast(.cmb指定サービス.SelectedItem, ComboJigyosyo)
            End If

            ' Both branches map radioJigyosyo_1 to the one-copy-per-office flag and
            ' radioJigyosyo_2 to the office-order flag. Only the branch for other modes also saves
            ' chkOptJigyosya as JigyosyaSuCopies.
            If (fc.Isサービス提供モード And Is実績) Then
                'サ提の場合
                If (.radioJigyosyo_1.Checked) Then
                    PropIni.PrintOptionJigyosyaSuSitei = True
                    PropRes.DlgPrintBy1CopyByJigyosyo = True
                Else
                    PropIni.PrintOptionJigyosyaSuSitei = False
                    PropRes.DlgPrintBy1CopyByJigyosyo = False
                End If

                If (.radioJigyosyo_2.Checked) Then
                    PropIni.PrintOptionJigyosyaOrderSitei = True
                    PropRes.DlgPrintOrderJigyosyo = True
                Else
                    PropIni.PrintOptionJigyosyaOrderSitei = False
                    PropRes.DlgPrintOrderJigyosyo = False
                End If
            Else
                '支援から実績の場合
                PropIni.PrintOptionJigyosyaSuCopies = chkOptJigyosya.Checked
                If (.radioJigyosyo_1.Checked) Then
                    PropIni.PrintOptionJigyosyaSuSitei = True
                    PropRes.DlgPrintBy1CopyByJigyosyo = True
                Else
                    PropIni.PrintOptionJigyosyaSuSitei = False
                    PropRes.DlgPrintBy1CopyByJigyosyo = False
                End If
                If (.radioJigyosyo_2.Checked) Then
                    PropIni.PrintOptionJigyosyaOrderSitei = True
                    PropRes.DlgPrintOrderJigyosyo = True
                Else
                    PropIni.PrintOptionJigyosyaOrderSitei = False
                    PropRes.DlgPrintOrderJigyosyo = False
                End If
            End If


            PropRes.DlgPrintSyurui99 = .chkSyurui99.Checked
            PropIni.PrintOptionNotSyurui99 = CStr(PropRes.DlgPrintSyurui99)

            PropRes.DlgPrintSenmonin = .chkSenmon.Checked
            PropIni.PrintOptionSenmon = PropRes.DlgPrintSenmonin

            PropRes.DlgPrintStampBox = .chkOptRiyoran.Checked
            PropIni.PrintOptionStamp = .chkOptRiyoran.Checked

            PropRes.DlgPrintKohi = .chkOptKohi.Checked
            ' The public-expense option is applied to this run in every mode, but it is saved only
            ' outside service-provision mode with actuals.
            If Not (fc.Isサービス提供モード And Is実績) Then
                PropIni.PrintOptionKohi = .chkOptKohi.Checked
            End If

            ' The shading radios map to 0, 1 and 2 in order. If none is checked, both PropRes and
            ' the ini keep their previous values.
            If .radioAmikake_1.Checked Then
                PropRes.DlgPrintAmikake = 0
                PropIni.PrintOptionAmikake = CStr(PropRes.DlgPrintAmikake)
            ElseIf .radioAmikake_2.Checked Then
                PropRes.DlgPrintAmikake = 1
                PropIni.PrintOptionAmikake = CStr(PropRes.DlgPrintAmikake)
            ElseIf .radioAmikake_3.Checked Then
                PropRes.DlgPrintAmikake = 2
                PropIni.PrintOptionAmikake = CStr(PropRes.DlgPrintAmikake)
            End If

            ' These are cleared first so that no earlier care manager carries over. With a staff
            ' item selected, the name is the family and given name joined by a space. The
            ' specialist number, with a trailing space, is filled in only when chkSenmon is
            ' unchecked.
            PropRes.DlgPrintSelTantosya = ""
            PropRes.DlgPrintケアマネ_氏名 = ""
            PropRes.DlgPrintケアマネ_専門員番号 = ""
            If .cmbTanto2.SelectedItem IsNot Nothing Then
                Dim dat As cデータ_ログイン = mCashManager.Get職員情報(DirectCast(.cmbTanto2.SelectedItem, cComboData).内部キー)
                PropRes.DlgPrintケアマネ_氏名 = dat.Sei & " " & dat.Mei
                If PropRes.DlgPrintSenmonin = False Then
                    PropRes.DlgPrintケアマネ_専門員番号 = dat.SenmonCode & " "
                End If
            End If

            PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷 = .chk福祉用具に商品名を印刷.Checked
            PropIni.PrintOption利用提供票_福祉用具で商品名を印刷 = PropRes.DlgPrint利用提供票_福祉用具で商品名を印刷

            ' If none of the three privacy radios is checked, the saved value is left as it was,
            ' and PropRes still copies that saved value on the next line.
            If (radio個人情報保護_なし.Checked = True) Then
                PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.デフォルト
            ElseIf (radio個人情報保護_虫食い.Checked = True) Then
                PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.虫食い
            ElseIf (radio個人情報保護_塗り潰し.Checked = True) Then
                PropIni.PrintOption個人情報印刷抑止 = en.印刷_セキュリティ考慮.黒塗り
            End If
            PropRes.IsDlgPrintSecretType = PropIni.PrintOption個人情報印刷抑止

            ' The cover-sheet output is forced off outside FAX mode. In FAX mode it is left as
            ' already set on the print class.
            If IsFax送信モード = False Then
                c印刷_利用提供票_別表.送信票出力 = False
            End If


            PropIni_.PrintOption別表_償還払い時の文言印刷 = .chk別表に償還払いの時文言印刷.Checked

        End With
    End Sub

    ''' <summary>
    ''' As with OK, the form closes itself only outside batch mode. The caller reads the Cancel
    ''' result, and no settings are applied.
    ''' </summary>
    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        If mIs一括印刷 = False Then
            Me.Close()
        End If
    End Sub


#End Region
End Class
