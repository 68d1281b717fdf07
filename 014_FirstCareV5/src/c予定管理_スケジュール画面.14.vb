' Supports the schedule screen's service-placement and billing-display logic. The check methods
' decide whether a selection dialog for prevention or community-program services may appear, based
' on own-office entries and mid-month insurance changes. Another routine settles which billing
' route a home-visit nursing entry takes (regular rounds, medical or care), either from fixed
' rules or from a user dialog. Placing a service button starts a drag: the overlay button records
' mSyuruiFocusNo, mSyuruiCaption and m小規模多機能サービス種別, which painting and default-height calculation
' read afterwards. Two linked toggle buttons choose which burden totals are shown, and a shared
' check looks for duplicate additions across the medical and care nursing lines.
Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本
#Region "プロパティ"


    '画面フォーカスの変更を元に利用者情報＆スケジュールの表示をおこなうか否かの判定フラグ


#End Region

#Region "スケジュールを操作する際に必要なチェック メソッド"


    ''' <summary>
    ''' Returns True only when the own-office settings pass is自社情報で総合事業の設定あり, the 居宅支援-mode AF entry
    ''' is present, and the insurance card has no mid-month switch between 事業, 予防 and 居宅. yokaigo is
    ''' not read.
    ''' </summary>
    Private Function is予防_事業_選択ダイアログ表示ButtonClicked(serviceNo As String, yokaigo As String) As Boolean

        If Not Me.is自社情報で総合事業の設定あり(serviceNo) Then Return False
        If FCLib.fc.Is居宅支援モード Then
            '居宅支援では総合事業を行わない
            If String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("AF")) Then
                Return False
            End If
        End If

        ' All four mid-month flags must be False. For example, a card changing from 予防 to 居宅
        ' during the month sets Is月途中_予防_居宅, and the dialog is suppressed.
        Return Not Me.m請求計算情報.保険証情報.Is月途中_事業_予防 AndAlso
               Not Me.m請求計算情報.保険証情報.Is月途中_事業_居宅 AndAlso
               Not Me.m請求計算情報.保険証情報.Is月途中_予防_居宅 AndAlso
               Not Me.m請求計算情報.保険証情報.Is月途中_居宅_予防
    End Function


    ''' <summary>
    ''' Decides the same dialog for a drop. Unlike the button path, it looks at the care level text
    ''' and the level on the dropped date.
    ''' </summary>
    Private Function is予防_事業_選択ダイアログ表示DraggedInView(serviceNo As String, yokaigo As String, isDragInView As Boolean, 介護度_指定した日付 As String) As Boolean

        If Not Me.is自社情報で総合事業の設定あり(serviceNo) Then Return False
        ' The empty Then branch lets the check continue when the card has a mid-month change date
        ' or the level contains 要支援. Otherwise it continues only for 事業対象者. For example, "要介護2"
        ' with no change date returns False here.
        If 0 < Me.m請求計算情報.保険証情報.月途中_変更日 OrElse 0 < InStr(yokaigo, "要支援") Then
        ElseIf 0 >= InStr(yokaigo, "事業対象者") Then
            Return False
        End If

        ' When dropped in the view, True unless the level on the given date starts with the three
        ' characters 要介護. Otherwise True unless the card is flagged Is月途中_居宅_居宅.
        Return (isDragInView AndAlso Mid(介護度_指定した日付, 1, 3) <> "要介護") OrElse
               (Not isDragInView AndAlso Not Me.m請求計算情報.保険証情報.Is月途中_居宅_居宅)
    End Function


    ''' <summary>
    ''' Returns False in three cases: 居宅支援 mode with an empty AF entry; 提供 mode with service 11 or
    ''' 61 and A1–A4 all empty; 提供 mode with service 15 or 65 and A5–A8 all empty. Any other service
    ''' number passes once the AF rule is met.
    ''' </summary>
    Private Function is自社情報で総合事業の設定あり(serviceNo As String) As Boolean

        If FCLib.fc.Is居宅支援モード Then
            '居宅支援では総合事業を行わない
            If String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("AF")) Then
                Return False
            End If
        End If

        If Me.Is提供モード Then
            If serviceNo = "11" OrElse serviceNo = "61" Then
                ' One non-empty key among the four is enough for the check to pass.
                If _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A1")) AndAlso _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A2")) AndAlso _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A3")) AndAlso _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A4")) _
                Then
                    Return False
                End If
            End If
        End If

        If Me.Is提供モード Then
            If serviceNo = "15" OrElse serviceNo = "65" Then
                If _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A5")) AndAlso _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A6")) AndAlso _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A7")) AndAlso _
                    String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業者リスト("A8")) _
                Then
                    Return False
                End If
            End If
        End If

        Return True
    End Function
#End Region

