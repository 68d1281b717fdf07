' Turns the billing calculation's finished totals into what the monthly schedule screen shows, and
' also handles printing, refresh after a save, and updates to actual schedules from service
' records. When m請求計算情報 raises Notify合計行作成完了, disp請求計算後の単位数_金額表示 sums units and amounts, warns
' about limit overruns, rebuilds the per-office list and its parallel button lists, and shows
' short-stay continuous days. InvokePrintData copies the unit-management list before printing and
' copies it back afterwards, so the printing code can change those items without the screen
' keeping the changes. Most methods read and write shared state on m請求計算情報 and fields such as
' m事業所別_表示用単位数リスト.
Option Strict Off
Option Explicit On
Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本




    '対象年月コンボ用　対象年月リスト


    'サービス種類別単位数リスト

    Private Sub disp請求計算後の単位数_金額表示(ByVal is予定または実績 As FCLib.en.プランまたは実績, ByRef i別表_合計行リスト As List(Of c請求_基本), ByRef i公費リスト As List(Of c請求_公費情報), ByRef io単位数管理DB_リスト As List(Of c単位数管理DB_データ), ByVal is提供票別表 As Boolean) Handles m請求計算情報.Notify合計行作成完了
        ' Keeps a reference to the received rows in the field, so other members can use them after
        ' this event handler returns.
        m別表_明細行と合計行リスト = i別表_合計行リスト
        Dim 当月合計単位数 As Integer = 0
        Dim 保険内合計単位数 As Integer = 0
        Dim 超過分単位数 As Integer = 0
        Dim 保険単位数 As Integer = 0
        Dim 公費保険合計単位数 As Integer = 0
        Dim 公費単位数 As Integer = 0
        Dim 前月超過分差し引き後単位数 As Integer = 0
        Dim 合計単位数_短期系 As Integer = 0
        Dim 一部負担軽減分 As Integer = 0

        Me.クライアントForm.lbl単位数_99.BringToFront()

        If m利用者負担額トグル_ボタン Is Nothing = False Then m利用者負担額トグル_ボタン.Visible = False
        If m利用者負担額トグル_ボタン_提供票ビュー用 Is Nothing = False Then m利用者負担額トグル_ボタン_提供票ビュー用.Visible = False

        ' Passed to Sum単位数_金額 and then copied into mサービス種類別単位数リスト with ToCopy.
        Dim サービス種類別単位数 As New _SS(Of Integer)(True)


        ' The zero-initialized locals above are read after this call for the warnings and the
        ' totals display, so their values depend on this call setting them.
        Call m請求計算情報.Sum単位数_金額(i別表_合計行リスト, サービス種類別単位数, io単位数管理DB_リスト,
                                     公費保険合計単位数, 合計単位数_短期系, 保険単位数, 超過分単位数,
                                     当月合計単位数, 保険内合計単位数, 前月超過分差し引き後単位数,
                                     m金額_保険負担分_介護, m金額_公費負担分_介護, m金額_利用者負担分_介護,
                                     公費単位数, False, 一部負担軽減分, Nothing)

        mサービス種類別単位数リスト.ToCopy(サービス種類別単位数)

        With Me.クライアントForm

            ' In service-provision mode the limit check runs only if at least one row is not a
            ' medical home-nursing code; the loop stops at the first such row.
            If FCLib.fc.Isサービス提供モード Then
                '医療単位数以外があるか検証する
                Dim is系医療以外がある As Boolean = False
                For Each r In i別表_合計行リスト
                    If mAdo_Welnolio.Is医療訪問看護_サービスコード(r.サービス種類, r.サービスコード) = False Then
                        is系医療以外がある = True
                        Exit For
                    End If
                Next
                '系医療以外があれば区分支給限度額のオーバーをチェック
                If is系医療以外がある Then
                    Dim 給付管理限度単位数 As Integer = m請求計算情報.get請求計算用_区分支給限度額(Me.プランまたは実績_画面から判定)
                    ' Warns only when the monthly total is above the limit; for example, a limit
                    ' of 10,000 and a total of 10,250 report an overrun of 250.
                    If 給付管理限度単位数 < 当月合計単位数 Then
                        ' The empty branches let the check go on only for the monthly plan tab
                        ' with plan data or the monthly actual tab with actual data; any other
                        ' pairing jumps past the warning.
                        If Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定 AndAlso is予定または実績 = FCLib.en.プランまたは実績.プラン Then
                        ElseIf Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績 AndAlso is予定または実績 = FCLib.en.プランまたは実績.実績 Then
                        Else
                            GoTo to_限度オーバー警告終了
                        End If

                        Dim オーバー単位数 As Integer = 当月合計単位数 - 給付管理限度単位数
                        ' The message is suppressed while Isロック中 is true.
                        If FCLib.cAdo.Isロック中 Then
                        Else
                            MsgBox("給付管理単位数が限度(" & Format(給付管理限度単位数, "#,##0") & ")を、" & Format(オーバー単位数, "#,##0") & " 単位オーバーしています。" & vbCr & vbCr & "画面下部のサービス種類・事業所別リストの「給付管理ボタン」をクリック" & vbCr & "して限度を超えないように設定してください。")
                        End If
