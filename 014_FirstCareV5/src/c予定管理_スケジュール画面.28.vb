' Handles the drop of the floating service-type button on the schedule screen. It builds a
' placeholder schedule entry for the dragged service type, adds it to the active view, and narrows
' the type using the user's care level, the mid-month change day and the company's registered
' offices, with a selection dialog where a choice is needed. State set during the drag
' (mSyuruiFocusNo, mSyuruiCaption, mIsDragInView, m小規模多機能サービス種別 and the drag flags) feeds one
' display schedule object. A week-view path that is not cancelled ends in
' クライアントForm_DoubleClick週間スケジュール, while month and frame paths end in
' クライアントForm_DoubleClick月間スケジュール. Every dialog cancel stores the entry, calls サービス種類吹き出し_Closed
' and returns.
Imports FCLib

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    ''' <summary>
    ''' The drop point of the drag. It relies on the drag having already set mSyuruiFocusNo,
    ''' mSyuruiCaption, m小規模多機能サービス種別, mViewLeft/mViewTop and the mIsDrag中 flags. It only reads
    ''' them, except for mIsDragInView, which it clears, and the stay-drag flag, which the month
    ''' view clears.
    ''' </summary>
    Private Sub btnドラッグ中サービス種類_MouseUp(sender As Object, e As MouseEventArgs) Handles btnドラッグ中サービス種類.MouseUp
        ' The drag image is hidden before any dialog opens. Its Left, Top, Width and Height are
        ' still read further down for the drop rectangle, and hiding a control leaves those values
        ' unchanged.
        btnドラッグ中サービス種類.Visible = False

        ' The flag is copied to a local and the field is cleared at once. The rest of the method
        ' works on the local value, so mIsDragInView is already False on every early Exit Sub
        ' below.
        Dim wasDragInView = mIsDragInView
        mIsDragInView = False

        ' This is set before any dialog, so paths that end without a dialog also leave this
        ' cancel-after mode in place. Each cancel branch below assigns the same value again.
        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー

        ' syurui starts as the focused service-type number in string form. It may be rewritten
        ' below by the care-level conversion. Later branches compare it with literals such as
        ' "61", "65", "15" and "73", so those rewrites decide which dialog appears.
        Dim syurui = mSyuruiFocusNo
        Dim q As String
        ' The date is today, but never earlier than the first day of the billing month. For
        ' example, if today falls before the 1st of the shown 請求年月, the placeholder is dated that
        ' 1st instead.
        Dim nowDate As DateTime = fc.d日付関係.当日(False)
        If nowDate < m請求計算情報.請求年月_月初 Then
            nowDate = m請求計算情報.請求年月_月初
        End If
        ' Start and end both get nowDate, passed through a YMDHMS string and DateJp.CDate. The
        ' entry is a placeholder; its later position comes from the drop rectangle set below, or
        ' its times are cleared when the drop was outside the view.
        Dim つり吹き出し_スケジュールデータ = c表示用スケジュール_共通.Create仮作成_表示用スケジュール(syurui, mSelected利用者Key, "", DateJp.CDate(fc.d日付関係.西暦YMDHMS(nowDate)), DateJp.CDate(fc.d日付関係.西暦YMDHMS(nowDate)), "")
        つり吹き出し_スケジュールデータ.Isサービス種類ボタンのクリックによる新規作成 = True '利用者IDと事業所Keyは必要無し。

        ' The month-end care level is the default. Only the month view on the small-multi version
        ' replaces it with the level of the dropped day. Every later test on it is a substring
        ' match for 支援, 要介護, 要支援 or 事業対象者.
        Dim 要介護度 = m請求計算情報.保険証情報.月末の要介護度
        ' This becomes True only when the unconverted syurui is "73" and the button caption is one
        ' of the two 77 abbreviations. It skips the care-level conversion, and at L_Dbl /
        ' L_Tuikabaro2 it turns the service type into 77.
        Dim IS小規模多機能_初期加算_ As Boolean = False

        With つり吹き出し_スケジュールデータ
            ' Types 73/75 get the stay flag only when the drag carried a stay schedule. Types
            ' 13/63 get the medical information-provision code only when the drag carried a
            ' medical nursing schedule. Both numbers are read from the type the placeholder was
            ' created with.
            If 73 = fc.ToInt(.対象_サービス種類, False) OrElse 75 = fc.ToInt(.対象_サービス種類, False) Then
                If mIsDrag中の小規模多機能_宿泊スケジュール Then .Is小規模多機能_宿泊スケジュール = True
            End If
            If 13 = fc.ToInt(.対象_サービス種類, False) OrElse 63 = fc.ToInt(.対象_サービス種類, False) Then
                If mIsDrag中の医療訪問看護_スケジュール Then .サービスコード = c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費
            End If

            ' A drop inside the view converts the button's bounds into view coordinates by
            ' subtracting the view origin. For example, button Left 350 with mViewLeft 200 gives
            ' left 150. Width and height are copied from the button.
            If wasDragInView Then
                .left = btnドラッグ中サービス種類.Left - mViewLeft
                .top = btnドラッグ中サービス種類.Top - mViewTop
                .width = btnドラッグ中サービス種類.Width
                .height = btnドラッグ中サービス種類.Height
            Else
                .left = 0
                .top = 0
                .width = 0
                .height = 0
                .サービス開始日時 = Nothing
                .サービス終了日時 = Nothing
            End If

            ' This test runs on syurui before any conversion. It compares the drag button's
            ' caption with the 77 short names for 未定義 and 初期加算, so a 73 button showing either
            ' caption is treated as 初期加算.
            If "73" = syurui Then
                If mSyuruiCaption = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.未定義, False) OrElse mSyuruiCaption = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.初期加算, False) Then
                    IS小規模多機能_初期加算_ = True
                End If
            End If

            ' The care level picks the service family. A level containing 支援 (for example 要支援1) or
            ' 事業対象者 rewrites syurui through Get居宅To予防_サービス種類, while 要介護 levels leave it unchanged.
            ' On the small-multi version in month view, the level is taken from the day that
            ' Calcドット数To日付 returns for the entry.
            If Not IS小規模多機能_初期加算_ Then
                If fc.Is小規模多機能版_認証済み AndAlso mView表示形式 = FCLib.en.View表示形式.月間ビュー Then
                    要介護度 = m請求計算情報.保険証情報.要介護リスト(クライアントForm.My月間_スケジュールビュー1.Calcドット数To日付(つり吹き出し_スケジュールデータ).Day)
                End If
                If InStr(要介護度, "支援") > 0 Then
                    syurui = c請求_基本.Get居宅To予防_サービス種類(syurui)
                ElseIf InStr(要介護度, "事業対象者") > 0 Then
                    syurui = c請求_基本.Get居宅To予防_サービス種類(syurui)
                End If
            End If
            ' q keeps the service type used for the default block height in the month view. The
            ' small-multi block below may replace q, but the q = syurui copy is always made first.
            q = syurui
            ' When a small-multi kind was chosen during the drag, syurui holds a colour type. It
            ' is mapped to the small-multi kind, and the stay flag is set only when that kind is
            ' 宿泊. q becomes the real service type as two digits (for example 5 becomes "05"),
            ' while syurui keeps the colour value for the branches below.
            If fc.Is小規模多機能版_認証済み AndAlso m小規模多機能サービス種別 <> en.小規模多機能サービス種別.未定義 Then
                'ドラッグ後の時点で色種類に変換しておく
                .小規模多機能_サービス種別 = c共通_各サービス.小規模多機能.予定管理色サービス種類To小規模多機能サービス種別(fc.ToInt(syurui, False))
                q = Format(c共通_各サービス.小規模多機能.予定管理色サービス種類Toサービス種類(fc.ToInt(syurui, False)), "00")
                .Is小規模多機能_宿泊スケジュール = (.小規模多機能_サービス種別 = en.小規模多機能サービス種別.宿泊)
            End If

            ' The placeholder starts in the normal button state, whichever path it takes
            ' afterwards.
            .Isボタン_状態 = FCLib.en.ボタン_状態.button_nomal_状態
        End With

        Dim flg訪問看護_利用できる As Boolean = Not ("" = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13)).詳細_訪問看護_医療_ステーションコード)
        Dim flg定期巡回連携あり As Boolean = Not (mCashManager.f_Find訪問看護_定期巡回連携あり() Is Nothing)

        If PropIni.IsDebug_訪問看護_定期巡回 Then
            Dim cUser_ = mCashManager.Get利用者情報(mSelected利用者Key)
            Dim list_hokensyas_ As List(Of cデータ_利用者_医療保険_被保) = cUser_.GetHokensyoInf_IryoN(m請求計算情報.請求年月_月末)
            If list_hokensyas_ Is Nothing OrElse list_hokensyas_.Count = 0 Then
                '被保険者では見つからない場合は公費を検索する。
                Dim List_Koufus_ As List(Of cデータ_利用者_医療保険_公費) = cUser_.GetKohiInf_IryoN(m請求計算情報.請求年月_月末, Date.MinValue, 190001)
                If List_Koufus_ Is Nothing OrElse List_Koufus_.Count = 0 Then
                    flg訪問看護_利用できる = False
                End If
            End If
        Else
            flg訪問看護_利用できる = False
            flg定期巡回連携あり = False
        End If

        ' Only the week-view case returns from inside this Select: each week path either exits on
        ' cancel or ends at L_Dbl with the week double-click handler. The month and frame views
        ' fall through to the dialog chain after End Select.
        Select Case mView表示形式
            Case FCLib.en.View表示形式.週間ビュー
                Dim my = クライアントForm.My週間ビュー1
                ' The entry joins the week view's list before any dialog, so it is already in that
                ' list if a dialog is cancelled. Only an in-view drop triggers Calcドット数To時間 and a
                ' repaint.
                my._My表示ViewManager.表示用スケジュールリスト.Add(つり吹き出し_スケジュールデータ)
                If wasDragInView Then
                    'ドラッグなら
                    my.Calcドット数To時間()
                    Call my.Refresh()
                Else
                    '画面に出さない。
                End If

                ' Without the small-multi licence, 73/75 open the community-based type dialog with
                ' 72 preselected. With the licence this block is skipped, and none of the
                ' following branches match 73 or 75, so control reaches L_Dbl directly.
                If "73" = syurui _
                 OrElse "75" = syurui Then
                    If fc.Is小規模多機能版_認証済み = False Then
                        Using フォーム2 = New dlg地域密着型サービス種類選択
                        With フォーム2
                            .radio72_認知症対応型通所介護.Checked = True

                            If "71" = syurui Then
                                .radio71_夜間対応型訪問介護.Enabled = False
                            End If

                            ' A three-step swap: 76 takes 77's Top, and 77 takes 76's old Top
                            ' saved in tmp.
                            Dim tmp = .radio76_定期巡回随時訪問介護看護.Top
                            .radio76_定期巡回随時訪問介護看護.Top = .radio77_複合型サービス.Top
                            .radio77_複合型サービス.Top = tmp

                            ' This is the cancel pattern repeated in every dialog below. It marks
                            ' the return value as cancelled, keeps the placeholder in m吹き出し表示用データ,
                            ' and calls サービス種類吹き出し_Closed with Run.サービス種類吹き出し_スケジュールデータ. It then
                            ' returns without calling any double-click handler.
                            If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                                m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                                m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                                Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                                Exit Sub
                            Else
                                ' 71, 72 and 73 are set as fixed numbered strings, while 76 and 77
                                ' come from Getサービス種類名称 with the numbered option. Choosing 76 also
                                ' sets its default end time through s_set定期巡回_デフォルトサービス終了時間.
                                If .radio71_夜間対応型訪問介護.Checked Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = "71.夜間対応型訪問介護"
                                ElseIf .radio72_認知症対応型通所介護.Checked Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = "72.認知症対応型通所介護"
                                ElseIf .radio73_小規模多機能型居宅介護.Checked Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = "73.小規模多機能型居宅介護"
                                ElseIf .radio76_定期巡回随時訪問介護看護.Checked Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(76, en.Getサービス種類名称_オプション.番号つき, False)
                                    Call s_set定期巡回_デフォルトサービス終了時間(つり吹き出し_スケジュールデータ)
                                ElseIf .radio77_複合型サービス.Checked Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)
                                End If
                            End If
                        End With
                        End Using

                        ' Skips the 61/65/13/15 branches. syurui is still 73 or 75, so L_Dbl only
                        ' applies its 初期加算 caption rule.
                        GoTo L_Dbl
                    End If
                End If
                ' "61" can arrive here from the care-level conversion above.
                ' is予防_事業_選択ダイアログ表示ButtonClicked decides whether a dialog is shown. When it
                ' returns False, nothing changes and control reaches L_Dbl with the type the
                ' placeholder was created with.
                If "61" = syurui Then
                    If is予防_事業_選択ダイアログ表示ButtonClicked("61", 要介護度) = False Then
                    Else
                        Using flg = New dlgサービス種類選択(False)
                        With flg
                            ' A 要支援 level and a 事業対象者 level get the same setup: 予防 is hidden and
                            ' the four 総合事業 radios are shown. Any other level leaves the dialog's
                            ' own initial radio states.
                            If 0 < InStr(要介護度, "要支援") Then
                                .radio予防.Enabled = False
                                .radio予防.Visible = False

                                .radio総合事業みなし.Enabled = True
                                .radio総合事業みなし.Visible = True

                                .radio総合事業_独自.Enabled = True
                                .radio総合事業_独自.Visible = True

                                .radio総合事業_定率.Enabled = True
                                .radio総合事業_定率.Visible = True

                                .radio総合事業_定額.Enabled = True
                                .radio総合事業_定額.Visible = True

                            ElseIf 0 < InStr(要介護度, "事業対象者") Then
                                .radio予防.Enabled = False
                                .radio予防.Visible = False

                                .radio総合事業みなし.Enabled = True
                                .radio総合事業みなし.Visible = True

                                .radio総合事業_独自.Enabled = True
                                .radio総合事業_独自.Visible = True

                                .radio総合事業_定率.Enabled = True
                                .radio総合事業_定率.Visible = True

                                .radio総合事業_定額.Enabled = True
                                .radio総合事業_定額.Visible = True

                            End If

                            ' Each Checked value copies the Enabled value set just above, so a
                            ' disabled 予防 stays unchecked and an enabled みなし is preselected. These
                            ' lines must come after the Enabled assignments.
                            .radio総合事業みなし.Checked = .radio総合事業みなし.Enabled
                            .radio予防.Checked = .radio予防.Enabled
                            If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                                m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                                m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                                Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                                Exit Sub
                            End If

                            ' The radios map to 61 or A1–A4. Because of the ElseIf order, 予防 wins
                            ' if more than one radio reads Checked. If none is checked, the type
                            ' stays as created.
                            If .radio予防.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("61", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業みなし.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A1", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_独自.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A2", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_定率.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A3", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_定額.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A4", en.Getサービス種類名称_オプション.番号つき, False)
                            End If
                        End With
                        End Using

                        GoTo L_Dbl
                    End If

                ElseIf "65" = syurui Then
                    ' This mirrors the 61 branch, but uses dlgサービス種類選択(True) and the codes 65 and
                    ' A5–A8.
                    If is予防_事業_選択ダイアログ表示ButtonClicked("65", 要介護度) = False Then
                    Else
                        Using flg = New dlgサービス種類選択(True)
                        With flg
                            If 0 < InStr(要介護度, "要支援") Then
                                .radio予防.Enabled = False
                                .radio予防.Visible = False

                                .radio総合事業みなし.Enabled = True
                                .radio総合事業みなし.Visible = True

                                .radio総合事業_独自.Enabled = True
                                .radio総合事業_独自.Visible = True

                                .radio総合事業_定率.Enabled = True
                                .radio総合事業_定率.Visible = True

                                .radio総合事業_定額.Enabled = True
                                .radio総合事業_定額.Visible = True
                            ElseIf 0 < InStr(要介護度, "事業対象者") Then
                                .radio予防.Enabled = False
                                .radio予防.Visible = False

                                .radio総合事業みなし.Enabled = True
                                .radio総合事業みなし.Visible = True

                                .radio総合事業_独自.Enabled = True
                                .radio総合事業_独自.Visible = True

                                .radio総合事業_定率.Enabled = True
                                .radio総合事業_定率.Visible = True

                                .radio総合事業_定額.Enabled = True
                                .radio総合事業_定額.Visible = True
                            End If

                            .radio総合事業みなし.Checked = .radio総合事業みなし.Enabled
                            .radio予防.Checked = .radio予防.Enabled
                            If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                                m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                                m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                                Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                                Exit Sub
                            End If

                            If .radio予防.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業みなし.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A5", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_独自.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A6", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_定率.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A7", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_定額.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A8", en.Getサービス種類名称_オプション.番号つき, False)
                            End If
                        End With
                        End Using

                        GoTo L_Dbl
                    End If

                ElseIf "13" = syurui OrElse "63" = syurui Then
                    ' Visit nursing 13/63 uses its own selection dialog. A non-cancel result is
                    ' stored on the entry as _p吹き出し_訪問看護_サービス別, and the service type is not
                    ' changed here.
                    Dim r_visit_kango_ = f_select訪問看護サービスBy選択ダイアログ(つり吹き出し_スケジュールデータ)
                    If c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.キャンセル = r_visit_kango_ Then
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                        m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                        Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                        Exit Sub
                    End If
                    つり吹き出し_スケジュールデータ._p吹き出し_訪問看護_サービス別 = r_visit_kango_
                ElseIf syurui = "15" Then

                    ' On the small-multi version, 15 gets no dialog in the week view. Otherwise
                    ' the offices registered for 78 and 15 decide whether the result is fixed
                    ' without asking.
                    If fc.Is小規模多機能版_認証済み Then
                    Else
                        Dim 地域密着_連携先_FK_事業所 As String = ""
                        Dim is地域密着_を優先で固定する As Boolean = False
                        地域密着_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(78)
                        Dim 通常_連携先_FK_事業所 As String = ""
                        Dim is通常_を優先で固定する As Boolean = False
                        通常_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(15)

                        ' In 提供モード there are three fixing rules. No office for 78 fixes the result
                        ' to 15. No office for 15 while Is_Term_78 holds for the selected month
                        ' fixes it to 78. With both offices registered, a 15 office whose 施設区分 for
                        ' that month converts to 3 or 5 also fixes it to 78.
                        If Is提供モード AndAlso 地域密着_連携先_FK_事業所 = "" Then is地域密着_を優先で固定する = True
                        If Is提供モード AndAlso 通常_連携先_FK_事業所 = "" AndAlso Is_Term_78(propSelected_対象年月_年月日) Then is通常_を優先で固定する = True
                        If Is提供モード AndAlso 通常_連携先_FK_事業所 <> "" AndAlso 地域密着_連携先_FK_事業所 <> "" AndAlso Is_Term_78(propSelected_対象年月_年月日) Then
                            Dim s = mCashManager.Get_サービス事業所情報_PK_Key(通常_連携先_FK_事業所)
                            Dim 地域密着区分_連携先 = s.詳細_通所介護_施設区分(propSelected_対象年月_年月日, False)

                            If 3 = fc.ToInt(地域密着区分_連携先, False) OrElse 5 = fc.ToInt(地域密着区分_連携先, False) Then
                                is通常_を優先で固定する = True
                            End If
                        End If

                        Using flg = New dlgサービス種類選択(True)
                        With flg
                            Dim is居宅を有効にするflg As Boolean = False
                            '15.居宅。switchは、居宅に限定する
                            'この部分は、予定管理のView上で、ドラッグした場所に、要支援、要介護、事業対象者（つまり現在地と、前月登録があればそれの取得）である場合に「選択ダイアログを出したいサービス種類」である場合に居宅/予防を表示する。
                            Dim cur_要介護度_1 = ""
                            Dim cur_要介護度_2 = ""

                            'この関数に指定する、ドラッグしていた日付もまた、ドラッグした場所の日付でなくてはならない。0:00〜設定時間が欲しいならば別途調整必要。
                            If 0 < m請求計算情報.保険証情報.月途中_変更日 Then
                                cur_要介護度_1 = m請求計算情報.保険証情報.要介護リスト(m請求計算情報.保険証情報.月途中_変更日 - 1)
                                cur_要介護度_2 = m請求計算情報.保険証情報.要介護リスト(m請求計算情報.保険証情報.月途中_変更日)
                            End If
                            ' 居宅 is offered in two cases: there is no change day and the month-end
                            ' level contains 要介護, or both sides of the change contain 要介護. In any
                            ' other case no radio is prepared, the dialog never opens, and the
                            ' type stays as created.
                            If InStr(要介護度, "要介護") > 0 And cur_要介護度_1 = "" And cur_要介護度_2 = "" Then
                                is居宅を有効にするflg = True
                            End If
                            If InStr(cur_要介護度_1, "要介護") > 0 And InStr(cur_要介護度_2, "要介護") > 0 Then
                                is居宅を有効にするflg = True
                            End If


                            If is居宅を有効にするflg Then
                                .radio居宅.Enabled = True
                                .radio居宅.Visible = True

                                ' When the result is fixed to 15, the 地域密着 radio is left as the
                                ' dialog built it. Otherwise it is made visible and enabled only
                                ' when Is_Term_78 holds for the selected month.
                                If is地域密着_を優先で固定する Then

                                Else
                                    Dim y = propSelected_対象年月_年月日
                                    If Is_Term_78(y) Then '現在の対象年月
                                        .radio地域密着.Enabled = True
                                        .radio地域密着.Visible = True
                                    Else

                                        .radio地域密着.Enabled = False
                                        .radio地域密着.Visible = True
                                    End If


                                End If


                                ' A fixed result skips the dialog. The type is set to 15 or 78 and
                                ' the week double-click handler is called at once, which also
                                ' bypasses the 77 caption rule at L_Dbl.
                                If is地域密着_を優先で固定する Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick週間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If
                                If is通常_を優先で固定する Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick週間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If

                                .radio居宅.Checked = .radio居宅.Enabled 'この設定は、Enabledの代入の後に行う
                                ' After OK, 居宅 maps to 15 and 地域密着 to 78. If neither is checked,
                                ' the type stays as created.
                                If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                                    Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                                    m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                                    m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                                    Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                                    Exit Sub
                                Else
                                    If .radio居宅.Checked Then
                                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号つき, False)
                                    ElseIf .radio地域密着.Checked Then
                                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号つき, False)
                                    End If
                                End If
                            End If

                        End With
                        End Using
                    End If
                End If
