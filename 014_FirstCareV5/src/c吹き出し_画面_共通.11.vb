' Fills the 小規模多機能系 addition and deduction controls of the shared balloon screen, and checks the
' 処遇改善 additions before they are accepted. s_Set小規模多機能系_加減算値 picks one monthly row and one
' weekly-plan row that match the schedule's service type and the chosen office. Depending on
' whether the screen is weekly or monthly, and on the active tab, it hands one of them to a
' private setter or falls back to the office's settings for the billing month. Both private
' setters disable control events and set the message-suppression flag before writing controls
' through cVal, and undo both at the end. The validation functions return True to stop the caller
' and False to let it go on; the 療養食 handler edits the schedule's date list in a dialog and
' refreshes the count label.
Imports FCLib
Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本


#Region "小規模多機能系"

#Region "加算データ抽出"
    ''' <summary>
    ''' Searches the billing user's monthly rows first, then the weekly plan rows; for both, a row
    ''' only counts when its service type and office match the schedule and the selected office.
    ''' </summary>
    Public Sub s_Set小規模多機能系_加減算値(ByVal mData As c吹き出し_データ_共通, ByVal m選択済み_FK_事業所 As String)
        Dim m請求_区分加算 As c請求_月単位情報 = 請求_利用者情報()._p予定または実績_月単位情報DBデータ
        Dim m月間リスト As List(Of c月間DB_データ) = 請求_利用者情報()._p予定または実績_月間DBデータ_リスト

        Dim m事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(m選択済み_FK_事業所)
        Dim m介護保険 As c介護保険_00基本 = mData.介護保険情報_スケジュールデータ

        Dim m月間DB_利用 As c月間DB_データ
        ' Holds the first prorated candidate whose dates did not match exactly, so a prorated
        ' schedule still gets a row when no exact match exists.
        Dim m月間DB_日割り As c月間DB_データ = Nothing
        m月間DB_利用 = Nothing

        For Each m月間DB In m月間リスト
            If mData.スケジュールデータ.intサービス種類 <> m月間DB.Intサービス種類 Then
                Continue For
            End If
            If m選択済み_FK_事業所 <> m月間DB.FK_サービス事業所 Then
                Continue For
            End If

            ' Only rows whose 対象_7X_小規模多機能_サービス種別 converts to 1, 2, 3 or 6 are candidates; any
            ' other value, including one that fc.ToInt does not read as one of these, is skipped.
            Select Case fc.ToInt(m月間DB.対象_7X_小規模多機能_サービス種別)
                Case 3, 1, 2, 6
                Case Else
                    Continue For
            End Select

            ' For a non-prorated schedule the first candidate wins at once. For a prorated one, a
            ' zero start or end date in the insurance data also takes the first candidate;
            ' otherwise only a row with the same start and end day wins outright.
            If m介護保険._pIs日割タイプ = True Then
                If 0 = m介護保険.dbM日割_開始日付 OrElse 0 = m介護保険.dbM日割_終了日付 Then
                    m月間DB_利用 = m月間DB
                    Exit For
                End If
                If m介護保険.dbM日割_開始日付 = m月間DB.対象_XX_日割開始日 AndAlso m介護保険.dbM日割_終了日付 = m月間DB.対象_XX_日割終了日 Then
                    m月間DB_利用 = m月間DB
                    Exit For
                Else
                    ' Keeps the earliest non-matching candidate; later ones are ignored, so list
                    ' order decides the fallback.
                    If m月間DB_日割り Is Nothing Then
                        m月間DB_日割り = m月間DB
                    Else
                        '何もしない
                    End If
                End If
                Continue For
            Else
                m月間DB_利用 = m月間DB
                Exit For
            End If
        Next
        ' An exact match always beats the fallback; if neither was found m月間DB_利用 stays Nothing
        ' and the office settings are used below.
        If m月間DB_利用 Is Nothing Then
            m月間DB_利用 = m月間DB_日割り
        End If

        Dim m週間DB_利用 As c週間DB_データ
        m週間DB_利用 = Nothing
        ' First weekly-plan row with the same service type and office; no 種別 or proration filter
        ' applies here, unlike the monthly search.
        For Each m週間DB In 請求_利用者情報().DB週間プラン_リスト
            If m週間DB.Intサービス種類 <> mData.スケジュールデータ.intサービス種類 Then
                Continue For
            End If
            If m選択済み_FK_事業所 <> m週間DB.FK_サービス事業所 Then
                Continue For
            End If

            m週間DB_利用 = m週間DB
            Exit For
        Next
        Dim int小規模系サービス種類 As Integer = mData.スケジュールデータ.intサービス種類
        ' Billing month start as a year-month integer, passed to every office lookup so the office
        ' settings in force for that month are read.
        Dim int_請求月YM_int As Integer = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        '画面: スケジュール種類で切り替え
        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
            ' Weekly screen: a matching monthly row always wins. The weekly plan is only consulted
            ' on the 予定管理 tab; on other tabs the code goes straight from the monthly row to the
            ' office settings.
            If m月間DB_利用 IsNot Nothing Then
                Call s_set小規模多機能系_スケジュールから_認知症加算_過少サービス減算_事業開始時支援加算(m月間DB_利用)
            ElseIf Run.MajorNo = en.タブボタン_番号.予定管理 Then
                If m週間DB_利用 IsNot Nothing Then
                    s_set小規模多機能系_スケジュールから_一月を通して統一する加算(m週間DB_利用)
                Else
                    ' Office-settings fallback only writes the controls named here; 認知症加算,
                    ' 過少サービス減算, 同一建物居住減算 and the other controls set by the private setters keep
                    ' whatever they showed before.
                    If (73 = int小規模系サービス種類) OrElse (77 = int小規模系サービス種類) Then
                        cVal.ToComboBox_選択値(画面_小規模多機能系_市町村独自加算, m事業所.f_Get事象優先_事業所体制_地域密着_市町村独自加算(int小規模系サービス種類, int_請求月YM_int))
                    End If
                    If 73 = int小規模系サービス種類 Then
                        '看護連携に変わった
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(画面_小規模多機能系_看護職員配置加算_なし, 画面_小規模多機能系_看護職員配置加算_Ⅰ, 画面_小規模多機能系_看護職員配置加算_Ⅱ, 画面_小規模多機能系_看護職員配置加算_Ⅲ, m事業所.f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(int小規模系サービス種類, int_請求月YM_int))
                        ' For service type 73 the 訪問体制強化加算 box comes from the 小規模多機能 setting; for
                        ' 77 the same box is written below from the 複合型サービス setting.
                        cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, m事業所.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(int小規模系サービス種類, int_請求月YM_int))
                    End If
                    If 77 = int小規模系サービス種類 Then
                        cVal.ToCheckBox_あり(画面_小規模多機能系_事業開始加算, m事業所.f_Get事象優先_事業所体制_小規模多機能_事業開始時支援加算(int小規模系サービス種類, int_請求月YM_int))
                        ' The stored value maps to the three radio buttons as 2 to Ⅱ and 3 to Ⅰ;
                        ' any other value checks なし, so exactly one button ends up checked.
                        Dim str訪問看護体制強化加算 As String = m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(int小規模系サービス種類, int_請求月YM_int)
                        画面_小規模多機能系_訪問看護体制強化加算_なし.Checked = (2 <> (fc.ToInt(str訪問看護体制強化加算)) AndAlso 3 <> (fc.ToInt(str訪問看護体制強化加算)))
                        画面_小規模多機能系_訪問看護体制強化加算_Ⅱ.Checked = (2 = (fc.ToInt(str訪問看護体制強化加算)))
                        画面_小規模多機能系_訪問看護体制強化加算_Ⅰ.Checked = (3 = (fc.ToInt(str訪問看護体制強化加算)))

                        cVal.ToCheckBox_あり(画面_小規模多機能系_訪問看護体制減算, m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(int小規模系サービス種類, int_請求月YM_int))
                        cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(int小規模系サービス種類, int_請求月YM_int))
                        cVal.ToCheckBox_あり(画面_小規模多機能系_サテライト体制未整備減算, m事業所.f_Get事象優先_事業所体制_複合型サービス_サテライト体制(int小規模系サービス種類, int_請求月YM_int))
                    End If
                    cVal.ToCheckBox_あり(画面_小規模多機能系_総合マネジメント体制強化加算, m事業所.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(int小規模系サービス種類, int_請求月YM_int))

                    ' The third argument True is passed to the office lookup only for this
                    ' addition; its meaning is defined in the lookup, not here.
                    cVal.ToCheckBox_あり(画面_若年性認知症利用者受入加算, m事業所.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(int小規模系サービス種類, int_請求月YM_int, True))
                End If
            Else
                ' Weekly screen on a tab other than 予定管理: the weekly plan is never used, only the
                ' monthly row or the office settings.
                If m月間DB_利用 IsNot Nothing Then
                    Call s_set小規模多機能系_スケジュールから_認知症加算_過少サービス減算_事業開始時支援加算(m月間DB_利用)
                Else
                    If (73 = int小規模系サービス種類) OrElse (77 = int小規模系サービス種類) Then
                        cVal.ToComboBox_選択値(画面_小規模多機能系_市町村独自加算, m事業所.f_Get事象優先_事業所体制_地域密着_市町村独自加算(int小規模系サービス種類, int_請求月YM_int))
                    End If
                    If 73 = int小規模系サービス種類 Then
                        '看護連携に変わった
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(画面_小規模多機能系_看護職員配置加算_なし, 画面_小規模多機能系_看護職員配置加算_Ⅰ, 画面_小規模多機能系_看護職員配置加算_Ⅱ, 画面_小規模多機能系_看護職員配置加算_Ⅲ, m事業所.f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(int小規模系サービス種類, int_請求月YM_int))
                        cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, m事業所.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(int小規模系サービス種類, int_請求月YM_int))
                    End If
                    If 77 = int小規模系サービス種類 Then
                        cVal.ToCheckBox_あり(画面_小規模多機能系_事業開始加算, m事業所.f_Get事象優先_事業所体制_小規模多機能_事業開始時支援加算(int小規模系サービス種類, int_請求月YM_int))
                        Dim str訪問看護体制強化加算 As String = m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(int小規模系サービス種類, int_請求月YM_int)
                        画面_小規模多機能系_訪問看護体制強化加算_なし.Checked = (2 <> (fc.ToInt(str訪問看護体制強化加算)) AndAlso 3 <> (fc.ToInt(str訪問看護体制強化加算)))
                        画面_小規模多機能系_訪問看護体制強化加算_Ⅱ.Checked = (2 = (fc.ToInt(str訪問看護体制強化加算)))
                        画面_小規模多機能系_訪問看護体制強化加算_Ⅰ.Checked = (3 = (fc.ToInt(str訪問看護体制強化加算)))

                        cVal.ToCheckBox_あり(画面_小規模多機能系_訪問看護体制減算, m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(int小規模系サービス種類, int_請求月YM_int))
                        cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(int小規模系サービス種類, int_請求月YM_int))
                        cVal.ToCheckBox_あり(画面_小規模多機能系_サテライト体制未整備減算, m事業所.f_Get事象優先_事業所体制_複合型サービス_サテライト体制(int小規模系サービス種類, int_請求月YM_int))
                    End If
                    cVal.ToCheckBox_あり(画面_小規模多機能系_総合マネジメント体制強化加算, m事業所.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(int小規模系サービス種類, int_請求月YM_int))

                    cVal.ToCheckBox_あり(画面_若年性認知症利用者受入加算, m事業所.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(int小規模系サービス種類, int_請求月YM_int, True))
                End If
            End If
        ElseIf データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間 Then
            ' Monthly screen reverses the weekly screen's priority: a weekly plan row wins over a
            ' monthly row, and the office settings are used only when both are missing.
            If m週間DB_利用 IsNot Nothing Then
                s_set小規模多機能系_スケジュールから_一月を通して統一する加算(m週間DB_利用)
            ElseIf m月間DB_利用 IsNot Nothing Then
                Call s_set小規模多機能系_スケジュールから_認知症加算_過少サービス減算_事業開始時支援加算(m月間DB_利用)
            Else
                ' Same office-settings fallback as on the weekly screen, applied here for every
                ' tab.
                If (73 = int小規模系サービス種類) OrElse (77 = int小規模系サービス種類) Then
                    cVal.ToComboBox_選択値(画面_小規模多機能系_市町村独自加算, m事業所.f_Get事象優先_事業所体制_地域密着_市町村独自加算(int小規模系サービス種類, int_請求月YM_int))
                End If
                If 73 = int小規模系サービス種類 Then
                    '看護連携に変わった
                    cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(画面_小規模多機能系_看護職員配置加算_なし, 画面_小規模多機能系_看護職員配置加算_Ⅰ, 画面_小規模多機能系_看護職員配置加算_Ⅱ, 画面_小規模多機能系_看護職員配置加算_Ⅲ, m事業所.f_Get事象優先_事業所体制_小規模多機能_看護職員配置加算(int小規模系サービス種類, int_請求月YM_int))
                    cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, m事業所.f_Get事象優先_事業所体制_小規模多機能_訪問体制強化加算(int小規模系サービス種類, int_請求月YM_int))
                End If
                If 77 = int小規模系サービス種類 Then
                    cVal.ToCheckBox_あり(画面_小規模多機能系_事業開始加算, m事業所.f_Get事象優先_事業所体制_小規模多機能_事業開始時支援加算(int小規模系サービス種類, int_請求月YM_int))
                    Dim str訪問看護体制強化加算 As String = m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制強化加算(int小規模系サービス種類, int_請求月YM_int)
                    画面_小規模多機能系_訪問看護体制強化加算_なし.Checked = (2 <> (fc.ToInt(str訪問看護体制強化加算)) AndAlso 3 <> (fc.ToInt(str訪問看護体制強化加算)))
                    画面_小規模多機能系_訪問看護体制強化加算_Ⅱ.Checked = (2 = (fc.ToInt(str訪問看護体制強化加算)))
                    画面_小規模多機能系_訪問看護体制強化加算_Ⅰ.Checked = (3 = (fc.ToInt(str訪問看護体制強化加算)))

                    cVal.ToCheckBox_あり(画面_小規模多機能系_訪問看護体制減算, m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問看護体制減算(int小規模系サービス種類, int_請求月YM_int))
                    cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, m事業所.f_Get事象優先_事業所体制_複合型サービス_訪問体制強化加算(int小規模系サービス種類, int_請求月YM_int))
                    cVal.ToCheckBox_あり(画面_小規模多機能系_サテライト体制未整備減算, m事業所.f_Get事象優先_事業所体制_複合型サービス_サテライト体制(int小規模系サービス種類, int_請求月YM_int))
                End If
                cVal.ToCheckBox_あり(画面_小規模多機能系_総合マネジメント体制強化加算, m事業所.f_Get事象優先_事業所体制_地域密着_総合マネジメント体制強化加算(int小規模系サービス種類, int_請求月YM_int))

                cVal.ToCheckBox_あり(画面_若年性認知症利用者受入加算, m事業所.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(int小規模系サービス種類, int_請求月YM_int, True))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the stored additions of one monthly row into the controls. Events are disabled and
    ''' messages suppressed first so that changing each control does not fire its handlers or pop up
    ''' messages; both are restored at the end of the method.
    ''' </summary>
    Private Sub s_set小規模多機能系_スケジュールから_認知症加算_過少サービス減算_事業開始時支援加算(ByVal i月間スケジュール As c月間DB_データ)
        _DisableControlEvent()
        '表示メッセージ抑止するといいかも
        Call s_set共通コントロール_メッセージ抑止フラグ(True)

        Dim m適用サービス種類 As Integer = i月間スケジュール.Intサービス種類
        Dim X_加算 As c月間DB_データ = i月間スケジュール
        ' 認知症加算 and 市町村独自加算 are only written for service types 73 and 77; for other types those
        ' controls keep their current state.
        If 73 = m適用サービス種類 OrElse
         77 = m適用サービス種類 Then
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(画面_小規模多機能系_認知症加算_なし, 画面_小規模多機能系_認知症加算_Ⅰ, 画面_小規模多機能系_認知症加算_Ⅱ, X_加算.対象_7X_小規模多機能_認知症加算)
            cVal.ToComboBox_選択値(画面_小規模多機能系_市町村独自加算, X_加算.対象_7X_小規模多機能_市町村独自加算)
        End If
        If 73 = m適用サービス種類 Then
            '看護連携に変わった
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(画面_小規模多機能系_看護職員配置加算_なし, 画面_小規模多機能系_看護職員配置加算_Ⅰ, 画面_小規模多機能系_看護職員配置加算_Ⅱ, 画面_小規模多機能系_看護職員配置加算_Ⅲ, X_加算.対象_7X_小規模多機能_看護職員配置加算)
            cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, X_加算.対象_73_小規模多機能_訪問体制強化加算)
        End If
        ' 生活機能向上連携加算 applies to 73 and 75, a different set from the 73/77 blocks around it.
        If 73 = m適用サービス種類 OrElse
         75 = m適用サービス種類 Then
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(画面_生活機能向上連携加算_なし, 画面_生活機能向上連携加算_Ⅰ, 画面_生活機能向上連携加算_Ⅱ, X_加算.対象_XX_生活機能向上連携加算)
        End If
        If 77 = m適用サービス種類 Then
            cVal.ToCheckBox_あり(画面_小規模多機能系_事業開始加算, X_加算.対象_7X_小規模多機能_事業開始時支援加算)
            画面_小規模多機能系_訪問看護体制強化加算_なし.Checked = (2 <> (fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算)) AndAlso 3 <> (fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算)))
            画面_小規模多機能系_訪問看護体制強化加算_Ⅱ.Checked = (2 = fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算))
            画面_小規模多機能系_訪問看護体制強化加算_Ⅰ.Checked = (3 = fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算))

            cVal.ToCheckBox_あり(画面_小規模多機能系_訪問看護体制減算, X_加算.対象_77_複合型サービス_訪問看護体制減算)
            cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, X_加算.対象_77_複合型サービス_訪問体制強化加算)
            cVal.ToCheckBox_あり(画面_小規模多機能系_サテライト体制未整備減算, X_加算.対象_77_複合型サービス_サテライト体制未整備減算)
        End If
        ' From here on the controls are written for every service type, whatever the branches
        ' above did.
        cVal.ToCheckBox_あり(画面_小規模多機能系_過少サービスに対する減算, X_加算.対象_7X_小規模多機能_過少サービス減算あり)

        cVal.ToCheckBox_あり(画面_小規模多機能系_総合マネジメント体制強化加算, X_加算.対象_7X_総合マネジメント体制強化加算)

        cVal.ToCheckBox_あり(画面_同一建物居住減算, X_加算.対象_XX_同一建物居住減算)
        cVal.ToRadioButton_なし_定超_人欠(画面_減算指定_なし, 画面_減算指定_定員超過, 画面_減算指定_職員欠員, X_加算.対象_XX_減算指定)

        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(画面_サービス提供強化加算_なし, 画面_サービス提供強化加算_Ⅰイ, 画面_サービス提供強化加算_Ⅰロ, 画面_サービス提供強化加算_Ⅱ, 画面_サービス提供強化加算_Ⅲ, X_加算.対象_XX_サービス提供体制強化加算)
        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(画面_介護職員処遇改善加算_なし, 画面_介護職員処遇改善加算_Ⅰ, 画面_介護職員処遇改善加算_Ⅱ, 画面_介護職員処遇改善加算_Ⅲ, 画面_介護職員処遇改善加算_Ⅳ, 画面_介護職員処遇改善加算_Ⅴ, X_加算.対象_XX_介護職員処遇改善加算, Me.請求_利用者情報.請求年月_月初)
        ' The control can be Nothing on screens without it. It is only written when the billing
        ' month is 201910 or later, so for earlier months it keeps its previous state.
        If 画面_介護職員等特定処遇改善加算 IsNot Nothing Then
            '2019年(令和元年)10月から特定処遇改善加算対応
            If (201910 <= fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初)) Then
                cVal.ToRadioButton_なし_Ⅰ_Ⅱ(画面_介護職員等特定処遇改善加算_なし, 画面_介護職員等特定処遇改善加算_Ⅰ, 画面_介護職員等特定処遇改善加算_Ⅱ, X_加算.対象_XX_介護職員等特定処遇改善加算)
            End If
        End If

        cVal.ToCheckBox_あり(画面_若年性認知症利用者受入加算, X_加算.対象_XX_若年性認知症利用者受入加算)

        ' Clears the local reference only; the monthly row passed in is left unchanged.
        X_加算 = Nothing
        Call s_set共通コントロール_メッセージ抑止フラグ(False)
        _EnableControlEvent()
    End Sub
    ''' <summary>
    ''' Same mapping as the monthly setter but reading a weekly-plan row, which is how
    ''' s_Set小規模多機能系_加減算値 applies plan values that hold for the whole month.
    ''' </summary>
    Private Sub s_set小規模多機能系_スケジュールから_一月を通して統一する加算(ByVal i週間スケジュール As c週間DB_データ)
        _DisableControlEvent()
        '表示メッセージ抑止するといいかも
        Call s_set共通コントロール_メッセージ抑止フラグ(True)
        Dim m適用サービス種類 As Integer = i週間スケジュール.Intサービス種類
        Dim X_加算 As c週間DB_データ = i週間スケジュール

        ' Service-type gating matches the monthly setter: 73/77 for 認知症 and 市町村独自, 73 for 看護職員配置,
        ' 73/75 for 生活機能向上連携, 77 for the 複合型サービス group.
        If 73 = m適用サービス種類 OrElse
         77 = m適用サービス種類 Then
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(画面_小規模多機能系_認知症加算_なし, 画面_小規模多機能系_認知症加算_Ⅰ, 画面_小規模多機能系_認知症加算_Ⅱ, X_加算.対象_7X_小規模多機能_認知症加算)
            cVal.ToComboBox_選択値(画面_小規模多機能系_市町村独自加算, X_加算.対象_7X_小規模多機能_市町村独自加算)
        End If
        If 73 = m適用サービス種類 Then
            '看護連携に変わった
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(画面_小規模多機能系_看護職員配置加算_なし, 画面_小規模多機能系_看護職員配置加算_Ⅰ, 画面_小規模多機能系_看護職員配置加算_Ⅱ, 画面_小規模多機能系_看護職員配置加算_Ⅲ, X_加算.対象_7X_小規模多機能_看護職員配置加算)
            cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, X_加算.対象_73_小規模多機能_訪問体制強化加算)
        End If
        If 73 = m適用サービス種類 OrElse
         75 = m適用サービス種類 Then
            cVal.ToRadioButton_なし_Ⅰ_Ⅱ(画面_生活機能向上連携加算_なし, 画面_生活機能向上連携加算_Ⅰ, 画面_生活機能向上連携加算_Ⅱ, X_加算.対象_XX_生活機能向上連携加算)
        End If
        If 77 = m適用サービス種類 Then
            cVal.ToCheckBox_あり(画面_小規模多機能系_事業開始加算, X_加算.対象_7X_小規模多機能_事業開始時支援加算)
            画面_小規模多機能系_訪問看護体制強化加算_なし.Checked = (2 <> (fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算)) AndAlso 3 <> (fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算)))
            画面_小規模多機能系_訪問看護体制強化加算_Ⅱ.Checked = (2 = fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算))
            画面_小規模多機能系_訪問看護体制強化加算_Ⅰ.Checked = (3 = fc.ToInt(X_加算.対象_77_複合型サービス_訪問看護体制強化加算))

            cVal.ToCheckBox_あり(画面_小規模多機能系_訪問看護体制減算, X_加算.対象_77_複合型サービス_訪問看護体制減算)
            cVal.ToCheckBox_あり(画面_小規模多機能系_訪問体制強化加算, X_加算.対象_77_複合型サービス_訪問体制強化加算)
            cVal.ToCheckBox_あり(画面_小規模多機能系_サテライト体制未整備減算, X_加算.対象_77_複合型サービス_サテライト体制未整備減算)
        End If
        cVal.ToCheckBox_あり(画面_小規模多機能系_過少サービスに対する減算, X_加算.対象_7X_小規模多機能_過少サービス減算あり)
        cVal.ToCheckBox_あり(画面_小規模多機能系_総合マネジメント体制強化加算, X_加算.対象_7X_総合マネジメント体制強化加算)
        cVal.ToCheckBox_あり(画面_同一建物居住減算, X_加算.対象_XX_同一建物居住減算)
        cVal.ToRadioButton_なし_定超_人欠(画面_減算指定_なし, 画面_減算指定_定員超過, 画面_減算指定_職員欠員, X_加算.対象_XX_減算指定)
        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_処遇改善や提供体制加算用(画面_サービス提供強化加算_なし, 画面_サービス提供強化加算_Ⅰイ, 画面_サービス提供強化加算_Ⅰロ, 画面_サービス提供強化加算_Ⅱ, 画面_サービス提供強化加算_Ⅲ, X_加算.対象_XX_サービス提供体制強化加算)
        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ_Ⅴ_処遇改善加算(画面_介護職員処遇改善加算_なし, 画面_介護職員処遇改善加算_Ⅰ, 画面_介護職員処遇改善加算_Ⅱ, 画面_介護職員処遇改善加算_Ⅲ, 画面_介護職員処遇改善加算_Ⅳ, 画面_介護職員処遇改善加算_Ⅴ, X_加算.対象_XX_介護職員処遇改善加算, Me.請求_利用者情報.請求年月_月初)
        If 画面_介護職員等特定処遇改善加算 IsNot Nothing Then
            '2019年(令和元年)10月から特定処遇改善加算対応
            If (201910 <= fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初)) Then
                cVal.ToRadioButton_なし_Ⅰ_Ⅱ(画面_介護職員等特定処遇改善加算_なし, 画面_介護職員等特定処遇改善加算_Ⅰ, 画面_介護職員等特定処遇改善加算_Ⅱ, X_加算.対象_XX_介護職員等特定処遇改善加算)
            End If
        End If

        X_加算 = Nothing
        Call s_set共通コントロール_メッセージ抑止フラグ(False)
        _EnableControlEvent()
    End Sub
    ''' <summary>
    ''' Returns the selected value only when it is a boxed Integer; with no selection, or a value of
    ''' another type, Integer.MinValue is returned as a marker callers can test for.
    ''' </summary>
    Protected Function selectedValueCmbサテライト情報(ByVal cmb As ComboBox) As Integer
        If TypeOf cmb.SelectedValue Is Integer Then
            Return cmb.SelectedValue
        End If
        Return Integer.MinValue
    End Function

    ''' <summary>
    ''' '[加算_処遇改善加算]
    ''' </summary>
    Private Function is処遇改善加算Ⅰ_算定(ByVal value As String) As Boolean
        ' Each of these five helpers passes the billing month start along with the stored value,
        ' so whether a value counts as that 区分 is judged for the billing month.
        Return c介護職員処遇改善加算_算定値.is算定(value, Me.請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅰ)
    End Function
    Private Function is処遇改善加算Ⅱ_算定(ByVal value As String) As Boolean
        Return c介護職員処遇改善加算_算定値.is算定(value, Me.請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅱ)
    End Function
    Private Function is処遇改善加算Ⅲ_算定(ByVal value As String) As Boolean
        Return c介護職員処遇改善加算_算定値.is算定(value, Me.請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅲ)
    End Function
    Private Function is処遇改善加算Ⅳ_算定(ByVal value As String) As Boolean
        Return c介護職員処遇改善加算_算定値.is算定(value, Me.請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅳ)
    End Function
    Private Function is処遇改善加算Ⅴ_算定(ByVal value As String) As Boolean
        Return c介護職員処遇改善加算_算定値.is算定(value, Me.請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅴ)
    End Function

    ''' <summary>
    ''' [加算_介護職員処遇改善加算]が未設定ならば、メッセージを表示する。
    ''' </summary>
    ''' <returns>未設定の時 True を返す。</returns>
    Protected Function is介護職員処遇改善加算_算定値_未設定() As Boolean
        ' Nothing and an empty string are both treated as not selected; the message is shown here,
        ' so callers only need to stop on True.
        If String.IsNullOrEmpty(加算_介護職員処遇改善加算) Then
            MsgBox("「介護職員処遇改善加算」が選択されていません。")
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' [加算_介護職員等特定処遇改善加算]が on ならば、その算定要件に外れているかをチェックする。
    ''' </summary>
    ''' <returns>外れていればエラーメッセージを表示して True を返す。 </returns>
    ''' <remarks></remarks>
    Protected Function is介護職員等特定処遇改善加算_算定要件NG() As Boolean
        ''加算_介護職員等特定処遇改善加算
        If 画面_介護職員等特定処遇改善加算 Is Nothing OrElse 画面_介護職員等特定処遇改善加算.Enabled = False Then
            ' No check when the control is absent or disabled; the method then returns False and
            ' does not block the caller.
            Return False
        End If
        ' Empty selection blocks at once; a なし selection passes without looking at 処遇改善 at all.
        If String.IsNullOrEmpty(加算_介護職員等特定処遇改善加算) Then
            MsgBox("「介護職員等特定処遇改善加算」が選択されていません。")
            Return True
        ElseIf cVal.Isなし(加算_介護職員等特定処遇改善加算) Then
            Return False
        Else
            '要件を満たさないときは警告をかけて抜ける
            Dim mSet As c請求_基本 = スケジュール_請求_基本()
            ' The message text depends on the first two characters of サービス種類 ("11", "A1"/"A2", or
            ' anything else) and on whether the selection converts to 2; only the checks further
            ' down decide whether it is shown.
            Dim sMSG As String = "「介護職員等特定処遇改善加算Ⅱ」の算定には「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
            If "11" = Mid(mSet.サービス種類, 1, 2) Then
                If 2 = fc.ToInt(加算_介護職員等特定処遇改善加算) Then
                    sMSG = "「介護職員等特定処遇改善加算Ⅰ」の算定には「特定事業所加算ⅠまたはⅡ」の算定および「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
                End If
            ElseIf "A1" = Mid(mSet.サービス種類, 1, 2) OrElse "A2" = Mid(mSet.サービス種類, 1, 2) Then
                sMSG = "「介護職員等特定処遇改善加算」の算定には「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
            Else
                If 2 = fc.ToInt(加算_介護職員等特定処遇改善加算) Then
                    sMSG = "「介護職員等特定処遇改善加算Ⅰ」の算定には「サービス提供体制強化加算　加算Ⅰイ」および「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
                End If
            End If

            Dim blNG = False
            ' NG unless the stored 処遇改善加算 value counts as 加算Ⅰ, Ⅱ or Ⅲ for the billing month; Ⅳ and
            ' Ⅴ alone do not satisfy it.
            If is処遇改善加算Ⅰ_算定(加算_介護職員処遇改善加算) = False AndAlso is処遇改善加算Ⅱ_算定(加算_介護職員処遇改善加算) = False AndAlso is処遇改善加算Ⅲ_算定(加算_介護職員処遇改善加算) = False Then
                blNG = True
            End If
            ' A selection of 2 is handled as 加算Ⅰ. For service types other than 11, A1 and A2 it
            ' also needs サービス提供体制強化加算 Ⅰイ, checked only when that control exists on the screen.
            If 2 = fc.ToInt(加算_介護職員等特定処遇改善加算) Then
                ' 加算Ⅰ
                If "11" <> Mid(mSet.サービス種類, 1, 2) AndAlso "A1" <> Mid(mSet.サービス種類, 1, 2) AndAlso "A2" <> Mid(mSet.サービス種類, 1, 2) Then
                    If 画面_サービス提供強化加算_Ⅰイ IsNot Nothing Then
                        If isサービス提供体制強化加算_Ⅰイ(Mid(mSet.サービス種類, 1, 2), mSet.対象_XX_サービス提供体制強化) = False Then
                            blNG = True
                        End If
                    End If
                End If
            End If

            If blNG Then
                ' Cancel is the default button. Example: no 処遇改善 Ⅰ–Ⅲ and the user presses Cancel,
                ' so True is returned and the caller stops; pressing OK falls through and returns
                ' False, accepting the setting.
                If MsgBox(String.Format("{0}{1}{2}{3}", sMSG, ControlChars.CrLf, ControlChars.CrLf, "このまま算定しますか？"), MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Ok Then
                    Return True
                End If
            End If

        End If

        Return False
    End Function
#End Region


#Region "療養食加算回数設定"
    ''' <summary>
    ''' The warning fires when jjv2 is set and the office default converts to 1 or less; it is
    ''' informational only, and the dialog opens either way.
    ''' </summary>
    Private Sub btn短期系_療養食加算回数設定_Click(ByVal sender As Object, ByVal e As EventArgs)
        '事業所情報JJv2 
        If jjv2 IsNot Nothing AndAlso 1 >= fc.ToInt(事業所情報デフォルト値_療養食加算) Then
            ShowMsg("事業所情報の「療養食加算」は「" & 事業所情報デフォルト値_療養食加算 & "」が設定されています。", MsgBoxStyle.OkOnly)
        End If

        ' A null start or end date is passed to the dialog as 0 instead of a day number.
        Dim 療養食加算算定日 As Integer = IIf(mAdo.isNullDate(スケジュール_請求_基本.サービス開始_日時), 0, fc.d日付関係.日付D_Int(スケジュール_請求_基本.サービス開始_日時))
        Dim [to] As Integer = IIf(mAdo.isNullDate(スケジュール_請求_基本.サービス終了_日時), 0, fc.d日付関係.日付D_Int(スケジュール_請求_基本.サービス終了_日時))
        Dim frm As dlg療養食加算回数設定 = New dlg療養食加算回数設定(療養食加算算定日, [to])
        ' The schedule's date list goes into the dialog and the dialog's list is written back
        ' after it closes, whatever button closed it, and only then is the form disposed.
        frm.療養食加算日付リスト = スケジュール_請求_基本._s療養食_日付リスト
        frm.ShowDialog(Me.Getフォーム_クライアント)
        スケジュール_請求_基本._s療養食_日付リスト = frm.療養食加算日付リスト
        frm.Dispose()
        ' Refreshes the count label from the updated list so it matches the dates just edited.
        show短期系_療養食加算_合計数()
    End Sub
    Private Sub show短期系_療養食加算_合計数()
        ' The label is optional on derived screens; when it is Nothing the count is simply not
        ' shown.
        If Me.画面_lbl短期系_療養食加算回数 IsNot Nothing Then
            Me.画面_lbl短期系_療養食加算回数.Text = "（計 " & スケジュール_請求_基本.get療養食加算_合計数 & " 回）"
        End If
    End Sub
#End Region

#End Region


End Class
