' Drives the popup for the A1 home-visit service on the weekly or monthly schedule screen: it
' creates the form, hands its controls to the base class through overriding properties, and writes
' control values back into the schedule data. Control changes reach InvokeScreen2Data through the
' handlers wired in AddHandler_Sub. That method reads the radio buttons, check boxes, day combos
' and times into the A1 schedule object, then either shows a public-funding message or rebuilds
' the schedule and its unit count. The flag mIsScreen2Dataの処理中 starts True, so events fired while
' the form is being set up do nothing; 初期表示処理 clears it once all defaults are in place and runs
' one recalculation. On the monthly screen, btnOK_Click_Extra stores the forced-monthly choice
' back into the user's monthly data.
Imports FirstCareV5
Imports TelmeVik
Imports FCLib
Imports FCLib.fc

    Public Class c吹き出し_月間_A1_訪問型サービス
        Inherits c吹き出し_画面_共通
        ''' <summary>
        ''' Form whose controls the overriding properties hand to the base class; クライアントForm_Nothing
        ''' clears it.
        ''' </summary>
        Public WithEvents クライアントForm As f吹き出し_A1_訪問型サービス
        ''' <summary>
        ''' Holds the schedule object being edited, the user information and any monthly and weekly
        ''' lists passed in; most methods read and replace mData.スケジュールデータ.
        ''' </summary>
        Public mData As c吹き出し_データ_共通
        ''' <summary>
        ''' Care level for each day of the month, indexed 1 to 31 with slot 0 left empty; the
        ''' constructor copies it from the insurance card and Createサービス種類別スケジュール looks it up by
        ''' start date.
        ''' </summary>
        Dim m要介護度リスト(31) As String
        ''' <summary>
        ''' Provision-sheet day flags indexed 1 to 31, passed to 初期表示_共通 during initial display.
        ''' </summary>
        Dim m提供票日付リスト() As Boolean
        ''' <summary>
        ''' Offices passed to the first-visit addition checks at initial display and on office
        ''' change.
        ''' </summary>
        Dim m初回加算事業所リスト As List(Of String)
        ''' <summary>
        ''' Guard flag. While it is True, InvokeScreen2Data returns at once and the event handlers
        ''' skip recalculation. It starts True so that events raised during construction and initial
        ''' display are ignored until 初期表示処理 clears it.
        ''' </summary>
        Dim mIsScreen2Dataの処理中 As Boolean = True
        ''' <summary>
        ''' Set in the constructor only when a monthly list is supplied, and False otherwise; the
        ''' companion flag below follows the same rule.
        ''' </summary>
        Dim mIs回数あり As Boolean
        Dim mIs月単位Or日割あり As Boolean
#Region "   A1：初期表示用"
        ''' <summary>
        ''' The form is created and registered before the handlers are attached, and mData is built
        ''' only after that from MyBase.CreateControlList(), because the overriding properties
        ''' return controls of this form.
        ''' </summary>
        Sub New(ByRef iスケジュールデータ As c月間スケジュールA1_訪問型サービス, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean,
                ByVal i初回加算事業所リスト As List(Of String),
                ByVal i中山間地域事業所リスト As List(Of String),
                ByVal i中山間地域利用者リスト As List(Of String),
                ByVal iスケジュール内全事業所リスト As List(Of String),
                Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing,
                Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)
            ' The first two characters of the service type become the popup kind used by the
            ' office list.
            m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
            クライアントForm = New f吹き出し_A1_訪問型サービス
            ' Keeps the previously registered form before this popup takes its place.
            Run.SaveクライアントForm = Run.クライアントForm
            Run.クライアントForm = Me.クライアントForm
            ' The handlers are attached while mIsScreen2Dataの処理中 is still True, so control events
            ' raised before initial display ends do not recalculate.
            AddHandler_Sub()
            mData = New c吹き出し_データ_共通(MyBase.CreateControlList(), riyosyaInf,
                                               CType(iスケジュールデータ, c請求_基本), Nothing)

            If i月間スケジュール_リスト IsNot Nothing Then
                mData._月間スケジュール_リスト = i月間スケジュール_リスト
                ' Flags, from the A1 entries in the monthly list, whether per-count units or
                ' monthly/daily-prorated units are present.
                mIs回数あり = c月間DB_データ.isA1A2_回数単位を含む(i月間スケジュール_リスト, "A1")
                mIs月単位Or日割あり = c月間DB_データ.isA1A2_月単位Or日割を含む(i月間スケジュール_リスト, "A1")
            End If
            If i週間スケジュール_リスト IsNot Nothing Then
                mData._週間スケジュール_リスト = i週間スケジュール_リスト
            End If
            m初回加算事業所リスト = i初回加算事業所リスト
            チェック用中山間地域事業所リスト = i中山間地域事業所リスト
            チェック用中山間地域利用者リスト = i中山間地域利用者リスト
            チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

            ' ReDim(31) gives 32 False slots, so reads by day find a value even when no
            ' provision-sheet dates are passed.
            ReDim m提供票日付リスト(31)
            ' When provision-sheet dates are given, the calendar is locked and days 1 to 31 are
            ' copied; slot 0 is not copied.
            If i提供票_日付リスト IsNot Nothing Then
                Me.クライアントForm.dateカレンダー.Enabled = False
                Dim i As Integer
                For i = 1 To 31
                    m提供票日付リスト(i) = i提供票_日付リスト(i)
                Next
            End If
            Dim g As Integer
            ' Only days 1 to 31 are copied, so the insurance card's list must reach index 31.
            For g = 1 To 31
                m要介護度リスト(g) = riyosyaInf.保険証情報.要介護リスト(g)
            Next
        End Sub
        ''' <summary>
        ''' These properties give the base class access to this form's controls under common names.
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
        ''' Returns Nothing, as this form supplies no start-date panel; the end-date property below
        ''' does the same.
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