#Region "メソッド"

    ''' <summary>
    ''' スケジュールオブジェクトに定期巡回用デフォルト終了時間を設定する
    ''' </summary>
    ''' <param name="sd">終了時間を設定するスケジュールオブジェクト</param>
    ''' <remarks></remarks>
    Private Sub s_set定期巡回_デフォルトサービス終了時間(sd As c表示用スケジュール_共通)

        ' A null start date leaves the end time unchanged, because there is nothing to add to.
        If FCLib.mAdo.isNullDate(sd.サービス開始日時) Then
            Return
        End If

        Dim TimeMinute As Integer = mCashManager.m初期値情報.定期巡回_76_デフォルト分数

        ' End equals start plus the 定期巡回_76 default minutes. With a setting of 30 and a start of
        ' 10:00, the end becomes 10:30.
        sd.サービス終了日時 = _
            DateAdd(DateInterval.Minute,
                    mCashManager.m初期値情報.定期巡回_76_デフォルト分数,
                    sd.サービス開始日時
                )
    End Sub


    '' <summary>定期巡回・訪問看護（医療）・訪問看護（介護）を選択するためのダイアログ</summary>
    '' <param name="argスケジュール">選択結果によって終了時間初期値を変更する場合に利用</param>
    '' <returns>定期巡回／訪問看護(医療) / 訪問看護(介護) を返す。キャンセル時はキャンセルフラグ</returns>
    '' <remarks></remarks>

    Private Function f_select訪問看護サービスBy選択ダイアログ(argスケジュール As c表示用スケジュール_共通) As c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別

        ' 事業所基本情報の値が有り そのFK_公費事業所の値が有り かつ
        ' 利用者毎に「訪問看護ステーション」が選択されて無い場合

        '定期巡回随時対応型訪問介護看護事業所と連携ありの場合は
        '利用者詳細条件を無視して定期巡回用を有効にする

        Dim is定期巡回連携_事業所選択 As Boolean

        ' True when the own office registered for service kind 13 carries a non-empty medical
        ' visit nursing station code.
        Dim is訪問看護利用可能 As Boolean =
            Not ("" = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13)).詳細_訪問看護_医療_ステーションコード)

        ' The rounds link first reflects whether any linked nursing office exists. In 提供 mode with
        ' a kind-13 own office configured, that office's own link flag replaces it.
        is定期巡回連携_事業所選択 = Not mCashManager.f_Find訪問看護_定期巡回連携あり() Is Nothing


        If Me.Is提供モード Then
            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13) Then
                Dim jigyosyo As cCashJigyosyo =
                    mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13))
                is定期巡回連携_事業所選択 = jigyosyo.詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携
            End If
        End If

        ' Reads the currently selected user, whose insurance lists and rounds flag are used below.
        Dim ricyu As cCashRiyosya = mCashManager.Get利用者情報(Me.mSelected利用者Key)

        Dim is訪問看護_医療_介護 As Boolean = is訪問看護利用可能
        ' In schedule view, the station-code result is discarded and medical counts only when the
        ' medical card starts at the beginning of the month (通月). In the other views the
        ' station-code result stands, but it is cleared when the user has no valid medical insured
        ' card and no valid public-expense entry at the end of the billing month.
        If Me.mView表示形式 = FCLib.en.View表示形式.スケジュール表示 Then
            ' スケジュール表示時
            If Me.m請求計算情報_医療._医療保険証開始状態 = c医療_請求_利用者情報.医療保険証開始状態.通月 Then
                is訪問看護_医療_介護 = True
            Else
                is訪問看護_医療_介護 = False
            End If
        Else
            ' 提供票/請求データ表示（帳票印刷）時

            Dim 有効期限内の被保険者証 As List(Of cデータ_利用者_医療保険_被保) = ricyu.GetHokensyoInf_IryoN(Me.m請求計算情報.請求年月_月末)
            If 有効期限内の被保険者証 Is Nothing OrElse 有効期限内の被保険者証.Count = 0 Then
                Dim 有効期限内の公費 As List(Of cデータ_利用者_医療保険_公費) = ricyu.GetKohiInf_IryoN(Me.m請求計算情報.請求年月_月末, Nothing, 190001)
                If 有効期限内の公費 Is Nothing OrElse 有効期限内の公費.Count = 0 Then
                    is訪問看護_医療_介護 = False
                End If
            End If

        End If

        ' Rounds applies only when both the office link and the user's rounds flag are True.
        Dim is定期巡回_医療_介護 As Boolean = is定期巡回連携_事業所選択 And ricyu.Is定期巡回の利用者

        ' While Shift is held, the rules below are skipped and the dialog always opens. Otherwise
        ' the rules run in this order: rounds only with a valid card gives 定期巡回用; medical only
        ' with an expired card gives 医療保険用; no rounds, a mid-month medical start and an expired
        ' card gives 医療保険用; neither route with a valid card gives 介護保険用. Any other mix, such as
        ' rounds and medical both True, falls through to the dialog.
        If Not My.Computer.Keyboard.ShiftKeyDown Then
            If is定期巡回_医療_介護 And
               Not is訪問看護_医療_介護 And
               Not Me.m請求計算情報.Is保険証期限切れ Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用
            ElseIf Not is定期巡回_医療_介護 And
                   is訪問看護_医療_介護 And
                   Me.m請求計算情報.Is保険証期限切れ Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用
            ElseIf Not is定期巡回_医療_介護 And
                   Me.m請求計算情報_医療._医療保険証開始状態 = c医療_請求_利用者情報.医療保険証開始状態.月途中開始 And
                   Me.m請求計算情報.Is保険証期限切れ Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用
            ElseIf Not is定期巡回_医療_介護 And
                   Not is訪問看護_医療_介護 And
                   Not Me.m請求計算情報.Is保険証期限切れ Then
                Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用
            End If
        End If

        Dim sub_dlg As New dlg訪問看護サービス選択_介護と医療

        ' The dialog is told whether rounds applies, so a care choice can be routed to rounds
        ' below.
        sub_dlg.is定期巡回 = is定期巡回_医療_介護

        If sub_dlg.ShowDialog(クライアントForm) = DialogResult.Cancel Then
            Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.キャンセル
        Else
            Select Case sub_dlg.selected選択サービス

                Case dlg訪問看護サービス選択_介護と医療.選択サービス.医療
                    Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.医療保険用

                Case dlg訪問看護サービス選択_介護と医療.選択サービス.介護
                    ' A care choice with rounds becomes 定期巡回用 unless the user is support-level. In
                    ' schedule view the card's 予防 flag decides. Without a start date the card's 予防
                    ' flag also decides. Otherwise the care level for the day of the start date is
                    ' checked for 要支援.
                    If is定期巡回_医療_介護 Then

                        Dim is要支援者 As Boolean = False

                        If mView表示形式 = FCLib.en.View表示形式.スケジュール表示 And Me.m請求計算情報.保険証情報.Is予防 Then
                            is要支援者 = True
                        ElseIf FCLib.mAdo.isNullDate(argスケジュール.サービス開始日時) Then
                            is要支援者 = Me.m請求計算情報.保険証情報.Is予防
                        Else
                            is要支援者 = 0 < InStr(Me.m請求計算情報.保険証情報.要介護リスト(argスケジュール.サービス開始日時.Day), "要支援")
                        End If

                        If is要支援者 Then
                            MsgBox("要支援利用者は定期巡回型訪問看護は利用できません。" & vbCrLf &
                                   "利用者基本情報のご利用サービスを見直してください。")
                            Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.キャンセル
                        Else
                            Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.定期巡回用
                        End If
                    Else
                        Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用
                    End If
                ' Any other dialog result is treated as care insurance.
                Case Else
                    Return c表示用スケジュール_共通.en吹き出し_訪問看護_サービス別.介護保険用
            End Select
        End If

    End Function

#End Region

    ''' <summary>
    ''' スケジュール区分フォーカス変更時／空き枠で右クリック、予定を新規登録する際の
    ''' ドラッグ開始中ボタンのオーナー描画メソッド
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnドラッグ中サービス種類_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles btnドラッグ中サービス種類.Paint
        Dim g As System.Drawing.Graphics = e.Graphics

        Dim xx As Integer = 0
        Dim YY As Integer = 0
        Dim width As Integer = Me.btnドラッグ中サービス種類.Width
        Dim heght As Integer = Me.btnドラッグ中サービス種類.Height


        Dim str的 As New FCLib.g3D_Data

        ' Plan/actual view paints one opaque face colour on all three surfaces, so the button
        ' looks flat. Other views use a translucent face with opaque shadows for a raised look.
        ' mSyuruiFocusNo selects the colour set.
        If Me.mView表示形式 = FCLib.en.View表示形式.予定実績表示 Then
            str的.表面色 = PropIni_.SS_FaceColor(mSyuruiFocusNo, FCLib.en.定義_透明度.非透明, False)
            str的.暗影色 = str的.表面色
            str的.明影色 = str的.表面色
        Else
            str的.表面色 = PropIni_.SS_FaceColor(mSyuruiFocusNo, FCLib.en.定義_透明度.透明96, False)
            str的.暗影色 = PropIni_.SS_DarkShadowColor(mSyuruiFocusNo, FCLib.en.定義_透明度.非透明, False)
            str的.明影色 = PropIni_.SS_BrightShadowColor(mSyuruiFocusNo, FCLib.en.定義_透明度.非透明, False)
        End If

        str的.文字色 = Color.Black
        ' The caption is drawn only while the drag is outside the view.
        If Not Me.mIsDragInView Then str的.文字列 = Me.mSyuruiCaption
        str的.文字表示位置 = FCLib.en.表示位置.中央

        ' The right and bottom arguments are width-1 and height-1, so the frame fills the button
        ' exactly.
        FCLib.fc.gグラフィック関係.draw3Dボタン(g,
                                                 xx, YY, xx + width - 1, YY + heght - 1,
                                                 str的
                                             )

        ' The text x offset starts at 2. Text beginning "GH" moves to 8, two-character text to 14,
        ' three-character text to 8, and anything else stays at 2. The text is drawn at y 3.
        xx = 2


        If "GH" = Mid(str的.文字列, 1, 2) Then
            xx += 6
        ElseIf Len(str的.文字列) = 2 Then
            xx += 12
        ElseIf Len(str的.文字列) = 3 Then
            xx += 6
        End If
        FCLib.fc.gグラフィック関係.draw文字列(g, xx, 3, str的.文字列)
    End Sub


    ''' <summary>
    ''' ドラッグ＆ドロップ時にカーソルに付随する空枠区分ボタンのイメージ処理
    ''' </summary>
    ''' <param name="iBtnサービス種類">ベースストラクチャ</param>
    ''' <param name="isOn">ON時のコード飛ばさないよう　11173 低優先対応</param>
    ''' <remarks></remarks>
    Private Sub set座標_開始_btnドラッグ中サービス種類(ByVal iBtnサービス種類 As MyButton, isOn As Boolean)
        ' Lays the drag overlay exactly over the source button and shows it on top. It also copies
        ' the caption and takes the last two characters of the button name as mSyuruiFocusNo; for
        ' example "btn種類_73_15" gives "15". Paint and the height calculation use these values.
        With Me.btnドラッグ中サービス種類

            .BringToFront()

            .Location = iBtnサービス種類.Location
            .Size = iBtnサービス種類.Size
            .Visible = True

            '属性の色をｺｰﾋﾟｰ
            Me.mSyuruiCaption = iBtnサービス種類._My文字列

            ' The caption is also kept in mSaveCaption as a second copy.
            Me.mSaveCaption = Me.mSyuruiCaption

            Me.mSyuruiFocusNo = Mid(iBtnサービス種類.Name, Len(iBtnサービス種類.Name) - 1, 2)

            ' The small multi-function subtype is set only from these exact button names. Without
            ' authentication, or for any other name, it becomes 未定義, which the height calculation
            ' handles with its default case.
            If FCLib.fc.Is小規模多機能版_認証済み Then
                Select Case iBtnサービス種類.Name
                    Case "btn種類_73_15"
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.通所
                    Case "btn種類_73_11"
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.訪問
                    Case "btn種類_73_13"
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.複合型サービス_訪問看護
                    Case "btn種類_73_21"
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.宿泊
                    Case "btn種類_73_73"
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.初期加算
                    Case "btn種類_73_22"
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.短期利用
                    Case Else
                        m小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
                End Select
            Else
                m小規模多機能サービス種別 = en.小規模多機能サービス種別.未定義
            End If

            Me.mSyuruiFaceColor = Color.White

        End With

    End Sub

    ''' <summary>
    ''' デフォルトオブジェクト高さ算出
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetDefaultHeight_サービス種類(iサービス種類 As Integer) As Integer
        ' The number is formatted to two digits, so 5 becomes "05" before the string overload
        ' runs.
        Return Me.GetDefaultHeight_サービス種類(Format(iサービス種類, "00"))
    End Function

    Private Function GetDefaultHeight_サービス種類(iサービス種類 As String) As Integer
        ' Only the first two characters count; "7315" is treated as 73.
        iサービス種類 = Mid(iサービス種類, 1, 2)

        ' Service codes not listed below keep 240 minutes.
        Dim minutes As Integer = 240

        Select Case FCLib.fc.ToInt(iサービス種類, False)
            Case 11, 61
                minutes = mCashManager.m初期値情報.訪問介護_11_デフォルト分数
            Case 12, 62
                minutes = mCashManager.m初期値情報.訪問入浴_12_デフォルト分数
            Case 13, 63
                minutes = mCashManager.m初期値情報.訪問看護_13_デフォルト分数
            Case 14, 64
                minutes = mCashManager.m初期値情報.訪問リハ_14_デフォルト分数
            Case 15, 65
                minutes = mCashManager.m初期値情報.通所介護_15_デフォルト分数
            Case 16, 66
                minutes = mCashManager.m初期値情報.通所介護_16_デフォルト分数
            Case 71
                minutes = mCashManager.m初期値情報.夜間訪問_71_デフォルト分数
            Case 72, 74
                minutes = mCashManager.m初期値情報.認知通所_72_デフォルト分数
            Case 73
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    ' For code 73 the subtype recorded at drag start picks the setting. 宿泊,
                    ' 訪問看護特別指示減算 and any other subtype use the generic 73 value.
                    Select Case m小規模多機能サービス種別
                        Case en.小規模多機能サービス種別.通所
                            minutes = mCashManager.m初期値情報.小規模_73_通所_デフォルト時間
                        Case en.小規模多機能サービス種別.訪問
                            minutes = mCashManager.m初期値情報.小規模_73_訪問_デフォルト時間
                        Case en.小規模多機能サービス種別.複合型サービス_訪問看護
                            minutes = mCashManager.m初期値情報.複合型_77_看護_デフォルト時間
                        Case en.小規模多機能サービス種別.宿泊, en.小規模多機能サービス種別.訪問看護特別指示減算  '宿泊・訪問看護特別指示減算はデフォルト時間なし
                            minutes = mCashManager.m初期値情報.小規模_73_デフォルト分数
                        Case Else
                            minutes = mCashManager.m初期値情報.小規模_73_デフォルト分数
                    End Select
                Else
                    minutes = mCashManager.m初期値情報.小規模_73_デフォルト分数
                End If
            Case 75
                ' Code 75 has its own 通所 and 訪問 settings. Every other case falls back to the
                ' generic 73 value.
                If FCLib.fc.Is小規模多機能版_認証済み Then
                    Select Case m小規模多機能サービス種別
                        Case en.小規模多機能サービス種別.通所
                            minutes = mCashManager.m初期値情報.小規模_75_通所_デフォルト時間
                        Case en.小規模多機能サービス種別.訪問
                            minutes = mCashManager.m初期値情報.小規模_75_訪問_デフォルト時間
                        Case Else
                            minutes = mCashManager.m初期値情報.小規模_73_デフォルト分数
                    End Select
                Else
                    minutes = mCashManager.m初期値情報.小規模_73_デフォルト分数
                End If
            Case 31, 34
                minutes = mCashManager.m初期値情報.居宅療養_31_デフォルト分数
            Case 76
                minutes = mCashManager.m初期値情報.定期巡回_76_デフォルト分数

        End Select

        ' Converts minutes to half-hour rows, using CInt's round-half-to-even. For example, 240
        ' gives 8, 45 gives 2 (from 1.5) and 75 gives 2 (from 2.5).
        Return CInt(minutes / 30)
    End Function

    ''' <summary>事業所別単位リストのクリックイベント</summary>
    ''' <remarks>チェックオンにより優先表示に設定する</remarks>
    Private Sub クライアントForm_事業所別単位数リストDoubleClick(Index As Integer, ByRef clickObj As FCLib.cComboData)


        ' The handler works only when the debug ini flag is on and the unit list exists.
        If Not FCLib.PropIni.IsDebug提供票画面_指定事業所優先表示 Then
            Exit Sub
        ElseIf Me.m事業所別_表示用単位数リスト Is Nothing Then
            Exit Sub
        End If

        Dim selected_事業所Key As String
        selected_事業所Key = Me.m事業所別_表示用単位数リスト(Index).FK_事業所番号

        ' Double-clicking the already-preferred office clears the preference, but only when
        ' billing info and its print list exist. Double-clicking any other office makes it
        ' preferred.
        If m提供票_指定表示優先事業所_FK_事業所 = selected_事業所Key Then
            'オフ
            If Me.m請求計算情報 IsNot Nothing AndAlso Me.m請求計算情報.表示印刷用_提供票リスト IsNot Nothing Then
                Me.m提供票_指定表示優先事業所_FK_事業所 = ""
            End If
        Else
            'オン
            Me.m提供票_指定表示優先事業所_FK_事業所 = selected_事業所Key
        End If

        ' In provision-sheet view the bill is recalculated with the new preference, the sheet
        ' scrolls to the top and is redrawn.
        If mView表示形式 = FCLib.en.View表示形式.提供票表示 Then
            Me.calc請求計算(True)
            クライアントForm.Myビュー_提供票1._MyTopOfIndex = 0
            Me.dispView提供票(Nothing)
        End If

        クライアントForm.lst事業所別_単位数.Refresh()
    End Sub


    ' 利用者情報リスト表示時に表示されてはいけないボタンを消去する対応
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' This screen always reports the user information list.
        Return en.XXリスト表示.利用者情報リスト
    End Function


    Private Sub クライアントForm_cmb試算用要介護度Click(sender As Object, e As System.EventArgs)
        ' Stores the internal key of the chosen combo item as the care level used for trial
        ' calculation.
        Me.m請求計算情報.試算時の指定_要介護度 = CType(CType(sender, ComboBox).SelectedItem, FCLib.cComboData).内部キー
    End Sub

    Private Sub init利用者負担額トグルボタン()
        ' The toggles exist only when the medical visit nursing debug flag is on. In that case the
        ' two 療養費 button colours are set first.
        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then

            クライアントForm.btn_療養費明細情報._My通常_表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
            クライアントForm.btn_療養費明細情報._My通常_左上枠色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
            クライアントForm.btn_療養費明細情報._My通常_右下枠色 = mAdo_Welnolio.医療訪問看護_ボタン右下色

            ' The main toggle offers "kaigo" and "iryo". Index -1 is the unselected state,
            ' labelled 介護と医療, and shows both totals combined.
            m利用者負担額トグル_ボタン = New MyComboButton
            クライアントForm.grp負担額情報.Parent.Controls.Add(m利用者負担額トグル_ボタン)

            With m利用者負担額トグル_ボタン
                .Width = 70

                ._MyIsクリックのトグル条件に非選択状態あり = True
                ._MyIs非選択状態なし = False

                ._My非選択_表面色 = mAdo_Welnolio.医療訪問看護_ボタン表面色
                ._My非選択_明影色 = mAdo_Welnolio.医療訪問看護_ボタン左上色
                ._My非選択_暗影色 = mAdo_Welnolio.医療訪問看護_ボタン右下色
                ._My非選択_文字色 = Color.Black

                ._My非選択時_文字列 = "介護と医療"

                .Items = New List(Of FCLib.cComboData)({
                    New FCLib.cComboData("介護のみ", "kaigo"),
                    New FCLib.cComboData("医療のみ", "iryo")
                                                 })

                .SelectedIndex = -1
                .BringToFront()

            End With
            AddHandler m利用者負担額トグル_ボタン.SelectedIndexChanged, AddressOf クライアントForm_btn利用者負担額トグルボタンClick

            ' A second toggle for the provision-sheet view copies the main toggle's settings,
            ' items and selection. Both toggles share one handler, which keeps them in step.
            m利用者負担額トグル_ボタン_提供票ビュー用 = New MyComboButton

            With m利用者負担額トグル_ボタン_提供票ビュー用
                mGrp提供票View_負担額情報.Parent.Controls.Add(m利用者負担額トグル_ボタン_提供票ビュー用)

                .Width = m利用者負担額トグル_ボタン.Width

                ._MyIs非選択状態なし = m利用者負担額トグル_ボタン._MyIs非選択状態なし
                ._MyIsクリックのトグル条件に非選択状態あり = m利用者負担額トグル_ボタン._MyIsクリックのトグル条件に非選択状態あり
                ._MyIs非選択状態なし = m利用者負担額トグル_ボタン._MyIs非選択状態なし

                ._My非選択_表面色 = m利用者負担額トグル_ボタン._My非選択_表面色
                ._My非選択_明影色 = m利用者負担額トグル_ボタン._My非選択_明影色
                ._My非選択_暗影色 = m利用者負担額トグル_ボタン._My非選択_暗影色
                ._My非選択_文字色 = m利用者負担額トグル_ボタン._My非選択_文字色


                ._My非選択時_文字列 = m利用者負担額トグル_ボタン._My非選択時_文字列

                For Each 項目 As FCLib.cComboData In m利用者負担額トグル_ボタン.Items
                    .Items.Add(項目)
                Next

                .SelectedIndex = m利用者負担額トグル_ボタン.SelectedIndex
                .BringToFront()
            End With

            AddHandler m利用者負担額トグル_ボタン_提供票ビュー用.SelectedIndexChanged, AddressOf クライアントForm_btn利用者負担額トグルボタンClick

            layout介護のみ_医療のみトグルボタン()
        End If
    End Sub

    Private Sub layout介護のみ_医療のみトグルボタン()
        ' With the flag off, the medical group is hidden and nothing else changes.
        If Not mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            クライアントForm.grp医療訪問看護情報.Visible = False
        End If

        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then
            ' Medical nursing is shown only when the target date is set, the user has a valid
            ' medical insured card or medical public-expense entry on that date, and a kind-13 own
            ' office exists.
            Dim is医療訪問看護あり As Boolean = False
            Dim ricyu As cCashRiyosya = mCashManager.Get利用者情報(mSelected利用者Key)


            If Not FCLib.mAdo.isNullDate(Me.propSelected_対象年月_年月日) Then
                Dim 有効期限内の被保険者証 As List(Of cデータ_利用者_医療保険_被保) = ricyu.GetHokensyoInf_IryoN(Me.propSelected_対象年月_年月日)
                If 0 < 有効期限内の被保険者証.Count Then
                    is医療訪問看護あり = True
                Else
                    Dim 有効期限内の公費 As List(Of cデータ_利用者_医療保険_公費) = ricyu.Get医療公費_n件分リスト(Me.propSelected_対象年月_年月日, Nothing)
                    If 0 < 有効期限内の公費.Count Then
                        is医療訪問看護あり = True
                    End If
                End If
            End If

            If "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13) Then
                is医療訪問看護あり = False
            End If

            If Me.m利用者負担額トグル_ボタン IsNot Nothing Then
                With Me.m利用者負担額トグル_ボタン
                    ' Places the toggle 76 px right of, and 1 px above, the burden group's corner.
                    .Left = クライアントForm.grp負担額情報.Left + 76
                    .Top = クライアントForm.grp負担額情報.Top - 1
                End With

                Me.m利用者負担額トグル_ボタン.Visible = is医療訪問看護あり

                クライアントForm.btn_療養費明細情報.Visible = is医療訪問看護あり
                クライアントForm.grp医療訪問看護情報.Visible = is医療訪問看護あり
            End If

            If Me.m利用者負担額トグル_ボタン_提供票ビュー用 IsNot Nothing Then
                With Me.m利用者負担額トグル_ボタン_提供票ビュー用
                    .Left = Me.mGrp提供票View_負担額情報.Left + 76
                    .Top = Me.mGrp提供票View_負担額情報.Top - 1

                    ' The sheet-view toggle is visible only in provision-sheet view.
                    If Me.mView表示形式 = FCLib.en.View表示形式.提供票表示 Then
                        .Visible = is医療訪問看護あり
                    Else
                        .Visible = False
                    End If
                End With
            End If

            クライアントForm.btn区分支給限度額変更.Visible = Not is医療訪問看護あり

        End If
    End Sub


    Private Sub クライアントForm_btn利用者負担額トグルボタンClick(sender As Object, e As EventArgs)
        ' Setting the partner's SelectedIndex raises this event again. The flag suppresses that
        ' inner call so the two toggles do not keep updating each other.
        If Me.mIsトグル_ボタン_Clickイベント無視 Then
            Exit Sub
        End If

        With クライアントForm

            ' 0 combines care and medical, 1 is care only, 2 is medical only.
            Dim targetIRY_KG As Integer = 0 '指定なし:0,介護:1,医療:2

            If TypeOf sender Is MyComboButton Then
                Dim triger_ As MyComboButton = TryCast(sender, MyComboButton)

                If triger_.Enabled Then

                    If 0 <= triger_.SelectedIndex Then
                        ' The internal key is compared case-insensitively; an unselected toggle
                        ' keeps the value 0.
                        If LCase(triger_.SelectedItem.内部キー) = LCase("kaigo") Then
                            targetIRY_KG = 1
                        ElseIf LCase(triger_.SelectedItem.内部キー) = LCase("iryo") Then
                            targetIRY_KG = 2
                        End If
                    End If

                    Me.mIsトグル_ボタン_Clickイベント無視 = True
                    ' Copies the sender's selection to the other toggle so both views match.
                    If sender.Equals(Me.m利用者負担額トグル_ボタン) Then
                        Me.m利用者負担額トグル_ボタン_提供票ビュー用.SelectedIndex = Me.m利用者負担額トグル_ボタン.SelectedIndex
                    Else

                        Me.m利用者負担額トグル_ボタン.SelectedIndex = Me.m利用者負担額トグル_ボタン_提供票ビュー用.SelectedIndex
                    End If

                    Me.mIsトグル_ボタン_Clickイベント無視 = False

                Else
                    ' Disabled sender path: both toggles are reset to -1 and resynchronised while
                    ' events are suppressed, then the main toggle is shown again.
                    Me.mIsトグル_ボタン_Clickイベント無視 = True
                    Me.m利用者負担額トグル_ボタン.Visible = False
                    Me.m利用者負担額トグル_ボタン.SelectedIndex = -1
                    Me.m利用者負担額トグル_ボタン_提供票ビュー用.SelectedIndex = -1

                    If sender.Equals(Me.m利用者負担額トグル_ボタン) Then
                        With Me.m利用者負担額トグル_ボタン_提供票ビュー用

                            .Visible = False
                            Me.m利用者負担額トグル_ボタン_提供票ビュー用.SelectedIndex = Me.m利用者負担額トグル_ボタン.SelectedIndex
                            .Visible = True
                        End With
                    Else
                        With Me.m利用者負担額トグル_ボタン

                            .Visible = False
                            Me.m利用者負担額トグル_ボタン.SelectedIndex = Me.m利用者負担額トグル_ボタン_提供票ビュー用.SelectedIndex
                            .Visible = True
                        End With
                    End If

                    Me.m利用者負担額トグル_ボタン.Visible = True
                    Me.mIsトグル_ボタン_Clickイベント無視 = False
                End If

            End If


            Dim 保険者負担額_計 As Integer = 0
            Dim 公費負担額_計 As Integer = 0
            Dim 利用者負担額_計 As Integer = 0


            ' Care amounts come from the stored care totals and medical amounts from the medical
            ' billing totals. For example, care insurer 1000 plus medical 500 shows 1,500 円 under
            ' 0, 1,000 円 under 1 and 500 円 under 2.
            If targetIRY_KG = 0 OrElse targetIRY_KG = 1 Then
                保険者負担額_計 = Me.m金額_保険負担分_介護
                公費負担額_計 = Me.m金額_公費負担分_介護
                利用者負担額_計 = Me.m金額_利用者負担分_介護
            End If

            If targetIRY_KG = 0 OrElse targetIRY_KG = 2 Then
                保険者負担額_計 += Me.m請求計算情報_医療._合計_保険分
                公費負担額_計 += Me.m請求計算情報_医療._合計_公費分
                利用者負担額_計 += Me.m請求計算情報_医療._合計_利用者負担分
            End If

            ' The burden-ratio labels are hidden for medical only.
            If targetIRY_KG = 2 Then
                .lbl負担割合.Visible = False
                Me.mlbl空白.Visible = False
                Me.mlbl負担割合.Visible = False
            Else
                .lbl負担割合.Visible = True
                Me.mlbl空白.Visible = True
                Me.mlbl負担割合.Visible = True
            End If

            ' "##,##0" adds thousands separators and prints zero as "0". The same text goes to
            ' both the main form and the sheet-view labels.
            .金額_保険分.Text = Format(保険者負担額_計, "##,##0") & " 円"
            Me.mLbl負担額情報_保険負担額_金額.Text = .金額_保険分.Text
            .金額_公費分.Text = Format(公費負担額_計, "##,##0") & " 円"
            Me.mLbl負担額情報_公費負担額_金額.Text = .金額_公費分.Text
            .金額_利用者負担分.Text = Format(利用者負担額_計, "##,##0") & " 円"
            Me.mLbl負担額情報_利用者負担額_数値.Text = .金額_利用者負担分.Text

        End With
    End Sub

    ''' <summary>
    ''' Runs four checks through f_check医療系_加算別重複算定. Each check passes parallel arrays over five
    ''' billing lines (medical, 13, 63, 76, 77): line names, addition names and calculated flags.
    ''' Later checks run only while earlier ones returned True, and the final result is returned.
    ''' </summary>
    Private Shared Function f_Check加算重複_訪問看護(i月単位情報 As c請求_月単位情報, i月単位情報_医療 As c医療_請求_月単位情報) As Boolean
        Dim ret_result As Boolean = True

        Dim check請求 As String() = {
            "医療保険",
            "13.訪問看護",
            "63.予防訪問看護",
            "76.定期巡回",
            "77.複合型サービス"
        }

        '訪問看護は緊急訪問TIに相当するレコードの分算定回数をカウントする 緊急訪問TIにより 緊急時訪問看護加算に置き換え
        If ret_result Then
            Dim 事業A As String() = check請求
            ' On the medical line the 24-hour contact addition stands in for the emergency visit
            ' addition used by the care lines.
            Dim 加算A As String() = {"２４時間対応（連絡）体制加算",
                                    "緊急時訪問看護加算",
                                    "緊急時訪問看護加算",
                                    "緊急時訪問看護加算",
                                    "緊急時訪問看護加算"
                                    }

            Dim flag緊急訪問CF As Boolean() = {
                i月単位情報_医療._Is24時間体制算定済,
                i月単位情報._13_Is緊急時訪問算定済,
                i月単位情報._63_Is緊急時訪問算定済,
                i月単位情報._76_Is緊急時訪問算定済,
                i月単位情報._77_Is緊急時訪問算定済
            }

            'True で 加算Fがありの場合、チェックの加算算定フラグに、同じ請求のF加算が存在するときはTrueをセット
            ret_result = f_check医療系_加算別重複算定(事業A, 加算A, flag緊急訪問CF, False)
        End If

        If ret_result Then
            Dim 事業A As String() = check請求
            Dim 加算A As String() = {"特別管理加算",
                                    "特別管理加算",
                                    "特別管理加算",
                                    "特別管理加算",
                                    "特別管理加算"
                                    }

            Dim flag緊急訪問CF As Boolean() = {
                i月単位情報_医療._flg特別管理加算,
                i月単位情報._13_Is特別管理算定済,
                i月単位情報._63_Is特別管理算定済,
                i月単位情報._76_Is特別管理算定済,
                i月単位情報._77_Is特別管理算定済
            }

            'True で 加算Fがありの場合、チェックの加算算定フラグに、同じ請求のF加算が存在するときはTrueをセット
            ret_result = f_check医療系_加算別重複算定(事業A, 加算A, flag緊急訪問CF, False)
        End If

        If ret_result Then
            Dim 事業A As String() = check請求
            Dim 加算A As String() = {"ターミナルケア療養費",
                                    "ターミナルケア加算",
                                    "ターミナルケア加算",
                                    "ターミナルケア加算",
                                    "ターミナルケア加算"
                                    }

            ' The 63 line passes a constant False because that line has no terminal care addition.
            Dim flag緊急訪問CF As Boolean() = {
                i月単位情報_医療._Isターミナル算定済,
                i月単位情報._13_Isターミナル算定済,
                False, '予防訪問看護にはターミナルケア加算なし
                i月単位情報._76_Isターミナル算定済,
                i月単位情報._77_Isターミナル算定済
            }

            'True で 加算Fがありの場合、チェックの加算算定フラグに、同じ請求のF加算が存在するときはTrueをセット
            ret_result = f_check医療系_加算別重複算定(事業A, 加算A, flag緊急訪問CF, False)
        End If

        If ret_result Then
            ' An ini flag can skip the discharge joint-guidance check. It is the only check that
            ' passes True as the last argument.
            If FCLib.PropIni.Is予定実績画面で退院時共同指導加算チェックなし Then
                'なし
            Else
                Dim 事業A As String() = check請求
                Dim 加算A As String() = {"退院時共同指導加算",
                                        "退院時共同指導加算",
                                        "退院時共同指導加算",
                                        "退院時共同指導加算",
                                        "退院時共同指導加算"
                                        }

                Dim flag緊急訪問CF As Boolean() = {
                    i月単位情報_医療._Is退院時共同算定済,
                    i月単位情報._13_Is退院時共同算定済,
                    i月単位情報._63_Is退院時共同算定済,
                    i月単位情報._76_Is退院時共同算定済,
                    i月単位情報._77_Is退院時共同算定済
                }

                'True で 加算Fがありの場合、チェックの加算算定フラグに、同じ請求のF加算が存在するときはTrueをセット
                ret_result = f_check医療系_加算別重複算定(事業A, 加算A, flag緊急訪問CF, True)
            End If
        End If

        Return ret_result
    End Function

End Class