' L_Dbl collects every non-cancelled week path, including the paths where no dialog was shown.
L_Dbl:

                ' A 73 drag whose caption is a 77 abbreviation ends as type 77 in the week view,
                ' overriding whatever a dialog above chose.
                If "73" = syurui Then
                    If mSyuruiCaption = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.未定義, False) OrElse mSyuruiCaption = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(77, en.小規模多機能サービス種別.初期加算, False) Then
                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)
                    End If
                End If

                ' This Exit Sub keeps the week view from running the month-view dialog chain after
                ' End Select.
                Call クライアントForm_DoubleClick週間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                Exit Sub

            ' In the month view the entry goes into one of two views before any dialog.
            ' Period-type, stay, medical-period and 初期加算 entries go to the
            ' short-term/welfare-equipment view; all others go to the schedule view.
            Case FCLib.en.View表示形式.月間ビュー
                If fc.Is小規模多機能版_認証済み Then
                    ' On the small-multi version the block height is row height times the type's
                    ' default height, halved. For example, _MyTimeHeight 25 with a default of 3
                    ' for q gives 25 * 3 / 2 = 37.5, which CInt rounds to the even value 38.
                    Dim timeHeight = クライアントForm.My月間_スケジュールビュー1._MyTimeHeight
                    つり吹き出し_スケジュールデータ.height = CInt(timeHeight * GetDefaultHeight_サービス種類(q) / 2)
                End If

                If つり吹き出し_スケジュールデータ.Is期間あり_スケジュール OrElse つり吹き出し_スケジュールデータ.Is小規模多機能_宿泊スケジュール OrElse つり吹き出し_スケジュールデータ.Is医療訪問看護_期間あり_スケジュール _
                       OrElse つり吹き出し_スケジュールデータ.小規模多機能_サービス種別 = en.小規模多機能サービス種別.初期加算 Then
                    ' After the entry is added, Calcドット数To時間 and Refresh are called on that view.
                    ' In the month view this happens whether or not the drop was inside the view.
                    With クライアントForm.My月間_短期系_福祉用具ビュー1
                        ._My表示ViewManager.表示用スケジュールリスト.Add(つり吹き出し_スケジュールデータ)

                        Call .Calcドット数To時間()
                        Call .Refresh()
                    End With
                Else
                    With クライアントForm.My月間_スケジュールビュー1
                        ._My表示ViewManager.表示用スケジュールリスト.Add(つり吹き出し_スケジュールデータ)

                        Call .Calcドット数To時間()
                        Call .Refresh()
                    End With
                End If


                ' The stay flag from the drag is applied again after the entry joins the view, and
                ' then the drag field is cleared. Only the month view clears it.
                If mIsDrag中の小規模多機能_宿泊スケジュール Then
                    つり吹き出し_スケジュールデータ.Is小規模多機能_宿泊スケジュール = True
                End If
                mIsDrag中の小規模多機能_宿泊スケジュール = False
            ' The frame view adds the entry to no view and goes straight to the dialog chain
            ' below.
            Case FCLib.en.View表示形式.フレーム
        End Select

        ' Only the month and frame views get here. Without the licence, 73/75 open the same
        ' community-based dialog as in the week view, but here all five choices take their names
        ' from Getサービス種類名称.
        If "73" = syurui OrElse "75" = syurui Then
            If fc.Is小規模多機能版_認証済み = False Then
                Using フォーム2 = New dlg地域密着型サービス種類選択
                With フォーム2
                    .radio72_認知症対応型通所介護.Checked = True

                    Dim tmp = .radio76_定期巡回随時訪問介護看護.Top
                    .radio76_定期巡回随時訪問介護看護.Top = .radio77_複合型サービス.Top
                    .radio77_複合型サービス.Top = tmp

                    If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                        m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                        Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                        Exit Sub
                    Else
                        If .radio71_夜間対応型訪問介護.Checked Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(71, en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio72_認知症対応型通所介護.Checked Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(72, en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio73_小規模多機能型居宅介護.Checked Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(73, en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio76_定期巡回随時訪問介護看護.Checked Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(76, en.Getサービス種類名称_オプション.番号つき, False)
                            Call s_set定期巡回_デフォルトサービス終了時間(つり吹き出し_スケジュールデータ)
                        ElseIf .radio77_複合型サービス.Checked Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)
                        End If
                    End If
                End With
                End Using

                ' L_Tuikabaro2 applies the 初期加算 rule and then calls the month double-click
                ' handler.
                GoTo L_Tuikabaro2
            End If
        End If
        ' "11" reaches this branch only when the care level did not trigger the 予防 conversion, so
        ' 居宅 (11) can be offered next to the 予防/総合事業 choices. s is the level on the day under the
        ' entry, read through the month schedule view.
        If "61" = syurui OrElse "11" = syurui Then
            Dim s = m請求計算情報.保険証情報.要介護リスト(クライアントForm.My月間_スケジュールビュー1.Calcドット数To日付(つり吹き出し_スケジュールデータ).Day)
            Dim cur_要介護度_1 = ""
            Dim cur_要介護度_2 = ""

            '＊この関数に指定する、ドラッグしていた日付もまた、ドラッグした場所の日付でなくてはならない。0:00〜設定時間が欲しいならば別途調整必要。
            If 0 < m請求計算情報.保険証情報.月途中_変更日 Then
                cur_要介護度_1 = m請求計算情報.保険証情報.要介護リスト(m請求計算情報.保険証情報.月途中_変更日 - 1)
                cur_要介護度_2 = m請求計算情報.保険証情報.要介護リスト(m請求計算情報.保険証情報.月途中_変更日)
            End If

            ' The DraggedInView test decides whether a dialog appears. When it returns False no
            ' type is chosen, the If chain ends, and control reaches L_Tuikabaro2.
            If is予防_事業_選択ダイアログ表示DraggedInView("61", 要介護度, wasDragInView, s) Then
                Using フォーム2 = New dlgサービス種類選択(False)
                With フォーム2
                    ' For a drop outside the view, the radios follow the two sides of the
                    ' mid-month change and the month-end level. For a drop inside the view, only
                    ' s, the level on the dropped day, is used.
                    If Not wasDragInView Then
                        If 0 < InStr(cur_要介護度_1, "要介護") OrElse 0 < InStr(cur_要介護度_2, "要介護") Then
                            .radio居宅.Enabled = True
                            .radio居宅.Visible = True
                        End If

                        ' "0 < InStr(...) = False" is evaluated left to right as (0 < InStr(...))
                        ' = False, which means "does not contain". So the 要支援 setup runs when
                        ' either side of the change or the month-end level contains 要支援; otherwise
                        ' control jumps to the 事業対象者 test.
                        If 0 < InStr(cur_要介護度_1, "要支援") OrElse 0 < InStr(cur_要介護度_2, "要支援") Then
                        ElseIf 0 < InStr(要介護度, "要支援") = False Then
                            GoTo L_LOOP_要支援
                        End If
                        .radio予防.Enabled = False
                        .radio予防.Visible = False

                        .radio総合事業みなし.Enabled = True
                        .radio総合事業みなし.Visible = True

                        .radio総合事業_独自.Enabled = True
                        .radio総合事業_独自.Visible = True

                        .radio総合事業_定率.Enabled = True
                        .radio総合事業_定率.Visible = True

                        .radio総合事業_定額.Enabled = True
                        .radio総合事業_定額.Visible = True
                        ' After the 要支援 setup, the 事業対象者 test is skipped; both setups set the same
                        ' radios.
                        GoTo L_事業対象者
L_LOOP_要支援:


                        ' The same test is applied for 事業対象者, with the same left-to-right parsing.
                        ' When neither 要支援 nor 事業対象者 is found, no 予防 or 総合事業 radio is changed.
                        If 0 < InStr(cur_要介護度_1, "事業対象者") OrElse 0 < InStr(cur_要介護度_2, "事業対象者") Then
                        ElseIf 0 < InStr(要介護度, "事業対象者") = False Then
                            GoTo L_事業対象者
                        End If


                        .radio予防.Enabled = False
                        .radio予防.Visible = False

                        .radio総合事業みなし.Enabled = True
                        .radio総合事業みなし.Visible = True

                        .radio総合事業_独自.Enabled = True
                        .radio総合事業_独自.Visible = True

                        .radio総合事業_定率.Enabled = True
                        .radio総合事業_定率.Visible = True

                        .radio総合事業_定額.Enabled = True
                        .radio総合事業_定額.Visible = True
L_事業対象者:
                    Else
                        ' Inside the view, only a 要支援 level on the dropped day hides 予防. The four
                        ' 総合事業 radios are shown for every level.
                        If 0 < InStr(s, "要支援") Then
                            .radio予防.Enabled = False
                            .radio予防.Visible = False
                        End If

                        .radio総合事業みなし.Enabled = True
                        .radio総合事業みなし.Visible = True

                        .radio総合事業_独自.Enabled = True
                        .radio総合事業_独自.Visible = True

                        .radio総合事業_定率.Enabled = True
                        .radio総合事業_定率.Visible = True

                        .radio総合事業_定額.Enabled = True
                        .radio総合事業_定額.Visible = True
                    End If


                    .radio総合事業みなし.Checked = .radio総合事業みなし.Enabled
                    .radio予防.Checked = .radio予防.Enabled
                    .radio居宅.Checked = .radio居宅.Enabled 'この設定は、Enabledの代入の後に行う

                    If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                        m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                        Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                        Exit Sub
                    Else
                        ' Mapping: 居宅→11, 予防→61, みなし→A1, 独自→A2, 定率→A3, 定額→A4. If more than one
                        ' reads Checked, the ElseIf order decides; if none does, the type stays as
                        ' created.
                        If .radio居宅.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("11", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio予防.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("61", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業みなし.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A1", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業_独自.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A2", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業_定率.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A3", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業_定額.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A4", en.Getサービス種類名称_オプション.番号つき, False)
                        End If
                    End If
                End With
                End Using

                GoTo L_Tuikabaro2
            End If
        ElseIf "65" = syurui OrElse "15" = syurui Then
            ' This branch combines the care-level rules with the company's offices for 78, 15 and
            ' A5–A8. It also has two direct exits that skip the dialog and L_Tuikabaro2.
            Dim s = m請求計算情報.保険証情報.要介護リスト(クライアントForm.My月間_スケジュールビュー1.Calcドット数To日付(つり吹き出し_スケジュールデータ).Day)
            Dim cur_要介護度_1 = ""
            Dim cur_要介護度_2 = ""

            Dim 地域密着_連携先_FK_事業所 As String = ""
            Dim is地域密着_を優先で固定する As Boolean = False
            Dim 通常_連携先_FK_事業所 As String = ""
            Dim 通常_連携先固定 As Boolean = False
            Dim 総合事業みなし_連携先_FK_事業所 = ""
            Dim 独自_連携先_FK_事業所 = ""
            Dim 定率_連携先_FK_事業所 = ""
            Dim 定額_連携先_FK_事業所 = ""
            Dim is総合事業_全てのサービス種類は利用しない As Boolean = False

            '＊この関数に指定する、ドラッグしていた日付もまた、ドラッグした場所の日付でなくてはならない。0:00〜設定時間が欲しいならば別途調整必要。
            If 0 < m請求計算情報.保険証情報.月途中_変更日 Then
                cur_要介護度_1 = m請求計算情報.保険証情報.要介護リスト(m請求計算情報.保険証情報.月途中_変更日 - 1)
                cur_要介護度_2 = m請求計算情報.保険証情報.要介護リスト(m請求計算情報.保険証情報.月途中_変更日)
            End If

            地域密着_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(78)
            ' These are the same fixing rules as the week 15 branch. A missing 78 office fixes the
            ' type to 15. A missing 15 office in a 78 term, or a 15 office with 施設区分 3 or 5, fixes
            ' it to 78.
            If Is提供モード AndAlso 地域密着_連携先_FK_事業所 = "" Then is地域密着_を優先で固定する = True
            通常_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(15)
            If Is提供モード AndAlso 通常_連携先_FK_事業所 = "" AndAlso Is_Term_78(propSelected_対象年月_年月日) Then 通常_連携先固定 = True
            If Is提供モード AndAlso 通常_連携先_FK_事業所 <> "" AndAlso 地域密着_連携先_FK_事業所 <> "" AndAlso Is_Term_78(propSelected_対象年月_年月日) Then
                Dim 地域密着区分_連携先 = mCashManager.Get_サービス事業所情報_PK_Key(通常_連携先_FK_事業所).詳細_通所介護_施設区分(propSelected_対象年月_年月日, False)

                If 3 = fc.ToInt(地域密着区分_連携先, False) OrElse 5 = fc.ToInt(地域密着区分_連携先, False) Then
                    通常_連携先固定 = True
                End If
            End If


            総合事業みなし_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A5")
            独自_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A6")
            定率_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A7")
            定額_連携先_FK_事業所 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("A8")
            ' In 提供モード, having no office for any of A5–A8 marks the 総合事業 choices as unused.
            ' Certain 要支援 cases then set 65 without a dialog.
            If Is提供モード AndAlso 総合事業みなし_連携先_FK_事業所 = "" AndAlso 独自_連携先_FK_事業所 = "" AndAlso 定率_連携先_FK_事業所 = "" AndAlso 定額_連携先_FK_事業所 = "" Then is総合事業_全てのサービス種類は利用しない = True

            If is予防_事業_選択ダイアログ表示DraggedInView("65", 要介護度, wasDragInView, s) Then
                Using フォーム2 = New dlgサービス種類選択(True)
                With フォーム2
                    If Not wasDragInView Then
                        If 0 < InStr(cur_要介護度_1, "要介護") OrElse 0 < InStr(cur_要介護度_2, "要介護") Then
                            ' With 通常_連携先固定 the 居宅 radio is hidden, and 地域密着 is the one
                            ' preselected further down.
                            If 通常_連携先固定 Then
                                .radio居宅.Enabled = False
                                .radio居宅.Visible = False
                            Else
                                .radio居宅.Enabled = True
                                .radio居宅.Visible = True
                            End If

                            If is地域密着_を優先で固定する Then

                            Else
                                Dim y = propSelected_対象年月_年月日
                                If Is_Term_78(y) Then '現在の対象年月
                                    .radio地域密着.Enabled = True
                                    .radio地域密着.Visible = True
                                Else

                                    .radio地域密着.Enabled = False
                                    .radio地域密着.Visible = True
                                End If

                            End If

                        End If
                        ' This uses the same "does not contain" parsing as the 61 branch. A 要支援 on
                        ' either side of the change, or in the month-end level, gets the 総合事業
                        ' setup.
                        If 0 < InStr(cur_要介護度_1, "要支援") OrElse 0 < InStr(cur_要介護度_2, "要支援") Then
                        ElseIf 0 < InStr(要介護度, "要支援") = False Then
                            GoTo L_Zentuku_要支援
                        End If
                        .radio予防.Enabled = False
                        .radio予防.Visible = False

                        .radio総合事業みなし.Enabled = True
                        .radio総合事業みなし.Visible = True

                        .radio総合事業_独自.Enabled = True
                        .radio総合事業_独自.Visible = True

                        .radio総合事業_定率.Enabled = True
                        .radio総合事業_定率.Visible = True

                        .radio総合事業_定額.Enabled = True
                        .radio総合事業_定額.Visible = True
                        ' With no 総合事業 office, the dialog is skipped: 65 is set and the month
                        ' handler is called directly, which also bypasses the 初期加算 rule at
                        ' L_Tuikabaro2.
                        If is総合事業_全てのサービス種類は利用しない Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                            Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                            Exit Sub
                        End If

                        GoTo L_Zentuku_おわり2

' Unlike the 要支援 path, this 事業対象者 path shows the 総合事業 radios without hiding 予防.
L_Zentuku_要支援:
                        If 0 < InStr(cur_要介護度_1, "事業対象者") OrElse 0 < InStr(cur_要介護度_2, "事業対象者") Then
                        ElseIf 0 < InStr(要介護度, "事業対象者") = False Then
                            GoTo L_Zentuku_事業対象者
                        End If

                        .radio総合事業みなし.Enabled = True
                        .radio総合事業みなし.Visible = True

                        .radio総合事業_独自.Enabled = True
                        .radio総合事業_独自.Visible = True

                        .radio総合事業_定率.Enabled = True
                        .radio総合事業_定率.Visible = True

                        .radio総合事業_定額.Enabled = True
                        .radio総合事業_定額.Visible = True
                        GoTo L_Zentuku_おわり2

' Reached when no level contains 要支援 or 事業対象者. A fixed result ends the method here with 15 or 78;
' otherwise the dialog opens with whatever 居宅/地域密着 setup was made above.
L_Zentuku_事業対象者:

                        If is地域密着_を優先で固定する Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号つき, False)
                            Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                            Exit Sub
                        End If
                        If 通常_連携先固定 Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号つき, False)
                            Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                            Exit Sub
                        End If
L_Zentuku_おわり2:

                    Else
                        ' Inside the view, s alone decides. 予防 is hidden only for 要支援, and the
                        ' 総合事業 radios are always shown.
                        If 0 < InStr(s, "要支援") Then
                            .radio予防.Enabled = False
                            .radio予防.Visible = False
                        End If

                        .radio総合事業みなし.Enabled = True
                        .radio総合事業みなし.Visible = True

                        .radio総合事業_独自.Enabled = True
                        .radio総合事業_独自.Visible = True

                        .radio総合事業_定率.Enabled = True
                        .radio総合事業_定率.Visible = True

                        .radio総合事業_定額.Enabled = True
                        .radio総合事業_定額.Visible = True

                    End If

                    .radio総合事業みなし.Checked = .radio総合事業みなし.Enabled
                    .radio予防.Checked = .radio予防.Enabled
                    ' Exactly one of 地域密着 or 居宅 gets the preselection, depending on 通常_連携先固定. In
                    ' both cases it happens after that radio's Enabled was set.
                    If 通常_連携先固定 Then
                        .radio地域密着.Checked = .radio地域密着.Enabled 'この設定は、Enabledの代入の後に行う
                    Else
                        .radio居宅.Checked = .radio居宅.Enabled 'この設定は、Enabledの代入の後に行う
                    End If

                    If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                        m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                        m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                        Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                        Exit Sub
                    Else
                        ' Mapping: 居宅→15, 地域密着→78, 予防→65, and the four 総合事業 radios → A5–A8.
                        If .radio居宅.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio地域密着.Checked Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio予防.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業みなし.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A5", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業_独自.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A6", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業_定率.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A7", en.Getサービス種類名称_オプション.番号つき, False)
                        ElseIf .radio総合事業_定額.Checked = True Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A8", en.Getサービス種類名称_オプション.番号つき, False)
                        End If
                    End If
                End With
                End Using

                GoTo L_Tuikabaro2
            Else
                ' When the DraggedInView test is False, the small-multi version selects nothing
                ' here. Other versions still open dlgサービス種類選択(True) using the rules below.
                If fc.Is小規模多機能版_認証済み Then
                Else
                    Using flg = New dlgサービス種類選択(True)
                    With flg
                        If Not wasDragInView Then
                            ' Out of view, the 居宅/地域密着 setup runs when either side of the change
                            ' or the month-end level contains 要介護; otherwise control jumps to the
                            ' 要支援 test.
                            If 0 < InStr(cur_要介護度_1, "要介護") OrElse 0 < InStr(cur_要介護度_2, "要介護") Then
                            ElseIf 0 < InStr(要介護度, "要介護") = False Then
                                GoTo L_LOOP_要支援2
                            End If

                            If 通常_連携先固定 Then
                                .radio居宅.Enabled = False
                                .radio居宅.Visible = False
                            Else
                                .radio居宅.Enabled = True
                                .radio居宅.Visible = True
                            End If

                            If is地域密着_を優先で固定する Then

                            Else
                                Dim y = propSelected_対象年月_年月日
                                If Is_Term_78(y) Then '現在の対象年月
                                    .radio地域密着.Enabled = True
                                    .radio地域密着.Visible = True
                                Else

                                    .radio地域密着.Enabled = False
                                    .radio地域密着.Visible = True
                                End If

                            End If

L_LOOP_要支援2:
                            If 0 < InStr(cur_要介護度_1, "要支援") OrElse 0 < InStr(cur_要介護度_2, "要支援") Then
                            ElseIf 0 < InStr(要介護度, "要支援") = False Then
                                GoTo L_LOOP_事業対象者
                            End If
                            .radio予防.Enabled = False
                            .radio予防.Visible = False

                            .radio総合事業みなし.Enabled = True
                            .radio総合事業みなし.Visible = True

                            .radio総合事業_独自.Enabled = True
                            .radio総合事業_独自.Visible = True

                            .radio総合事業_定率.Enabled = True
                            .radio総合事業_定率.Visible = True

                            .radio総合事業_定額.Enabled = True
                            .radio総合事業_定額.Visible = True
                            ' With no 総合事業 office, the dialog is avoided when 65 is certain. That
                            ' is the case when neither side has 要支援 but the month-end level does,
                            ' or when both sides have it. With 要支援 on only one side, the 総合事業
                            ' radios are hidden and the dialog still opens.
                            If is総合事業_全てのサービス種類は利用しない Then
                                If 0 = InStr(cur_要介護度_1, "要支援") AndAlso
                                    0 = InStr(cur_要介護度_2, "要支援") AndAlso
                                        0 < InStr(要介護度, "要支援") Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                ElseIf 0 < InStr(cur_要介護度_1, "要支援") AndAlso
                                    0 < InStr(cur_要介護度_2, "要支援") Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If

                                .radio総合事業みなし.Enabled = False
                                .radio総合事業みなし.Visible = False

                                .radio総合事業_独自.Enabled = False
                                .radio総合事業_独自.Visible = False

                                .radio総合事業_定率.Enabled = False
                                .radio総合事業_定率.Visible = False

                                .radio総合事業_定額.Enabled = False
                                .radio総合事業_定額.Visible = False
                            End If
                            ' The same rule runs again in 居宅支援モード when is自社情報で総合事業の設定あり("65") is
                            ' False, so either condition alone can send 65 straight to the month
                            ' handler.
                            If fc.Is居宅支援モード AndAlso Not is自社情報で総合事業の設定あり("65") Then
                                If 0 = InStr(cur_要介護度_1, "要支援") AndAlso
                                    0 = InStr(cur_要介護度_2, "要支援") AndAlso
                                        0 < InStr(要介護度, "要支援") Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                ElseIf 0 < InStr(cur_要介護度_1, "要支援") AndAlso
                                    0 < InStr(cur_要介護度_2, "要支援") Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If

                                .radio総合事業みなし.Enabled = False
                                .radio総合事業みなし.Visible = False

                                .radio総合事業_独自.Enabled = False
                                .radio総合事業_独自.Visible = False

                                .radio総合事業_定率.Enabled = False
                                .radio総合事業_定率.Visible = False

                                .radio総合事業_定額.Enabled = False
                                .radio総合事業_定額.Visible = False
                            End If
                            ' The 要支援 path skips the 事業対象者 test and the fixed-result exits.
                            GoTo L_LOOP要介護取り消し
L_LOOP_事業対象者:
                            If 0 < InStr(cur_要介護度_1, "事業対象者") OrElse 0 < InStr(cur_要介護度_2, "事業対象者") Then
                            ElseIf 0 < InStr(要介護度, "事業対象者") = False Then
                                GoTo L_LOOP_事業対象者取り消し
                            End If

                            .radio総合事業みなし.Enabled = True
                            .radio総合事業みなし.Visible = True

                            .radio総合事業_独自.Enabled = True
                            .radio総合事業_独自.Visible = True

                            .radio総合事業_定率.Enabled = True
                            .radio総合事業_定率.Visible = True

                            .radio総合事業_定額.Enabled = True
                            .radio総合事業_定額.Visible = True
                            GoTo L_LOOP要介護取り消し
' Reached when neither 要支援 nor 事業対象者 is found in any level. Here a fixed 15 or 78 result ends the
' method without a dialog.
L_LOOP_事業対象者取り消し:



                            If is地域密着_を優先で固定する Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号つき, False)
                                Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                Exit Sub
                            End If
                            If 通常_連携先固定 Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号つき, False)
                                Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                Exit Sub
                            End If
