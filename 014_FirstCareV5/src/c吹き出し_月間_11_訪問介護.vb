' Drives the 訪問介護 balloon dialog for one monthly or weekly schedule entry. It creates the
' f吹き出し_11_訪問介護 form, copies its radio buttons, check boxes and combos into the c月間スケジュール11_訪問介護
' held in mData, and rebuilds the service-code combo from that data. The constructor keeps
' mIsScreen2Dataの処理中 True until 初期表示処理 finishes, so control events raised while loading do not
' trigger a recompute. After that, each relevant control change leads to InvokeScreen2Data, which
' writes the screen into the schedule, runs makeComboサービスコード and recomputes the schedule through
' クライアントForm_ComboBox_Changed. Office defaults loaded by s_set事業所情報デフォルト値 preselect controls and
' raise warnings, and IsDataOK and 事業所情報_プロパティ_確認 check the final combination.
Imports FCLib
Imports FcLicense.service.specific
Imports jigyosyoModel
Imports FirstCareV5.c吹き出し_月間_11_訪問介護.cサービスコード検索リスト
Partial Public Class c吹き出し_月間_11_訪問介護
    Inherits c吹き出し_画面_共通

    ''' <summary>
    ''' Shadows the base class's form field with the concrete form type, so its controls are
    ''' reachable; the 画面_ properties below hand those controls out through the base class's
    ''' overridable members.
    ''' </summary>
    Public Shadows WithEvents クライアントForm As f吹き出し_11_訪問介護

    ''' <summary>
    ''' Shared screen data: holds the schedule object being edited, the user's billing info and the
    ''' control list. Most methods read and write the schedule through its スケジュールデータ.
    ''' </summary>
    Public mData As c吹き出し_データ_共通
    ''' <summary>
    ''' Sized 0 to 31 in the constructor and indexed by day of month; index 0 is never set.
    ''' </summary>
    Private m提供票日付リスト() As Boolean  '利用票・提供表の指定日付はTrueになってる
    ''' <summary>
    ''' Offices passed in by the caller; used by the 初回加算 check both at first display and after an
    ''' office change.
    ''' </summary>
    Private m初回加算事業所リスト As List(Of String)
    ''' <summary>
    ''' Tooltip text for the service-code combo. It is set only when the constructor receives a
    ''' previous service code; otherwise it stays Nothing and no tooltip is shown.
    ''' </summary>
    Private mToolTipText_cmbサービスコード As String

    ''' <summary>
    ''' Suppression flag: while it is True, the change handlers return early and InvokeScreen2Data
    ''' does nothing, so control updates made by code do not start a recompute. It is set in the
    ''' constructor and cleared near the end of 初期表示処理.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean
    ''' <summary>
    ''' Office-level defaults loaded by s_set事業所情報デフォルト値. Their first character is compared with the
    ''' screen choices to preselect controls and to warn when the user departs from them.
    ''' </summary>
    Private m事業所加算_デフォルト値 As String
    Private m介護内容区分_通院等乗降介助_デフォルト値 As String
    Private m介護内容区分_身体介護_デフォルト値 As String
    Private m介護内容区分_生活援助_デフォルト値 As String
    Private mサービス提供責任者２級減算_デフォルト値 As String
    Private m日中の身体介護20分未満体制_デフォルト値 As String
    Private m共生型サービス_居宅_デフォルト値 As String
    Private m共生型サービス_重度訪問_デフォルト値 As String

    ''' <summary>
    ''' Last mouse position seen over the service-code combo, so the tooltip is shown again only
    ''' when the pointer actually moves.
    ''' </summary>
    Private mToolTipXY As Point
    ''' <summary>
    ''' Code and trimmed name of the last combo row picked, kept by クライアントForm_cmbサービスコード_選択 so
    ''' makeComboサービスコード can select a matching row again after the list is rebuilt.
    ''' </summary>
    Private m直前のサービスコード As String
    Private m直前のサービス名称 As String
    ''' <summary>
    ''' Name of the last pick with the code prefix removed but any text after '・' kept; used for
    ''' exact row matching.
    ''' </summary>
    Private mコンボ行選択用_サービス名称 As String

    ''' <summary>
    ''' Values 0 to 3 match the order of the items added in init共生型Combobox, so cmb共生型.SelectedIndex
    ''' can be compared with them directly.
    ''' </summary>
    Private Enum 共生型_体制値
        なし
        障害者居宅介護従業者
        重度訪問介護従業者
        指定重度訪問介護事業所
    End Enum

    ''' <summary>
    ''' Sets up the form and the shared data before anything is shown. Order matters: the flag is
    ''' raised first, the 共生型 combo is filled before handlers are attached, and mData is built after
    ''' them. It also copies the 提供票 day list and, when a previous code is given, prepares the combo
    ''' tooltip.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール11_訪問介護,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByRef i提供票_日付リスト() As Boolean,
                   i直前のサービスコード名称 As String,
                   i初回加算事業所リスト As List(Of String),
                   i中山間地域事業所リスト As List(Of String), i中山間地域利用者リスト As List(Of String),
                   iスケジュール内全事業所リスト As List(Of String),
                   Optional i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing,
                   Optional i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)

        ' Keeps all change handlers quiet until 初期表示処理 clears the flag.
        mIsScreen2Dataの処理中 = True

        ' The office list is limited by the first two characters of the schedule's service type.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid$(iスケジュールデータ.サービス種類, 1, 2)
        クライアントForm = New f吹き出し_11_訪問介護
        ' The form that was active before is saved, then this form becomes Run.クライアントForm.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm
        ' Filled before AddHandler_Sub runs, so setting SelectedIndex = 0 inside it does not reach
        ' クライアントForm_cmb共生型_Changed.
        init共生型Combobox()
        AddHandler_Sub()

        ' The control list passed in comes from the base class's CreateControlList.
        mData = New c吹き出し_データ_共通(Me.CreateControlList(), riyosyaInf, iスケジュールデータ, Nothing)
        If Not i月間スケジュール_リスト Is Nothing Then
            mData._月間スケジュール_リスト = i月間スケジュール_リスト
        End If
        If Not i週間スケジュール_リスト Is Nothing Then
            mData._週間スケジュール_リスト = i週間スケジュール_リスト
        End If

        m初回加算事業所リスト = i初回加算事業所リスト
        チェック用中山間地域事業所リスト = i中山間地域事業所リスト
        チェック用中山間地域利用者リスト = i中山間地域利用者リスト
        チェック用スケジュール内全事業所リスト = iスケジュール内全事業所リスト

        Dim i回数 As Integer = 0
        ' Indices 1 to 31 are copied one to one from the caller's list, which must therefore reach
        ' index 31. When no list is passed, every day stays False.
        ReDim m提供票日付リスト(31)
        If Not i提供票_日付リスト Is Nothing Then
            クライアントForm.dateカレンダー.Enabled = False        '提供票から呼ばれている場合は、日付を変更できない
            For i日 As Integer = 1 To 31
                m提供票日付リスト(i日) = i提供票_日付リスト(i日)
                If i提供票_日付リスト(i日) Then
                    ' Counts the days marked in the 提供票.
                    i回数 += 1
                End If
            Next
        End If
        If "" <> i直前のサービスコード名称 Then
            If 1 < i回数 Then
                ' The previous code is written into the schedule data only when more than one day
                ' is marked; with one day or none, the schedule keeps its own code. The code is
                ' stored without the '11' service-type prefix.
                iスケジュールデータ.サービスコード = i直前のサービスコード名称
            End If
            Dim iError As Integer
            Dim iErrMsg As String : iErrMsg = ""
            ' Looks up the previous code with the '11' prefix added. Only the error text it
            ' returns is used here, to build the combo tooltip.
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu_訪問介護専用("11" + i直前のサービスコード名称, iスケジュールデータ.訪問介護_実サービス時間数, iスケジュールデータ.サービス開始_日時, iスケジュールデータ.サービス終了_日時, iErrMsg, iError)
            Me.mToolTipText_cmbサービスコード = "前回の選択されていたサービスコード：" & "11" & i直前のサービスコード名称 & " " & iErrMsg
        End If

        With クライアントForm.cmbサービスコード
            ' Rows are drawn in a fixed-pitch font, and the open list is 440 pixels wide.
            .Font = New System.Drawing.Font("ＭＳ ゴシック", 9)
            .DropDownWidth = 440
        End With
    End Sub

    ''' <summary>
    ''' Each item carries display text and an internal key. The first item's key is the full text
    ''' '1.なし', while the others use the bare digit; InvokeScreen2Data stores that key as _s共生型.
    ''' </summary>
    Private Sub init共生型Combobox()
        With クライアントForm.cmb共生型
            .BeginUpdate()
            .Items.Add(New FCLib.cComboData("1.なし", "1.なし"))
            .Items.Add(New FCLib.cComboData("2.障害者居宅介護従業者基礎研修課程修了者等", "2"))
            .Items.Add(New FCLib.cComboData("3.重度訪問介護従業者養成研修修了者", "3"))
            .Items.Add(New FCLib.cComboData("4.指定重度訪問介護事業所", "4"))
            .SelectedIndex = 0
            .EndUpdate()
        End With
    End Sub

    Public Overrides ReadOnly Property 画面_base背景 As PictureBox
        Get
            Return Me.クライアントForm.base背景
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_picタイトル As PictureBox
        Get
            Return Me.クライアントForm.picタイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As Label
        Get
            Return Me.クライアントForm.lblサービス種類タイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_dateカレンダー As MyCalendar
        Get
            Return Me.クライアントForm.dateカレンダー
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
            Return Me.クライアントForm.time開始時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_text終了時間 As MyTime
        Get
            Return Me.クライアントForm.time終了時間
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl時間間隔 As Label
        Get
            Return Me.クライアントForm.lblDuration
        End Get
    End Property

    ''' <summary>
    ''' This screen has no start-day or end-day panel, so both of these properties return Nothing.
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
            Return Me.クライアントForm.lblMsg
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl単位数 As Label
        Get
            Return Me.クライアントForm.lbl単位数
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lbl事業所名称 As Label
        Get
            Return Me.クライアントForm.lbl事業所名称
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_OK_ボタン As Button
        Get
            Return Me.クライアントForm.btnOK
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_Cancel_ボタン As Button
        Get
            Return Me.クライアントForm.btnCancel
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_削除_ボタン As Button
        Get
            Return Me.クライアントForm.btn削除
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ツールチップ As ToolTip
        Get
            Return Me.クライアントForm.ToolTip1
        End Get
    End Property

    ''' <summary>
    ''' The region and 処遇改善 controls keep designer names such as CheckBox3 and RadioButton1; these
    ''' properties are the only place they are tied to their meaning.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_中山間地域事業所 As CheckBox
        Get
            Return Me.クライアントForm.CheckBox3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As Panel
        Get
            Return Me.クライアントForm.Panel2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_中山間地域利用者 As CheckBox
        Get
            Return Me.クライアントForm.CheckBox4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            Return Me.クライアントForm.RadioButton1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return Me.クライアントForm.RadioButton2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return Me.クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return Me.クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return Me.クライアントForm.RadioButton6
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅴ As RadioButton
        Get
            Return Me.クライアントForm.rb処遇改善加算Ⅴ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_なし As RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅰ As RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_Ⅰ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算_Ⅱ As RadioButton
        Get
            Return Me.クライアントForm.radio特定処遇改善加算_Ⅱ
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員等特定処遇改善加算 As Panel
        Get
            Return Me.クライアントForm.pnl特定処遇改善加算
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

    ''' <summary>
    ''' Casts the schedule data to the 訪問介護 type; any other type raises InvalidCastException.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return CType(Me.mData.スケジュールデータ, c月間スケジュール11_訪問介護)._週間データ用_曜日
        End Get
    End Property

    ''' <summary>
    ''' Builds a new schedule object for the given start and end. It copies the service code and
    ''' each 訪問介護 option from the current schedule data and takes the 処遇改善, 同一建物 and 特定処遇 values
    ''' from the base-class properties. The current schedule data is not changed.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, jjV2 As cCashJigyosyo) As c請求_基本
        Dim jSc As c月間スケジュール11_訪問介護 = Nothing

        Dim wClass As c月間スケジュール11_訪問介護 = Me.mData.スケジュールデータ
        jSc = New c月間スケジュール11_訪問介護(fc.ToInt(wClass.サービス種類),
                                                True,
                                                wClass.更新キー,
                                                jjV2,
                                                Me.mData.請求_利用者情報.公費リスト,
                                                サービス開始日時, サービス終了日時,
                                                wClass.サービスコード,
                                                wClass._sサービス区分,
                                                wClass._s特定事業所加算,
                                                wClass._s有無_2人訪問,
                                                wClass._s有無_緊急時訪問加算,
                                                wClass._s有無_初回加算,
                                                wClass.訪問介護_実サービス時間数,
                                                wClass._s有無_サービス提供責任者減算,
                                                wClass._s生活機能向上連携加算,
                                                wClass.Is中山間地域_事業所加算,
                                                wClass.Is中山間地域_利用者加算,
                                                加算_介護職員処遇改善加算,
                                                加算_同一建物居住減算_20人以上Or50人以上,
                                                wClass._s共生型,
                                                加算_介護職員等特定処遇改善加算)

        Return jSc
    End Function

    ''' <summary>
    ''' Runs when the form starts. Control setup comes first, then the weekly or monthly layout,
    ''' then the responsible-person reduction is disabled for billing months from 201904 on, and
    ''' finally 初期表示処理 runs. 西暦YM_Int gives year*100+month, so April 2019 is 201904.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            Me.InitContorols()

            If Me.データ_週間or月間 = fcLib.en.吹き出し_週間or月間.週間 Then
                Me.InitControls_週間()
            Else
                .dateカレンダー.Visible = True
            End If

            If fc.d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) >= 201904 Then
                .chkサービス提供責任者減算.Enabled = False
            End If

        End With

        初期表示処理()
    End Sub
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return Me.クライアントForm
    End Function

    ''' <summary>
    ''' Runs three checks in order, and the first one that reports a problem stops the save with
    ''' False. The last check may ask the user a question, so it runs only if the first two pass.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        If Me.is介護職員処遇改善加算_算定値_未設定() Then
            Return False
        End If
        If Me.is介護職員等特定処遇改善加算_算定要件NG Then
            Return False
        End If
        If Me.is介護職員等特定処遇改善加算_算定要件NG_特定事業所加算 Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns True only when the user cancels after being warned that 特定処遇 Ⅰ lacks the 特定事業所加算 it
    ''' needs. Every other path returns False, meaning no problem.
    ''' </summary>
    Private Function is介護職員等特定処遇改善加算_算定要件NG_特定事業所加算() As Boolean
        Dim s As String = "「介護職員等特定処遇改善加算Ⅰ」の算定には「特定事業所加算ⅠまたはⅡ」の算定および「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"

        ' There is nothing to check when the 特定処遇 panel is disabled or its value is なし.
        If Me.クライアントForm.pnl特定処遇改善加算.Enabled = False _
                OrElse cVal.Isなし(加算_介護職員等特定処遇改善加算) Then Return False

        ' There is also nothing to check unless 処遇改善加算 is calculated at level Ⅰ, Ⅱ or Ⅲ for the
        ' billing month.
        If c介護職員処遇改善加算_算定値.is算定(加算_介護職員処遇改善加算, 請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅰ) = False _
                AndAlso c介護職員処遇改善加算_算定値.is算定(加算_介護職員処遇改善加算, 請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅱ) = False _
                AndAlso c介護職員処遇改善加算_算定値.is算定(加算_介護職員処遇改善加算, 請求_利用者情報().請求年月_月初, c介護職員処遇改善加算_算定値.処遇改善加算_区分.加算Ⅲ) = False Then Return False

        Dim jSc As c月間スケジュール11_訪問介護
        jSc = Me.mData.スケジュールデータ

        ' Only 特定処遇 value 2 needs 特定事業所加算 value 2 or 3, which are '2.加算Ⅰ' and '3.加算Ⅱ' in the
        ' option strings set by InvokeScreen2Data. Example: '4.加算Ⅲ' gives 4, which is outside
        ' 2..3, so the user is asked.
        If fc.ToInt(加算_介護職員等特定処遇改善加算) = 2 Then
            If fc.ToInt(jSc._s特定事業所加算) < 2 OrElse fc.ToInt(jSc._s特定事業所加算) > 3 Then
                ' Cancel is the default button. OK means calculate anyway and returns False;
                ' Cancel returns True, so IsDataOK blocks the save.
                If MsgBox(String.Format("{0}{1}{2}{3}", s, vbCrLf, vbCrLf, "このまま算定しますか？"), MsgBoxStyle.OkCancel Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Ok Then
                    Return False
                Else
                    Return True
                End If
            End If
        End If
        Return False

    End Function

    ''' <summary>
    ''' Checks the selected service class against the office's 介護内容 flags and adds one message to
    ''' errItems for each conflict. It returns False if any conflict was found, and errItems is
    ''' always replaced by a new list.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        fc._Assert(Not iキャッシュ_データ Is Nothing, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)

        Dim r As Boolean = True
        Dim s事業所加算名称 As String
        s事業所加算名称 = Me.クライアントForm.lbl事業所加算.Text

        With CType(Me.mData.スケジュールデータ, c月間スケジュール11_訪問介護)
            With iキャッシュ_データ
                ' When all three flags are empty, the office has no restriction set and nothing is
                ' checked.
                If "" = Mid$(.詳細_H15_訪問介護_身体介護, 1, 1) AndAlso
                        "" = Mid$(.詳細_H15_訪問介護_生活援助, 1, 1) AndAlso
                        "" = Mid$(.詳細_H15_訪問介護_通院等乗降介助, 1, 1) Then
                    'OK
                Else
                    ' A flag whose first character is not '1' counts as not offered. 通院乗降
                    ' conflicts only with its own flag.
                    If "1" <> Mid$(.詳細_H15_訪問介護_通院等乗降介助, 1, 1) Then
                        If Me.クライアントForm.radioサービス区分_乗降.Checked Then
                            errItems.Add(Edit事業所プロパティMsg("通院乗降", "対応不可"))
                            r = False
                        End If
                    End If

                    ' 身体・生活 is a conflict only when neither 身体介護 nor 生活援助 is flagged '1'.
                    If "1" <> Mid$(.詳細_H15_訪問介護_身体介護, 1, 1) AndAlso "1" <> Mid$(.詳細_H15_訪問介護_生活援助, 1, 1) Then
                        If Me.クライアントForm.radioサービス区分_身体.Checked Then
                            errItems.Add(Edit事業所プロパティMsg("身体介護＆生活援助", "対応不可"))
                            r = False
                        End If
                    End If
                End If
            End With
        End With

        Return r
    End Function

    ''' <summary>
    ''' Shows the stored schedule on the form while the suppression flag is still set. It then
    ''' clears the flag and runs one full InvokeScreen2Data pass, so the schedule data and the combo
    ''' match the screen.
    ''' </summary>
    Sub 初期表示処理()
        Dim sc11 As c月間スケジュール11_訪問介護

        With クライアントForm
            sc11 = Me.mData.スケジュールデータ
            If "" <> sc11.FK_事業所 Then
                ' Office defaults must be loaded first, because the selections and warnings below
                ' compare against them.
                Me.s_set事業所情報デフォルト値(sc11.FK_事業所)
            End If
            ' Stored option strings start with their number, so the first character picks the
            ' control; for example, '3.加算Ⅱ' checks radio事業所加算_Ⅱ. With an empty value, no radio in
            ' the group is checked.
            .radioサービス区分_身体.Checked = ("1" = Mid$(sc11._sサービス区分, 1, 1))
            .radioサービス区分_乗降.Checked = ("2" = Mid$(sc11._sサービス区分, 1, 1))
            .chk2人訪問.Checked = ("2" = Mid$(sc11._s有無_2人訪問, 1, 1))
            .radio事業所加算_なし.Checked = "1" = Mid$(sc11._s特定事業所加算, 1, 1)
            .radio事業所加算_Ⅰ.Checked = "2" = Mid$(sc11._s特定事業所加算, 1, 1)
            .radio事業所加算_Ⅱ.Checked = "3" = Mid$(sc11._s特定事業所加算, 1, 1)
            .radio事業所加算_Ⅲ.Checked = "4" = Mid$(sc11._s特定事業所加算, 1, 1)
            .radio事業所加算_Ⅳ.Checked = "5" = Mid$(sc11._s特定事業所加算, 1, 1)
            ' The emergency-visit box is visible only on the 実績管理 tab.
            .chk緊急時訪問加算.Visible = (MajorNo = en.タブボタン_番号.実績管理)
            .chk緊急時訪問加算.Checked = ("2" = Mid$(sc11._s有無_緊急時訪問加算, 1, 1))
            ' The 初回加算 box is derived from the stored value, the caller's office list and the
            ' schedule's office.
            .chk初回加算.Checked = Me.check初回加算_初期表示(sc11._s有無_初回加算, Me.m初回加算事業所リスト, sc11.FK_事業所)
            .chk実サービス時間数の強制設定.Enabled = True
            .Button1.Enabled = False

            ' 0 minutes is shown as '---', and any other value is shown as the number. The text is
            ' drawn grey.
            .lbl実サービス時間数.Text = IIf(0 = sc11.訪問介護_実サービス時間数, "---", sc11.訪問介護_実サービス時間数)
            .lbl実サービス時間数.ForeColor = System.Drawing.Color.FromArgb(128, 128, 128)

            If "" <> sc11.FK_事業所 Then
                Me.s_set生活機能向上加算_デフォルト値()
            End If

            .chkサービス提供責任者減算.Checked = (2 = fc.ToInt(sc11._s有無_サービス提供責任者減算))

            クライアントForm.cmb共生型.SelectedIndex = 0
            If sc11._s共生型 <> String.Empty Then
                ' Stored values 1 to 4 map to indices 0 to 3. An empty value or any other value
                ' leaves index 0, which was set just above.
                Select Case fc.ToInt(sc11._s共生型)
                    Case 1
                        クライアントForm.cmb共生型.SelectedIndex = 0
                    Case 2
                        クライアントForm.cmb共生型.SelectedIndex = 1
                    Case 3
                        クライアントForm.cmb共生型.SelectedIndex = 2
                    Case 4
                        クライアントForm.cmb共生型.SelectedIndex = 3
                End Select
            End If

            ' The common part of the initial display receives the 提供票 day list.
            Me.初期表示_共通(Me.m提供票日付リスト)

            '対象＿同一建物居住減算20人以上(Label・表示/非表示用) 1.なし 2.あり 3.（不明、デフォルト）
            Me.加算_同一建物居住減算 = (2 = fc.ToInt(sc11.対象_XX_同一建物居住減算))

            ' The combo is built once while the flag is still True. The flag is then cleared so
            ' InvokeScreen2Data really runs, copying all controls into the schedule and rebuilding
            ' the combo again.
            makeComboサービスコード(.time開始時間.Text, .time終了時間.Text)
            mIsScreen2Dataの処理中 = False
            Call InvokeScreen2Data()
        End With
        ' The office list is refreshed last, after the schedule data reflects the screen.
        m事業所リスト.RefreshJigyosyoList()

    End Sub

    ''' <summary>
    ''' Copies the screen into the schedule data, then rebuilds the service-code combo and
    ''' recomputes the schedule. It returns True at once when the base class's flag or this class's
    ''' flag shows a pass is already running, which stops the handlers fired by its own control
    ''' updates from recursing. It returns False only when 特定事業所加算 Ⅰ is combined with the
    ''' responsible-person reduction.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If IsScreen2Dataの処理中 Then
            Return True
        End If
        If mIsScreen2Dataの処理中 Then
            Return True
        End If
        mIsScreen2Dataの処理中 = True

        ' The base class's own screen-to-data step runs first.
        MyBase.InvokeScreen2Data()

        Dim sTime開始 As String = ""
        Dim s施設区分 As String
        Dim sTime終了 As String = ""
        s施設区分 = ""    '1:身体  2:通院乗降
        Dim s事業所加算 As String
        Dim s共生型 As String
        Dim s2人訪問 As String
        Dim s生活機能向上連携加算 As String
        Dim s緊急時訪問加算 As String
        Dim s初回加算 As String
        Dim sサービス提供責任者減算 As String

        Dim i訪問介護_実サービス時間数 As Integer
        Dim sサービスコード As String
        Dim sサービス名称 As String

        Dim v月間 As c月間スケジュール11_訪問介護 = Me.mData.スケジュールデータ

        ' These are the defaults for unchecked boxes. Every option is stored as 'number.label',
        ' and this file reads only the leading digit or fc.ToInt of the value.
        s事業所加算 = ""
        s2人訪問 = "1.非該当"
        s初回加算 = "1.なし"
        s緊急時訪問加算 = "1.非該当"
        s生活機能向上連携加算 = "1.なし"
        sサービス提供責任者減算 = "1.非該当"
        s共生型 = "1.なし"
        i訪問介護_実サービス時間数 = 0
        sサービスコード = ""
        sサービス名称 = ""

        With Me.クライアントForm
            ' OK stays disabled while the data is rebuilt; this method does not enable it again.
            .btnOK.Enabled = False
            ' With neither radio checked, the class stays empty, and makeComboサービスコード reports it
            ' as not selected.
            If .radioサービス区分_身体.Checked Then s施設区分 = "1.身体・生活"
            If .radioサービス区分_乗降.Checked Then s施設区分 = "2.通院乗降" : sTime終了 = sTime開始

            If .radio事業所加算_なし.Checked Then s事業所加算 = "1.なし"
            If .radio事業所加算_Ⅰ.Checked Then s事業所加算 = "2.加算Ⅰ"
            If .radio事業所加算_Ⅱ.Checked Then s事業所加算 = "3.加算Ⅱ"
            If .radio事業所加算_Ⅲ.Checked Then s事業所加算 = "4.加算Ⅲ"
            If .radio事業所加算_Ⅳ.Checked Then s事業所加算 = "5.加算Ⅳ"

            If .chk2人訪問.Checked Then s2人訪問 = "2.該当"
            If .chk緊急時訪問加算.Checked Then s緊急時訪問加算 = "2.該当"
            If .chk初回加算.Checked Then s初回加算 = "2.あり"

            ' The stored numbers are the reverse of the labels: 加算Ⅰ is stored as '3' and 加算Ⅱ as
            ' '2'.
            If .rb生活機能向上連携加算_Ⅰ.Checked Then s生活機能向上連携加算 = "3.加算Ⅰ"
            If .rb生活機能向上連携加算_Ⅱ.Checked Then s生活機能向上連携加算 = "2.加算Ⅱ"

            '2019年度改正で削除
            If fc.d日付関係.西暦YM_Int(請求_利用者情報().請求年月_月初) < 201904 Then
                ' From billing month 201904 on, the reduction is always stored as '1.非該当',
                ' whatever the box shows.
                If .chkサービス提供責任者減算.Checked Then sサービス提供責任者減算 = "2.該当"
            End If

            ' Stores the combo item's key: '1.なし', '2', '3' or '4'.
            If Not .cmb共生型.SelectedItem Is Nothing Then
                s共生型 = CType(.cmb共生型.SelectedItem, FCLib.cComboData).内部キー
            End If

            i訪問介護_実サービス時間数 = fc.ToInt(.lbl実サービス時間数.Text)
            If Not Me.クライアントForm.cmbサービスコード.SelectedItem Is Nothing Then

                Dim itemD As FCLib.cComboData = Me.クライアントForm.cmbサービスコード.SelectedItem

                sサービスコード = itemD.内部キー
                ' Position 8 is the first character after the '11', the four-character item code
                ' and the space that makeComboサービスコード puts in front of each name.
                sサービス名称 = Mid$(itemD.表示テキスト情報(0).表示テキスト, 8)
            End If
            ' Times that are not valid dates stay as empty strings.
            If IsDate(.time開始時間.Text) Then
                sTime開始 = Me.画面_text開始時間.Text
            End If
            If IsDate(.time終了時間.Text) Then
                sTime終了 = Me.画面_text終了時間.Text
            End If
        End With

        v月間._sサービス区分 = s施設区分
        ' For 通院乗降 the end date-time is set equal to the start; the end-time box is hidden for
        ' this class.
        v月間.Is通院乗降 = ("2" = Mid$(s施設区分, 1, 1))
        If v月間.Is通院乗降 Then
            v月間.サービス終了_日時 = v月間.サービス開始_日時
        End If

        v月間._s特定事業所加算 = s事業所加算
        v月間._s有無_2人訪問 = s2人訪問
        v月間._s有無_緊急時訪問加算 = s緊急時訪問加算
        v月間._s有無_初回加算 = s初回加算
        v月間._s生活機能向上連携加算 = s生活機能向上連携加算
        v月間._s有無_サービス提供責任者減算 = sサービス提供責任者減算
        v月間._s共生型 = s共生型
        v月間.訪問介護_実サービス時間数 = i訪問介護_実サービス時間数
        v月間.サービスコード = sサービスコード
        v月間.サービス名称 = sサービス名称

        ' 特定事業所加算 Ⅰ and the responsible-person reduction cannot be combined. The user is told, the
        ' flag is released and the combo is left as it was.
        If fc.ToInt(v月間._s特定事業所加算) = 2 Then
            If fc.ToInt(v月間._s有無_サービス提供責任者減算) = 2 Then
                MsgBox("「特定事業所加算」が 2.加算Ⅰ のときは「サービス提供者減算」をチェックできません")
                クライアントForm.btnOK.Enabled = False
                mIsScreen2Dataの処理中 = False
                Return False
            End If
        End If

        ' A set actual-service time overrides the end time used for the code list. For example, a
        ' start of 10:00 with 45 minutes gives 10:45, whatever the end box says.
        If IsDate(sTime開始) Then
            If 0 < i訪問介護_実サービス時間数 Then
                sTime終了 = fc.d日付関係.時間HM(DateAdd(DateInterval.Minute, i訪問介護_実サービス時間数, DateJp.CDate(sTime開始)))
            End If
        End If

        ' Called while the flag is still True, so setting SelectedIndex inside it does not trigger
        ' クライアントForm_ComboBox_Changed.
        makeComboサービスコード(sTime開始, sTime終了)
        mIsScreen2Dataの処理中 = False

        ' With the flag cleared, the handler is called directly to store the selected code and
        ' recompute the schedule; it does not use its sender or e.
        If Not Me.クライアントForm.cmbサービスコード.SelectedItem Is Nothing Then
            クライアントForm_ComboBox_Changed(Nothing, Nothing)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Validates the inputs a code lookup needs, writes the first missing one to lblMsg and stops.
    ''' Otherwise it asks Ver4対応_サービスコード for the candidate codes, refills the combo and chooses the
    ''' row to select. The unit label is cleared first in every case.
    ''' </summary>
    Private Sub makeComboサービスコード(ByVal i開始時間Str As String, ByVal i終了時間Str As String)
        With Me.クライアントForm
            .lbl単位数.Text = ""

            If "" = Me.mData.スケジュールデータ.FK_事業所 Then
                .lblMsg.Text = "事業所を指定してください"
                Exit Sub
            End If

            ' Weekly mode needs at least one selected weekday button; monthly mode needs at least
            ' one day from 1 to 31 in the calendar list.
            If データ_週間or月間 = fcLib.en.吹き出し_週間or月間.週間 Then
                Dim iセット済 As Boolean = False
                For Each v曜日ボタン As MyButton In Me.画面_曜日ボタン
                    If IsNothing(v曜日ボタン) Then
                    Else
                        If v曜日ボタン._MyIs選択状態 Then
                            iセット済 = True
                            Exit For
                        End If
                    End If
                Next
                If iセット済 = False Then
                    .lblMsg.Text = "曜日を指定してください"
                    Exit Sub
                End If
            Else
                Dim iセット済 As Boolean = False
                For i As Integer = 1 To 31
                    If Me.カレンダ_日付List(i) Then
                        iセット済 = True
                    End If
                Next
                If iセット済 = False Then
                    .lblMsg.Text = "日付を指定してください"
                    Exit Sub
                End If
            End If

            ' The end time is optional only for 通院乗降. A time error empties the list, while the
            ' earlier office and day errors leave it unchanged.
            If (Not IsDate(i開始時間Str)) OrElse (Not (Me.mData.スケジュールデータ.Is通院乗降 Or IsDate(i終了時間Str))) Then
                If Not IsDate(i開始時間Str) Then
                    .lblMsg.Text = "開始時間を指定してください"
                Else
                    .lblMsg.Text = "終了時間を指定してください"
                End If

                .cmbサービスコード.Items.Clear()
                Exit Sub
            End If

            If (Not Me.クライアントForm.radioサービス区分_乗降.Checked) AndAlso (Not Me.クライアントForm.radioサービス区分_身体.Checked) Then
                .lblMsg.Text = "サービス区分を選択してください"
                .cmbサービスコード.Items.Clear()
                Exit Sub
            End If

            Dim iTime As Long = 0

            If Not Me.mData.スケジュールデータ.Is通院乗降 Then
                iTime = DateDiff(DateInterval.Minute, DateJp.CDate(i開始時間Str), DateJp.CDate(i終了時間Str))

            End If

            .lblMsg.Text = ""

            With CType(Me.mData.スケジュールデータ, c月間スケジュール11_訪問介護)
                Dim msサービス名称() As String = {}
                Dim msサービスJコード() As String = {}
                Dim mIndex As Integer = -1
                Dim sErrMsg As String = ""

                ' The schedule's error text is reset here. It is set again below only if the
                ' lookup reports an error or no row ends up selected.
                .ErrMsg = ""

                Dim b2人訪問 As Boolean
                b2人訪問 = ("2" = Mid$(._s有無_2人訪問, 1, 1))

                Dim _sサービス提供責任者減算体制がある As Boolean
                _sサービス提供責任者減算体制がある = (2 = fc.ToInt(._s有無_サービス提供責任者減算))

                Dim s同一建物居住減算 As String
                s同一建物居住減算 = 加算_同一建物居住減算_20人以上Or50人以上

                ' Both times are placed on the first day of the calendar's default month.
                Dim d月初 As System.DateTime = DateSerial(fc.d日付関係.西暦Y_Int(Me.クライアントForm.dateカレンダー._Myデフォルト年月), fc.d日付関係.西暦M_Int(Me.クライアントForm.dateカレンダー._Myデフォルト年月), 1)
                Dim d開始時間 As System.DateTime = d月初
                Dim d終了時間 As System.DateTime = d月初
                ' The times are compared as text. When the start sorts after the end, as with
                ' '23:00' and '01:00', the end moves to day 2 so the span crosses midnight.
                If i開始時間Str > i終了時間Str Then
                    d終了時間 = DateSerial(fc.d日付関係.西暦Y_Int(d月初), fc.d日付関係.西暦M_Int(d月初), 2)
                End If
                d開始時間 = DateJp.CDate(fc.d日付関係.西暦YMD(d開始時間) & " " & i開始時間Str)
                d終了時間 = DateJp.CDate(fc.d日付関係.西暦YMD(d終了時間) & " " & i終了時間Str)

                Dim ihit As Integer
                ' Returns parallel name and code arrays, the index of the row matching the passed
                ' code (negative when there is none) and an error text. It is given the schedule's
                ' own code, or the last picked code when the schedule has none.
                Ver4対応_サービスコード.Get_11_ServiceCodeList(._sサービス区分,
                                                                IIf("" <> .サービスコード, .サービスコード, Me.m直前のサービスコード),
                                                                b2人訪問, ._s特定事業所加算,
                                                                _sサービス提供責任者減算体制がある, Me.m日中の身体介護20分未満体制_デフォルト値,
                                                                2 = fc.ToInt(._s有無_緊急時訪問加算), d開始時間, d終了時間,
                                                                msサービス名称, msサービスJコード, mIndex, sErrMsg)
                ihit = mIndex
                タイトル_サービスコードと名称 = ""

                With Me.クライアントForm.cmbサービスコード

                    Dim icombo前回選択 As Integer = -1

                    ' A direct hit from the lookup wins. Otherwise the first row whose full name
                    ' equals the last picked name is taken.
                    If 0 <= ihit Then
                        icombo前回選択 = ihit
                    Else
                        '前回の選択を再度選択（前回の事業所には存在しない場合は無視）
                        For i As Integer = 0 To msサービス名称.Length - 1
                            If mコンボ行選択用_サービス名称 = msサービス名称(i) Then
                                icombo前回選択 = i
                                Exit For
                            End If
                        Next
                    End If

                    .Visible = False    'チラツキ防止
                    .BeginUpdate()
                    Dim o As ComboBox.ObjectCollection = .Items
                    o.Clear()
                    ' Rows with an empty code are skipped. Each row shows '11', the code, a space
                    ' and the name, and keeps the bare code as its key.
                    For i As Integer = 0 To msサービスJコード.Length - 1
                        If "" <> msサービスJコード(i) Then
                            Dim iData As New fcLib.cComboData("11" & msサービスJコード(i) & " " & msサービス名称(i), msサービスJコード(i))
                            o.Add(iData)

                            ' The row name is cut before '・' for matching.
                            Dim is前回選択 As String = msサービス名称(i)
                            If 0 < InStr(is前回選択, "・") Then
                                is前回選択 = Mid$(is前回選択, 1, InStr(is前回選択, "・") - 1)
                            End If
                            ' An exact match on the last picked name settles the selection: the
                            ' remaining rows are added without further matching and the loop ends.
                            If mコンボ行選択用_サービス名称 = is前回選択 Then
                                icombo前回選択 = i

                                For j As Integer = (i + 1) To msサービスJコード.Length - 1
                                    Dim iData_1 As New fcLib.cComboData("11" & msサービスJコード(j) & " " & msサービス名称(j), msサービスJコード(j))
                                    o.Add(iData_1)
                                Next
                                Exit For
                            End If

                            ' This is a looser match against the previous name. '介護' and '援助' are
                            ' removed, the text is cut at '(' and trailing ideographic spaces are
                            ' trimmed, so '身体1' and '身体介護1' both become '身体1'.
                            Dim s漢字 As String = f_trimRight漢字空白(fc.s文字関係.Mid_指定文字直前まで(Replace(Replace(is前回選択, "介護", ""), "援助", ""), "("))

                            Dim s漢字_前回 As String = f_trimRight漢字空白(fc.s文字関係.Mid_指定文字直前まで(Replace(Replace(m直前のサービス名称, "介護", ""), "援助", ""), "("))
                            If (-1 = icombo前回選択) AndAlso (s漢字 = s漢字_前回) Then
                                icombo前回選択 = i
                            Else
                                ' If that fails, '体' and '活' are removed as well. Only the first
                                ' matching row counts, because icombo前回選択 must still be -1.
                                s漢字 = f_trimRight漢字空白(fc.s文字関係.Mid_指定文字直前まで(Replace(Replace(s漢字, "体", ""), "活", ""), "("))
                                s漢字_前回 = f_trimRight漢字空白(fc.s文字関係.Mid_指定文字直前まで(Replace(Replace(s漢字_前回, "体", ""), "活", ""), "("))
                                If (-1 = icombo前回選択) AndAlso (s漢字 = s漢字_前回) Then
                                    icombo前回選択 = i
                                End If
                            End If

                        End If
                    Next

                    ' Selection order: the only row when the lookup had no hit, then the lookup's
                    ' hit, then the remembered-name match. When none of these applies, nothing is
                    ' selected.
                    If (.Items.Count = 1) AndAlso (0 > mIndex) Then
                        mIndex = 0
                    ElseIf 0 <= ihit Then
                        mIndex = ihit
                    Else
                        If 0 <= icombo前回選択 Then mIndex = icombo前回選択
                    End If
                    ' Setting SelectedIndex raises SelectedIndexChanged, and
                    ' クライアントForm_cmbサービスコード_選択 then records this row as the last pick.
                    If 0 <= mIndex Then .SelectedIndex = mIndex

                    .EndUpdate()
                    .Visible = True
                End With
                ' An empty selection is reported as an error and replaces any message from the
                ' lookup.
                If mIndex < 0 Then
                    sErrMsg = "サービス項目を選択してください"
                End If

                If sErrMsg <> "" Then
                    .ErrMsg = sErrMsg
                    クライアントForm.lblMsg.Text = sErrMsg
                End If
            End With
        End With
    End Sub

    Private Function f_trimRight漢字空白(ByVal s As String) As String
        Dim s作業 As String = s
        For i As Integer = Len(s) To 1 Step -1
            If ChrW(&H3000) <> Mid$(s作業, i, 1) Then
                Return Mid$(s作業, 1, i)
            End If
        Next
        Return s作業
    End Function

    ''' <summary>
    ''' Loads the office's defaults from the cache by key. From billing month 201904 on, the
    ''' responsible-person default is cleared, so it no longer checks the box or triggers the
    ''' warning.
    ''' </summary>
    Private Sub s_set事業所情報デフォルト値(ByVal iFK_事業所 As String)
        With mCashManager.Get_サービス事業所情報_PK_Key(iFK_事業所)
            Me.m事業所加算_デフォルト値 = .詳細_訪問介護_事業所加算
            m介護内容区分_身体介護_デフォルト値 = .詳細_H15_訪問介護_身体介護
            m介護内容区分_生活援助_デフォルト値 = .詳細_H15_訪問介護_生活援助
            m介護内容区分_通院等乗降介助_デフォルト値 = .詳細_H15_訪問介護_通院等乗降介助

            If fc.d日付関係.西暦YM_Int(Me.mData.請求_利用者情報.請求年月_月初) >= 201904 Then
                mサービス提供責任者２級減算_デフォルト値 = ""
            Else
                Me.mサービス提供責任者２級減算_デフォルト値 = .詳細_訪問介護_サービス提供責任者体制
            End If

            m日中の身体介護20分未満体制_デフォルト値 = .詳細_訪問介護_日中の身体介護20分未満体制

            Me.m共生型サービス_居宅_デフォルト値 = .詳細_訪問介護_共生型サービス_居宅
            Me.m共生型サービス_重度訪問_デフォルト値 = .詳細_訪問介護_共生型サービス_重度訪問
        End With
    End Sub
    ''' <summary>
    ''' Called after an office is picked. It loads the office defaults and unlocks the 特定事業所加算
    ''' radios. For this service type's own-company office, it takes 特定事業所加算 from the 実績 data and
    ''' locks the radios. While the flag is set it stops before changing any selection; otherwise it
    ''' applies the defaults.
    ''' </summary>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Call Me.s_set事業所情報デフォルト値(jjV2.PK_サービス事業者)

        With クライアントForm
            .radio事業所加算_なし.Enabled = True
            .radio事業所加算_Ⅰ.Enabled = True
            .radio事業所加算_Ⅱ.Enabled = True
            .radio事業所加算_Ⅲ.Enabled = True
            .radio事業所加算_Ⅳ.Enabled = True

            '2019年度改正で、体制情報がなくなった
            If fc.d日付関係.西暦YM_Int(Me.mData.請求_利用者情報.請求年月_月初) < 201904 Then
                .chkサービス提供責任者減算.Enabled = True
            Else
                .chkサービス提供責任者減算.Enabled = False
            End If

            Dim sc11 As c月間スケジュール11_訪問介護 = Me.mData.スケジュールデータ
            ' Own-company check: the office that mCashManager returns for this service type must
            ' be non-empty and equal to the picked office.
            If "" <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(fc.ToInt(sc11.サービス種類)) _
                    AndAlso jjV2.PK_サービス事業者 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(fc.ToInt(sc11.サービス種類)) Then
                ' The lookup date is the schedule start, except in monthly mode with a start but
                ' no end, where the first day of the billing month is used.
                Dim sc11_日付 As System.DateTime = sc11.サービス開始_日時
                If データ_週間or月間 = fcLib.en.吹き出し_週間or月間.週間 OrElse mAdo.isNullDate(sc11.サービス開始_日時) Then
                ElseIf Not mAdo.isNullDate(sc11.サービス終了_日時) Then
                Else
                    sc11_日付 = Me.mData.請求_利用者情報.請求年月_月初
                End If
                Dim s As String
                s = mCashManager.GetJissekiJisyo_Inf_11_特定事業所加算(sc11_日付)
                ' A value whose number is below 1 keeps the office default.
                If 1 <= fc.ToInt(s) Then
                    Me.m事業所加算_デフォルト値 = s
                End If

                ' The radios are locked unless the PropIni debug setting turns the lock off.
                Dim b自社情報の変更を禁止する As Boolean = True
                If PropIni.IsDebug_吹き出しで自社の事業所体制を無効にする = True Then
                    b自社情報の変更を禁止する = False
                End If
                .radio事業所加算_なし.Enabled = Not b自社情報の変更を禁止する
                .radio事業所加算_Ⅰ.Enabled = Not b自社情報の変更を禁止する
                .radio事業所加算_Ⅱ.Enabled = Not b自社情報の変更を禁止する
                .radio事業所加算_Ⅲ.Enabled = Not b自社情報の変更を禁止する
                .radio事業所加算_Ⅳ.Enabled = Not b自社情報の変更を禁止する

                '2019年度改正で、体制情報がなくなった
                If fc.d日付関係.西暦YM_Int(Me.mData.請求_利用者情報.請求年月_月初) < 201904 Then
                    .chkサービス提供責任者減算.Enabled = Not b自社情報の変更を禁止する
                End If

            End If

            ' During loading, the stored choices are kept instead of the defaults.
            If Me.mIsScreen2Dataの処理中 Then Exit Sub

            If "1" = Mid$(Me.m事業所加算_デフォルト値, 1, 1) Then .radio事業所加算_なし.Checked = True
            If "2" = Mid$(Me.m事業所加算_デフォルト値, 1, 1) Then .radio事業所加算_Ⅰ.Checked = True
            If "3" = Mid$(Me.m事業所加算_デフォルト値, 1, 1) Then .radio事業所加算_Ⅱ.Checked = True
            If "4" = Mid$(Me.m事業所加算_デフォルト値, 1, 1) Then .radio事業所加算_Ⅲ.Checked = True
            If "5" = Mid$(Me.m事業所加算_デフォルト値, 1, 1) Then .radio事業所加算_Ⅳ.Checked = True

            ' Class defaults: 通院乗降 is chosen only when it alone is flagged '1', and 身体・生活 whenever
            ' 通院乗降 is not flagged. When 通院乗降 and another class are both flagged, the current
            ' choice is kept.
            If "1" = Mid$(Me.m介護内容区分_通院等乗降介助_デフォルト値, 1, 1) AndAlso
                    ("1" <> Mid$(Me.m介護内容区分_身体介護_デフォルト値, 1, 1)) AndAlso
                    ("1" <> Mid$(Me.m介護内容区分_生活援助_デフォルト値, 1, 1)) Then
                .radioサービス区分_乗降.Checked = True
            ElseIf "1" <> Mid$(Me.m介護内容区分_通院等乗降介助_デフォルト値, 1, 1) Then
                .radioサービス区分_身体.Checked = True
            End If

            .chk初回加算.Checked = Me.check初回加算_事業所変更時(.chk初回加算.Checked, Me.m初回加算事業所リスト, sc11.FK_事業所)

            ' The box follows the default exactly, so any manual setting is overwritten when the
            ' office changes.
            .chkサービス提供責任者減算.Checked = (2 = fc.ToInt(Me.mサービス提供責任者２級減算_デフォルト値))
            ' 生活機能向上 defaults are applied only when none of its radios is checked.
            If ("" <> sc11.FK_事業所) AndAlso
                    (Not .rb生活機能向上連携加算_なし.Checked AndAlso
                    Not .rb生活機能向上連携加算_Ⅰ.Checked AndAlso
                    Not .rb生活機能向上連携加算_Ⅱ.Checked) Then
                Me.s_set生活機能向上加算_デフォルト値()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The time-edit button can be used only while the force box is checked.
    ''' </summary>
    Private Sub クライアントForm_chk実サービス時間数の強制設定Click(sender As Object, e As EventArgs)
        With クライアントForm
            .Button1.Enabled = .chk実サービス時間数の強制設定.Checked
        End With
    End Sub

    ''' <summary>
    ''' Handles the class radios, the 特定事業所加算 radios and the reduction check box. Switching a radio
    ''' raises two events, and the one for the radio being unchecked is ignored. The check box is
    ''' not a RadioButton, so both of its states get through.
    ''' </summary>
    Private Sub クライアントForm_RadioButton_Changed(ByVal sender As Object, ByVal e As EventArgs)

        If TypeOf sender Is RadioButton Then
            If Not CType(sender, RadioButton).Checked Then
                Exit Sub
            End If
        End If

        With クライアントForm
            ' The layout is updated even during loading: 通院乗降 hides the end time, the duration and
            ' 2人訪問.
            .lblFrom.Visible = Not .radioサービス区分_乗降.Checked
            .lblDuration.Visible = Not .radioサービス区分_乗降.Checked
            .time終了時間.Visible = Not .radioサービス区分_乗降.Checked
            .chk2人訪問.Visible = Not .radioサービス区分_乗降.Checked
        End With

        If Me.mIsScreen2Dataの処理中 Then Exit Sub

        ' Leaving 通院乗降 for 身体・生活 clears the end time, which had been set equal to the start.
        If Me.mData.スケジュールデータ.Is通院乗降 Then
            If Me.クライアントForm.radioサービス区分_身体.Checked Then
                Me.クライアントForm.time終了時間.Text = ""
            End If
        End If
        With Me.クライアントForm
            ' Warns only for the radio that raised the event, only when its number differs from
            ' the office default, and only when an office is set.
            If (sender.Equals(.radio事業所加算_なし) AndAlso .radio事業所加算_なし.Checked AndAlso "1" <> Mid$(Me.m事業所加算_デフォルト値, 1, 1)) _
                    OrElse (sender.Equals(.radio事業所加算_Ⅰ) AndAlso .radio事業所加算_Ⅰ.Checked AndAlso "2" <> Mid$(Me.m事業所加算_デフォルト値, 1, 1)) _
                    OrElse (sender.Equals(.radio事業所加算_Ⅱ) AndAlso .radio事業所加算_Ⅱ.Checked AndAlso "3" <> Mid$(Me.m事業所加算_デフォルト値, 1, 1)) _
                    OrElse (sender.Equals(.radio事業所加算_Ⅲ) AndAlso .radio事業所加算_Ⅲ.Checked AndAlso "4" <> Mid$(Me.m事業所加算_デフォルト値, 1, 1)) _
                    OrElse (sender.Equals(.radio事業所加算_Ⅳ) AndAlso .radio事業所加算_Ⅳ.Checked AndAlso "5" <> Mid$(Me.m事業所加算_デフォルト値, 1, 1)) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「特定事業所加算(" & Me.m事業所加算_デフォルト値 & ")」と異なる値を設定しました")
                End If
            End If

            If sender.Equals(.radioサービス区分_身体) AndAlso .radioサービス区分_身体.Checked AndAlso "1" <> Mid$(Me.m介護内容区分_身体介護_デフォルト値, 1, 1) AndAlso "1" <> Mid$(Me.m介護内容区分_生活援助_デフォルト値, 1, 1) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「施設区分」で、身体・生活の指定がありません")
                End If
            End If
            If sender.Equals(.radioサービス区分_乗降) AndAlso .radioサービス区分_乗降.Checked AndAlso "1" <> Mid$(Me.m介護内容区分_通院等乗降介助_デフォルト値, 1, 1) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「施設区分」で、通院乗降の指定がありません")
                End If
            End If

            ' Unchecking the reduction warns when the office default is 2.
            If sender.Equals(.chkサービス提供責任者減算) AndAlso Not .chkサービス提供責任者減算.Checked AndAlso (2 = fc.ToInt(Me.mサービス提供責任者２級減算_デフォルト値)) Then
                If "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「サービス提供責任者体制(2.あり)」と異なる値を設定しました")
                End If
            End If

            ' Recomputes and refreshes the office list after any warning.
            Me.InvokeScreen2Data()
            m事業所リスト.RefreshJigyosyoList()
        End With
    End Sub

    ''' <summary>
    ''' Used by the check boxes and the 生活機能向上 radios. Every change, including a radio being
    ''' unchecked, runs a recompute unless loading is in progress.
    ''' </summary>
    Private Sub クライアントForm_CheckBox_Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.mIsScreen2Dataの処理中 = False Then
            Me.InvokeScreen2Data()
        End If
    End Sub
    ''' <summary>
    ''' Opens the d実時間数 dialog to set the actual service minutes. The upper limit is the scheduled
    ''' span rounded up to a multiple of 30 minutes.
    ''' </summary>
    Private Sub クライアントForm_btn時間数Click(ByVal sender As Object, ByVal e As EventArgs)

        If Me.mIsScreen2Dataの処理中 Then Exit Sub

        If Me.クライアントForm.radioサービス区分_乗降.Checked Then
            MsgBox("通院乗降介助では、時間の指定はできません")
            Exit Sub
        End If

        Dim d As d実時間数
        Dim iサービス時間数 As Integer = 0

        If "" <> Me.画面_lbl時間間隔.Text Then
            ' The duration label is read from its second character on.
            iサービス時間数 = fc.ToInt(Mid$(Me.画面_lbl時間間隔.Text, 2))
        End If
        If 0 = iサービス時間数 Then
            MsgBox("開始時間・終了時間を設定してください")
            Exit Sub
        End If
        With CType(Me.mData.スケジュールデータ, c月間スケジュール11_訪問介護)
            ' The dialog takes and returns its values through shared fields of d実時間数. The starting
            ' value is the smaller of the stored minutes and the span. Limit example: a span of 50
            ' gives Fix(79/30)=2, so 60; a span of 60 also gives 60.
            d実時間数.入力時間数 = Math.Min(.訪問介護_実サービス時間数, iサービス時間数)
            d実時間数.最小時間 = 0
            d実時間数.最大時間 = CInt(Fix((iサービス時間数 + 29) / 30) * 30)

            d = New d実時間数
            If d.ShowDialog(Me.クライアントForm) = DialogResult.OK Then
                If 0 = d実時間数.入力時間数 Then
                    クライアントForm.lbl実サービス時間数.Text = "---"
                Else
                    クライアントForm.lbl実サービス時間数.Text = d実時間数.入力時間数
                End If
                ' The stored minutes still hold the old value here, because InvokeScreen2Data runs
                ' afterwards. When the 30-minute block changes, for example 45 to 65 (block 1 to
                ' block 2), the selected code is cleared with the flag set, so no recompute runs
                ' on the empty selection.
                If CInt(Fix(d実時間数.入力時間数 / 30)) <> CInt(Fix(.訪問介護_実サービス時間数 / 30)) Then
                    mIsScreen2Dataの処理中 = True
                    クライアントForm.cmbサービスコード.SelectedIndex = -1
                    mIsScreen2Dataの処理中 = False
                End If
            End If
            ' Runs even when the dialog is cancelled.
            Me.InvokeScreen2Data()
        End With
    End Sub
    ''' <summary>
    ''' Stores the selected item's key as the service code and replaces the schedule data with the
    ''' object rebuilt by クライアントForm_スケジュール再作成と単位数計算. It reads SelectedItem without a check, and
    ''' InvokeScreen2Data calls it only when an item is selected.
    ''' </summary>
    Private Sub クライアントForm_ComboBox_Changed(ByVal sender As Object, ByVal e As EventArgs)

        If Me.mIsScreen2Dataの処理中 Then Exit Sub

        Me.mData.スケジュールデータ.サービスコード =
                CType(クライアントForm.cmbサービスコード.SelectedItem, FCLib.cComboData).内部キー
        Me.mData.スケジュールデータ = Me.クライアントForm_スケジュール再作成と単位数計算()

        Dim sサービス名称 As String = Me.mData.スケジュールデータ.サービス名称

        ' Warns when the emergency-visit box is checked and the service name contains no '身'.
        If Me.クライアントForm.chk緊急時訪問加算.Checked AndAlso "" <> sサービス名称 AndAlso 0 = InStr(sサービス名称, "身") Then
            MsgBox("身体介護のサービスのときに、緊急時訪問加算を算定可能です。")
        End If
    End Sub

    ''' <summary>
    ''' Warns when the chosen 共生型 level departs from an office default of 1, then recomputes. The
    ''' warning only informs the user; the choice is kept.
    ''' </summary>
    Private Sub クライアントForm_cmb共生型_Changed(ByVal sender As Object, ByVal e As EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub

        With Me.クライアントForm.cmb共生型
            If .SelectedIndex = 共生型_体制値.障害者居宅介護従業者 OrElse .SelectedIndex = 共生型_体制値.重度訪問介護従業者 Then
                If fc.ToInt(Me.m共生型サービス_居宅_デフォルト値) = 1 _
                        AndAlso "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「共生型サービスの提供（居宅介護事業所）(" & Me.m共生型サービス_居宅_デフォルト値 & ")」と異なる値を設定しました")
                End If
            End If
            If .SelectedIndex = 共生型_体制値.指定重度訪問介護事業所 Then
                If fc.ToInt(Me.m共生型サービス_重度訪問_デフォルト値) = 1 _
                        AndAlso "" <> Me.mData.スケジュールデータ.FK_事業所 Then
                    Me.ShowMsg("事業所情報の「共生型サービスの提供（重度訪問介護事業所）(" & Me.m共生型サービス_重度訪問_デフォルト値 & ")」と異なる値を設定しました")
                End If
            End If
            Me.InvokeScreen2Data()
        End With
    End Sub

    ''' <summary>
    ''' ComboBox_Changed and cmbサービスコード_選択 both handle SelectedIndexChanged, and they run in the
    ''' order they are added. cmb共生型 is wired last, after init共生型Combobox has filled it.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.radioサービス区分_身体.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radioサービス区分_乗降.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.chk2人訪問.CheckedChanged, AddressOf クライアントForm_CheckBox_Changed
        AddHandler クライアントForm.cmbサービスコード.SelectedIndexChanged, AddressOf クライアントForm_ComboBox_Changed
        AddHandler クライアントForm.radio事業所加算_なし.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio事業所加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio事業所加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio事業所加算_Ⅲ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.radio事業所加算_Ⅳ.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.chk緊急時訪問加算.CheckedChanged, AddressOf クライアントForm_CheckBox_Changed
        AddHandler クライアントForm.chk初回加算.CheckedChanged, AddressOf クライアントForm_CheckBox_Changed
        AddHandler クライアントForm.cmbサービスコード.SelectedIndexChanged, AddressOf クライアントForm_cmbサービスコード_選択
        AddHandler クライアントForm.cmbサービスコード.MouseMove, AddressOf クライアントForm_cmbサービスコードMouseMove
        AddHandler クライアントForm.cmbサービスコード.MouseLeave, AddressOf クライアントForm_cmbサービスコードMouseLeave
        AddHandler クライアントForm.Button1.Click, AddressOf クライアントForm_btn時間数Click
        AddHandler クライアントForm.chk実サービス時間数の強制設定.CheckedChanged, AddressOf クライアントForm_chk実サービス時間数の強制設定Click
        AddHandler クライアントForm.rb生活機能向上連携加算_なし.CheckedChanged, AddressOf クライアントForm_CheckBox_Changed
        AddHandler クライアントForm.rb生活機能向上連携加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_CheckBox_Changed
        AddHandler クライアントForm.rb生活機能向上連携加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_CheckBox_Changed
        AddHandler クライアントForm.chkサービス提供責任者減算.CheckedChanged, AddressOf クライアントForm_RadioButton_Changed
        AddHandler クライアントForm.cmb共生型.SelectedIndexChanged, AddressOf クライアントForm_cmb共生型_Changed
    End Sub

    ''' <summary>
    ''' Sets the 生活機能向上 radios from the other schedules of the same office, using the weekly or
    ''' monthly list to match the screen. Nothing takes the place of one radio, and Ⅱ is passed
    ''' before Ⅰ.
    ''' </summary>
    Private Sub s_set生活機能向上加算_デフォルト値()
        Dim sc11 As c月間スケジュール11_訪問介護 = Me.mData.スケジュールデータ
        With Me.クライアントForm
            If データ_週間or月間 = fcLib.en.吹き出し_週間or月間.週間 Then
                Me.mData.s_Set月単位加算のデフォルト値_週間スケジュールリストから(sc11.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類11_生活機能向上加算, .rb生活機能向上連携加算_なし, Nothing, .rb生活機能向上連携加算_Ⅱ, .rb生活機能向上連携加算_Ⅰ)
            Else
                Me.mData.s_Set月単位加算のデフォルト値_月間スケジュールリストから(sc11.FK_事業所, c吹き出し_データ_共通.en加算_定義名.種類11_生活機能向上加算, .rb生活機能向上連携加算_なし, Nothing, .rb生活機能向上連携加算_Ⅱ, .rb生活機能向上連携加算_Ⅰ)
            End If
        End With
    End Sub
    ''' <summary>
    ''' Base handling runs first, then a recompute unless loading is in progress.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If Me.mIsScreen2Dataの処理中 Then Exit Sub

        Call Me.InvokeScreen2Data()
    End Sub
    ''' <summary>
    ''' The base class updates the calendar days first, then a recompute runs unless loading is in
    ''' progress.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If Me.mIsScreen2Dataの処理中 Then Exit Sub

        Call Me.InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' Acts only when the pointer position changes. It focuses the combo and shows the tooltip if
    ''' one was prepared in the constructor.
    ''' </summary>
    Private Sub クライアントForm_cmbサービスコードMouseMove(sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If (Me.mToolTipXY.X <> e.X) OrElse (Me.mToolTipXY.Y <> e.Y) Then
            Me.クライアントForm.cmbサービスコード.Focus()
            Me.mToolTipXY.X = e.X
            Me.mToolTipXY.Y = e.Y

            If "" <> Me.mToolTipText_cmbサービスコード Then
                Dim iX As Integer = 5 + e.X + Me.クライアントForm.cmbサービスコード.Left
                Dim iY As Integer = 10 + e.Y + Me.クライアントForm.cmbサービスコード.Top
                ' The tooltip is shown 5 pixels right of and 10 pixels below the pointer, in form
                ' coordinates, for 5 seconds.
                Me.クライアントForm.ToolTip1.Show(Me.mToolTipText_cmbサービスコード, Me.クライアントForm, iX, iY, 5000)
            End If
        End If
    End Sub

    Private Sub クライアントForm_cmbサービスコードMouseLeave(sender As Object, e As System.EventArgs)
        Me.クライアントForm.ToolTip1.Hide(Me.クライアントForm)
    End Sub

    ''' <summary>
    ''' Records the picked row: the code key, the name after the first space for exact row matching,
    ''' and that name cut before '・' for the looser match. It runs on every selection, including
    ''' those made by makeComboサービスコード.
    ''' </summary>
    Public Sub クライアントForm_cmbサービスコード_選択(sender As Object, e As EventArgs)
        If Nothing Is CType(sender, ComboBox).SelectedItem Then Exit Sub

        Me.m直前のサービス名称 = CType(CType(sender, ComboBox).SelectedItem, FCLib.cComboData).表示テキスト情報(0).表示テキスト
        Me.m直前のサービスコード = CType(CType(sender, ComboBox).SelectedItem, FCLib.cComboData).内部キー


        ' Without a space, the full display text is kept and the exact-match name is not updated.
        If 0 < InStr(Me.m直前のサービス名称, " ") Then
            Me.m直前のサービス名称 = Mid$(Me.m直前のサービス名称, InStr(Me.m直前のサービス名称, " ") + 1)
            mコンボ行選択用_サービス名称 = Me.m直前のサービス名称
            If 0 < InStr(Me.m直前のサービス名称, "・") Then
                Me.m直前のサービス名称 = Mid$(Me.m直前のサービス名称, 1, InStr(Me.m直前のサービス名称, "・") - 1)
            End If
        End If
    End Sub

End Class
