' Fills the balloon screen's add-on and reduction controls from the selected office's settings for
' the billing month. 事業所選択後の共通の事業所情報セット first reads each office code from jjv2 into the public
' default fields and updates the service-area label. Unless IsData2Screen処理中 is set, it then turns
' those codes into Checked and Enabled states for whichever screen controls are not Nothing. For
' offices already in the schedule, the helper functions take the state from the check lists
' instead of the office defaults. The two first-visit helpers apply the same rule for a single
' add-on.
Option Strict Off
Imports FCLib
Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本
#Region "吹き出し 共通_加算__項目 Public Property"
    ''' <summary>
    ''' Office cache that supplies every default code and the service-area test. It must be set
    ''' before 事業所選択後の共通の事業所情報セット runs, because that method dereferences it from its first lookup.
    ''' </summary>
    Private jjv2 As cCashJigyosyo

    ''' <summary>
    ''' Set to True while 事業所選択後の共通の事業所情報セット writes control states and reset to False at its end, so
    ''' other code can tell these changes apart from user input.
    ''' </summary>
    Public IsScreen2Dataの処理中 As Boolean

    ''' <summary>
    ''' Office keys whose mountain-area office add-on was checked in the schedule, read when the
    ''' office is already in 事業所 list below.
    ''' </summary>
    Public チェック用中山間地域事業所リスト As List(Of String)
    ''' <summary>
    ''' Office keys whose mountain-area user add-on was checked in the schedule, used like the list
    ''' above.
    ''' </summary>
    Public チェック用中山間地域利用者リスト As List(Of String)
    ''' <summary>
    ''' Every office key already present in the schedule, scanned by Is既存スケジュール内に存在する to choose
    ''' between the stored state and the office default.
    ''' </summary>
    Public チェック用スケジュール内全事業所リスト As List(Of String)

    '---------------------------
    Public 事業所情報デフォルト値_施設区分 As String


    ' 吹き出し中Is中山間地域事業所が変わったら、同一住所利用者に自動設定しないといけない
    Public 事業所情報デフォルト値_サービス提供体制強化加算 As String
    ''' <summary>
    ''' Office code in which 2 means the add-on applies and 1 means none.
    ''' </summary>
    Public 事業所情報デフォルト値_中山間地域事業所 As String
    ' 同一住所者利用者の対処

    Public 事業所情報デフォルト値_Is中山間地域利用者 As Boolean

    ''' <summary>
    ''' True when the office's young-onset dementia code, read with True as the third argument,
    ''' equals 2.
    ''' </summary>
    Public 事業所情報デフォルト値_Is若年性認知症利用者加算 As Boolean


    ''' <summary>
    ''' The same code read with False as the third argument, also True only for 2.
    ''' </summary>
    Public 事業所情報デフォルト値_事業所情報優先_Is若年性認知症利用者加算 As Boolean

    Public 事業所情報デフォルト値_減算指定 As String
    Public 事業所情報デフォルト値_送迎 As String
    Public 事業所情報デフォルト値_療養食加算 As String
    Public 事業所情報デフォルト値_ユニットケア体制未整備 As String
    Public 事業所情報デフォルト値_夜勤職員の勤務条件が基準外 As String
    Public 事業所情報デフォルト値_夜勤職員配置加算 As String
    Public 事業所情報デフォルト値_介護職員処遇改善加算 As String
    Public 事業所情報デフォルト値_介護職員等特定処遇改善加算 As String
    Public 事業所情報デフォルト値_ターミナルケア体制 As String
    Public 事業所情報デフォルト値_認知症専門ケア加算 As String
    Public 事業所情報デフォルト値_重度認知症疾患療養体制加算 As String
    Public 事業所情報デフォルト値_生活相談員配置等加算 As String


    Public 事業所情報デフォルト値_生活機能向上連携加算 As String

    ''' <summary>
    ''' Result of jjv2.Isサービス提供地域内 for the current user's address, which drives the area label
    ''' colour and text.
    ''' </summary>
    Private mIs事業所は利用者の提供地域内 As Boolean
    ''' <summary>
    ''' First entry of the office's service-area list, kept for a tooltip.
    ''' </summary>
    Private mツールチップ用_事業所の提供地域文字列 As String

    Private m利用者_住所 As String


    ''' <summary>
    ''' Runs in two phases: defaults and the area label are always refreshed, and the control states
    ''' are written only when no data-to-screen load is in progress. Most controls follow one code
    ''' pattern: a value of 1 or below checks "none", 2 checks the first tier and 3 the second. For
    ''' example, a 特定処遇 code of "3" leaves なし and Ⅰ unchecked and checks Ⅱ.
    ''' </summary>
    Public Overridable Sub 事業所選択後の共通の事業所情報セット()
        '  セット前に押さえておかないと、Click Event が発生して、初回加算状態を変えてしまう？？
        jjv2 = jjv2
        '------------------------------------------

        Dim m自社事業所は印刷時は変える予定 As Boolean
        Dim m請求 As c請求_基本
        ' Service type code as an integer, passed only to the terminal-care lookup; the other
        ' lookups take the raw string.
        Dim m事業所種類 As Integer = ToInt(スケジュール_請求_基本.サービス種類, False)
        Dim m事業所ID As String
        ' Billing month as a year-month integer, passed to every lookup so the settings match that
        ' month.
        Dim m対象年月 As Integer = d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初)
#If 1 Then
        事業所情報デフォルト値_減算指定 = jjv2.f_Get事象優先_事業所体制_職員欠員(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_施設区分 = jjv2.f_Get事象優先_事業所体制_施設区分(スケジュール_請求_基本.サービス種類, m対象年月, Nothing)
        事業所情報デフォルト値_送迎 = jjv2.f_Get事象優先_事業所体制_短期系_送迎体制(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_療養食加算 = jjv2.f_Get事象優先_事業所体制_短期系_療養食加算(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_ユニットケア体制未整備 = jjv2.f_Get事象優先_事業所体制_短期系_ユニットケア体制(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_夜勤職員の勤務条件が基準外 = jjv2.f_Get事象優先_事業所体制_短期系_夜間勤務条件(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_サービス提供体制強化加算 = jjv2.f_Get事象優先_事業所体制_サービス提供体制加算(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_中山間地域事業所 = jjv2.f_Get事象優先_事業所体制_中山間小規模事業所加算(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_Is若年性認知症利用者加算 = (2 = ToInt(jjv2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(スケジュール_請求_基本.サービス種類, m対象年月, True), False))
        事業所情報デフォルト値_事業所情報優先_Is若年性認知症利用者加算 = (2 = ToInt(jjv2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(スケジュール_請求_基本.サービス種類, m対象年月, False), False))
        事業所情報デフォルト値_夜勤職員配置加算 = jjv2.f_Get事象優先_事業所体制_短期系_夜勤職員配置加算(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_ターミナルケア体制 = jjv2.f_Get事象優先_事業所体制_訪問看護_ターミナルケア体制(m事業所種類, m対象年月)
        事業所情報デフォルト値_介護職員処遇改善加算 = jjv2.f_Get事象優先_事業所体制_介護職員処遇改善加算_スケジュール画面用(スケジュール_請求_基本.サービス種類, m対象年月)
        ' Looked up only when the screen has this control, so otherwise the field keeps whatever
        ' value it held before.
        If 画面_介護職員等特定処遇改善加算 IsNot Nothing Then 事業所情報デフォルト値_介護職員等特定処遇改善加算 = jjv2.f_Get事象優先_事業所体制_介護職員等特定処遇改善加算(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_認知症専門ケア加算 = jjv2.f_Get事象優先_事業所体制_短期系_認知症専門ケア加算(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_重度認知症疾患療養体制加算 = jjv2.f_Get事象優先_事業所体制_短期系_重度認知症疾患療養体制加算(スケジュール_請求_基本.サービス種類, m対象年月)
        事業所情報デフォルト値_生活相談員配置等加算 = jjv2.f_Get事象優先_事業所体制_生活相談員配置等加算(スケジュール_請求_基本.サービス種類)
        事業所情報デフォルト値_生活機能向上連携加算 = jjv2.f_Get事象優先_事業所体制_生活機能向上連携加算(スケジュール_請求_基本.サービス種類, m対象年月)


#End If
        ' True when the schedule's office matches the value the cache manager returns for this
        ' service type. While it stays True, most controls below are disabled so the office
        ' defaults cannot be changed.
        m自社事業所は印刷時は変える予定 = (スケジュール_請求_基本.FK_事業所 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(スケジュール_請求_基本.サービス種類))
        ' Unless the debug setting is on, the flag is forced to False, so in normal runs every
        ' control stays enabled.
        If PropIni.IsDebug_吹き出しで自社の事業所体制を無効にする = False Then
            m自社事業所は印刷時は変える予定 = False
        End If
        Dim m利用者 As cCashRiyosya
        ' The area block runs only on screens that have the service-area panel, and it needs a
        ' selected user.
        If 画面_事業所提供地域 IsNot Nothing Then
            m利用者 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            m利用者_住所 = m利用者.jusyo
            mIs事業所は利用者の提供地域内 = jjv2.Isサービス提供地域内(m利用者_住所)
            ' The panel's first child is expected to be the label; Controls.Item(0) on an empty
            ' panel would throw.
            Dim mLbl As Label = 画面_事業所提供地域.Controls.Item(0)
            mLbl.Parent.BackColor = Color.Gainsboro
            mLbl.Text = ""
            ' With no office key the panel stays grey and blank. With a key it shows beige "地域外",
            ' switching back to grey "地域内" when the address is inside the area.
            If "" <> jjv2.PK_サービス事業者 Then
                mLbl.Parent.BackColor = Color.Beige
                mLbl.Text = "地域外"
                If mIs事業所は利用者の提供地域内 = True Then
                    mLbl.Text = "地域内"
                    mLbl.Parent.BackColor = Color.Gainsboro
                End If

            End If
            ' Both the label and its panel are refreshed so the colour change appears immediately,
            ' even inside a longer routine.
            mLbl.Refresh()
            mLbl.Parent.Refresh()
            ' Index 0 assumes the returned list has at least one entry.
            mツールチップ用_事業所の提供地域文字列 = jjv2.Getサービス提供地域リスト(True)(0)
            事業所情報デフォルト値_Is中山間地域利用者 = m利用者.Is中山間地域に居住 AndAlso Not mIs事業所は利用者の提供地域内

        End If

        ' During a data-to-screen load, only the defaults above are refreshed and no control state
        ' is touched.
        If IsData2Screen処理中 = True Then Exit Sub

        IsScreen2Dataの処理中 = True

        m事業所ID = jjv2.PK_サービス事業者

        ' The five 処遇改善 tiers use helper functions instead of fixed code numbers, so the
        ' code-to-tier mapping lives in those helpers.
        If 画面_介護職員処遇改善加算_なし IsNot Nothing Then
            画面_介護職員処遇改善加算_なし.Enabled = Not m自社事業所は印刷時は変える予定
            画面_介護職員処遇改善加算_なし.Checked = (1 >= ToInt(事業所情報デフォルト値_介護職員処遇改善加算))
        End If
        If 画面_介護職員処遇改善加算_Ⅰ IsNot Nothing Then
            画面_介護職員処遇改善加算_Ⅰ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_介護職員処遇改善加算_Ⅰ.Checked = is処遇改善加算Ⅰ_算定(事業所情報デフォルト値_介護職員処遇改善加算)
        End If
        If 画面_介護職員処遇改善加算_Ⅱ IsNot Nothing Then
            画面_介護職員処遇改善加算_Ⅱ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_介護職員処遇改善加算_Ⅱ.Checked = is処遇改善加算Ⅱ_算定(事業所情報デフォルト値_介護職員処遇改善加算)
        End If
        If 画面_介護職員処遇改善加算_Ⅲ IsNot Nothing Then
            画面_介護職員処遇改善加算_Ⅲ.Enabled = Not m自社事業所は印刷時は変える予定
            '1 必須の項目を「未選択」状態にしておくと、旧キャッシュが破壊されない。
            画面_介護職員処遇改善加算_Ⅲ.Checked = is処遇改善加算Ⅲ_算定(事業所情報デフォルト値_介護職員処遇改善加算)
        End If
        If 画面_介護職員処遇改善加算_Ⅳ IsNot Nothing Then
            画面_介護職員処遇改善加算_Ⅳ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_介護職員処遇改善加算_Ⅳ.Checked = is処遇改善加算Ⅳ_算定(事業所情報デフォルト値_介護職員処遇改善加算)
        End If
        If 画面_介護職員処遇改善加算_Ⅴ IsNot Nothing Then
            画面_介護職員処遇改善加算_Ⅴ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_介護職員処遇改善加算_Ⅴ.Checked = is処遇改善加算Ⅴ_算定(事業所情報デフォルト値_介護職員処遇改善加算)
        End If

        ' The specific improvement add-on is applied only when its control exists and the billing
        ' year-month integer is at or above 201910. For earlier months its radio states stay as
        ' they were.
        If 画面_介護職員等特定処遇改善加算 IsNot Nothing AndAlso d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初) >= 201910 Then
            If 画面_介護職員等特定処遇改善加算_なし IsNot Nothing Then
                画面_介護職員等特定処遇改善加算_なし.Enabled = Not m自社事業所は印刷時は変える予定
                画面_介護職員等特定処遇改善加算_なし.Checked = (1 >= ToInt(事業所情報デフォルト値_介護職員等特定処遇改善加算))
            End If
            If 画面_介護職員等特定処遇改善加算_Ⅰ IsNot Nothing Then
                画面_介護職員等特定処遇改善加算_Ⅰ.Enabled = Not m自社事業所は印刷時は変える予定
                画面_介護職員等特定処遇改善加算_Ⅰ.Checked = (2 = ToInt(事業所情報デフォルト値_介護職員等特定処遇改善加算))
            End If
            If 画面_介護職員等特定処遇改善加算_Ⅱ IsNot Nothing Then
                画面_介護職員等特定処遇改善加算_Ⅱ.Enabled = Not m自社事業所は印刷時は変える予定
                画面_介護職員等特定処遇改善加算_Ⅱ.Checked = (3 = ToInt(事業所情報デフォルト値_介護職員等特定処遇改善加算))
            End If
        End If

        '居住施設・会社減算
        If 画面_同一建物居住減算 IsNot Nothing Then Debug.Print("<<<<<???? c吹き出し_画面_共通.事業所選択後の～()：事業所選択後の【同一居住減算】を適用するかどうか ????>>>>")


        ' On the アサインPro実績 tab the main checkbox keeps its current Enabled state, and only Checked
        ' is updated.
        If 画面_サービス提供強化加算 IsNot Nothing Then
            If Run.MinorNo <> en.タブシート_番号.実績管理_アサインPro実績 Then
                画面_サービス提供強化加算.Enabled = Not m自社事業所は印刷時は変える予定
            End If
            画面_サービス提供強化加算.Checked = (2 = ToInt(事業所情報デフォルト値_サービス提供体制強化加算))                                                     '1は、Ｃを表す　(2 → Aを選択)
        End If
        If 画面_サービス提供強化加算_なし IsNot Nothing Then
            画面_サービス提供強化加算_なし.Enabled = Not m自社事業所は印刷時は変える予定
            画面_サービス提供強化加算_なし.Checked = (1 >= ToInt(事業所情報デフォルト値_サービス提供体制強化加算))
        End If
        m請求 = スケジュール_請求_基本()
        ' Tier checks pass the first two characters of the service type, so the same office code
        ' can map to different tiers by service category.
        If 画面_サービス提供強化加算_Ⅰイ IsNot Nothing Then
            画面_サービス提供強化加算_Ⅰイ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_サービス提供強化加算_Ⅰイ.Checked = (isサービス提供体制強化加算_Ⅰイ(Mid(m請求.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算))
        End If
        If 画面_サービス提供強化加算_Ⅰロ IsNot Nothing Then
            画面_サービス提供強化加算_Ⅰロ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_サービス提供強化加算_Ⅰロ.Checked = (isサービス提供体制強化加算_Ⅰロ(Mid(m請求.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算))
        End If
        If 画面_サービス提供強化加算_Ⅱ IsNot Nothing Then
            画面_サービス提供強化加算_Ⅱ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_サービス提供強化加算_Ⅱ.Checked = (isサービス提供体制強化加算_Ⅱ(Mid(m請求.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算))
        End If
        If 画面_サービス提供強化加算_Ⅲ IsNot Nothing Then
            画面_サービス提供強化加算_Ⅲ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_サービス提供強化加算_Ⅲ.Checked = (isサービス提供体制強化加算_Ⅲ(Mid(m請求.サービス種類, 1, 2), 事業所情報デフォルト値_サービス提供体制強化加算))
        End If
        If 画面_中山間地域事業所 IsNot Nothing Then
            画面_中山間地域事業所.Enabled = Not m自社事業所は印刷時は変える予定
            ' For an office already in the schedule, the stored check list wins over the office
            ' default. For example, an office key in チェック用スケジュール内全事業所リスト but not in
            ' チェック用中山間地域事業所リスト ends up unchecked even if its default is "2".
            If Is既存スケジュール内に存在する(m事業所ID) = True Then
                画面_中山間地域事業所.Checked = Isチェック用リストに存在する(チェック用中山間地域事業所リスト, _
                                                                 m事業所ID)
            Else
                画面_中山間地域事業所.Checked = (2 = ToInt(事業所情報デフォルト値_中山間地域事業所, False))     '1は、なしを表す　(1 → なし)
            End If
        End If
        ' Same precedence as above, except the fallback is the derived flag (mountain-area
        ' resident and outside the office's area), not an office code.
        If 画面_中山間地域利用者 IsNot Nothing Then
            If Is既存スケジュール内に存在する(m事業所ID) = True Then
                画面_中山間地域利用者.Checked = Isチェック用リストに存在する(チェック用中山間地域利用者リスト, _
                                                                 m事業所ID)
            Else
                画面_中山間地域利用者.Checked = 事業所情報デフォルト値_Is中山間地域利用者
            End If
        End If

#If 1 Then
        '減算指定
        If 画面_減算指定_なし IsNot Nothing Then
            画面_減算指定_なし.Enabled = Not m自社事業所は印刷時は変える予定
            画面_減算指定_定員超過.Enabled = Not m自社事業所は印刷時は変える予定
            画面_減算指定_職員欠員.Enabled = Not m自社事業所は印刷時は変える予定
            画面_減算指定_なし.Checked = (1 >= ToInt(事業所情報デフォルト値_減算指定, False))
            '1 と 空を比較対象と考えると pritateにするしかない・

            'a  職員欠員の項目を表す
            画面_減算指定_職員欠員.Checked = ((1 < ToInt(事業所情報デフォルト値_減算指定, False)) OrElse _
                                           ("a" = LCase(Mid(事業所情報デフォルト値_減算指定, 1, 1))) OrElse _
                                           ("b" = LCase(Mid(事業所情報デフォルト値_減算指定, 1, 1))) OrElse _
                                           ("c" = LCase(Mid(事業所情報デフォルト値_減算指定, 1, 1))))
        End If
#End If
        ' Transport uses no Enabled handling: a code of 1 or below means none, and exactly 2 means
        ' transport.
        If 画面_送迎加算_なし IsNot Nothing Then
            画面_送迎加算_なし.Checked = (1 >= ToInt(事業所情報デフォルト値_送迎, False))
            画面_送迎加算_送迎.Checked = (2 = ToInt(事業所情報デフォルト値_送迎, False))
        End If

        If 画面_短期_療養食加算 IsNot Nothing Then
            画面_短期_療養食加算.Checked = (2 = ToInt(事業所情報デフォルト値_療養食加算, False))
        End If
        ' The office setting can only clear this box. When the default is True the current check
        ' is kept, and when it is False the box is unchecked.
        If 画面_若年性認知症利用者受入加算 IsNot Nothing Then
            画面_若年性認知症利用者受入加算.Checked = IIf(事業所情報デフォルト値_Is若年性認知症利用者加算, 画面_若年性認知症利用者受入加算.Checked, False)
        End If

        ' Which facility-class codes allow the unit-care option depends on the schedule's concrete
        ' class. Each TypeOf test overwrites the flag, and it stays False for classes not listed
        ' here.
        If 画面_短期_ユニットケア未体制 IsNot Nothing Then
            'オープンさせる項目を有効にする項目を得る
            Dim mEnbale短期ユニットケア As Boolean = False
            ' For example, a 短期生活 schedule with facility class "3" enables the option; if its
            ' unit-care code is "1" rather than "2", the box is also checked.
            If TypeOf m請求 Is c月間スケジュール21_短期生活 Then
                mEnbale短期ユニットケア = (3 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                   4 = ToInt(事業所情報デフォルト値_施設区分, False))
            End If
            If TypeOf m請求 Is c月間スケジュール23_短期医療 Then

                ' Medical short stay also accepts a facility class whose first character is "C",
                ' besides codes 6 to 8.
                mEnbale短期ユニットケア = (6 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 7 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 8 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                  "C" = Mid(事業所情報デフォルト値_施設区分, 1, 1))
            End If
            If TypeOf m請求 Is c月間スケジュール24_予防短期生活 Then
                mEnbale短期ユニットケア = (3 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 4 = ToInt(事業所情報デフォルト値_施設区分, False))
            End If
            If TypeOf m請求 Is c月間スケジュール26_予防短期医療 Then
                mEnbale短期ユニットケア = (6 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 7 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 8 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                  "C" = Mid(事業所情報デフォルト値_施設区分, 1, 1))
            End If
            If TypeOf m請求 Is c月間スケジュール2A_短期介護院 Then
                mEnbale短期ユニットケア = (4 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 5 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 6 = ToInt(事業所情報デフォルト値_施設区分, False))
            End If
            If TypeOf m請求 Is c月間スケジュール2B_予防短期介護院 Then
                mEnbale短期ユニットケア = (4 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                5 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                6 = ToInt(事業所情報デフォルト値_施設区分, False))
            End If
            ' Short-stay health facilities accept codes 2, 6 and 8, or a class starting with "A".
            If TypeOf m請求 Is cNew月間スケジュール22_短期老健 Then
                mEnbale短期ユニットケア = (2 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                6 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                8 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                "A" = Strings.Left(事業所情報デフォルト値_施設区分, 1))
            End If
            If TypeOf m請求 Is cNew月間スケジュール25_予防短期老健 Then
                mEnbale短期ユニットケア = (2 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                 6 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                8 = ToInt(事業所情報デフォルト値_施設区分, False) OrElse _
                "A" = Strings.Left(事業所情報デフォルト値_施設区分, 1))
            End If

            画面_短期_ユニットケア未体制.Checked = (mEnbale短期ユニットケア AndAlso _
                                                     2 <> ToInt(事業所情報デフォルト値_ユニットケア体制未整備, False))
            画面_短期_ユニットケア未体制.Enabled = mEnbale短期ユニットケア
        End If

        ' The night-shift group is keyed off the 基準型 control. Whether the four add-on tiers exist
        ' decides between the full mapping and a two-way choice.
        If 画面_短期_夜勤職員の勤務条件_基準型 IsNot Nothing Then
            '1 必須の項目を「未選択」状態にしておくと、旧キャッシュが破壊されない。

            Dim m基準外 As Boolean = "6" = Mid(事業所情報デフォルト値_夜勤職員の勤務条件が基準外, 1, 1)
            ' Codes map 1 or below to standard, 2 to I, 3 to II, 7 to III and 5 to IV; the order
            ' of the numbers is not the order of the tiers.
            If 画面_短期_夜勤職員の勤務条件_加算型Ⅰ IsNot Nothing Then
                画面_短期_夜勤職員の勤務条件_基準型.Checked = (1 >= ToInt(事業所情報デフォルト値_夜勤職員の勤務条件が基準外, False))
                画面_短期_夜勤職員の勤務条件_加算型Ⅰ.Checked = (2 = ToInt(事業所情報デフォルト値_夜勤職員の勤務条件が基準外, False))
                画面_短期_夜勤職員の勤務条件_加算型Ⅱ.Checked = (3 = ToInt(事業所情報デフォルト値_夜勤職員の勤務条件が基準外, False))
                画面_短期_夜勤職員の勤務条件_加算型Ⅲ.Checked = (7 = ToInt(事業所情報デフォルト値_夜勤職員の勤務条件が基準外, False))
                画面_短期_夜勤職員の勤務条件_加算型Ⅳ.Checked = (5 = ToInt(事業所情報デフォルト値_夜勤職員の勤務条件が基準外, False))
                画面_短期_夜勤職員の勤務条件_減算型.Checked = (m基準外)
            Else
                画面_短期_夜勤職員の勤務条件_基準型.Checked = (m基準外 = False)
                画面_短期_夜勤職員の勤務条件_減算型.Checked = (m基準外)
            End If
        End If

        If 画面_短期_夜勤職員配置加算 IsNot Nothing Then
            画面_短期_夜勤職員配置加算.Checked = (2 = ToInt(事業所情報デフォルト値_夜勤職員配置加算, False))
        End If
        If 画面_短期_認知症専門ケア加算_なし IsNot Nothing Then
            画面_短期_認知症専門ケア加算_なし.Enabled = Not m自社事業所は印刷時は変える予定
            画面_短期_認知症専門ケア加算_なし.Checked = (1 >= ToInt(事業所情報デフォルト値_認知症専門ケア加算, False))

        End If
        If 画面_短期_認知症専門ケア加算_Ⅰ IsNot Nothing Then
            画面_短期_認知症専門ケア加算_Ⅰ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_短期_認知症専門ケア加算_Ⅰ.Checked = (2 = ToInt(事業所情報デフォルト値_認知症専門ケア加算, False))

        End If
        If 画面_短期_認知症専門ケア加算_Ⅱ IsNot Nothing Then
            画面_短期_認知症専門ケア加算_Ⅱ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_短期_認知症専門ケア加算_Ⅱ.Checked = (3 = ToInt(事業所情報デフォルト値_認知症専門ケア加算, False))

        End If

        ' Severe dementia care follows the same 1-or-below, 2, 3 mapping.
        If 画面_短期_重度認知症疾患療養体制加算_なし IsNot Nothing Then
            画面_短期_重度認知症疾患療養体制加算_なし.Enabled = Not m自社事業所は印刷時は変える予定
            画面_短期_重度認知症疾患療養体制加算_なし.Checked = (1 >= ToInt(事業所情報デフォルト値_重度認知症疾患療養体制加算, False))

        End If
        If 画面_短期_重度認知症疾患療養体制加算_Ⅰ IsNot Nothing Then
            画面_短期_重度認知症疾患療養体制加算_Ⅰ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_短期_重度認知症疾患療養体制加算_Ⅰ.Checked = (2 = ToInt(事業所情報デフォルト値_重度認知症疾患療養体制加算, False))

        End If
        If 画面_短期_重度認知症疾患療養体制加算_Ⅱ IsNot Nothing Then
            画面_短期_重度認知症疾患療養体制加算_Ⅱ.Enabled = Not m自社事業所は印刷時は変える予定
            画面_短期_重度認知症疾患療養体制加算_Ⅱ.Checked = (3 = ToInt(事業所情報デフォルト値_重度認知症疾患療養体制加算, False))

        End If
        ' This add-on and the one below have no Enabled handling; only a code of exactly 2 checks
        ' them.
        If 画面_生活相談員配置等加算 IsNot Nothing Then
            画面_生活相談員配置等加算.Checked = (2 = ToInt(事業所情報デフォルト値_生活相談員配置等加算, False))
        End If

        If 画面_生活機能向上連携加算 IsNot Nothing Then
            画面_生活機能向上連携加算.Checked = (2 = ToInt(事業所情報デフォルト値_生活機能向上連携加算, False))
        End If

        ' Cleared only on this normal path; the early exit above never raises the flag.
        IsScreen2Dataの処理中 = False

    End Sub
    ''' <summary>
    ''' Linear scan with VB string equality, under which Nothing and an empty string compare equal.
    ''' The list must be set before this is called.
    ''' </summary>
    Public Function Is既存スケジュール内に存在する(ByVal iFK_事業所 As String) As Boolean
        Dim m対象ID As String
        For Each m対象ID In チェック用スケジュール内全事業所リスト
            If m対象ID = iFK_事業所 Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same exact-match scan as above, applied to whichever check list the caller passes.
    ''' </summary>
    Public Function Isチェック用リストに存在する(ByVal iチェック用リスト As List(Of String), _
                                      ByVal iFK_事業所 As String) As Boolean
        Dim m対象ID As String
        For Each m対象ID In iチェック用リスト
            If m対象ID = iFK_事業所 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Initial first-visit state: an office already in the schedule takes its state from the list,
    ''' and a new office is checked only when its code is 2.
    ''' </summary>
    Protected Function check初回加算_初期表示(ByVal 有無_初回加算 As String, _
                                           ByVal m初回加算事業所リスト As List(Of String), _
                                           ByVal FK_事業所 As String) As Boolean

        If Is既存スケジュール内に存在する(FK_事業所) = True Then
            Return Isチェック用リストに存在する(m初回加算事業所リスト, _
                                                    FK_事業所)
        Else
            Return (2 = ToInt(有無_初回加算, False))     '1は、なしを表す　(1 → なし)
        End If
    End Function
    ''' <summary>
    ''' Can only turn a False state into True, and only for an office that is both in the schedule
    ''' and in the list. A True state is returned unchanged, so switching offices never clears an
    ''' existing check.
    ''' </summary>
    Protected Function check初回加算_事業所変更時(ByVal org状態 As Boolean, _
                                           ByVal m初回加算事業所リスト As List(Of String), _
                                           ByVal FK_事業所 As String) As Boolean
        If org状態 = False Then
            If Is既存スケジュール内に存在する(FK_事業所) = True Then
                If Isチェック用リストに存在する(m初回加算事業所リスト, _
                                                        FK_事業所) = True Then org状態 = True
            End If
        End If
        Return org状態
    End Function
#End Region

End Class
