' Lists residents for one date and one meal or snack slot so staff can record intake values per
' row, then saves those values to the intake table. A change to any search control rebuilds the
' rows: make利用者リスト loads the intake records for the date and builds one row per resident, Is条件_一致
' filters them, and show平均_喫食率_喫飲量 updates the averages. Picking a value in a row, or the bulk
' "complete" button, writes it into the row and then into the matching intake record, or appends a
' record with an empty key. Saving runs updateProc under a DB lock, which rewrites changed keyed
' records and inserts keyless ones. IsUpdate and the save button track unsaved edits between these
' steps.
Option Strict On
Option Explicit On

Imports FCLib

''' <summary>
''' The base class drives the list. It calls Is条件_一致, Display1行分 and the 画面_ properties, while this
''' class supplies the data and the edit handling.
''' </summary>
Public Class cV4_日常業務_食事摂取_一覧設定 : Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Created in initControls and set to Nothing by クライアントForm_Nothing. Every screen property
    ''' below reads through it.
    ''' </summary>
    Private WithEvents クライアントForm As fV4_日常生活_食事摂取_一覧設定
#Region "＜変　数＞"
    Private mPageNo As en画面モード = en画面モード.一覧設定
    ''' <summary>
    ''' Holds the date control itself, not a copy of its value. It is assigned in initControls and
    ''' read when the search date is taken.
    ''' </summary>
    Private mDate対象年月日 As MyDate
    Private mクリック直前_Date日付 As Date

    ''' <summary>
    ''' Snapshot of the filter last applied. 検索コントロールChange writes these values, Is条件_一致 reads them,
    ''' and a discarded change restores the controls from them. For the string fields, an empty
    ''' string means that filter is off; a checked box stores its own label text.
    ''' </summary>
    Private m検索条件_対象年月日 As Date
    Private m検索条件_食事またはおやつ As String
    Private m検索条件_未入力のみ表示 As String
    Private m検索条件_施設入所区分_通所 As String
    Private m検索条件_施設入所区分_ショート As String
    Private m検索条件_施設入所区分_入所 As String
    Private m検索条件_建物区分 As String

    ''' <summary>
    ''' One inner list per resident, holding that resident's meal-management entries. Element (0) of
    ''' each inner list supplies the service type and floor for the row.
    ''' </summary>
    Private m全利用者分_食事管理情報データリスト As List(Of List(Of cデータ_食事管理情報))
    ''' <summary>
    ''' Intake records for the shown date only. Rows copy their edits into these objects. A record
    ''' with an empty 更新キー has not been stored yet and is inserted on save.
    ''' </summary>
    Private m全利用者分_食事摂取データリスト As List(Of cデータ_食事摂取)
    ''' <summary>
    ''' Schedule data that make利用者リスト reloads for the month of the search date. The residence-mode
    ''' code uses it for floor, room and away status.
    ''' </summary>
    Private mスケジュール情報 As cデータ_利用者_スケジュール情報
#End Region

    ''' <summary>
    ''' Lets the base class reach the form without knowing its concrete type.
    ''' </summary>
    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub


    ''' <summary>
    ''' The list control that the base class fills with the rows built here.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl表示件数() As Label
        Get
            Return クライアントForm.lbl表示件数
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_背景Picture() As PictureBox
        Get
            Return クライアントForm.PictureBox1
        End Get
    End Property


    ''' <summary>
    ''' Shared values written by Init食事摂取_デフォルト値. The bulk "complete" action reads them, and some
    ''' combo columns use them as their default selection.
    ''' </summary>
    Public Shared 食事摂取_デフォルト値_食事_主食 As String
    Public Shared 食事摂取_デフォルト値_食事_副食 As String
    Public Shared 食事摂取_デフォルト値_食事_汁物 As String
    Public Shared 食事摂取_デフォルト値_食事_お茶類 As String

    Public Shared 食事摂取_デフォルト値_おやつ_おやつ As String
    Public Shared 食事摂取_デフォルト値_おやつ_飲み物 As String
    ''' <summary>
    ''' Main and side dish take the key of the first entry in their combo lists, so they follow
    ''' whatever those lists put first. Soup, tea and drink use the fixed keys "140", "100" and
    ''' "100", which must exist in the matching combo lists.
    ''' </summary>
    Public Shared Sub Init食事摂取_デフォルト値()
        食事摂取_デフォルト値_食事_主食 = cデータ_食事摂取.ComboData_食事_主食(0).内部キー
        食事摂取_デフォルト値_食事_副食 = cデータ_食事摂取.ComboData_食事_副食(0).内部キー
        食事摂取_デフォルト値_食事_汁物 = "140"
        食事摂取_デフォルト値_食事_お茶類 = "100"

        食事摂取_デフォルト値_おやつ_おやつ = cデータ_食事摂取.ComboData_おやつ_おやつ(0).内部キー
        食事摂取_デフォルト値_おやつ_飲み物 = "100"
    End Sub
#Region "＜コンストラクタ＞"

    ''' <summary>
    ''' Builds the form and registers it with Run as the loaded client form. The wait cursor set
    ''' here stays on until クライアントForm_Myプログラム開始 restores it.
    ''' </summary>
    Sub New()
        MyBase.New()

        Me.initControls()

        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        クライアントForm.Cursor = Cursors.WaitCursor  '2020/03/24
    End Sub

    ''' <summary>
    ''' Creates the form, sets up mode-dependent visibility, builds the seven per-row controls and
    ''' wires all handlers. It also runs the first search through set日付情報.
    ''' </summary>
    Private Sub initControls()
        Me.クライアントForm = New fV4_日常生活_食事摂取_一覧設定

        Me.クライアントForm.btn印刷.Visible = False

        ' Runs before the search handlers are attached, so setting SelectedIndex inside it does
        ' not trigger a reload.
        makeCombo()

        With クライアントForm
            If FCLib.fc.Is居住モード Then
                .Label36.Visible = False
                .Label8.Visible = False
                .Label9.Visible = False
                .Label20.Visible = False
                .Label12.Visible = False
                .Label13.Visible = False
                .Label29.Visible = False
            End If

            If FCLib.fc.Is居住モード OrElse FCLib.fc.Is生活介護版 Then
                .zBaseスケジュール区分.Visible = False
            End If

            ' The header and totals panels share one background colour, which is derived from
            ' Run.MajorNo.
            .zBase見出し.BackColor = Run.Get背景色と枠色(Run.MajorNo)
            .zBase合計.BackColor = .zBase見出し.BackColor

            ' Must run before the extra controls below read the default values.
            Init食事摂取_デフォルト値()

            ' A placeholder range only; make利用者リスト reloads the schedule for the searched month
            ' before it is used.
            Me.mスケジュール情報 = New cデータ_利用者_スケジュール情報(DateJp.CDate("平成21年4月1日"), #4/30/2023#, "", True)

            .lbl目安.Text = mCashManager.m初期値情報.食事_目安などコメント

            ' With afternoon-only snacks, the morning snack button is hidden and the later buttons
            ' shift left by one slot. Each assignment reads a Left value before it is overwritten:
            ' 夕食 takes pm snack's spot, pm snack takes 昼食's, and 昼食 takes am snack's.
            If mCashManager.m初期値情報.食事_おやつ = "午後のみ" Then
                .btn食事_amおやつ.Visible = False
                .btn食事_夕食.Left = .btn食事_pmおやつ.Left
                .btn食事_pmおやつ.Left = .btn食事_昼食.Left
                .btn食事_昼食.Left = .btn食事_amおやつ.Left
            End If
            AddHandler .btn保存.Click, AddressOf Click_保存ボタン

            ' Seven definitions fill indexes 0 to 6 of an array declared with upper bound 6. No is
            ' incremented before each store. The index becomes the column index passed to
            ' MyRequestボタン値 and MyButtonClick: 0–3 are meal combos, 4–5 are snack combos and 6 is
            ' the image button.
            Dim No As Integer = -1
            Dim width_c As Integer = 48
            Dim extra() As My一覧SelectListコントロール付き.cExtraコントロール_定義 = New My一覧SelectListコントロール付き.cExtraコントロール_定義(6) {}
            Dim ex As My一覧SelectListコントロール付き.cExtraコントロール_定義
            ex = New My一覧SelectListコントロール付き.cExtraコントロール_定義() : No += 1

            extra(No) = ex
            With ex
                .ctl = New MyComboButton
                .left = 126
                .width = width_c
                .comboList = cデータ_食事摂取.ComboData_食事_主食
            End With
            ex = New My一覧SelectListコントロール付き.cExtraコントロール_定義() : No += 1
            extra(No) = ex
            With ex
                .ctl = New MyComboButton
                ' Each meal combo starts 2 pixels after the previous one. The lefts work out to
                ' 126, 176, 226 and 276 with width 48.
                .left = extra(No - 1).left + width_c + 2
                .width = width_c
                .comboList = cデータ_食事摂取.ComboData_食事_副食
            End With
            ex = New My一覧SelectListコントロール付き.cExtraコントロール_定義() : No += 1
            extra(No) = ex
            With ex
                .ctl = New MyComboButton
                .left = extra(No - 1).left + width_c + 2
                .width = width_c
                .comboList = cデータ_食事摂取.ComboData_食事_汁物
                .defaultValue = 食事摂取_デフォルト値_食事_汁物
            End With
            ex = New My一覧SelectListコントロール付き.cExtraコントロール_定義() : No += 1
            extra(No) = ex
            With ex
                .ctl = New MyComboButton
                .left = extra(No - 1).left + width_c + 2
                .width = width_c
                .comboList = cデータ_食事摂取.ComboData_食事_お茶類
                .defaultValue = 食事摂取_デフォルト値_食事_お茶類
            End With

            ex = New My一覧SelectListコントロール付き.cExtraコントロール_定義() : No += 1
            extra(No) = ex
            With ex
                .ctl = New MyComboButton
                ' The snack combos sit over the meal columns. Which group shows values is decided
                ' in MyRequestボタン値, which returns Nothing for the inactive group.
                .left = extra(0).left
                .width = width_c * 2
                .comboList = cデータ_食事摂取.ComboData_おやつ_おやつ
            End With
            ex = New My一覧SelectListコントロール付き.cExtraコントロール_定義() : No += 1
            extra(No) = ex
            With ex
                .ctl = New MyComboButton
                ' Placed right after the snack combo: 126 + 96 + 2 = 224, with the same width of
                ' 96.
                .left = extra(No - 1).left + extra(No - 1).width + 2
                .width = extra(No - 1).width
                .comboList = cデータ_食事摂取.ComboData_おやつ_飲み物
                .defaultValue = 食事摂取_デフォルト値_おやつ_飲み物
            End With

            ex = New My一覧SelectListコントロール付き.cExtraコントロール_定義() : No += 1
            extra(No) = ex
            With ex
                .ctl = New MyImageボタン
                .left = 338
                .width = 11
            End With
            クライアントForm.My一覧SelectListコントロール付き1._CreateControl(extra, -1)
            ' The first event asks for each cell's current value. The second reports a user's
            ' pick, which MyButtonClick stores.
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン値, AddressOf クライアントForm_MyRequestボタン値
            AddHandler .My一覧SelectListコントロール付き1._MyButtonClick, AddressOf クライアントForm_MyButtonClick

            Dim btns() As MyButton = Nothing

            Dim ctls() As Control = Nothing

            Dim btn As MyButton

            .btn一覧設定._MyIs選択状態 = True
            .btn食事_朝食._MyIs選択状態 = False
            ' Chooses the starting slot from the current time, compared as text. A time before
            ' "12:00" selects breakfast and one before "18:00" selects lunch; a later time before
            ' "23:59" selects supper. At exactly "23:59" no branch runs and the slot condition
            ' stays Nothing.
            If FCLib.fc.d日付関係.時間HM(FCLib.fc.d日付関係.当日(False), False) < "12:00" Then
                .btn食事_朝食._MyIs選択状態 = True
                Me.m検索条件_食事またはおやつ = "朝食"
            ElseIf FCLib.fc.d日付関係.時間HM(FCLib.fc.d日付関係.当日(False), False) < "18:00" Then
                .btn食事_昼食._MyIs選択状態 = True
                Me.m検索条件_食事またはおやつ = "昼食"
            ElseIf FCLib.fc.d日付関係.時間HM(FCLib.fc.d日付関係.当日(False), False) < "23:59" Then
                .btn食事_夕食._MyIs選択状態 = True
                Me.m検索条件_食事またはおやつ = "夕食"
            End If

            Me.mDate対象年月日 = .date対象年月日
            btns = {.btn一覧設定, .btn利用者別設定}


            ' Set before the change handler is attached on the next line, so this assignment does
            ' not start a search. set日付情報 starts the first search explicitly.
            .date対象年月日._My日付 = DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.当日(False)))
            AddHandler .date対象年月日._MyTextChanged, AddressOf クライアントForm_検索コントロールChange

            ' Changing any of these controls reruns the search through 検索コントロールChange.
            ctls = New Control() {
                .CheckBox4, .btn食事_朝食, .btn食事_amおやつ, .btn食事_昼食,
                .btn食事_pmおやつ, .btn食事_夕食, .CheckBox1, .CheckBox2,
                .CheckBox3, .cmb建物区分}

            ' Performs the initial load. At this point 検索コントロールChange receives the date control as
            ' sender, so the search date gets recorded.
            Me.set日付情報()

            ' Both view buttons first ask whether leaving is allowed (Clicking), then switch pages
            ' (Click).
            For Each btn In btns
                AddHandler btn._MyClicking, AddressOf クライアントForm_一覧表示ボタンClicking

                AddHandler btn._MyClick, AddressOf クライアントForm_一覧表示ボタンClick
            Next

            ' Adds a caption to the left of the floor combo. AutoSize is set before Width is read,
            ' so the left edge is the combo's left minus the fitted label width minus 2.
            If FCLib.fc.Is生活介護版 OrElse FCLib.fc.Is居住モード Then
                Dim bldLabel As New Label
                クライアントForm.cmb建物区分.Parent.Controls.Add(bldLabel)
                With bldLabel
                    .AutoSize = True
                    .Text = "フロア情報："
                    .Left = クライアントForm.cmb建物区分.Left - .Width - 2
                    .Top = クライアントForm.cmb建物区分.Top + 4
                End With
                .zBaseスケジュール区分.Visible = False
            End If

            ' Attaches the change handler through the event that fits each control type, so every
            ' control in the array feeds the same search routine.
            For Each ctl In ctls
                If TypeOf (ctl) Is ComboBox Then
                    AddHandler TryCast(ctl, ComboBox).SelectedIndexChanged, AddressOf クライアントForm_検索コントロールChange
                ElseIf TypeOf (ctl) Is CheckBox Then
                    AddHandler TryCast(ctl, CheckBox).CheckedChanged, AddressOf クライアントForm_検索コントロールChange
                ElseIf TypeOf (ctl) Is MyButton Then
                    AddHandler TryCast(ctl, MyButton)._MyClick, AddressOf クライアントForm_検索コントロールChange
                End If
            Next
            ' The button is hidden at program start unless the debug flag in PropIni is on.
            AddHandler .btn完食一括設定.Click, AddressOf クライアントForm_btn完食一括設定Click
        End With
    End Sub
    ''' <summary>
    ''' After a Yes, the first pass writes default values into every displayed row that is not
    ''' absent or stopped. The second pass copies each such row into its intake record, or appends a
    ''' new record. The list, averages, save button and IsUpdate are then refreshed.
    ''' </summary>
    Private Sub クライアントForm_btn完食一括設定Click(sender As Object, e As EventArgs)
        If MsgBox("全員に対し、「完食」を設定しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        For Each sd As c一覧表示_データクラス In Me.表示データリスト
            With sd
                If .表示用_利用者_入居者不在 OrElse .日常業務_食事摂取_Is食止め OrElse _
                    .日常業務_食事摂取_Is食事箋または連絡票の退所による食止め Then
                    '無処理
                ElseIf 0 < InStr(Me.m検索条件_食事またはおやつ, "食") Then
                    .日常業務_食事摂取_主食 = 食事摂取_デフォルト値_食事_主食
                    .日常業務_食事摂取_副食 = 食事摂取_デフォルト値_食事_副食
                    .日常業務_食事摂取_汁物 = 食事摂取_デフォルト値_食事_汁物
                    .日常業務_食事摂取_お茶類 = 食事摂取_デフォルト値_食事_お茶類
                ElseIf 0 < InStr(Me.m検索条件_食事またはおやつ, "おやつ") Then
                    .日常業務_食事摂取_おやつ = 食事摂取_デフォルト値_おやつ_おやつ
                    .日常業務_食事摂取_飲み物 = 食事摂取_デフォルト値_おやつ_飲み物
                End If
            End With
        Next
        For Each sd As c一覧表示_データクラス In Me.表示データリスト
            With sd
                If .表示用_利用者_入居者不在 OrElse _
                    .日常業務_食事摂取_Is食止め Then
                    Continue For
                ElseIf .日常業務_食事摂取_Is食事箋または連絡票の退所による食止め Then
                    Continue For
                End If

                ' A record already added for the row's resident, date and slot is matched as well,
                ' even before it has a key. A row without any record gets a new record appended.
                Dim isArisoo As Boolean = False
                ' The record found by resident, date and slot is accepted first. Otherwise a
                ' record is accepted only if it has a non-empty key equal to the row's key.
                Dim kiroku As cデータ_食事摂取 = cデータ_食事摂取.Find利用者(Me.m全利用者分_食事摂取データリスト, _
                    sd.食事管理情報_登録状況一覧用_データ.FK_利用者, sd.日常業務_食事摂取_対象年月日, Me.m検索条件_食事またはおやつ)
                For Each sd_kiroku As cデータ_食事摂取 In Me.m全利用者分_食事摂取データリスト
                    With sd_kiroku
                        If sd_kiroku Is kiroku Then
                        ElseIf "" = .更新キー Then
                            Continue For
                        ElseIf .更新キー <> sd.日常業務_食事摂取_更新キー Then
                            Continue For
                        End If

                        ' The record's own category decides which fields are copied, so a meal
                        ' record never receives snack values.
                        If 0 < InStr(.食事摂取_区分, "食") Then
                            .食事_主食 = sd.日常業務_食事摂取_主食
                            .食事_副食 = sd.日常業務_食事摂取_副食
                            .食事_汁物 = sd.日常業務_食事摂取_汁物
                            .食事_お茶類 = sd.日常業務_食事摂取_お茶類
                        ElseIf 0 < InStr(.食事摂取_区分, "おやつ") Then
                            .おやつ_おやつ = sd.日常業務_食事摂取_おやつ
                            .おやつ_飲み物 = sd.日常業務_食事摂取_飲み物
                        End If
                        ' Only records flagged here are rewritten by updateProc; keyless records
                        ' are inserted whatever their flag.
                        .Is更新あり = True
                        isArisoo = True
                        Exit For
                    End With
                Next
                If isArisoo Then
                ElseIf 0 < InStr(Me.m検索条件_食事またはおやつ, "おやつ") Then
                    ' An empty key marks this record for insertion in updateProc.
                    cデータ_食事摂取.Add利用者(Me.m全利用者分_食事摂取データリスト, "",
                                          sd.食事管理情報_登録状況一覧用_データ.FK_利用者, _
                                          sd.日常業務_食事摂取_対象年月日, _
                                          Me.m検索条件_食事またはおやつ, _
                                          sd.日常業務_食事摂取_おやつ,
                                          sd.日常業務_食事摂取_飲み物)
                Else
                    cデータ_食事摂取.Add利用者(Me.m全利用者分_食事摂取データリスト, "",
                      sd.食事管理情報_登録状況一覧用_データ.FK_利用者, _
                      sd.日常業務_食事摂取_対象年月日, _
                      Me.m検索条件_食事またはおやつ, _
                      sd.日常業務_食事摂取_主食,
                      sd.日常業務_食事摂取_副食,
                      sd.日常業務_食事摂取_汁物,
                      sd.日常業務_食事摂取_お茶類)

                End If
            End With
        Next
        クライアントForm.My一覧SelectListコントロール付き1.Refresh()
        Me.show平均_喫食率_喫飲量()

        クライアントForm.btn保存.Enabled = True
        IsUpdate = True
    End Sub

    ''' <summary>
    ''' Fills the floor combo from the cached room data and selects its first entry.
    ''' </summary>
    Private Sub makeCombo()

        cデータ_NewType_登録_部屋情報.Make建物区分Combo(mCashManager.mRoom, Me.クライアントForm.cmb建物区分)
        Me.クライアントForm.cmb建物区分.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Hides the bulk button unless the debug flag is set, runs the base start-up, then clears the
    ''' wait cursor set in the constructor.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        If PropIni.IsDebug_食事摂取_完食一括設定 = False Then
            クライアントForm.btn完食一括設定.Visible = False
        End If
        MyBase.クライアントForm_Myプログラム開始()

        クライアントForm.Cursor = Cursors.Default  '2020/03/24
    End Sub


#End Region

    ''' <summary>
    ''' Shows the control's date in the date panel and reruns the search with the date control as
    ''' sender. The rerun is skipped while events are being suppressed.
    ''' </summary>
    Private Sub set日付情報()
        Dim date対象年月日 As Date = クライアントForm.date対象年月日._My日付

        mクリック直前_Date日付 = date対象年月日

        With Me.クライアントForm
            .My日付表示パネル1._My日付 = date対象年月日
            If mIsIgnoreEvent = False Then
                Me.クライアントForm_検索コントロールChange(.date対象年月日, Nothing) '2015/10/21
            End If
        End With
    End Sub


    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
    End Sub

    ''' <summary>
    ''' Supplies the value for one cell of one row. An index out of range leaves value untouched. A
    ''' row marked absent gets Nothing in every column. The meal columns 0–3 show only while a meal
    ''' slot is selected, and the snack columns 4–5 only while it is not. A field that is Nothing is
    ''' shown as "".
    ''' </summary>
    Private Sub クライアントForm_MyRequestボタン値(ByRef value As Object, データ絶対位置_Index As Integer, カラムIndex As Integer, ctl As Control)
        ' True only while breakfast, lunch or supper is selected. With a snack selected it is
        ' False, so columns 0–3 return Nothing and columns 4–5 return their values.
        Dim isポップアップ対象列 As Boolean = If(クライアントForm.btn食事_朝食._MyIs選択状態 OrElse クライアントForm.btn食事_昼食._MyIs選択状態 OrElse クライアントForm.btn食事_夕食._MyIs選択状態, True, False)

        If データ絶対位置_Index < 0 Then
            Exit Sub
        ElseIf 表示データリスト.Count <= データ絶対位置_Index Then
            Exit Sub
        End If
        Dim sd As c一覧表示_データクラス = 表示データリスト(データ絶対位置_Index)
        With sd

            If sd.表示用_利用者_入居者不在 Then
                value = Nothing
                Exit Sub
            End If
            If 0 = カラムIndex Then
                value = Nothing
                If isポップアップ対象列 Then
                    value = ""
                    If .日常業務_食事摂取_主食 IsNot Nothing Then

                        value = .日常業務_食事摂取_主食

                    End If
                End If
            ElseIf 1 = カラムIndex Then
                value = Nothing
                If isポップアップ対象列 Then
                    value = ""
                    If .日常業務_食事摂取_副食 IsNot Nothing Then
                        value = .日常業務_食事摂取_副食
                    End If
                End If
            ElseIf 2 = カラムIndex Then
                value = Nothing
                If isポップアップ対象列 Then
                    value = ""
                    If .日常業務_食事摂取_汁物 IsNot Nothing Then
                        value = .日常業務_食事摂取_汁物
                    End If
                End If
            ElseIf 3 = カラムIndex Then
                value = Nothing
                If isポップアップ対象列 Then
                    value = ""
                    If .日常業務_食事摂取_お茶類 IsNot Nothing Then
                        value = .日常業務_食事摂取_お茶類
                    End If
                End If
            ElseIf 4 = カラムIndex Then
                value = Nothing
                If isポップアップ対象列 = False Then
                    value = ""
                    If .日常業務_食事摂取_おやつ IsNot Nothing Then
                        value = .日常業務_食事摂取_おやつ
                    End If
                End If
            ElseIf 5 = カラムIndex Then
                value = Nothing
                If isポップアップ対象列 = False Then
                    value = ""
                    If .日常業務_食事摂取_飲み物 IsNot Nothing Then
                        value = .日常業務_食事摂取_飲み物
                    End If
                End If
            ElseIf 6 = カラムIndex Then
                If .日常業務_食事摂取_メモ IsNot Nothing Then
                    ' Memos keep their line breaks as vertical tabs, and the cell shows them as
                    ' CR/LF.
                    value = Replace(.日常業務_食事摂取_メモ, vbVerticalTab, vbCrLf)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stores the picked key in the row field that matches the column. It then copies all six row
    ''' fields into the record for that resident, date and slot, or into the record sharing the
    ''' row's key. If none matches, it appends a keyless record. Finally it marks the screen changed
    ''' and recalculates the averages.
    ''' </summary>
    Private Sub クライアントForm_MyButtonClick(sender As Object, データ絶対位置_Index As Integer, cd As FCLib.cComboData, カラムIndex As Integer)

        ' Returns until the first search has loaded the intake records for the date.
        If Me.m全利用者分_食事摂取データリスト Is Nothing Then
            Exit Sub
        End If

        Dim selectedKey As String = ""
        ' A cleared selection stores an empty key, which the averages and the "all entered" check
        ' treat as not entered.
        If CType(sender, MyComboButton).SelectedItem IsNot Nothing Then
            selectedKey = CType(sender, MyComboButton).SelectedItem.内部キー
        End If
        If 0 = カラムIndex Then
            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_主食 = selectedKey
        ElseIf 1 = カラムIndex Then
            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_副食 = selectedKey
        ElseIf 2 = カラムIndex Then
            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_汁物 = selectedKey
        ElseIf 3 = カラムIndex Then
            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_お茶類 = selectedKey
        ElseIf 4 = カラムIndex Then
            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_おやつ = selectedKey
        ElseIf 5 = カラムIndex Then
            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_飲み物 = selectedKey
        End If

        Dim ari As Boolean = False
        Dim kiroku As cデータ_食事摂取 = cデータ_食事摂取.Find利用者(Me.m全利用者分_食事摂取データリスト, _
            Me.表示データリスト(データ絶対位置_Index).食事管理情報_登録状況一覧用_データ.FK_利用者, _
            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_対象年月日, Me.m検索条件_食事またはおやつ)
        For Each sd As cデータ_食事摂取 In Me.m全利用者分_食事摂取データリスト
            With sd
                ' Uses the same matching rule as the bulk action: the record that was found is
                ' accepted, or else a record with a non-empty key equal to the row's key.
                If sd Is kiroku Then
                ElseIf "" = .更新キー Then
                    Continue For
                ElseIf .更新キー <> Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_更新キー Then
                    Continue For
                End If

                ' Unlike the bulk action, all six fields are copied whatever the record's
                ' category.
                .食事_主食 = Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_主食
                .食事_副食 = Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_副食
                .食事_汁物 = Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_汁物
                .食事_お茶類 = Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_お茶類

                .おやつ_おやつ = Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_おやつ
                .おやつ_飲み物 = Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_飲み物

                .Is更新あり = True
                Me.IsUpdate = True
                クライアントForm.btn保存.Enabled = True

                ari = True
                Exit For
            End With
        Next

        ' No record matched, so a new one with an empty key is appended. It is inserted on
        ' save.
        If ari = False Then
            If 0 < InStr(Me.m検索条件_食事またはおやつ, "おやつ") Then
                cデータ_食事摂取.Add利用者(Me.m全利用者分_食事摂取データリスト, "",
                                            Me.表示データリスト(データ絶対位置_Index).食事管理情報_登録状況一覧用_データ.FK_利用者, _
                                            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_対象年月日, _
                                            Me.m検索条件_食事またはおやつ, _
                                            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_おやつ,
                                            Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_飲み物)
            Else
                cデータ_食事摂取.Add利用者(Me.m全利用者分_食事摂取データリスト, "",
                                          Me.表示データリスト(データ絶対位置_Index).食事管理情報_登録状況一覧用_データ.FK_利用者, _
                                          Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_対象年月日, _
                                          Me.m検索条件_食事またはおやつ, _
                                          Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_主食, _
                                          Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_副食, _
                                          Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_汁物, _
                                          Me.表示データリスト(データ絶対位置_Index).日常業務_食事摂取_お茶類)
            End If
            Me.IsUpdate = True
            クライアントForm.btn保存.Enabled = True
        End If
        Me.show平均_喫食率_喫飲量()

    End Sub



#Region "＜終了処理関連＞"
    ''' <summary>
    ''' Does nothing when there are no unsaved edits. It asks first when leaving the screen, and
    ''' also when the setting does not suppress the question. "No" discards edits only when leaving;
    ''' otherwise the edits stay pending. "Cancel" sets the cancel status. Saving clears the flags
    ''' only if InvokeSaveData returns True.
    ''' </summary>
    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)

        If Me.IsUpdate = False Then
            Exit Sub
        End If

        Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.通常

        Dim res As MsgBoxResult = MsgBoxResult.Yes

        If Me.Is他の画面へ移ろうとしているとき OrElse PropIni.Is保存確認メッセージなし = False Then
            res = MsgBox("保存しますか？", MsgBoxStyle.YesNoCancel)
        End If
        If res = MsgBoxResult.No Then
            If Me.Is他の画面へ移ろうとしているとき Then
                Me.IsUpdate = False
            Else
                '無処理
            End If
        ElseIf res = MsgBoxResult.Cancel Then
            Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.キャンセル
        Else
            '"保存する"アクション
            If Me.InvokeSaveData(False) Then
                ' Clears the change flags so the next save does not rewrite the same records.
                cデータ_食事摂取.Reset更新あり(Me.m全利用者分_食事摂取データリスト)
                Me.IsUpdate = False
                クライアントForm.btn保存.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs updateProc through LockありのDB更新 and returns the result of that call.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim adoObj As cAdo = FCLib.fc.AdoObj_Upd

        Dim iret As Boolean
        iret = adoObj.LockありのDB更新(AddressOf updateProc)
        Return iret
    End Function
    ''' <summary>
    ''' Works in two phases. First it updates stored records that have a key and are flagged as
    ''' changed. Then it inserts every record whose key is still empty, giving it a new GUID. The
    ''' screen id and the logged-in staff code and name are written onto each saved record.
    ''' </summary>
    Private Function updateProc(adoObj As cAdo) As Boolean

        ' Collects the key of each changed record that already has one. These keys form the [更新キー]
        ' condition for the update query.
        Dim nW As New cSqlString
        For Each sd_kiroku As cデータ_食事摂取 In Me.m全利用者分_食事摂取データリスト
            With sd_kiroku
                If "" = .更新キー Then
                    Continue For
                Else
                    If .Is更新あり Then
                        nW.Add(.更新キー, True, "'", ",", "")
                    End If
                End If
            End With
        Next
        ' Each selected DB row is matched to its record by key. A record is written only if it is
        ' still flagged as changed.
        For Each adoObj_update As cAdo In New SelectUpdate("T_日常業務_食事摂取記録", nW.Text("[更新キー]", False, False), Nothing)
            For Each sd_kiroku As cデータ_食事摂取 In Me.m全利用者分_食事摂取データリスト
                With sd_kiroku
                    If .更新キー = adoObj_update.GetString("[更新キー]") Then
                        If .Is更新あり Then
                            .設定画面ID = CStr(1)
                            .職員コード = PropRes.LoginUserId
                            .職員名 = mCashManager.Get職員情報(.職員コード).氏名

                            adoObj_update.Save_1レコード(sd_kiroku, cデータ_食事摂取.MyPublicFieldList)
                        End If
                        Exit For
                    End If
                End With
            Next
        Next

        'update以外を更新

        adoObj.GetRs_Update("T_日常業務_食事摂取記録", "")

        For Each sd_kiroku As cデータ_食事摂取 In Me.m全利用者分_食事摂取データリスト
            With sd_kiroku
                If "" = .更新キー Then
                    adoObj.Append()
                    ' Once the key is assigned, later clicks in the same session find this record
                    ' by key and update it rather than appending a duplicate.
                    .更新キー = System.Guid.NewGuid.ToString
                    .設定画面ID = CStr(1)
                    .職員コード = PropRes.LoginUserId
                    .職員名 = mCashManager.Get職員情報(.職員コード).氏名

                    adoObj.Save_1レコード(sd_kiroku, cデータ_食事摂取.MyPublicFieldList)
                    Continue For
                End If
            End With
        Next
        Return True

    End Function

#End Region

#Region "＜上部のdate変更時、おやつ・食事・未登録のみ表示／変更時＞"

    ''' <summary>
    ''' Rejects a date after today. The control is reset to the last applied date with events
    ''' suppressed, so the reset does not start another search.
    ''' </summary>
    Private Function is対象年月日チェック(ByVal i設定日付 As Date) As Boolean
        With クライアントForm
            If .date対象年月日._My日付 > DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.当日(False))) Then
                MsgBox("当日以降の日付は設定できません")

                mIsIgnoreEvent = True
                .date対象年月日._My日付 = m検索条件_対象年月日
                mIsIgnoreEvent = False

                Return False
            End If
        End With

        Return True
    End Function

#End Region

    ''' <summary>
    ''' While True, control events are ignored. It is set around programmatic changes to the
    ''' controls so that they do not trigger searches.
    ''' </summary>
    Private mIsIgnoreEvent As Boolean
    ''' <summary>
    ''' Central handler for every search control. Pending edits first go through the leave check. If
    ''' the result is to stay, the controls are rolled back to the stored conditions. Otherwise the
    ''' conditions are taken from the controls, the rows are rebuilt and filtered, and the averages
    ''' are recalculated.
    ''' </summary>
    Private Sub クライアントForm_検索コントロールChange(sender As Object, e As System.EventArgs)
        With クライアントForm
            If mIsIgnoreEvent Then
                Exit Sub
            End If

            ' Events stay suppressed while the leave check runs and while controls may be rolled
            ' back, so those control changes do not re-enter this handler.
            If Me.IsUpdate Then
                mIsIgnoreEvent = True

                Dim is破棄 As Boolean = False
                Me.Is他の画面へ移ろうとしているとき = True
                Me.カテゴリ別共通リスト_Clicking(is破棄)
                Me.Is他の画面へ移ろうとしているとき = False

                If is破棄 = False Then
                    If sender.Equals(.date対象年月日) Then
                        If is対象年月日チェック(.date対象年月日._My日付) = False Then
                            Exit Sub
                        End If
                    End If
                Else
                    ' Entered when カテゴリ別共通リスト_Clicking sets is破棄 to True. Every control is put
                    ' back to the snapshot and the handler exits without reloading.
                    With クライアントForm
                        .date対象年月日._My日付 = m検索条件_対象年月日
                        ' Each button's state is the result of comparing the stored slot with its
                        ' own name. For example, "昼食" leaves only the lunch button selected.
                        .btn食事_朝食._MyIs選択状態 = m検索条件_食事またはおやつ = "朝食"
                        .btn食事_昼食._MyIs選択状態 = m検索条件_食事またはおやつ = "昼食"
                        .btn食事_夕食._MyIs選択状態 = m検索条件_食事またはおやつ = "夕食"
                        .btn食事_amおやつ._MyIs選択状態 = m検索条件_食事またはおやつ = "amおやつ"
                        .btn食事_pmおやつ._MyIs選択状態 = m検索条件_食事またはおやつ = "pmおやつ"
                        .CheckBox4.Checked = If(m検索条件_未入力のみ表示 = "", False, True)
                        .CheckBox1.Checked = If(m検索条件_施設入所区分_通所 = "", False, True)
                        .CheckBox2.Checked = If(m検索条件_施設入所区分_ショート = "", False, True)
                        .CheckBox3.Checked = If(m検索条件_施設入所区分_入所 = "", False, True)
                        .cmb建物区分.Text = m検索条件_建物区分
                    End With
                    mIsIgnoreEvent = False
                    Exit Sub
                End If
            Else
                If sender.Equals(.date対象年月日) Then
                    If is対象年月日チェック(.date対象年月日._My日付) = False Then
                        Exit Sub
                    End If
                End If
            End If

            mIsIgnoreEvent = False

            Dim is読込 As Boolean = False

            ' Always True at this point, so every accepted change rebuilds the row list from the
            ' database.
            is読込 = True
            '検索文字列の設定↓
            If sender.Equals(.date対象年月日) Then
                Me.m検索条件_対象年月日 = mDate対象年月日._My日付
                is読込 = True
            ElseIf sender.Equals(.cmb建物区分) Then
                ' The floor condition is updated only when the floor combo itself raised the
                ' event.
                Me.m検索条件_建物区分 = CType(.cmb建物区分.SelectedItem, FCLib.cComboData).内部キー
            End If

            'Single選択ボタン
            Dim sgButtons() As MyButton = {.btn食事_朝食, .btn食事_amおやつ, .btn食事_昼食, .btn食事_pmおやつ, .btn食事_夕食}
            For Each btn As MyButton In sgButtons
                If sender.Equals(btn) Then
                    ' The slot comes from the text after the button's last underscore in its Name.
                    ' A button named btn食事_amおやつ would give "amおやつ", which must match the slot
                    ' strings used elsewhere.
                    Me.m検索条件_食事またはおやつ = Mid(btn.Name, InStrRev(btn.Name, "_") + 1)
                    ' Deselects the other slot buttons so that only one slot stays selected.
                    For Each btn2 As MyButton In sgButtons
                        If sender.Equals(btn2) Then
                        Else
                            btn2._MyIs選択状態 = False
                        End If
                    Next
                    Exit For
                End If
            Next

            ' Check boxes are re-read on every change, whichever control raised the event.
            Me.m検索条件_未入力のみ表示 = ""
            If .CheckBox4.Checked Then
                Me.m検索条件_未入力のみ表示 = "未入力"
            End If

            Me.m検索条件_施設入所区分_通所 = ""
            Me.m検索条件_施設入所区分_ショート = ""
            Me.m検索条件_施設入所区分_入所 = ""
            If .CheckBox1.Checked Then
                Me.m検索条件_施設入所区分_通所 = "通所"
            End If
            If .CheckBox2.Checked Then
                Me.m検索条件_施設入所区分_ショート = "ショート"
            End If
            If .CheckBox3.Checked Then
                Me.m検索条件_施設入所区分_入所 = "入所"
            End If

            If is読込 Then
                Me.make利用者リスト()
            End If

            Me.Reload画面上のリスト(True)

            Me.show平均_喫食率_喫飲量()
        End With
    End Sub
    ''' <summary>
    ''' Averages the entered values over all list rows, skipping stopped rows. Each field has its
    ''' own count, so a value is counted only when it is not empty. Example: main-dish values "100",
    ''' "50" and "" give a count of 2 and a sum of 150, so the label shows 75 %. CInt rounds halves
    ''' to even, so 2.5 becomes 2.
    ''' </summary>
    Private Sub show平均_喫食率_喫飲量()
        '平均_喫食率を表示

        Dim i主食 As Integer = 0
        Dim i副食 As Integer = 0
        Dim i汁物 As Integer = 0
        Dim iお茶 As Integer = 0

        Dim i主食_人数 As Integer = 0
        Dim i副食_人数 As Integer = 0
        Dim i汁物_人数 As Integer = 0
        Dim iお茶_人数 As Integer = 0

        Dim iおやつ As Integer = 0
        Dim i飲み物 As Integer = 0

        Dim iおやつ_人数 As Integer = 0
        Dim i飲み物_人数 As Integer = 0

        With クライアントForm
            For Each sd As c一覧表示_データクラス In Me.一覧データリスト
                With sd
                    If .日常業務_食事摂取_Is食止め Then
                        Continue For
                    End If

                    If "" <> .日常業務_食事摂取_主食 Then
                        i主食_人数 += 1
                        i主食 += FCLib.fc.ToInt(.日常業務_食事摂取_主食, False)
                    End If
                    If "" <> .日常業務_食事摂取_副食 Then
                        i副食_人数 += 1
                        i副食 += FCLib.fc.ToInt(.日常業務_食事摂取_副食, False)
                    End If
                    If "" <> .日常業務_食事摂取_汁物 Then
                        i汁物_人数 += 1
                        i汁物 += FCLib.fc.ToInt(.日常業務_食事摂取_汁物, False)
                    End If
                    If "" <> .日常業務_食事摂取_お茶類 Then
                        iお茶_人数 += 1
                        iお茶 += FCLib.fc.ToInt(.日常業務_食事摂取_お茶類, False)
                    End If

                    If "" <> .日常業務_食事摂取_おやつ Then
                        iおやつ_人数 += 1
                        iおやつ += FCLib.fc.ToInt(.日常業務_食事摂取_おやつ, False)
                    End If
                    If "" <> .日常業務_食事摂取_飲み物 Then
                        i飲み物_人数 += 1
                        i飲み物 += FCLib.fc.ToInt(.日常業務_食事摂取_飲み物, False)
                    End If
                End With
            Next

            ' The two labels hidden in snack mode are cleared as well, so that stale meal figures
            ' do not remain.
            .lbl主食_喫食率.Text = ""
            .lbl副食_喫食率.Text = ""
            .lbl汁物_喫飲量.Text = ""
            .lblお茶等_喫飲量.Text = ""

            ' Meal slots use all four labels. Snack slots reuse the main-dish and soup labels for
            ' snack and drink, and hide the other two.
            If m検索条件_食事またはおやつ = "朝食" OrElse
                m検索条件_食事またはおやつ = "昼食" OrElse
                m検索条件_食事またはおやつ = "夕食" Then

                .lbl主食.Text = "【主食】"
                .lbl副食.Visible = True
                .lbl汁物.Text = "【汁物】"
                .lblお茶等.Visible = True
                .lbl副食_喫食率.Visible = True
                .lblお茶等_喫飲量.Visible = True

                If 0 < i主食_人数 Then
                    .lbl主食_喫食率.Text = Format(CInt(i主食 / i主食_人数), "##0") & " %"
                Else
                    .lbl主食_喫食率.Text = "    %"
                End If

                If 0 < i副食_人数 Then
                    .lbl副食_喫食率.Text = Format(CInt(i副食 / i副食_人数), "##0") & " %"
                Else
                    .lbl副食_喫食率.Text = "    %"
                End If

                If 0 < i汁物_人数 Then
                    .lbl汁物_喫飲量.Text = Format(CInt(i汁物 / i汁物_人数), "##0") & " ml"
                Else
                    .lbl汁物_喫飲量.Text = "    ml"
                End If

                If 0 < iお茶_人数 Then
                    .lblお茶等_喫飲量.Text = Format(CInt(iお茶 / iお茶_人数), "##0") & " ml"
                Else
                    .lblお茶等_喫飲量.Text = "    ml"
                End If
            Else
                .lbl主食.Text = "　　【おやつ】"
                .lbl副食.Visible = False
                .lbl汁物.Text = "　　【飲み物】"
                .lblお茶等.Visible = False
                .lbl副食_喫食率.Visible = False
                .lblお茶等_喫飲量.Visible = False

                If 0 < iおやつ_人数 Then
                    .lbl主食_喫食率.Text = Format(CInt(iおやつ / iおやつ_人数), "##0") & " %"
                Else
                    .lbl主食_喫食率.Text = "    %"
                End If

                If 0 < i飲み物_人数 Then
                    .lbl汁物_喫飲量.Text = Format(CInt(i飲み物 / i飲み物_人数), "##0") & " ml"
                Else
                    .lbl汁物_喫飲量.Text = "    ml"
                End If
            End If
        End With
    End Sub

#Region "＜1)一覧設定＞..一覧表示ボタンx4のイベント"
    ''' <summary>
    ''' Clicking the view that is already selected is cancelled. Otherwise the leave check runs with
    ''' the navigation flag set, and the flag is cleared again if the move is cancelled.
    ''' </summary>
    Private Sub クライアントForm_一覧表示ボタンClicking(sender As MyButton, ByRef isCancel As Boolean)
        If sender._MyIs選択状態 Then
            isCancel = True
            Exit Sub
        Else
            '他の画面へ移ろうとしているとき=True→False　＝＞移れなかった場合、コントロールの状態を元に戻す
            Me.Is他の画面へ移ろうとしているとき = True
            Me.カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel = False Then
            Else
                Me.Is他の画面へ移ろうとしているとき = False
            End If
        End If
    End Sub
    Private Sub クライアントForm_一覧表示ボタンClick(sender As Object, e As EventArgs)
        '食事摂取　一覧設定 -> 食事摂取　利用者別設定へ画面移動
        Run.DispatchPage(Run.MajorNo, Run.MinorNo, 1, False)
    End Sub
#End Region

#Region "＜一覧表示_Make表示項目定義_1行分_Clicking＞"

    Public Overrides Sub SetData1行分(id As c一覧表示_データクラス)
        With id
            If .利用者キャッシュデータ IsNot Nothing Then

            End If
        End With
    End Sub
    ''' <summary>
    ''' Starts from the base class result. Each active condition below can only turn a match into a
    ''' mismatch. The service check passes when the row's service equals any checked box. For
    ''' example, with 通所 and 入所 checked, a row with ショート is excluded.
    ''' </summary>
    Public Overrides Function Is条件_一致(ByVal id As c一覧表示_データクラス) As Boolean
        Dim iret As Boolean = MyBase.Is条件_一致(id)
        If iret = True Then
            With id
                If Not FCLib.mAdo.isNullDate(m検索条件_対象年月日) Then
                    If m検索条件_対象年月日 <> .日常業務_食事摂取_対象年月日 Then
                        iret = False
                    End If
                End If

                If "" <> m検索条件_食事またはおやつ Then
                    If m検索条件_食事またはおやつ <> .日常業務_食事摂取_食事またはおやつ Then
                        iret = False
                    End If
                End If

                ' With "unentered only" on, rows that are fully entered or stopped are hidden.
                If "" <> m検索条件_未入力のみ表示 Then
                    If .日常業務_食事摂取_Is全て入力済み OrElse .日常業務_食事摂取_Is食止め Then
                        iret = False
                    End If
                End If

                If "" = m検索条件_施設入所区分_通所 AndAlso
                    "" = m検索条件_施設入所区分_ショート AndAlso
                    "" = m検索条件_施設入所区分_入所 Then
                    '無処理
                Else
                    Dim is区分_一致 As Boolean = False
                    If "" <> m検索条件_施設入所区分_通所 Then
                        If m検索条件_施設入所区分_通所 = .食事管理情報_利用サービス Then
                            is区分_一致 = True
                        End If
                    End If
                    If "" <> m検索条件_施設入所区分_ショート Then
                        If m検索条件_施設入所区分_ショート = .食事管理情報_利用サービス Then
                            is区分_一致 = True
                        End If
                    End If
                    If "" <> m検索条件_施設入所区分_入所 Then
                        If m検索条件_施設入所区分_入所 = .食事管理情報_利用サービス Then
                            is区分_一致 = True
                        End If
                    End If
                    If is区分_一致 = False Then
                        iret = False
                    End If
                End If

                If "" <> m検索条件_建物区分 Then
                    If m検索条件_建物区分 <> .食事管理情報_建物区分 Then
                        iret = False
                    End If
                End If
            End With
        End If
        Return iret
    End Function

    ''' <summary>
    ''' Adds the text items of one row at fixed x positions. Stopped rows get a banner in place of
    ''' the detail columns. Residence mode shows only an absence marker, and the other modes show
    ''' food type, staple, amount, texture, tools and notes.
    ''' </summary>
    Private Sub 行データ作成_一覧設定(ByRef cd As c一覧ComboData, _
                                     ByVal id As c一覧表示_データクラス)

        Dim x座標 As Integer
        Dim str As String

        Dim brushColor As Color = Color.Black
        ' Stopped rows are drawn in dark red.
        If id.日常業務_食事摂取_Is食止め Then
            brushColor = Color.FromArgb(&HC0, &H0, &H0) '==Color.Red 2015/10/15
        End If

        str = id.食事管理情報_登録状況一覧用_データ.食種区分
        ' Rows that are not stopped turn green when their food type contains neither 普通食 nor 流動食
        ' and is not exactly その他.
        If id.日常業務_食事摂取_Is食止め = False AndAlso
                0 = InStr(str, "普通食") AndAlso
                0 = InStr(str, "流動食") AndAlso
                "その他" <> str Then
            brushColor = Color.Green
        End If

        Dim brush As Color = brushColor

        x座標 = 2
        Create表示項目(cd, id.Dis利用者名, x座標, brush, False, False, 9)

        If id.日常業務_食事摂取_Is食止め OrElse _
              id.日常業務_食事摂取_Is食事箋または連絡票の退所による食止め Then

            brush = xConst.外出外泊_外泊中_文字色()
            Dim 外泊中_外出中 As String
            ' The stop reason with "中" appended, cut to three characters. A two-character reason
            ' gains "中", and an empty reason leaves just "中". A discharge stop always shows 退所.
            Dim もしかしたら外泊日 As String = Mid(id.日常業務_食事摂取_食止め_理由 & "中", 1, 3)
            If id.日常業務_食事摂取_Is食事箋または連絡票の退所による食止め Then
                もしかしたら外泊日 = "退所"
            End If
            外泊中_外出中 = "-------- 中止（" & もしかしたら外泊日 & "）-"
            If id.食事管理情報_Is施設に在所していない Then
                外泊中_外出中 = "[外泊中]：中止（" & もしかしたら外泊日 & "）"
            End If
            ' Drawn at x 332 over the space where the detail columns would be.
            str = "<-------------------------------" & 外泊中_外出中 & "--------------------------------------->"
            x座標 = 332

            Create表示項目(cd, str, x座標, brush, False, False, 9)
        Else
            brush = brushColor
            ' The food type up to "（", with the two prefix phrases removed, cut to six characters.
            str = Mid(Replace(Replace(FCLib.fc.s文字関係.Mid_指定文字直前まで(id.食事管理情報_登録状況一覧用_データ.食種区分, "（"), "特別な場合の", ""), "経管用濃厚", ""), 1, 6)
            ' For その他 the first four characters of its note are shown, in green when the row
            ' qualifies for the therapeutic-meal add-on.
            If "その他" = str Then
                str = Mid(id.食事管理情報_登録状況一覧用_データ.食種区分_その他_備考, 1, 4)
                If id.食事管理情報_登録状況一覧用_データ.食種区分_その他_療養食加算対象 Then
                    brush = Color.Green
                End If
            End If

            If fc.Is居住モード Then
                Dim スケジュール情報 As cデータ_利用者_スケジュール情報.cスケジュール情報
                スケジュール情報 = mスケジュール情報.Find利用者(id.利用者キャッシュデータ.PK_Key, m検索条件_対象年月日, False, False)


                ' In residence mode the only item after the name is the 不在 marker at x 304, shown
                ' for absent residents.
                If id.表示用_利用者_入居者不在 Then
                    x座標 = 304
                    Create表示項目(cd, "不在", x座標, xConst.外出外泊_外泊中_文字色(), False, False, 9)
                End If

            Else    '居住モード以外
                x座標 = 336
                Create表示項目(cd, str, x座標, brush, False, False, 9)

                ' "他" is replaced by its note. edit漢字3文字 pads the value to a fixed width so that
                ' the following ":" lines up.
                str = edit漢字3文字(id.食事管理情報_登録状況一覧用_データ.主食区分)
                If "他" = id.食事管理情報_登録状況一覧用_データ.主食区分 Then
                    str = edit漢字3文字(id.食事管理情報_登録状況一覧用_データ.主食区分_他_備考)
                End If

                str = str & "："
                If "他" = id.食事管理情報_登録状況一覧用_データ.主食区分_パン食時 Then
                    str = str & Mid(id.食事管理情報_登録状況一覧用_データ.主食区分_パン食時_他_備考, 1, 6)
                Else
                    str = str & Mid(id.食事管理情報_登録状況一覧用_データ.主食区分_パン食時, 1, 6)
                End If

                x座標 = 390
                Create表示項目(cd, str, x座標, brushColor, False, False, 9)

                x座標 = 528
                Create表示項目(cd, id.食事管理情報_登録状況一覧用_データ.主食区分_主食量, x座標, brushColor, False, False, 9)

                str = edit漢字3文字(id.食事管理情報_登録状況一覧用_データ.副食形態)
                If "他" = id.食事管理情報_登録状況一覧用_データ.副食形態 Then
                    str = edit漢字3文字(id.食事管理情報_登録状況一覧用_データ.副食形態_他_備考)
                End If

                x座標 = 569
                Create表示項目(cd, str, x座標, brushColor, False, False, 9)

                x座標 = 624
                Create表示項目(cd, Mid(id.食事管理情報_登録状況一覧用_データ.使用道具, 1, 7), x座標, brushColor, False, False, 9)

                x座標 = 714
                ' A resident away from the facility gets a prefix, and the note is cut by
                ' half-width width rather than by character count.
                If id.食事管理情報_Is施設に在所していない Then
                    Create表示項目(cd, "[外泊中]：" & fc.s文字関係.Mid_半角文字数指定(id.日常業務_食事摂取_備考, 24, True), x座標, xConst.外出外泊_外泊中_文字色(), False, False, 9)
                Else
                    Create表示項目(cd, Mid(id.日常業務_食事摂取_備考, 1, 17), x座標, brushColor, False, False, 9)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Takes the first three characters and pads them by the value fc.s文字関係.LenB returns, so short
    ''' values fill the same width. A result of 0 gives three full-width spaces. A result of 2 gets
    ''' one full-width space on each side. A result of 6 or more is returned as is.
    ''' </summary>
    Private Function edit漢字3文字(ByVal i文字列 As String) As String
        Dim wk As String

        wk = Mid(i文字列, 1, 3)
        If 0 = fc.s文字関係.LenB(wk) Then
            Return "　　　"
        ElseIf 1 = fc.s文字関係.LenB(wk) Then
            Return "　" & wk & " 　"
        ElseIf 2 = fc.s文字関係.LenB(wk) Then
            Return "　" & wk & "　"
        ElseIf 3 = fc.s文字関係.LenB(wk) Then
            Return " " & wk & "  "
        ElseIf 4 = fc.s文字関係.LenB(wk) Then
            Return " " & wk & " "
        ElseIf 5 = fc.s文字関係.LenB(wk) Then
            Return wk & " "
        Else
            Return wk
        End If
    End Function