to_限度オーバー警告終了:
                    End If
                End If
            End If



            ' Same tab and data pairing test as above; when it fails, the below-standard limit
            ' message is skipped and only the per-office display runs.
            If Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定 AndAlso is予定または実績 = FCLib.en.プランまたは実績.プラン Then
            ElseIf Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績 AndAlso is予定または実績 = FCLib.en.プランまたは実績.実績 Then
            Else
                GoTo to_事業所別単位数表示
            End If

            If FCLib.cAdo.Isロック中 = False Then
                If m請求計算情報.is区分支給限度額が基準より低い(is予定または実績) Then
                    MsgBox(m請求計算情報.createErrorMsg区分支給限度額が基準より低い(is予定または実績))
                End If
            End If
to_事業所別単位数表示:

            m事業所別_表示用単位数リスト = c表示用_事業所別単位数.Make表示用事業所_サービス種類別リスト(io単位数管理DB_リスト)

            ' Debug option that moves the preferred office's rows to the front and keeps all other
            ' rows in their original order; rows A, B, A2, C with A preferred become A, A2, B, C.
            If FCLib.PropIni.IsDebug提供票画面_指定事業所優先表示 Then
                Dim 指定事業所だけのList As New List(Of c表示用_事業所別単位数)
                For Each ie In m事業所別_表示用単位数リスト
                    If ie.FK_事業所番号 = m提供票_指定表示優先事業所_FK_事業所 Then
                        指定事業所だけのList.Add(ie)
                    End If
                Next
                For Each ie In m事業所別_表示用単位数リスト
                    If ie.FK_事業所番号 = m提供票_指定表示優先事業所_FK_事業所 Then Continue For
                    指定事業所だけのList.Add(ie)
                Next
                m事業所別_表示用単位数リスト = 指定事業所だけのList.ToArray
            End If

            With Me.クライアントForm.lst事業所別_単位数
                Dim i As Integer
                Dim 表示優先Index As Integer = -1
                .ListClear()
                For i = 0 To m事業所別_表示用単位数リスト.Length - 1
                    ' One list item per display row, with empty text and the row index as the
                    ' internal key, so item i matches m事業所別_表示用単位数リスト(i).
                    .ListAdd(New FCLib.cComboData("", CStr(i)))
                    If m提供票_指定表示優先事業所_FK_事業所 = m事業所別_表示用単位数リスト(i).FK_事業所番号 Then
                        表示優先Index = i
                    End If
                Next
                If 0 <= 表示優先Index Then

                End If
                .Refresh()
            End With


            Dim j As Integer
            ' Loops over the priority-button list and uses the same index j for the other button
            ' lists, so those lists must be at least as long. Positions past the display rows have
            ' their buttons hidden by the j < Length tests.
            For j = 0 To m優先ボタン_List.Length - 1
                Dim 訪問看護グループなら優先ボタン表示オフ As Boolean = False
                ' Rows with service type "31" or "34" are flagged so that their limit-payment
                ' button stays hidden in the non-総合事業 branch.
                If j < m事業所別_表示用単位数リスト.Length AndAlso ("31" = m事業所別_表示用単位数リスト(j).サービス種類 OrElse "34" = m事業所別_表示用単位数リスト(j).サービス種類) Then
                    訪問看護グループなら優先ボタン表示オフ = True
                End If
                ' Every priority button is hidden here, whatever the row.
                m優先ボタン_List(j).Visible = False

                If j < m事業所別_表示用単位数リスト.Length AndAlso (c請求_基本.is総合事業_独自定率サービス(m事業所別_表示用単位数リスト(j).サービス種類) OrElse c請求_基本.is総合事業_独自定額サービス(m事業所別_表示用単位数リスト(j).サービス種類)) Then

                    Dim dbデータ_登録情報_総合事業サービスコード As cデータ_登録情報_総合事業サービスコード = Ver4対応_サービスコード.get総合事業サービス_独自サービスコード(m事業所別_表示用単位数リスト(j).証記載保険者番号, m事業所別_表示用単位数リスト(j).適用開始年月, Mid(m事業所別_表示用単位数リスト(j).サービス種類, 1, 2), m事業所別_表示用単位数リスト(j).サービスコード)
                    ' For 総合事業 fixed-rate or fixed-amount rows, the limit-payment button is hidden
                    ' for the company's own users. For other users it is hidden only when the code
                    ' record exists and its 支給限度額対象区分 is not "3", so a missing record shows it.
                    If m請求計算情報.保険証情報.Is自社の利用者 Then
                        m制限給付ボタン_List(j).Visible = False
                    Else
                        If dbデータ_登録情報_総合事業サービスコード IsNot Nothing _
                            AndAlso dbデータ_登録情報_総合事業サービスコード.支給限度額対象区分 <> "3" Then
                            m制限給付ボタン_List(j).Visible = False
                        Else
                            m制限給付ボタン_List(j).Visible = True
                        End If
                    End If
                    ' The out-of-management excess button is visible only when the code record
                    ' exists and its 区分 is not "3".
                    If dbデータ_登録情報_総合事業サービスコード IsNot Nothing AndAlso dbデータ_登録情報_総合事業サービスコード.支給限度額対象区分 <> "3" Then
                        m管理外超過_総合事業定率定額ボタン_List(j).Visible = True
                    Else
                        m管理外超過_総合事業定率定額ボタン_List(j).Visible = False
                    End If

                Else
                    m管理外超過_総合事業定率定額ボタン_List(j).Visible = False
                    ' For all other rows, the limit-payment button is shown only for users who are
                    ' not the company's own, only for an existing row, and only when the service
                    ' type is neither "31" nor "34".
                    m制限給付ボタン_List(j).Visible = Not m請求計算情報.保険証情報.Is自社の利用者 AndAlso j < m事業所別_表示用単位数リスト.Length AndAlso Not 訪問看護グループなら優先ボタン表示オフ

                End If

                ' Implementation checkboxes appear only on the actual screen, and only at
                ' positions that have a display row.
                m実施チェックボックス_List(j).Visible = Me.Is実績 AndAlso j < m事業所別_表示用単位数リスト.Length

            Next

            ' Passes the in-insurance total minus the partial-burden reduction, and the excess
            ' plus the short-stay total; for example, 5,000 in-insurance units with a 200
            ' reduction pass 4,800.
            Call dispGrp単位数情報や負担金額(公費保険合計単位数, 保険内合計単位数 - 一部負担軽減分, 当月合計単位数, 超過分単位数 + 合計単位数_短期系, 一部負担軽減分)

            クライアントForm_btn利用者負担額トグルボタンClick(m利用者負担額トグル_ボタン, Nothing)


        End With


        With クライアントForm
            .日数_前月末までの連続利用分.Text = m請求計算情報.短期系日数_前月末時点の連続利用日数 & " 日"
            .日数_当月初からの連続利用分.Text = m請求計算情報.短期系日数_当月初からの連続利用日数 & " 日"
            Dim 連続日数 As Integer = m請求計算情報.短期系日数_当月初からの連続利用日数
            ' Adds the previous month's continuous days when both months' service types match as
            ' numbers, or when this month has no type but last month has one; for example, 10 days
            ' from last month plus 5 of the same type gives 15.
            If m請求計算情報.短期系日数_当月初からのサービス種類 <> "" AndAlso FCLib.fc.ToInt(m請求計算情報.短期系日数_前月末時点のサービス種類, False) = FCLib.fc.ToInt(m請求計算情報.短期系日数_当月初からのサービス種類, False) Then
                連続日数 += m請求計算情報.短期系日数_前月末時点の連続利用日数
            ElseIf m請求計算情報.短期系日数_当月初からのサービス種類 = "" AndAlso m請求計算情報.短期系日数_前月末時点のサービス種類 <> "" Then
                連続日数 += m請求計算情報.短期系日数_前月末時点の連続利用日数
            End If


            .日数_継続利用分.Text = 連続日数 & " 日"
            .日数_継続利用分.ForeColor = Color.Black
            ' The 30-day check runs only in home-care support mode, outside the TOP tab, and for
            ' the matching tab and data pairing.
            If FCLib.fc.Is居宅支援モード AndAlso Run.MajorNo <> en.タブボタン_番号.TOP画面 Then
                If Run.MinorNo = en.タブシート_番号.予定管理_月間個人予定 AndAlso is予定または実績 = FCLib.en.プランまたは実績.プラン Then
                ElseIf Run.MinorNo = en.タブシート_番号.実績管理_月間個人実績 AndAlso is予定または実績 = FCLib.en.プランまたは実績.実績 Then
                Else
                    GoTo to_月間集計表示
                End If

                ' Compares the larger of the combined days and the current-month-only days with
                ' 30. Only the combined count turns the text red, so combined 20 with current-only
                ' 31 gives the message but black text.
                If 30 < Math.Max(連続日数, m請求計算情報.短期系日数_当月単独連続利用日数) Then

                    If 30 < 連続日数 Then
                        .日数_継続利用分.ForeColor = Color.FromArgb(192, 0, 0)
                    End If
                    If FCLib.cAdo.Isロック中 Then
                    Else
                        MsgBox("ショートステイの連続日数が３０日を超えています。")
                    End If
                End If

            End If
