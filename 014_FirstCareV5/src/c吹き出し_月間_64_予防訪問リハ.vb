''' <summary>
''' Backs a popup editor form for one monthly schedule entry: it exposes the form's controls to the
''' base class, loads the entry's add-on and reduction settings into them, and writes them back
''' after every edit. The constructor creates the form, attaches handlers and builds mData around
''' the schedule. クライアントForm_Myプログラム開始 then runs 初期表示処理, which fills the controls and runs one
''' recalculation. The flag mIsScreen2Dataの処理中 is shared by all handlers. It is True from
''' construction until that first display finishes, and again during each recalculation, so control
''' changes made by code do not trigger nested recalculations.
''' </summary>
Public Class c吹き出し_月間_64_予防訪問リハ
    Inherits FirstCareV5.c吹き出し_画面_共通
    Public WithEvents クライアントForm As FirstCareV5.f吹き出し_64_予防訪問リハ


#Region "コンストラクタ"
    Sub New(ByRef iスケジュールデータ As c月間スケジュール64_予防訪問リハ,
            ByRef riyosyaInf As c請求_利用者情報,
            ByRef i提供票_日付リスト() As Boolean,
            ByVal i中山間地域事業所リスト As List(Of String),
            ByVal i中山間地域利用者リスト As List(Of String),
            ByVal iスケジュール内全事業所リスト As List(Of String),
            Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing,
            Optional i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)

        ' Set before the form exists, so handlers attached below do not recalculate while controls
        ' are still being filled; only 初期表示処理 clears it.
        mIsScreen2Dataの処理中 = True

        ' 1:通所介護, 2:訪問介護,3:通所リハ,4:訪問リハ,5:訪問ヘルパー,6:福祉機器, 7:訪問看護, 8:訪問入浴，10:住宅改修，11:短期入所, 13:地域密着型通所介護，
        ' マッチングサービス共通：事業所種類（スケジュールの漢字２文字）
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_64_予防訪問リハ
        ' The form that was active in Run is kept in SaveクライアントForm before this form becomes the
        ' active one.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached before mData exists; the flag set above keeps them from reaching
        ' InvokeScreen2Data in the meantime.
        AddHandler_Sub()
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)
        ' The lists are replaced only when a caller supplies them; otherwise mData keeps whatever
        ' its own constructor set.
        If i月間スケジュール_リスト IsNot Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
        End If
        If i週間スケジュール_リスト IsNot Nothing Then
            mData._週間スケジュール_リスト = i週間スケジュール_リスト
        End If
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ' Boolean(31) has 32 slots, index 0 to 31, so days are 1-based and slot 0 stays False;
        ' with no input list every day is False.
        m提供票日付リスト = New Boolean(31) {}
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            ' The input array must reach index 31, otherwise this copy throws
            ' IndexOutOfRangeException.
            For i As Integer = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If
    End Sub
    Private m提供票日付リスト() As Boolean
#End Region

#Region "画面パーツ"
    ''' <summary>
    ''' Each override below gives the base class one concrete control of this form, so shared logic
    ''' can run on it without knowing the form type.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As Label
        Get
            Return クライアントForm.lblサービス種類タイトル
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
        Get
            Return クライアントForm.dateカレンダー
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
            Return クライアントForm.time開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return クライアントForm.time終了時間
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' This screen supplies no start-day or end-day panel, so both properties return Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lblMsg As Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数 As Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl事業所名称 As Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン As Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン As Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_削除_ボタン As Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property
    ''' <summary>
    ''' The form's generically named controls (CheckBox3, Panel2, CheckBox1, CheckBox4) are the ones
    ''' the base class treats as these items.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算 As CheckBox
        Get
            Return クライアントForm.CheckBox3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域事業所 As CheckBox
        Get
            Return クライアントForm.CheckBox1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return クライアントForm.CheckBox4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_なし As RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_20人以上 As RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_20人以上
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_50人以上 As RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_50人以上
        End Get
    End Property

#End Region

#Region "覚書き"
    ''' <summary>
    ''' True while the form is being filled or a recalculation is running; every event handler
    ''' checks it first.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean
