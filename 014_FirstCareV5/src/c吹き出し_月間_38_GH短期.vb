' Runs the edit popup for one entry of the short-term GH monthly schedule (c月間スケジュール38_GH短期). It
' does this by pointing the base popup's abstract control accessors at f吹き出し_38_GH短期 and keeping
' the schedule object in mData in step with the controls. The constructor makes the form the
' current client form, wires change handlers and takes per-day care levels and the voucher date
' list. クライアントForm_Myプログラム開始 then calls 初期表示処理, which loads the stored values and clears
' mIsScreen2Dataの処理中. After that, every control change, time edit or calendar click goes through
' InvokeScreen2Data, which writes the controls into the schedule and replaces it with a
' recalculated one.
Imports FCLib
Imports FCLib.fc

Public Class c吹き出し_月間_38_GH短期
    Inherits c吹き出し_画面_共通
    ''' <summary>
    ''' Every 画面_ property reads from this form. After クライアントForm_Nothing sets it to Nothing, those
    ''' properties raise a null reference.
    ''' </summary>
    Public WithEvents クライアントForm As f吹き出し_38_GH短期

    Public mData As c吹き出し_データ_共通

    ''' <summary>
    ''' Per-day care level, filled in the constructor for indices 1 to 31. Index 0 is left unset.
    ''' </summary>
    Private m要介護度リスト(31) As String

    ''' <summary>
    ''' Sized to 32 in the constructor. It holds only the first and the last True day of the voucher
    ''' list passed in.
    ''' </summary>
    Private m提供票日付リスト() As Boolean


    ''' <summary>
    ''' Starts True, so handlers and InvokeScreen2Data do nothing while the form is built and
    ''' filled. 初期表示処理 clears it, and InvokeScreen2Data sets it again around its own work to block
    ''' re-entry.
    ''' </summary>
    Private mIsScreen2Dataの処理中 As Boolean = True


    Private m認知症専門ケア加算_デフォルト値 As String
    ''' <summary>
    ''' Office default for the medical cooperation add-on. It is set on office selection and
    ''' compared by its first character in クライアントForm_Value_Changed.
    ''' </summary>
    Private m医療連携_デフォルト値 As String
    ''' <summary>
    ''' Holds the selected office's night support defaults. has夜間看護体制加算 is used both as the checkbox
    ''' default and to decide whether to warn.
    ''' </summary>
    Private m夜間支援体制加算 As New c夜間支援体制加算

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール38_GH短期,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByRef i提供票_日付リスト() As Boolean)
        ' The office list filter takes the first two characters of the schedule's サービス種類 string.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)
        クライアントForm = New f吹き出し_38_GH短期

        ' The previous Run.クライアントForm is kept in Run.SaveクライアントForm before this form replaces it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached before mData exists. This works because CheckedChanged only fires
        ' later, and until then mIsScreen2Dataの処理中 is still True.
        AddHandler_Sub()
        mData = New c吹き出し_データ_共通(CreateControlList, riyosyaInf, iスケジュールデータ, Nothing)

        ReDim m提供票日付リスト(31)
        ' The calendar is enabled only when a voucher list is given. Without one, every day in
        ' m提供票日付リスト stays False.
        If i提供票_日付リスト IsNot Nothing Then
            クライアントForm.dateカレンダー.Enabled = True

            ' Example: input True on days 3, 4, 5 and 10. The forward loop copies 1–3 and stops at
            ' 3; the backward loop copies 31–10 and stops at 10. Days 4 and 5 stay False. If no
            ' day is True, both loops copy everything, so all days are False.
            Dim i As Integer
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) = True Then
                    Exit For
                End If
            Next

            For i = 31 To 1 Step -1
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) = True Then
                    Exit For
                End If
            Next
        End If

        ' The insurance card's 要介護リスト must reach index 31.
        Dim d As Integer
        For d = 1 To 31
            m要介護度リスト(d) = riyosyaInf.保険証情報.要介護リスト(d)
        Next d


    End Sub


    ''' <summary>
    ''' The overrides below are the only link between the base popup's named accessors and this
    ''' form's controls, including numbered designer names such as RadioButton5 or RadioButton13.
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

    ''' <summary>
    ''' This screen has no start or end time fields, so the base class receives Nothing for both.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_text開始時間 As MyTime
        Get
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


    Public Overrides ReadOnly Property 画面_短期_認知症緊急対応加算 As CheckBox
        Get
            Return クライアントForm.chk認知症緊急対応加算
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

    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_基準型 As RadioButton
        Get
            Return クライアントForm.RadioButton5
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_短期_夜勤職員の勤務条件_減算型 As RadioButton
        Get
            Return クライアントForm.RadioButton6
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
            Return クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property


    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.RadioButton8
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As RadioButton
        Get
            Return クライアントForm.RadioButton13
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As RadioButton
        Get
            Return クライアントForm.RadioButton12
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As RadioButton
        Get
            Return クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As RadioButton
        Get
            Return クライアントForm.RadioButton10
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As RadioButton
        Get
            Return クライアントForm.RadioButton7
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

    Public Overrides ReadOnly Property 画面_生活機能向上連携加算 As CheckBox
        Get
            Return クライアントForm.chk生活機能向上連携加算
        End Get
    End Property

    ''' <summary>
    ''' No weekday applies to this monthly entry.
    ''' </summary>
    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Builds a new schedule from the add-on fields stored in the current schedule plus the given
    ''' dates and office. The two treatment add-ons come from base members, not from db.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As DateTime, サービス終了日時 As DateTime, jjV2 As cCashJigyosyo) As c請求_基本
        Dim result As c月間スケジュール38_GH短期 = Nothing

        Dim db As c月間スケジュール38_GH短期 = mData.スケジュールデータ

        ' The care level is looked up with the value d日付関係.日付D_Int returns for the start date, so
        ' that value must lie within 0 to 31.
        Dim m要介護度 As String = m要介護度リスト(d日付関係.日付D_Int(サービス開始日時))
        result = New c月間スケジュール38_GH短期(ToInt(db.サービス種類, False), True, db.更新キー, jjV2, mData.請求_利用者情報.公費リスト,
                                サービス開始日時, サービス終了日時, m要介護度,
                              db._s医療連携体制加算,
                              db._s夜間支援体制加算,
                              db._s認知症行動心理症状緊急対応,
                              db._s有無_30日超過,
                              db.対象_XX_減算指定,
                              db._s夜勤勤務条件基準外,
                              db.対象_XX_サービス提供体制強化,
                              db.Is若年性認知症利用者受入加算, db._s生活機能向上連携加算,
加算_介護職員処遇改善加算, 加算_介護職員等特定処遇改善加算)
        Return result
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()
        With クライアントForm
            ' Controls are initialised before 初期表示処理 loads values into them.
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
    ''' <summary>
    ''' Fails when the treatment improvement add-on has no computed value, or when the specific
    ''' treatment add-on's requirement check fails.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        If is介護職員処遇改善加算_算定値_未設定() Then Return False

        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        Return True
    End Function

    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean

        ' After the assertion, errItems is replaced with an empty list and the result stays True.
        _Assert(iキャッシュ_データ IsNot Nothing, "プロパティ確認：事業所情報がNothing")

        errItems = New List(Of String)
        事業所情報_プロパティ_確認 = True

        Dim jj As cCashJigyosyo = iキャッシュ_データ

        Dim propName As String = "減算指定"

        With CType(mData.スケジュールデータ, c月間スケジュール38_GH短期)
        End With
    End Function


    Public Sub 初期表示処理()
        With クライアントForm
            Dim db As c月間スケジュール38_GH短期 = mData.スケジュールデータ
            ' An empty office key skips loading the office defaults.
            If "" <> db.FK_事業所 Then
                Dim jj As cCashJigyosyo
                jj = mCashManager.Get_サービス事業所情報_PK_Key(db.FK_事業所)

                クライアントForm_事業所選択後のデフォルト値を設定(jj)
            End If

            ' The stored schedule values are applied after the defaults, so the saved choices are
            ' what appear on screen.
            ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(.radio医療連携体制加算_なし, .radio医療連携体制加算_Ⅰ, .radio医療連携体制加算_Ⅱ, .radio医療連携体制加算_Ⅲ, db._s医療連携体制加算)

            ToCheckBox_あり(.chk夜間支援体制加算, db._s夜間支援体制加算)

            初期表示_共通(m提供票日付リスト)

            ' Clearing the flag before the first InvokeScreen2Data lets that call, and every later
            ' event, do its work.
            mIsScreen2Dataの処理中 = False

            ' Computes the schedule and units once from the freshly loaded controls.
            InvokeScreen2Data()

        End With
        m事業所リスト.RefreshJigyosyoList()
    End Sub


    Public Overrides Function InvokeScreen2Data() As Boolean

        ' Returns True without recalculating while initial display or an outer call is in
        ' progress.
        If mIsScreen2Dataの処理中 = True Then
            Return True
        End If
        mIsScreen2Dataの処理中 = True

        MyBase.InvokeScreen2Data()

        Dim errMsg As String = ""

        With CType(mData.スケジュールデータ, c月間スケジュール38_GH短期)

            Dim s夜間 As String
            Dim strサービスコード As String

            ' Stored values when nothing is selected or ticked.
            Dim s医療連携 As String = "1.なし"
            s夜間 = "1.なし"
            strサービスコード = ""

            With クライアントForm
                ' OK is disabled before the recalculation starts.
                .btnOK.Enabled = False
                s医療連携 = FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(.radio医療連携体制加算_なし, .radio医療連携体制加算_Ⅰ, .radio医療連携体制加算_Ⅱ, .radio医療連携体制加算_Ⅲ)

                If .chk夜間支援体制加算.Checked = True Then
                    s夜間 = "2.あり"
                End If
            End With

            ' Control state is written into the current schedule before it is rebuilt, so the
            ' rebuilt copy picks these values up.
            ._s医療連携体制加算 = s医療連携
            ._s夜間支援体制加算 = s夜間

            .サービスコード = strサービスコード

            Dim sエラー理由 As String = ""

            If sエラー理由 <> "" Then
                .ErrMsg = sエラー理由
                With クライアントForm
                    .lblMsg.Text = sエラー理由
                    .lbl単位数.Text = ""
                    .picタイトル.Refresh()
                End With

            Else
                ' mData now holds the object the base recalculation returns. Any reference taken
                ' to the earlier schedule is stale from here on.
                mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()

            End If
        End With

        ' This point is reached only if nothing above throws. If something does throw, the flag
        ' stays True and every handler keeps returning early.
        mIsScreen2Dataの処理中 = False
        Return True

    End Function

    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
        Dim サービス種類 As Integer

        サービス種類 = mData.スケジュールデータ.intサービス種類

        ' Office defaults are asked for as of the billing month's year-month value, not the
        ' entry's own dates.
        Dim t As Integer = d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        m医療連携_デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期GH_医療連携体制(サービス種類, t)

        m夜間支援体制加算.get事業所選択後のデフォルト値(jjV2, サービス種類, t)


        ' During initial display or a recalculation, only the defaults are stored and the controls
        ' keep their values.
        If mIsScreen2Dataの処理中 = True Then
            Exit Sub
        End If

        With クライアントForm
            ' Setting these controls raises CheckedChanged, which triggers a recalculation through
            ' クライアントForm_Value_Changed.
            ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(.radio医療連携体制加算_なし, .radio医療連携体制加算_Ⅰ, .radio医療連携体制加算_Ⅱ, .radio医療連携体制加算_Ⅲ, m医療連携_デフォルト値)
            .chk夜間支援体制加算.Checked = m夜間支援体制加算.has夜間看護体制加算

        End With

    End Sub

    Private Sub クライアントForm_Value_Changed(sender As Object, e As EventArgs)

        ' Ignores events raised while the form is being filled or recalculated.
        If mIsScreen2Dataの処理中 Then
            Exit Sub
        End If

        With クライアントForm
            Dim s02 As String
            ' Only a medical cooperation button that becomes checked, and is not なし, leads to the
            ' default check. The GoTo jumps the first two cases into the third case's body.
            If sender.Equals(.radio医療連携体制加算_Ⅰ) AndAlso .radio医療連携体制加算_Ⅰ.Checked Then
                GoTo LABEL_医療連携デフォルト値の確認
            ElseIf sender.Equals(.radio医療連携体制加算_Ⅱ) AndAlso .radio医療連携体制加算_Ⅱ.Checked Then
                GoTo LABEL_医療連携デフォルト値の確認
            ElseIf sender.Equals(.radio医療連携体制加算_Ⅲ) AndAlso .radio医療連携体制加算_Ⅲ.Checked Then