#End Region

#Region "   A1：週間or月間の初期表示用"
#End Region

        Public Overrides ReadOnly Property 画面_給付単位_１ヶ月 As RadioButton
            Get
                Return クライアントForm.radio給付単位_１ヶ月
            End Get
        End Property

        ''' <summary>
        ''' While fee class Ⅳ, Ⅴ, Ⅵ or short-time is checked, no prorating button is offered to the
        ''' base class; InvokeScreen2Data marks those classes as per-count with Is回数タイプ.
        ''' </summary>
        Public Overrides ReadOnly Property 画面_給付単位_日割り As RadioButton
            Get
                With クライアントForm
                    If .radio訪問介護費区分_4.Checked _
                    OrElse .radio訪問介護費区分_5.Checked _
                    OrElse .radio訪問介護費区分_6.Checked _
                    OrElse .radio訪問介護費区分_短時間サービス.Checked Then
                        Return Nothing
                    Else
                        Return クライアントForm.radio給付単位_日割り
                    End If
                End With
            End Get
        End Property

        Public Overrides ReadOnly Property 画面_cmb日割_開始日 As ComboBox
            Get
                Return クライアントForm.cmb日割_開始日
            End Get
        End Property

        Public Overrides ReadOnly Property 画面_cmb日割_終了日 As ComboBox
            Get
                Return クライアントForm.cmb日割_終了日
            End Get
        End Property

        Public Overrides ReadOnly Property 画面_lbl日割_期間 As Label
            Get
                Return クライアントForm.lbl日割り期間
            End Get
        End Property

        ''' <summary>
        ''' The checkbox named for the small-office addition is the one this popup offers as the
        ''' mountainous-area office option.
        ''' </summary>
        Public Overrides ReadOnly Property 画面_中山間地域事業所 As CheckBox
            Get
                Return クライアントForm.chk小規模事業所加算
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
            Get
                Return クライアントForm.Panel2
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
            Get
                Return クライアントForm.chk居住者サービス加算
            End Get
        End Property
        ' 加算　項目
        Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
            Get
                ' The generically named designer buttons map in order to the treatment-improvement
                ' levels none and Ⅰ to Ⅳ; level Ⅴ has its own named button.
                Return クライアントForm.RadioButton1
            End Get
        End Property

        Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
            Get
                Return クライアントForm.RadioButton2
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
            Get
                Return クライアントForm.RadioButton3
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
            Get
                Return クライアントForm.RadioButton4
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
            Get
                Return クライアントForm.RadioButton5
            End Get
        End Property
        Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
            Get
                Return クライアントForm.rb処遇改善加算Ⅴ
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

        Public Overrides ReadOnly Property 画面_同一建物居住減算 As CheckBox
            Get
                Return クライアントForm.chk集合住宅居住減算
            End Get
        End Property
        ' 週間スケジュール設定時
        Public Overrides ReadOnly Property 週間データ用_曜日 As String
            Get
                ' Day of week for weekly entries, read from the A1 schedule object.
                Return CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス)._週間データ用_曜日
            End Get
        End Property
        ' 新規データ作成
        Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date, サービス終了日時 As Date,
                                                            jjV2 As cCashJigyosyo) As c請求_基本
            ' Builds a new A1 schedule instead of editing the current one. The fee class,
            ' additions and prorating range come from the current object, and the
            ' treatment-improvement, same-building and specific-improvement values come from this
            ' popup.
            Dim sc2 As c月間スケジュールA1_訪問型サービス = Nothing
            With CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス)
                ' The care level is taken from m要介護度リスト at the index 日付関係.日付D_Int gives for the
                ' start date.
                Dim s要介護度はない As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))

                sc2 = New c月間スケジュールA1_訪問型サービス(.サービス種類, True, .更新キー,
                                                              jjV2, mData.請求_利用者情報.公費リスト,
                                                              s要介護度はない, サービス開始日時, サービス終了日時,
                                                              ._s訪問介護費区分,
                                                              ._s有無_初回加算, .Is日割タイプ, .日割_サービス開始日付, .日割_サービス終了日付,
                                                              .日割_月間リスト,
                                                              .Is中山間地域_事業所加算, .Is中山間地域_利用者加算,
                                                              ._s有無_サービス提供責任者減算,
                                                              ._s生活機能向上連携加算,
                                                              Me.加算_介護職員処遇改善加算, Me.加算_同一建物居住減算,
                                                              PropRes.Selected利用者, Me.加算_介護職員等特定処遇改善加算)
            End With
            ' Returns the new object; the current schedule data is left as it was.
            Return sc2
        End Function
        ' Myプログラム開始
        Public Overrides Sub クライアントForm_Myプログラム開始()
            ' Prepares the controls, adjusts them by screen kind and billing month, then runs
            ' 初期表示処理 with mIs初期表示処理中 raised, so InvokeScreen2Data does not ask the forced-monthly
            ' question during setup.
            With Me.クライアントForm
                InitContorols()
                ' On the weekly screen fee classes Ⅳ to Ⅵ cannot be chosen, and 初期表示処理 also moves
                ' a stored Ⅳ, Ⅴ or Ⅵ back to Ⅰ there; on the monthly screen the calendar is shown.
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    InitControls_週間()
                    .radio訪問介護費区分_4.Enabled = False
                    .radio訪問介護費区分_5.Enabled = False
                    .radio訪問介護費区分_6.Enabled = False
                Else
                    .dateカレンダー.Visible = True
                End If

                ' From the cutoff billing month onward, the life-function addition uses the
                ' two-level radio panel; earlier months use the single checkbox. InvokeScreen2Data
                ' and s_set生活機能向上加算_デフォルト値 apply the same threshold.
                If FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) >= 201810 Then
                    .Pnl生活機能向上連携加算.Visible = True
                    .chk生活機能向上連携加算.Visible = False
                Else
                    .Pnl生活機能向上連携加算.Visible = False
                    .chk生活機能向上連携加算.Visible = True
                End If
                ' From the later cutoff month the service-manager reduction checkbox is disabled,
                ' and InvokeScreen2Data no longer records it.
                If FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) >= 201904 Then
                    .chkサービス提供責任者減算.Enabled = False
                End If
            End With
            mIs初期表示処理中 = True
            初期表示処理()
            mIs初期表示処理中 = False
        End Sub
        Public Overrides Sub クライアントForm_Nothing()
            クライアントForm = Nothing
        End Sub


        Public Overrides Function Getデータ_基本() As cデータ_基本
            ' Returns the shared data object that this popup and the base class both work on.
            Return Me.mData
        End Function

        Public Overrides Function Getフォーム_クライアント() As Form
            ' Returns the form created in the constructor, or Nothing after クライアントForm_Nothing.
            Return Me.クライアントForm
        End Function

        ''' <summary>
        ''' Rejects the entry when no treatment-improvement level is set, then when the specific
        ''' treatment-improvement requirements fail; both checks are inherited and run in that
        ''' order.
        ''' </summary>
        Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
            If Me.is介護職員処遇改善加算_算定値_未設定() Then
                Return False
            End If
            ' 加算項目精査_final
            If Me.is介護職員等特定処遇改善加算_算定要件NG() Then
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Asserts that an office was given, hands the caller a new empty errItems list, and
        ''' returns True.
        ''' </summary>
        Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo,
                                                    ByRef errItems As List(Of String)) As Boolean
            _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

            errItems = New List(Of String)
            Dim isOk As Boolean = True
            Dim sMsg As String = ""
            Dim a1サービス As c月間スケジュールA1_訪問型サービス = CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス)
            Return isOk
        End Function

#Region "   A1初期表示処理"
        '   初期表示処理
        Sub 初期表示処理()
            ' Fills the controls from the stored schedule while mIsScreen2Dataの処理中 is still True,
            ' so each Checked change below does not recalculate; the flag is cleared only at the
            ' end, before a single InvokeScreen2Data.
            With Me.クライアントForm
                ' Only the monthly screen restores the forced-monthly flag from the user's monthly
                ' data; the weekly screen starts with it off.
                If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                    mIs強制で月単位の算定 = 請求_利用者情報()._p予定または実績_月単位情報DBデータ.対象_A1_有無_強制月単位
                Else
                    mIs強制で月単位の算定 = False
                End If
                Dim a1サービス As c月間スケジュールA1_訪問型サービス = CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス)

                ' For 要支援１, classes Ⅲ and Ⅵ are cleared and disabled, and the restores below skip
                ' them for that level.
                If a1サービス._要介護度 = "要支援１" Then
                    .radio訪問介護費区分_3.Checked = False
                    .radio訪問介護費区分_3.Enabled = False
                    .radio訪問介護費区分_6.Checked = False
                    .radio訪問介護費区分_6.Enabled = False
                End If
                ' With an office set, the office defaults run first; while the guard is up, that
                ' call only stores the service-manager default and returns before touching any
                ' control.
                If a1サービス.FK_事業所 <> "" Then
                    Dim jj事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(a1サービス.FK_事業所)
                    クライアントForm_事業所選択後のデフォルト値を設定(jj事業所)
                End If
                .radio給付単位_１ヶ月.Checked = True ' 2015/10/1 初期は月単位

                ' The fee class is stored as text such as "(Ⅱ)", so its second character picks the
                ' button; "(短時間)" is matched by characters 2 to 4, which give "短時間".
                If "Ⅰ" = Mid(a1サービス._s訪問介護費区分, 2, 1) Then
                    .radio訪問介護費区分_1.Checked = True
                End If
                If "Ⅱ" = Mid(a1サービス._s訪問介護費区分, 2, 1) Then
                    .radio訪問介護費区分_2.Checked = True
                End If
                If "Ⅲ" = Mid(a1サービス._s訪問介護費区分, 2, 1) AndAlso a1サービス._要介護度 <> "要支援１" Then
                    .radio訪問介護費区分_3.Checked = True
                End If
                If "Ⅳ" = Mid(a1サービス._s訪問介護費区分, 2, 1) Then
                    .radio訪問介護費区分_4.Checked = True
                End If
                If "Ⅴ" = Mid(a1サービス._s訪問介護費区分, 2, 1) Then
                    .radio訪問介護費区分_5.Checked = True
                End If
                If "Ⅵ" = Mid(a1サービス._s訪問介護費区分, 2, 1) AndAlso a1サービス._要介護度 <> "要支援１" Then
                    .radio訪問介護費区分_6.Checked = True
                End If
                If "短時間" = Mid(a1サービス._s訪問介護費区分, 2, 3) Then
                    .radio訪問介護費区分_短時間サービス.Checked = True
                End If
                ' The first-visit addition comes from the stored value, the office list and the
                ' schedule's office.
                .chk初回加算.Checked = check初回加算_初期表示(a1サービス._s有無_初回加算, m初回加算事業所リスト, a1サービス.FK_事業所)
                ' The life-function default is looked up only when an office is set, because it is
                ' matched by office.
                If a1サービス.FK_事業所 <> "" Then
                    s_set生活機能向上加算_デフォルト値()
                End If
                ' Checked only when the stored reduction value converts to 2 through ToInt.
                .chkサービス提供責任者減算.Checked = (2 = ToInt(a1サービス._s有無_サービス提供責任者減算, False))
                ' サービス項目設定 A1___訪問型サービス
                If mData.スケジュールデータ.サービスコード = "" Then
                End If

                初期表示_共通(m提供票日付リスト)
                ' On the weekly screen, a stored Ⅳ, Ⅴ or Ⅵ, whose buttons are disabled there,
                ' falls back to class Ⅰ.
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    If .radio訪問介護費区分_4.Checked _
                    OrElse .radio訪問介護費区分_5.Checked _
                    OrElse .radio訪問介護費区分_6.Checked Then
                        .radio訪問介護費区分_1.Checked = True
                    End If
                End If
                ' The guard is cleared first so that this single recalculation actually runs.
                mIsScreen2Dataの処理中 = False
                InvokeScreen2Data()
            End With
            ' The office list is refreshed after the schedule data has been rebuilt.
            m事業所リスト.RefreshJigyosyoList()
        End Sub
#End Region

#Region "   A1_screen2Data"
        ''' <summary>
        ''' Reads the whole form into the A1 schedule object and recalculates. The guard makes calls
        ''' triggered by control changes inside this method return True at once. Any addition whose
        ''' control is off keeps its "1.なし" default.
        ''' </summary>
        Public Overrides Function InvokeScreen2Data() As Boolean
            If mIsScreen2Dataの処理中 Then Return True

            mIsScreen2Dataの処理中 = True
            ' Base-class processing runs first, inside the guard.
            MyBase.InvokeScreen2Data()
            Dim i日割_開始月 As Integer = 0
            Dim s開始時間 As String = ""
            Dim s区分 As String = ""
            Dim Is日割 As Boolean = False
            Dim i日割_終了月 As Integer = 0
            Dim s終了時間 As String = ""
            Dim s事前支援 As String
            Dim s訪問区分 As String
            Dim s看護体制 As String
            Dim s施設種類 As String

            Dim a1サービス As c月間スケジュールA1_訪問型サービス = mData.スケジュールデータ

            s事前支援 = "1.なし"
            s看護体制 = "1.なし"
            s訪問区分 = "1.なし"
            s施設種類 = ""

            With Me.クライアントForm
                ' OK is disabled while the form is being read.
                .btnOK.Enabled = False
                If .radio給付単位_１ヶ月.Checked Then  ' 月単位
                    Is日割 = False
                    ' When the insurance changes mid-month, choosing monthly units asks whether to
                    ' force monthly billing, but only if the monthly button has focus and initial
                    ' display is over. No switches to prorating; otherwise the monthly screen sets
                    ' the forced flag, which btnOK_Click_Extra later saves.
                    If Me.請求_利用者情報().保険証情報.Is月途中_予防_予防 OrElse Me.請求_利用者情報().保険証情報.Is月途中_事業_予防 Then
                        If Me.クライアントForm.radio給付単位_１ヶ月.Focused AndAlso mIs初期表示処理中 = False AndAlso
                            MsgBox("強制で「月単位」算定しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then ' 副作用メッセージ
                            ' Checking the prorating button raises its event, but the guard is up,
                            ' so that handler returns without recalculating.
                            .radio給付単位_日割り.Checked = True
                            Is日割 = True
                        Else
                            If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                                Me.mIs強制で月単位の算定 = True
                            End If
                        End If
                    End If
                End If
                ' Prorating takes the combo indexes as the day range and always clears the
                ' forced-monthly flag.
                If .radio給付単位_日割り.Checked Then ' 日割
                    Is日割 = True
                    i日割_開始月 = .cmb日割_開始日.SelectedIndex
                    i日割_終了月 = .cmb日割_終了日.SelectedIndex
                    ' 日割り
                    Me.mIs強制で月単位の算定 = False
                End If

                ' Reset to False, then set again for the per-count classes Ⅳ, Ⅴ, Ⅵ and short-time;
                ' if no class is checked, s区分 stays empty.
                CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス).Is回数タイプ = False
                If .radio訪問介護費区分_1.Checked Then s区分 = "(Ⅰ)"
                If .radio訪問介護費区分_2.Checked Then s区分 = "(Ⅱ)"
                If .radio訪問介護費区分_3.Checked Then s区分 = "(Ⅲ)"
                If .radio訪問介護費区分_4.Checked Then
                    s区分 = "(Ⅳ)"
                    CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス).Is回数タイプ = True
                End If
                If .radio訪問介護費区分_5.Checked Then
                    s区分 = "(Ⅴ)"
                    CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス).Is回数タイプ = True
                End If
                If .radio訪問介護費区分_6.Checked Then
                    s区分 = "(Ⅵ)"
                    CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス).Is回数タイプ = True
                End If
                If .radio訪問介護費区分_短時間サービス.Checked Then
                    s区分 = "(短時間)"
                    CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス).Is回数タイプ = True
                End If

                ' OK決定
                If .chk初回加算.Checked Then
                    s事前支援 = "2.あり"
                End If

                ' From the cutoff month the panel yields "3.加算Ⅰ" or "2.加算Ⅱ"; before it the
                ' checkbox yields "2.あり"; any other state keeps "1.なし".
                If FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) >= 201810 Then
                    If .rb生活機能向上連携加算_Ⅰ.Checked Then
                        s看護体制 = "3.加算Ⅰ"
                    End If
                    If .rb生活機能向上連携加算_Ⅱ.Checked Then
                        s看護体制 = "2.加算Ⅱ"
                    End If
                Else
                    If .chk生活機能向上連携加算.Checked Then
                        s看護体制 = "2.あり"
                    End If
                End If
                ' The reduction is recorded only for billing months before the later cutoff; from
                ' then on it stays "1.なし".
                If FCLib.fc.d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) < 201904 Then
                    If .chkサービス提供責任者減算.Checked Then
                        s訪問区分 = "2.あり"
                    End If
                End If

                ' Start and end times are taken only when they parse as dates, otherwise they stay
                ' empty.
                If DateJpModule.IsDate(.time開始時間.Text) Then
                    s開始時間 = 画面_text開始時間.Text
                End If

                If DateJpModule.IsDate(.time終了時間.Text) Then
                    s終了時間 = 画面_text終了時間.Text
                End If

            End With
            ' 画面値割当
            With a1サービス
                ._s訪問介護費区分 = s区分
                .Is日割タイプ = Is日割
                .日割_サービス開始日付 = i日割_開始月
                .日割_サービス終了日付 = i日割_終了月
                ' With start index 5 and end index 12 the count is 12 - 5 + 1 = 8; with start
                ' index 0 no day is added, so end index 12 gives 12.
                .日割_日数 = i日割_終了月 - i日割_開始月
                If i日割_開始月 > 0 Then
                    .日割_日数 += 1
                End If
                ._s有無_初回加算 = s事前支援
                ._s有無_サービス提供責任者減算 = s訪問区分
                ._s生活機能向上連携加算 = s看護体制
                ' The service code is reset to the empty s施設種類 on every pass.
                .サービスコード = s施設種類

                ' Checks whether a mid-month public-funding change conflicts with a monthly-amount
                ' service; the last argument is True only when the entry is neither per-count nor
                ' prorated. On a conflict the message goes to ErrMsg and the message label, and
                ' the unit count is blanked instead of rebuilding the schedule.
                Dim s公費種類_自立支援の温存 As String = ""
                ' 公費月単位=1なしの適用期間かを判定
                If f_Check公費月途中と月額サービス(請求_利用者情報(), .Is日割タイプ, Mid(mData.スケジュールデータ.サービス種類, 1, 2), "",
                             Not (CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス).Is回数タイプ Or Is日割)) Then
                    ' 問題なし
                Else
                    s公費種類_自立支援の温存 = f_Show公費が月途中と月額サービス_メッセージ(請求_利用者情報())
                End If
                If s公費種類_自立支援の温存 <> "" Then
                    .ErrMsg = s公費種類_自立支援の温存
                    With Me.クライアントForm
                        .lblMsg.Text = s公費種類_自立支援の温存
                        .lbl単位数.Text = ""
                        .picタイトル.Refresh()
                    End With
                Else
                    ' All OK
                    mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
                End If
            End With
            mIsScreen2Dataの処理中 = False
            Return True
        End Function
