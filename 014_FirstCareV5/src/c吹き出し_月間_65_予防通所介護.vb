''' <summary>
''' 吹き出しScreen２_予防通所介護
''' </summary>
Public Class c吹き出し_月間_65_予防通所介護
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Created in the constructor and also published through Run.クライアントForm. Every 画面_ property
    ''' below returns one of its controls, so the form must exist before any of them is read.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_65_予防通所介護
    '----------------------------------------------------------------------------------------------------------------
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Holds 32 entries: indexes 1 to 31 are filled in the constructor and index 0 is left empty.
    ''' Createサービス種類別スケジュール indexes this list by fc.d日付関係.日付D_Int of the service start to pick the
    ''' care level for the rebuilt schedule.
    ''' </summary>
    Dim m要介護度リスト(31) As String

    ''' <summary>
    ''' ReDim'd to 32 entries in the constructor. It stays all False unless a provision-ticket day
    ''' list is passed in, and it is handed to 初期表示_共通 during initial display.
    ''' </summary>
    Dim m提供票日付リスト() As Boolean
    '----------------------------------------------------------------------------------------------------------------
    Dim mIsScreen2Dataの処理中 As Boolean = True
    ''' <summary>
    ''' Checked only by s_set新規吹き出し_月単位情報_デフォルト値, which seeds the 事業所評価 checkbox from plan data only
    ''' for a new bubble.
    ''' </summary>
    Dim mIs新規吹き出し As Boolean

    '新規登録時のデフォルト値はスケジュールデータに持てない。
    Dim m開始時間_デフォルト値 As Date
    ''' <summary>
    ''' The start and end defaults, like the three unit time pairs below, are copied from the
    ''' selected office in クライアントForm_事業所選択後のデフォルト値を設定. The unit pairs are what the unit radio
    ''' buttons write into the time boxes.
    ''' </summary>
    Dim m終了時間_デフォルト値 As Date
    Dim m単位1_提供時間_開始_デフォルト値 As Date
    Dim m単位1_提供時間_終了_デフォルト値 As Date
    Dim m単位2_提供時間_開始_デフォルト値 As Date
    Dim m単位2_提供時間_終了_デフォルト値 As Date
    Dim m単位3_提供時間_開始_デフォルト値 As Date
    Dim m単位3_提供時間_終了_デフォルト値 As Date

    'メモリに仮保存するのが目的なので、文字列でセット保存した方が良い。
    Dim m運動機能_デフォルト値 As String
    ''' <summary>
    ''' Each default is the office's raw setting string. クライアントForm_Value_Changed compares its first
    ''' character with "2" to decide whether a newly ticked box differs from the office setting.
    ''' </summary>
    Dim m栄養改善_デフォルト値 As String
    Dim m口腔機能_デフォルト値 As String
    Dim m事業所評価_デフォルト値 As String
    Dim m生活機能向上グループ活動加算_デフォルト値 As String

    ''' <summary>
    ''' Passed to s_Check通所系_記録関連 in the constructor. クライアントForm_Clickカレンダー日付_クリック前 indexes it by
    ''' day number, and any non-Nothing entry blocks a click on that day.
    ''' </summary>
    Dim m記録_〆() As cデータ_サービス開始終了記録
    Dim m記録_入浴介助加算() As cデータ_入浴記録
    ''' <summary>
    ''' When True, 初期表示処理 disables both time boxes and Panel8, so the service times cannot be
    ''' edited.
    ''' </summary>
    Dim mIs記録による日付Disable As Boolean '初回加算記録の場合True
    Dim mIs記録による入浴介助加算Disable As Boolean
    Dim m記録_機能訓練加算() As cデータ_機能訓練記録01_基本
    Dim mIs記録による機能訓練加算Disable As Boolean

    '----------------------------------------------------------------------------------------------------------------
    Public Sub New(
                         ByRef iスケジュールデータ As c月間スケジュール65_予防通所介護,
                         ByRef riyosyaInf As c請求_利用者情報,
                         ByRef i提供票_日付リスト() As Boolean,
                         ByVal i中山間地域利用者リスト As List(Of String),
                         ByVal iスケジュール内全事業所リスト As List(Of String),
                         ByVal is新規吹き出し As Boolean
                    )
        ' The constructor's order matters. It creates the form and wires the handlers before mData
        ' is built. It then lets the shared 通所介護 routine look up service records for the month,
        ' copies the provision-ticket days, and copies the per-day care levels. The screen itself
        ' is filled later, from クライアントForm_Myプログラム開始.
        Me.mIs新規吹き出し = is新規吹き出し
        '該当するサービスフラグを設定
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        ' The form that was current is saved into Run.SaveクライアントForm before this form replaces it.
        ' Reversing these two lines would lose the earlier reference.
        Me.クライアントForm = New f吹き出し_65_予防通所介護
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = Me.クライアントForm
        'ロジックハンドラの設定
        AddHandler_Sub()

        ' Runs only after クライアントForm is assigned and its handlers are wired, because every 画面_
        ' property this class supplies reads a control from that form.
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, CType(iスケジュールデータ, c請求_基本), Nothing)

        'ヘルパーと事務のデータとりまとめ
        Me.チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        Me.チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト
        ' Besides the record arrays and flags, the calendar control is also handed to this shared
        ' routine, so it can act on the calendar directly.
        Call c吹き出し_月間_15_通所介護.s_Check通所系_記録関連(riyosyaInf, i提供票_日付リスト, iスケジュールデータ.intサービス種類, iスケジュールデータ.サービス開始_日時,
                Me.m記録_〆, Me.mIs記録による日付Disable,
                Me.m記録_入浴介助加算, Me.mIs記録による入浴介助加算Disable,
                Me.m記録_機能訓練加算, Me.mIs記録による機能訓練加算Disable,
                Me.クライアントForm.dateカレンダー
                )
        '次の処理　クライアントFormをDataにマップして、クライアントFormから請求を作成します。
        '--------------------------------------------------------------------------
        ReDim Me.m提供票日付リスト(31)
        ' With a provision-ticket list, the calendar is locked and days 1 to 31 are copied. The
        ' incoming array must therefore have at least 32 entries. Without a list, every day stays
        ' False and the calendar stays enabled.
        If IsNothing(i提供票_日付リスト) = False Then
            Me.クライアントForm.dateカレンダー.Enabled = False
            For ix As Integer = 1 To 31
                Me.m提供票日付リスト(ix) = i提供票_日付リスト(ix)
            Next
        End If
        ' Assumes 保険証情報.要介護リスト has valid indexes 1 to 31. Index 0 of m要介護度リスト is never written.
        For ix As Integer = 1 To 31
            Me.m要介護度リスト(ix) = riyosyaInf.保険証情報.要介護リスト(ix)
        Next
    End Sub

