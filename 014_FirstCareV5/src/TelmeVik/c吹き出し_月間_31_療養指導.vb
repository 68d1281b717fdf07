' Runs the pop-up editor for one schedule entry of service kind 31. It loads the entry's stored
' codes into the form's qualification combo, fee radios, pharmacist options, checkboxes and
' building-residence radios. After that, each control change is read back into the schedule
' object, and the entry is rebuilt and recalculated through the base class. The flag
' mIsScreen2Dataの処理中 starts True, so events raised while the form is being built and filled are
' ignored. 初期表示処理 clears it and then runs one recalculation. Stored values use a leading digit
' ("1.", "2."), and both the display and read-back paths depend on that first character.
Option Explicit On
Option Strict On

Imports FirstCareV5
Imports System.Collections.Generic

Imports FCLib

Public Class c吹き出し_月間_31_療養指導
    Inherits c吹き出し_画面_共通
    ''' <summary>
    ''' The form this controller drives; the constructor also installs it as Run.クライアントForm.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_31_療養指導
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Indexed 1 to 31 by day of month; index 0 is unused.
    ''' </summary>
    Private m提供票日付リスト() As Boolean

    ''' <summary>
    ''' Re-entrancy guard for InvokeScreen2Data. It starts True so that handlers wired in the
    ''' constructor do nothing until 初期表示処理 has loaded every control.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' Designer captions of the first two building-residence radios. They are kept because
    ''' setGrouBoxコントロール overwrites them for qualification 6 and must restore them for the other
    ''' categories.
    ''' </summary>
    Private NameRb同一建物居住減算_1 As String
    Private NameRb同一建物居住減算_2 As String

#Region "New"

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール31_療養指導, _
                    ByRef riyosyaInf As c請求_利用者情報, _
                    ByRef i提供票_日付リスト() As Boolean, _
                   ByVal i中山間地域事業所リスト As List(Of String), _
                   ByVal i中山間地域利用者リスト As List(Of String))

        ' Only the first two characters of the service kind are used as the office-list filter;
        ' for example, "31…" becomes "31".
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        Me.クライアントForm = New f吹き出し_31_療養指導
        ' The previous Run.クライアントForm is saved before being replaced, so this line must stay ahead
        ' of the next one.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = Me.クライアントForm

        ' The captions are read before any call to setGrouBoxコントロール can change them.
        NameRb同一建物居住減算_1 = クライアントForm.rb同一建物居住減算_1.Text
        NameRb同一建物居住減算_2 = クライアントForm.rb同一建物居住減算_2.Text

        AddHandler_Sub()

        Dim mItemDataList = CreateControlList()
        ' The parentheses pass the argument as an expression, so even a ByRef parameter cannot
        ' reassign the caller's variable.
        mData = New c吹き出し_データ_共通(mItemDataList, riyosyaInf, (iスケジュールデータ), Nothing)
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        ' If no list is given, every day stays False and the calendar stays enabled. A supplied
        ' list must have indexes up to 31.
        ReDim m提供票日付リスト(31)
        If (i提供票_日付リスト Is Nothing) = False Then
            クライアントForm.dateカレンダー.Enabled = False
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
            Next
        End If

    End Sub
#End Region

#Region "Interface"
    Overrides ReadOnly Property 画面_base背景() As PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_picタイトル() As PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property
    Overrides ReadOnly Property 画面_lblサービス種類タイトル() As Label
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
    Overrides ReadOnly Property 画面_lbl時間間隔() As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl開始日() As My3Dパネル
        Get
            Return Nothing
        End Get
    End Property
    Overrides ReadOnly Property 画面_lbl終了日() As My3Dパネル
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
    Public Overrides ReadOnly Property 画面_OK_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン() As System.Windows.Forms.Button
        Get
            Return クライアントForm.btn削除
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_ツールチップ() As System.Windows.Forms.ToolTip
        Get
            Return クライアントForm.ToolTip1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_事業所提供地域() As Panel
        Get
            ' Panel2 serves as the provision-area panel for the base class.
            Return クライアントForm.Panel2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域事業所() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk中山間_小規模事業所加算
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_中山間地域利用者() As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk中山間_居住者サービス加算
        End Get
    End Property
    Public Overrides ReadOnly Property 週間データ用_曜日() As String
        Get
            Return DirectCast(mData.スケジュールデータ, c月間スケジュール31_療養指導)._週間データ用_曜日
        End Get
    End Property
    ''' <summary>
    ''' Builds a fresh schedule object from the codes stored in the current entry, using the given
    ''' start/end times and office cache.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim s As c月間スケジュール31_療養指導 = Nothing
        Dim cd As c月間スケジュール31_療養指導 = DirectCast(mData.スケジュールデータ, c月間スケジュール31_療養指導)

        s = New c月間スケジュール31_療養指導(fc.ToInt(cd.サービス種類), True, cd.更新キー, jjV2, mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時, _
            cd._s資格者区分, cd._s指導費区分, cd._s薬学的管理指導, _
            cd._sがん患者, _
            cd._s医療機関または薬局の薬剤師, _
            cd._s准看護師, _
            cd.対象_XX_同一建物居住減算_20人以上or50人以上, _
            cd._sサポート薬局, cd.Is中山間地域_事業所加算, cd.Is中山間地域_利用者加算)
        Return s
    End Function
    ''' <summary>
    ''' Controls are initialised first, then the weekly-mode or calendar setup, then 初期表示処理. The
    ''' values loaded last rely on both earlier steps.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            InitContorols()
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If
            初期表示処理()
        End With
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
    ''' No screen-specific validation; any state is accepted.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Asserts the cache is present and resets errItems to an empty list. No checks are made, so
    ''' the result is True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        Call _Assert((iキャッシュ_データ Is Nothing) = False, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim check = True
        Dim errMsg As String = ""

        With DirectCast(mData.スケジュールデータ, c月間スケジュール31_療養指導)
            With iキャッシュ_データ
            End With
        End With

        Return check
    End Function
#End Region

#Region "画面の表示"

    ''' <summary>
    ''' Copies stored codes into the controls while the guard is still True, so none of the change
    ''' events fire InvokeScreen2Data during loading.
    ''' </summary>
    Sub 初期表示処理()

        With クライアントForm
            Dim cD As c月間スケジュール31_療養指導 = DirectCast(mData.スケジュールデータ, c月間スケジュール31_療養指導)

            '資格者区分
            .cmb資格者区分.SelectedItem = cD._s資格者区分

            ' Only the group matching the qualification code is filled. Codes 4 and 5 have no
            ' extra controls to set.
            If 1 = ToInt(cD._s資格者区分) Then
                .radio居宅療養管理指導費_Ⅰ.Checked = If(1 = ToInt(cD._s資格者区分) AndAlso 1 = ToInt(cD._s指導費区分), True, False)
                .radio居宅療養管理指導費_Ⅱ.Checked = If(1 = ToInt(cD._s資格者区分) AndAlso 2 = ToInt(cD._s指導費区分), True, False)
            ElseIf 3 = ToInt(cD._s資格者区分) Then
                .radio薬剤師_在宅の利用者.Checked = If(1 = ToInt(cD._s医療機関または薬局の薬剤師), True, False)
                .radio薬剤師_施設入所者.Checked = If(2 = ToInt(cD._s医療機関または薬局の薬剤師), True, False)
                .chk薬学的管理指導加算.Checked = If(2 = ToInt(cD._s薬学的管理指導), True, False)
                ' Only the first character is compared; for example, "2.該当" gives "2" and checks
                ' the box, while "1.非該当" leaves it unchecked.
                .chk末期がん患者.Checked = If("2" = Mid(cD._sがん患者, 1, 1), True, False)
            ElseIf 4 = ToInt(cD._s資格者区分) Then

            ElseIf 5 = ToInt(cD._s資格者区分) Then

            ElseIf 6 = ToInt(cD._s資格者区分) Then
                .CheckBox1.Checked = If("2" = Mid(cD._s准看護師, 1, 1), True, False)
            End If

            'サポート薬局
            cVal.ToCheckBox_あり(.chkサポート薬局, cVal.To_1なし_or_2あり(cVal.Is該当(cD._sサポート薬局)))

            '同一建物居住減算
            Select Case ToInt(cD.対象_XX_同一建物居住減算_20人以上or50人以上)
                Case 2
                    .rb同一建物居住減算_2.Checked = True
                Case 3
                    .rb同一建物居住減算_3.Checked = True
                Case Else
                    .rb同一建物居住減算_1.Checked = True
            End Select

            ' Enabling here may uncheck chkサポート薬局 when the pharmacist group is disabled.
            setGrouBoxコントロール()


            If mData.スケジュールデータ.サービスコード = "" Then
            End If

            Call Me.初期表示_共通(m提供票日付リスト)


            ' The guard is cleared only after every control is set. The single call that follows
            ' then reads the whole screen back and recalculates once.
            mIsScreen2Dataの処理中 = False
            InvokeScreen2Data()

        End With

        m事業所リスト.RefreshJigyosyoList()

    End Sub
    ''' <summary>
    ''' Called from both the display and read-back paths. It first restores default captions and the
    ''' visible third radio, then applies the category. Qualification 6 relabels the building radios
    ''' to なし/あり and hides the third radio.
    ''' </summary>
    Private Sub setGrouBoxコントロール()
        With クライアントForm
            Dim cD As c月間スケジュール31_療養指導 = DirectCast(mData.スケジュールデータ, c月間スケジュール31_療養指導)

            .rb同一建物居住減算_1.Text = NameRb同一建物居住減算_1
            .rb同一建物居住減算_2.Text = NameRb同一建物居住減算_2
            .rb同一建物居住減算_3.Visible = True

            .lbl建物居住者区分.Text = "単一建物居住者"

            If 1 = ToInt(cD._s資格者区分) Then
                .grp医師まはた歯科医師.Enabled = True
                .grp薬剤師.Enabled = False
                .GroupBox2.Enabled = False
            ElseIf 3 = ToInt(cD._s資格者区分) Then
                .grp医師まはた歯科医師.Enabled = False
                .grp薬剤師.Enabled = True
                .GroupBox2.Enabled = False
            ElseIf 6 = ToInt(cD._s資格者区分) Then
                .lbl建物居住者区分.Text = "同一建物居住減算"
                .grp医師まはた歯科医師.Enabled = False
                .grp薬剤師.Enabled = False
                .GroupBox2.Enabled = True

                .rb同一建物居住減算_1.Text = "なし"
                .rb同一建物居住減算_2.Text = "あり"
                .rb同一建物居住減算_3.Visible = False
            Else
                .grp医師まはた歯科医師.Enabled = False
                .grp薬剤師.Enabled = False
                .GroupBox2.Enabled = False
            End If

            ' A checked サポート薬局 box is cleared whenever the pharmacist group is disabled, for
            ' example when the qualification changes from 3 to 1.
            If .grp薬剤師.Enabled = False Then
                .chkサポート薬局.Checked = False
            End If
        End With
    End Sub