to_月間集計表示:
            ' Every path reaches this label, so the summary labels always copy the day texts and
            ' the colour.
            mLblショート日数_前月末連続利用分_数値.Text = .日数_前月末までの連続利用分.Text
            mLblショート日数_当月初連続利用分_数値.Text = .日数_当月初からの連続利用分.Text
            mLblショート日数_継続利用分_数値.Text = .日数_継続利用分.Text
            mLblショート日数_継続利用分_数値.ForeColor = .日数_継続利用分.ForeColor

            ' Label14 turns red when any office row has excess units, and stays black otherwise.
            .Label14.ForeColor = Color.Black
            For Each ie In m事業所別_表示用単位数リスト
                If 0 < ie.単位数_超過分 Then
                    .Label14.ForeColor = Color.FromArgb(192, 0, 0)
                    Exit For
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' An empty argument keeps the value stored by an earlier call. The filter is formatted
    ''' with the stored keys.
    ''' </summary>
    Public Overloads Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")

        If findStr <> "" Then
            mFindStr = findStr
        End If

        If key1 <> "" Then
            mKey1 = key1
        End If
        If key2 <> "" Then
            mKey2 = key2
        End If
        If key3 <> "" Then
            mKey3 = key3
        End If
        If key4 <> "" Then
            mKey4 = key4
        End If
        If orderStr <> "" Then
            mOrderStr = orderStr
        End If

        ' mFindStr is used as a composite format with placeholders {0} to {3} filled by the stored
        ' keys; for example, "ID='{0}'" with key1 "5" gives "ID='5'".
        mData.LoadData("", String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), "")
    End Sub

    Public Overrides Function InvokePrintData() As Boolean

        ' Returns False without printing when no target month is selected; it also returns False
        ' when the dialog is cancelled.
        If Me.クライアントForm.cmb対象年月.SelectedItem Is Nothing Then
            Return False
        End If

        FCLib.PropRes.isJisseki = Me.Is実績