#End Region


    Public mData As c吹き出し_データ_共通


    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            ' mData.スケジュールデータ is cast to this schedule type, so it must hold that type or the cast
            ' throws.
            Return CType(mData.スケジュールデータ, c月間スケジュール64_予防訪問リハ)._週間データ用_曜日
        End Get
    End Property


    ''' <summary>
    ''' Builds a fresh schedule object from the given start and end times and office, plus the
    ''' add-on fields that InvokeScreen2Data last copied from the form; the same-building reduction
    ''' value comes from the inherited member rather than the schedule.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As DateTime, サービス終了日時 As DateTime, jjV2 As cCashJigyosyo) As c請求_基本
        Dim Schedule As c月間スケジュール64_予防訪問リハ = Nothing
        With CType(Me.mData.スケジュールデータ, c月間スケジュール64_予防訪問リハ)
            Schedule = New c月間スケジュール64_予防訪問リハ(FCLib.fc.ToInt(.サービス種類, False),
                                True, .更新キー,
                                jjV2,
            Me.mData.請求_利用者情報.公費リスト,
             サービス開始日時, サービス終了日時,
                ._s短期集中リハビリ,
                ._s退院日,
                .対象_XX_サービス提供体制強化,
                    .Is中山間地域_事業所加算,
                    .Is中山間地域_利用者加算,
                    ._sリハビリマネジメント加算,
                    加算_同一建物居住減算_20人以上Or50人以上, ' 同一建物居住の減算
                    ._s医師が計画作成に関わっていない減算,
                    ._s有無_事業所評価
                    )
        End With
        Return Schedule
    End Function
    ''' <summary>
    ''' Weekly mode gets the weekly control setup, and only monthly mode shows the calendar; the
    ''' initial display always runs last.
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
        Me.初期表示処理()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub


    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Always reports the data as valid; this screen adds no checks of its own.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Reports an error when the office detail begins with "1" while the form's management add-on
    ''' is ticked. For example, a detail of "1..." with the box checked adds one "なし" message and
    ''' returns False. errItems is replaced by a new list, so anything the caller put in it is
    ''' dropped.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        FCLib.fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        事業所情報_プロパティ_確認 = True
        Dim msg = ""

        With CType(mData.スケジュールデータ, c月間スケジュール64_予防訪問リハ)
            With iキャッシュ_データ
                'リハビリマネジメント加算
                If "1" = Mid(.詳細_介護予防訪問リハ_リハビリマネジメント加算, 1, 1) Then
                    If クライアントForm.chkリハビリマネジメント加算.Checked Then
                        errItems.Add(Edit事業所プロパティMsg("リハビリマネジメント加算", "なし"))
                        事業所情報_プロパティ_確認 = False
                    End If
                End If
            End With
        End With
    End Function

    ''' <summary>
    ''' The order matters: office defaults are cached while the flag is still True, the controls are
    ''' then filled from the saved schedule, and only then is the flag cleared so that one
    ''' recalculation sees the finished screen.
    ''' </summary>
    Public Sub 初期表示処理()
        Dim sche As c月間スケジュール64_予防訪問リハ
        With クライアントForm
            sche = CType(mData.スケジュールデータ, c月間スケジュール64_予防訪問リハ)
            ' An empty office key means no office is chosen, so the cached defaults stay unset;
            ' the warnings in クライアントForm_Value_Changed are skipped in that case.
            If "" <> (sche.FK_事業所) Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(sche.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            End If
            cVal.ToRadioButton_なし_あり(.radio短期集中加算_なし, .radio短期集中加算_3月以内, sche._s短期集中リハビリ)
            ' A null discharge date leaves the date control as it was.
            If False = FCLib.mAdo.isNullDate(sche._s退院日) Then
                .date退院日._My日付 = sche._s退院日
            End If
            If mData.スケジュールデータ.サービスコード = "" Then ' 新規登録時
            End If
            ' Each checkbox is ticked only when the stored value counts as "あり" under cVal.Isあり.
            .chk事業所評価加算.Checked = cVal.Isあり(sche._s有無_事業所評価)
            .chkリハビリマネジメント加算.Checked = cVal.Isあり(sche._sリハビリマネジメント加算)
            .chkリハビリマネジメント減算.Checked = cVal.Isあり(sche._s医師が計画作成に関わっていない減算)
            Me.初期表示_共通(m提供票日付リスト)

            ' The flag is cleared first, or InvokeScreen2Data would return at once without
            ' recalculating.
            mIsScreen2Dataの処理中 = False
            InvokeScreen2Data()
        End With
        m事業所リスト.RefreshJigyosyoList()
    End Sub

#Region "デフォルト値認識処理"
    ''' <summary>
    ''' These office defaults are cached for the comparisons in クライアントForm_Value_Changed, which look
    ''' only at their first character.
    ''' </summary>
    Dim m短期集中リハ加算_デフォルト値 As String
    Dim m事業所評価加算_デフォルト値 As String
    Dim mリハビリマネジメント加算_デフォルト値 As String
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        With CType(mData.スケジュールデータ, c月間スケジュール64_予防訪問リハ)
            ' The defaults are looked up for the billing month, with its first day turned into a
            ' year-month integer.
            m短期集中リハ加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_短期集中個別リハビリ実施加算(.intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初))
            m事業所評価加算_デフォルト値 = jjV2.詳細_介護予防訪問リハ_事業所評価
            mリハビリマネジメント加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(.intサービス種類, FCLib.fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月初))


            ' During the initial display only the defaults are cached, so the checkbox keeps the
            ' saved value instead of the office default.
            If mIsScreen2Dataの処理中 Then
                Exit Sub
            End If


            Dim iS自社 = mCashManager.mJisyaJoho.Is自社_サービス提供事業所(.intサービス種類, jjV2.PK_サービス事業者)

            '---------------------------------------------------------------
            ' 事業所評価加算　デフォルト値
            Dim d事業所評価加算 As Boolean = (2 = FCLib.fc.ToInt(m事業所評価加算_デフォルト値, False))
            If d事業所評価加算 Then
                If FCLib.fc.Isサービス提供モード Then
                    '提供票（予定）の場合
                Else
                    If iS自社 Then
                    End If
                End If
            End If

            クライアントForm.chk事業所評価加算.Checked = d事業所評価加算

        End With
    End Sub

#End Region

    ''' <summary>
    ''' Guarded against re-entry, this reads the form, writes the values into the schedule and
    ''' rebuilds it; it always returns True.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then
            Return True
        End If

        ' Held True so that control changes made by the base class or by the rebuild do not start
        ' a nested recalculation.
        mIsScreen2Dataの処理中 = True
        Call MyBase.InvokeScreen2Data()
        With CType(mData.スケジュールデータ, c月間スケジュール64_予防訪問リハ)
            Dim サービスコード As String = ""
            Dim サービスコード_付番用 As String = ""
            Dim BlnChange As Boolean = False

            ' These are the stored values used when the matching control is not selected.
            Dim a短期集中加算 As String = "1.なし"
            Dim a退院日 As Date = Nothing
            Dim a事業所評価 As String = ""
            Dim firstNo As String = "1.非該当"
            With クライアントForm
                ' OK is disabled at the start of every recalculation.
                .btnOK.Enabled = False
                ' 短期集中加算
                If .radio短期集中加算_3月以内.Checked Then
                    ' Only the 3-month radio button selects "あり"; otherwise the value stays
                    ' "1.なし".
                    a短期集中加算 = cVal._2あり
                End If
                ' 退院日
                a退院日 = .date退院日._My日付
                ' 時間
                If DateJpModule.IsDate(.time開始時間.Text) Then
                    サービスコード_付番用 = 画面_text開始時間.Text
                End If
                If DateJpModule.IsDate(.time終了時間.Text) Then
                    サービスコード_付番用 = 画面_text終了時間.Text
                End If
                ' 事業所評価加算
                If .chk事業所評価加算.Checked Then
                    firstNo = "2.該当"
                End If

            End With

            ' 内容反映
            ._s短期集中リハビリ = a短期集中加算
            ._s退院日 = a退院日
            ' Becomes "2.該当" when the evaluation add-on is ticked and "1.非該当" when it is not.
            ._s有無_事業所評価 = firstNo

            ._sリハビリマネジメント加算 = cVal.FromCheckBox_あり(クライアントForm.chkリハビリマネジメント加算)
            ._s医師が計画作成に関わっていない減算 = cVal.FromCheckBox_あり(クライアントForm.chkリハビリマネジメント減算)

            ' サービスコード付番
            .サービスコード = サービスコード

            ' errMsg stays empty here, so every call takes the rebuild branch.
            Dim errMsg As String = ""
            If "" <> errMsg Then
                .ErrMsg = errMsg
                クライアントForm.lblMsg.Text = errMsg
                クライアントForm.lbl単位数.Text = ""
                クライアントForm.picタイトル.Refresh()

            Else
                ' The rebuilt schedule replaces the stored one, so later casts and
                ' Createサービス種類別スケジュール read the new values.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With
        mIsScreen2Dataの処理中 = False
        Return True
    End Function

