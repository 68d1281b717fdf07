' Fills the schedule screen's unit and charge summary, builds the caption of the support-limit
' button, records a chosen care manager, counts how many times a service can be billed, and checks
' the month before saving. Every method reads the shared m請求計算情報 and picks the plan or the actual
' data from the screen mode. Each summary value is written to a クライアントForm control and then copied
' to this screen's own label, so both show the same text. dispGrp単位数情報や負担金額 ends by refreshing the
' button caption. IsDataOK runs its checks in a fixed order and returns False at the first one
' that blocks the save.
Imports FCLib
Imports FCLib.fc
Imports BelriTix
Imports Newtonsoft.Json.JsonConvert

Partial Public Class c予定管理_スケジュール画面
    Inherits FirstCareV5.c画面_基本

#Region "画面表示用 Label部品"

#End Region

    ''' <summary>
    ''' The caller passes in the unit totals, and the support limit comes from the billing info. The
    ''' within-limit figure is usage minus units outside the limit minus the outside-limit overrun,
    ''' then changed by mode. For example, usage 1000, outside-limit 100 and overrun-only 50 give
    ''' 850; in 居宅支援 mode with a limit of 800 the figure is capped to 800.
    ''' </summary>
    Private Sub dispGrp単位数情報や負担金額(i単位数_利用分 As Integer, i単位数_区分支給限度基準外 As Integer, i単位数_区分支給限度基準内 As Integer, i単位数_超過分 As Integer, i単位数_限度対象外単位数_超過分のみ As Integer)

        ' The limit is looked up for plan or actual as the screen decides, and the same value is
        ' used for the cap, the red colour and the limit label.
        Dim i支給限度額 As Integer = m請求計算情報.get請求計算用_区分支給限度額(プランまたは実績_画面から判定)
        Dim i単位数_区分支給限度内 As Integer

        With クライアントForm

            ' Each value is written to the client form label first, and the matching m-label
            ' copies that text, so the two displays cannot differ.
            .単位数_利用分.Text = Format(i単位数_利用分, "##,##0") & " 単位"
            Me.mLbl単位数情報_予定または実績分_数値.Text = .単位数_利用分.Text

            .Label4.Text = Format(i単位数_区分支給限度基準外, "##,##0") & " 単位"
            Me.mLbl単位数情報_限度対象外_数値.Text = .Label4.Text

            i単位数_区分支給限度内 = i単位数_利用分 - i単位数_区分支給限度基準外 - i単位数_限度対象外単位数_超過分のみ
            If fc.Isサービス提供モード = True Then '訪問看護
                ' In service-provision mode the within-limit figure comes straight from the
                ' caller, and the usage-based result above is thrown away.
                i単位数_区分支給限度内 = i単位数_区分支給限度基準内
            ElseIf fc.Is居宅支援モード = True Then '居宅支援
                If i単位数_区分支給限度内 > i支給限度額 Then i単位数_区分支給限度内 = i支給限度額
            End If
            .Label13.Text = Format(i単位数_区分支給限度内, "##,##0") & " 単位"
            Me.mLbl単位数情報_限度内_数値.Text = .Label13.Text


            .Label13.ForeColor = System.Drawing.Color.Black
            ' The label turns dark red only when the figure is still above the limit. That cannot
            ' happen after the 居宅支援 cap, but it can in the other modes.
            If i単位数_区分支給限度内 > i支給限度額 Then
                .Label13.ForeColor = System.Drawing.Color.FromArgb(&HC0, 0, 0)
            End If
            Me.mLbl単位数情報_限度内_数値.ForeColor = .Label13.ForeColor

            ' A zero limit is shown as "--" rather than as a number.
            .単位数_限度額.Text = IIf(0 = i支給限度額, "--", Format(i支給限度額, "##,###")) & " 単位"
            Me.mLbl単位数情報_支給限度単位数_数値.Text = .単位数_限度額.Text

            .金額_保険分.Text = Format(Me.m金額_保険負担分_介護, "##,##0") & " 円"
            Me.mLbl負担額情報_保険負担額_金額.Text = .金額_保険分.Text

            .金額_公費分.Text = Format(Me.m金額_公費負担分_介護, "##,##0") & " 円"
            Me.mLbl負担額情報_公費負担額_金額.Text = .金額_公費分.Text

            ' 程度変更が過去の請求月にしかない場合の考慮を入れる
            set負担割合(m請求計算情報.請求年月_月初)

            '対象016 IF対象016="H" THEN「利用者負担額欄の金額を、「Max(0,利用者負担額-公費負担額)」とする。」
            '国保の場合、公費を表示するのは前期高齢者のみ
            If Mid(m請求計算情報.保険証情報.被保険者番号, 1, 1) = "H" Then
                ' When the insured number starts with "H", the user share is shown as stored,
                ' floored at 0, and the public share is not subtracted.
                .金額_利用者負担分.Text = Format(Math.Max(0, Me.m金額_利用者負担分_介護), "##,##0") & " 円"
            Else
                ' Here the public share is subtracted from the stored field itself, so anything
                ' that reads m金額_利用者負担分_介護 later sees the net amount. For example, 3000 − 1000
                ' gives 2000, and 3000 − 5000 gives 0.
                Me.m金額_利用者負担分_介護 = Math.Max(0, Me.m金額_利用者負担分_介護 - Me.m金額_公費負担分_介護)
                .金額_利用者負担分.Text = Format(Math.Max(0, Me.m金額_利用者負担分_介護), "##,##0") & " 円"
            End If

            Me.mLbl負担額情報_利用者負担額_数値.Text = .金額_利用者負担分.Text


            .Label19.Text = Format(i単位数_超過分, "##,##0") & " 単位"
            Me.mLbl単位数情報_超過分_数値.Text = .Label19.Text

            .Label19.ForeColor = System.Drawing.Color.Black
            ' The overrun label turns dark red for any positive overrun, and its colour is also
            ' copied to the local label.
            If 0 < i単位数_超過分 Then
                .Label19.ForeColor = System.Drawing.Color.FromArgb(&HC0, 0, 0)
            End If
            Me.mLbl単位数情報_超過分_数値.ForeColor = .Label19.ForeColor

        End With

        ' The button caption reads the monthly record's limit, so it is rebuilt every time the
        ' summary is refreshed.
        change_btn区分支給限度額変更_caption()

    End Sub
    ''' <summary>
    ''' The caption is the insurance card's base text plus the limit stored on the plan or actual
    ''' monthly record, chosen by Isプラン. A positive limit adds "設定中" with the number and shows in
    ''' red; zero or less adds "未設定" and shows in black.
    ''' </summary>
    Private Sub change_btn区分支給限度額変更_caption()
        Dim i支給限度額 As Integer '求める
        With クライアントForm.btn区分支給限度額変更
            .Text = m請求計算情報.保険証情報.create区分支給限度額btnText
            i支給限度額 = If(Isプラン = True, m請求計算情報.DB月単位情報_プラン.区分支給限度基準額, m請求計算情報.DB月単位情報_実績.区分支給限度基準額)
            If i支給限度額 > 0 Then
                .Text &= String.Format("（設定中：{0} 単位）", Format(i支給限度額, "##,###"))
                .ForeColor = Drawing.Color.Red
            Else
                .Text &= "（未設定）"
                .ForeColor = Drawing.Color.Black
            End If

        End With

    End Sub

#Region "担当者コンボの初期化"

    ''' <summary>
    ''' The staff record is looked up through the cache by the selected item's internal key. Its
    ''' code, its name (surname, space, given name) and its specialist number are written to the
    ''' active monthly record, and the name and number are also written to the billing info's
    ''' care-manager fields.
    ''' </summary>
    Private Sub クライアントForm_担当者コンボClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim d月単位 As c請求_月単位情報 = m請求計算情報.DB月単位情報_プラン
        If Is実績 = True Then
            d月単位 = m請求計算情報.DB月単位情報_実績
        End If
        If Not d月単位 Is Nothing Then


            Dim c As cComboData = m担当者コンボ.SelectedItem
            Dim d担当者データ As cデータ_ログイン = mCashManager.Get職員情報(c.内部キー)
            If d担当者データ.SyokuinCode <> "" Then
                d月単位.ケアプラン_担当者コード = d担当者データ.SyokuinCode
                d月単位.ケアプラン_担当者名 = d担当者データ.Sei & " " & d担当者データ.Mei
                d月単位.ケアプラン_専門員番号 = d担当者データ.SenmonCode

                m請求計算情報.ケアマネージャ_氏名 = d月単位.ケアプラン_担当者名
                m請求計算情報.ケアマネージャ_専門員番号 = d月単位.ケアプラン_専門員番号

            ElseIf c.内部キー = "" Then
                If m請求計算情報.保険証情報.Is自社の利用者 Then
                    MsgBox("自社支援事業所の利用者は、担当者欄をクリアできません")
                    Exit Sub
                End If
                d月単位.ケアプラン_担当者コード = ""
                d月単位.ケアプラン_担当者名 = ""
                d月単位.ケアプラン_専門員番号 = ""

                m請求計算情報.ケアマネージャ_氏名 = ""
                m請求計算情報.ケアマネージャ_専門員番号 = ""

            End If


        End If

        ' IsUpdate is also set when there is no monthly record or when neither branch applied.
        Me.IsUpdate = True

    End Sub

#End Region

    ''' <summary>
    ''' The result is the number of billable occurrences of sd between the two dates, built from row
    ''' 8 of the record's date list, indexed by the day numbers from fc.d日付関係.日付D_Int.
    ''' </summary>
    Private Function calc請求可能な実回数(ByVal sd As c請求_基本, ByVal kaisiBi As Date, ByVal syuryoBi As Date) As Integer

        Dim i日, 請求可能な回数, 算定単位の限度と使用済みの回数 As Integer
        請求可能な回数 = 0
        算定単位の限度と使用済みの回数 = 0

        With sd

            ' For per-visit and per-day units, the counts from the start day through the end day
            ' are summed. For example, counts 1, 0 and 2 on days 3 to 5 give 3. If the end day is
            ' before the start day, only the start day is counted.
            If .算定単位 = en.スケジュール_算定単位.一回につき OrElse .算定単位 = en.スケジュール_算定単位.一日につき Then


                If .日付リスト.サービス日(8, fc.d日付関係.日付D_Int(kaisiBi)) <> 0 Then
                    請求可能な回数 = .日付リスト.サービス日(8, fc.d日付関係.日付D_Int(kaisiBi))
                End If
                For i日 = fc.d日付関係.日付D_Int(kaisiBi) + 1 To fc.d日付関係.日付D_Int(syuryoBi)
                    If .日付リスト.サービス日(8, i日) <> 0 Then
                        請求可能な回数 += .日付リスト.サービス日(8, i日)
                    End If
                Next

            Else  'e月1回限度

                ' Welfare equipment always counts as one occurrence, whatever the unit.
                If .Is福祉用具 Then
                    請求可能な回数 = 1
                Else

                    Dim i算定単位の限度回数 As Integer = 1


                    ' Each monthly cap is mapped to a count. Any unit not listed keeps the default
                    ' of 1.
                    Select Case .算定単位

                        Case en.スケジュール_算定単位.一月につき, en.スケジュール_算定単位.月1回限度
                            '1

                        Case en.スケジュール_算定単位.月2回限度
                            i算定単位の限度回数 = 2

                        Case en.スケジュール_算定単位.月3回限度
                            i算定単位の限度回数 = 3

                        Case en.スケジュール_算定単位.月4回限度
                            i算定単位の限度回数 = 4
                        Case en.スケジュール_算定単位.月6回限度
                            i算定単位の限度回数 = 6
                        Case en.スケジュール_算定単位.月7回限度
                            i算定単位の限度回数 = 7
                        Case en.スケジュール_算定単位.月8回限度
                            i算定単位の限度回数 = 8
                        Case en.スケジュール_算定単位.月12回限度
                            i算定単位の限度回数 = 12
                        Case en.スケジュール_算定単位.月22回限度
                            i算定単位の限度回数 = 22
                        Case en.スケジュール_算定単位.月13日限度 '定期巡回　訪問看護連携加算では13日が月限度の場合があるため。
                            i算定単位の限度回数 = 13
                        Case en.スケジュール_算定単位.月30日限度 '定期巡回　訪問看護連携加算では30日が月限度の場合があるため。
                            i算定単位の限度回数 = 30
                        Case en.スケジュール_算定単位.総合事業独自
                            ' The 総合事業独自 cap is read from the record itself rather than being
                            ' fixed.
                            i算定単位の限度回数 = .総合事業_月毎の制限回数

                        Case Else
                    End Select


                    '前日までの算定単位使用済み回数を求める
                    For i日 = fc.d日付関係.日付D_Int(kaisiBi) - 1 To 1 Step -1
                        算定単位の限度と使用済みの回数 += .日付リスト.サービス日(8, i日)
                    Next

                    ' Usage from day 1 up to the day before the start is compared with the cap,
                    ' and at most one occurrence is allowed. For example, with 月2回限度, one earlier
                    ' use gives 1 and two earlier uses give 0.
                    If 算定単位の限度と使用済みの回数 < i算定単位の限度回数 Then
                        請求可能な回数 = 1
                    Else
                        請求可能な回数 = 0
                    End If

                End If


            End If



        End With

        Return 請求可能な回数

    End Function

#Region "IClient"

    ''' <summary>
    ''' Drops the reference to the client form.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing

    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本

        ' This screen has no base data object to hand back.
        Return Nothing
    End Function


    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

#End Region

    ''' <summary>
    ''' When the medical-nursing period check or the care/medical duplicate-addition check fails,
    ''' plan data is only warned about. Actual data is blocked unless Shift is held while the
    ''' message is closed.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        '訪問看護の医療連携５日目目算定期間チェック
        If is医療訪問看護_期間内チェックOK() = False Then
            If Is実績 Then
                MsgBox("医療訪問看護のスケジュールが指示書期間の範囲外のため、保存できません。")
                If My.Computer.Keyboard.ShiftKeyDown = True Then
                    '無視
                Else
                    Return False
                End If
            Else
                MsgBox("医療訪問看護のスケジュールが指示書期間の範囲外のため、" & vbCr & _
                       "「保存」は可能ですが、「確定」はできないので注意してください。")
            End If
        End If
        '訪問看護の介護と医療に同じ加算があるか、チェック
        If f_Is介護と医療加算OK_訪問看護() = False Then
            If Is実績 Then
                MsgBox("【訪問看護】重複算定不可の加算が介護と医療の両方で算定されているため、保存できません。")

                If My.Computer.Keyboard.ShiftKeyDown = True Then
                    '無視
                Else
                    Return False
                End If
            Else
                MsgBox("【訪問看護】重複算定不可の加算が介護と医療の両方で算定されているため、" & vbCr & _
                       "「保存」は可能ですが、「確定」はできないので注意してください。")
            End If
        End If

        Dim d月間DBデータ_リスト As List(Of c月間DB_データ)

        d月間DBデータ_リスト = m請求計算情報.DB月間プラン_リスト
        If Is実績 = True Then
            d月間DBデータ_リスト = m請求計算情報.DB月間実績_リスト
        End If

        '地域密着型_7X_初期加算　30日超え のチェック
        Dim i30Day As Integer = 30
        ' For each of types 73, 75, 76 and 77, the rows are grouped by 日付グループID, and within a
        ' group the day spans of initial-addition rows are added up. For example, 1st–20th (20)
        ' plus 15th–28th (14) gives 34, which is over 30, and the user is asked whether to
        ' continue.
        For Each bnk As Integer In New Integer() {73, 75, 76, 77}
            Dim bln定数超え As Boolean = False
            For Each group As IGrouping(Of String, c月間DB_データ) In d月間DBデータ_リスト.FindAll(Function(fa) fa.Intサービス種類 = bnk).GroupBy(Function(row) row.日付グループID).OrderBy(Function(gr) gr.Key)

                Dim Counter As Integer = 0
                For Each row In group

                    If row.Is地域密着型_7X_初期加算行 = True Then
                        Counter += row.サービス終了日時.Day - row.サービス開始日時.Day + 1
                        ' This Exit only leaves the row loop; the check at the group loop stops
                        ' scanning the rest of that type's groups.
                        If Counter > i30Day Then bln定数超え = True : Exit For
                    End If
                Next

                If bln定数超え = True Then Exit For
            Next
            If bln定数超え = True Then
                If MsgBox("「" & c請求_基本.Getサービス種類名称(bnk, en.Getサービス種類名称_オプション.番号つき, False) & "」の初期加算が３０日を超えて登録されています。続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        Next
        Dim bln日割りあり As Boolean = False
        Dim bln日割りではないあり As Boolean = False

        ' Type-13 rows take part only when their 対象_13_サービス種別 is 1. Every other listed type always
        ' takes part.
        For Each bnk As Integer In New Integer() {13, 73, 75, 76, 77}
            For Each row In d月間DBデータ_リスト.FindAll(Function(fa) fa.Intサービス種類 = bnk).OrderBy(Function(ca) ca.サービス提供開始日)


                If row.Intサービス種類 = 13 Then
                    If fc.ToInt(row.対象_13_サービス種別, False) = 1 Then
                    Else
                        Continue For
                    End If
                End If

                If 0 < row.対象_XX_日割開始日 Then
                    bln日割りあり = True
                Else
                    bln日割りではないあり = True
                End If

            Next
        Next
        ' The warning appears only when pro-rated rows and rows that are not pro-rated are both
        ' present.
        If bln日割りあり = True Then

            If bln日割りではないあり Then
                If MsgBox("『日割り』のサービスが登録されています。" & vbCrLf & _
                          "他サービスも『日割り』になるのか／ならないのか、登録内容をご確認ください。" & vbCrLf & _
                          "続行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then

                    Return False
                End If
            End If

        End If

        ' The full period-overlap check is skipped once it has already been done, and a True
        ' result from it blocks the save.
        If Not mIs期間の重複チェック済み Then
            If f_Is期間のAll重複チェック(d月間DBデータ_リスト, True) Then Return False
        End If

        ' Each monthly service kind is checked for pro-rating periods. Only the first message
        ' returned is shown, and answering No cancels the save.
        For Each s As Object In System.Enum.GetValues(GetType(en.月単位_サービス種類))
            Dim r As List(Of String) = m請求計算情報._p予定または実績_月単位情報DBデータ.f_Check日割期間_月単位サービス(CInt(s), m請求計算情報._p予定または実績_月間DBデータ_リスト, m請求計算情報.保険証情報, c請求_公費情報.f_Get公費月途中_日付(m請求計算情報.公費リスト, m請求計算情報.請求年月_月初), c請求_月単位情報.enチェックオプション_月単位サービス.全てをチェック, Nothing, True)
            If 0 < r.Count Then
                If (New MsgBox_FC(r(0), MsgBoxStyle.YesNo, "月間個人予定(実績)" & c請求_基本.Getサービス種類名称(CInt(s), en.Getサービス種類名称_オプション.番号つき, False), "", "", "OK", True)).ShowDialog() = DialogResult.No Then
                    Return False
                End If
            End If
        Next

        ' Each of these three checks shows its own message box and blocks the save when it returns
        ' True.
        If isA1A2A5A6_月単位と回数単位が混在(d月間DBデータ_リスト, "") Then Return False
        If is定期巡回_同一建物日割と月単位が重複(d月間DBデータ_リスト, "") Then Return False
        If is看護小規模_医療訪問看護減算日割と月単位が重複(d月間DBデータ_リスト, "") Then Return False

        Dim dlgフォーム_サテライト_本部ST併用スケジュール登録警告 As dlgサテライト_本部ST併用スケジュール登録警告 = New dlgサテライト_本部ST併用スケジュール登録警告(If(プランまたは実績_画面から判定 = FCLib.en.プランまたは実績.プラン, m請求計算情報.予定_提供票リスト, m請求計算情報.実績_提供票リスト))

        ' The warning dialog is shown only when head-office and satellite provision are combined,
        ' using the plan or actual provision lists.
        If dlgフォーム_サテライト_本部ST併用スケジュール登録警告.is本部_サテライト併用 Then
            dlgフォーム_サテライト_本部ST併用スケジュール登録警告.ShowDialog(Run.メインフレームForm)

            dlgフォーム_サテライト_本部ST併用スケジュール登録警告.is訪問看護特別指示減算_本体サービス無しが存在()
            dlgフォーム_サテライト_本部ST併用スケジュール登録警告.is医療訪問看護減算_本体サービス無しが存在()


        End If

        ' Reached only when every check has passed or the user chose to continue.
        Return True

    End Function

    ''' <summary>
    ''' Runs the mixing check on the actual list with a message asking the user to delete the actual
    ''' in the monthly personal actual screen. The Boolean result is not used.
    ''' </summary>
    Private Sub isA1A2A5A6_月単位と回数単位が混在_実績用()
        isA1A2A5A6_月単位と回数単位が混在(m請求計算情報.DB月間実績_リスト, "「月単位（または日割り）」単位の登録と「回数単位」の登録が重複して実績が作成されました。" & vbCrLf &
                                   "<<実績管理>><月間個人実績>で実績を削除してください。")

    End Sub
    Private Function isA1A2A5A6_月単位と回数単位が混在(ByVal i月間DB_リスト As List(Of c月間DB_データ), ByVal errorText As String) As Boolean

        ' An empty list (Nothing) counts as no conflict.
        If i月間DB_リスト Is Nothing Then Return False

        ' A1/A2 and A5/A6 rows of one type may not mix per-visit rows with monthly (or pro-rated)
        ' ones; c月間DB_データ's list checks tell both.
        For Each sサービス種類 As String In New String() {"A1", "A2", "A5", "A6"}
            Dim is回数単位 As Boolean
            Dim is月単位 As Boolean
            If "A1" = sサービス種類 OrElse "A2" = sサービス種類 Then
                is回数単位 = c月間DB_データ.isA1A2_回数単位を含む(i月間DB_リスト, sサービス種類)
                is月単位 = c月間DB_データ.isA1A2_月単位Or日割を含む(i月間DB_リスト, sサービス種類)
            Else
                is回数単位 = c月間DB_データ.isA5A6_回数単位を含む(i月間DB_リスト, sサービス種類)
                is月単位 = c月間DB_データ.isA5A6_月単位Or日割を含む(i月間DB_リスト, sサービス種類)
            End If
            ' The first type found with both kinds shows its name plus errorText and stops the
            ' search.
            If is回数単位 AndAlso is月単位 Then
                MsgBox(c請求_基本.Getサービス種類名称(sサービス種類, en.Getサービス種類名称_オプション.番号つき, False) & vbCrLf & errorText)
                Return True
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Only rows flagged as same-building pro-rated are grouped by 日付グループID. A group conflicts when
    ''' one of its rows has a positive pro-rating value and another row is monthly but not
    ''' monthly-only, with the basic on-call 定期巡回 type. The check stops at the first such group.
    ''' </summary>
    Private Function is定期巡回_同一建物日割と月単位が重複(ByVal i月間DB_リスト As List(Of c月間DB_データ), ByVal errorText As String) As Boolean

        If i月間DB_リスト Is Nothing Then Return False

        For Each gr As IGrouping(Of String, c月間DB_データ) In i月間DB_リスト.FindAll(Function(fa) fa.対象_81_定期巡回_同一建物_日割).GroupBy(Function(row) row.日付グループID).OrderBy(Function(g) g.Key)

            If gr.Any(Function(a) 0 < a.対象_81_定期巡回_同一建物_日割) Then
                If gr.Any(Function(a) a.Is月単位 = True AndAlso a.Is月単位のみ = False AndAlso a.Intサービス種類 = en月単位_サービス種類.定期巡回_1_随時対応_基本チェックあり) Then
                Else
                    Continue For
                End If
                MsgBox(errorText)
                Return True
            Else
                Continue For
            End If

        Next

        Return False

    End Function

    '看護小規模は代表が一種類。
    Private Function is看護小規模_医療訪問看護減算日割と月単位が重複(ByVal i月間DB_リスト As List(Of c月間DB_データ), ByVal errorText As String) As Boolean

        Dim b日割り As Boolean = False
        If i月間DB_リスト Is Nothing Then Return False
        ' Pro-rating is taken as present when any of the four type-77 medical-nursing reduction
        ' fields is set on the monthly record for the current mode.
        If (Isプラン() = True AndAlso (cVal.Isあり(m請求計算情報.DB月単位情報_プラン.対象_77_医療訪問看護減算) OrElse
                                       cVal.Isあり(m請求計算情報.DB月単位情報_プラン.対象_77_医療訪問看護減算_日割1) OrElse
                                       cVal.Isあり(m請求計算情報.DB月単位情報_プラン.対象_77_医療訪問看護減算_日割2) OrElse
                                       cVal.Isあり(m請求計算情報.DB月単位情報_プラン.対象_77_医療訪問看護減算_日割3))) OrElse
            (Is実績 = True AndAlso (cVal.Isあり(m請求計算情報.DB月単位情報_実績.対象_77_医療訪問看護減算) OrElse
                                    cVal.Isあり(m請求計算情報.DB月単位情報_実績.対象_77_医療訪問看護減算_日割1) OrElse
                                    cVal.Isあり(m請求計算情報.DB月単位情報_実績.対象_77_医療訪問看護減算_日割2) OrElse
                                    cVal.Isあり(m請求計算情報.DB月単位情報_実績.対象_77_医療訪問看護減算_日割3))) Then
            b日割り = True
        End If
        ' Without a reduction there is nothing to clash with, so the row scan is skipped.
        If b日割り = False Then Return False

        For Each gr As IGrouping(Of String, c月間DB_データ) In i月間DB_リスト.FindAll(Function(fa) fa.Intサービス種類 = 77).GroupBy(Function(row) row.日付グループID).OrderBy(Function(g) g.Key)

            ' Any type-77 group that holds a monthly row conflicts with the reduction and stops
            ' the save.
            If gr.Any(Function(a) a.Is月単位 = True) Then
                MsgBox(errorText)
                Return True
            End If
        Next

        Return False

    End Function
End Class