#Region "プロパティ"
    ''' <summary>
    ''' Each override hands the shared base screen logic one control of this form. These mappings
    ''' are how the base class finds the right controls on this screen.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景() As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル() As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル() As Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_dateカレンダー() As MyCalendar
        Get
            Return クライアントForm.dateカレンダー
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text開始時間() As MyTime
        Get
            Return クライアントForm.time開始時間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text終了時間() As MyTime
        Get
            Return クライアントForm.time終了時間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間間隔() As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    ''' <summary>
    ''' There is no start-day or end-day panel on this form, so both of these return Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblMsg() As Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl単位数() As Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称() As Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_OK_ボタン() As Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン() As Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ() As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_給付単位_１ヶ月() As RadioButton
        Get
            Return クライアントForm.radio給付単位_１ヶ月
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_給付単位_日割り() As RadioButton
        Get
            Return クライアントForm.radio給付単位_日割り
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_cmb日割_開始日() As ComboBox
        Get
            Return クライアントForm.cmb日割_開始日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_cmb日割_終了日() As ComboBox
        Get
            Return クライアントForm.cmb日割_終了日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl日割_期間() As Label
        Get
            Return クライアントForm.lbl日割り期間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算() As CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_なし() As RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_職員欠員() As RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_定員超過() As RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property
    ''' <summary>
    ''' The サービス提供体制強化 levels map to generically numbered radio buttons. Renaming a control on the
    ''' form means updating these mappings.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし() As RadioButton
        Get
            Return クライアントForm.RadioButton395
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ() As RadioButton
        Get
            Return クライアントForm.RadioButton394
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ() As RadioButton
        Get
            Return クライアントForm.RadioButton393
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.RadioButton10
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所提供地域() As Panel
        Get
            Return クライアントForm.Panel7
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者() As CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし() As RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ() As RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ() As RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ() As RadioButton
        Get
            Return クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ() As RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算() As CheckBox
        Get
            Return クライアントForm.CheckBox5
        End Get
    End Property
    ''' <summary>
    ''' RadioButton5 means 選択的サービス複数実施加算 is off. s_set選択的サービス関連 uses RadioButton5 to RadioButton9 by
    ''' name, so these mappings and that method must stay in step.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_なし() As RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ１() As RadioButton
        Get
            Return クライアントForm.RadioButton6
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ２() As RadioButton
        Get
            Return クライアントForm.RadioButton7
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅰ３() As RadioButton
        Get
            Return クライアントForm.RadioButton8
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_選択的サービス複数実施加算_Ⅱ() As RadioButton
        Get
            Return クライアントForm.RadioButton9
        End Get
    End Property
    ''' <summary>
    ''' CType throws InvalidCastException if mData.スケジュールデータ ever holds a schedule of another type.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュール65_予防通所介護)._週間データ用_曜日
        End Get
    End Property
#End Region

#Region "IチェックビジネスフローScreen4 Interface"
    ''' <summary>
    ''' Builds a new schedule that carries the current add-on flags and 日割 settings, but uses the
    ''' times passed in and the office cache jjV2. The care level comes from the day of サービス開始日時.
    ''' For example, a start on day 15 reads m要介護度リスト(15).
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本

        Dim c As c月間スケジュール65_予防通所介護 = Nothing
        ' Every argument is read from the current schedule data, except the two 加算 values, which
        ' come from this instance. That is why InvokeScreen2Data must already have copied the form
        ' state into the schedule data before this method runs.
        With CType(mData.スケジュールデータ, c月間スケジュール65_予防通所介護)
            Dim s要介護度 As String
            s要介護度 = Me.m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
            c = New c月間スケジュール65_予防通所介護(
                        fc.ToInt(.サービス種類, False),
                        True,
                        .更新キー, jjV2,
                        mData.請求_利用者情報.公費リスト,
                        s要介護度,
                        サービス開始日時, サービス終了日時,
                        .対象_XX_減算指定, ._s有無_運動器機能向上, ._s有無_栄養改善, ._s有無_口腔機能向上, ._s有無_事業所評価,
                        .Is日割タイプ, .日割_サービス開始日付, .日割_サービス終了日付, .日割_月間リスト,
                        .Is中山間地域_利用者加算, .対象_XX_サービス提供体制強化, .Is若年性認知症利用者受入加算, ._s有無_生活機能向上グループ活動加算, .対象_XX_通所_選択的サービス複数実施加算,
                        加算_同一建物居住減算, 加算_介護職員処遇改善加算 _
                        , .FK_サテライト, ""
                        )
        End With

        Return c
    End Function
    ''' <summary>
    ''' InitContorols runs first. The weekly layout replaces the calendar, while the monthly layout
    ''' shows it. 初期表示処理 runs last, because it fills controls that must already be set up.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
            If Me.データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                Me.InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If
        End With
        初期表示処理()
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function
    ''' <summary>
    ''' Validity here depends only on whether a 介護職員処遇改善加算 level has been chosen. No other form
    ''' value is checked.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        If (is介護職員処遇改善加算_算定値_未設定() = True) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Every mismatch is collected, not just the first. For example, if the office's 運動器機能 setting
    ''' starts with "1" and its box is ticked, a message for 運動器機能向上体制 is added and the result
    ''' becomes False. errItems is always replaced with a new list.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean

        ' The cache is asserted non-Nothing, because every check below reads its detail fields.
        FCLib.fc._Assert(IsNothing(iキャッシュ_データ) = False, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        事業所情報_プロパティ_確認 = True

        Dim msg As String = ""

        With CType(Me.mData.スケジュールデータ, c月間スケジュール65_予防通所介護)

            With iキャッシュ_データ
                ' A first character of "1" in the office setting means the office does not offer
                ' this service. A ticked box is then treated as a conflict.
                If ("1" = Mid(.詳細_介護予防通所介護_運動器機能, 1, 1)) Then
                    If (クライアントForm.chk運動器機能向上加算.Checked = True) Then
                        errItems.Add(Edit事業所プロパティMsg("運動器機能向上体制", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
                If ("1" = Mid(.詳細_介護予防通所介護_栄養改善体制, 1, 1)) Then
                    If (クライアントForm.chk栄養改善加算.Checked = True) Then
                        errItems.Add(Edit事業所プロパティMsg("栄養改善体制", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
                If ("1" = Mid(.詳細_介護予防通所介護_口腔機能, 1, 1)) Then
                    If (クライアントForm.chk口腔機能向上加算.Checked = True) Then
                        errItems.Add(Edit事業所プロパティMsg("口腔機能向上体制", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
                If ("1" = Mid(.詳細_介護予防通所介護_生活機能向上グループ活動加算, 1, 1)) Then
                    If (クライアントForm.CheckBox1.Checked = True) Then
                        errItems.Add(Edit事業所プロパティMsg("生活機能向上グループ活動加算", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If

            End With
        End With
    End Function

#End Region
    Public Sub 初期表示処理()
        Dim p As c月間スケジュール65_予防通所介護
        Dim jjV2 As cCashJigyosyo
        With クライアントForm
            p = CType(mData.スケジュールデータ, c月間スケジュール65_予防通所介護)
            ' An empty FK_事業所 means no office has been chosen yet. In that case only the unit
            ' radio buttons are prepared, with no times.
            If "" <> p.FK_事業所 Then
                jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(p.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)

                cデータ_サテライト情報.makeItemsサテライト情報(Me.クライアントForm.cmbサテライト情報, jjV2.PK_サービス事業者, Microsoft.VisualBasic.Left(mData.スケジュールデータ.サービス種類, 2))
                .cmbサテライト情報.SelectedValue = p.FK_サテライト
            Else
                c吹き出し_月間_16_通所リハ.Set単位別提供時間(.radio単位1_提供時間, .radio単位2_提供時間, .radio単位3_提供時間, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, p.intサービス種類, "", "")
            End If

            ' Initial display always starts in monthly billing mode, whatever the schedule held.
            .radio給付単位_１ヶ月.Checked = True

            ' InvokeScreen2Data stores these flags as "2.該当" or "1.非該当", so a leading "2" restores
            ' a ticked box.
            .chk運動器機能向上加算.Checked = ("2" = Mid(p._s有無_運動器機能向上, 1, 1))
            .chk栄養改善加算.Checked = ("2" = Mid(p._s有無_栄養改善, 1, 1))
            .chk口腔機能向上加算.Checked = ("2" = Mid(p._s有無_口腔機能向上, 1, 1))
            .chk事業所評価加算.Checked = ("2" = Mid(p._s有無_事業所評価, 1, 1))
            .CheckBox1.Checked = (2 = fc.ToInt(p._s有無_生活機能向上グループ活動加算, False))

            ' Records found by the constructor lock the service times, so a day that has records
            ' cannot have its times edited.
            .time開始時間.Enabled = (Me.mIs記録による日付Disable = False)
            .time終了時間.Enabled = (Me.mIs記録による日付Disable = False)
            .Panel8.Enabled = (Me.mIs記録による日付Disable = False)

            s_set新規吹き出し_月単位情報_デフォルト値()

            Me.初期表示_共通(Me.m提供票日付リスト)

            'サテライト情報用 --------------------------------------------
            Me.mIsScreen2Dataの処理中 = False
            ' The flag was cleared on the line above, so this first recalculation runs with every
            ' control populated. Calls triggered by control changes during setup were all skipped.
            Me.InvokeScreen2Data()
        End With
        m事業所リスト.RefreshJigyosyoList()
    End Sub
    ''' <summary>
    ''' Copies the form state into the schedule data, runs the public-expense check and the overlap
    ''' check, then rebuilds the schedule and its units. The flag guards against re-entry, because
    ''' changing controls here fires handlers that call back into this method. The result is True on
    ''' every path.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Me.mIsScreen2Dataの処理中 Then
            Return True
        End If
        ' Set before any control is touched. This way the Checked changes made by s_set選択的サービス関連
        ' and by the base call return at once instead of nesting. There is no Try/Finally, so an
        ' exception below leaves the flag True.
        Me.mIsScreen2Dataの処理中 = True
        Call MyBase.InvokeScreen2Data()
        Call Me.s_set選択的サービス関連()

        Dim s開始時間 As String = ""
        Dim isDひつよう As Boolean
        Dim dateHi As Integer
        Dim dateHi2 As Integer
        Dim s終了時間 As String = ""


        isDひつよう = False
        dateHi = 0
        dateHi2 = 0
        Dim s有無5運動機能向上 As String
        Dim s有無6栄養改善 As String
        Dim s有無7口腔機能向上 As String
        Dim s有無8事業所評価 As String
        Dim s有無9生活機能向上グループ活動加算 As String
        Dim サービスコード As String
        Dim s_Msg As String

        With CType(mData.スケジュールデータ, c月間スケジュール65_予防通所介護)

            s有無5運動機能向上 = "1.非該当"
            s有無6栄養改善 = "1.非該当"
            s有無7口腔機能向上 = "1.非該当"
            s有無8事業所評価 = "1.非該当"
            s有無9生活機能向上グループ活動加算 = "1.非該当"
            サービスコード = ""

            With クライアントForm
                ' OK stays disabled throughout this method. Nothing in it turns the button back
                ' on.
                .btnOK.Enabled = False

                ' If neither billing radio is checked, the values stay as preset: not 日割, with
                ' both dates 0.
                If .radio給付単位_１ヶ月.Checked Then
                    isDひつよう = False
                End If

                If .radio給付単位_日割り.Checked Then
                    isDひつよう = True
                    ' The combo SelectedIndex is stored directly as the 日割 start and end values.
                    ' With nothing selected it is -1.
                    dateHi = .cmb日割_開始日.SelectedIndex
                    dateHi2 = .cmb日割_終了日.SelectedIndex
                End If

                If .chk運動器機能向上加算.Checked Then
                    s有無5運動機能向上 = "2.該当"
                End If
                If .chk栄養改善加算.Checked Then
                    s有無6栄養改善 = "2.該当"
                End If
                If .chk口腔機能向上加算.Checked Then
                    s有無7口腔機能向上 = "2.該当"
                End If
                If .chk事業所評価加算.Checked Then
                    s有無8事業所評価 = "2.該当"
                End If
                If .CheckBox1.Checked Then
                    s有無9生活機能向上グループ活動加算 = "2.該当"
                End If
                '時間を求める　開始、終了時は読み込む
                If DateJpModule.IsDate(.time開始時間.Text) Then
                    s開始時間 = 画面_text開始時間.Text
                End If

                If DateJpModule.IsDate(.time終了時間.Text) Then
                    s終了時間 = 画面_text終了時間.Text
                End If
            End With

            .Is日割タイプ = isDひつよう
            .日割_サービス開始日付 = dateHi
            .日割_サービス終了日付 = dateHi2
            ' The day count is end minus start, plus one only when the start is above 0. For
            ' example, indexes 5 and 10 give 6 days, 0 and 10 give 10 days, and -1 and -1 give 0
            ' days.
            .日割_日数 = dateHi2 - dateHi
            If dateHi > 0 Then
                .日割_日数 += 1
            End If
            ._s有無_運動器機能向上 = s有無5運動機能向上
            ._s有無_栄養改善 = s有無6栄養改善
            ._s有無_口腔機能向上 = s有無7口腔機能向上
            ._s有無_事業所評価 = s有無8事業所評価
            ._s有無_生活機能向上グループ活動加算 = s有無9生活機能向上グループ活動加算
            ' The service code is reset to an empty string on every pass.
            .サービスコード = サービスコード


            s_Msg = ""
            ' When the check passes, there is no message. Otherwise the public-expense message is
            ' built and the overlap check is skipped.
            If c吹き出し_画面_共通.f_Check公費月途中と月額サービス(Me.請求_利用者情報, .Is日割タイプ, mData.スケジュールデータ.intサービス種類, "", False) Then

            Else
                s_Msg = c吹き出し_画面_共通.f_Show公費が月途中と月額サービス_メッセージ(Me.請求_利用者情報)
            End If

            ' The overlap check runs only when no earlier message exists. It uses the schedule's
            ' stored times and office, which the base InvokeScreen2Data call may have just
            ' updated.
            If "" = s_Msg Then
                '共通：サービス時間重複チェック
                s_Msg = Is通所系スケジュールの時間重複チェックOK(mData.スケジュールデータ.サービス種類, mData.スケジュールデータ.FK_事業所, mData.スケジュールデータ.サービス開始_日時, mData.スケジュールデータ.サービス終了_日時)
                If "" <> s_Msg Then
                    s_Msg = "スケジュール重複あり - " & s_Msg
                End If
            End If

            ' On any error, the message and ErrMsg are set and the unit label is cleared. The
            ' schedule is not rebuilt, so mData keeps its previous object.
            If s_Msg <> "" Then
                .ErrMsg = s_Msg
                With クライアントForm
                    .lblMsg.Text = s_Msg
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else
                ' mData.スケジュールデータ is replaced by a new object. FK_サテライト is set after the
                ' replacement so that it lands on the new schedule, and later casts of
                ' mData.スケジュールデータ see that object.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
                mData.スケジュールデータ.FK_サテライト = Me.selectedValueCmbサテライト情報(クライアントForm.cmbサテライト情報)
            End If
        End With
        ' Not reached if an exception escapes above.
        Me.mIsScreen2Dataの処理中 = False
        Return True

    End Function
    ''' <summary>
    ''' This handler fires on CheckedChanged without testing Checked, so it also runs for the radio
    ''' being cleared. Each radio copies its own stored unit start and end times into the time
    ''' boxes.
    ''' </summary>
    Private Sub クライアントForm_単位別サービス提供時間Click(sender As Object, e As EventArgs)
        With クライアントForm
            If sender.Equals(.radio単位1_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位1_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位1_提供時間_終了_デフォルト値, False)
            End If
            If sender.Equals(.radio単位2_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位2_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位2_提供時間_終了_デフォルト値, False)
            End If
            If sender.Equals(.radio単位3_提供時間) Then
                .time開始時間.Text = fc.d日付関係.時間HM(m単位3_提供時間_開始_デフォルト値, False)
                .time終了時間.Text = fc.d日付関係.時間HM(m単位3_提供時間_終了_デフォルト値, False)
            End If
        End With
    End Sub

    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim f As c月間スケジュール65_予防通所介護
        Dim 認証事業所_FK As String
        'このスケジュールは事業所情報を保存する必要あり
        f = CType(Me.mData.スケジュールデータ, c月間スケジュール65_予防通所介護)
        f.FK_事業所 = jjV2.PK_サービス事業者

        cデータ_サテライト情報.makeItemsサテライト情報(Me.クライアントForm.cmbサテライト情報, jjV2.PK_サービス事業者, Microsoft.VisualBasic.Left(mData.スケジュールデータ.サービス種類, 2))

        m開始時間_デフォルト値 = jjV2.詳細_介護予防通所介護_開始時間
        m終了時間_デフォルト値 = jjV2.詳細_介護予防通所介護_終了時間
        m単位1_提供時間_開始_デフォルト値 = jjV2.詳細_介護予防通所介護_単位1_開始時間
        m単位1_提供時間_終了_デフォルト値 = jjV2.詳細_介護予防通所介護_単位1_終了時間
        m単位2_提供時間_開始_デフォルト値 = jjV2.詳細_介護予防通所介護_単位2_開始時間
        m単位2_提供時間_終了_デフォルト値 = jjV2.詳細_介護予防通所介護_単位2_終了時間
        m単位3_提供時間_開始_デフォルト値 = jjV2.詳細_介護予防通所介護_単位3_開始時間
        m単位3_提供時間_終了_デフォルト値 = jjV2.詳細_介護予防通所介護_単位3_終了時間
        ' The unit radios get both the office unit times and the schedule's current start and end
        ' times as text. On first display without an office, 初期表示処理 passes Nothing and empty
        ' strings instead.
        Call c吹き出し_月間_16_通所リハ.Set単位別提供時間(クライアントForm.radio単位1_提供時間, クライアントForm.radio単位2_提供時間, クライアントForm.radio単位3_提供時間, m単位1_提供時間_開始_デフォルト値, m単位1_提供時間_終了_デフォルト値, m単位2_提供時間_開始_デフォルト値, m単位2_提供時間_終了_デフォルト値, m単位3_提供時間_開始_デフォルト値, m単位3_提供時間_終了_デフォルト値, f.intサービス種類,
                                fc.d日付関係.時間HM(f.サービス開始_日時, False) _
                                , fc.d日付関係.時間HM(f.サービス終了_日時, False))

        Dim 自社 As Boolean
        Dim 運動器 As Boolean
        Dim 栄養改善 As Boolean
        Dim 口腔 As Boolean
        Dim 事業所評価 As Boolean
        Dim グループ活動 As Boolean
        Dim 若年性認知症利用者受入加算 As Boolean

        With クライアントForm

            認証事業所_FK = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(fc.ToInt(f.サービス種類, False))

            If 認証事業所_FK <> "" Then
                If jjV2.PK_サービス事業者 = 認証事業所_FK Then
                    Dim mm As Date

                    Dim b月初または月末 As Boolean
                    mm = f.サービス開始_日時
                    b月初または月末 = False
                    If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 OrElse
                       FCLib.mAdo.isNull_YMD_WeekYMD(f.サービス開始_日時) = True OrElse
                       FCLib.mAdo.isNull_YMD_WeekYMD(f.サービス終了_日時) = True Then
                        b月初または月末 = True
                        mm = mData.請求_利用者情報.請求年月_月初
                    End If
                End If

            End If
            ' The defaults are stored before the early return below, so they are available even
            ' during initial display.
            m事業所評価_デフォルト値 = jjV2.詳細_介護予防通所介護_事業所評価
            m運動機能_デフォルト値 = jjV2.詳細_介護予防通所介護_運動器機能
            m栄養改善_デフォルト値 = jjV2.詳細_介護予防通所介護_栄養改善体制
            m口腔機能_デフォルト値 = jjV2.詳細_介護予防通所介護_口腔機能
            m生活機能向上グループ活動加算_デフォルト値 = jjV2.詳細_介護予防通所介護_生活機能向上グループ活動加算

            ' During initial display, or inside a recalculation, the routine stops here. Saved
            ' checkbox values and times are therefore never overwritten by office defaults.
            If Me.mIsScreen2Dataの処理中 Then
                Return '画面に値を連続でセットするため無効。
            End If

            自社 = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(f.intサービス種類, jjV2.PK_サービス事業者)
            運動器 = (2 = fc.ToInt(m運動機能_デフォルト値, False))
            If 運動器 Then
                If fc.Isサービス提供モード OrElse 自社 Then
                    運動器 = (2 = fc.ToInt(mCashManager.m初期値情報.val対象_65_運動器機能向上, False))
                End If
            End If

            栄養改善 = (2 = fc.ToInt(m栄養改善_デフォルト値, False))
            If 栄養改善 Then
                If fc.Isサービス提供モード OrElse 自社 Then
                    栄養改善 = (2 = fc.ToInt(mCashManager.m初期値情報.val対象_65_栄養改善加算, False))
                End If
            End If

            口腔 = (2 = fc.ToInt(m口腔機能_デフォルト値, False))
            If 口腔 Then
                If fc.Isサービス提供モード OrElse 自社 Then
                    口腔 = (2 = fc.ToInt(mCashManager.m初期値情報.val対象_65_口腔機能向上, False))
                End If
            End If

            事業所評価 = (2 = fc.ToInt(m事業所評価_デフォルト値, False))
            If 事業所評価 Then
                If fc.Isサービス提供モード OrElse 自社 Then
                    事業所評価 = (2 = fc.ToInt(mCashManager.m初期値情報.val対象_65_事業所評価, False))
                End If
            End If


            若年性認知症利用者受入加算 = (2 = fc.ToInt(jjV2.f_Get事象優先_事業所体制_若年性認知症利用者受入加算(f.intサービス種類, 0, True), False))
            If 若年性認知症利用者受入加算 Then
                If fc.Isサービス提供モード OrElse 自社 Then
                    '2しか使用せず
                    若年性認知症利用者受入加算 = (mCashManager.m初期値情報.val対象_65_若年性認知症利用者受入加算)
                Else
                    若年性認知症利用者受入加算 = False
                End If
            End If

            グループ活動 = ((2 = fc.ToInt(m生活機能向上グループ活動加算_デフォルト値, False)) AndAlso (運動器 = False) AndAlso (栄養改善 = False) AndAlso (口腔 = False))
            If グループ活動 Then
                If fc.Isサービス提供モード OrElse 自社 Then
                    グループ活動 = (2 = fc.ToInt(mCashManager.m初期値情報.val対象_65_グループ活動加算, False))
                End If
            End If

            ' These assignments run with the flag False. Each box whose value actually changes
            ' raises CheckedChanged, which reaches クライアントForm_Value_Changed and triggers a
            ' recalculation.
            .chk運動器機能向上加算.Checked = 運動器
            .chk栄養改善加算.Checked = 栄養改善
            .chk口腔機能向上加算.Checked = 口腔
            .chk事業所評価加算.Checked = 事業所評価
            .chk若年性認知症ケア加算.Checked = 若年性認知症利用者受入加算
            .CheckBox1.Checked = グループ活動

            '-----------------------------------------------------------

            If FCLib.mAdo.isNullDate(m開始時間_デフォルト値) = False Then
                .time開始時間.Text = fc.d日付関係.時間HM(m開始時間_デフォルト値, False)
            End If
            If FCLib.mAdo.isNullDate(m終了時間_デフォルト値) = False Then
                .time終了時間.Text = fc.d日付関係.時間HM(m終了時間_デフォルト値, False)
            End If
            Call s_set新規吹き出し_月単位情報_デフォルト値()

        End With
    End Sub
    ''' <summary>
    ''' For a new bubble only, the 事業所評価 box is copied from the first plan entry with the same
    ''' service type and office. Weekly screens search the weekly plan and monthly screens search
    ''' the monthly data. With no match, the box is left as it is.
    ''' </summary>
    Private Sub s_set新規吹き出し_月単位情報_デフォルト値()
        '新規時のデフォルト値
        Dim p As c月間スケジュール65_予防通所介護 = CType(Me.mData.スケジュールデータ, c月間スケジュール65_予防通所介護)
        With クライアントForm
            If mIs新規吹き出し Then
                If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                    Dim k週間 As List(Of c週間DB_データ) = Me.請求_利用者情報.DB週間プラン_リスト

                    For Each it As c週間DB_データ In k週間
                        If it.Intサービス種類 = p.intサービス種類 Then
                            If it.FK_サービス事業所 = p.FK_事業所 Then
                                Call cVal.ToCheckBox_あり(.chk事業所評価加算, it.対象_6X_事業所評価)
                                Exit For
                            End If
                        End If
                    Next
                ElseIf データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間 Then
                    Dim k月間 As List(Of c月間DB_データ) = Me.請求_利用者情報._p予定または実績_月間DBデータ_リスト
                    For Each it As c月間DB_データ In k月間
                        If it.Intサービス種類 = p.intサービス種類 Then
                            If it.FK_サービス事業所 = p.FK_事業所 Then
                                Call cVal.ToCheckBox_あり(.chk事業所評価加算, it.対象_6X_事業所評価)
                                Exit For
                            End If
                        End If
                    Next
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Ignores the radio that is being cleared, so switching between the two billing radios
    ''' recalculates once instead of twice.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As EventArgs)
        Dim clsRadio As RadioButton
        clsRadio = CType(sender, RadioButton)

        If Not clsRadio.Checked Then Exit Sub
        If Me.mIsScreen2Dataの処理中 Then
            Exit Sub
        Else
            Call Me.InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End If
    End Sub
    ''' <summary>
    ''' Shared by the add-on boxes, the 日割 combos and the satellite combo. A message appears only
    ''' when a box is ticked against an office default that does not start with "2" and an office is
    ''' set. Every change outside a recalculation then recalculates and refreshes the office list.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        If Me.mIsScreen2Dataの処理中 Then
        Else

            With クライアントForm
                If sender.Equals(.chk運動器機能向上加算) Then
                    ' Unticking never warns. Only ticking a box that the office default does not
                    ' support shows the message.
                    If .chk運動器機能向上加算.Checked AndAlso ("2" <> Mid(Me.m運動機能_デフォルト値, 1, 1)) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「運動器機能向上体制(" + Me.m運動機能_デフォルト値 + ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
                If sender.Equals(.chk栄養改善加算) Then
                    If .chk栄養改善加算.Checked AndAlso ("2" <> Mid(Me.m栄養改善_デフォルト値, 1, 1)) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「栄養改善体制(" + Me.m栄養改善_デフォルト値 + ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
                If sender.Equals(.chk口腔機能向上加算) Then
                    If .chk口腔機能向上加算.Checked AndAlso ("2" <> Mid(Me.m口腔機能_デフォルト値, 1, 1)) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「口腔機能向上体制(" + Me.m口腔機能_デフォルト値 + ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
                If sender.Equals(.chk事業所評価加算) Then
                    If .chk事業所評価加算.Checked AndAlso ("2" <> Mid(Me.m事業所評価_デフォルト値, 1, 1)) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「事業所評価加算(" + Me.m事業所評価_デフォルト値 + ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If

                If sender.Equals(.CheckBox1) Then
                    If .CheckBox1.Checked AndAlso ("2" <> Mid(Me.m生活機能向上グループ活動加算_デフォルト値, 1, 1)) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「生活機能向上グループ活動加算(" + Me.m生活機能向上グループ活動加算_デフォルト値 + ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End With

            ' Combo changes match none of the branches above and fall straight through to this
            ' recalculation.
            Me.InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End If

    End Sub

    ''' <summary>
    ''' Must run after the form is created and before any control value is set. Otherwise the
    ''' initial assignments would not reach the recalculation handlers.
    ''' </summary>
    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler .radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

            AddHandler .chk運動器機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk栄養改善加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk口腔機能向上加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk事業所評価加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .radio単位1_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位2_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .radio単位3_提供時間.CheckedChanged, AddressOf クライアントForm_単位別サービス提供時間Click
            AddHandler .CheckBox1.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .cmbサテライト情報.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
        End With
    End Sub

#Region "時間TextChanged"

    ''' <summary>
    ''' The base handler runs first, so any time it adjusts is already in place before this class
    ''' recalculates.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        Call MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Me.mIsScreen2Dataの処理中 Then
        Else
            Call Me.InvokeScreen2Data()
        End If
    End Sub