#Region "コントロール作成 パラメータ設定"

    ''' <summary>
    ''' Checking an add-on whose office default does not start with "2" shows a warning, but only
    ''' when an office is chosen. For example, a default of "1.なし" shows "(1.なし)" in the message.
    ''' Every change, including an uncheck, then recalculates.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If
        With クライアントForm
            If sender.Equals(.radio短期集中加算_3月以内) Then
                If .radio短期集中加算_3月以内.Checked Then
                    If "2" <> Mid(m短期集中リハ加算_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「短期集中リハビリ実施加算(" & m短期集中リハ加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
            If sender.Equals(.chkリハビリマネジメント加算) Then
                If .chkリハビリマネジメント加算.Checked Then
                    If "2" <> Mid(mリハビリマネジメント加算_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「リハビリマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If
            If sender.Equals(.chk事業所評価加算) Then
                If .chk事業所評価加算.Checked Then
                    If "2" <> Mid(m事業所評価加算_デフォルト値, 1, 1) Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「事業所評価加算(" & m事業所評価加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

            Call InvokeScreen2Data()

        End With
    End Sub

    ''' <summary>
    ''' All six controls share one handler; unchecking also fires CheckedChanged and recalculates,
    ''' but shows no warning.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm
            AddHandler .radio短期集中加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .radio短期集中加算_3月以内.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .date退院日._MyTextChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chkリハビリマネジメント加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chkリハビリマネジメント減算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk事業所評価加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        End With
    End Sub
#End Region

    ''' <summary>
    ''' The base class handles the time change first; the recalculation is skipped while the flag is
    ''' set.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If
        InvokeScreen2Data()
    End Sub

#Region "カレンダー"
    ''' <summary>
    ''' The base class records the clicked day first, then the schedule is recalculated unless the
    ''' flag is set.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If
        InvokeScreen2Data()
    End Sub
#End Region

End Class
