' A base for a speech-bubble popup that edits one entry of a weekly plan schedule, held in the
' data object's スケジュールデータ list. Subclasses supply the concrete controls through the abstract
' properties. InitContorols wires the event handlers and clips the client form to a rounded
' outline, InitControls_週間 builds the weekday buttons, and 初期表示_共通 fills the times and weekday
' from element 0 of the schedule. Edits flow back into the schedule through InvokeScreen2Data. OK
' and delete store a result and the schedule in Run, then close through the cancel handler.
Imports System.Net.Mime.MediaTypeNames

Public MustInherit Class c吹き出し_画面_計画書_共通
    Inherits c画面_基本_XXリストなし

    Public タイトル_サービス種類 As String = ""
    ''' <summary>
    ''' Minutes from start to end time, set by クライアントForm_XX_時間_TextChanged; it stays negative when
    ''' the end is earlier than the start, because only the displayed string is corrected.
    ''' </summary>
    Public 時間数 As Integer = 0
    Public 日数 As Integer = 0

    Public MustOverride ReadOnly Property 画面_base背景() As PictureBox
    Public MustOverride ReadOnly Property 画面_picタイトル() As PictureBox
    Public MustOverride ReadOnly Property 画面_lblサービス種類タイトル() As Label
    Public MustOverride ReadOnly Property 画面_text開始時間() As MyTime
    Public MustOverride ReadOnly Property 画面_text終了時間() As MyTime
    Public MustOverride ReadOnly Property 画面_lbl時間間隔() As Label
    Public MustOverride ReadOnly Property 画面_lblMsg() As Label
    Public MustOverride ReadOnly Property 画面_OK_ボタン() As Button
    Public MustOverride ReadOnly Property 画面_Cancel_ボタン() As Button
    Public MustOverride ReadOnly Property 画面_削除_ボタン() As Button
    Public MustOverride ReadOnly Property 画面_radioサービス区分_身体() As RadioButton
    Public MustOverride ReadOnly Property 画面_radioサービス区分_乗降() As RadioButton
    Public MustOverride ReadOnly Property 画面_hist保険外サービス_名称() As MyHistoryCombo
    Public MustOverride ReadOnly Property 画面_lbl保険外サービス_名称() As Label
    Public MustOverride ReadOnly Property 週間データ用_曜日(ByVal n曜日 As Integer) As String

    ''' <summary>
    ''' Implemented by each subclass to build the schedule entries for a service period and the
    ''' given office data.
    ''' </summary>
    Public MustOverride Function Createサービス種類別スケジュール(ByVal サービス開始日時 As Date, ByVal サービス終了日時 As Date, ByVal jjV2 As cCashJigyosyo) As List(Of c週間DB_計画書)


    ''' <summary>
    ''' Casts the base data object, so any other data type throws InvalidCastException; callers
    ''' index element (0), so the list must hold at least one entry.
    ''' </summary>
    Public Function スケジュール_計画書_基本() As List(Of c週間DB_計画書)
        Return CType(Getデータ_基本(), c吹き出し_データ_計画書_共通).スケジュールデータ
    End Function

    ''' <summary>
    ''' Builds a one-line debug summary of the dialog state for the log written in btn曜日_Click; the
    ''' end time is left out when 乗降 is checked.
    ''' </summary>
    Public Function Make週間計画書ログInf() As String
        Dim STR As String = ""
        Dim スケジュール As List(Of c週間DB_計画書) = スケジュール_計画書_基本()
        If Not (スケジュール Is Nothing OrElse スケジュール.Count = 0) Then
            STR = STR & "種類=" & スケジュール(0).対象_サービス種類 & " 新規:" & スケジュール(0).Is新規スケジュール.ToString
        Else
            STR = STR & " スケジュールなし"
        End If

        Dim str曜日 As String = "なし"
        Dim btn曜日 As MyButton

        ' Slot 0 of the array is never filled, hence the Nothing check; only the first selected
        ' button is reported.
        For Each btn曜日 In 画面_曜日ボタン
            If Not (btn曜日 Is Nothing) Then
                If btn曜日._MyIs選択状態 Then
                    str曜日 = btn曜日._My文字列
                    Exit For
                End If
            End If
        Next

        STR = STR & " 曜日=" & str曜日
        STR = STR & " 時間=" & 画面_text開始時間.Text & CStr(IIf(画面_radioサービス区分_乗降.Checked, "", " - " & 画面_text終了時間.Text))
        If 画面_radioサービス区分_身体.Visible Then
            ' The division is logged only when its radio is visible, i.e. when InitContorols found
            ' service kind 11.
            STR = STR & " 区分=" & CStr(IIf(画面_radioサービス区分_身体.Checked, 画面_radioサービス区分_身体.Text, CStr(IIf(画面_radioサービス区分_乗降.Checked, 画面_radioサービス区分_乗降.Text, "なし"))))
        End If
        STR = STR & " 名称=" & 画面_hist保険外サービス_名称._Myデータ取得または設定
        STR = STR & " MSG=" & 画面_lblMsg.Text
        STR = STR & " OK:" & 画面_OK_ボタン.Enabled.ToString
        Return STR
    End Function
    ''' <summary>
    ''' Requires the schedule data to be set before the call, since element (0) is read; handlers
    ''' are added on every call, so calling it twice makes each event fire twice.
    ''' </summary>
    Public Sub InitContorols()
        画面_lblサービス種類タイトル.Visible = False

        画面_radioサービス区分_身体.Parent.Visible = (11 = fc.ToInt(スケジュール_計画書_基本()(0).対象_サービス種類, False))

        画面_hist保険外サービス_名称.Parent.Visible = False
        画面_lblMsg.Text = ""
        画面_lblMsg.AutoSize = True
        AddHandler 画面_OK_ボタン.Click, AddressOf btnOK_Click
        AddHandler 画面_Cancel_ボタン.Click, AddressOf btnCancel_Click
        AddHandler 画面_削除_ボタン.Click, AddressOf btn削除_Click
        AddHandler 画面_radioサービス区分_身体.CheckedChanged, AddressOf クライアントForm_radio訪問介護区分_Click
        AddHandler 画面_radioサービス区分_乗降.CheckedChanged, AddressOf クライアントForm_radio訪問介護区分_Click
        AddHandler 画面_hist保険外サービス_名称._MyTextChanged, AddressOf クライアントForm_hist保険外サービス_Changed
        AddHandler 画面_base背景.Paint, AddressOf base背景_Paint
        AddHandler 画面_picタイトル.Paint, AddressOf picタイトル_Paint
        AddHandler 画面_picタイトル.MouseDown, AddressOf picタイトル_MouseDown
        AddHandler 画面_picタイトル.MouseMove, AddressOf picタイトル_MouseMove
        AddHandler 画面_picタイトル.MouseUp, AddressOf picタイトル_MouseUp
        If Not (画面_text開始時間 Is Nothing) Then
            AddHandler 画面_text開始時間.TextBox1.TextChanged, AddressOf クライアントForm_XX_時間_TextChanged
            AddHandler 画面_text終了時間.TextBox1.TextChanged, AddressOf クライアントForm_XX_時間_TextChanged
        End If


        ' mArcSize must be set before the outline is built; the same value also shapes the border
        ' drawn later in base背景_Paint.
        Dim fm As Form = Getフォーム_クライアント()

        mArcSize = 10
        Dim gp As Drawing2D.GraphicsPath = _
        Me.make吹き出し輪郭(0, 0, fm.Width, fm.Height)
        Dim rg As New Region(gp)
        fm.Region = rg
        gp.Dispose()
        ' The form keeps using the region, so it is disposed only together with the form.
        AddHandler fm.Disposed, Sub(s As Object, ev As EventArgs) rg.Dispose()
    End Sub

    ''' <summary>
    ''' Eight slots (0 to 7); InitControls_週間 fills 1 to 7 and leaves 0 as Nothing.
    ''' </summary>
    Public 画面_曜日ボタン(7) As MyButton

    ''' <summary>
    ''' Creates seven 21x21 half-toggle buttons in one row from (8,30), each 21 px to the right of
    ''' the last, so button 7 (日) sits at left 8+6*21=134.
    ''' </summary>
    Public Sub InitControls_週間()
        Dim left As Integer = 8
        Dim top As Integer = 30
        Dim cy As Integer = 21

        For INX As Integer = 1 To 7
            Dim btn曜日 As MyButton
            btn曜日 = New MyButton
            画面_曜日ボタン(INX) = btn曜日
            With btn曜日
                .Name = "btn曜日" & INX
                ._MyIs選択状態 = False               'のちに初期表示
                ' Mid is 1-based, so INX 1 gives 月 and INX 7 gives 日.
                ._My文字列 = Mid("月火水木金土日", INX, 1)
                If ("土" = ._My文字列) Then
                    ._My通常_文字色 = Color.Blue
                ElseIf ("日" = ._My文字列) Then
                    ._My通常_文字色 = Color.Red
                End If
                ._My通常_表面色 = Color.FromArgb(230, 230, 230)
                ._My通常_左上枠色 = Color.FromArgb(255, 255, 255)
                ._My通常_右下枠色 = Color.FromArgb(128, 128, 128)
                ._Myボタンタイプ = FCLib.en.ButtonType.半トグルボタン

                .Top = top
                .Left = left
                .Width = cy
                .Height = cy
                left = left + cy
            End With
            画面_base背景.Parent.Controls.Add(btn曜日)
            btn曜日.BringToFront()
            AddHandler btn曜日._MyClick, AddressOf btn曜日_Click
            ' Selecting and deselecting both go to the same handler, which reads the button's new
            ' state.
            AddHandler btn曜日._MyUnClick, AddressOf btn曜日_Click
        Next INX
    End Sub


    ''' <summary>
    ''' Corner arc diameter in pixels; InitContorols overwrites it with 10 before clipping the form.
    ''' </summary>
    Dim mArcSize As Integer = 8


    ''' <summary>
    ''' 左上が始点
    ''' </summary>
    Private Function make吹き出し輪郭(ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer) As Drawing2D.GraphicsPath

        ' Four corner arcs of diameter mArcSize, which the path joins with straight edges and
        ' CloseFigure closes; with arc 10 and a 200x100 call, the corner rectangles start at
        ' (0,0), (190,0), (190,90) and (0,90), so the shape spans 0 to 200 by 0 to 100.
        Dim gp As Drawing2D.GraphicsPath

        gp = New Drawing2D.GraphicsPath

        ' Adding mArcSize here and subtracting it twice below puts the bottom arcs between
        ' height-mArcSize and the original height.
        height += mArcSize

        'パスの開始。 一旦 パス上に、無の図を定義して開始
        gp.StartFigure()

        '左肩
        gp.AddArc(New Rectangle(left, top, mArcSize, mArcSize), 180, 90)

        '右肩
        gp.AddArc(New Rectangle((width - mArcSize), top, mArcSize, mArcSize), -90, 90)

        '右足
        gp.AddArc(New Rectangle((width - mArcSize), (height - mArcSize - mArcSize), mArcSize, mArcSize), 0, 90)

        '左足
        gp.AddArc(New Rectangle(left, (height - mArcSize - mArcSize), mArcSize, mArcSize), 90, 90)

        'パスの終了
        gp.CloseFigure()
        Return gp
    End Function


    ''' <summary>
    ''' Redraws a black outline 1 px inside the background control on every paint, using the same
    ''' rounded shape as the form region.
    ''' </summary>
    Private Sub base背景_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim gp As Drawing2D.GraphicsPath = _
        Me.make吹き出し輪郭(1, 1, 画面_base背景.Width - 1 - 1, 画面_base背景.Height - 1 - 1)

        '枠線描画
        e.Graphics.DrawPath(Pens.Black, gp)
        gp.Dispose()
    End Sub

    Public Sub 初期表示_共通()
        PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 初期(共通)　Step 01")

        ' Default result, so a dialog closed without OK or delete reports app shutdown.
        Run.サービス種類吹き出し_戻り値 = en.吹き出し_戻り値.Closeアプリ終了

        画面_OK_ボタン.Enabled = False

        Dim fm As Form = Run.クライアントForm
        Dim スケジュール As List(Of c週間DB_計画書) = スケジュール_計画書_基本()

        If Not (スケジュール Is Nothing OrElse スケジュール.Count = 0) Then
            Dim INT_サービス種類 As Integer = fc.ToInt(スケジュール(0).対象_サービス種類, False)

            ' For any service kind other than 11, every client-form control named "grp" is hidden.
            For Each ctl As Control In fm.Controls
                '11:訪問介護 以外(訪問介護以外)で
                If (Not 11 = INT_サービス種類) Then
                    If ("grp" = ctl.Name) Then
                        ctl.Visible = False
                    End If
                End If
            Next ctl
        Else
            PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 初期(共通)　Step 02(Nothing)")
            fc._Assert(Not (スケジュール Is Nothing OrElse スケジュール.Count = 0), "スケジュールデータが存在しない")
        End If

        fm = Nothing


        PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 初期(共通)　Step 03")

        画面_text開始時間.Text = fc.d日付関係.時間HM(スケジュール_計画書_基本()(0).サービス開始日時, False)
        画面_text終了時間.Text = fc.d日付関係.時間HM(スケジュール_計画書_基本()(0).サービス終了日時, False)

        ' The weekday is the first character of 対象_曜日; when it is empty, both time boxes are
        ' cleared and no button is selected.
        Dim str曜日 As String = Mid(スケジュール_計画書_基本()(0).対象_曜日, 1, 1)

        If ("" = str曜日) Then
            画面_text開始時間.Text = ""
            画面_text終了時間.Text = ""
        End If

        画面_lblMsg.Text = ""

        If (Not ("" = str曜日)) Then
            btn曜日_Click処理(str曜日, True)

            Dim btn曜日 As MyButton

            ' Marks the first button whose text matches the stored weekday as selected.
            For Each btn曜日 In 画面_曜日ボタン

                If Not (btn曜日 Is Nothing) Then
                    If (btn曜日._My文字列 = str曜日) Then    'OffがknownErrorの為
                        btn曜日._MyIs選択状態 = True
                        Exit For
                    End If
                End If
            Next
        End If

        PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 初期(共通)　Step 04(Exit)")
    End Sub

    ''' <summary>
    ''' When both time texts parse, they are copied into every schedule entry and OK is enabled;
    ''' otherwise the entries keep their times and OK is disabled.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        Dim res As Boolean

        Dim st時刻 As New Date
        Dim en時刻 As New Date

        Dim スケジュール As List(Of c週間DB_計画書) = スケジュール_計画書_基本()
        Dim dd曜日 As Date


        Dim スケ As c週間DB_計画書

        For Each スケ In スケジュール_計画書_基本()

            With スケ
                If (DateJpModule.IsDate(画面_text開始時間.Text) AndAlso DateJpModule.IsDate(画面_text終了時間.Text)) Then
                    .サービス開始日時 = DateJp.CDate(画面_text開始時間.Text)
                    .サービス終了日時 = DateJp.CDate(画面_text終了時間.Text)
                    画面_OK_ボタン.Enabled = True
                Else
                    画面_OK_ボタン.Enabled = False
                End If
            End With
        Next

        Return res
    End Function

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
    End Sub

    ''' <summary>
    ''' Hook for subclasses to apply defaults after an office is chosen; it does nothing here.
    ''' </summary>
    Public Overridable Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jjV2 As cCashJigyosyo)
    End Sub

    ''' <summary>
    ''' Saves the name history, then records OK and the current schedule in Run before the shared
    ''' close path runs.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        Dim スケ As c週間DB_計画書

        スケ = スケジュール_計画書_基本()(0)


        '得試で実装
        画面_hist保険外サービス_名称._Myデータ保存("")
        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.OK
        Run.サービス種類吹き出し_計画書_スケジュール = CType(Getデータ_基本(), c吹き出し_データ_計画書_共通).スケジュールデータ

        PropLog.Debug週間計画書Log("吹き出しClosed By [OK ボタン] ==================================")

        ' Reuses the cancel handler so that OK, cancel and delete all close the same way.
        btnCancel_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Closes the client form and then notifies Run with False.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs)
        Run.クライアントForm.Close()

        PropLog.Debug週間計画書Log("吹き出しForm Close() Called ==================================")
        Run.Closedサービス種類吹き出し(False)
    End Sub

    Private Sub btn削除_Click(sender As Object, e As EventArgs)
        ' Answering No leaves the dialog open with the result unchanged.
        If vbNo = MsgBox("削除しますか？", vbYesNo) Then
            Exit Sub
        End If
        Run.サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.削除
        Run.サービス種類吹き出し_計画書_スケジュール = CType(Getデータ_基本(), c吹き出し_データ_計画書_共通).スケジュールデータ

        PropLog.Debug週間計画書Log("吹き出しClosed By [削除 ボタン] ==================================")

        btnCancel_Click(sender, e)
    End Sub


    Private Sub picタイトル_Paint(sender As Object, e As PaintEventArgs)
        Dim grq As Graphics = e.Graphics

        ' The title text is drawn at (3,3) only at run time, not in the designer.
        If (False = fc._Isデザインモード()) Then
            fc.gグラフィック関係.draw文字列(grq, 3, 3, 画面_lblサービス種類タイトル.Text, Color.Black, "ＭＳ ゴシック", 10, True)

        End If
    End Sub
    Private mIsタイトル_ドラッグ As Boolean
    Private mタイトルXY As Point


    ''' <summary>
    ''' Stores the grab point in title-bar coordinates; MouseMove uses it as the reference.
    ''' </summary>
    Private Sub picタイトル_MouseDown(sender As Object, e As MouseEventArgs)

        mIsタイトル_ドラッグ = True
        mタイトルXY.X = e.Location.X
        mタイトルXY.Y = e.Location.Y

    End Sub
    ''' <summary>
    ''' The form moves by the cursor's offset from the grab point; since the title moves with the
    ''' form, the grab point stays under the cursor. Each new position is remembered under the list
    ''' option kind, or "計画" when that kind is empty.
    ''' </summary>
    Private Sub picタイトル_MouseMove(sender As Object, e As MouseEventArgs)
        If (mIsタイトル_ドラッグ) Then
            Dim fm As Form = Getフォーム_クライアント()
            With fm
                .Left = .Left + (e.Location.X - mタイトルXY.X)
                .Top = .Top + (e.Location.Y - mタイトルXY.Y)

                Dim FrmNm As String = m事業所リスト.JigyosyoListOptionSyurui
                If ("" = FrmNm) Then
                    FrmNm = "計画"
                End If

                mFirstCare_共通情報.サービス種類吹き出し_XY座標(FrmNm) = New Point(.Left, .Top)
            End With
        End If
    End Sub
    Private Sub picタイトル_MouseUp(sender As Object, e As MouseEventArgs)
        mIsタイトル_ドラッグ = False
    End Sub

    Private Sub Showツールチップ(ByVal x As Integer, ByVal y As Integer, ByVal text As String)
    End Sub
    Private mToolTipXY As Point


    ''' <summary>
    ''' Passes the button's text and new selection state on, then copies the screen values back into
    ''' the schedule and logs the state.
    ''' </summary>
    Private Sub btn曜日_Click(sender As Object, e As EventArgs)
        Dim mb As MyButton = CType(sender, MyButton)
        PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 曜日ボタン Click Text[" & mb._My文字列 & "]")

        '初期に戻すを使用
        btn曜日_Click処理(mb._My文字列, mb._MyIs選択状態)

        Dim スケジュール As List(Of c週間DB_計画書) = CType(Getデータ_基本(), c吹き出し_データ_計画書_共通).スケジュールデータ

        InvokeScreen2Data()

        PropLog.Debug週間計画書Log("週間計画書 サービスダイアログ 曜日ボタンt <Exit> " & Make週間計画書ログInf())

    End Sub
    Public Sub btn曜日_Click処理(ByVal i曜日 As String, ByVal isOn As Boolean)

        If (i曜日 = "") Then

        Else
        End If

    End Sub


    ''' <summary>
    ''' Shows the minute span in a label, e.g. 09:00 to 10:30 gives 【90分未満】; the span is only
    ''' computed when both texts parse as times.
    ''' </summary>
    Public Overridable Sub クライアントForm_XX_時間_TextChanged(sender As Object, e As EventArgs)

        If (DateJpModule.IsDate(画面_text開始時間.Text) AndAlso DateJpModule.IsDate(画面_text終了時間.Text)) Then

            時間数 = DateDiff(DateInterval.Minute, DateJp.CDate(画面_text開始時間.Text), DateJp.CDate(画面_text終了時間.Text))

            Dim str時間 As String = 時間数
            ' マイナスの場合 24時をまたぐ場合的な…
            If (時間数 < 0) Then
                ' Wraps across midnight: 23:00 to 01:00 gives -1320, and adding 1440 shows 120.
                str時間 = 時間数 + 1440
            End If


            Dim str未満 As String = "未満"
            Dim int_サービス種類 As Integer = 0
            If (スケジュール_計画書_基本() IsNot Nothing AndAlso 0 < スケジュール_計画書_基本().Count) Then
                If (Not (mCashManager.m初期値情報 Is Nothing)) Then
                    int_サービス種類 = fc.ToInt(スケジュール_計画書_基本()(0).対象_サービス種類, False)
                    Dim str区切り As String = ""
                    ' Picks the per-kind threshold setting; kinds 13 and 63 share one setting, as
                    ' do 72 and 74, and any other kind keeps 未満.
                    If (15 = int_サービス種類) Then
                        str区切り = mCashManager.m初期値情報.時間区切り_15_未満_以上
                    ElseIf (16 = int_サービス種類) Then
                        str区切り = mCashManager.m初期値情報.時間区切り_16_未満_以上
                    ElseIf (11 = int_サービス種類) Then
                        str区切り = mCashManager.m初期値情報.時間区切り_11_未満_以上
                    ElseIf (13 = int_サービス種類) OrElse (63 = int_サービス種類) Then
                        str区切り = mCashManager.m初期値情報.時間区切り_13_未満_以上
                    ElseIf (72 = int_サービス種類) OrElse (74 = int_サービス種類) Then
                        str区切り = mCashManager.m初期値情報.時間区切り_72_未満_以上
                    ElseIf (78 = int_サービス種類) Then
                        str区切り = mCashManager.m初期値情報.時間区切り_78_未満_以上
                    End If
                    ' Any setting that converts to 2 or more switches the suffix to 以上, e.g. "2"
                    ' gives 【90分以上】.
                    If (2 <= fc.ToInt(str区切り, False)) Then
                        str未満 = "以上"
                    End If
                End If
            End If
            画面_lbl時間間隔.Text = String.Format("【{0}分{1}】", str時間, str未満)
        Else
            画面_lbl時間間隔.Text = ""
        End If

    End Sub

    Public Sub クライアントForm_radio訪問介護区分_Click(sender As Object, e As EventArgs)
        ' When the sender is 身体, the end time is shown and cleared only if it was hidden; any
        ' other sender hides the end time.
        If (sender.Equals(画面_radioサービス区分_身体)) Then
            '  身体介護にチェックしたとき
            If (False = 画面_text終了時間.Visible) Then
                画面_text終了時間.Visible = True
                画面_text終了時間.Text = ""
            End If
        Else
            ' 生活援助にチェックしたとき
            画面_text終了時間.Visible = False

        End If
    End Sub

    Public Sub クライアントForm_hist保険外サービス_Changed(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Yes/No styles get the system-modal flag added; OK and OK/Cancel styles are passed to MsgBox
    ''' unchanged.
    ''' </summary>
    Public Function ShowMsg(msg As String, Optional button As MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
        Select Case button
            Case vbOKOnly, vbOKCancel
            Case vbYesNo, vbYesNoCancel
                button = vbSystemModal Or button
        End Select

        Return MsgBox(msg, button)

    End Function

    Public Overrides Function IsNew時RefreshRiyosyaListが必要() As Boolean
        Return False
    End Function


End Class