#End Region

#Region "画面 -> データ"
    ''' <summary>
    ''' Reads every control into codes, writes them to the entry, and rebuilds it. The guard keeps
    ''' CheckedChanged events raised inside this method, such as the one from setGrouBoxコントロール, from
    ''' starting a nested pass.
    ''' </summary>
    Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True

        MyBase.InvokeScreen2Data()

        Dim ss As String = "" : Dim se As String = ""
        Dim サービスコード As String

        Dim cd As c月間スケジュール31_療養指導 = DirectCast(mData.スケジュールデータ, c月間スケジュール31_療養指導)

        Dim s資格者区分 As String = ""
        Dim s指導費区分 As String = ""
        Dim s医療機関または薬局の薬剤師 As String = ""
        ' Defaults for unchecked options carry the "1." prefix that 初期表示処理 reads back as "off".
        Dim s薬学的管理指導 As String = "1.なし"
        Dim sがん患者 As String = "1.非該当"
        Dim s准看護師 As String = "1.非該当"
        Dim sサポート薬局 As String = "1.非該当"
        Dim s同一建物居住減算 = String.Empty
        サービスコード = ""
        With クライアントForm

            .btnOK.Enabled = False

            If (.cmb資格者区分.SelectedItem Is Nothing) = False Then s資格者区分 = CStr(.cmb資格者区分.SelectedItem)
            ' The fee code is built from the radio's own caption, for example "1." followed by the
            ' text of radio I.
            If .radio居宅療養管理指導費_Ⅰ.Checked = True Then s指導費区分 = "1." & .radio居宅療養管理指導費_Ⅰ.Text
            If .radio居宅療養管理指導費_Ⅱ.Checked = True Then s指導費区分 = "2." & .radio居宅療養管理指導費_Ⅱ.Text

            If .radio薬剤師_在宅の利用者.Checked = True Then s医療機関または薬局の薬剤師 = "1.医療機関"
            If .radio薬剤師_施設入所者.Checked = True Then s医療機関または薬局の薬剤師 = "2.薬局"
            If .chk薬学的管理指導加算.Checked = True Then s薬学的管理指導 = "2.あり"
            If .chk末期がん患者.Checked = True Then sがん患者 = "2.該当"
            If .CheckBox1.Checked = True Then s准看護師 = "2.該当"
            sサポート薬局 = cVal.FromCheckBox_該当(.chkサポート薬局)

            ' Times that do not parse leave ss or se empty.
            If DateJpModule.IsDate(.time開始時間.Text) = True Then
                ss = 画面_text開始時間.Text
            End If

            If DateJpModule.IsDate(.time終了時間.Text) = True Then
                se = 画面_text終了時間.Text
            End If

            ' If no radio is checked, the stored code is the empty string, which 初期表示処理 shows as
            ' the first radio.
            If .rb同一建物居住減算_1.Checked = True Then
                s同一建物居住減算 = "1"
            ElseIf .rb同一建物居住減算_2.Checked = True Then
                s同一建物居住減算 = "2"
            ElseIf .rb同一建物居住減算_3.Checked = True Then
                s同一建物居住減算 = "3"
            End If
        End With

        cd._s資格者区分 = s資格者区分
        cd._s指導費区分 = s指導費区分
        cd._s医療機関または薬局の薬剤師 = s医療機関または薬局の薬剤師
        cd._s薬学的管理指導 = s薬学的管理指導
        cd._sがん患者 = sがん患者
        cd._s准看護師 = s准看護師
        cd._sサポート薬局 = sサポート薬局
        cd.対象_XX_同一建物居住減算_20人以上or50人以上 = s同一建物居住減算

        ' Re-applies group enabling for the newly read qualification. This can uncheck サポート薬局, so
        ' the next line reads that box again. For example, with qualification changed from 3 to 1
        ' and the box checked, the earlier read stores 該当, but this line stores the cleared state.
        setGrouBoxコントロール()
        cd._sサポート薬局 = cVal.FromCheckBox_該当(クライアントForm.chkサポート薬局)

        '-----------------------------------
        cd.サービスコード = サービスコード
        Dim errメッセージ = ""
        '----------------------------------

        If errメッセージ <> "" Then
            cd.ErrMsg = errメッセージ
            With クライアントForm
                .lblMsg.Text = errメッセージ : .lbl単位数.Text = "" : .picタイトル.Refresh()
            End With
        Else
            ' The rebuilt schedule replaces the entry, so later casts of mData.スケジュールデータ see the
            ' recalculated object.
            mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()
        End If

        mIsScreen2Dataの処理中 = False

        Return True
    End Function
#End Region

#Region "Value_Changed"
    ''' <summary>
    ''' Shared handler for every control wired in AddHandler_Sub. It does nothing while loading or
    ''' during a read-back pass.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(sender As System.Object, e As System.EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub
        With クライアントForm

        End With
        InvokeScreen2Data()
    End Sub
#End Region

#Region "AddHandler_Sub"
    ''' <summary>
    ''' Time and calendar changes are not wired here; they reach InvokeScreen2Data through the
    ''' overridden base handlers below.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.cmb資格者区分.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.radio居宅療養管理指導費_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio居宅療養管理指導費_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio薬剤師_在宅の利用者.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio薬剤師_施設入所者.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk薬学的管理指導加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk末期がん患者.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.CheckBox1.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chkサポート薬局.CheckedChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.rb同一建物居住減算_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rb同一建物居住減算_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.rb同一建物居住減算_3.CheckedChanged, AddressOf クライアントForm_Value_Changed

    End Sub
#End Region


#Region "Custom"
    ''' <summary>
    ''' The base handling runs first, so the recalculation reads times the base class has already
    ''' processed.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Call MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 = False Then InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' The base class records the clicked day first; the recalculation then uses the updated day
    ''' selection.
    ''' </summary>
    Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList As Boolean())
        Call MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 = False Then InvokeScreen2Data()
    End Sub
#End Region

End Class
