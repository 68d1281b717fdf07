' Adapts the f吹き出し_12_訪問入浴 popup form to the shared c吹き出し_画面_共通 base by exposing its controls
' through overridden properties and keeping a c月間スケジュール12_訪問入浴 schedule in step with the screen.
' The constructor creates the form, makes it the current Run.クライアントForm, wires the two checkbox
' handlers, wraps the schedule in mData and copies the per-day 提供票 flags. At start,
' クライアントForm_Myプログラム開始 initialises the controls and then calls 初期表示処理, which loads the checkboxes
' from the schedule and forces a first InvokeScreen2Data. After that, checkbox, time and calendar
' events each call InvokeScreen2Data. It writes the checkbox state back into the schedule and
' swaps in a rebuilt schedule, with IsScreen2Dataの処理中 blocking nested runs.
Imports FirstCareV5
Imports FCLib

Public Class c吹き出し_月間_12_訪問入浴
    Inherits c吹き出し_画面_共通
    Public WithEvents クライアントForm As f吹き出し_12_訪問入浴
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Holds day-of-month flags at indexes 1 to 31; index 0 is never written.
    ''' </summary>
    Private m提供票日付リスト As Boolean()

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール12_訪問入浴, _
                   ByRef riyosyaInf As c請求_利用者情報, _
                   ByRef i提供票_日付リスト As Boolean(), _
                   i中山間地域事業所リスト As List(Of String), _
                   i中山間地域利用者リスト As List(Of String), _
                   iスケジュール内全事業所リスト As List(Of String))

        ' Mid is 1-based, so a サービス種類 of "12" followed by more characters yields "12". It is set
        ' before the form exists.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)


        クライアントForm = New f吹き出し_12_訪問入浴
        ' The form that was current is saved before this one replaces it in Run.クライアントForm.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        AddHandler_Sub()

        ' The control list comes from the base class's CreateControlList; the fourth argument is
        ' passed as Nothing.
        mData = New c吹き出し_データ_共通(MyBase.CreateControlList, _
                                                    riyosyaInf, _
                                                    iスケジュールデータ, _
                                                    Nothing)

        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        ' ReDim to 31 gives 32 elements, 0 to 31, so the loop below can index by day number
        ' directly.
        ReDim m提供票日付リスト(31)
        ' With no incoming list, every day stays False and the calendar stays enabled. With a
        ' list, the calendar is locked and days 1 to 31 are copied. The caller's array must
        ' therefore have at least 32 elements.
        If i提供票_日付リスト IsNot Nothing Then
            Me.クライアントForm.dateカレンダー.Enabled = False
            For i As Integer = 1 To 31
                Me.m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next i
        End If
    End Sub

#Region "Myoverrideプロパティー"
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

    Public Overrides ReadOnly Property 画面_lblMsg As System.Windows.Forms.Label
        Get
            Return クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl単位数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称 As System.Windows.Forms.Label
        Get
            Return クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ As System.Windows.Forms.ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property

    ''' <summary>
    ''' The designer names (RadioButton395, CheckBox1, Panel2 and so on) carry no meaning. This
    ''' region is the only place that ties each one to its role for the base class.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
        Get
            Return クライアントForm.RadioButton395
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
        Get
            Return クライアントForm.RadioButton394
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
        Get
            Return クライアントForm.RadioButton393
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

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As System.Windows.Forms.Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算_20人以上 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_20人以上
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_同一建物居住減算_50人以上 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio同一建物居住減算_50人以上
        End Get
    End Property

    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            ' The direct cast throws if mData holds a schedule of any other type.
            Return CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴)._週間データ用_曜日

        End Get
    End Property

#End Region

