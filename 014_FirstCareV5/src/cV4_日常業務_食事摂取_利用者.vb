' Drives a per-resident meal and fluid intake screen for one month. Myプログラム開始 resolves the
' resident and month, loads meal-plan periods, queries saved rows into mViewList through
' InvokeMakeList, and List2MySelectList merges them with empty slots built from the schedule into
' m表示用List, whose order matches lst食事一覧 row for row. Picking a row first auto-saves pending edits
' in the Clicking handler, then Click copies that row into mData and onto the controls. Whenever
' code itself changes the month combo or the check boxes it sets mIs再入禁止, so the search-change
' handler does not start a reload.
Imports FCLib

Public Class cV4_日常業務_食事摂取_利用者
  Inherits c画面_基本_利用者リストあり

  ''' <summary>
  ''' The form this class drives; most methods reach its controls directly, and クライアントForm_Nothing
  ''' can clear it, which is why the VisibleChanged handler checks for Nothing.
  ''' </summary>
  Private WithEvents クライアントForm As fV4_日常生活_食事摂取_利用者
  ''' <summary>
  ''' Table name shared by the data object, the memo context menu and the direct inserts and updates
  ''' done in the list Clicking handler.
  ''' </summary>
  Public Const DB_TBL_NAME = "T_日常業務_食事摂取記録"

  ''' <summary>
  ''' Filter template with {0}-{3} placeholders. InvokeMakeList and InvokeLoadData replace it only
  ''' when given a non-empty filter, so a later call with no filter reuses the last one.
  ''' </summary>
  Private mFindStr As String = "[更新キー] Is Not Null"
  Private mKey1 As String = ""
  Private mKey2 As String = ""
  Private mKey3 As String = ""
  Private mKey4 As String = ""
  Private mOrderStr As String = "Order By [レコード作成情報] desc"

  ''' <summary>
  ''' The record being edited. Clicking a row refills it from m表示用List, and the add-water button
  ''' replaces it with a new object.
  ''' </summary>
  Private mData As cデータ_食事摂取
  ''' <summary>
  ''' Saved rows for the current resident and month as returned by the query. The Clicking handler
  ''' and bc保存成功 append to it or update it in place, so it stays in step without another query.
  ''' </summary>
  Private mViewList() As cデータ_食事摂取
  ''' <summary>
  ''' Rows currently shown, in list order, so an index into lst食事一覧 is also an index here. Entries
  ''' with an empty 更新キー are empty slots that have no saved row yet.
  ''' </summary>
  Private m表示用List() As cデータ_食事摂取
  ''' <summary>
  ''' Meal-plan periods searched by date and meal. In resident mode it holds one synthetic entry
  ''' built in load食事箋データ.
  ''' </summary>
  Private m食事箋データList() As cデータ_食事管理情報

  ''' <summary>
  ''' Set while code changes the search controls or copies data onto the screen, so that
  ''' クライアントForm_検索条件Changed returns at once instead of treating the change as user input.
  ''' </summary>
  Private mIs再入禁止 As Boolean
  Private mDate As DateTime
  ''' <summary>
  ''' Control list from CreateControlList. Every new cデータ_食事摂取 made for editing receives it,
  ''' together with the table name.
  ''' </summary>
  Private myItemList As List(Of cItemData)

  ''' <summary>
  ''' Schedule data from a fixed start date to the end of the current month. It is used to decide
  ''' which days get slots, whether a resident lives here in a month, and whether a row is marked as
  ''' an overnight stay.
  ''' </summary>
  Private mスケジュール情報 As cデータ_利用者_スケジュール情報

  ''' <summary>
  ''' Snapshot of the last accepted search settings. When leaving the current edit is refused, these
  ''' values are written back to the combo and check boxes.
  ''' </summary>
  Private m検索条件_対象年月1日 As Date
  Private m検索条件_朝食 As Boolean
  Private m検索条件_昼食 As Boolean
  Private m検索条件_おやつ As Boolean
  Private m検索条件_夕食 As Boolean
  Private m検索条件_その他水分摂取 As Boolean
  Private m検索条件_未入力のみ表示 As Boolean

  ''' <summary>
  ''' True only while the base list-clicking logic runs inside カテゴリ別共通リスト_Clicking.
  ''' </summary>
  Private mIs画面切替え直前 As Boolean = False
  ''' <summary>
  ''' Resident whose month is shown. It is empty when that resident has no residence in the month,
  ''' and then the schedule lookups in List2MySelectList find nothing.
  ''' </summary>
  Private mOld_PK_Riyosya As String = ""

  Public Overrides ReadOnly Property 画面_背景Picture() As PictureBox
    Get
      Return クライアントForm.PictureBox1
    End Get
  End Property

  Private Enum en画面モード
    一覧設定
    利用者別設定
  End Enum

  ''' <summary>
  ''' Builds the form and its fixed setup once: combo defaults and item lists, snack button layout,
  ''' the month list, handlers and the data object.
  ''' </summary>
  Public Sub New()
    クライアントForm = New fV4_日常生活_食事摂取_利用者()

    With クライアントForm
      ' The defaults have to be initialised before the six combo defaults below read them.
      cV4_日常業務_食事摂取_一覧設定.Init食事摂取_デフォルト値()
      .MyComboButton1._My非選択状態から始めてクリックされたときのデフォルト値 = cV4_日常業務_食事摂取_一覧設定.食事摂取_デフォルト値_食事_主食
      .MyComboButton2._My非選択状態から始めてクリックされたときのデフォルト値 = cV4_日常業務_食事摂取_一覧設定.食事摂取_デフォルト値_食事_副食
      .MyComboButton3._My非選択状態から始めてクリックされたときのデフォルト値 = cV4_日常業務_食事摂取_一覧設定.食事摂取_デフォルト値_食事_汁物
      .MyComboButton4._My非選択状態から始めてクリックされたときのデフォルト値 = cV4_日常業務_食事摂取_一覧設定.食事摂取_デフォルト値_食事_お茶類
      .MyComboButton5._My非選択状態から始めてクリックされたときのデフォルト値 = cV4_日常業務_食事摂取_一覧設定.食事摂取_デフォルト値_おやつ_おやつ
      .MyComboButton6._My非選択状態から始めてクリックされたときのデフォルト値 = cV4_日常業務_食事摂取_一覧設定.食事摂取_デフォルト値_おやつ_飲み物
      mスケジュール情報 = New cデータ_利用者_スケジュール情報(DateJp.CDate("平成21年4月1日"), fc.d日付関係.月末(fc.d日付関係.当日(False)), "", False)
    End With

    ' With the afternoon-only snack setting, the morning snack button is hidden and each later
    ' button takes the Left of the button before it. The assignments run from the right-hand end,
    ' so each button reads its neighbour's position before that neighbour moves.
    If mCashManager.m初期値情報.食事_おやつ = "午後のみ" Then
      クライアントForm.btn食事_amおやつ.Visible = False

      クライアントForm.btn食事_夕食.Left = クライアントForm.btn食事_pmおやつ.Left
      クライアントForm.btn食事_pmおやつ.Left = クライアントForm.btn食事_昼食.Left
      クライアントForm.btn食事_昼食.Left = クライアントForm.btn食事_amおやつ.Left
    End If

    ' Moves the add-water button off its panel onto the form itself. The panel offset is added to
    ' the button's own position so it stays where it was drawn. Once it is no longer a child of
    ' that panel, disabling the panel no longer disables the button.
    Dim baseControl As Control = クライアントForm.btn食事_その他水分摂取.Parent
    With クライアントForm.btn水分摂取の追加
      Dim x As Integer = .Left
      Dim y As Integer = .Top
      baseControl.Controls.Remove(クライアントForm.btn水分摂取の追加)
      クライアントForm.Controls.Add(クライアントForm.btn水分摂取の追加)
      クライアントForm.btn水分摂取の追加.Left = baseControl.Left + x
      クライアントForm.btn水分摂取の追加.Top = baseControl.Top + y
      クライアントForm.btn水分摂取の追加.BringToFront()
    End With

    '初期化処理

    初期処理前_コントロール非表示()

    ' Today's date, with the time part dropped by formatting it as year-month-day and parsing it
    ' back.
    mDate = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)))

    AddHandler_Sub()

    Run.クライアントForm = クライアントForm
    Run.クライアントFormLoadCompeted = True

    myItemList = CreateControlList()

    mData = New cデータ_食事摂取(myItemList, DB_TBL_NAME)

    With クライアントForm
      .MyDate1._My日付 = mDate

      ' The memo context menu takes the text of TextBox1.Tag up to its first comma.
      .TextBox1.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME, fc.s文字関係.Mid_指定文字直前まで(.TextBox1.Tag, ","), "", Nothing, Nothing)
      ' comboDataLists(i) fills myCombos(i), so both arrays have to keep the same order and the
      ' same seven entries.
      Dim comboDataLists As cComboData()() = {cデータ_食事摂取.ComboData_食事_主食, _
                                              cデータ_食事摂取.ComboData_食事_副食, _
                                              cデータ_食事摂取.ComboData_食事_汁物, _
                                              cデータ_食事摂取.ComboData_食事_お茶類, _
                                              cデータ_食事摂取.ComboData_おやつ_おやつ, _
                                              cデータ_食事摂取.ComboData_おやつ_飲み物, _
                                              cデータ_食事摂取.ComboData_その他_水分摂取}
      Dim myCombos() As MyComboButton = { _
                                          .MyComboButton1, _
                                          .MyComboButton2, _
                                          .MyComboButton3, _
                                          .MyComboButton4, _
                                          .MyComboButton5, _
                                          .MyComboButton6, _
                                          .MyComboButton7 _
                                        }
      For i = 0 To myCombos.Length - 1
        With myCombos(i)
          .Items = New List(Of cComboData)
          With .Items
            .Clear()
            For Each obj In comboDataLists(i)
              .Add(obj)
            Next
          End With
        End With
      Next


      ' Fills the month combo, then removes months later than today. The loop runs backwards so
      ' RemoveAt does not shift items it has not checked yet.
      c統計情報.MakeCombo基準年月(.cmb基準年月, 0, Nothing)
      For i = .cmb基準年月.Items.Count - 1 To 0 Step -1
        Dim obj As cComboData = .cmb基準年月.Items(i)
        If DateJp.CDate(obj.内部キー) > fc.d日付関係.当日(False) Then
          .cmb基準年月.Items.RemoveAt(i)
        End If
      Next

      ' Meal-plan labels start blank until show食事箋データ fills them.
      .Label30.Text = ""
      .Label29.Text = ""
      .Label26.Text = ""
      .Label28.Text = ""
      .Label27.Text = ""

      ' Resident mode never shows the meal-plan panel; show食事箋データ hides it again.
      If FCLib.fc.Is居住モード Then
        .zBase食事箋_連絡票情報.Parent.Visible = False
      End If
    End With
  End Sub

  ''' <summary>
  ''' Full reset and reload of the screen. It runs at start and again after a month change, a
  ''' resident change, a delete, or saving a row that was not selected in the list.
  ''' </summary>
  Public Overrides Sub クライアントForm_Myプログラム開始()
    With クライアントForm
      .btn一覧設定._MyIs選択状態 = False
      .btn利用者別設定._MyIs選択状態 = True
      .btn一覧設定.Refresh()
      .btn利用者別設定.Refresh()
    End With

    ' The guard keeps control changes made by InvokeClearData from reaching the search-change
    ' handler.
    mIs再入禁止 = True
    InvokeClearData()
    mIs再入禁止 = False

    クライアントForm.lst食事一覧.ListIndex = -1

    ' The month defaults to the current month, but a selected month in the combo takes priority.
    m検索条件_対象年月1日 = fc.d日付関係.月初(fc.d日付関係.当日(False))
    If クライアントForm.cmb基準年月.SelectedItem IsNot Nothing Then
      m検索条件_対象年月1日 = DateJp.CDate(TryCast(クライアントForm.cmb基準年月.SelectedItem, cComboData).内部キー)
    End If

    Dim riyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
    ' If the selected resident has no residence in that month, the selection is dropped and
    ' mOld_PK_Riyosya is cleared, which leaves the list and inputs disabled further down.
    If mスケジュール情報.Find入居中の利用者_対象年月分(riyosya.PK_Key, (fc.d日付関係.西暦YM_Int(m検索条件_対象年月1日)), True) Is Nothing Then
      m利用者リスト.UnSelectRiyosyaList()
      mOld_PK_Riyosya = ""
    Else
      mOld_PK_Riyosya = mFirstCare_共通情報.Selected利用者Key
    End If

    ' Meal-plan data is loaded only for an accepted resident, before the list is built, because
    ' List2MySelectList reads it to create slots.
    If mOld_PK_Riyosya <> "" Then
      load食事箋データ(mOld_PK_Riyosya)
      show食事箋データ()
    End If

    ' Placeholders are the resident key and the first and last day of the month, for example day 1
    ' to day 30 of a 30-day month.
    InvokeMakeList("[FK_利用者] = '{0}' And [対象年月日] Between '{1}' And '{2}'", mOld_PK_Riyosya, _
                                                                                   fc.d日付関係.西暦YMD(m検索条件_対象年月1日), _
                                                                                   fc.d日付関係.西暦YMD(fc.d日付関係.月末(m検索条件_対象年月1日)))
    initControls()
    クライアントForm.btn食事_朝食.Parent.Enabled = False
    クライアントForm.btn食事_その他水分摂取.Enabled = True

    クライアントForm.Button1.Visible = False
    初期処理前_コントロール全表示(クライアントForm.Button1)
    初期状態_コントロール全有効化(False, New Control() { _
                                  クライアントForm.btn一覧設定, _
                                  クライアントForm.btn利用者別設定, _
                                  クライアントForm.btn食事_朝食.Parent})

    ' An empty key marks mData as not yet saved.
    mData.更新キー = ""
    If mOld_PK_Riyosya <> "" Then
      クライアントForm.lst食事一覧.Parent.Enabled = True
      If mOld_PK_Riyosya <> "" Then
        mData.FK_利用者 = mOld_PK_Riyosya
      End If
      bcShow利用者パネル(mOld_PK_Riyosya)
      クライアントForm.btn水分摂取の追加.Enabled = True
    Else
      クライアントForm.lst食事一覧.Parent.Enabled = False
      クライアントForm.btn水分摂取の追加.Enabled = False
      bcShow利用者パネル("")
    End If

    ' Redraws the shared resident list after the reload.
    Notifyカテゴリ別共通リスト_Refresh()

    ' Cleared last, because the control changes above may have set the dirty flag.
    IsUpdate = False
  End Sub

  ''' <summary>
  ''' Fills m食事箋データList. In resident mode it builds one plan for the selected resident with ID "1",
  ''' covering breakfast of the first date through dinner of the last date. Every day and meal
  ''' therefore passes the ID and non-"中止" test in List2MySelectList. The other branch copies
  ''' dataList as is.
  ''' </summary>
  Private Sub load食事箋データ(ByVal PK_Key As String)

    Dim dataList As List(Of cデータ_食事管理情報) = New List(Of cデータ_食事管理情報)
    If fc.Is居住モード Then
      Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
      Dim obj As New cデータ_食事管理情報
      With obj
        .FK_利用者 = riyosya.PK_Key
        .利用者名 = riyosya.simei
        .食事管理ID = "1"

        .期間_開始_年月日 = DateJp.CDate("2000/1/1")
        .期間_開始_食事 = "朝食"

        .期間_終了_年月日 = DateJp.CDate("2099/12/31")
        .期間_終了_食事 = "夕食"

      End With
      dataList.Add(obj)

      ReDim m食事箋データList(0)
      m食事箋データList(0) = dataList(0)
    Else
      ReDim m食事箋データList(dataList.Count - 1)
      For i = 0 To dataList.Count - 1
        m食事箋データList(i) = dataList(i)
      Next
    End If
  End Sub

  ''' <summary>
  ''' Shows the meal plan for mData's date and the selected meal. The lookup key is 朝 by default, 昼
  ''' for lunch or the afternoon snack, and 夕 for dinner, so the morning snack and water use the
  ''' breakfast plan.
  ''' </summary>
  Private Sub show食事箋データ()
    With クライアントForm
      If fc.Is居住モード Then
        .zBase食事箋_連絡票情報.Parent.Visible = False
      Else
        ' With no date, or no plan list loaded, the labels keep whatever they showed before.
        If mAdo.isNullDate(mData.対象年月日) Then Exit Sub
        If m食事箋データList Is Nothing Then Exit Sub

        Dim 食事箋データ As cデータ_食事管理情報
        Dim food As String = "朝"
        If .btn食事_昼食._MyIs選択状態 OrElse .btn食事_pmおやつ._MyIs選択状態 Then
          food = "昼"
        ElseIf .btn食事_夕食._MyIs選択状態 Then
          food = "夕"
        End If
        食事箋データ = cデータ_食事管理情報.Get日付_範囲内(m食事箋データList, mData.対象年月日, food)

        ' Cleared first so that an empty lookup leaves blanks instead of values from the previous
        ' row.
        .Label30.Text = "" : .Label29.Text = "" : .Label26.Text = "" : .Label28.Text = "" : .Label27.Text = ""
        .TextBox1.Text = ""
        If 食事箋データ IsNot Nothing Then
          ' Labels are shortened to fit: the その他 note to its first 6 characters, and the staple
          ' text plus "：" and the bread setting to 20 half-width characters.
          .Label30.Text = 食事箋データ.食種区分
          If 食事箋データ.食種区分 = "その他" Then
            .Label30.Text = Mid(食事箋データ.食種区分_その他_備考, 1, 6)
          End If
          .Label29.Text = 食事箋データ.主食区分
          If 食事箋データ.主食区分 = "他" Then
            .Label29.Text = fc.s文字関係.Mid_半角文字数指定(食事箋データ.主食区分_他_備考, 20, False)
          End If
          If 食事箋データ.主食区分_パン食時 = "他" Then
            .Label29.Text = fc.s文字関係.Mid_半角文字数指定(.Label29.Text & "：" & 食事箋データ.主食区分_パン食時_他_備考, 20, False)
          Else
            .Label29.Text = fc.s文字関係.Mid_半角文字数指定(.Label29.Text & "：" & 食事箋データ.主食区分_パン食時, 20, False)
          End If
          .Label26.Text = 食事箋データ.主食区分_主食量
          .Label28.Text = 食事箋データ.副食形態
          If 食事箋データ.副食形態 = "他" Then
            .Label28.Text = 食事箋データ.副食形態_他_備考
          End If
          .Label27.Text = 食事箋データ.使用道具
          .TextBox1.Text = 食事箋データ.備考
          If 食事箋データ.注意事項 <> "" Then
          End If
        End If
      End If
    End With
  End Sub

  ''' <summary>
  ''' Sets colours and today's date, and stacks the three input group boxes at GroupBox1's position,
  ''' of which only GroupBox1 is visible at first.
  ''' </summary>
  Private Sub initControls()
    With クライアントForm
      .zBase見出し.BackColor = Run.Get背景色と枠色(Run.MajorNo)
      .zBase食事箋_連絡票情報.BackColor = .zBase見出し.BackColor
      .zBase備考.BackColor = .zBase見出し.BackColor

      .MyDate1._My日付 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)))
      .MyDate1._MyIsカレンダー_翌月翌年_前月前年ボタン非表示 = True
      IsUpdate = False

      .GroupBox1.Visible = True
      .GroupBox3.Visible = False
      .GroupBox3.Left = .GroupBox1.Left
      .GroupBox3.Top = .GroupBox1.Top
      .GroupBox5.Visible = False
      .GroupBox5.Left = .GroupBox1.Left
      .GroupBox5.Top = .GroupBox1.Top
    End With
  End Sub

  Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
    Get
      Return False
    End Get
  End Property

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
  ''' Handles VisibleChanged and shows or hides the shared category list together with this form.
  ''' </summary>
  Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As EventArgs)
    If クライアントForm Is Nothing Then
      Exit Sub
    End If

    If クライアントForm.Visible Then
      カテゴリ別共通リスト_通常表示()
    Else
      カテゴリ別共通リスト_非表示()
    End If
  End Sub

  ''' <summary>
  ''' Rejects a save when the date is outside the selected month (only year and month are compared),
  ''' later than today, or has no schedule. The third check also requires some displayed row with
  ''' the same date, so with filters on, a date whose rows are hidden is refused.
  ''' </summary>
  Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
    With mData
      If fc.d日付関係.西暦YM_Int(m検索条件_対象年月1日) <> fc.d日付関係.西暦YM_Int(mData.対象年月日) Then
        MsgBox("対象日に基準年月以外の年月は指定できません")
        Return False
      End If

      If fc.d日付関係.西暦YMD(mData.対象年月日) > fc.d日付関係.西暦YMD(fc.d日付関係.当日(False)) Then
        MsgBox("対象日に翌日以降は指定できません")
        Return False
      End If

      Dim スケジュール As cデータ_利用者_スケジュール情報.cスケジュール情報 =
        mスケジュール情報.Find利用者(mOld_PK_Riyosya, mData.対象年月日, False, False)

      Dim exists As Boolean = False
      For Each data As cデータ_食事摂取 In m表示用List
        If fc.d日付関係.西暦YMD(mData.対象年月日) = fc.d日付関係.西暦YMD(data.対象年月日) Then
          exists = True
          Exit For
        End If
      Next

      If exists = False OrElse スケジュール Is Nothing Then
        MsgBox("対象日にスケジュールが無いので登録できません")
        Return False
      End If
      Return True
    End With
  End Function

  ''' <summary>
  ''' New entry needs a selected resident; after the base handler runs, GroupBox10 is enabled.
  ''' </summary>
  Public Overrides Sub Click_新規ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)
    If mFirstCare_共通情報.Selected利用者Key = "" Then
      MsgBox("利用者が選択されていません")
      Return
    End If

    MyBase.Click_新規ボタン(sender, e)
    With クライアントForm
      .GroupBox10.Enabled = True
    End With
  End Sub

  ''' <summary>
  ''' Runs before the list selection changes, and is also called by the add-water button with sender
  ''' Nothing. A row whose text contains 外泊中 asks for confirmation and shows the text before its
  ''' first hyphen. If the screen has unsaved edits, they are written to the database here.
  ''' </summary>
  Private Sub クライアントForm_My食事情報一覧リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData)
    With クライアントForm
      If Not sender Is Nothing Then
        If 0 < InStr(sender._My文字列, "外泊中") Then
          If MsgBox("「" & Mid(sender._My文字列, 1, InStr(sender._My文字列, "-") - 1) & "」は、外泊中となっていますが、登録を強行しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            isCancel = True
            Exit Sub
          End If
        End If
      End If

      If Me.IsUpdate Then
        Dim index As Integer = .lst食事一覧.ListIndex
        InvokeScreen2Data()

        Dim exists As Boolean = False
        ' A new water entry is placed after the same day's dinner row. Scanning forward from
        ' dinner, p stops at the first row with a later date or a later water time. For example,
        ' with dinner, 10:00 and 15:00 water rows, then the next day, a 12:00 entry gets the old
        ' 15:00 position. Rows from p onward move down one place.
        If 0 < InStr(mData.食事摂取_区分, "その他") Then
          If "" = mData.更新キー Then
            For j = 0 To m表示用List.Length - 1
              If mData.対象年月日 = m表示用List(j).対象年月日 AndAlso
                 "夕食" = m表示用List(j).食事摂取_区分 Then
                Dim p As Integer = 0
                For p = j + 1 To m表示用List.Length - 1
                  If mData.対象年月日 < m表示用List(p).対象年月日 Then
                    Exit For
                  End If
                  If mData.その他水分摂取_時刻 < m表示用List(p).その他水分摂取_時刻 Then
                    Exit For
                  End If
                Next
                ReDim Preserve m表示用List(m表示用List.Length)
                If p < m表示用List.Length Then
                  For k = m表示用List.Length - 1 To p + 1 Step -1
                    m表示用List(k) = m表示用List(k - 1)
                  Next
                End If
                Dim data As New cデータ_食事摂取
                data.Clone(mData)
                ' The new row gets a fresh GUID key and is inserted at once; the new-row flag True
                ' is passed with a recordset opened for an empty key.
                data.更新キー = Guid.NewGuid.ToString()

                Dim updAdo As cAdo = fc.AdoObj_Upd
                updAdo.GetRs_Update(DB_TBL_NAME, mV4_Ado.SQL_検索_更新キー("", False))
                data.SaveData_Ado(updAdo, True)

                exists = True
                m表示用List(p) = data
                .lst食事一覧.ListInsert(p, editLine(data))

                ReDim Preserve mViewList(mViewList.Length)
                mViewList(mViewList.Length - 1) = data
                Exit For
              End If
            Next
          End If
        End If

        ' Otherwise the edit goes into the selected row. An empty slot gets a new key and is
        ' inserted; a saved row is updated through the recordset found by its key. With no row
        ' selected (index -1) nothing is saved here.
        If Not exists Then
          If 0 <= index AndAlso index < m表示用List.Length Then
            With m表示用List(index)
              .Clone(mData)
              If "" = .更新キー Then
                .更新キー = Guid.NewGuid.ToString
                Dim updAdo As cAdo = fc.AdoObj_Upd
                updAdo.GetRs_Update(DB_TBL_NAME, mV4_Ado.SQL_検索_更新キー("", False))
                .SaveData_Ado(updAdo, True)
              Else
                For Each row As cAdo In New SelectUpdate(DB_TBL_NAME, mV4_Ado.SQL_検索_更新キー(.更新キー, False), fc.AdoObj_Upd)
                  .SaveData_Ado(row, False)
                Next row
              End If
            End With
            .lst食事一覧.List(index) = editLine(m表示用List(index))
            .lst食事一覧.Refresh()
          End If
        End If

      End If
    End With
  End Sub

  ''' <summary>
  ''' Reloads the clicked record by key, then overwrites mData with the displayed row. Because of
  ''' this, an empty slot still supplies its date and category. The controls are then filled, and
  ''' the category and date inputs are locked.
  ''' </summary>
  Private Sub クライアントForm_My食事情報一覧リストClick(ByVal Index As Integer, ByRef obj As cComboData)
    With クライアントForm
      InvokeLoadData("[更新キー] = '{0}'", obj.内部キー)
      mData.Clone(m表示用List(Index))
      InvokeData2Screen()
      show食事箋データ()
      show平均_喫食率_喫飲量()

      bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
      enabled対象日から水分摂取ボタンまで(False)
    End With
  End Sub

  ''' <summary>
  ''' Enables everything through the base class, then, inside the meal-button panel, leaves only the
  ''' date control (when requested) and the add-water button enabled. The meal-type buttons are
  ''' disabled, so a loaded row's category cannot be changed.
  ''' </summary>
  Private Sub enabled対象日から水分摂取ボタンまで(ByVal is対象日を有効にする As Boolean)
    Me.初期状態_コントロール全有効化(True, Nothing)

    With クライアントForm
      For Each ctrl As Control In クライアントForm.btn食事_朝食.Parent.Controls
        If ctrl.Equals(.MyDate1) Then
          ctrl.Enabled = is対象日を有効にする
        ElseIf ctrl.Equals(.btn水分摂取の追加) Then
          ctrl.Enabled = True
        Else
          ctrl.Enabled = False
        End If
      Next
    End With

  End Sub

  ''' <summary>
  ''' Starts a new water record. Pending edits are saved first through the Clicking handler; passing
  ''' Nothing skips the overnight-stay prompt.
  ''' </summary>
  Private Sub クライアントForm_btn水分摂取の追加Click(ByVal sender As Object, ByVal e As EventArgs)

    If IsUpdate Then
      Dim isCancel As Boolean = False
      Dim obj As New cComboData("", "")
      クライアントForm_My食事情報一覧リストClicking(Nothing, isCancel, obj)
      If isCancel Then
        Exit Sub
      End If

    End If

    クライアントForm.lst食事一覧.ListIndex = -1
    クライアントForm.lst食事一覧.Refresh()

    mData = New cデータ_食事摂取(myItemList, DB_TBL_NAME)
    mData.食事摂取_区分 = "その他水分摂取"
    ' The time is now, unless another month is selected; then it is that month's last day, so the
    ' record falls inside the month IsDataOK expects.
    mData.その他水分摂取_時刻 = fc.d日付関係.当日(False)

    If クライアントForm.cmb基準年月.SelectedItem IsNot Nothing Then
      Dim その他水分摂取_時刻_年月 As Integer = fc.d日付関係.西暦YM_Int(DateJp.CDate(CType(クライアントForm.cmb基準年月.SelectedItem, cComboData).内部キー))
      If その他水分摂取_時刻_年月 <> fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) Then
        mData.その他水分摂取_時刻 = fc.d日付関係.西暦YM_Int2Date月末(その他水分摂取_時刻_年月)
      End If
    End If
    ' The date is the time's date part, obtained through a formatted round trip.
    mData.対象年月日 = DateJp.CDate(fc.d日付関係.和暦YMD(mData.その他水分摂取_時刻, False))

    InvokeData2Screen()
    show食事箋データ()

    ' The date stays enabled here, unlike a clicked row, so the user can choose the day before
    ' entering the time.
    enabled対象日から水分摂取ボタンまで(True)
    クライアントForm.MyTime2.Focus()
  End Sub

  ''' <summary>
  ''' Shared handler for the six meal-type buttons; it switches the inputs and marks the screen as
  ''' changed.
  ''' </summary>
  Private Sub クライアントForm_btn食事_おやつ_その他Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Call set食事_おやつ_その他コントロール関係(CType(sender, MyButton))
    Me.IsUpdate = True
  End Sub

  ''' <summary>
  ''' Acts like a radio group: only the pressed button is selected, the matching group box is shown,
  ''' and its combos are cleared. Meals use GroupBox1, snacks GroupBox3, and water GroupBox5, which
  ''' also clears the content history. The memo is cleared in every case.
  ''' </summary>
  Private Sub set食事_おやつ_その他コントロール関係(ByVal sender As MyButton)
    With クライアントForm
      For Each ctrl In New MyButton() {.btn食事_朝食, _
                                       .btn食事_amおやつ, _
                                       .btn食事_昼食, _
                                       .btn食事_pmおやつ, _
                                       .btn食事_夕食, _
                                       .btn食事_その他水分摂取}
        If sender.Equals(ctrl) Then
          ctrl._MyIs選択状態 = True
        Else
          ctrl._MyIs選択状態 = False
        End If
        ctrl.Refresh()
      Next

      If sender.Equals(.btn食事_朝食) OrElse _
         sender.Equals(.btn食事_昼食) OrElse _
         sender.Equals(.btn食事_夕食) Then
        .GroupBox1.Visible = True
        .MyComboButton1.SelectedIndex = -1
        .MyComboButton2.SelectedIndex = -1
        .MyComboButton3.SelectedIndex = -1
        .MyComboButton4.SelectedIndex = -1
        .GroupBox3.Visible = False
        .GroupBox5.Visible = False
      ElseIf sender.Equals(.btn食事_amおやつ) OrElse _
             sender.Equals(.btn食事_pmおやつ) Then
        .GroupBox1.Visible = False
        .GroupBox3.Visible = True
        .MyComboButton5.SelectedIndex = -1
        .MyComboButton6.SelectedIndex = -1
        .GroupBox5.Visible = False
      Else
        .GroupBox1.Visible = False
        .GroupBox3.Visible = False
        .GroupBox5.Visible = True
        .MyComboButton7.SelectedIndex = -1
        .histその他水分摂取_内容._Myデータ読込み("")
      End If
      .txtメモ.Text = ""
    End With
  End Sub

  ''' <summary>
  ''' The per-resident tab has only a Clicking handler, which always cancels, so pressing the active
  ''' tab does nothing.
  ''' </summary>
  Private Sub AddHandler_Sub()
    With クライアントForm
      AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

      AddHandler .lst食事一覧._MyListClicking, AddressOf クライアントForm_My食事情報一覧リストClicking
      AddHandler .lst食事一覧._MyListClick, AddressOf クライアントForm_My食事情報一覧リストClick

      AddHandler .btn一覧設定._MyClicking, AddressOf クライアントForm_画面遷移Clicking
      AddHandler .btn一覧設定._MyClick, AddressOf クライアントForm_画面遷移Click
      AddHandler .btn利用者別設定._MyClicking, AddressOf クライアントForm_画面遷移Clicking
      AddHandler .btn食事_朝食._MyClick, AddressOf クライアントForm_btn食事_おやつ_その他Click
      AddHandler .btn食事_昼食._MyClick, AddressOf クライアントForm_btn食事_おやつ_その他Click
      AddHandler .btn食事_夕食._MyClick, AddressOf クライアントForm_btn食事_おやつ_その他Click
      AddHandler .btn食事_amおやつ._MyClick, AddressOf クライアントForm_btn食事_おやつ_その他Click
      AddHandler .btn食事_pmおやつ._MyClick, AddressOf クライアントForm_btn食事_おやつ_その他Click
      AddHandler .btn食事_その他水分摂取._MyClick, AddressOf クライアントForm_btn食事_おやつ_その他Click
      AddHandler .cmb基準年月.SelectedIndexChanged, AddressOf クライアントForm_検索条件Changed
      AddHandler .CheckBox1.CheckedChanged, AddressOf クライアントForm_検索条件Changed
      AddHandler .CheckBox2.CheckedChanged, AddressOf クライアントForm_検索条件Changed
      AddHandler .CheckBox3.CheckedChanged, AddressOf クライアントForm_検索条件Changed
      AddHandler .CheckBox4.CheckedChanged, AddressOf クライアントForm_検索条件Changed
      AddHandler .CheckBox5.CheckedChanged, AddressOf クライアントForm_検索条件Changed
      AddHandler .CheckBox6.CheckedChanged, AddressOf クライアントForm_検索条件Changed
      AddHandler .btn水分摂取の追加.Click, AddressOf クライアントForm_btn水分摂取の追加Click
    End With
  End Sub

  ''' <summary>
  ''' Cancels the click on the tab that is already active; for the other tab, the shared list logic
  ''' decides whether leaving is allowed.
  ''' </summary>
  Private Sub クライアントForm_画面遷移Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
    If sender.Equals(クライアントForm.btn利用者別設定) Then
      isCancel = True
    Else
      カテゴリ別共通リスト_Clicking(isCancel)
    End If
  End Sub

  ''' <summary>
  ''' Opens page 0 of the current major and minor number.
  ''' </summary>
  Private Sub クライアントForm_画面遷移Click(ByVal sender As Object, ByVal e As EventArgs)
    Const アンドゥ禁止フラグ = False
    Run.DispatchPage(Run.MajorNo, Run.MinorNo, 0, アンドゥ禁止フラグ)
  End Sub

  ''' <summary>
  ''' Before a search change is applied, the base list logic may cancel it, for example over unsaved
  ''' edits. On cancel, the previous month and check boxes are restored under the guard. Otherwise
  ''' the snapshot is updated: a month change reloads everything, while a check box change only
  ''' refilters rows already loaded.
  ''' </summary>
  Private Sub クライアントForm_検索条件Changed(ByVal sender As Object, ByVal e As EventArgs)
    If mIs再入禁止 Then Exit Sub

    With クライアントForm
      Dim isCancel As Boolean = False
      MyBase.カテゴリ別共通リスト_Clicking(isCancel)
      If isCancel Then
        mIs再入禁止 = True
        For Each obj As cComboData In .cmb基準年月.Items
          ' The stored month is formatted with slashes so it can be compared with the combo item
          ' key.
          If obj.内部キー = Replace(fc.d日付関係.西暦YMD(m検索条件_対象年月1日), "-", "/") Then
            .cmb基準年月.SelectedItem = obj
            Exit For
          End If
        Next

        .CheckBox1.Checked = m検索条件_朝食
        .CheckBox2.Checked = m検索条件_昼食
        .CheckBox3.Checked = m検索条件_夕食
        .CheckBox4.Checked = m検索条件_おやつ
        .CheckBox5.Checked = m検索条件_その他水分摂取
        .CheckBox6.Checked = m検索条件_未入力のみ表示
        mIs再入禁止 = False
      Else
        m検索条件_朝食 = .CheckBox1.Checked
        m検索条件_昼食 = .CheckBox2.Checked
        m検索条件_夕食 = .CheckBox3.Checked
        m検索条件_おやつ = .CheckBox4.Checked
        m検索条件_その他水分摂取 = .CheckBox5.Checked
        m検索条件_未入力のみ表示 = .CheckBox6.Checked
        If sender.Equals(.cmb基準年月) Then
          クライアントForm_Myプログラム開始()
        Else
          List2MySelectList()
          Me.IsUpdate = False
        End If
      End If
    End With

  End Sub

  ''' <summary>
  ''' Of all combos, only one whose name contains 基準年月 is rebuilt here.
  ''' </summary>
  Public Overrides Sub bcInitCombo(combo As ComboBox)
    If combo Is Nothing OrElse combo.Tag Is Nothing Then
      Return
    End If

    Dim Temp() As String = Nothing
    Dim errMsg As String = combo.Tag
    Dim combobox = combo

    If 0 < InStr(combobox.Name, "基準年月") Then
      c統計情報.MakeCombo基準年月(combo, 0, Nothing)
    End If
  End Sub

  ''' <summary>
  ''' Non-empty arguments replace the stored filter and keys. Single quotes in keys are doubled
  ''' before String.Format, so a name with an apostrophe cannot break the SQL literal. The result
  ''' replaces mViewList, and the display list is rebuilt.
  ''' </summary>
  Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", _
                          Optional ByVal key1 As String = "", _
                          Optional ByVal key2 As String = "", _
                          Optional ByVal key3 As String = "", _
                          Optional ByVal key4 As String = "", _
                          Optional ByVal orderStr As String = "")

    If findStr <> "" Then mFindStr = findStr
    If key1 <> "" Then mKey1 = key1
    If key2 <> "" Then mKey2 = key2
    If key3 <> "" Then mKey3 = key3
    If key4 <> "" Then mKey4 = key4
    If orderStr <> "" Then mOrderStr = orderStr

    Dim orderStr2 As String = ""
    Dim condition As String = ""
    Dim groupBy As String = ""

    mViewList = cデータ_基本.MakeList(Of cデータ_食事摂取)(mData.SQL_TblName(), String.Format(mFindStr, Replace(mKey1, "'", "''"), Replace(mKey2, "'", "''"), Replace(mKey3, "'", "''"), Replace(mKey4, "'", "''")), orderStr, groupBy, Nothing)

    List2MySelectList()
  End Sub

  ''' <summary>
  ''' Builds one list row of nine columns placed at fixed x positions. The row's internal key is the
  ''' record's 更新キー, which the Click handler uses to reload it.
  ''' </summary>
  Private Function editLine(ByVal data As cデータ_食事摂取) As cComboData
    Dim line1 As String = ""
    Dim line2 As String = ""
    Dim line3 As String = ""
    Dim line4 As String = ""
    Dim line5 As String = ""
    Dim line6 As String = ""
    Dim line7 As String = ""
    Dim line8 As String = ""
    Dim line9 As String = ""

    Dim Color As Color = Drawing.Color.Black
    Dim color_外泊中 As Color = Drawing.Color.Black
    With data
      line1 = fc.d日付関係.和暦MD(.対象年月日, False) & fc.d日付関係.曜日_カッコつき1文字(.対象年月日)

      ' Water rows show the time after the date, blank meal columns, and then the amount plus the
      ' first 4 characters of the content.
      If 0 < InStr(.食事摂取_区分, "水分") Then
        If Not mAdo.isNullDate(.その他水分摂取_時刻) Then
          line1 &= " 水分摂取 " & fc.d日付関係.時間HM(.その他水分摂取_時刻, False)
        End If
        line2 = editリスト項目_漢字3文字("")
        line3 = line2
        line4 = line2
        line5 = line2
        line6 = line2
        line7 = line2
        line8 = editリスト項目_漢字3文字(.その他水分摂取_水分, cデータ_食事摂取.ComboData_その他_水分摂取) & ":" & Mid(.その他水分摂取_内容, 1, 4)
      Else
        line1 &= " " & .食事摂取_区分

        line2 = editリスト項目_漢字3文字(.食事_主食, cデータ_食事摂取.ComboData_食事_主食)
        line3 = editリスト項目_漢字3文字(.食事_副食, cデータ_食事摂取.ComboData_食事_副食)
        line4 = editリスト項目_漢字3文字(.食事_汁物, cデータ_食事摂取.ComboData_食事_汁物)
        line5 = editリスト項目_漢字3文字(.食事_お茶類, cデータ_食事摂取.ComboData_食事_お茶類)
        line6 = editリスト項目_漢字3文字(.おやつ_おやつ, cデータ_食事摂取.ComboData_おやつ_おやつ)
        line7 = editリスト項目_漢字3文字(.おやつ_飲み物, cデータ_食事摂取.ComboData_おやつ_飲み物)

        line8 = "------------"
        If 0 < InStr(.食事摂取_区分, "おやつ") Then
          If .おやつ_おやつ <> "" AndAlso .おやつ_飲み物 = "" Then
          End If
        Else
          If .食事_主食 = "" OrElse .食事_副食 = "" OrElse .食事_汁物 = "" OrElse .食事_お茶類 = "" Then
          End If
        End If
      End If
      ' The schedule is looked up for the date itself and, failing that, for 23:59 on the same
      ' day, so an entry that matches only later in the day still marks the row as an overnight
      ' stay.
      Dim スケジュール As cデータ_利用者_スケジュール情報.cスケジュール情報
      スケジュール = mスケジュール情報.Find利用者(mFirstCare_共通情報.Selected利用者Key, _
                                       .対象年月日, _
                                       False, True)
      If スケジュール Is Nothing Then
        スケジュール = mスケジュール情報.Find利用者(mFirstCare_共通情報.Selected利用者Key, _
                                         DateJp.CDate(fc.d日付関係.西暦YMD(.対象年月日) & " 23:59"), _
                                         False, True)
      End If
      If Not スケジュール Is Nothing AndAlso _
         スケジュール.Is外泊 Then
        ' Overnight rows prefix the memo and cut it to 30 half-width characters in the stay
        ' colour; other rows show the memo's first 20 characters.
        line9 = "[外泊中]：" & fc.s文字関係.Mid_半角文字数指定(.メモ, 30, True)
        color_外泊中 = xConst.外出外泊_外泊中_文字色()
      Else
        line9 = Mid(.メモ, 1, 20)
      End If

      Dim obj As New cComboData("", data.更新キー)

      Dim Temp() As String = {line1, line2, line3, _
                              line4, line5, line6, _
                              line7, line8, line9}
      ' Every column after the date is shifted right by the same offset.
      Dim offset = 32
      Dim Locate() As Integer = {2, _
                                 158 + offset, _
                                 206 + offset, _
                                 256 + offset, _
                                 304 + offset, _
                                 374 + offset, _
                                 428 + offset, _
                                 484 + offset, _
                                 608 + offset}
      For i = 0 To Temp.Length - 1
        If Temp(i).Equals(line9) Then
          Call obj._MyAddItem(Temp(i), True, color_外泊中, Locate(i))
        Else
          Call obj._MyAddItem(Temp(i), True, Color, Locate(i))
        End If
      Next
      Return obj
    End With
  End Function

  ''' <summary>
  ''' Turns a stored key into its display text through the first text entry of the matching item,
  ''' then centres it in a 6-unit field by LenB length. For example, a length-4 text becomes " text
  ''' ", a length-2 text is padded with a full-width space on each side, and empty or longer than 6
  ''' gives "------".
  ''' </summary>
  Private Function editリスト項目_漢字3文字(ByVal i文字列 As String, Optional ByVal iComboList As cComboData() = Nothing) As String
    If Not iComboList Is Nothing Then
      For Each obj In iComboList
        If obj.内部キー = i文字列 Then
          i文字列 = obj.表示テキスト情報(0).表示テキスト
          Exit For
        End If
      Next
    End If
    If 6 = fc.s文字関係.LenB(i文字列) Then
      Return fc.s文字関係.Mid_半角文字数指定(i文字列, 6, False)
    ElseIf 5 = fc.s文字関係.LenB(i文字列) Then
      Return i文字列 & " "
    ElseIf 4 = fc.s文字関係.LenB(i文字列) Then
      Return " " & i文字列 & " "
    ElseIf 3 = fc.s文字関係.LenB(i文字列) Then
      Return " " & i文字列 & "  "
    ElseIf 2 = fc.s文字関係.LenB(i文字列) Then
      Return "　" & i文字列 & "　"
    ElseIf 1 = fc.s文字関係.LenB(i文字列) Then
      Return "　" & i文字列 & "　 "
    Else
      Return "------"
    End If

  End Function

  '表示用の一覧リストを生成する
  Private Sub List2MySelectList()
    ' Builds the displayed rows. For each scheduled day of the month up to today, it creates empty
    ' slots for each meal type with an active plan, merges saved records into them, applies the
    ' check box filters, and refills the list, keeping the previous selection if that row is still
    ' shown.
    Dim 追加用List As New List(Of cデータ_食事摂取)

    ' A month must be selected in the combo; its key gives the year and month.
    Dim baseDay As Integer = fc.d日付関係.西暦YM_Int(DateJp.CDate(TryCast(クライアントForm.cmb基準年月.SelectedItem, cComboData).内部キー))

    ' Loops from 1 to the month's last day, stopping at the first future day.
    For day = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.西暦YM_Int2Date月末(baseDay))
      Dim targetDay = fc.d日付関係.西暦YM_Int2Date日指定(baseDay, day)

      If targetDay > DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.当日(False))) Then
        Exit For
      End If

      Dim スケジュール As cデータ_利用者_スケジュール情報.cスケジュール情報 = mスケジュール情報.Find利用者(mOld_PK_Riyosya, _
                                                                              targetDay, _
                                                                              False, False)

      If スケジュール Is Nothing Then
        Continue For
      End If

      ' Resident mode skips uncontracted days; otherwise only day-service, short-stay or admission
      ' days get slots.
      If fc.Is居住モード Then
        If スケジュール.Is未契約 Then
          Continue For
        End If
      Else
        If スケジュール Is Nothing OrElse Not (スケジュール.Is通所 OrElse スケジュール.Is短期 OrElse スケジュール.Is入所) Then
          Continue For
        End If
      End If


      Dim food As String = "朝食"
      ' Meals look up the plan by their first character (朝, 昼, 夕), while snacks and water use the
      ' full name. A slot is created only when the plan exists, its 区分 is not 中止, and it has an
      ' ID.
      Dim 食事箋 As cデータ_食事管理情報 = _
        cデータ_食事管理情報.Get日付_範囲内(m食事箋データList, targetDay, Mid(food, 1, 1))
      If 食事箋 IsNot Nothing AndAlso 食事箋.区分 <> "中止" AndAlso 食事箋.食事管理ID <> "" Then
        Dim line As New cデータ_食事摂取
        With line
          .食事摂取_区分 = food
          .対象年月日 = targetDay
        End With
        追加用List.Add(line)
      End If

      ' The morning snack slot exists only when the snack setting is empty or 午前と午後.
      If mCashManager.m初期値情報.食事_おやつ = "" OrElse mCashManager.m初期値情報.食事_おやつ = "午前と午後" Then
        food = "amおやつ"
        食事箋 = cデータ_食事管理情報.Get日付_範囲内(m食事箋データList, targetDay, food)
        If 食事箋 IsNot Nothing AndAlso 食事箋.区分 <> "中止" AndAlso 食事箋.食事管理ID <> "" Then
          Dim line As New cデータ_食事摂取
          With line
            .食事摂取_区分 = food
            .対象年月日 = targetDay
          End With
          追加用List.Add(line)
        End If
      End If

      food = "昼食"
      食事箋 = cデータ_食事管理情報.Get日付_範囲内(m食事箋データList, targetDay, Mid(food, 1, 1))
      If 食事箋 IsNot Nothing AndAlso 食事箋.区分 <> "中止" AndAlso 食事箋.食事管理ID <> "" Then
        Dim line As New cデータ_食事摂取
        With line
          .食事摂取_区分 = food
          .対象年月日 = targetDay
        End With
        追加用List.Add(line)
      End If

      food = "pmおやつ"
      食事箋 = cデータ_食事管理情報.Get日付_範囲内(m食事箋データList, targetDay, food)
      If 食事箋 IsNot Nothing AndAlso 食事箋.区分 <> "中止" AndAlso 食事箋.食事管理ID <> "" Then
        Dim line As New cデータ_食事摂取
        With line
          .食事摂取_区分 = food
          .対象年月日 = targetDay
        End With
        追加用List.Add(line)
      End If

      food = "夕食"
      食事箋 = cデータ_食事管理情報.Get日付_範囲内(m食事箋データList, targetDay, Mid(food, 1, 1))
      If 食事箋 IsNot Nothing AndAlso 食事箋.区分 <> "中止" AndAlso 食事箋.食事管理ID <> "" Then
        Dim line As New cデータ_食事摂取
        With line
          .食事摂取_区分 = food
          .対象年月日 = targetDay
        End With
        追加用List.Add(line)
      End If

      food = "その他水分摂取"
      食事箋 = cデータ_食事管理情報.Get日付_範囲内(m食事箋データList, targetDay, food)
      If 食事箋 IsNot Nothing AndAlso 食事箋.区分 <> "中止" AndAlso 食事箋.食事管理ID <> "" Then
        Dim line As New cデータ_食事摂取
        With line
          .食事摂取_区分 = food
          .対象年月日 = targetDay
        End With
        追加用List.Add(line)
      End If
    Next

    ' Each saved record replaces the first slot with the same category and date. Water records are
    ' instead inserted before the first later-timed water row or the first non-water row, or they
    ' replace a water slot that has no time. For example, with a saved 15:00 row present, a 10:00
    ' record goes before it and a 16:00 record after it.
    If Not mViewList Is Nothing Then
      For Each Obj In mViewList
        Dim line As cデータ_食事摂取 = Obj
        For i = 0 To 追加用List.Count - 1
          If 追加用List(i).食事摂取_区分 = line.食事摂取_区分 AndAlso _
             追加用List(i).対象年月日 = line.対象年月日 Then
            If 0 < InStr(追加用List(i).食事摂取_区分, "水分摂取") Then
              Dim exists As Boolean = False
              For j = i To 追加用List.Count - 1
                If 追加用List(j).その他水分摂取_時刻 > line.その他水分摂取_時刻 OrElse
                   0 = InStr(追加用List(j).食事摂取_区分, "水分摂取") Then
                  追加用List.Insert(j, line)
                  exists = True
                  Exit For
                Else
                  If mAdo.isNullDate(追加用List(j).その他水分摂取_時刻) Then
                    追加用List(j) = line
                    exists = True
                    Exit For
                  End If
                End If
              Next
              If Not exists Then
                追加用List.Add(line)
              End If
            Else
              追加用List(i) = line
            End If

            Exit For
          End If

        Next
      Next

      ' Removes water slots that are still untimed, so a day only shows water rows that were
      ' actually entered. Runs backwards because of RemoveAt.
      For i = 追加用List.Count - 1 To 0 Step -1
        If 0 < InStr(追加用List(i).食事摂取_区分, "水分摂取") AndAlso mAdo.isNullDate(追加用List(i).その他水分摂取_時刻) Then
          追加用List.RemoveAt(i)
        End If
      Next
    End If

    ' Sized for every candidate, then trimmed to the rows actually kept after the loop.
    ReDim m表示用List(追加用List.Count - 1)

    Dim suiOvers(6) As Integer
    Dim suiCounts(UBound(suiOvers)) As Integer
    Dim selectIndex As Integer = -1
    Dim selectKey As String = ""
    ' The selected key is remembered so the same record can be selected again after the rebuild.
    If クライアントForm.lst食事一覧.ListIndex >= 0 Then
      selectKey = クライアントForm.lst食事一覧.List(クライアントForm.lst食事一覧.ListIndex).内部キー
    End If

    Dim myIndex = -1
    For Each data As cデータ_食事摂取 In 追加用List
      If data Is Nothing Then Continue For
      With クライアントForm
        ' Drops rows whose date is outside the selected month.
        If .cmb基準年月.SelectedItem IsNot Nothing AndAlso
           DateJp.CDate(TryCast(.cmb基準年月.SelectedItem, cComboData).内部キー) <> fc.d日付関係.月初(data.対象年月日) Then
          Continue For
        End If

        ' With no check box ticked, every row is shown and the filter is skipped.
        If .CheckBox1.Checked OrElse .CheckBox2.Checked OrElse .CheckBox3.Checked OrElse .CheckBox4.Checked OrElse
           .CheckBox5.Checked OrElse .CheckBox6.Checked Then
        Else
          GoTo DataShow
        End If

        ' Ticked boxes are combined with OR. Boxes 1-3 select breakfast, lunch and dinner, box 5
        ' snacks, and box 6 water. Box 4 selects incomplete rows: a meal with any of its four
        ' values empty, a snack with either value empty, or water missing its time, amount or
        ' content.
        Dim existsData As Boolean = False
        If .CheckBox1.Checked AndAlso "朝食" = data.食事摂取_区分 Then
          existsData = True
        End If
        If .CheckBox2.Checked AndAlso "昼食" = data.食事摂取_区分 Then
          existsData = True
        End If
        If .CheckBox3.Checked AndAlso "夕食" = data.食事摂取_区分 Then
          existsData = True
        End If
        If .CheckBox5.Checked AndAlso 0 < InStr(data.食事摂取_区分, "おやつ") Then
          existsData = True
        End If
        If .CheckBox6.Checked AndAlso 0 < InStr(data.食事摂取_区分, "水分") Then
          existsData = True
        End If
        If .CheckBox4.Checked Then
          If 0 < InStr(data.食事摂取_区分, "食") Then
            If data.食事_主食 = "" OrElse data.食事_副食 = "" OrElse data.食事_汁物 = "" OrElse data.食事_お茶類 = "" Then
              existsData = True
            End If
          ElseIf 0 < InStr(data.食事摂取_区分, "おやつ") Then
            If data.おやつ_おやつ = "" OrElse data.おやつ_飲み物 = "" Then
              existsData = True
            End If
          ElseIf 0 < InStr(data.食事摂取_区分, "水分") Then
            If mAdo.isNullDate(data.その他水分摂取_時刻) OrElse data.その他水分摂取_水分 = "" Then
              existsData = True
            ElseIf data.その他水分摂取_内容 = "" Then
              existsData = True
            End If
          End If
        End If

        If Not existsData Then
          Continue For
        End If
      End With

