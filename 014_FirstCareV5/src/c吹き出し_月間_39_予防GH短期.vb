' Drives the balloon dialog for one monthly schedule entry of service type 39. It binds the shared
' balloon screen logic to the controls of f吹き出し_39_予防GH短期 and to a c月間スケジュール39_予防GH短期 held in
' mData. The constructor builds the form, makes it Run's current form, wires the checkbox handlers
' and copies the per-day care levels and provision dates. クライアントForm_Myプログラム開始 then runs 初期表示処理,
' which loads office defaults and stored values before it turns recalculation on. After that, each
' change of the wired checkboxes, the times or the calendar goes through InvokeScreen2Data, which
' writes the night-support flag back and replaces mData's schedule with a rebuilt, costed one. The
' flag mIsScreen2Dataの処理中 starts True and is shared by every handler, so events raised while
' controls are filled or during a recalculation are ignored.
Option Strict On
Option Explicit On

Imports FCLib


Public Class c吹き出し_月間_39_予防GH短期 : Inherits c吹き出し_画面_共通
    Public WithEvents クライアントForm As f吹き出し_39_予防GH短期
    Public mData As c吹き出し_データ_共通

    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール39_予防GH短期,
                   ByRef riyosyaInf As c請求_利用者情報,
                   ByRef i提供票_日付リスト() As Boolean
                   )

        ' Only the first two characters of the service type are passed, so the office list is
        ' filtered by that two-character prefix.
        m事業所リスト.JigyosyoListOptionFukidasiSyurui = Mid(iスケジュールデータ.サービス種類, 1, 2)

        クライアントForm = New f吹き出し_39_予防GH短期()

        ' The previous current form is kept in SaveクライアントForm before this dialog's form replaces
        ' it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers are attached before mData exists, but they do nothing yet because
        ' mIsScreen2Dataの処理中 is still True.
        AddHandler_Sub()

        mData = New c吹き出し_データ_共通(CreateControlList, riyosyaInf, CType(iスケジュールデータ, c請求_基本), Nothing)

        ' Slots 1 to 31 are days of the month and slot 0 is unused; after ReDim every slot is
        ' False.
        ReDim m提供票日付リスト(31)

        ' Without a date list the calendar keeps its default Enabled state, and every day stays
        ' False.
        If i提供票_日付リスト Is Nothing = False Then
            クライアントForm.dateカレンダー.Enabled = True
            ' The forward loop stops at the first marked day and the backward loop stops at the
            ' last, so only those two days are kept. For example, input marked on days 5, 10 and
            ' 20 leaves only 5 and 20 True. Input with no marked day leaves all slots False. The
            ' input needs an index 31.
            For i = 1 To 31
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) = True Then Exit For
            Next i
            For i = 31 To 1 Step -1
                m提供票日付リスト(i) = i提供票_日付リスト(i)
                If i提供票_日付リスト(i) = True Then Exit For
            Next
        End If

        ' Takes a snapshot of the care level for each day. Createサービス種類別スケジュール later looks up the
        ' entry for the service start date here.
        For i = 1 To 31
            m要介護度リスト(i) = riyosyaInf.保険証情報.要介護リスト(i)
        Next

    End Sub

    ''' <summary>
    ''' Indexed by day 1 to 31; slot 0 is never filled.
    ''' </summary>
    Dim m要介護度リスト(31) As String
    Dim m提供票日付リスト() As Boolean

#Region "   共通オーバーライド定義  "

    Public Overrides ReadOnly Property 画面_base背景 As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.base背景
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_picタイトル As System.Windows.Forms.PictureBox
        Get
            Return クライアントForm.picタイトル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_lblサービス種類タイトル As System.Windows.Forms.Label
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
    ''' This screen has no start or end time controls, so both time properties return Nothing to the
    ''' shared base code.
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

    Public Overrides ReadOnly Property 画面_lbl時間間隔 As System.Windows.Forms.Label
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

    Public Overrides ReadOnly Property 画面_減算指定_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_なし
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_定員超過 As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.radio減算_定員超過
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_減算指定_職員欠員 As System.Windows.Forms.RadioButton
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

    Public Overrides ReadOnly Property 画面_短期_30日超スケジュール As System.Windows.Forms.CheckBox
        Get
            Return クライアントForm.chk30日超過スケジュール
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_事業所提供地域 As System.Windows.Forms.Panel
        Get
            Return クライアントForm.Panel1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton4
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰイ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton3
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅰロ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton2
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_サービス提供強化加算_Ⅲ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton8
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_なし As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton13
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅰ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton12
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅱ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton11
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅲ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton10
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_介護職員処遇改善加算_Ⅳ As System.Windows.Forms.RadioButton
        Get
            Return クライアントForm.RadioButton7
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

    Public Overrides ReadOnly Property 画面_生活機能向上連携加算 As CheckBox
        Get
            Return クライアントForm.chk生活機能向上連携加算
        End Get
    End Property

    Public Overrides ReadOnly Property 週間データ用_曜日 As String
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Builds a new schedule object from the current schedule in mData. Everything is copied from
    ''' it except the start and end times, the office, the public-expense list, the care level and
    ''' the two staff-pay additions, which come from the base class.
    ''' </summary>
    Public Overrides Function Createサービス種類別スケジュール(サービス開始日時 As Date,
                                                  サービス終了日時 As Date,
                                                  jjV2 As cCashJigyosyo
                                                  ) As c請求_基本
        Dim スケジュールデータ As c月間スケジュール39_予防GH短期 = Nothing

        Dim SS = CType(mData.スケジュールデータ, c月間スケジュール39_予防GH短期)
        ' The index is whatever 日付D_Int returns for the start date. It must fall within 0 to 31,
        ' or the array lookup throws.
        Dim kaigodo = m要介護度リスト(fc.d日付関係.日付D_Int(サービス開始日時))

        スケジュールデータ = New c月間スケジュール39_予防GH短期(
           fc.ToInt(SS.サービス種類, False), True, SS.更新キー, jjV2, mData.請求_利用者情報.公費リスト,
                サービス開始日時,
                サービス終了日時,
                kaigodo,
                SS._s夜間支援体制加算,
                SS._s認知症行動心理症状緊急対応,
                SS._s有無_30日超過,
                SS.対象_XX_減算指定,
                SS._s夜勤勤務条件基準外,
                SS.対象_XX_サービス提供体制強化,
                SS.Is若年性認知症利用者受入加算,
                SS._s生活機能向上連携加算,
                加算_介護職員処遇改善加算,
                加算_介護職員等特定処遇改善加算
                )


        Return スケジュールデータ
    End Function

    Public Overrides Sub クライアントForm_Myプログラム開始()

        With クライアントForm
            ' Controls are initialised before 初期表示処理 runs, so the stored values it writes are not
            ' overwritten afterwards.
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
    ''' Both staff-pay improvement checks must pass. A failure in either one rejects the data,
    ''' whether the entry is new or not.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If is介護職員処遇改善加算_算定値_未設定() Then Return False

        If is介護職員等特定処遇改善加算_算定要件NG() Then Return False

        Return True
    End Function

    ''' <summary>
    ''' Asserts that office data was given and hands back a new, empty errItems list. ok is never
    ''' changed, so the result is True.
    ''' </summary>
    Public Overrides Function 事業所情報_プロパティ_確認(ByRef iキャッシュ_データ As cCashJigyosyo, ByRef errItems As List(Of String)) As Boolean
        _Assert(iキャッシュ_データ Is Nothing = False, "プロパティ確認：事業所情報がNothing")
        errItems = New List(Of String)
        Dim ok As Boolean = True
        Dim KEY As String = "減算指定"

        With CType(mData.スケジュールデータ, c月間スケジュール39_予防GH短期)


            With iキャッシュ_データ


            End With
        End With

        Return ok

    End Function


    Sub 初期表示処理()

        With クライアントForm

            Dim auData = CType(mData.スケジュールデータ, c月間スケジュール39_予防GH短期)

            ' An empty FK_事業所 means no office is chosen yet, so no office defaults are loaded.
            If "" <> auData.FK_事業所 Then
                Dim jjV2 = mCashManager.Get_サービス事業所情報_PK_Key(auData.FK_事業所)
                クライアントForm_事業所選択後のデフォルト値を設定(jjV2)
            End If

            ' The checkbox shows the value saved in the schedule rather than the office default.
            cVal.ToCheckBox_あり(.chk夜間支援体制加算, auData._s夜間支援体制加算)

            初期表示_共通(m提供票日付リスト)

            ' Turning the flag off and calling InvokeScreen2Data performs the first real
            ' recalculation. Only after this do user changes trigger recalculation.
            mIsScreen2Dataの処理中 = False
            InvokeScreen2Data()

        End With

        m事業所リスト.RefreshJigyosyoList()

    End Sub

    ''' <summary>
    ''' Starts True so that CheckedChanged and other events fired while the form is being built and
    ''' filled are ignored. It also keeps InvokeScreen2Data from running inside itself.
    ''' </summary>
    Dim mIsScreen2Dataの処理中 As Boolean = True

    ''' <summary>
    ''' Returns True whether or not work was done; a nested call simply returns early. If the
    ''' rebuild throws, the flag stays True and later events are ignored.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If mIsScreen2Dataの処理中 Then Return True
        mIsScreen2Dataの処理中 = True

        MyBase.InvokeScreen2Data()

        Dim ErrMsg As String = ""

        Dim auData = CType(mData.スケジュールデータ, c月間スケジュール39_予防GH短期)

        Dim strサービスコード As String = ""
        ' The checkbox state is stored in the schedule as the text "1.なし" or "2.あり".
        Dim guest夜間看護体制加算 As String = "1.なし"

        With クライアントForm

            ' OK is disabled before the schedule is rebuilt; this method never re-enables it.
            .btnOK.Enabled = False

            If .chk夜間支援体制加算.Checked Then
                guest夜間看護体制加算 = "2.あり"
            End If

        End With

        auData._s夜間支援体制加算 = guest夜間看護体制加算
        ' The service code is cleared to an empty string before the schedule is rebuilt.
        auData.サービスコード = strサービスコード


        ' ErrMsg is empty at this test, so control goes to the rebuild branch. The other branch
        ' would show the message and blank the units label.
        ErrMsg = ""
        If ErrMsg <> "" Then
            auData.ErrMsg = ErrMsg

            With クライアントForm

                .lblMsg.Text = ErrMsg

                .lbl単位数.Text = ""
                .picタイトル.Refresh()

            End With
        Else
            ' The base rebuild replaces mData's schedule object, so earlier references to auData
            ' no longer point at the current schedule.
            mData.スケジュールデータ = クライアントForm_スケジュール再作成と単位数計算()
        End If

        mIsScreen2Dataの処理中 = False

        Return True

    End Function

    ''' <summary>
    ''' 画面表示後に、項目初期値を設定するルーチン。
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)

        ' The office defaults depend on the service type and the billing month, which is taken
        ' from the first day of the billing month.
        Dim siyouJigyosyo = mData.スケジュールデータ.intサービス種類
        Dim D対象年月 = fc.d日付関係.西暦YM_Int(請求_利用者情報.請求年月_月初)

        m夜間支援体制加算.get事業所選択後のデフォルト値(jjV2, siyouJigyosyo, D対象年月)

        ' During initial display or a recalculation, the stored checkbox value is kept and only
        ' the default is updated.
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm

            ' Setting the box fires CheckedChanged, which recalculates through
            ' クライアントForm_Value_Changed.
            .chk夜間支援体制加算.Checked = m夜間支援体制加算.has夜間看護体制加算

        End With

    End Sub

    Dim m夜間支援体制加算 As New c夜間支援体制加算

    Private Sub クライアントForm_Value_Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If mIsScreen2Dataの処理中 Then Exit Sub

        With クライアントForm

            ' This is only a warning: the box stays checked even when the office default is off.
            ' No warning is shown when no office is selected.
            If sender.Equals(.chk夜間支援体制加算) Then
                If .chk夜間支援体制加算.Checked = True Then
                    If m夜間支援体制加算.has夜間看護体制加算 = False Then
                        If "" <> mData.スケジュールデータ.FK_事業所 Then
                            ShowMsg("事業所情報の「" & .chk夜間支援体制加算.Text & "(" & m夜間支援体制加算.デフォルト値 & ")」と異なる値を設定しました", MsgBoxStyle.OkOnly)
                        End If
                    End If
                End If
            End If

            ' The two dementia additions exclude each other, so the box just checked is cleared
            ' again. Clearing it fires CheckedChanged once more; that nested call finds the box
            ' unchecked and recalculates, and the outer call then recalculates a second time.
            If sender.Equals(.chk認知症緊急対応加算) AndAlso .chk認知症緊急対応加算.Checked Then
                If .chk若年性認知症ケア加算.Checked Then
                    MsgBox("若年性認知症利用者受け入れ加算と、認知症行動・心理症状緊急対応加算は、同時には算定できません。")
                    .chk認知症緊急対応加算.Checked = False
                End If
            End If
            If sender.Equals(.chk若年性認知症ケア加算) AndAlso .chk若年性認知症ケア加算.Checked Then
                If .chk認知症緊急対応加算.Checked Then
                    MsgBox("認知症行動・心理症状緊急対応加算と、若年性認知症利用者受け入れ加算は、同時には算定できません。")
                    .chk若年性認知症ケア加算.Checked = False
                End If
            End If

        End With

        InvokeScreen2Data()

        ' The office list is refreshed after every handled change.
        m事業所リスト.RefreshJigyosyoList()

    End Sub

    ''' <summary>
    ''' Only these three checkboxes are wired here; other controls reach the overridden time and
    ''' calendar handlers.
    ''' </summary>
    Private Sub AddHandler_Sub()

        With クライアントForm

            AddHandler .chk認知症緊急対応加算.CheckedChanged, AddressOf クライアントForm_Value_Changed
            AddHandler .chk若年性認知症ケア加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

            AddHandler .chk夜間支援体制加算.CheckedChanged, AddressOf クライアントForm_Value_Changed

        End With

    End Sub

    ''' <summary>
    ''' The base handler runs first, so its changes are in place before the recalculation.
    ''' </summary>
    Public Overrides Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)
        MyBase.クライアントForm_XX_時間_TextChanged(sender, e)
        If mIsScreen2Dataの処理中 Then Exit Sub
        Me.InvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' As with the time handler, the base updates the calendar selection first, and the
    ''' recalculation runs only outside initial display.
    ''' </summary>
    Public Overrides Sub クライアントForm_Clickカレンダー日付(sender As MyCalendar, clickDate As Date, dayList() As Boolean)
        MyBase.クライアントForm_Clickカレンダー日付(sender, clickDate, dayList)
        If mIsScreen2Dataの処理中 Then Exit Sub

        Me.InvokeScreen2Data()
    End Sub


#End Region

End Class
