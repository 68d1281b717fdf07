' Written from its caller (the monthly schedule list) and its schedule class: the 23 balloon (c吹き出し_月間_23_短期医療) with this type's schedule.

''' <summary>
''' 短期入所療養介護（病院・診療所等：23）の月間の吹き出し。画面の値は c吹き出し_画面_共通 がスケジュールへ書き、
''' ここでは緊急短期入所受入加算を扱い、事業所の施設区分でスケジュールを作り直して単位数を出す。
''' 介護予防（26）と介護医療院（2A／2B）の吹き出しはこれを継承し、作るスケジュールだけが異なる。
''' </summary>
Public Class c吹き出し_月間_23_短期医療
    Inherits c吹き出し_画面_共通

    Public WithEvents クライアントForm As f吹き出し_23_短期医療
    Public mData As c吹き出し_データ_共通

    ''' <summary>Indexed by day of month 1..31; element 0 is not used.</summary>
    Protected m要介護度リスト(31) As String
    Private m提供票日付リスト() As Boolean
    ''' <summary>Starts True so that events raised while the controls are filled are ignored; 初期表示処理 clears it.</summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール23_短期医療, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean)
        Me.New(CType(iスケジュールデータ, c請求_基本), riyosyaInf, i提供票_日付リスト)
    End Sub

    ''' <summary>Shared by the 23/26/2A/2B balloons: the schedule is any of their schedule classes.</summary>
    Protected Sub New(ByVal iスケジュールデータ As c請求_基本, ByVal riyosyaInf As c請求_利用者情報, ByVal i提供票_日付リスト() As Boolean)
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_23_短期医療
        ' The form that was current is kept so it can be put back when this balloon closes.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        AddHandler_Sub()

        mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)

        ' As in the other short-stay balloons, only the first and the last provided days are copied.
        ReDim m提供票日付リスト(31)
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = True
            For ii As Integer = 1 To 31
                m提供票日付リスト(ii) = i提供票_日付リスト(ii)
                If i提供票_日付リスト(ii) Then Exit For
            Next
            For ii As Integer = 31 To 1 Step -1
                m提供票日付リスト(ii) = i提供票_日付リスト(ii)
                If i提供票_日付リスト(ii) Then Exit For
            Next
        End If

        For i As Integer = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next

        ' The 重度認知症疾患療養体制加算 is a 介護医療院 (2A) add-on; 日帰り and 緊急短期入所受入 are not offered to the preventive types.
        With クライアントForm
            .pnl_重度認知症疾患療養体制加算.Visible = Is重度認知症疾患療養体制加算あり
            .chk日帰りショート.Visible = Not Is予防
            .chk緊急短期入所受入加算.Visible = Not Is予防
        End With
    End Sub

    ''' <summary>介護予防（26／2B）の吹き出しなら True。</summary>
    Protected Overridable ReadOnly Property Is予防 As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>重度認知症疾患療養体制加算を選べる（介護医療院 2A）なら True。</summary>
    Protected Overridable ReadOnly Property Is重度認知症疾患療養体制加算あり As Boolean
        Get
            Return False
        End Get
    End Property

#Region "画面ｺﾝﾄﾛｰﾙ項目を返す"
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
            ' A stay has no time-of-day inputs.
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl開始日 As My3Dパネル
        Get
            Return クライアントForm.lbl期間_開始日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl終了日 As My3Dパネル
        Get
            Return クライアントForm.lbl期間_終了日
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

    Public Overrides ReadOnly Property 画面_送迎加算_送迎 As RadioButton
        Get
            Return クライアントForm.radio送迎_送迎
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_送迎加算_迎えのみ As RadioButton
        Get
            Return クライアントForm.radio送迎_迎えのみ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_送迎加算_送りのみ As RadioButton
        Get
            Return クライアントForm.radio送迎_送りのみ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_送迎加算_なし As RadioButton
        Get
            Return クライアントForm.radio送迎_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_認知症緊急対応加算 As CheckBox
        Get
            Return クライアントForm.chk認知症行動心理症状緊急対応加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_若年性認知症利用者受入加算 As CheckBox
        Get
            Return クライアントForm.chk若年性認知症ケア加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_なし As RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As RadioButton
        Get
            Return クライアントForm.radio減算_職員欠員
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_居住の種類 As ComboBox
        Get
            Return クライアントForm.cmb居住の種類
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_ユニットケア未体制 As CheckBox
        Get
            Return クライアントForm.chkユニットケア体制未整備
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_基準型 As RadioButton
        Get
            Return クライアントForm.radio夜勤_基準型
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_減算型 As RadioButton
        Get
            Return クライアントForm.radio夜勤_減算型
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅰ As RadioButton
        Get
            Return クライアントForm.radio夜勤_加算型Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅱ As RadioButton
        Get
            Return クライアントForm.radio夜勤_加算型Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅲ As RadioButton
        Get
            Return クライアントForm.radio夜勤_加算型Ⅲ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_加算型Ⅳ As RadioButton
        Get
            Return クライアントForm.radio夜勤_加算型Ⅳ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_日帰りショート As CheckBox
        Get
            If Is予防 Then Return Nothing
            Return クライアントForm.chk日帰りショート
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_30日超スケジュール As CheckBox
        Get
            Return クライアントForm.chk30日超過スケジュール
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return クライアントForm.Panel4
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As RadioButton
        Get
            Return クライアントForm.radio提供体制_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
        Get
            Return クライアントForm.radio提供体制_Ⅰイ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
        Get
            Return クライアントForm.radio提供体制_Ⅰロ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.radio提供体制_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.radio提供体制_Ⅲ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.radio処遇改善_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.radio処遇改善_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.radio処遇改善_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.radio処遇改善_Ⅲ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return クライアントForm.radio処遇改善_Ⅳ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return クライアントForm.radio処遇改善_Ⅴ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As Panel
        Get
            Return クライアントForm.pnl特定処遇改善加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_なし As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_認知症専門ケア加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.rb認知症専門ケア加算_3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_重度認知症疾患療養体制加算_なし As RadioButton
        Get
            If Not Is重度認知症疾患療養体制加算あり Then Return Nothing
            Return クライアントForm.rb重度認知症疾患療養体制加算_1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_重度認知症疾患療養体制加算_Ⅰ As RadioButton
        Get
            If Not Is重度認知症疾患療養体制加算あり Then Return Nothing
            Return クライアントForm.rb重度認知症疾患療養体制加算_2
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_短期_重度認知症疾患療養体制加算_Ⅱ As RadioButton
        Get
            If Not Is重度認知症疾患療養体制加算あり Then Return Nothing
            Return クライアントForm.rb重度認知症疾患療養体制加算_3
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_btn短期系_療養食加算回数設定 As Button
        Get
            Return クライアントForm.btn療養食回数設定
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl短期系_療養食加算回数 As Label
        Get
            Return クライアントForm.lbl療養食_回数
        End Get
    End Property
#End Region

    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>The care level is the one on the service start day; the 施設区分 is the provider's.</summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As c請求_基本
        Dim data As c月間スケジュール23_短期医療 = CType(mData.スケジュールデータ, c月間スケジュール23_短期医療)
        Dim s要介護度 As String = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))
        Return New c月間スケジュール23_短期医療(fc.ToInt(data.サービス種類, False), True, data.更新キー, jjV2, mData.請求_利用者情報.公費リスト,
                jjV2.詳細_短期医療_施設区分, サービス開始日時, サービス終了日時, s要介護度, data._s居住の種類, data._s認知症行動心理症状緊急対応,
                data._s有無_日帰りショート, data._s療養食, data._s送迎, data._s有無_30日超過, data.対象_XX_減算指定,
                data._s夜勤勤務条件基準外, data._sユニットケア体制未整備, data.対象_XX_サービス提供体制強化, data.Is若年性認知症利用者受入加算,
                data._s緊急短期入所受入加算, 加算_介護職員処遇改善加算, data._s認知症専門ケア加算, data._s療養食_日付リスト, 加算_介護職員等特定処遇改善加算)
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
            .dateカレンダー.Visible = True
        End With
        初期表示処理()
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

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then Return False
        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False
        Return True
    End Function

    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Return True
    End Function

    Sub 初期表示処理()
        With クライアントForm
            ' Late bound: the schedule is a 23, 26, 2A or 2B schedule, which all carry these fields.
            Dim data As Object = mData.スケジュールデータ
            If "" <> mData.スケジュールデータ.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mData.スケジュールデータ.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            End If
            If Not Is予防 Then
                .chk緊急短期入所受入加算.Checked = ("2" = Mid(CStr(data._s緊急短期入所受入加算), 1, 1))
            End If
            初期表示_共通(m提供票日付リスト)
        End With

        ' Cleared before InvokeScreen2Data below, which returns without recalculating while it is True.
        mIsScreen2Dataの処理中 = False
        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        ' Guards against re-entry: control changes made during the recalculation call back here.
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True

        Call MyBase.InvokeScreen2Data()

        Dim data As Object = mData.スケジュールデータ
        With クライアントForm
            .btnOK.Enabled = False
            If Not Is予防 Then
                data._s緊急短期入所受入加算 = If(.chk緊急短期入所受入加算.Checked, "2.対応可", "1.対応不可")
            End If
        End With
        mData.スケジュールデータ.サービスコード = ""

        mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

        mIsScreen2Dataの処理中 = False
        Return True
    End Function

    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub
        With クライアントForm
            ' 緊急短期入所受入加算 and 認知症行動・心理症状緊急対応加算 cannot both be billed, as in the 21 balloon.
            If sender.Equals(.chk緊急短期入所受入加算) AndAlso .chk緊急短期入所受入加算.Checked AndAlso .chk認知症行動心理症状緊急対応加算.Checked Then
                MsgBox("認知症行動・心理症状緊急対応加算と、緊急短期入所受入加算は、同時には算定できません。")
                .chk緊急短期入所受入加算.Checked = False
            End If
            If sender.Equals(.chk認知症行動心理症状緊急対応加算) AndAlso .chk認知症行動心理症状緊急対応加算.Checked AndAlso .chk緊急短期入所受入加算.Checked Then
                MsgBox("緊急短期入所受入加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
                .chk認知症行動心理症状緊急対応加算.Checked = False
            End If
            If sender.Equals(.chk認知症行動心理症状緊急対応加算) AndAlso .chk認知症行動心理症状緊急対応加算.Checked AndAlso .chk若年性認知症ケア加算.Checked Then
                MsgBox("若年性認知症利用者受入加算加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
                .chk認知症行動心理症状緊急対応加算.Checked = False
            End If
            If sender.Equals(.chk若年性認知症ケア加算) AndAlso .chk若年性認知症ケア加算.Checked AndAlso .chk認知症行動心理症状緊急対応加算.Checked Then
                MsgBox("認知症行動・心理症状緊急対応加算と、若年性認知症利用者受入加算は、同時には算定できません。")
                .chk若年性認知症ケア加算.Checked = False
            End If
        End With
        InvokeScreen2Data()
        m事業所リスト.RefreshJigyosyoList()
    End Sub

    Private Sub AddHandler_Sub()
        With クライアントForm
            AddHandler .chk緊急短期入所受入加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk認知症行動心理症状緊急対応加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        End With
    End Sub

    ''' <summary>サービス開始、終了日時が変わる時</summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()
    End Sub

    ''' <summary>カレンダーの日付選択後、スケジュールデータ作成</summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(ByVal sender As MyCalendar, ByVal clickDate As Date, ByVal dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then Exit Sub
        InvokeScreen2Data()
    End Sub

End Class