LABEL_医療連携デフォルト値の確認:
                s02 = "1:なし"
                s02 = FromRadioButton_なし_Ⅰ_Ⅱ_Ⅲ(.radio医療連携体制加算_なし, .radio医療連携体制加算_Ⅰ, .radio医療連携体制加算_Ⅱ, .radio医療連携体制加算_Ⅲ)
                ' Compares only the first character, so any two values sharing a leading character
                ' count as equal to the default. The warning appears only when an office is set.
                If Mid(s02, 1, 1) <> Mid(m医療連携_デフォルト値, 1, 1) Then
                    If "" <> mData.スケジュールデータ.FK_事業所 Then
                        ShowMsg("事業所情報の「" & "医療連携体制加算(" & m医療連携_デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                    End If
                End If

            End If
            ' A warning is shown only when the box is ticked while the office default has no night
            ' nursing arrangement. Unticking never warns.
            If sender.Equals(.chk夜間支援体制加算) Then
                If .chk夜間支援体制加算.Checked Then
                    If m夜間支援体制加算.has夜間看護体制加算 Then

                    Else
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「" & .chk夜間支援体制加算.Text & "(" & m夜間支援体制加算.デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If

                    End If

                End If
            End If

            ' The two dementia add-ons exclude each other. Ticking one while the other is ticked
            ' shows a message and unticks the one just ticked.
            If sender.Equals(.chk認知症緊急対応加算) Then
                If .chk認知症緊急対応加算.Checked Then
                    If .chk若年性認知症ケア加算.Checked Then
                        MsgBox("若年性認知症利用者受け入れ加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
                        ' Unticking raises CheckedChanged again. That nested call matches no
                        ' branch but still recalculates before the outer call recalculates once
                        ' more.
                        .chk認知症緊急対応加算.Checked = False
                    End If

                End If
            End If

            If sender.Equals(.chk若年性認知症ケア加算) Then
                If .chk若年性認知症ケア加算.Checked Then
                    If .chk認知症緊急対応加算.Checked Then
                        MsgBox("認知症行動・心理症状緊急対応加算と、若年性認知症利用者受け入れ加算は、同時には算定できません。")
                        .chk若年性認知症ケア加算.Checked = False
                    End If

                End If
            End If
        End With

        ' Runs for every wired event, including the unchecked side of a radio switch, so one radio
        ' change recalculates twice.
        InvokeScreen2Data()

        m事業所リスト.RefreshJigyosyoList()

    End Sub


    ''' <summary>
    ''' Only the medical cooperation buttons, the two dementia boxes and the night support box are
    ''' routed to クライアントForm_Value_Changed.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.radio医療連携体制加算_なし.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio医療連携体制加算_Ⅰ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio医療連携体制加算_Ⅱ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.radio医療連携体制加算_Ⅲ.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk認知症緊急対応加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
        AddHandler クライアントForm.chk夜間支援体制加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
    End Sub

    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        ' The base handling runs first, and recalculation follows only after initial display is
        ' complete.
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)

        If (mIsScreen2Dataの処理中 = True) Then
            Exit Sub
        End If

        InvokeScreen2Data()
    End Sub

    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As DateTime, dayList() As Boolean)
        ' The base class updates the calendar state before the schedule is rebuilt from it.
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)

        If (mIsScreen2Dataの処理中 = True) Then
            Exit Sub
        End If

        InvokeScreen2Data()
    End Sub

End Class