#End Region

    ''' <summary>
    ''' An entry without cached resident data leaves a blank placeholder row with key " ". Otherwise
    ''' the row is keyed by the resident's PK and filled by 行データ作成_一覧設定.
    ''' </summary>
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)

        cd = New c一覧ComboData(False, "", "  ", " ")

        If id.利用者キャッシュデータ Is Nothing Then
            Exit Sub
        End If

        cd = New c一覧ComboData(False, "", "  ", id.利用者キャッシュデータ.PK_Key)
        cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)

        行データ作成_一覧設定(cd, id)

    End Sub
#Region "＜一覧表示_利用者一覧ロード_リスト作成_Load2＞"

    ''' <summary>
    ''' Disables save, clears the rows and reloads. The month's schedule and the day's intake
    ''' records are loaded, and one row is built per resident whose meal entry covers the selected
    ''' slot. The rows are sorted by kana and handed to the base class through Make初期データリスト.
    ''' </summary>
    Private Sub make利用者リスト()

        クライアントForm.btn保存.Enabled = False

        ' Clearing both the data list and the control items keeps an empty list on screen while
        ' loading.
        If Me.表示データリスト IsNot Nothing Then
            Me.表示データリスト.Clear()
            If Me.クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.Items IsNot Nothing Then
                Me.クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.Items.Clear()
            End If
            Me.クライアントForm.My一覧SelectListコントロール付き1.Refresh()
        End If


        Using waitCursor As New cWaitカーソル(Run.メインフレームForm, True)


            Dim sd_kakko() As c一覧表示_データクラス
            Dim d As Date
            Dim d2 As Date


            ' Holds the first day of the search month. The schedule is loaded from that day to the
            ' month's end.
            Dim d月末 As Date = FCLib.fc.d日付関係.月初(m検索条件_対象年月日)
            Me.mスケジュール情報.Make月間データ_スケジュールリスト("", d月末, FCLib.fc.d日付関係.月末(d月末))
            Me.m全利用者分_食事管理情報データリスト = New List(Of List(Of cデータ_食事管理情報))

            ' In residence mode each resident scheduled on the search date gets one entry spanning
            ' a wide date range, carrying the floor from the schedule.
            If fc.Is居住モード Then
                For Each スケジュール情報 In mスケジュール情報.Getスケジュール情報リスト(m検索条件_対象年月日, True, True)
                    Dim cache As cCashRiyosya = mCashManager.Get利用者情報(スケジュール情報.FK_利用者)

                    Dim o As New cデータ_食事管理情報
                    With o
                        .FK_利用者 = cache.PK_Key
                        .利用者名 = cache.simei
                        .食事管理ID = "1"
                        .期間_開始_年月日 = FCLib.DateJp.CDate("2000/1/1")
                        .期間_開始_食事 = "朝食"
                        .期間_終了_年月日 = FCLib.DateJp.CDate("2099/12/31")
                        .期間_終了_食事 = "夕食"

                        .日常業務_フロア情報 = スケジュール情報.フロア情報
                    End With
                    Dim list As New List(Of cデータ_食事管理情報)
                    list.Add(o)
                    m全利用者分_食事管理情報データリスト.Add(list)
                Next
            End If

            '属する利用者リスト
            d = m検索条件_対象年月日  '開始
            ' The start and end dates are equal, so the day loop below runs once.
            d2 = d  '終了


            '食事摂取記録 ロード
            Me.m全利用者分_食事摂取データリスト = New List(Of cデータ_食事摂取)
            Dim ado_食事摂取 As FCLib.cAdo
            ' Only the search date's records are read. The key is copied separately after the
            ' field load. All flags are reset so that loading alone marks nothing as changed.
            For Each ado_食事摂取 In New FCLib.SelectAll("T_日常業務_食事摂取記録", String.Format("[対象年月日] = '{0}'", FCLib.fc.d日付関係.西暦YMD(d)), "", Nothing)
                Dim sdc As New cデータ_食事摂取
                ado_食事摂取.Load_1レコード(sdc, cデータ_食事摂取.MyPublicFieldList)
                sdc.更新キー = ado_食事摂取.GetString("[更新キー]")

                Me.m全利用者分_食事摂取データリスト.Add(sdc)
            Next
            cデータ_食事摂取.Reset更新あり(Me.m全利用者分_食事摂取データリスト)

            Dim id_大元 As New List(Of c一覧表示_データクラス)
            Dim id1 As c一覧表示_データクラス
            Dim day As Date
            For i As Integer = FCLib.fc.d日付関係.日付D_Int(d) To FCLib.fc.d日付関係.日付D_Int(d2)
                day = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(FCLib.fc.d日付関係.西暦YM_Int(d), i)

                For Each ids_全利用者分 In Me.m全利用者分_食事管理情報データリスト
                    id1 = New c一覧表示_データクラス

                    With id1

                        Dim id_one As cデータ_食事管理情報
                        id_one = Nothing

                        ' Maps the slot to the entry part it needs: 朝食 uses 朝, 昼食 and amおやつ use 昼,
                        ' 夕食 and pmおやつ use 夕. A resident with no entry covering that part on the
                        ' day gets no row.
                        If "朝食" = m検索条件_食事またはおやつ Then
                            id_one = cデータ_食事管理情報.Get日付_範囲内(ids_全利用者分, day, "朝")
                            If id_one Is Nothing Then
                                Continue For
                            Else

                                .食事管理情報_区分_朝 = id_one.区分
                            End If
                        End If

                        If "昼食" = m検索条件_食事またはおやつ OrElse _
                            "amおやつ" = m検索条件_食事またはおやつ Then
                            id_one = cデータ_食事管理情報.Get日付_範囲内(ids_全利用者分, day, "昼")
                            If id_one Is Nothing Then
                                Continue For
                            Else
                                .食事管理情報_区分_昼 = id_one.区分
                            End If
                        End If

                        If "夕食" = m検索条件_食事またはおやつ OrElse _
                            "pmおやつ" = m検索条件_食事またはおやつ Then
                            id_one = cデータ_食事管理情報.Get日付_範囲内(ids_全利用者分, day, "夕")
                            If id_one Is Nothing Then
                                Continue For
                            Else
                                .食事管理情報_区分_夕 = id_one.区分
                            End If
                        End If

                        ' Also skips the resident when the slot matched none of the names above,
                        ' for example when it is Nothing.
                        If id_one Is Nothing Then
                            Continue For
                        End If

                        If "" <> id_one.外出外泊情報からの状態 Then
                            .食事管理情報_Is施設に在所していない = True
                        End If
                        .食事管理情報_建物区分 = ""
                        .日常業務_食事摂取_対象年月日 = day
                        .日常業務_食事摂取_食事またはおやつ = m検索条件_食事またはおやつ

                        ' A 中止 entry whose reason is 退所 sets the discharge flag; any other reason
                        ' sets the ordinary stop flag. Either way the reason is kept for the row
                        ' banner.
                        If "中止" = id_one.区分 Then
                            If "退所" <> id_one.区分_理由 Then
                                .日常業務_食事摂取_Is食止め = True
                            Else
                                .日常業務_食事摂取_Is食事箋または連絡票の退所による食止め = True
                            End If
                            .日常業務_食事摂取_食止め_理由 = id_one.区分_理由
                        End If

                        .日常業務_食事摂取_備考 = id_one.備考


                        '食事摂取詳細ロード[START]
                        Dim ido As cデータ_食事摂取 = cデータ_食事摂取.Find利用者(Me.m全利用者分_食事摂取データリスト, _
                            id_one.FK_利用者, d, m検索条件_食事またはおやつ)

                        ' A found record fills the row's values and key. Meal slots count as fully
                        ' entered when all four fields are non-empty, and snack slots when both
                        ' snack fields are.
                        If ido IsNot Nothing Then
                            If "朝食" = m検索条件_食事またはおやつ OrElse _
                            "昼食" = m検索条件_食事またはおやつ OrElse _
                            "夕食" = m検索条件_食事またはおやつ OrElse _
                            "amおやつ" = m検索条件_食事またはおやつ OrElse _
                            "pmおやつ" = m検索条件_食事またはおやつ Then
                                .日常業務_食事摂取_更新キー = ido.更新キー
                                .日常業務_食事摂取_対象年月日 = day
                                .日常業務_食事摂取_食事またはおやつ = ido.食事摂取_区分
                                .日常業務_食事摂取_主食 = ido.食事_主食
                                .日常業務_食事摂取_副食 = ido.食事_副食
                                .日常業務_食事摂取_汁物 = ido.食事_汁物
                                .日常業務_食事摂取_お茶類 = ido.食事_お茶類

                                .日常業務_食事摂取_おやつ = ido.おやつ_おやつ
                                .日常業務_食事摂取_飲み物 = ido.おやつ_飲み物

                                .日常業務_食事摂取_メモ = ido.メモ

                                If 0 = InStr(m検索条件_食事またはおやつ, "おやつ") Then
                                    .日常業務_食事摂取_Is全て入力済み = If("" = .日常業務_食事摂取_主食 OrElse "" = .日常業務_食事摂取_副食 OrElse "" = .日常業務_食事摂取_汁物 OrElse "" = .日常業務_食事摂取_お茶類, False, True)
                                Else
                                    .日常業務_食事摂取_Is全て入力済み = If("" = .日常業務_食事摂取_おやつ OrElse "" = .日常業務_食事摂取_飲み物, False, True)
                                End If
                            End If
                        End If
                        '食事摂取詳細ロード[END]

                        .食事管理情報_施設入所区分 = "入所"
                        If ids_全利用者分(0).Is日常業務_利用サービス_通所 Then
                            .食事管理情報_施設入所区分 = "通所"
                        ElseIf ids_全利用者分(0).Is日常業務_利用サービス_短期 Then
                            .食事管理情報_施設入所区分 = "ショート"
                        End If
                        id_one.利用サービス = .食事管理情報_施設入所区分

                        .食事管理情報_建物区分 = ids_全利用者分(0).日常業務_フロア情報

                        Dim cache As cCashRiyosya = mCashManager.Get利用者情報(id_one.FK_利用者)

                        .Dis利用者名 = cache.simei
                        .利用者キャッシュデータ = cache
                        .食事管理情報_対象年月日 = .日常業務_食事摂取_対象年月日
                        .食事管理情報_登録状況一覧用_データ = id_one
                        .内部キー_FK_利用者 = id_one.FK_利用者
                        .食事管理情報_利用サービス = id_one.利用サービス

                        ' Residence mode marks a resident with a room name as in residence, and
                        ' one with an away schedule as absent. Absent rows are skipped by the bulk
                        ' action and show no cell values.
                        If fc.Is居住モード Then
                            Dim スケジュール情報2 As cデータ_利用者_スケジュール情報.cスケジュール情報
                            スケジュール情報2 = mスケジュール情報.Find利用者(cache.PK_Key, .食事管理情報_対象年月日, False, True)

                            If "" <> スケジュール情報2.部屋名称 Then
                                .表示用_利用者_入居中 = True
                            End If
                            If スケジュール情報2.Is外泊 Then
                                .表示用_利用者_入居者不在 = True
                            End If
                        End If
                    End With
                    id_大元.Add(id1)
                Next

            Next

            '利用者並び順・・・あかさたな
            id_大元.Sort(New cソート_一覧利用者データ_あかさたな順())
            ' Copies the sorted rows into an array. When there are no rows, the bounds 0 to -1
            ' give an empty array.
            ReDim sd_kakko(0 To (id_大元.Count - 1))
            For i As Integer = 0 To id_大元.Count - 1
                sd_kakko(i) = id_大元(i)
            Next
            Me.Make初期データリスト(sd_kakko)

        End Using

    End Sub


#End Region

#Region "＜enum selectタブとカテゴリ別_共通リスト表示＞"

    ''' <summary>
    ''' This screen shows no shared category list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

#End Region

    ''' <summary>
    ''' Orders rows by the residents' kana names. A Nothing row sorts before any other row, and two
    ''' Nothing rows count as equal.
    ''' </summary>
    Private Class cソート_一覧利用者データ_あかさたな順
        Implements IComparer(Of c一覧表示_データクラス)
        Public Function Compare(ByVal x As c一覧表示_データクラス, ByVal y As c一覧表示_データクラス) As Integer Implements IComparer(Of c一覧表示_データクラス).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1
            ElseIf x.利用者キャッシュデータ.simeiKana < y.利用者キャッシュデータ.simeiKana Then
                Return -1
            ElseIf x.利用者キャッシュデータ.simeiKana > y.利用者キャッシュデータ.simeiKana Then
                Return 1
            End If

            Return 0
        End Function
    End Class
    Private Enum en画面モード
        一覧設定
        利用者別設定
    End Enum
End Class
