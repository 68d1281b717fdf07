' Drives the popup editor for one visiting-rehabilitation schedule entry: it builds the form, maps
' the base class's abstract screen accessors onto that form's controls, loads the stored schedule
' values into the controls, and rebuilds a schedule object on request. The flag mIsScreen2Dataの処理中
' is True from construction until near the end of 初期表示処理, and is raised again around programmatic
' control changes, so change handlers return early instead of warning or calling
' InvokeScreen2Data. Facility defaults for the add-ons are cached per service type and billing
' month; they prefill controls and trigger a message when the user picks a differing value. The
' two 単独 checkboxes lock most of the form and force a fixed add-on level.
Imports FCLib

Public Class c吹き出し_月間_14_訪問リハ
    Inherits c吹き出し_画面_共通
    ''' <summary>
    ''' Created in the constructor and registered as Run.クライアントForm; クライアントForm_Nothing clears this
    ''' field.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_14_訪問リハ
    ''' <summary>
    ''' Holds the control list, user billing info and the schedule being edited; methods here read
    ''' the schedule through mData.スケジュールデータ cast to c月間スケジュール14_訪問リハ.
    ''' </summary>
    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Indexed by day of month, 1 to 31, with index 0 never filled; it is passed to 初期表示_共通 even
    ''' when no provision-ticket list was supplied, in which case every entry stays False.
    ''' </summary>
    Private m提供票日付リスト() As Boolean
    ''' <summary>
    ''' Once True, the calendar stays disabled, because changeControlStatusByリハマネ加算_単独 only
    ''' re-enables it when this is False.
    ''' </summary>
    Private mIs提供票による日付Disable As Boolean
    ''' <summary>
    ''' Guard shared by the change handlers here: while True they return without warnings or
    ''' InvokeScreen2Data. It starts True in the constructor and is cleared in 初期表示処理; other code
    ''' saves it, sets it True and restores it.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean
    ''' <summary>
    ''' First day of the billing month; used to find the month's last day when a 単独 box locks the
    ''' calendar.
    ''' </summary>
    Private m対象年月1日 As Date

    ''' <summary>
    ''' 初期表示時に利用する事業所の加算設定
    ''' </summary>
    Private mリハビリマネジメント加算_デフォルト値 As String
    ''' <summary>
    ''' Cached facility setting for the social-participation add-on; compared with cVal.Isあり when
    ''' the checkbox is turned on.
    ''' </summary>
    Private m社会参加支援加算_デフォルト値 As String
    ''' <summary>
    ''' Set only in クライアントForm_事業所選択後のデフォルト値を設定; its first character decides whether choosing 3月以内
    ''' shows a message.
    ''' </summary>
    Private m短期集中リハ加算_デフォルト値 As String


    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール14_訪問リハ, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean,
                   i中山間地域事業所リスト As List(Of String), i中山間地域利用者リスト As List(Of String), iスケジュール内全事業所リスト As List(Of String),
                   Optional i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing,
                   Optional i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)
        ' Raised first so the handlers attached below, and control changes made before 初期表示処理
        ' finishes, neither push screen data nor show messages.
        mIsScreen2Dataの処理中 = True
        ' The facility list is filtered by the first two characters of the service type code.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        クライアントForm = New f吹き出し_14_訪問リハ
        ' Order matters: the current global form is saved before this popup replaces it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        AddHandler_Sub()
        mData = New c吹き出し_データ_共通(CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)


        ' The optional lists replace the ones mData holds only when supplied; they are the sources
        ' for the weekly or monthly defaults in s_set月単位のXX加算_デフォルト値.
        If i月間スケジュール_リスト IsNot Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
        End If
        If i週間スケジュール_リスト IsNot Nothing Then
            mData._週間スケジュール_リスト = i週間スケジュール_リスト
        End If
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト
        ' ReDim gives 32 slots so day numbers can be used directly as indexes.
        ReDim m提供票日付リスト(31)
        ' A supplied provision-ticket list fixes the dates: the calendar is disabled and days 1 to
        ' 31 are copied, so the passed array needs at least 32 elements.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = False
            mIs提供票による日付Disable = True
            For day = 1 To 31
                m提供票日付リスト(day) = i提供票_日付リスト(day)
            Next

        End If

        m対象年月1日 = riyosyaInf.請求年月_月初
    End Sub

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
            Return (クライアントForm.time開始時間)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return (クライアントForm.time終了時間)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' The start-day and end-day panels return Nothing because this form has no such panels.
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
            Return (クライアントForm.lblMsg)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数 As Label
        Get
            Return (クライアントForm.lbl単位数)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称 As Label
        Get
            Return (クライアントForm.lbl事業所名称)
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_OK_ボタン As Button
        Get
            Return (クライアントForm.btnOK)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン As Button
        Get
            Return (クライアントForm.btnCancel)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン As Button
        Get
            Return (クライアントForm.btn削除)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
        Get
            Return (クライアントForm.ToolTip1)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算 As CheckBox
        Get
            Return (クライアントForm.CheckBox3)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return (クライアントForm.Panel2)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域事業所 As CheckBox
        Get
            Return (クライアントForm.CheckBox1)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return (クライアントForm.CheckBox4)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_なし As RadioButton
        Get
            Return (クライアントForm.radio同一建物居住減算_なし)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_20人以上 As RadioButton
        Get
            Return (クライアントForm.radio同一建物居住減算_20人以上)
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_同一建物居住減算_50人以上 As RadioButton
        Get
            Return (クライアントForm.radio同一建物居住減算_50人以上)
        End Get
    End Property

    ''' <summary>
    ''' Taken from the schedule data, not from any control on the form.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return CType(mData.スケジュールデータ, c月間スケジュール14_訪問リハ)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' Builds a fresh schedule with the given start, end and facility, copying the add-on values
    ''' from the schedule held in mData rather than reading the controls; only the same-building
    ''' reduction comes from the base class property.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim retデータ As c月間スケジュール14_訪問リハ = Nothing
        Dim sData As c月間スケジュール14_訪問リハ
        sData = CType(mData.スケジュールデータ, c月間スケジュール14_訪問リハ)

        retデータ = New c月間スケジュール14_訪問リハ(fc.ToInt(sData.サービス種類, False), True, sData.更新キー, jjV2, mData.請求_利用者情報.公費リスト, サービス開始日時, サービス終了日時,
               sData._s短期集中リハビリ,
               sData._s退院日,
               sData.対象_XX_サービス提供体制強化,
               sData.Is中山間地域_事業所加算,
                sData.Is中山間地域_利用者加算,
                sData._sリハビリマネジメント加算,
                sData._s有無_社会参加支援加算,
                加算_同一建物居住減算_20人以上Or50人以上,
                sData._s医師が計画作成に関わっていない減算,
                sData._s有無_事業所評価, sData._sVISIT登録番号)
        Return retデータ
    End Function


    ''' <summary>
    ''' Sets controls up, shows the calendar in monthly mode or runs the weekly setup, then loads
    ''' values with 初期表示処理, which runs last because it clears the guard flag.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        Call InitContorols()
        If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
            Call InitControls_週間()
        Else
            クライアントForm.dateカレンダー.Visible = True
        End If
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

    ''' <summary>
    ''' Accepts every input without checks.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Asserts the cache entry is not Nothing, replaces errItems with a new empty list and returns
    ''' True, so no facility property is reported as an error.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        fc._Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim retBool As Boolean = True
        Dim sErr As String = ""
        Dim sData As c月間スケジュール14_訪問リハ = CType(mData.スケジュールデータ, c月間スケジュール14_訪問リハ)
        Dim jj As cCashJigyosyo = iキャッシュ_データ


        Return retBool
    End Function

    ''' <summary>
    ''' Runs while the guard flag is still True from the constructor, so the control assignments
    ''' below raise no messages; the flag is cleared just before the single InvokeScreen2Data call.
    ''' </summary>
    Public Sub 初期表示処理()
        With クライアントForm
            Dim sData As c月間スケジュール14_訪問リハ = CType(mData.スケジュールデータ, c月間スケジュール14_訪問リハ)
            ' With the flag raised, the default setter only caches the three facility defaults
            ' here and returns before touching controls.
            If "" <> sData.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(sData.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            End If

            Call cVal.ToRadioButton_なし_あり(.radio短期集中加算_なし, .radio短期集中加算_3月以内, sData._s短期集中リハビリ)
            If Not mAdo.isNullDate(sData._s退院日) Then
                .date退院日._My日付 = sData._s退院日
            End If

            If "" <> sData.FK_事業所 Then
                Dim jjV2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(sData.FK_事業所)
                ' The two defaults are read again for the same service type and billing month,
                ' then monthly defaults are applied; that call acts only while the "なし" radio is
                ' checked, and the radios are then set from the stored value.
                mリハビリマネジメント加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(sData.intサービス種類, fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初))
                m社会参加支援加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(sData.intサービス種類, fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初))
                s_set月単位のXX加算_デフォルト値()
            End If

            Call cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ(.radioリハビリマネジメント加算_なし, .radioリハビリマネジメント加算_Ⅰ, .radioリハビリマネジメント加算_Ⅱ, .radioリハビリマネジメント加算_Ⅲ, .radioリハビリマネジメント加算_Ⅳ, sData._sリハビリマネジメント加算)
            .chk社会参加支援加算.Checked = sData._s有無_社会参加支援加算

            ' Receives the provision-ticket list, which is all False when none was supplied.
            Call 初期表示_共通(m提供票日付リスト)

            ' Both 単独 boxes are cleared, then derived from markers in the stored add-on string:
            ' "：単独Ⅲ" checks chkリハマネ加算単独, otherwise "：単独Ⅱ" checks chkリハマネ加算単独_Ⅱ, so at most one
            ' ends up checked.
            .chkリハマネ加算単独.Checked = False
            .chkリハマネ加算単独_Ⅱ.Checked = False
            If sData._sリハビリマネジメント加算.Contains("：単独Ⅲ") Then
                .chkリハマネ加算単独.Checked = True
            ElseIf sData._sリハビリマネジメント加算.Contains("：単独Ⅱ") Then
                .chkリハマネ加算単独_Ⅱ.Checked = True
            End If
            ' Applies the lock for a checked 単独 box, forcing radio Ⅲ or Ⅱ, while events are still
            ' suppressed.
            Call changeControlStatusByリハマネ加算_単独()

            .txtVISIT_ID.Text = sData._sVISIT登録番号
            .chk関わっていない.Checked = cVal.Isあり(sData._s医師が計画作成に関わっていない減算)

            ' Clearing the flag before InvokeScreen2Data pushes the screen data once, with all
            ' controls loaded.
            mIsScreen2Dataの処理中 = False
            InvokeScreen2Data()

        End With

        m事業所リスト.RefreshJigyosyoList()
    End Sub

    ''' <summary>
    ''' Always refreshes the three cached defaults for the service type and billing month. During
    ''' initial display it stops there; otherwise it sets the social-participation box from its
    ''' default and applies the monthly add-on defaults with the guard raised, so those changes
    ''' neither warn nor push data.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim sData As c月間スケジュール14_訪問リハ = CType(mData.スケジュールデータ, c月間スケジュール14_訪問リハ)
        mリハビリマネジメント加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_リハビリマネジメント加算(sData.intサービス種類, fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初))
        m社会参加支援加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_社会参加支援加算(sData.intサービス種類, fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初))
        m短期集中リハ加算_デフォルト値 = jjV2.f_Get事象優先_事業所体制_リハ系_短期集中個別リハビリ実施加算(sData.intサービス種類, fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初))

        If mIsScreen2Dataの処理中 Then
            Return
        End If

        ' The flag is always False here because of the early return, so restoring wf reopens the
        ' handlers.
        Dim wf As Boolean = mIsScreen2Dataの処理中
        mIsScreen2Dataの処理中 = True

        Call cVal.ToCheckBox_あり(クライアントForm.chk社会参加支援加算, m社会参加支援加算_デフォルト値)
        s_set月単位のXX加算_デフォルト値()

        mIsScreen2Dataの処理中 = wf

    End Sub

    ''' <summary>
    ''' Shared handler for add-on controls: when a facility is set and the newly selected value
    ''' differs from the cached default, it shows a message, then it pushes screen data. The
    ''' default's first character is compared as a number: with default "3", picking Ⅱ (3 &gt; 3 is
    ''' false) is silent, while picking Ⅲ (4 &gt; 3) or Ⅳ shows the message.
    ''' </summary>
    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If mIsScreen2Dataの処理中 Then
            Return
        End If

        If sender.Equals(クライアントForm.radio短期集中加算_3月以内) Then
            'ラジオボタンが変更された時に発生するので
            If クライアントForm.radio短期集中加算_3月以内.Checked Then
                ' Selecting 3月以内 shows the message unless the default starts with "2".
                If "2" <> Mid(m短期集中リハ加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「短期集中リハビリ実施加算(" & m短期集中リハ加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(クライアントForm.radioリハビリマネジメント加算_Ⅰ) Then
            If クライアントForm.radioリハビリマネジメント加算_Ⅰ.Checked Then
                ' Level Ⅰ shows the message only when the default starts with "1".
                If "1" = Mid(mリハビリマネジメント加算_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

        End If

        If sender.Equals(クライアントForm.radioリハビリマネジメント加算_Ⅱ) Then
            If クライアントForm.radioリハビリマネジメント加算_Ⅱ.Checked Then
                If 3 > fc.ToInt(Mid(mリハビリマネジメント加算_デフォルト値, 1, 1), False) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

        End If

        If sender.Equals(クライアントForm.radioリハビリマネジメント加算_Ⅲ) Then
            If クライアントForm.radioリハビリマネジメント加算_Ⅲ.Checked Then
                If 4 > fc.ToInt(Mid(mリハビリマネジメント加算_デフォルト値, 1, 1), False) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If
        End If

        If sender.Equals(クライアントForm.radioリハビリマネジメント加算_Ⅳ) Then
            If クライアントForm.radioリハビリマネジメント加算_Ⅳ.Checked Then
                If 5 > fc.ToInt(Mid(mリハビリマネジメント加算_デフォルト値, 1, 1), False) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「リハビリマネジメント加算(" & mリハビリマネジメント加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If
            End If

        End If

        If sender.Equals(クライアントForm.chk社会参加支援加算) Then
            ' Shows the message when turned on while the default is not "あり" per cVal.Isあり;
            ' turning it off never does.
            If クライアントForm.chk社会参加支援加算.Checked AndAlso Not cVal.Isあり(m社会参加支援加算_デフォルト値) Then
                If "" <> mData.スケジュールデータ.FK_事業所 Then
                    Call ShowMsg("事業所情報の「" & クライアントForm.chk社会参加支援加算.Text & "(" & m社会参加支援加算_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                End If
            End If
        End If


        ' Reached for every registered change, including the radio being unchecked, so one radio
        ' switch calls InvokeScreen2Data twice.
        InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' The two 単独 boxes and chk関わっていない go through the 単独 handler, so the lock is recomputed before
    ''' the shared handler runs.
    ''' </summary>
    Private Sub AddHandler_Sub()

        AddHandler クライアントForm.radio短期集中加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio短期集中加算_3月以内.CheckedChanged, AddressOf クライアントForm_Value_Changed
        ' 退院日 edits match no comparison in the shared handler and only push screen data.
        AddHandler クライアントForm.date退院日._MyTextChanged, AddressOf クライアントForm_Value_Changed

        AddHandler クライアントForm.radioリハビリマネジメント加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioリハビリマネジメント加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioリハビリマネジメント加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioリハビリマネジメント加算_Ⅲ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radioリハビリマネジメント加算_Ⅳ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk社会参加支援加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        '14のみ
        AddHandler クライアントForm.chkリハマネ加算単独.CheckedChanged, AddressOf クライアントForm_リハビリマネジメント加算_CheckChanged
        AddHandler クライアントForm.chkリハマネ加算単独_Ⅱ.CheckedChanged, AddressOf クライアントForm_リハビリマネジメント加算_CheckChanged
        AddHandler クライアントForm.chk関わっていない.CheckedChanged, AddressOf クライアントForm_リハビリマネジメント加算_CheckChanged

        AddHandler クライアントForm.txtVISIT_ID.TextChanged, AddressOf クライアントForm_txtVISIT_ID_Changed

    End Sub

    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        ' Base handling runs first; data is pushed only outside the guard, so clearing the times
        ' during a lock pushes nothing.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Not mIsScreen2Dataの処理中 Then
            InvokeScreen2Data()
        End If
    End Sub

    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        ' Same pattern as the time handler: base handling first, then a push only outside the
        ' guard.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Not mIsScreen2Dataの処理中 Then
            InvokeScreen2Data()
        End If
    End Sub
    ''' <summary>
    ''' Acts only while "なし" is selected, so an existing Ⅰ–Ⅳ choice is kept; the weekly or monthly
    ''' schedule list, chosen by mode, is the source for this facility's default. The Nothing and
    ''' Integer.MinValue arguments are passed to mData as they stand.
    ''' </summary>
    Private Sub s_set月単位のXX加算_デフォルト値()
        Dim sData As c月間スケジュール14_訪問リハ = CType(mData.スケジュールデータ, c月間スケジュール14_訪問リハ)
        With クライアントForm
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                If .radioリハビリマネジメント加算_なし.Checked Then
                    mData.s_Set月単位加算のデフォルト値_週間スケジュールリストからⅠⅡⅢⅣ(sData.FK_事業所,
                                                    c吹き出し_データ_共通.en加算_定義名.種類14_リハビリマネジメント加算,
                                                    .radioリハビリマネジメント加算_なし, Nothing,
                                                    .radioリハビリマネジメント加算_Ⅰ,
                                                    .radioリハビリマネジメント加算_Ⅱ,
                                                    .radioリハビリマネジメント加算_Ⅲ,
                                                    .radioリハビリマネジメント加算_Ⅳ,
                                                    Integer.MinValue)
                End If
            Else
                If .radioリハビリマネジメント加算_なし.Checked Then
                        mData.s_Set月単位加算のデフォルト値_月間スケジュールリストからⅠⅡⅢⅣ(sData.FK_事業所,
                                                        c吹き出し_データ_共通.en加算_定義名.種類14_リハビリマネジメント加算,
                                                        .radioリハビリマネジメント加算_なし, Nothing,
                                                        .radioリハビリマネジメント加算_Ⅰ,
                                                        .radioリハビリマネジメント加算_Ⅱ,
                                                        .radioリハビリマネジメント加算_Ⅲ,
                                                        .radioリハビリマネジメント加算_Ⅳ,
                                                        Integer.MinValue)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the two 単独 boxes mutually exclusive. Unchecking the other box raises this handler
    ''' again with the guard open, so the lock update and the shared handler also run in that nested
    ''' call before this one continues. chk関わっていない matches no case and only refreshes the lock and
    ''' forwards.
    ''' </summary>
    Private Sub クライアントForm_リハビリマネジメント加算_CheckChanged(sender As Object, e As EventArgs)
        If mIsScreen2Dataの処理中 Then
            Return
        End If

        Dim chk As CheckBox = CType(sender, CheckBox)

        If chk.Checked Then
            Select Case chk.Name
                Case "chkリハマネ加算単独"
                    クライアントForm.chkリハマネ加算単独_Ⅱ.Checked = False
                Case "chkリハマネ加算単独_Ⅱ"
                    クライアントForm.chkリハマネ加算単独.Checked = False
            End Select
        End If
        ' The lock is recomputed before forwarding so the shared handler runs after the forced
        ' radio is set.
        Call changeControlStatusByリハマネ加算_単独()
        クライアントForm_Value_Changed(sender, e)
    End Sub


    ''' <summary>
    ''' In weekly mode both 単独 boxes are cleared and disabled, and everything else is enabled (the
    ''' calendar only when no provision-ticket date list locked it). In monthly mode a checked 単独
    ''' box disables the other 単独 box, the 加算 radio buttons, the time panel, the calendar, the
    ''' facility group and chk関わっていない.
    ''' </summary>
    Private Sub changeControlStatusByリハマネ加算_単独()

        ' Stays False only in monthly mode with a 単独 box checked.
        Dim enabeld As Boolean = False
        With クライアントForm
            If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                ' Weekly mode never offers 単独; unchecking a checked box re-enters this method
                ' through its handler, which then finds both boxes clear.
                .chkリハマネ加算単独.Checked = False
                .chkリハマネ加算単独_Ⅱ.Checked = False
                クライアントForm.chkリハマネ加算単独.Enabled = False
                クライアントForm.chkリハマネ加算単独_Ⅱ.Enabled = False
                enabeld = True
            Else
                .chkリハマネ加算単独.Enabled = True
                .chkリハマネ加算単独_Ⅱ.Enabled = True

                ' Checking 単独 forces radio Ⅲ and 単独_Ⅱ forces Ⅱ; outside initial display that radio
                ' change reaches the shared handler, which may show the facility-default message.
                If .chkリハマネ加算単独.Checked Then
                    .radioリハビリマネジメント加算_Ⅲ.Checked = True
                    .chkリハマネ加算単独_Ⅱ.Enabled = False
                ElseIf .chkリハマネ加算単独_Ⅱ.Checked Then
                    .radioリハビリマネジメント加算_Ⅱ.Checked = True
                    .chkリハマネ加算単独.Enabled = False
                Else
                    enabeld = True
                End If
            End If

            .pnl提供時間等.Enabled = enabeld
            .gb提供事業所情報.Enabled = enabeld

            .radioリハビリマネジメント加算_なし.Enabled = enabeld
            .radioリハビリマネジメント加算_Ⅰ.Enabled = enabeld
            .radioリハビリマネジメント加算_Ⅱ.Enabled = enabeld
            .radioリハビリマネジメント加算_Ⅲ.Enabled = enabeld
            .radioリハビリマネジメント加算_Ⅳ.Enabled = enabeld

            .gb提供事業所情報.Enabled = enabeld
            ' The calendar needs both the 単独 lock released and no provision-ticket lock.
            .dateカレンダー.Enabled = enabeld AndAlso Not mIs提供票による日付Disable
            .chk関わっていない.Enabled = enabeld

            ' A lock fixes the selection to the last day of the target month: for a 30-day month
            ' only the entry at index 30 is True.
            If Not enabeld Then
                For Each idx In カレンダ_日付List.Select(Function(value, index) New With {value, index})
                    カレンダ_日付List(idx.index) = (idx.index = fc.d日付関係.月末(m対象年月1日).Day)
                Next
                画面_dateカレンダー._My選択日リスト = カレンダ_日付List
                ' Clearing the times with the guard raised stops the time handlers from pushing
                ' data mid-change; the saved value is restored afterwards.
                Dim wf As Boolean = mIsScreen2Dataの処理中
                mIsScreen2Dataの処理中 = True
                .time開始時間.Text = ""
                .time終了時間.Text = ""
                mIsScreen2Dataの処理中 = wf
            End If

        End With
    End Sub

    ''' <summary>
    ''' VISIT number edits push screen data unless the guard is raised.
    ''' </summary>
    Private Sub クライアントForm_txtVISIT_ID_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If mIsScreen2Dataの処理中 Then
            Return
        End If

        InvokeScreen2Data()
    End Sub


End Class