L_LOOP要介護取り消し:

                        Else
                            ' Inside the view, s decides alone. 要支援 shows only 総合事業 and may set 65
                            ' directly; 事業対象者 shows 総合事業; 要介護 prepares 居宅 and 地域密着.
                            If 0 < InStr(s, "要支援") Then
                                .radio予防.Enabled = False
                                .radio予防.Visible = False

                                .radio総合事業みなし.Enabled = True
                                .radio総合事業みなし.Visible = True

                                .radio総合事業_独自.Enabled = True
                                .radio総合事業_独自.Visible = True

                                .radio総合事業_定率.Enabled = True
                                .radio総合事業_定率.Visible = True

                                .radio総合事業_定額.Enabled = True
                                .radio総合事業_定額.Visible = True
                                If is総合事業_全てのサービス種類は利用しない Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If
                                If fc.Is居宅支援モード AndAlso Not is自社情報で総合事業の設定あり("65") Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If
                            ElseIf 0 < InStr(s, "事業対象者") Then
                                .radio総合事業みなし.Enabled = True
                                .radio総合事業みなし.Visible = True

                                .radio総合事業_独自.Enabled = True
                                .radio総合事業_独自.Visible = True

                                .radio総合事業_定率.Enabled = True
                                .radio総合事業_定率.Visible = True

                                .radio総合事業_定額.Enabled = True
                                .radio総合事業_定額.Visible = True
                            ElseIf 0 < InStr(s, "要介護") Then
                                ' Here 居宅 stays visible even when disabled by 通常_連携先固定, unlike the
                                ' out-of-view path, which hides it. The fixed-result exits just
                                ' below still skip the dialog.
                                If 通常_連携先固定 Then
                                    .radio居宅.Enabled = False
                                    .radio居宅.Visible = True
                                Else
                                    .radio居宅.Enabled = True
                                    .radio居宅.Visible = True
                                End If

                                If is地域密着_を優先で固定する Then

                                Else
                                    If Is_Term_78(propSelected_対象年月_年月日) Then '現在の対象年月
                                        .radio地域密着.Enabled = True
                                        .radio地域密着.Visible = True
                                    Else

                                        .radio地域密着.Enabled = False
                                        .radio地域密着.Visible = True
                                    End If

                                End If

                                If is地域密着_を優先で固定する Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If
                                If 通常_連携先固定 Then
                                    つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号つき, False)
                                    Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
                                    Exit Sub
                                End If
                            End If
                        End If

                        .radio総合事業みなし.Checked = .radio総合事業みなし.Enabled
                        .radio予防.Checked = .radio予防.Enabled
                        If 通常_連携先固定 Then
                            .radio地域密着.Checked = .radio地域密着.Enabled 'この設定は、Enabledの代入の後に行う
                        Else
                            .radio居宅.Checked = .radio居宅.Enabled 'この設定は、Enabledの代入の後に行う
                        End If

                        ' Same cancel pattern as above. On OK the mapping is 15, 78, 65 and A5–A8,
                        ' in the ElseIf order.
                        If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                            Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                            m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                            m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                            Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                            Exit Sub
                        Else
                            If .radio居宅.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio地域密着.Checked Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("78", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio予防.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("65", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業みなし.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A5", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_独自.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A6", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_定率.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A7", en.Getサービス種類名称_オプション.番号つき, False)
                            ElseIf .radio総合事業_定額.Checked = True Then
                                つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("A8", en.Getサービス種類名称_オプション.番号つき, False)
                            End If
                        End If
                    End With
                    End Using
                End If
            End If
        ElseIf "38" = syurui OrElse "39" = syurui Then
            ' Short-term use types 38 and 39 open their own dialog with 38 preselected.
            Using flg = New dlg短期利用サービス種類選択
            With flg
                .radio38_GH.Checked = True
                If "39" = syurui Then
                    ' For 39, the 27, 28 and 79 radios stay enabled only when Is月途中_居宅_予防 is True;
                    ' otherwise those three are disabled.
                    If m請求計算情報.保険証情報.Is月途中_居宅_予防 Then

                    Else
                        .radio27_特定施設.Enabled = False
                        .radio28_地域密着型特定施設.Enabled = False
                        .Radio79_看護小規模多機能.Enabled = False
                    End If
                End If
                If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                    Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                    m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                    m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                    Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                    Exit Sub
                Else
                    ' Mapping: 38, 27, 28, 68 and 79. If no radio is checked, the type stays as
                    ' created.
                    If .radio38_GH.Checked Then
                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(38, en.Getサービス種類名称_オプション.番号つき, False)
                    ElseIf .radio27_特定施設.Checked Then
                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(27, en.Getサービス種類名称_オプション.番号つき, False)
                    ElseIf .radio28_地域密着型特定施設.Checked Then
                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(28, en.Getサービス種類名称_オプション.番号つき, False)
                    ElseIf .Radio68_小規模多機能.Checked Then
                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(68, en.Getサービス種類名称_オプション.番号つき, False)
                    ElseIf .Radio79_看護小規模多機能.Checked Then
                        つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(79, en.Getサービス種類名称_オプション.番号つき, False)
                    End If
                End If
            End With
            End Using
        ElseIf "23" = syurui OrElse "26" = syurui Then
            ' For 23 and 26, the dialog reports its choice through selected選択サービス. For 26, 療養型
            ' maps to 26 and 介護医療院 to 2B; for 23, they map to 23 and 2A. Any other value leaves
            ' the type unchanged.
            Using flg = New dlg短期医療サービス種類選択_医療施設と介護医療院
            With flg
                If .ShowDialog(クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                    Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                    m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                    m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                    Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                    Exit Sub
                Else
                    If "26" = syurui Then
                        If .selected選択サービス = dlg短期医療サービス種類選択_医療施設と介護医療院.選択サービス.療養型医療施設 Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("26", en.Getサービス種類名称_オプション.番号つき, False)
                        End If
                        If .selected選択サービス = dlg短期医療サービス種類選択_医療施設と介護医療院.選択サービス.介護医療院 Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("2B", en.Getサービス種類名称_オプション.番号つき, False)
                        End If
                    Else
                        If .selected選択サービス = dlg短期医療サービス種類選択_医療施設と介護医療院.選択サービス.療養型医療施設 Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("23", en.Getサービス種類名称_オプション.番号つき, False)
                        End If
                        If .selected選択サービス = dlg短期医療サービス種類選択_医療施設と介護医療院.選択サービス.介護医療院 Then
                            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称("2A", en.Getサービス種類名称_オプション.番号つき, False)
                        End If
                    End If
                End If
            End With
            End Using
        ElseIf "13" = syurui OrElse "63" = syurui Then
            ' This is the same visit nursing handling as in the week view: the result is stored on
            ' the entry, not turned into a service type.
            Dim r_visit_kango_ = f_select訪問看護サービスBy選択ダイアログ(つり吹き出し_スケジュールデータ)
            If r_visit_kango_ = c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.キャンセル Then
                Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.キャンセル
                m吹き出しキャンセル後の処理 = FCLib.en.定義_吹き出しキャンセル後の処理.スケジュール画面上でマウスダブルクリックした瞬間中にESCキー
                m吹き出し表示用データ = つり吹き出し_スケジュールデータ
                Call サービス種類吹き出し_Closed(Run.サービス種類吹き出し_スケジュールデータ)
                Exit Sub
            End If
            つり吹き出し_スケジュールデータ._p吹き出し_訪問看護_サービス別 = r_visit_kango_
        End If
' L_Tuikabaro2 is the common end for month and frame paths, whether or not a dialog was shown.
L_Tuikabaro2:
        ' 初期加算 overrides any earlier dialog choice with type 77.
        If IS小規模多機能_初期加算_ Then
            つり吹き出し_スケジュールデータ.対象_サービス種類 = c請求_基本.Getサービス種類名称(77, en.Getサービス種類名称_オプション.番号つき, False)
        End If
        ' The month double-click handler receives the finished entry. This also happens in the
        ' frame view and for types that matched no branch above.
        Call クライアントForm_DoubleClick月間スケジュール(Nothing, つり吹き出し_スケジュールデータ)
    End Sub

End Class