#Region "印刷範囲指定ダイアログ表示"

        Using dlg As New dlg利用提供票別表印刷

            If Me.Is実績 Then
                ' The dialog gets the office and service-type pairs from the actual month list on
                ' the actual screen, and from the plan list otherwise.
                dlg.月間個人事業所サービス情報リスト = Get事業所サービス情報リスト(m請求計算情報.DB月間実績_リスト)
            Else
                dlg.月間個人事業所サービス情報リスト = Get事業所サービス情報リスト(m請求計算情報.DB月間プラン_リスト)
            End If

            With dlg
                .InitControls(False)
                If .ShowDialog() = DialogResult.Cancel Then Return False
            End With
        End Using
#End Region


        Using wc As New cWaitカーソル(Me.クライアントForm, True)

            Dim printData As New List(Of c請求_利用者情報.提供票_予定と実績_マージ後の１行)
            Dim 提供票の印刷元のプラン指定の年月 As c請求_月単位情報

            Dim plan実績の区別 As FCLib.en.プランまたは実績 = FCLib.en.プランまたは実績.プラン
            If Me.Is実績 Then
                plan実績の区別 = FCLib.en.プランまたは実績.実績
            End If

            ' Print settings are shared through FCLib.PropRes; the plan state set here is cleared
            ' in Finally, whether printing succeeds or fails.
            FCLib.PropRes.DlgPrintTaisyoNengetu = m請求計算情報.請求年月_月初
            提供票の印刷元のプラン指定の年月 = c請求_月単位情報.Find(mCmb対象年月リスト, (CType(Me.クライアントForm.cmb対象年月.SelectedItem, FCLib.cComboData)).内部キー)
            FCLib.PropRes.DlgPrintTaisyoPlanJotai = 提供票の印刷元のプラン指定の年月.XX_状態

            Dim dbDataList As List(Of c単位数管理DB_データ) = Nothing
            ' When DlgPrintSyurui99 is set, each unit-management item is cloned into a new object
            ' before printing, so its values can be copied back afterwards.
            If FCLib.PropRes.DlgPrintSyurui99 Then
                dbDataList = New List(Of c単位数管理DB_データ)
                For Each dbSrc In m請求計算情報._p予定または実績_DB単位数管理リスト
                    dbDataList.Add(New c単位数管理DB_データ)
                    dbDataList.Last.Clone(dbSrc, False)
                Next
            End If

            Try
                ' The preview shows entries 0 to Count-1 of this list, so it is replaced with an
                ' empty list before each print.
                m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))
                Dim 帳票タイトル As String = "利用提供票・別表など"
                ' Home-care support mode or the plan screen prints the usage voucher and attached
                ' table; any other case prints the voucher as a performance report.
                If FCLib.fc.Is居宅支援モード OrElse Me.Isプラン Then
                    Dim plan実績の区別OUT As FCLib.en.プランまたは実績 = FCLib.en.プランまたは実績.プラン
                    If Me.Is実績 Then
                        plan実績の区別OUT = FCLib.en.プランまたは実績.実績
                    End If

                    With New c印刷_利用提供票_別表()
                        Call .個別_オプション指定による印刷処理(plan実績の区別OUT, en.印刷_ソート順.氏名順, m請求計算情報, Nothing)
                    End With

                    ' With the by-office option, pages are sorted by office after they are built.
                    If FCLib.PropRes.DlgPrintByJigyosyo Then
                        m印刷処理.PrintDataListOfList.Sort(New c印刷_提供票_実績報告.cソート用_印刷データ_事業所ごと順)
                    End If

                Else
                    'デフォルトで、提供票（実績報告）
                    帳票タイトル = "提供票（実績報告）"
                    With New c印刷_提供票_実績報告()
                        Call .個別_提供票_実績報告_印刷処理(m請求計算情報)
                    End With
                End If

                Dim pv As New c印刷プレビュー(FCLib.en.印刷_方向.A3横印刷, 帳票タイトル)
                Call pv.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
            Catch ex As Exception
                ' Errors are shown in a message and not rethrown, so the method still goes on to
                ' the restore step.
                MsgBox("印刷でエラーが発生しました - " & ex.Message & vbCr & ex.StackTrace)
            Finally
                FCLib.PropRes.DlgPrintTaisyoPlanJotai = Nothing
            End Try

            If dbDataList IsNot Nothing Then
                ' Copies the saved values back by index and stops at the shorter of the two lists.
                For i = 0 To m請求計算情報._p予定または実績_DB単位数管理リスト.Count - 1
                    If i > dbDataList.Count - 1 Then
                        Exit For
                    End If
                    m請求計算情報._p予定または実績_DB単位数管理リスト(i).Clone(dbDataList(i), False)
                Next
            End If
        End Using

    End Function

    Private Function Get事業所サービス情報リスト(月間データList As IList(Of c月間DB_データ)) As dlg利用提供票別表印刷.事業所サービス情報()

        ' Distinct removes duplicate office and service-type pairs according to the equality of
        ' 事業所サービス情報.
        Return (From デ月間 In 月間データList Select New dlg利用提供票別表印刷.事業所サービス情報(デ月間.FK_サービス事業所, デ月間.対象_サービス種類)).Distinct.ToArray

    End Function

    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)

        Dim dbデータ As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With Me.クライアントForm
            ' The panel is filled with the cached user data for the billing month's first day, and
            ' then the terminal-care button display is updated.
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, dbデータ, m請求計算情報.請求年月_月初)

            Call dispBtnターミナルケア算定()


        End With

    End Sub


    Public Overrides Sub bc保存成功()

        m利用者リスト.RefreshRiyosyaList()

        ' After a save, only a previously selected month whose first display text contains "なし"
        ' has its combo item rebuilt from its current state.
        Dim olddata As FCLib.cComboData = mOldSelected_Cmb対象年月
        If olddata Is Nothing = False Then

            If InStr(olddata.表示テキスト情報(0).表示テキスト, "なし") > 0 Then


                Dim 月情報 As c請求_月単位情報 = c請求_月単位情報.Find(mCmb対象年月リスト, olddata.内部キー)
                ' Leaves the method when the month is no longer in mCmb対象年月リスト.
                If 月情報 Is Nothing Then
                    Exit Sub
                End If
                Dim pd As FCLib.cComboData = Me.pEdit_Selected_Cmb対象年月(月情報, 月情報.XX_状態)
                With Me.クライアントForm.cmb対象年月
                    .Visible = False

                    Dim sd As FCLib.cComboData


                    ' Replaces the first item with the same internal key and leaves the other
                    ' items as they are.
                    For i = 0 To .Items.Count - 1
                        sd = .Items(i)
                        If sd.内部キー = pd.内部キー Then
                            .Items(i) = pd
                            Exit For
                        End If
                    Next

                    .Visible = True

                End With
            End If
        End If

    End Sub