#End Region

#Region "カレンダーDayClick"
    ''' <summary>
    ''' The base handler updates the selected days first. Recalculation follows unless one is
    ''' already running.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Me.mIsScreen2Dataの処理中 Then
        Else
            Call Me.InvokeScreen2Data()
        End If
    End Sub

    ''' <summary>
    ''' The day number comes from the button's text. For example, a record at index 12 shows a
    ''' message for the 12th and sets isCancel, so the day cannot be toggled.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付_クリック前(sender As MyButton, ByRef isCancel As Boolean)
        Dim kDay As Integer = fc.ToInt(sender._My文字列, False)
        If Me.m記録_〆 IsNot Nothing Then
            If Me.m記録_〆(kDay) IsNot Nothing Then
                MsgBox(String.Format("{0}日は「〆({1})」記録があるのでクリックできません。", kDay, Me.m記録_〆(kDay)._p記録区分.ToString), vbExclamation) 'クリック前ヘルプだけ、MsgBox()でないと表示されない
                isCancel = True
                Exit Sub
            End If
        End If
    End Sub
#End Region

#Region "選択的"
    ''' <summary>
    ''' Keeps 選択的サービス複数実施加算 (including group activity) exclusive with 運動器, 栄養改善 and 口腔. Only a
    ''' control that is both checked and focused counts as the user's latest choice, so changes made
    ''' here or in code do not cascade. This method runs inside InvokeScreen2Data's guard.
    ''' </summary>
    Private Sub s_set選択的サービス関連()
        With クライアントForm

            ' A 選択的 level or group activity chosen by the user clears the three individual
            ' add-ons. Group activity also resets the 選択的 radios to none. A 選択的 level instead
            ' clears group activity.
            If (.RadioButton6.Checked AndAlso .RadioButton6.Focused) OrElse
               (.RadioButton7.Checked AndAlso .RadioButton7.Focused) OrElse
               (.RadioButton8.Checked AndAlso .RadioButton8.Focused) OrElse
               (.RadioButton9.Checked AndAlso .RadioButton9.Focused) OrElse
               (.CheckBox1.Checked AndAlso .CheckBox1.Focused) Then

                .chk運動器機能向上加算.Checked = False
                .chk栄養改善加算.Checked = False
                .chk口腔機能向上加算.Checked = False
                If .CheckBox1.Checked AndAlso .CheckBox1.Focused Then
                    .RadioButton5.Checked = True
                Else
                    .CheckBox1.Checked = False
                End If

            ElseIf (.chk運動器機能向上加算.Checked AndAlso .chk運動器機能向上加算.Focused) OrElse
                   (.chk栄養改善加算.Checked AndAlso .chk栄養改善加算.Focused) OrElse
                   (.chk口腔機能向上加算.Checked AndAlso .chk口腔機能向上加算.Focused) Then
                '選択的以外が操作されると　選択的なしにする
                .RadioButton5.Checked = True
                ' Ticking one of the three individual add-ons resets both the 選択的 radios and group
                ' activity.
                .CheckBox1.Checked = False
            End If

        End With

    End Sub
#End Region

End Class