#Region "Myoverridesub"

    ''' <summary>
    ''' Builds a new schedule for the given start and end times. Service type, key and the 清拭, 3人職員,
    ''' 体制強化 and 中山間地域 values are copied from the current schedule. The three 加算 values come from
    ''' base-class members.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim myObj As c月間スケジュール12_訪問入浴 = Nothing
        With CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴)
            myObj = New c月間スケジュール12_訪問入浴(fc.ToInt(.サービス種類, False), True, .更新キー, _
                                jjV2, Me.mData.請求_利用者情報.公費リスト, _
                                サービス開始日時, サービス終了日時, _
                                ._s有無_清拭_部分浴, ._s有無_3人職員, .対象_XX_サービス提供体制強化, .Is中山間地域_事業所加算, .Is中山間地域_利用者加算, _
                                加算_介護職員処遇改善加算, 加算_同一建物居住減算_20人以上Or50人以上, 加算_介護職員等特定処遇改善加算)
        End With
        Return myObj
    End Function


    ''' <summary>
    ''' InitContorols runs first. Weekly mode then adds its own setup, while monthly and short-term
    ''' modes only show the calendar. 初期表示処理 runs last, once the controls are ready.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        With Me.クライアントForm
            Me.InitContorols()
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                Me.InitControls_週間()
            Else
                '月間・短期は　カレンダー表示
                .dateカレンダー.Visible = True
            End If
        End With
        初期表示処理()
    End Sub


    ''' <summary>
    ''' Drops the form reference so this object no longer reaches the form.
    ''' </summary>
    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub


    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return Me.クライアントForm
    End Function
    ''' <summary>
    ''' Each check returns True when it finds a problem. The first one that fails makes the data
    ''' invalid.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        Return True
    End Function

    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo,
                                        ByRef errItems As List(Of String)) As Boolean

        ' Stops at once if no cached 事業所 data is supplied.
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        Dim errMsg As String
        ' The caller always receives a new, empty list through the ByRef argument.
        errItems = New List(Of String)

        事業所情報_プロパティ_確認 = True
        errMsg = ""
        With CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴)
            With iキャッシュ_データ

            End With
        End With

    End Function


    ''' <summary>
    ''' Must run after the controls are initialised, because it sets checkboxes and then
    ''' recalculates from them.
    ''' </summary>
    Sub 初期表示処理()

        With Me.クライアントForm

            Dim sch As c月間スケジュール12_訪問入浴
            sch = CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴)
            ' Only a value starting with "2", such as "2.該当", checks the box. A value like "1.非該当"
            ' or an empty string, where Mid returns "", leaves it unchecked.
            .chk清拭.Checked = ("2" = Mid(sch._s有無_清拭_部分浴, 1, 1))
            .chk職員３人.Checked = ("2" = Mid(sch._s有無_3人職員, 1, 1))

            If mData.スケジュールデータ.サービスコード = "" Then
            End If

            初期表示_共通(m提供票日付リスト)
            ' The flag is cleared explicitly so the forced call below really recalculates,
            ' whatever state the checkbox events above left it in.
            Me.IsScreen2Dataの処理中 = False
            Me.InvokeScreen2Data()

        End With
        ' The 事業所 list is refreshed only after the schedule has been rebuilt.
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Re-entry guard. Setting controls or rebuilding the schedule can raise change events that
        ' come back here, and those calls return at once.
        If Me.IsScreen2Dataの処理中 Then Return True
        Me.IsScreen2Dataの処理中 = True
        Dim msg As String
        ' The base class does its part before the subclass-specific values are gathered.
        MyBase.InvokeScreen2Data()
        Dim gStart As String = ""
        Dim gEnd As String = ""
        Dim stTime As String = ""
        Dim _s有無_清拭_部分浴 As String
        Dim _s有無_3人職員 As String
        Dim サービスコード As String
        With CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴)
            msg = ""
            ' Both flags default to "1.非該当" and become "2.該当" only when the matching box is
            ' checked. These are the same strings 初期表示処理 reads back by their first character.
            _s有無_清拭_部分浴 = "1.非該当"
            _s有無_3人職員 = "1.非該当"
            サービスコード = ""
            With Me.クライアントForm
                ' OK is disabled at the start of every recalculation.
                .btnOK.Enabled = False
                If .chk清拭.Checked Then
                    _s有無_清拭_部分浴 = "2.該当"
                End If
                If .chk職員３人.Checked Then
                    _s有無_3人職員 = "2.該当"
                End If

                If IsDate(.time開始時間.Text) Then gStart = Me.画面_text開始時間.Text
                If IsDate(.time終了時間.Text) Then gEnd = Me.画面_text終了時間.Text
            End With


            CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴)._s有無_清拭_部分浴 = _s有無_清拭_部分浴
            CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴)._s有無_3人職員 = _s有無_3人職員
            ' The service code is cleared before the rebuild, so no code from the previous
            ' settings survives.
            .サービスコード = サービスコード
            msg = ""

            If msg <> "" Then
                .ErrMsg = msg
                With Me.クライアントForm
                    .lblMsg.Text = msg
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With
            Else
                ' mData's schedule is replaced outright by the object the base-class rebuild
                ' returns, so later casts and reads see the new instance.
                Me.mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()
            End If
        End With
        ' Cleared only on the normal path, after the rebuild has returned.
        Me.IsScreen2Dataの処理中 = False
        Return True
    End Function

    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

        With Me.クライアントForm
            If "" <> mCashManager.認証適用後のサービス種類別自社FK_事業所List(fc.ToInt(CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴).サービス種類)) Then
                If jjV2.PK_サービス事業者 = mCashManager.認証適用後のサービス種類別自社FK_事業所List(fc.ToInt(CType(Me.mData.スケジュールデータ, c月間スケジュール12_訪問入浴).サービス種類)) Then
                End If
            End If
            If IsScreen2Dataの処理中 Then Exit Sub
        End With

    End Sub

    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
        ' Changes made while a recalculation is running are ignored, which avoids recursive
        ' rebuilds.
        If Me.IsScreen2Dataの処理中 Then Exit Sub
        With Me.クライアントForm

        End With
        Me.InvokeScreen2Data()

    End Sub

    ''' <summary>
    ''' Only the two checkboxes are wired here. Time and calendar changes reach this class through
    ''' the overridden handlers below.
    ''' </summary>
    Private Sub AddHandler_Sub()
        '              このフォームのハンドラーを初期化
        AddHandler Me.クライアントForm.chk清拭.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler Me.クライアントForm.chk職員３人.CheckedChanged, AddressOf クライアントForm_Value_Changed

    End Sub
    ''' <summary>
    ''' The base handler runs first, then the schedule is recalculated unless a recalculation is
    ''' already running.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Me.IsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()

    End Sub


    ''' <summary>
    ''' Lets the base class record the clicked date and day list, then recalculates with the same
    ''' re-entry guard.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList As Boolean())
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Me.IsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()

    End Sub
#End Region
End Class