#Region "記録による実績変更があった場合、実績に反映する"

    ''' <summary>
    ''' [スケジュール画面]にて、記録による実績データが更新されたので、モデル=>月間実績作成
    ''' 既存の実績情報があれば、サービス開始日時をキーに更新（下記のいずれかのデータのみが更新対象）
    ''' １：入浴介助スケジュール（NULL=>セット＼入浴介助区分の変更）
    ''' ２：通所系機能訓練スケジュール（NULL=>セット＼身体機能向上加算実施回数の変更）
    ''' </summary>
    ''' <param name="io月間実績スケジュール_リスト"></param>
    ''' <param name="i既存の月間実績スケジュール_リスト"></param>
    Private Function f_update記録による実績スケジュールの更新(io月間実績スケジュール_リスト As List(Of c月間DB_データ),
                                i既存の月間実績スケジュール_リスト As List(Of c月間DB_データ),
                                Optional isメッセージを表示する As Boolean = True) As Boolean
        ' Returns True when any step below reports a change.
        Dim isChange As Boolean = False


#Region "通所系利用者"
        ' For each existing day-service actual that has a service record at its start time, the
        ' first new row with the same two-character service type, office and date is removed, and
        ' then the existing row is added. isChange becomes True even when no row matched.
        If i既存の月間実績スケジュール_リスト IsNot Nothing Then
            Dim 基本_月間DB As c月間DB_データ
            For Each 既存の_月間DB In i既存の月間実績スケジュール_リスト
                If 既存の_月間DB.Is通所系スケジュール Then

                Else
                    Continue For
                End If

                If m請求計算情報.f_Findサービス〆記録(既存の_月間DB.サービス開始日時) Is Nothing = False Then

                    For Each 基本_月間DB In io月間実績スケジュール_リスト

                        If 既存の_月間DB.Is通所系スケジュール _
                                    AndAlso Mid(既存の_月間DB.対象_サービス種類, 1, 2) = Mid(基本_月間DB.対象_サービス種類, 1, 2) _
                                    AndAlso 既存の_月間DB.FK_サービス事業所 = 基本_月間DB.FK_サービス事業所 _
                                    AndAlso FCLib.fc.d日付関係.西暦YMD(既存の_月間DB.サービス開始日時) = FCLib.fc.d日付関係.西暦YMD(基本_月間DB.サービス開始日時) Then
                            io月間実績スケジュール_リスト.Remove(基本_月間DB)

                            ' Leaving the loop right after Remove matters, because changing a List
                            ' while For Each enumerates it makes the enumerator throw on the next
                            ' step.
                            Exit For
                        End If
                    Next
                    isChange = True

                    io月間実績スケジュール_リスト.Add(既存の_月間DB)

                End If
            Next

        End If
#End Region

        ' Four record-based adjustments run in this fixed order on the same list, and each one may
        ' show messages depending on isメッセージを表示する.
        If m請求計算情報.f_Remove月間スケジュール_リストByサービス開始終了_記録データ(io月間実績スケジュール_リスト, propSelected_対象年月_年月日, isメッセージを表示する) Then
            isChange = True
        End If

        If m請求計算情報.f_Set月間スケジュール_リストBy入浴介助記録データ(io月間実績スケジュール_リスト, isメッセージを表示する) Then
            isChange = True
        End If
        If m請求計算情報.f_Set月間スケジュール_リストBy機能訓練記録データ(io月間実績スケジュール_リスト, isメッセージを表示する) Then
            isChange = True
        End If
        If m請求計算情報.f_Change月間スケジュール開始終了時間_リストByサービス開始終了_記録データ(io月間実績スケジュール_リスト, isメッセージを表示する) Then
            isChange = True
        End If
        Return isChange
    End Function

#End Region

End Class
