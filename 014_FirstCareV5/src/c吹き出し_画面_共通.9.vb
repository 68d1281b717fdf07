' Compares what the user picks on a popup screen with the facility's default settings, shows a
' tooltip about the facility's service area, applies weekday selections to the calendar and shows
' the unit count. Check事業所情報_サービス提供体制や中山間地域関連 is called with the control that changed. It first
' looks up the billing record from スケジュール_請求_基本 and then runs only the block whose control equals
' the sender. Each block warns through ShowMsg only when the new setting differs from the matching
' 事業所情報デフォルト値_ value and jjv2 is not Nothing. Clicking a weekday button updates the calendar's
' selected-day list before InvokeScreen2Data runs, so that call sees the new days.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.mAdo

Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本

    ''' <summary>
    ''' Called with the control that just changed. Each If below compares sender with one specific
    ''' control, so one call runs only the block or blocks for that control, and a selection that
    ''' matches the default shows nothing.
    ''' </summary>
    Public Sub Check事業所情報_サービス提供体制や中山間地域関連(sender As Object)
        ' While IsScreen2Dataの処理中 is set, no check runs and no message can appear.
        If IsScreen2Dataの処理中 Then Exit Sub

        '基本情報
        '  事業所情報　サービス提供体制強化加算実施区分/中山間地域

        If sender Is Nothing Then Exit Sub

        ' Compares only the first character of the default with "2". For example, a default that
        ' starts with "1" makes ticking the box show the warning, and the message quotes the whole
        ' default string.
        If sender.Equals(画面_サービス提供強化加算) Then
            If 画面_サービス提供強化加算.Checked Then
                If "2" <> Mid(事業所情報デフォルト値_サービス提供体制強化加算, 1, 1) Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「サービス提供体制強化加算(" & 事業所情報デフォルト値_サービス提供体制強化加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        ' Fetched before any sender test, so every call reads the billing record even when sender
        ' matches none of the blocks that use it. Mid(sd.サービス種類, 1, 2) gives the two-character
        ' service-type prefix passed to the is... helpers.
        Dim sd As c請求_基本 = スケジュール_請求_基本()
        If sender.Equals(画面_サービス提供強化加算_Ⅰイ) Then
            If 画面_サービス提供強化加算_Ⅰイ.Checked Then
                ' The helper decides from the service-type prefix and the facility default whether
                ' tier Ⅰイ agrees. The message shows the default converted by f_convert... instead
                ' of the raw string, unlike the plain check above.
                If isサービス提供体制強化加算_Ⅰイ(Mid(sd.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「サービス提供体制強化加算(" & f_convertサービス提供体制強化加算_事業所の加算名からコードの加算名(事業所情報デフォルト値_サービス提供体制強化加算) & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_サービス提供強化加算_Ⅰロ) Then
            If 画面_サービス提供強化加算_Ⅰロ.Checked Then
                If isサービス提供体制強化加算_Ⅰロ(Mid(sd.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「サービス提供体制強化加算(" & f_convertサービス提供体制強化加算_事業所の加算名からコードの加算名(事業所情報デフォルト値_サービス提供体制強化加算) & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_サービス提供強化加算_Ⅱ) Then
            If 画面_サービス提供強化加算_Ⅱ.Checked Then
                If isサービス提供体制強化加算_Ⅱ(Mid(sd.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「サービス提供体制強化加算(" & f_convertサービス提供体制強化加算_事業所の加算名からコードの加算名(事業所情報デフォルト値_サービス提供体制強化加算) & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_サービス提供強化加算_Ⅲ) Then
            If 画面_サービス提供強化加算_Ⅲ.Checked Then
                If isサービス提供体制強化加算_Ⅲ(Mid(sd.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「サービス提供体制強化加算(" & f_convertサービス提供体制強化加算_事業所の加算名からコードの加算名(事業所情報デフォルト値_サービス提供体制強化加算) & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        ' Same first-character test against "2" as the 強化加算 box, applied to the facility's 中山間地域
        ' default.
        If sender.Equals(画面_中山間地域事業所) Then
            If 画面_中山間地域事業所.Checked Then
                If "2" <> Mid(事業所情報デフォルト値_中山間地域事業所, 1, 1) Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「中山間地域(" & 事業所情報デフォルト値_中山間地域事業所 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_中山間地域利用者) Then
            If 画面_中山間地域利用者.Checked Then
                ' Uses a precomputed Boolean rather than a code string, so the message has no
                ' value to quote.
                If 事業所情報デフォルト値_Is中山間地域利用者 = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報のサービス提供地域外の「中山間地域居住 利用者」ではありません。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        ' Choosing "none" for the reduction warns when the default converts to a number above 1 or
        ' starts with a, b or c in either case. Examples: "2" warns, "1" does not, and "B..."
        ' warns because LCase lowers the first character before comparing.
        If sender.Equals(画面_減算指定_なし) Then
            If 画面_減算指定_なし.Checked Then
                If (1 < ToInt(事業所情報デフォルト値_減算指定, False)) OrElse LCase(Mid(事業所情報デフォルト値_減算指定, 1, 1)) = "a" OrElse
                    LCase(Mid(事業所情報デフォルト値_減算指定, 1, 1)) = "b" OrElse
                    LCase(Mid(事業所情報デフォルト値_減算指定, 1, 1)) = "c" Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「職員欠員(" & 事業所情報デフォルト値_減算指定 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_短期_居住の種類) Then
            ' The residence type is the internal key of the selected combo item, converted to an
            ' integer; keys 1 and 2 and keys 3 and 4 are treated as pairs below.
            Dim i居住の種類 As Integer = ToInt(CType(画面_短期_居住の種類.SelectedItem, cComboData).内部キー, False)
            Dim isユニットケア体制整備 As Boolean = False
            ' Each schedule-type test sets the unit-care flag from its own list of 施設区分 codes, and
            ' a record of none of these types leaves it False. Examples: 施設区分 "4" on 短期生活 gives
            ' True, and "C..." on 短期医療 gives True through the first-character test.
            If TypeOf sd Is c月間スケジュール21_短期生活 Then
                isユニットケア体制整備 = ((3 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (4 = ToInt(事業所情報デフォルト値_施設区分, False)))
            End If
            If TypeOf sd Is c月間スケジュール23_短期医療 Then
                isユニットケア体制整備 = ((6 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (7 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse
                                    (8 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (Mid(事業所情報デフォルト値_施設区分, 1, 1) = "C"))
            End If
            If TypeOf sd Is c月間スケジュール24_予防短期生活 Then
                isユニットケア体制整備 = ((3 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (4 = ToInt(事業所情報デフォルト値_施設区分, False)))
            End If
            If TypeOf sd Is c月間スケジュール26_予防短期医療 Then
                isユニットケア体制整備 = ((6 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (7 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse
                                    (8 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (Mid(事業所情報デフォルト値_施設区分, 1, 1) = "C"))
            End If

            If TypeOf sd Is c月間スケジュール2A_短期介護院 Then
                isユニットケア体制整備 = ((3 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (4 = ToInt(事業所情報デフォルト値_施設区分, False)))
            End If
            If TypeOf sd Is c月間スケジュール2B_予防短期介護院 Then
                isユニットケア体制整備 = ((6 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (7 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse
                                    (8 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (Mid(事業所情報デフォルト値_施設区分, 1, 1) = "C"))
            End If

            ' The 老健 types use a different set of codes (2, 6 and 8) from the other short-stay
            ' types.
            If TypeOf sd Is cNew月間スケジュール22_短期老健 Then
                isユニットケア体制整備 = ((2 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (6 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (8 = ToInt(事業所情報デフォルト値_施設区分, False)))
            End If
            If TypeOf sd Is cNew月間スケジュール25_予防短期老健 Then
                isユニットケア体制整備 = ((2 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (6 = ToInt(事業所情報デフォルト値_施設区分, False)) OrElse (8 = ToInt(事業所情報デフォルト値_施設区分, False)))
            End If

            If 1 = i居住の種類 OrElse 2 = i居住の種類 Then
                If isユニットケア体制整備 Then
                    If jjv2 IsNot Nothing Then
                    End If
                End If
            End If
            If 3 = i居住の種類 OrElse 4 = i居住の種類 Then
                If isユニットケア体制整備 = False Then
                    If jjv2 IsNot Nothing Then
                    End If
                End If
            End If

            ' The facility-category warning is raised only for the 短期生活 types, and only when 施設区分
            ' is 2 or 4. It fires when residence key 1 or 2 meets a True unit-care flag, or key 3
            ' or 4 meets False. Example: 施設区分 4 gives True, so choosing key 1 warns; 施設区分 2 gives
            ' False, so choosing key 3 warns.
            If TypeOf sd Is c月間スケジュール21_短期生活 OrElse
                    TypeOf sd Is c月間スケジュール24_予防短期生活 Then
                If ToInt(事業所情報デフォルト値_施設区分, False) = 2 OrElse ToInt(事業所情報デフォルト値_施設区分, False) = 4 Then
                    If ((1 = i居住の種類 OrElse 2 = i居住の種類) AndAlso
                     isユニットケア体制整備 = True) OrElse
                       ((3 = i居住の種類 OrElse 4 = i居住の種類) AndAlso
                     isユニットケア体制整備 = False) Then
                        If jjv2 IsNot Nothing Then
                            ShowMsg("事業所情報の「施設等の区分(" & 事業所情報デフォルト値_施設区分 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
        End If

        ' The sense is reversed here: the warning comes when the "not in place" box is cleared
        ' while the default is anything but 2.
        If sender.Equals(画面_短期_ユニットケア未体制) Then
            If 画面_短期_ユニットケア未体制.Checked = False Then
                If ToInt(事業所情報デフォルト値_ユニットケア体制未整備, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「ユニットケア体制(" & 事業所情報デフォルト値_ユニットケア体制未整備 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_短期_夜勤職員の勤務条件_基準型) Then
            If 画面_短期_夜勤職員の勤務条件_基準型.Checked Then
                If ToInt(事業所情報デフォルト値_夜勤職員の勤務条件が基準外, False) <> 1 Then

                    If jjv2 IsNot Nothing Then
                        ' The warning is suppressed for service kind 23, or a service-type prefix
                        ' of "2A", when the service name contains "特定" (InStr returns 0 when it
                        ' does not). Every other schedule gets the message.
                        If ((sd.intサービス種類 = 23) OrElse
                    (Mid(sd.サービス種類.ToString, 1, 2) = "2A")) AndAlso
                        (0 < InStr(sd.サービス名称, "特定")) Then

                        Else

                            ShowMsg("事業所情報の「夜間勤務条件基準(" & 事業所情報デフォルト値_夜勤職員の勤務条件が基準外 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

        End If

        If sender.Equals(画面_短期_夜勤職員配置加算) Then
            If 画面_短期_夜勤職員配置加算.Checked Then
                If ToInt(事業所情報デフォルト値_夜勤職員配置加算, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「夜勤職員配置加算(" & 事業所情報デフォルト値_夜勤職員配置加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        ' The three pick-up and drop-off radio buttons share one check, and sender is cast to
        ' RadioButton to read whichever one fired. This cast needs sender to really be a
        ' RadioButton.
        If sender.Equals(画面_送迎加算_迎えのみ) OrElse
            sender.Equals(画面_送迎加算_送りのみ) OrElse
            sender.Equals(画面_送迎加算_送迎) Then
            If CType(sender, RadioButton).Checked Then
                If ToInt(事業所情報デフォルト値_送迎, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「送迎加算(" & 事業所情報デフォルト値_送迎 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_短期_療養食加算) Then
            If 画面_短期_療養食加算.Checked Then
                If ToInt(事業所情報デフォルト値_療養食加算, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「療養食加算(" & 事業所情報デフォルト値_療養食加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_若年性認知症利用者受入加算) Then
            If 画面_若年性認知症利用者受入加算.Checked Then
                ' This compares a Boolean default, so the message names the fixed value "1.なし"
                ' instead of quoting a string.
                If 事業所情報デフォルト値_事業所情報優先_Is若年性認知症利用者加算 = False Then
                    If jjv2 IsNot Nothing Then
                        ' The two 特定施設 short-stay schedule types use the wording 入居者 instead of
                        ' 利用者.
                        If TypeOf sd Is c月間スケジュール27_特定施設短期 OrElse TypeOf sd Is c月間スケジュール28_地域密着特定施設短期 Then
                            ShowMsg("事業所情報の「若年性認知症入居者受入加算(1.なし)」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        Else
                            ShowMsg("事業所情報の「若年性認知症利用者受入加算(1.なし)」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_短期_認知症緊急対応加算) Then
        End If

        If sender.Equals(画面_介護職員処遇改善加算_なし) Then
        End If
        ' Tiers Ⅰ to Ⅴ each hand the same default string to their own is処遇改善加算…_算定 helper, which
        ' decides whether the ticked tier agrees with it.
        If sender.Equals(画面_介護職員処遇改善加算_Ⅰ) Then
            If 画面_介護職員処遇改善加算_Ⅰ.Checked Then
                If is処遇改善加算Ⅰ_算定(事業所情報デフォルト値_介護職員処遇改善加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「介護職員処遇改善加算(" & 事業所情報デフォルト値_介護職員処遇改善加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_介護職員処遇改善加算_Ⅱ) Then
            If 画面_介護職員処遇改善加算_Ⅱ.Checked Then
                If is処遇改善加算Ⅱ_算定(事業所情報デフォルト値_介護職員処遇改善加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「介護職員処遇改善加算(" & 事業所情報デフォルト値_介護職員処遇改善加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_介護職員処遇改善加算_Ⅲ) Then
            If 画面_介護職員処遇改善加算_Ⅲ.Checked Then
                If is処遇改善加算Ⅲ_算定(事業所情報デフォルト値_介護職員処遇改善加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「介護職員処遇改善加算(" & 事業所情報デフォルト値_介護職員処遇改善加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_介護職員処遇改善加算_Ⅳ) Then
            If 画面_介護職員処遇改善加算_Ⅳ.Checked Then
                If is処遇改善加算Ⅳ_算定(事業所情報デフォルト値_介護職員処遇改善加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「介護職員処遇改善加算(" & 事業所情報デフォルト値_介護職員処遇改善加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        If sender.Equals(画面_介護職員処遇改善加算_Ⅴ) Then
            If 画面_介護職員処遇改善加算_Ⅴ.Checked Then
                If is処遇改善加算Ⅴ_算定(事業所情報デフォルト値_介護職員処遇改善加算) = False Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「介護職員処遇改善加算(" & 事業所情報デフォルト値_介護職員処遇改善加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
        ' The 特定処遇改善 checks run only when that control exists and the start-of-month billing date,
        ' turned into a yyyymm integer, is at or after the constant here. Earlier billing months
        ' skip them entirely.
        If 画面_介護職員等特定処遇改善加算 IsNot Nothing AndAlso
           (西暦YM_Int(請求_利用者情報().請求年月_月初) >= 201910) Then
            If sender.Equals(画面_介護職員等特定処遇改善加算_なし) Then
            End If
            If sender.Equals(画面_介護職員等特定処遇改善加算_Ⅰ) Then
                If 画面_介護職員等特定処遇改善加算_Ⅰ.Checked Then
                    ' Tier Ⅰ expects default 2 and tier Ⅱ expects 3, so ticking either tier warns
                    ' whenever the default names a different tier or none.
                    If ToInt(事業所情報デフォルト値_介護職員等特定処遇改善加算, False) <> 2 Then
                        If jjv2 IsNot Nothing Then
                            ShowMsg("事業所情報の「介護職員等特別処遇改善加算(" & 事業所情報デフォルト値_介護職員等特定処遇改善加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
            If sender.Equals(画面_介護職員等特定処遇改善加算_Ⅱ) Then
                If 画面_介護職員等特定処遇改善加算_Ⅱ.Checked Then
                    If ToInt(事業所情報デフォルト値_介護職員等特定処遇改善加算, False) <> 3 Then
                        If jjv2 IsNot Nothing Then
                            ShowMsg("事業所情報の「介護職員等特別処遇改善加算(" & 事業所情報デフォルト値_介護職員等特定処遇改善加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_ターミナルケア加算) Then
            If 画面_ターミナルケア加算.Checked Then
                If ToInt(事業所情報デフォルト値_ターミナルケア体制, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「ターミナルケア体制(" & 事業所情報デフォルト値_ターミナルケア体制 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_短期_認知症専門ケア加算_Ⅰ) Then
            If 画面_短期_認知症専門ケア加算_Ⅰ.Checked Then
                ' Same pattern as above: tier Ⅰ agrees only with default 2 and tier Ⅱ only with
                ' default 3.
                If ToInt(事業所情報デフォルト値_認知症専門ケア加算, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「認知症専門ケア加算(" & 事業所情報デフォルト値_認知症専門ケア加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_短期_認知症専門ケア加算_Ⅱ) Then
            If 画面_短期_認知症専門ケア加算_Ⅱ.Checked Then
                If ToInt(事業所情報デフォルト値_認知症専門ケア加算, False) <> 3 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「認知症専門ケア加算(" & 事業所情報デフォルト値_認知症専門ケア加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_短期_重度認知症疾患療養体制加算_Ⅰ) Then
            If 画面_短期_重度認知症疾患療養体制加算_Ⅰ.Checked Then
                ' Tier Ⅰ agrees only with default 2 and tier Ⅱ only with default 3, as in the
                ' other two-tier add-ons.
                If ToInt(事業所情報デフォルト値_重度認知症疾患療養体制加算, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「重度認知症疾患療養体制加算(" & 事業所情報デフォルト値_重度認知症疾患療養体制加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_短期_重度認知症疾患療養体制加算_Ⅱ) Then
            If 画面_短期_重度認知症疾患療養体制加算_Ⅱ.Checked Then
                If ToInt(事業所情報デフォルト値_重度認知症疾患療養体制加算, False) <> 3 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「重度認知症疾患療養体制加算(" & 事業所情報デフォルト値_重度認知症疾患療養体制加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_生活相談員配置等加算) Then
            If 画面_生活相談員配置等加算.Checked Then
                If ToInt(事業所情報デフォルト値_生活相談員配置等加算, False) <> 2 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「生活相談員配置等加算(" & 事業所情報デフォルト値_生活相談員配置等加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(画面_生活機能向上連携加算) Then
            If 画面_生活機能向上連携加算.Checked Then
                ' Unlike the other checks, this warns only when the default equals 1, so any other
                ' converted value is accepted without a message.
                If ToInt(事業所情報デフォルト値_生活機能向上連携加算, False) = 1 Then
                    If jjv2 IsNot Nothing Then
                        ShowMsg("事業所情報の「生活機能向上連携加算(" & 事業所情報デフォルト値_生活機能向上連携加算 & ")」と異なる値を設定しました。", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' mIs事業所は利用者の提供地域内/事業所の提供地域情報を参照し、ツールチップ表示
    ''' </summary>
    ''' <param name="sender">Labelコントロール</param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl事業所提供地域_MouseMove(sender As Object, e As MouseEventArgs)
        ' Only moves to a new coordinate do anything; repeated MouseMove events at the stored
        ' mToolTipXY point return without showing the tooltip again.
        If mToolTipXY.X <> e.X OrElse mToolTipXY.Y <> e.Y Then
            mToolTipXY.X = e.X
            mToolTipXY.Y = e.Y

            Dim lbl As Label = sender
            Dim msg As String = mツールチップ用_事業所の提供地域文字列
            ' Inside the service area, the label turns black and the tooltip lists both the
            ' address and the area, with placeholder text for whichever is empty.
            If mIs事業所は利用者の提供地域内 Then
                lbl.ForeColor = Drawing.Color.Black
                msg = "【利用者住所】" & vbCr & IIf("" = m利用者_住所, "(不明)", m利用者_住所) & vbCr &
                     "【サービス提供地域】" & vbCr & IIf("" = msg, "(事業所情報に未定義)", msg)
            Else
                ' Outside the area, the label turns gray when either string is empty. When both
                ' are known, the colour is left as it was.
                If "" = m利用者_住所 OrElse
                   "" = msg Then
                    lbl.ForeColor = Drawing.Color.FromArgb(&H80, &H80, &H80)
                End If
                ' Both empty gives a single "not set" sentence; otherwise the out-of-area sentence
                ' is followed by both values with placeholders.
                If "" = m利用者_住所 AndAlso
                   "" = msg Then
                    msg = "利用者の【住所】及び事業所情報の【サービス提供地域】が(未設定)です。"
                Else
                    msg = "利用者はサービス提供地域外に居住しています。" & vbCr &
                        "【利用者住所】" & vbCr & IIf("" = m利用者_住所, "(不明)", m利用者_住所) & vbCr &
                        "【サービス提供地域】" & vbCr & IIf("" = msg, "(事業所情報に未定義)", msg)
                End If

            End If
            ' The position is the pointer offset plus the Left/Top of the label's parent and
            ' grandparent, plus 12 pixels. The tip is shown on the client form for 30000
            ' milliseconds.
            Dim x As Integer = e.X + lbl.Parent.Left + lbl.Parent.Parent.Left + 12
            Dim y As Integer = e.Y + lbl.Parent.Top + lbl.Parent.Parent.Top + 12
            lbl.Focus()
            画面_ツールチップ.Show(msg, Getフォーム_クライアント, x, y, 30000)

            ' Repaints the parent so a changed label colour shows at once.
            lbl.Parent.Refresh()
        End If

        Return
    End Sub

    ''' <summary>
    ''' 画面_ツールチップを消す
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub lbl事業所提供地域_MouseLeave(sender As Object, e As EventArgs)
        画面_ツールチップ.Hide(Getフォーム_クライアント)
        Return
    End Sub

    ''' <summary>
    ''' 曜日の複数選択テキストボックスの右ボタンガクリックでのデータ処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btn曜日_Click(sender As Object, e As EventArgs)
        ' The button carries its weekday text in _My文字列 and its on/off state in _MyIs選択状態. The
        ' calendar list is updated first so that InvokeScreen2Data reads the new selection.
        Dim btn As MyButton = sender

        btn曜日_Click処理(btn._My文字列, btn._MyIs選択状態)
        InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Sets or clears every day in the calendar month whose weekday matches i曜日, skipping days that
    ''' the insurance rules below exclude. The edited list is then assigned back to the calendar.
    ''' </summary>
    Public Sub btn曜日_Click処理(i曜日 As String, isOn As Boolean)
        ' An empty weekday string changes nothing.
        If i曜日 = "" Then Exit Sub

        Dim デフォルト年月 As Date = 画面_dateカレンダー._Myデフォルト年月

        Dim lst() As Boolean = 画面_dateカレンダー._My選択日リスト

        Dim ni As Integer
        ' ni is the day of the month from 1 to the last day, and it indexes both the selection
        ' list and 要介護リスト.
        For ni = 1 To 日付D_Int(月末(デフォルト年月))
            ' Outside medical home nursing, a day with no entry in 要介護リスト is normally skipped.
            ' With the debug flag on, only an out-of-insurance service is checked further. A
            ' record that is not out-of-insurance, or no record at all, lets the day through.
            If Me.Is医療訪問看護処理中 = False Then '訪看I以外なら保険算定するようなら
                If 請求_利用者情報().保険証情報.要介護リスト(ni) = "" Then
                    If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
                        If スケジュール_請求_基本() IsNot Nothing Then
                            If スケジュール_請求_基本().Is保険外サービス Then
                                '保険外サービスでも処理続行
                                Dim d日付 As Date = 西暦YMD_Date日指定(デフォルト年月, ni)
                                Dim riy As cCashRiyosya = mCashManager.Get利用者情報(請求_利用者情報().FK_利用者)
                                Dim l被保 As List(Of cデータ_利用者_医療保険_被保) = riy.GetHokensyoInf_IryoN(d日付)
                                Dim is被保あり As Boolean = False
                                For Each iH As cデータ_利用者_医療保険_被保 In l被保
                                    ' An insured record with no end date is valid from its start
                                    ' onward. Otherwise the day must fall inside start and end
                                    ' inclusive. Example: a record starting on day 10 does not
                                    ' cover day 5.
                                    If isNullDate(iH.有効期間_終了) Then
                                        If iH.有効期間_開始 <= d日付 Then
                                            is被保あり = True
                                            Exit For
                                        End If
                                    Else
                                        If iH.有効期間_開始 <= d日付 AndAlso d日付 <= iH.有効期間_終了 Then
                                            is被保あり = True
                                            Exit For
                                        End If
                                    End If
                                Next
                                ' With no valid insured record, the day still counts if there is
                                ' at least one medical public-expense entry for that single day;
                                ' otherwise it is skipped.
                                If is被保あり = False Then
                                    Dim l公費 As List(Of cデータ_利用者_医療保険_公費) = riy.Get医療公費_n件分リスト(d日付, d日付)
                                    If l公費.Count = 0 Then
                                        Continue For
                                    End If
                                End If
                            End If
                        End If
                    Else
                        Continue For
                    End If
                End If
            End If
            ' Only the first character of i曜日 is compared with the first character of that date's
            ' weekday name, so longer weekday strings still match.
            If Mid(i曜日, 1, 1) = Mid(曜日_String(DateSerial(西暦Y_Int(デフォルト年月), 西暦M_Int(デフォルト年月), ni)), 1, 1) Then
                lst(ni) = isOn
            End If
        Next

        画面_dateカレンダー._My選択日リスト = lst
    End Sub

    ''' <summary>
    ''' 単位数を表示する
    ''' </summary>
    ''' <param name="sd"></param>
    ''' <remarks></remarks>
    Public Overridable Sub クライアントForm_Show単位数(sd As c請求_基本)
        ' The discounted unit count replaces the base count whenever it is not 0.
        Dim su As Integer = sd.サービス単位数
        If sd.割引後単位数 <> 0 Then
            su = sd.割引後単位数
        End If
        Dim ki As String = "回"
        Dim Kai As Integer = sd.公費含む回数(0)
        ' The unit label is chosen in order: 福祉用具 forces the count to 1 per month, then the 地域密着
        ' and period checks give "日", and the monthly-billing check gives "月". Anything else stays
        ' "回".
        If sd.Is福祉用具 Then
            Kai = 1
            ki = "月"
        ElseIf sd.Is地域密着型_7X_減算独立行 Then
            ki = "日"
        ElseIf sd.Is期間あり_スケジュール Then
            ki = "日"
        ElseIf sd.Is請求_月単位_サービス Then
            ki = "月"
        End If
        ' The out-of-insurance screen blanks both the unit text and the title.
        If TypeOf Me Is c吹き出し_月間_99_保険外 Then
            Me.画面_lbl単位数.Text = ""
            Me.タイトル_サービスコードと名称 = ""
        Else
            ' Width 6 right-aligns the numbers. Example: su 500, Kai 4, "回" gives "基本単位数   500 ×
            ' 4回 ＝  2,000単位".
            Me.画面_lbl単位数.Text = String.Format("基本単位数{0,6:##,##0} × {1}{3} ＝ {2,6:##,##0}単位", su, Kai, su * Kai, ki)
            Me.タイトル_サービスコードと名称 = ""
            ' The title is the two-character service-type prefix, the service code, a space and
            ' the service name. An empty code leaves the title blank.
            If "" <> sd.サービスコード Then
                Me.タイトル_サービスコードと名称 = Mid(sd.サービス種類, 1, 2) & sd.サービスコード & " " & sd.サービス名称
            End If
        End If
        ' Redraws the title picture so the new title text appears.
        Me.画面_picタイトル.Refresh()

    End Sub
End Class