DataShow:
      myIndex += 1
      m表示用List(myIndex) = data

      If "" <> selectKey AndAlso
         data.更新キー = selectKey Then
        selectIndex = myIndex
      End If

      If 0 < InStr(data.食事摂取_区分, "食") Then
        Dim ln1 As Integer = fc.ToInt(Mid(data.食事_主食, 1, 1), False)
        Dim ln2 As Integer = fc.ToInt(Mid(data.食事_主食, 3, 1), False)
        If data.食事_主食 <> "" Then
          suiOvers(0) += fc.ToInt(data.食事_主食, False)
          suiCounts(0) += 1
        End If

        ln1 = fc.ToInt(Mid(data.食事_副食, 1, 1), False)
        ln2 = fc.ToInt(Mid(data.食事_副食, 3, 1), False)
        If data.食事_副食 <> "" Then
          suiOvers(1) += fc.ToInt(data.食事_副食, False)
          suiCounts(1) += 1
        End If

        suiOvers(2) += fc.ToInt(data.食事_汁物, False)
        If data.食事_汁物 <> "" Then
          suiCounts(2) += 1
        End If

        suiOvers(3) += fc.ToInt(data.食事_お茶類, False)
        If data.食事_お茶類 <> "" Then
          suiCounts(3) += 1
        End If
      ElseIf 0 < InStr(data.食事摂取_区分, "おやつ") Then
        Dim ln1 As Integer = fc.ToInt(Mid(data.おやつ_おやつ, 1, 1), False)
        Dim ln2 As Integer = fc.ToInt(Mid(data.おやつ_おやつ, 3, 1), False)
        If data.おやつ_おやつ <> "" Then
          suiOvers(4) += fc.ToInt(data.おやつ_おやつ, False)
          suiCounts(4) += 1
        End If
        suiOvers(5) += fc.ToInt(data.おやつ_飲み物, False)
        If data.おやつ_飲み物 <> "" Then
          suiCounts(5) += 1
        End If
      ElseIf 0 < InStr(data.食事摂取_区分, "水分") Then
        suiOvers(6) += fc.ToInt(data.その他水分摂取_水分, False)
        If data.その他水分摂取_水分 <> "" Then
          suiCounts(6) += 1
        End If
      End If
    Next
    ' Trims to the kept rows; with none kept, myIndex is -1 and the array becomes empty.
    ReDim Preserve m表示用List(myIndex)

    With クライアントForm.lst食事一覧
      Call .ListClear()
      For i = 0 To m表示用List.Length - 1

        Call .ListAdd(editLine(m表示用List(i)))
      Next
      ._My行頭Index = Math.Max(0, m表示用List.Length - 0)
      ' Becomes -1 when the previously selected record is no longer shown.
      .ListIndex = selectIndex
      .Refresh()
    End With


    With クライアントForm
      ' With nothing selected, every combo and text box in the input group boxes is cleared, so
      ' values from a row that is no longer shown disappear.
      If selectIndex < 0 Then
        For Each ctrl As Control In .MyComboButton1.Parent.Parent.Controls
          If TypeOf (ctrl) Is GroupBox Then
            For Each obj In ctrl.Controls
              If TypeOf (obj) Is MyComboButton Then
                CType(obj, MyComboButton).SelectedIndex = -1
              ElseIf TypeOf (obj) Is TextBox Then
                CType(obj, TextBox).Text = ""
              End If
            Next
          End If
        Next
      End If
    End With

    show平均_喫食率_喫飲量()
  End Sub

  ''' <summary>
  ''' Averages each value over the displayed rows. Each column keeps a sum and a count of non-empty
  ''' entries, and the result is shown as CInt of the sum divided by the count. For example, staples
  ''' of 100, 100 and 75 give 275/3, shown as 92 %. A count of zero shows 0.
  ''' </summary>
  Private Sub show平均_喫食率_喫飲量()
    Dim suiOvers(6) As Integer
    Dim suiCounts(UBound(suiOvers)) As Integer

    For Each Obj In m表示用List
      If Obj Is Nothing Then
      ElseIf 0 < InStr(Obj.食事摂取_区分, "食") Then
        Dim line1 As Integer = fc.ToInt(Mid(Obj.食事_主食, 1, 1), False)
        Dim line2 As Integer = fc.ToInt(Mid(Obj.食事_主食, 3, 1), False)
        If Obj.食事_主食 <> "" Then
          suiOvers(0) += fc.ToInt(Obj.食事_主食, False)
          suiCounts(0) += 1
        End If

        line1 = fc.ToInt(Mid(Obj.食事_副食, 1, 1), False)
        line2 = fc.ToInt(Mid(Obj.食事_副食, 3, 1), False)
        If Obj.食事_副食 <> "" Then
          suiOvers(1) += fc.ToInt(Obj.食事_副食, False)
          suiCounts(1) += 1
        End If

        suiOvers(2) += fc.ToInt(Obj.食事_汁物, False)
        If Obj.食事_汁物 <> "" Then
          suiCounts(2) += 1
        End If

        suiOvers(3) += fc.ToInt(Obj.食事_お茶類, False)
        If Obj.食事_お茶類 <> "" Then
          suiCounts(3) += 1
        End If
      ElseIf 0 < InStr(Obj.食事摂取_区分, "おやつ") Then
        Dim line1 As Integer = fc.ToInt(Mid(Obj.おやつ_おやつ, 1, 1), False)
        Dim line2 As Integer = fc.ToInt(Mid(Obj.おやつ_おやつ, 3, 1), False)
        If Obj.おやつ_おやつ <> "" Then
          suiOvers(4) += fc.ToInt(Obj.おやつ_おやつ, False)
          suiCounts(4) += 1
        End If
        suiOvers(5) += fc.ToInt(Obj.おやつ_飲み物, False)
        If Obj.おやつ_飲み物 <> "" Then
          suiCounts(5) += 1
        End If
      ElseIf 0 < InStr(Obj.食事摂取_区分, "水分") Then
        suiOvers(6) += fc.ToInt(Obj.その他水分摂取_水分, False)
        If Obj.その他水分摂取_水分 <> "" Then
          suiCounts(6) += 1
        End If
      End If
    Next


    With クライアントForm
      For i = 0 To New Label() {.Label38, .Label39, .Label40, .Label41, _
                                .Label71, .Label70, .Label72}.Length - 1
        Dim Label As Label
        Label = New Label() {.Label38, .Label39, .Label40, .Label41, _
                             .Label71, .Label70, .Label72}(i)
        Dim unit As String = " ml"
        ' Staple, side dish and snack (indexes 0, 1 and 4) are shown in percent; the rest in ml.
        If i = 0 OrElse _
           i = 1 OrElse _
           i = 4 Then
          unit = " %"
        End If
        Label.Text = Format(CInt(IIf(suiCounts(i) = 0, 0, suiOvers(i) / suiCounts(i))), "##0") & unit
      Next

      .lbl表示件数.Text = "表示：" & m表示用List.Length & " 件"
    End With

  End Sub


  ''' <summary>
  ''' Loads one record into mData. The filter is stored just as in InvokeMakeList, but it is filled
  ''' in with the keys passed in rather than the stored keys.
  ''' </summary>
  Public Sub InvokeLoadData(Optional ByVal findStr As String = "", _
                            Optional ByVal key1 As String = "", _
                            Optional ByVal key2 As String = "", _
                            Optional ByVal key3 As String = "", _
                            Optional ByVal key4 As String = "", _
                            Optional ByVal orderStr As String = "")
    If findStr <> "" Then mFindStr = findStr
    If key1 <> "" Then mKey1 = key1
    If key2 <> "" Then mKey2 = key2
    If key3 <> "" Then mKey3 = key3
    If key4 <> "" Then mKey4 = key4
    If orderStr <> "" Then mOrderStr = orderStr

    mData.LoadData("", String.Format(mFindStr, Replace(key1, "'", "''"), Replace(key2, "'", "''"), Replace(key3, "'", "''"), Replace(key4, "'", "''")), "")
  End Sub

  ''' <summary>
  ''' Copies mData onto the controls under the re-entry guard, then sets the meal buttons and the
  ''' caution text.
  ''' </summary>
  Public Overrides Sub InvokeData2Screen()
    mIs再入禁止 = True
    MyBase.InvokeData2Screen()
    mIs再入禁止 = False

    With クライアントForm
      Dim btns() As MyButton = {.btn食事_朝食, _
                                .btn食事_amおやつ, _
                                .btn食事_昼食, _
                                .btn食事_pmおやつ, _
                                .btn食事_夕食, _
                                .btn食事_その他水分摂取}
      ' Every button's disabled look is set to its normal colours with grey text; the loop further
      ' down gives the selected button its selected look instead, so the chosen category stays
      ' visible while the panel is disabled.
      For Each obj In btns
        With obj
          ._MyIs選択状態 = False
          ._My無効_表面色 = ._My通常_表面色
          ._My無効_左上枠色 = ._My通常_左上枠色
          ._My無効_右下枠色 = ._My通常_右下枠色
          ._My無効_文字色 = Color.FromArgb(192, 192, 192)
          .Refresh()
        End With
      Next


      ' An unsaved slot takes the selected resident and shows its date. Its category selects the
      ' matching button, which opens the right group box. Morning snack is tested before lunch and
      ' dinner, and water last.
      If mData.更新キー = "" Then
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key

        Dim date対象年月日 As Date = mData.対象年月日
        Dim 水分摂取のTimeBox_Visible As Boolean = False
        .MyDate1._My日付 = date対象年月日

        .histその他水分摂取_内容._Myデータ取得または設定 = ""

        If 0 < InStr(mData.食事摂取_区分, "朝食") Then
          Call Me.set食事_おやつ_その他コントロール関係(.btn食事_朝食)
        ElseIf 0 < InStr(mData.食事摂取_区分, "amおやつ") Then
          Call Me.set食事_おやつ_その他コントロール関係(.btn食事_amおやつ)
        ElseIf 0 < InStr(mData.食事摂取_区分, "昼食") Then
          Call Me.set食事_おやつ_その他コントロール関係(.btn食事_昼食)
        ElseIf 0 < InStr(mData.食事摂取_区分, "pmおやつ") Then
          Call Me.set食事_おやつ_その他コントロール関係(.btn食事_pmおやつ)
        ElseIf 0 < InStr(mData.食事摂取_区分, "夕食") Then
          Call Me.set食事_おやつ_その他コントロール関係(.btn食事_夕食)
        ElseIf 0 < InStr(mData.食事摂取_区分, "水分摂取") Then
          Call Me.set食事_おやつ_その他コントロール関係(.btn食事_その他水分摂取)
          If Not mAdo.isNullDate(mData.その他水分摂取_時刻) Then
            .MyTime2.Text = fc.d日付関係.時間HM(mData.その他水分摂取_時刻, False)
          End If
        End If
      Else
        ' A saved row selects the button whose caption equals its category exactly and shows the
        ' group box for that kind.
        For Each btn In btns
          If btn._My文字列 = mData.食事摂取_区分 Then
            btn._MyIs選択状態 = True
            If 0 < InStr(mData.食事摂取_区分, "食") Then
              .GroupBox1.Visible = True
              .GroupBox3.Visible = False
              .GroupBox5.Visible = False
            ElseIf 0 < InStr(mData.食事摂取_区分, "おやつ") Then
              .GroupBox1.Visible = False
              .GroupBox3.Visible = True
              .GroupBox5.Visible = False
            ElseIf 0 < InStr(mData.食事摂取_区分, "水分") Then
              .GroupBox1.Visible = False
              .GroupBox3.Visible = False
              .GroupBox5.Visible = True
            End If
          Else
            btn._MyIs選択状態 = False
          End If
          btn.Refresh()
        Next
      End If

      For Each obj In btns
        With obj
          If ._MyIs選択状態 Then
            ._My無効_表面色 = ._My選択中_表面色
            ._My無効_左上枠色 = ._My選択中_左上枠色
            ._My無効_右下枠色 = ._My選択中_右下枠色
            ._My無効_文字色 = ._My選択中_文字色
            .Refresh()
          End If
        End With
      Next

      ' Shows the newest 食事 caution note for the resident (only the first row by date and
      ' sequence). If a 服薬 note exists, both notes appear under headings.
      .TextBox2.Text = ""
      For Each row As cAdo In New SelectAll("T_利用者情報_注意事項", String.Format("[FK_利用者] = '{0}' And ([分類] = '食事' Or [分類] = '[食事]')", Replace(mData.FK_利用者, "'", "''")), "[年月日] desc, [seq番号] desc", Nothing)
        .TextBox2.Text &= fc.s文字関係.DecodeChar(row.GetString("内容"), True)
        Exit For
      Next
      For Each row As cAdo In New SelectAll("T_利用者情報_注意事項", String.Format("[FK_利用者] = '{0}' And ([分類] = '服薬' Or [分類] = '[服薬]')", Replace(mData.FK_利用者, "'", "''")), "[年月日] desc, [seq番号] desc", Nothing)
        .TextBox2.Text = "【食事】" & vbCrLf & .TextBox2.Text
        .TextBox2.Text &= vbCrLf & "【服薬】" & vbCrLf
        .TextBox2.Text &= fc.s文字関係.DecodeChar(row.GetString("内容"), True)
        Exit For
      Next

      ' Reset at the end, because the control assignments above count as edits.
      IsUpdate = False
    End With
  End Sub

  ''' <summary>
  ''' After the base copy, this stamps the screen ID, staff, resident and the category from the
  ''' selected button. All value fields are cleared and then only those for that category are
  ''' filled, so a switch from meal to water leaves no stale meal values.
  ''' </summary>
  Public Overrides Function InvokeScreen2Data() As Boolean
    Dim IsOK As Boolean = MyBase.InvokeScreen2Data()

    If IsOK Then
      With mData
        .設定画面ID = CStr(2)
        .職員コード = PropRes.LoginUserId
        .職員名 = mCashManager.Get職員情報(mData.職員コード).氏名

        .FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        .利用者名 = mData.本人_氏名
        With クライアントForm
          For Each btn In New MyButton() {.btn食事_朝食, _
                                          .btn食事_昼食, _
                                          .btn食事_夕食, _
                                          .btn食事_amおやつ, _
                                          .btn食事_pmおやつ, _
                                          .btn食事_その他水分摂取}
            If btn._MyIs選択状態 Then
              mData.食事摂取_区分 = btn._My文字列
            End If
          Next

          mData.食事_主食 = ""
          mData.食事_副食 = ""
          mData.食事_汁物 = ""
          mData.食事_お茶類 = ""
          mData.おやつ_おやつ = ""
          mData.おやつ_飲み物 = ""
          mData.その他水分摂取_時刻 = Nothing
          mData.その他水分摂取_水分 = ""
          mData.その他水分摂取_内容 = ""

          If .btn食事_朝食._MyIs選択状態 OrElse .btn食事_昼食._MyIs選択状態 OrElse .btn食事_夕食._MyIs選択状態 Then
            mData.食事_主食 = mData.Get表示文字列から内部キー値(.MyComboButton1, cデータ_食事摂取.ComboData_食事_主食)
            mData.食事_副食 = mData.Get表示文字列から内部キー値(.MyComboButton2, cデータ_食事摂取.ComboData_食事_副食)
            mData.食事_汁物 = mData.Get表示文字列から内部キー値(.MyComboButton3, cデータ_食事摂取.ComboData_食事_汁物)
            mData.食事_お茶類 = mData.Get表示文字列から内部キー値(.MyComboButton4, cデータ_食事摂取.ComboData_食事_お茶類)

          ElseIf .btn食事_amおやつ._MyIs選択状態 OrElse .btn食事_pmおやつ._MyIs選択状態 Then
            mData.おやつ_おやつ = mData.Get表示文字列から内部キー値(.MyComboButton5, cデータ_食事摂取.ComboData_おやつ_おやつ)
            mData.おやつ_飲み物 = mData.Get表示文字列から内部キー値(.MyComboButton6, cデータ_食事摂取.ComboData_おやつ_飲み物)

          ElseIf .btn食事_その他水分摂取._MyIs選択状態 Then
            ' The water time is stored only when MyTime2 parses; it is joined to the chosen date,
            ' which also becomes the target date.
            If IsDate(.MyTime2.Text) Then
              mData.その他水分摂取_時刻 = DateJp.CDate(fc.d日付関係.西暦YMD(.MyDate1._My日付) & " " & .MyTime2.Text)
            End If
            mData.その他水分摂取_水分 = mData.Get表示文字列から内部キー値(.MyComboButton7, cデータ_食事摂取.ComboData_その他_水分摂取)
            mData.その他水分摂取_内容 = .histその他水分摂取_内容._Myデータ取得または設定

            mData.対象年月日 = .MyDate1._My日付
          End If
          mData.メモ = .txtメモ.Text
        End With
      End With
    End If

    Return IsOK
  End Function

  Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
    With クライアントForm
      Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
      m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, riyosya, Nothing)
    End With
  End Sub

  ''' <summary>
  ''' After a save, non-empty water content is stored in its history. A save with no row selected
  ''' reloads the whole screen. Otherwise the selected row, its m表示用List entry and the averages are
  ''' refreshed in place, and mViewList gets the same values, updated by key or appended as a copy.
  ''' </summary>
  Public Overrides Sub bc保存成功()
    With mData
      If "" <> クライアントForm.histその他水分摂取_内容._Myデータ取得または設定 Then
        クライアントForm.histその他水分摂取_内容._Myデータ保存("")
      End If

      If -1 = クライアントForm.lst食事一覧.ListIndex Then
        クライアントForm_Myプログラム開始()
      Else
        クライアントForm.lst食事一覧.List(クライアントForm.lst食事一覧.ListIndex) = editLine(mData)
        m表示用List(クライアントForm.lst食事一覧.ListIndex).Clone(mData)
        show平均_喫食率_喫飲量()

        Dim exists As Boolean = False

        For Each line In mViewList
          If line.更新キー = mData.更新キー Then
            line.Clone(mData)
            exists = True
            Exit For
          End If
        Next
        If Not exists Then
          ReDim Preserve mViewList(UBound(mViewList) + 1)
          mViewList(UBound(mViewList)) = New cデータ_食事摂取()
          mViewList(UBound(mViewList)).Clone(mData)
        End If
        クライアントForm.lst食事一覧.Refresh()
      End If
    End With
  End Sub

  ''' <summary>
  ''' A successful delete reloads the month so the row goes back to being an empty slot or
  ''' disappears.
  ''' </summary>
  Public Overrides Function InvokeDeleteData() As Boolean
    Dim ret As Boolean = MyBase.InvokeDeleteData()
    If ret Then クライアントForm_Myプログラム開始()
    Return ret
  End Function

  ''' <summary>
  ''' Redraws the base list and then sends the refresh notice.
  ''' </summary>
  Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    MyBase.bcカテゴリ別共通リスト_Refresh()
    Notifyカテゴリ別共通リスト_Refresh()
  End Sub

  ''' <summary>
  ''' In resident mode, a resident with no residence in the selected month is rejected before the
  ''' base logic runs. The message says 入居 in the 生活介護版 and 入所 otherwise.
  ''' </summary>
  Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    If m利用者リスト.クリックされようとしているFK_利用者 <> "" Then
      If fc.Is居住モード Then
        Dim riyosya As cCashRiyosya = _
          mCashManager.Get利用者情報(m利用者リスト.クリックされようとしているFK_利用者)

        If mスケジュール情報.Find入居中の利用者_対象年月分(riyosya.PK_Key, fc.d日付関係.西暦YM_Int(m検索条件_対象年月1日), True) Is Nothing Then
          Dim モード As String = "入所"
          If fc.Is生活介護版 Then
            モード = "入居"
          End If
          MsgBox(モード & "されていないか、不在の" & モード & "者は選択できません")
          m利用者リスト.クリックされようとしているFK_利用者 = ""
          isCancel = True
          Exit Sub
        End If
      End If
    End If
    mIs画面切替え直前 = True
    MyBase.カテゴリ別共通リスト_Clicking(isCancel)
    mIs画面切替え直前 = False
  End Sub

  ''' <summary>
  ''' Reloads only when a different, non-empty resident is clicked; clicking the current one keeps
  ''' the screen as it is.
  ''' </summary>
  Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
    If PK_Riyosya = "" Then
      Exit Sub
    ElseIf mOld_PK_Riyosya <> PK_Riyosya Then
      mOld_PK_Riyosya = PK_Riyosya
      クライアントForm_Myプログラム開始()
    End If
  End Sub
End Class