#End Region

#Region "   A1_screen2Data"
        ''' <summary>
        ''' The service-manager reduction default is stored even while the guard is up (from the
        ''' later cutoff it is empty); the control updates below run only outside InvokeScreen2Data
        ''' and initial display.
        ''' </summary>
        Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
            If FCLib.fc.d日付関係.西暦YM_Int(Me.mData.請求_利用者情報.請求年月_月初) >= 201904 Then
                mサービス提供責任者２級減算_デフォルト値 = ""
            Else
                mサービス提供責任者２級減算_デフォルト値 = jjV2.詳細_訪問型サービスA1_サービス提供責任者体制
            End If

            If mIsScreen2Dataの処理中 Then Exit Sub

            Dim a1サービス As c月間スケジュールA1_訪問型サービス = mData.スケジュールデータ
            Dim wIs事業所体制を無効 As Boolean

            ' 初回加算
            Me.クライアントForm.chk初回加算.Checked = check初回加算_事業所変更時(Me.クライアントForm.chk初回加算.Checked, m初回加算事業所リスト, a1サービス.FK_事業所)
            ' The assignment below reads as Enabled = (wIs事業所体制を無効 = False). Before the later
            ' cutoff month, the checkbox is therefore enabled when IsDebug_吹き出しで自社の事業所体制を無効にする is
            ' False, and disabled otherwise.
            wIs事業所体制を無効 = True
            If PropIni.IsDebug_吹き出しで自社の事業所体制を無効にする = False Then
                wIs事業所体制を無効 = False
            End If

            ' サービス提供責任者体制他
            With Me.クライアントForm
                If d日付関係.西暦YM_Int(Me.mData.請求_利用者情報.請求年月_月初) < 201904 Then
                    .chkサービス提供責任者減算.Enabled = wIs事業所体制を無効 = False
                End If
                ' The checkbox then follows the office default: it is checked when the default
                ' converts to 2.
                .chkサービス提供責任者減算.Checked = (2 = ToInt(mサービス提供責任者２級減算_デフォルト値, False))
            End With
            ' The life-function default is applied again only while the single checkbox is
            ' unchecked.
            If Me.クライアントForm.chk生活機能向上連携加算.Checked = False Then
                s_set生活機能向上加算_デフォルト値()
            End If

        End Sub
#End Region

#Region "   A1_Value_Changedイベント"
        ''' <summary>
        ''' Handles the two billing-unit buttons and the reduction checkbox. Only the newly checked
        ''' radio button goes on, so a switch causes one recalculation. Unchecking the reduction
        ''' while the office default converts to 2 and an office is set shows a notice, but the
        ''' change stays.
        ''' </summary>
        Private Sub クライアントForm_RadioButton_Changed(sender As Object, e As EventArgs)
            If TypeOf sender Is RadioButton Then
                Dim tVal As RadioButton = CType(sender, RadioButton)
                If tVal.Checked = False Then Exit Sub
            End If
            If mIsScreen2Dataの処理中 Then Exit Sub
            With Me.クライアントForm
                If sender.Equals(.chkサービス提供責任者減算) Then
                    If .chkサービス提供責任者減算.Checked = False Then
                        If 2 = ToInt(mサービス提供責任者２級減算_デフォルト値, False) Then
                            If mData.スケジュールデータ.FK_事業所 <> "" Then
                                ShowMsg("事業所情報の「サービス提供責任者体制(2.あり)」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                            End If
                        End If
                    End If
                End If

            End With
            InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End Sub

        ''' <summary>
        ''' Handles the fee classes, the day combos and the addition controls. It recalculates
        ''' before filtering out the unchecked radio button, so a switch runs it for both events.
        ''' The newly checked fee class then enables or disables the billing-unit controls.
        ''' </summary>
        Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)
            If mIsScreen2Dataの処理中 = False Then
                InvokeScreen2Data()
            End If
            If TypeOf sender Is RadioButton Then
                Dim tVal As RadioButton = CType(sender, RadioButton)
                If tVal.Checked = False Then Exit Sub
            End If
            With Me.クライアントForm
                If sender.Equals(.radio訪問介護費区分_4) _
                    OrElse sender.Equals(.radio訪問介護費区分_5) _
                    OrElse sender.Equals(.radio訪問介護費区分_6) _
                    OrElse sender.Equals(.radio訪問介護費区分_短時間サービス) Then
                    changeControl(False)
                ElseIf sender.Equals(.radio訪問介護費区分_1) _
                    OrElse sender.Equals(.radio訪問介護費区分_2) _
                    OrElse sender.Equals(.radio訪問介護費区分_3) Then
                    changeControl(True)
                End If
            End With

        End Sub

        ''' <summary>
        ''' e is True for classes Ⅰ to Ⅲ and False for the per-count classes. Disabling always
        ''' disables the day combos; enabling turns them back on only when prorating is selected, so
        ''' they stay off under monthly units.
        ''' </summary>
        Private Sub changeControl(ByVal e As Boolean)
            クライアントForm.pnl給付単位.Enabled = e
            If e = False OrElse (e = True AndAlso クライアントForm.radio給付単位_日割り.Checked = True) Then
                クライアントForm.cmb日割_開始日.Enabled = e
                クライアントForm.cmb日割_終了日.Enabled = e
            End If
            クライアントForm.lbl月単位情報.Visible = e
        End Sub

#End Region

#Region "   ValueChangedイベント処理"
        ''' <summary>
        ''' The reduction checkbox goes to the radio handler so that its notice check runs; all
        ''' other fee-class and addition controls go to the value handler.
        ''' </summary>
        Private Sub AddHandler_Sub()
            AddHandler クライアントForm.radio給付単位_１ヶ月.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler クライアントForm.radio給付単位_日割り.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
            AddHandler クライアントForm.radio訪問介護費区分_1.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.radio訪問介護費区分_2.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.radio訪問介護費区分_3.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.radio訪問介護費区分_4.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.radio訪問介護費区分_5.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.radio訪問介護費区分_6.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.radio訪問介護費区分_短時間サービス.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.cmb日割_開始日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.cmb日割_終了日.SelectedIndexChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.chk初回加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.chk生活機能向上連携加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.rb生活機能向上連携加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.rb生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.rb生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler クライアントForm.chkサービス提供責任者減算.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed

        End Sub

        '   TextChangedイベント
        Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
            ' Base handling runs first, then the recalculation runs unless the guard is up.
            MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
            If mIsScreen2Dataの処理中 Then Exit Sub
            InvokeScreen2Data()
        End Sub
        '   クリック
        Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
            MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
            ' Focus returns to the calendar after the base handling, then the data is recalculated
            ' unless the guard is up.
            sender.Focus()
            If mIsScreen2Dataの処理中 Then Exit Sub
            InvokeScreen2Data()
        End Sub
#End Region
        ' 各種定数プロパティー
        Private mサービス提供責任者２級減算_デフォルト値 As String
        ' 生活機能向上連携加算_デフォルト値設定
        Private Sub s_set生活機能向上加算_デフォルト値()
            ' Sets the life-function addition controls from existing entries for the same office,
            ' read from the weekly or monthly list according to the screen. From the cutoff month
            ' the none, Ⅱ and Ⅰ buttons are passed in that order; earlier, only the checkbox is
            ' passed, followed by Nothing slots and Integer.MinValue.
            Dim a1サービス As c月間スケジュールA1_訪問型サービス = CType(mData.スケジュールデータ, c月間スケジュールA1_訪問型サービス)
            Dim wクライアントform As f吹き出し_A1_訪問型サービス = Me.クライアントForm

            If FCLib.fc.d日付関係.西暦YM_Int(Me.請求_利用者情報().請求年月_月初) >= 201810 Then
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    '  生活機能向上加算_デフォルト値設定
                    mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(a1サービス.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A1_生活機能向上加算,
                                 wクライアントform.rb生活機能向上連携加算_なし, Nothing, wクライアントform.rb生活機能向上連携加算_Ⅱ, wクライアントform.rb生活機能向上連携加算_Ⅰ, Integer.MinValue)
                Else
                    '  生活機能向上加算_デフォルト値設定
                    mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(a1サービス.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A1_生活機能向上加算,
                                 wクライアントform.rb生活機能向上連携加算_なし, Nothing, wクライアントform.rb生活機能向上連携加算_Ⅱ, wクライアントform.rb生活機能向上連携加算_Ⅰ, Integer.MinValue)
                End If
            Else
                If データ_週間or月間 = en.吹き出し_週間or月間.週間 Then
                    mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(a1サービス.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A1_生活機能向上加算,
                                 wクライアントform.chk生活機能向上連携加算, Nothing, Nothing, Nothing, Integer.MinValue)
                Else
                    '  生活機能向上加算_デフォルト値設定
                    mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(a1サービス.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類A1_生活機能向上加算,
                                 wクライアントform.chk生活機能向上連携加算, Nothing, Nothing, Nothing, Integer.MinValue)
                End If
            End If
        End Sub

        ' 月単位の算定 区分を取得
        Private mIs強制で月単位の算定 As Boolean
        ''' <summary>
        ''' Raised only around 初期表示処理 in クライアントForm_Myプログラム開始; InvokeScreen2Data checks it to
        ''' suppress the forced-monthly question.
        ''' </summary>
        Private mIs初期表示処理中 As Boolean
        ''' <summary>
        ''' Runs on OK. On the monthly screen it writes the forced-monthly flag into the user's
        ''' monthly data, which 初期表示処理 reads back the next time the popup opens.
        ''' </summary>
        Public Overrides Sub btnOK_Click_Extra()
            If データ_週間or月間 = en.吹き出し_週間or月間.月間 Then
                Me.請求_利用者情報()._p予定または実績_月単位情報DBデータ.対象_A1_有無_強制月単位 = Me.mIs強制で月単位の算定
            End If
        End Sub
    End Class
