' Edits a user's public-expense (公費) records for the user chosen in the shared list. Records are
' listed from M_利用者情報_公費 into lst公費. Picking a row loads it into mData, and InvokeData2Screen puts
' it on the form. Choosing a 制度 radio button sets the legal-number, certificate and rate labels
' and the service checkboxes. The checked services decide which rows the per-service payment grid
' shows. Before a save, IsDataOK checks the numbers and dates, the plan and actual monthly
' schedules when the period starts or ends mid-month, and the per-service amounts against the
' user's insurance cards. A successful save or delete triggers a billing recalculation over the
' new and load-time periods. mIsイベント抑止 keeps the click handlers idle while the code itself sets
' controls.
Option Explicit On

Imports System.ComponentModel
Imports FCLib

''' <summary>
''' Controller for one f利用者_公費画面 instance; its Overrides members are the hooks c画面_基本 uses for
''' clearing, listing, loading, displaying, validating, saving and deleting.
''' </summary>
Public Class c利用者_公費画面
    Inherits c画面_基本

    ''' <summary>
    ''' Released by クライアントForm_Nothing, which is why クライアントForm_最小化 checks it for Nothing before
    ''' touching it.
    ''' </summary>
    Private WithEvents クライアントForm As f利用者_公費画面

    ''' <summary>
    ''' Table used for the record list, for the cross-user duplicate query in bc保存時に二重登録の可否確認, and
    ''' for the その他公費 name history and name-conflict queries.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_利用者情報_公費"

    ''' <summary>
    ''' Filter template whose {0}..{3} placeholders are filled by String.Format. InvokeMakeList and
    ''' InvokeLoadData replace it only when given a non-empty findStr, so the last non-empty value
    ''' stays in force for later calls.
    ''' </summary>
    Private mFindStr As String = "[FK_利用者] = '{0}'"
    ''' <summary>
    ''' mKey1..mKey4 fill the filter placeholders in InvokeMakeList. Like mFindStr, they change only
    ''' when a caller passes a non-empty key.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    ''' <summary>
    ''' Stored ordering text; it is overwritten only by a non-empty orderStr argument.
    ''' </summary>
    Private mOrderStr As String = "Order By [有効期間_開始] desc, [有効期間_終了] desc"

    ''' <summary>
    ''' The record currently being edited. It is bound to the form's control list in New, and list
    ''' rows are copied into it or reloaded into it.
    ''' </summary>
    Private mData As cデータ_利用者_公費
    ''' <summary>
    ''' Records in the same order as the rows of lst公費, so lst公費.ListIndex can index this array
    ''' directly (see クライアントForm_My公費リストClicking).
    ''' </summary>
    Private mViewList As cデータ_利用者_公費()

    ''' <summary>
    ''' Service checkboxes laid out by numeric service code. Slots without a checkbox are Nothing,
    ''' and one box can sit in several slots (e.g. slots 11 and 61 both hold chk訪問介護11). Every loop
    ''' over it must therefore skip Nothing and may visit the same box more than once.
    ''' </summary>
    Private mChkサービス種類List As CheckBox() ' サービス種類

    '2011/02/09 開発要望№3537
    '公費範囲内の全被保険者証の有効期間内の月単位情報を再計算
    Private mIsイベント抑止 As Boolean
    ''' <summary>
    ''' Period of the record as it was loaded. It is passed alongside the edited period to the
    ''' recalculation after save or delete, so the months covered by either range are recalculated.
    ''' Click_新規ボタン resets both to Nothing.
    ''' </summary>
    Private Load時の開始日 As Date
    Private Load時の終了日 As Date
    ''' <summary>
    ''' Rows of the per-service payment grid, one per service key. It is replaced with a sorted copy
    ''' in createList公費_利用者負担額_サービス毎 and rebound to the form's BindingSource there.
    ''' </summary>
    Public list公費_利用者負担額_サービス毎 As BindingList(Of 公費_利用者負担額_サービス毎) = New BindingList(Of 公費_利用者負担額_サービス毎)
    ''' <summary>
    ''' Set when the service checkboxes change. tabControl_SelectedIndexChanged reads it to decide
    ''' whether the grid must be rebuilt on entering the second tab, then clears it.
    ''' </summary>
    Private isサービス種類Changed As Boolean = False
    Private m公費_日割チェック用List As c公費_日割チェック用()

    ''' <summary>
    ''' Order matters here. The form must exist before handlers are attached, events stay suppressed
    ''' until InvokeData2Screen clears the flag, and mData is created last from the form's control
    ''' list.
    ''' </summary>
    Public Sub New()

        クライアントForm = New f利用者_公費画面
        ' Stays True until the end of InvokeData2Screen, so checkbox and history handlers do
        ' nothing while the form is first populated.
        mIsイベント抑止 = True
        初期処理前_コントロール非表示()
        ' Subscribes to controls of the form created just above; calling it before the form exists
        ' would fail on the control references.
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' The control list ties mData's fields to form controls, so the base class's screen/data
        ' transfers work through mData.
        Dim list = CreateControlList()
        mData = New cデータ_利用者_公費(list, DB_TBL_NAME)

        With クライアントForm

        End With
    End Sub

    ' ''' <summary>
    ' ''' フォーム、DataGrid の初期化時に一度だけ呼び出す
    ' ''' </summary>
    ' ''' <remarks></remarks>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' Runs whenever the screen is reset: at start, after a save (unless switching screens),
        ' after a delete, and when a different user is chosen in the shared list.
        With クライアントForm
            ' Position in this array equals the numeric service code, and the last two slots (101
            ' and 102) hold the A3A4 and A7A8 boxes. Repeated boxes, such as chk短期入所21 in slots 21
            ' and 24, let several codes share one checkbox. The length is 103 slots, 0 to 102.
            Dim chkList As CheckBox() = {Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      .chk訪問介護11, .chk訪問入浴12, .chk訪問看護13, .chk訪問リハ14, .chk通所介護15, _
                      .chk通所リハ16, .chk福祉用具17, Nothing, Nothing, Nothing, _
                      .chk短期入所21, .chk短期老健22, .chk短期医療23, .chk短期入所21, .chk短期老健22, _
                      .chk短期医療23, .chk特定短期27, .chk地域特定短期28, Nothing, Nothing, _
                      .chk居宅療養31, Nothing, Nothing, .chk居宅療養31, Nothing, _
                      Nothing, Nothing, .chkGH短期38, .chkGH短期38, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      .chk訪問介護11, .chk訪問入浴12, .chk訪問看護13, .chk訪問リハ14, .chk通所介護15, _
                      .chk通所リハ16, .chk福祉用具17, .chk小規模多機能73, .chk小規模多機能73, Nothing, _
                      .chk夜間訪問71, .chk認知通所72, .chk小規模多機能73, .chk認知通所72, .chk小規模多機能73, _
                      .chk定期巡回76, .chk複合型サービス77, .chk地域通所78, .chk複合型サービス77, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      Nothing, Nothing, Nothing, Nothing, Nothing, _
                      .chk訪問型_独自定率_定額A3A4, .chk通所型_独自定率_定額A7A8}

            ' The copy makes the layout available to s_clear公費情報, クライアントForm_Click制度 and
            ' InvokeClearData, which all loop over the field.
            ReDim mChkサービス種類List(0 To chkList.Length - 1)

            For i As Integer = 0 To chkList.Length - 1
                mChkサービス種類List(i) = chkList(i)
            Next
        End With

        ' Clears through the base first, which dispatches to this class's InvokeClearData override
        ' (checkboxes, labels, list selection), before the list is rebuilt.
        MyBase.InvokeClearData()

        ' Empties the grid rows so no amounts from the previous record or user remain before
        ' changeVisibleサービス毎の支払い額を設定中 recomputes the total below.
        list公費_利用者負担額_サービス毎.Clear()

        クライアントForm.lst公費.ListIndex = -1
        ' Requires mChkサービス種類List to be filled, which is why it follows the array setup above.
        s_clear公費情報()
        ' Input controls are enabled only when a user is selected; with an empty key the screen
        ' stays read-only.
        InvokeEnabledControls(mData.ItemList, (mFirstCare_共通情報.Selected利用者Key <> ""))
        ' Lists only the selected user's records, latest end date first. Because the arguments are
        ' non-empty, this also stores the filter and key for later InvokeMakeList calls.
        Me.InvokeMakeList("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key, , , , "[有効期間_終了] Desc, [有効期間_開始] Desc")
        ' Set after the clear so a new record typed afterwards is already tied to the current
        ' user.
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        初期処理前_コントロール全表示()
        クライアントForm.cmb保険者番号.Parent.Visible = False
        クライアントForm.cmb被保険者番号.Parent.Visible = False

        ' Re-enables the controls after the list rebuild. The list panel below is then enabled
        ' only when the user has at least one record.
        Me.初期状態_コントロール全有効化(True)

        クライアントForm.lst公費.Parent.Enabled = (クライアントForm.lst公費.List.Count > 0)
        ' Refreshes the user header panel from the cache for the currently selected user.
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()

        ' With the grid list just emptied, the sum is 0, so the in-progress label is hidden and
        ' the total reads 0 円.
        changeVisibleサービス毎の支払い額を設定中()

        ' A fresh screen has no pending service change, so entering the grid tab will not rebuild
        ' rows until a checkbox is clicked.
        isサービス種類Changed = False
    End Sub

    ''' <summary>
    ''' Tells the base class that creating a new record offers copying from the current one.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' After the base new-record flow, a cancelled dialog leaves no record to delete, so the delete
    ''' button is disabled.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        MyBase.Click_新規ボタン(sender, e)
        If (m新規作成ダイアログ_Closeステータス = en.保存ボタン_ステータス.Click_Cancel) Then
            SetForm削除ボタン(False)
        End If

        ' A new record has no earlier period, so the recalculation after its save receives Nothing
        ' for the load-time dates.
        Load時の開始日 = Nothing
        Load時の終了日 = Nothing
    End Sub
    ''' <summary>
    ''' Copy in the new-record dialog is offered only while a list row is selected (ListIndex -1
    ''' means none).
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする As Boolean
        Get
            Return クライアントForm.lst公費.ListIndex >= 0
        End Get
    End Property
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    ''' <summary>
    ''' Exposes mData to the base class, which drives the generic load/save through it.
    ''' </summary>
    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows a message, usually focuses the
    ''' offending control, and returns False. Field checks come first, then the mid-month schedule
    ''' check against plan and actual monthly data. Then the その他公費 fields are blanked for normal
    ''' systems, and finally the per-service amounts are compared with the insurance cards. A True
    ''' result means the record may be saved.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        With mData
            ' An empty 負担者番号 is reported before its format, so the user sees the missing-input
            ' message rather than the 8-digit message.
            If "" = .公費負担者番号 Then
                PropMsg.Show("6201", , "公費負担者番号") ' < !_項目名_ > を入力してください。
                クライアントForm.cmb負担者番号.Focus()
                Return False
            End If

            ' Must pass Is数値 and be exactly 8 characters long; a 7-character entry fails on the
            ' length test even when it is numeric.
            If FCLib.fc.s文字関係.Is数値(.公費負担者番号, True, True) = False OrElse 8 <> Len(.公費負担者番号) Then
                PropMsg.Show("7033")  ' 公費負担者番号は半角英数８桁（数字）で入力してください。
                クライアントForm.cmb負担者番号.Focus()
                Return False
            End If

            If "" = .公費受給者番号 Then
                PropMsg.Show("6201", , "公費受給者番号") ' < !_項目名_ > を入力してください。
                クライアントForm.cmb受給者番号.Focus()
                Return False
            End If

            ' Same rule as 負担者番号 but with a length of exactly 7.
            If FCLib.fc.s文字関係.Is数値(.公費受給者番号, True, True) = False OrElse 7 <> Len(.公費受給者番号) Then
                PropMsg.Show("7034")  ' 公費受給者番号は半角７桁（数字）で入力してください。
                クライアントForm.cmb受給者番号.Focus()
                Return False
            End If

            ' No radio button chosen leaves 制度 empty; no control is focused for this message.
            If "" = .制度 Then
                PropMsg.Show("6202", , "制度") ' < !_項目名_ > を選択してください。
                Return False
            End If

            ' 制度 "99" is the その他公費 branch, where the legal number and rate are typed by the user
            ' instead of coming from a known system.
            If "99" = .制度 Then
                If "" = .その他公費_法別番号 Then
                    PropMsg.Show("6201", , "その他公費の法別番号") ' < !_項目名_ > を入力してください。
                    クライアントForm.numその他公費_法別番号.Focus()
                    Return False
                End If
                ' Looks up the typed legal number among the known systems as of today. A non-empty
                ' key means the number already belongs to a defined system, so the record is
                ' rejected.
                Dim kohi = New m公費情報.KOHI_INF
                m公費情報.GetKohiSeido(.その他公費_法別番号 & ":1", FCLib.fc.d日付関係.当日, kohi, en.公費情報取得タイプ.法別番号検索)
                If kohi.key <> "" Then
                    MsgBox("法別番号「" & .その他公費_法別番号 & "」は既存の公費と同一です。 - " & kohi.caption)
                    Return False
                End If

                ' The first two characters of 負担者番号 must equal the typed legal number; e.g. 負担者番号
                ' "81234567" needs 法別番号 "81".
                If Mid(.公費負担者番号, 1, 2) <> .その他公費_法別番号 Then
                    PropMsg.Show("3361") '~「公費負担者番号」および「法別番号」の前二桁が一致しない場合に表示
                    クライアントForm.cmb負担者番号.Focus()
                    Return False
                End If

                If "" = .その他公費_給付率 Then
                    PropMsg.Show("6201", , "その他公費の給付率") ' < !_項目名_ > を入力してください。
                    クライアントForm.numその他公費_給付率.Focus()
                    Return False
                End If

                ' Rates are compared after FCLib.fc.ToInt conversion, so "101" is rejected while
                ' "100" passes.
                If 100 < FCLib.fc.ToInt(.その他公費_給付率) Then
                    MsgBox("給付率は「100」以下を指定してください。")
                    クライアントForm.numその他公費_給付率.Focus()
                    Return False
                End If

                ' When either 総合事業 独自定率定額 service (A3/A4 or A7/A8) is selected, the その他公費 rate
                ' must be exactly 100.
                If (.種類A3_A4_訪問型サービス_独自定率定額 OrElse .種類A7_A8_通所型サービス_独自定率定額) Then
                    If ._その他公費_給付率 <> 100 Then
                        MsgBox("総合事業 独自／定率・定額が対象になる" & Environment.NewLine & "公費の給付率は「100」以外を指定できません。")
                        クライアントForm.numその他公費_給付率.Focus()
                        Return False
                    End If
                End If

                ' Blocks saving a name already used with a different legal number or rate, keeping
                ' one name tied to one number/rate pair across all users.
                If isDataOK_その他公費名称の重複チェック() = False Then
                    クライアントForm.histその他公費名称.Focus()
                    Return False
                End If
            Else
                ' For normal systems, the first two characters of 負担者番号 must match the first two
                ' of the 制度 key.
                If Mid(.公費負担者番号, 1, 2) <> Mid(.制度, 1, 2) Then
                    PropMsg.Show("3361") '~「公費負担者番号」および「法別番号」の前二桁が一致しない場合に表示
                    クライアントForm.cmb負担者番号.Focus()
                    Return False
                End If
            End If

            ' At least one service type must be checked for the record.
            If 0 >= ._適用サービス種類リスト.GetList_ALL(True).Count Then
                PropMsg.Show("6202", , "公費対象となる提供サービス") ' < !_項目名_ > を選択してください。
                クライアントForm.chk訪問介護11.Focus()
                Return False
            End If

            If FCLib.mAdo.isNullDate(.有効期間_開始) Then
                PropMsg.Show("6201", , "有効期間(開始)") ' < !_項目名_ > を入力してください。
                クライアントForm.date有効期間_開始.Focus()
                Return False
            End If

            If FCLib.mAdo.isNullDate(.有効期間_終了) Then
                PropMsg.Show("6201", , "有効期間(終了)") ' < !_項目名_ > を入力してください。
                クライアントForm.date有効期間_終了.Focus()
                Return False
            End If

            ' Start after end is rejected; equal dates pass.
            If .有効期間_開始 > .有効期間_終了 Then
                PropMsg.Show("7031") ' 終了日付には開始日付以降の日付を指定してください。
                クライアントForm.date有効期間_終了.Focus()
                Return False
            End If

            ' Compares the day-of-month of the end date with that of its month end. E.g. an end on
            ' the 20th of a 30-day month gives 30 vs 20, so the user is asked; answering No
            ' cancels the save.
            If fc.d日付関係.日付D_Int(fc.d日付関係.月末(.有効期間_終了)) <> fc.d日付関係.日付D_Int(.有効期間_終了) Then
                If MsgBox("有効期間の終了日付が月末(" & fc.d日付関係.日付D_Int(fc.d日付関係.月末(.有効期間_終了)) & "日)ではありませんが、続行しますか？", vbYesNo) = vbNo Then
                    クライアントForm.date有効期間_終了.Focus()
                    Return False
                End If
            End If

            ' Systems whose 制度 starts with "54" may not start before the fixed 難病法公費施行日 set here.
            If "54" = Mid(.制度, 1, 2) Then
                Dim 難病法公費施行日 = New Date(2015, 1, 1)
                If .有効期間_開始 < 難病法公費施行日 Then
                    MsgBox("「難病法」公費の開始日には 『" & fc.d日付関係.和暦YMD(難病法公費施行日) & "』 以降を指定してください。")
                    Return False
                End If
            End If

            ' A second start-date rule from c医療_請求_公費情報; a True result ends validation with False.
            If c医療_請求_公費情報.is有効期間開始before難病法公費_施行日(.制度, .有効期間_開始) Then Return False
        End With


        ' These hold the mid-month start or end and the year-months to check. Both stay empty when
        ' the period starts on day 1 and ends on a month end, and then the schedule check is
        ' skipped.
        Dim i公費月途中_開始日 As Date = Nothing
        Dim i公費月途中_終了日 As Date = Nothing
        Dim i適用年month_List = New List(Of Integer)

        With mData
            '------------------------------------------------------------------------------
            '●スケジューリングタイプは日割り。●月間スケジュールは月単位でない。
            If 1 <> fc.d日付関係.日付D_Int(.有効期間_開始) Then
                i適用年month_List.Add(fc.d日付関係.西暦YM_Int(.有効期間_開始))
                i公費月途中_開始日 = .有効期間_開始
            End If

            ' An end before the month end adds its year-month. If both ends are mid-month, both
            ' months are checked, and the error message uses the start-date wording because
            ' s_show公費月途中エラーメッセージ tests the start date first.
            If fc.d日付関係.日付D_Int(fc.d日付関係.月末(.有効期間_終了)) <> fc.d日付関係.日付D_Int(.有効期間_終了) Then
                i適用年month_List.Add(fc.d日付関係.西暦YM_Int(.有効期間_終了))
                i公費月途中_終了日 = .有効期間_終了
            End If

            If 0 < i適用年month_List.Count Then
                ' Plans are checked before actuals, and the first offending line of either stops
                ' validation.
                For Each plan実績 As en.プランまたは実績 In New en.プランまたは実績() {en.プランまたは実績.プラン, en.プランまたは実績.実績}
                    ' Plans and actuals live in different tables with different year-month
                    ' columns, chosen per pass.
                    Dim tbl月SC名 As String = "T_予定管理_月単位情報"
                    If plan実績 = en.プランまたは実績.実績 Then tbl月SC名 = "T_実績管理_月単位情報"

                    Dim str対象年月 As String = "ケアプラン_対象年月"
                    If plan実績 = en.プランまたは実績.実績 Then str対象年月 = "実績_対象年月"

                    For Each i月度 In i適用年month_List
                        ' Plans in trial (試算) state are excluded; actuals have no such filter.
                        Dim find月間情報 = String.Format("[FK_利用者] = '{0}' And [{1}] = '{2}'", .FK_利用者, str対象年月, i月度)
                        If plan実績 = en.プランまたは実績.プラン Then
                            find月間情報 &= " And [ケアプラン_状態] <> '試算'"
                        End If
                        ' If no monthly row matches, FK_利用者 stays empty and the month is skipped.
                        Dim i月間control As New c請求_月単位情報("", 0)
                        For Each our月間data As cAdo In New SelectAll(tbl月SC名, find月間情報, "", fc.AdoObj_Seq)
                            i月間control.LoadData_Ado(our月間data, plan実績)
                        Next
                        If i月間control.FK_利用者 = "" Then Continue For
                        '-------------------------------------------------------------------------------------------------

                        find月間情報 = String.Format("[FK_プラン_メイン] = '{0}'", i月間control.PK_XXメイン)
                        If plan実績 = en.プランまたは実績.実績 Then find月間情報 = String.Format("[FK_実績_メイン] = '{0}'", i月間control.PK_XXメイン) ' T_月間スケジュール_SC.FK_実績_メイン に入っているキー

                        Dim i月間スケジュール_List = New List(Of c月間DB_データ)
                        For Each 月間ado As cAdo In New SelectAll(c月間DB_データ._TBL名(plan実績), find月間情報, "", fc.AdoObj_Seq)
                            Dim i月間スケジュール = New c月間DB_データ
                            i月間スケジュール.LoadData_Ado(月間ado, plan実績)
                            i月間スケジュール_List.Add(i月間スケジュール)
                        Next
                        If i月間control.対象_13_給付単位_日割有無 Then
                        End If

                        ' Lines whose name contains 初期加算, ターミナルケア加算 or 減算 are never checked.
                        For Each 月間データ In i月間スケジュール_List
                            If 0 < InStr(月間データ.サービスコード名称, "初期加算") _
                              OrElse 0 < InStr(月間データ.サービスコード名称, "ターミナルケア加算") _
                              OrElse 0 < InStr(月間データ.サービスコード名称, "減算") Then Continue For

                            ' For service type 13, only lines whose target code name contains 定期巡回
                            ' are checked; others are skipped.
                            If 13 = 月間データ.Intサービス種類 Then
                                If 0 >= InStr(月間データ.対象_サービスコード名称, "定期巡回") Then Continue For
                            End If
                            ' For type 71, only lines whose target code name contains 基本 or Ⅱ go
                            ' on to the check.
                            If 71 = 月間データ.Intサービス種類 Then
                                If 0 < InStr(月間データ.対象_サービスコード名称, "基本") OrElse 0 < InStr(月間データ.対象_サービスコード名称, "Ⅱ") Then
                                    '続行
                                Else
                                    Continue For
                                End If
                            End If
                            ' After the filters above, only these types and the monthly A1A2, A5A6
                            ' and 独自定率定額 lines are checked; any other type is skipped.
                            If 13 = 月間データ.Intサービス種類 _
                              OrElse 71 = 月間データ.Intサービス種類 _
                              OrElse 61 = 月間データ.Intサービス種類 _
                              OrElse 65 = 月間データ.Intサービス種類 _
                              OrElse 66 = 月間データ.Intサービス種類 _
                              OrElse 73 = 月間データ.Intサービス種類 _
                              OrElse 75 = 月間データ.Intサービス種類 _
                              OrElse 76 = 月間データ.Intサービス種類 _
                              OrElse 月間データ.Is訪問型サービスA1A2_月単位 _
                              OrElse 月間データ.Is通所型サービスA5A6_月単位 _
                              OrElse 月間データ.Is総合事業独自定率定額_月単位 _
                              OrElse 77 = 月間データ.Intサービス種類 Then
                                '続行
                            Else
                                Continue For
                            End If

                            ' Per-service 日割 flags taken from the monthly row; for 61, A1 and A2,
                            ' a forced-monthly flag overrides the value with False.
                            Dim day対象サービス別_日割有無 = New _SS(Of Boolean)(True)
                            day対象サービス別_日割有無(13) = i月間control.対象_13_給付単位_日割有無
                            day対象サービス別_日割有無(61) = i月間control.対象_61_給付単位_日割有無
                            If i月間control.対象_61_有無_強制月単位 Then day対象サービス別_日割有無(61) = False 'マスタの移行で訪問リハビリテーションは強制月単位となっていますが、基本的には日割、その時に月単位があります。
                            day対象サービス別_日割有無(65) = i月間control.対象_65_給付単位_日割有無
                            day対象サービス別_日割有無(66) = i月間control.対象_66_給付単位_日割有無
                            day対象サービス別_日割有無(71) = i月間control.対象_71_給付単位_日割有無
                            day対象サービス別_日割有無(73) = i月間control.対象_73_給付単位_日割有無
                            day対象サービス別_日割有無(75) = i月間control.対象_75_給付単位_日割有無
                            day対象サービス別_日割有無(76) = i月間control.対象_76_給付単位_日割有無
                            day対象サービス別_日割有無(77) = i月間control.対象_77_給付単位_日割有無
                            day対象サービス別_日割有無("A1") = i月間control.対象_A1_給付単位_日割有無
                            If i月間control.対象_A1_有無_強制月単位 Then day対象サービス別_日割有無("A1") = False
                            day対象サービス別_日割有無("A2") = i月間control.対象_A2_給付単位_日割有無
                            If i月間control.対象_A2_有無_強制月単位 Then day対象サービス別_日割有無("A2") = False
                            day対象サービス別_日割有無("A3") = i月間control.対象_A3_給付単位_日割有無
                            day対象サービス別_日割有無("A4") = i月間control.対象_A4_給付単位_日割有無
                            day対象サービス別_日割有無("A5") = i月間control.対象_A5_給付単位_日割有無
                            day対象サービス別_日割有無("A6") = i月間control.対象_A6_給付単位_日割有無
                            day対象サービス別_日割有無("A7") = i月間control.対象_A7_給付単位_日割有無
                            day対象サービス別_日割有無("A8") = i月間control.対象_A8_給付単位_日割有無

                            ' The check is on the line's 対象_サービス種類 key. A False flag means this
                            ' mid-month period falls in a month scheduled by whole month, so
                            ' saving is refused after the message.
                            If day対象サービス別_日割有無(月間データ.対象_サービス種類) = True Then
                                '続行
                            Else
                                '日割じゃない場合はアラート！
                                s_show公費月途中エラーメッセージ(plan実績, i公費月途中_開始日, i公費月途中_終了日, 月間データ)
                                Return False
                            End If
                        Next
                    Next
                Next
            End If
            '----------------------------------------------------------------------------------

            If "99" = .制度 Then

            Else
                ' Clears the その他公費 fields for normal systems, so values typed before switching
                ' away from "99" are not saved.
                .その他公費_名称 = ""
                .その他公費_法別番号 = ""
                .その他公費_給付率 = ""
            End If

            ' The card comparison runs only when some per-service amount is set; that method
            ' returns True on a mismatch, which fails validation.
            If mData.getサービス毎利用者負担額_合計 > 0 Then
                If checkサービス毎の支払い額_被保険者証の要介護度() = True Then Return False
            End If
        End With

        Return True
    End Function

    ''' <summary>
    ''' Builds the mid-month alert. The start wording is used when a start date is set, otherwise
    ''' the end wording. The line's service period is appended, followed by the first two characters
    ''' of its service type, its code and its name.
    ''' </summary>
    Private Sub s_show公費月途中エラーメッセージ(ByVal i予定または実績 As en.プランまたは実績, ByVal i月途中_開始日 As Date, ByVal i月途中_終了日 As Date, ByVal i月間スケジュール As c月間DB_データ)

        Dim jikkou予定 As String = "予定"
        If i予定または実績 = en.プランまたは実績.実績 Then jikkou予定 = "実績"

        ' {0} receives the from/to phrase with the date, and {1} receives 予定 or 実績.
        Dim s_Format As String = "公費が月途中{0}ですがスケジュールが日割ではありません。" & vbCr & _
                                  " 【{1}スケジュール】"
        If Not mAdo.isNullDate(i月途中_開始日) Then
            s_Format = String.Format(s_Format, "から開始(" & fc.d日付関係.和暦YMD(i月途中_開始日) & ")", jikkou予定)
        Else
            s_Format = String.Format(s_Format, "に終了(" & fc.d日付関係.和暦YMD(i月途中_終了日) & ")", jikkou予定)
        End If

        MsgBox(s_Format & _
               fc.d日付関係.和暦YMDHM(i月間スケジュール.サービス開始日時) & " ～ " & _
               fc.d日付関係.H時M分(i月間スケジュール.サービス終了日時, False) & vbCr & _
               Mid(i月間スケジュール.対象_サービス種類, 1, 2) & _
               i月間スケジュール.対象_サービスコード & " " & i月間スケジュール.対象_サービスコード名称, vbCritical)
    End Sub

    ''' <summary>
    ''' Shows the shared category list while the form is visible and hides it otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If (クライアントForm Is Nothing) Then
            Exit Sub
        End If
        If (クライアントForm.Visible) Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Reacts to a user click on a service checkbox, comparing the new state with the services
    ''' allowed by the chosen system.
    ''' </summary>
    Private Sub クライアントForm_Click対象サービス種類(ByVal sender As Object, ByVal e As System.EventArgs)
        If (mIsイベント抑止) Then
            Return
        End If

        Dim myChk As CheckBox = sender
        ' The previous suppression state is saved and restored in Finally, so reverting the box
        ' below runs with handlers idle and the old state returns even if an exception is raised.
        Dim bak As Boolean = mIsイベント抑止
        mIsイベント抑止 = True
        Try
            ' With no system chosen or with その他公費, any change is accepted and only marked for the
            ' grid rebuild.
            If "" = m選択済み公費情報.key OrElse "99" = m選択済み公費情報.key Then
                isサービス種類Changed = True
                Exit Sub
            End If
            Dim ret_ = MsgBoxResult.Yes
            ' The service key is the last two characters of the checkbox name; e.g. chk訪問介護11
            ' gives "11" and chk訪問型_独自定率_定額A3A4 gives "A4".
            If m選択済み公費情報.service(Mid(myChk.Name, Len(myChk.Name) - 1, 2)) Then
                ' For a service the system covers, checking passes silently and unchecking asks
                ' for confirmation. For one it does not cover, checking is refused, while
                ' unchecking is accepted.
                If myChk.Checked Then
                    '問題ない、OKOK
                Else
                    ret_ = MsgBox("公費対象サービスが変更されました。よろしいですか？", vbYesNo Or vbInformation)
                End If
            Else
                If myChk.Checked = True Then
                    ret_ = MsgBox("公費対象となっていないサービス種類はチェックできません。", vbExclamation)
                    ret_ = MsgBoxResult.No

                Else

                End If

            End If
            ' A No answer (or a refused check) flips the box back; anything else marks the
            ' services as changed.
            If ret_ = MsgBoxResult.No Then
                myChk.Checked = Not myChk.Checked
            Else
                isサービス種類Changed = True
            End If

        Catch ex As Exception
        Finally
            mIsイベント抑止 = bak
        End Try
    End Sub

    ''' <summary>
    ''' The system picked most recently through クライアントForm_Click制度; the checkbox handler reads its
    ''' key and service set.
    ''' </summary>
    Dim m選択済み公費情報 As m公費情報.KOHI_INF
    ''' <summary>
    ''' Applies a system choice. It looks up the system, decides whether to keep the record's
    ''' services or use the system defaults, updates the panels and labels, sets every checkbox, and
    ''' rebuilds the grid rows. InvokeData2Screen also calls it to replay the stored choice.
    ''' </summary>
    Private Sub クライアントForm_Click制度(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim myRadio As RadioButton

        myRadio = sender
        ' True when the record already has services; they are kept unless the chosen system
        ' differs from the stored 制度.
        Dim 適用サービス種類クリア As Boolean = 0 < mData._適用サービス種類リスト.GetList_ALL(True).Count '変更があった場合にチェックボックスをクリア


        Dim tmpService = New _SS(Of Boolean)(True)
        ' Finds the system by the radio text as of today.
        Call m公費情報.GetKohiSeido(myRadio.Text, FCLib.fc.d日付関係.当日, m選択済み公費情報, en.公費情報取得タイプ.制度名検索)
        ' For the その他公費 radio the key is replaced by the first two characters of its text.
        If (sender.Equals(クライアントForm.radioその他公費)) Then
            m選択済み公費情報.key = Mid(myRadio.Text, 1, 2)
        End If

        ' Choosing a system other than the record's clears the record's services and the keep
        ' flag. E.g. re-clicking the loaded system keeps the stored services, while clicking
        ' another loads its defaults.
        If m選択済み公費情報.key <> mData.制度 Then
            mData.s_Clear適用サービス種類()
            適用サービス種類クリア = False
        End If

        With クライアントForm

            .pnl通常の公費.Visible = False
            .grpその他公費.Enabled = False
            .pnlその他公費.Enabled = False

            ' Normal system: shows the system's legal number, certificate name and rate, clears
            ' all boxes, then takes services from the record or from the system.
            If "99" <> m選択済み公費情報.key Then

                .GroupBox5.Enabled = True
                .pnl通常の公費.Visible = True


                .lbl法別番号._My文字列 = m選択済み公費情報.hobetu
                .lbl法別番号.Refresh()
                .lbl資格証明等._My文字列 = m選択済み公費情報.ryakusyo
                .lbl資格証明等.Refresh()
                .lbl公費の給付率._My文字列 = m選択済み公費情報.percent
                .lbl公費の給付率.Refresh()

                '2011/02/07 開発要望№3537
                'クリアフラグがONならばCopy
                For i As Integer = 0 To mChkサービス種類List.Length - 1
                    If mChkサービス種類List(i) Is Nothing Then
                        Continue For
                    End If

                    mChkサービス種類List(i).Checked = False
                Next
                ' Keep flag set: the record's services are used; otherwise the chosen system's
                ' service set.
                If (適用サービス種類クリア) Then
                    tmpService.ToCopy(mData._適用サービス種類リスト)
                Else
                    tmpService.ToCopy(m選択済み公費情報.service)
                End If
            Else
                ' その他公費
                .grpその他公費.Enabled = True
                .pnlその他公費.Enabled = True
                .GroupBox5.Enabled = True
                tmpService.ToCopy(mData._適用サービス種類リスト)
            End If
        End With

        ' Each box is set from the key in characters 3–4 of its Tag; a box appearing twice in the
        ' array gets the same value both times.
        For Each myChk As CheckBox In mChkサービス種類List
            If myChk Is Nothing Then
                Continue For
            End If

            Dim ServiceKey As String = Mid(myChk.Tag, 3, 2)
            myChk.Checked = tmpService(ServiceKey)
        Next

        ' Informational notices for discontinued systems, matched by radio text; the second shows
        ' only when today is on or after the cutoff in the call.
        If 0 < InStr(myRadio.Text, "2.結核") Then
            MsgBox("結核予防法「従業禁止、命令入所者の医療」は、平成19年4月以降、廃止になりました")
        End If

        If 0 < InStr(myRadio.Text, "14.特別対策") Then
            If DateJp.CDate("平成20年7月1日") <= FCLib.fc.d日付関係.当日 Then
                MsgBox("特別対策(障害者施策)「経過措置」は、平成20年7月以降、廃止になりました")
            End If
        End If

        ' Grid rows are rebuilt from scratch for the services just applied.
        list公費_利用者負担額_サービス毎.Clear()
        createList公費_利用者負担額_サービス毎(tmpService)
    End Sub

    ''' <summary>
    ''' Blanks the three system labels and unchecks every service box.
    ''' </summary>
    Private Sub s_clear公費情報()
        クライアントForm.lbl法別番号._My文字列 = ""
        クライアントForm.lbl法別番号.Refresh()
        クライアントForm.lbl資格証明等._My文字列 = ""
        クライアントForm.lbl資格証明等.Refresh()
        クライアントForm.lbl公費の給付率._My文字列 = ""
        クライアントForm.lbl公費の給付率.Refresh()

        For i As Integer = 0 To mChkサービス種類List.Length - 1
            If mChkサービス種類List(i) Is Nothing Then
                Continue For
            End If

            mChkサービス種類List(i).Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Runs before another list row is taken. The flag stops bc保存成功 from reinitialising mid-switch.
    ''' If the user cancels the save prompt, mData is restored from the stored list record and its
    ''' row redrawn, discarding unsaved edits.
    ''' </summary>
    Private Sub クライアントForm_My公費リストClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)
        With クライアントForm

            mIs画面切替え直前 = True
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            mIs画面切替え直前 = False
            If (mClick保存ボタン_ステータス = en.保存ボタン_ステータス.Click_Cancel) Then
                If .lst公費.ListIndex >= 0 Then
                    cデータ_基本.CopyTo(mData, mViewList(.lst公費.ListIndex))
                    .lst公費.List(.lst公費.ListIndex) = editLine(mData)
                End If
            End If
            .lst公費.Refresh()
        End With
    End Sub
    ''' <summary>
    ''' Reloads the clicked record by its 更新キー, shows it, and clears the change flag so the grid is
    ''' not rebuilt needlessly.
    ''' </summary>
    Private Sub クライアントForm_My公費リストClick(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        With クライアントForm

            InvokeLoadData("[更新キー] = '{0}'", obj.内部キー)
            InvokeData2Screen()
            Me.初期状態_コントロール全有効化(True)
        End With
        isサービス種類Changed = False
    End Sub

    ''' <summary>
    ''' After copying into a new record the list is deselected; if per-service amounts came along,
    ''' the user is asked to check them.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        クライアントForm.lst公費.ListIndex = -1
        If (mData.getサービス毎利用者負担額_合計 > 0) Then
            MsgBox("<サービス毎の支払い額>も複写しました。介護券に記載されている支払い額と同じ金額か、ご確認ください。")
        End If
    End Sub

    ''' <summary>
    ''' Every 制度 radio shares one handler, and RadioButton2 joins only when the ini flag for it is
    ''' on.
    ''' </summary>
    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.lst公費._MyListClicking, AddressOf クライアントForm_My公費リストClicking
        AddHandler クライアントForm.lst公費._MyListClick, AddressOf クライアントForm_My公費リストClick
        AddHandler クライアントForm.RadioButton1.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.radio結核予防_廃止.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton3.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton4.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton5.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton6.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton7.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton8.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton9.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton10.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton11.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton12.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton13.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton14.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton15.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton16.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton17.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.RadioButton18.Click, AddressOf クライアントForm_Click制度
        AddHandler クライアントForm.radioその他公費.Click, AddressOf クライアントForm_Click制度
        If FCLib.PropIni.Is公費_中国残留邦人 Then
            AddHandler クライアントForm.RadioButton2.Click, AddressOf クライアントForm_Click制度
        End If
        AddHandler クライアントForm.date有効期間_開始._MyTextChanged, AddressOf クライアントForm_有効期間開始Changed
        AddHandler クライアントForm.chk訪問介護11.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk訪問入浴12.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk訪問看護13.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk訪問リハ14.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk通所介護15.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk認知通所72.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk福祉用具17.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk通所リハ16.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk居宅療養31.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk定期巡回76.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk夜間訪問71.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chkGH短期38.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk短期入所21.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk短期老健22.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk短期医療23.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk特定短期27.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk小規模多機能73.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk複合型サービス77.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk地域通所78.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk地域特定短期28.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk訪問型_独自定率_定額A3A4.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.chk通所型_独自定率_定額A7A8.Click, AddressOf クライアントForm_Click対象サービス種類
        AddHandler クライアントForm.histその他公費名称._MyTextChanged, AddressOf クライアントForm_histその他公費名称コンボTextChanged
        ' CurrentCellDirtyStateChanged fires while a cell is still being edited, so the total and
        ' label update without leaving the cell.
        AddHandler クライアントForm.dgvサービス毎の支払い額.CurrentCellDirtyStateChanged, AddressOf dgv利用者負担額_サービス毎_cellValueChanged
        AddHandler クライアントForm.dgvサービス毎の支払い額.EditingControlShowing, AddressOf dgv利用者負担額_サービス毎_EditingControlShowing
        AddHandler クライアントForm.dgvサービス毎の支払い額.CellClick, AddressOf dgv利用者負担額_サービス毎_CellClick
        AddHandler クライアントForm.dgvサービス毎の支払い額.CellValidating, AddressOf dgv利用者負担額_サービス毎_CellValidating
        AddHandler クライアントForm.dgvサービス毎の支払い額.CellFormatting, AddressOf dgv利用者負担額_サービス毎_CellFormatting
        AddHandler クライアントForm.dgvサービス毎の支払い額.CellBeginEdit, AddressOf dgv利用者負担額_サービス毎_CellBeginEdit
        AddHandler クライアントForm.TabControl1.SelectedIndexChanged, AddressOf tabControl_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Handles only combos whose Tag starts with 保険者, filling a blank entry and then each valid
    ''' cached insurer as "number name".
    ''' </summary>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        If ((combo Is Nothing) OrElse combo.Tag Is Nothing) Then
            Return
        End If

        Dim tagArray As String()
        Dim tagStr As String = combo.Tag
        tagArray = Nothing

        With combo
            If "保険者" = Mid(tagStr, 1, 3) Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                For Each o保険者 As cデータ_保険者 In mCashManager.mHokensyaJoho
                    If Not o保険者 Is Nothing AndAlso True = o保険者.IsYuko Then
                        .Items.Add(New cComboData(o保険者.保険者番号 & " " & o保険者.保険者名, o保険者.保険者番号))
                    End If
                Next
                Return
            End If

        End With
    End Sub

    ''' <summary>
    ''' Distinct insured numbers from the selected user's cached cards, in card order. A user
    ''' missing from the cache (empty PK_Key) yields an empty array. The buffer starts at 101 slots
    ''' and is trimmed to iData+1 at the end.
    ''' </summary>
    Private Function makeCmb被保険者番号() As cComboData()
        Dim retMakeCmb As cComboData() = New cComboData(100) {}
        Dim iData As Integer = -1
        Dim sTmp As String

        Dim cash利用者 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        If "" = cash利用者.PK_Key Then
            ReDim retMakeCmb(-1)
            Return retMakeCmb
        End If

        For Each cash保険者 In cash利用者.hokensyoData
            If cash保険者 Is Nothing Then
                Continue For
            End If
            sTmp = cash保険者.HihoNo
            Dim i As Integer
            ' Linear search of the entries so far; finishing with i > iData means not found, so it
            ' is appended. E.g. cards "A","B","A" give "A","B".
            For i = 0 To iData

                If retMakeCmb(i).内部キー = sTmp Then
                    Exit For
                End If

            Next

            If i > iData Then
                iData += 1
                retMakeCmb(i) = New cComboData(sTmp, sTmp)
            End If

        Next
        ReDim Preserve retMakeCmb(iData)
        Return retMakeCmb
    End Function

    ''' <summary>
    ''' Fills the 負担者番号 combo with a blank entry followed by the distinct non-empty numbers from
    ''' mViewList, in list order.
    ''' </summary>
    Private Sub makeCmb公費負担者番号(ByVal No As String)
        Dim a_str公費負担者番号 As String() = New String() {}
        For Each myKohiData In mViewList
            If myKohiData Is Nothing OrElse "" = myKohiData.公費負担者番号 Then
                Continue For
            End If

            Dim i As Integer
            For i = 0 To a_str公費負担者番号.Length - 1
                If a_str公費負担者番号(i) = myKohiData.公費負担者番号 Then Exit For
            Next
            If (i >= a_str公費負担者番号.Length) Then
                ReDim Preserve a_str公費負担者番号(i)
                a_str公費負担者番号(i) = myKohiData.公費負担者番号
            End If
        Next

        With クライアントForm.cmb負担者番号
            .Items.Clear()
            .Items.Add("")
            For Each Str公費負担者番号 As String In a_str公費負担者番号
                .Items.Add(Str公費負担者番号)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same as makeCmb公費負担者番号 for 公費受給者番号.
    ''' </summary>
    Private Sub makeCmb公費受給者番号(ByVal No As String)
        Dim a_str公費受給者番号 As String() = New String() {}
        For Each myKohiData In mViewList
            If myKohiData Is Nothing OrElse "" = myKohiData.公費受給者番号 Then
                Continue For
            End If

            Dim i As Integer
            For i = 0 To a_str公費受給者番号.Length - 1
                If a_str公費受給者番号(i) = myKohiData.公費受給者番号 Then Exit For
            Next
            If (i >= a_str公費受給者番号.Length) Then
                ReDim Preserve a_str公費受給者番号(i)
                a_str公費受給者番号(i) = myKohiData.公費受給者番号
            End If
        Next

        With クライアントForm.cmb受給者番号
            .Items.Clear()
            .Items.Add("")
            For Each str公費受給者番号 As String In a_str公費受給者番号
                .Items.Add(str公費受給者番号)
            Next
        End With
    End Sub

    '----------------支払い額
    Private Sub makeCmb支払い額(ByVal No As Integer)
        ' Distinct non-zero 利用者負担額 values from mViewList, compared after ToInt. E.g. amounts 0,
        ' 1000, 1000, 500 give "", "1000", "500" in the combo.
        Dim a_str支払い額 As String() = New String() {}
        For Each myKohiData In mViewList
            If myKohiData Is Nothing OrElse 0 = myKohiData.利用者負担額 Then
                Continue For
            End If

            Dim i As Integer
            For i = 0 To a_str支払い額.Length - 1
                If fc.ToInt(a_str支払い額(i)) = myKohiData.利用者負担額 Then Exit For
            Next
            If (i >= a_str支払い額.Length) Then
                ReDim Preserve a_str支払い額(i)
                a_str支払い額(i) = myKohiData.利用者負担額
            End If
        Next

        With クライアントForm.cmb支払い額
            .Items.Clear()
            .Items.Add("")
            For Each Str支払い額 As String In a_str支払い額
                .Items.Add(Str支払い額)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Selects the matching insurer when present. Otherwise it appends an entry built from the
    ''' cache with the name cut to 10 characters. An empty number does nothing.
    ''' </summary>
    Private Sub addCombo保険者(ByVal combo As ComboBox, ByVal iHokensyaNo As String)
        If (iHokensyaNo = "") Then Exit Sub
        Dim isExists As Boolean = False
        For Each o As cComboData In combo.Items
            If o.内部キー = iHokensyaNo Then
                combo.SelectedItem = o
                isExists = True
                Exit For
            End If
        Next
        If Not isExists Then
            Dim c保険者 As cデータ_保険者
            c保険者 = mCashManager.Get保険者情報(iHokensyaNo)
            combo.Items.Add(New cComboData(iHokensyaNo & " " & Mid(c保険者.保険者名, 1, 10), iHokensyaNo))
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the list. Non-empty arguments replace the stored filter and keys, the records are
    ''' fetched, the rows rebuilt, and the three combos refilled. The combos read mViewList, so they
    ''' must follow the fetch.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", _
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

        Dim c1st As String = ""
        Dim c2nd As String = ""
        Dim cDetail As String = ""
        Dim cKohi As String = ""
        '******************************************************************************************
        mViewList = cデータ_基本.MakeList(Of cデータ_利用者_公費)(mData.SQL_TblName, _
                                             String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), _
                                             orderStr, _
                                             cKohi, _
                                             Nothing)

        List2MySelectList()
        makeCmb公費負担者番号("")
        makeCmb公費受給者番号("")
        makeCmb支払い額(0)
    End Sub

    ''' <summary>
    ''' Builds one multi-column list row with columns at the fixed pixel offsets. The row carries
    ''' the record's 更新キー, which the list click later looks up as [更新キー].
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_利用者_公費) As cComboData
        Dim RetStr As String = ""
        Dim iX1_pos As Integer = 280
        Dim iX2_pos As Integer = 352
        Dim iX3_pos As Integer = 408
        Dim iX5_pos As Integer = 510
        Dim iX11_pos As Integer = 585
        Dim iX12_pos As Integer = 660
        Dim str有効期間 As String = ""
        Dim str公費負担者番号 As String = ""
        Dim str法別番号 As String = ""
        Dim str給付率 As String = ""
        Dim str支払一部負担額 As String = ""
        Dim str公費受給者番号 As String = ""
        Dim str種類 As String = ""
        '******************************************************************************************
        With data
            Dim KohiSeido = New m公費情報.KOHI_INF
            ' System data is looked up as of the record's end date, so the caption and rate shown
            ' are those valid at the end of the period.
            m公費情報.GetKohiSeido(.制度, .有効期間_終了, KohiSeido, en.公費情報取得タイプ.法別番号検索)

            str有効期間 = "   " & fc.d日付関係.和暦YMD(.有効期間_開始) & _
                         " ～ " & fc.d日付関係.和暦YMD(.有効期間_終了)

            ' その他公費 rows show the typed number, rate and name; other rows show the system's.
            If ("99" = .制度) Then
                str法別番号 = fc.s文字関係.To文字列_半角文字数桁固定(.その他公費_法別番号, 2, True)
                str給付率 = fc.s文字関係.To文字列_半角文字数桁固定(.その他公費_給付率 & "%", 3, False)
                str種類 = .その他公費_名称
            Else
                str法別番号 = fc.s文字関係.To文字列_半角文字数桁固定(KohiSeido.hobetu, 2, True)
                str給付率 = fc.s文字関係.To文字列_半角文字数桁固定(KohiSeido.percent & "%", 3, False)
                str種類 = KohiSeido.caption
            End If
            ' Loads the per-service amounts into the record before summing. E.g. 1000 and 500
            ' display as "1,500円"; with no per-service amounts the single 利用者負担額 is shown.
            .load_利用者負担額_サービス毎()
            Dim sum As Integer = .getサービス毎利用者負担額_合計
            If sum > 0 Then
                str支払一部負担額 = fc.s文字関係.To文字列_半角文字数桁固定(Format(sum, "###,##0") & "円", 7, False)
            Else
                str支払一部負担額 = fc.s文字関係.To文字列_半角文字数桁固定(Format(.利用者負担額, "###,##0") & "円", 7, False)
            End If
            str公費負担者番号 = .公費負担者番号
            str公費受給者番号 = .公費受給者番号
            RetStr = .更新キー
            Dim one = New cComboData(str有効期間, _
                                     str法別番号, iX1_pos, _
                                     str給付率, iX2_pos, _
                                     str支払一部負担額, iX3_pos, _
                                     str公費負担者番号, iX5_pos, _
                                     str公費受給者番号, iX11_pos, _
                                     str種類, iX12_pos, _
                                     RetStr)
            Return one
        End With

    End Function

    ''' <summary>
    ''' Rows are added in mViewList order, which keeps list indices equal to array indices.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim RetStr As String = ""
        '******************************************************************************************
        With クライアントForm.lst公費
            .ListClear()
            For i As Integer = 0 To mViewList.Length - 1
                .ListAdd(editLine(mViewList(i)))
            Next
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Loads one record into mData. The filter is formatted with the passed keys, not the stored
    ''' ones, and the loaded period is kept for the later recalculation.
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

        mData.LoadData("", _
                       String.Format(mFindStr, key1, key2, key3, key4), _
                       "")

        '2011/02/10 開発要望№3537
        Load時の開始日 = mData.有効期間_開始
        Load時の終了日 = mData.有効期間_終了
    End Sub
    ''' <summary>
    ''' Pushes mData to the form with events suppressed, replays the checked 制度 to rebuild boxes and
    ''' grid rows, copies stored amounts into those rows, and marks the screen unchanged.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        mIsイベント抑止 = True
        ' Detached so values written by the base do not fire the amount handler; it is reattached
        ' and run once at the end.
        RemoveHandler クライアントForm.cmb支払い額.TextChanged, AddressOf クライアントForm_cmb支払い額Changed
        With クライアントForm
            ' A record without an insurer takes the number and insured number from the card
            ' GetHokensyoInf returns for the fixed date in this call.
            If ("" = mData.保険者番号) Then
                Dim 利用者情報 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                Dim hoken = 利用者情報.GetHokensyoInf(#12/31/2099#, False, "")
                mData.保険者番号 = hoken.HokensyaNo
                mData.被保険者番号 = hoken.HihoNo
            End If

        End With

        ' Adds or selects the insurer in the combo before the base writes the values.
        addCombo保険者(クライアントForm.cmb保険者番号, mData.保険者番号)

        MyBase.InvokeData2Screen()

        '公費種類
        list公費_利用者負担額_サービス毎.Clear()
        With クライアントForm
            ' Only the first checked radio is replayed. Its rows get amounts from mData only after
            ' クライアントForm_Click制度 has created them.
            For Each Button As RadioButton In New RadioButton() {.RadioButton1, .radio結核予防_廃止, .RadioButton3, .RadioButton4, .RadioButton5 _
                                                                 , .RadioButton6, .RadioButton18, .RadioButton7, .RadioButton8, .RadioButton9 _
                                                                 , .RadioButton10, .RadioButton11, .RadioButton12, .RadioButton13, .RadioButton14 _
                                                                 , .RadioButton15, .RadioButton16, .RadioButton2, .RadioButton17, .radioその他公費}

                If Button.Checked Then
                    クライアントForm_Click制度(Button, Nothing)
                    For Each dic As 公費_利用者負担額_サービス毎 In list公費_利用者負担額_サービス毎
                        dic.set利用者負担額_サービス毎(mData._利用者負担額_サービス毎)
                    Next
                    Exit For
                End If
            Next
        End With
        changeVisibleサービス毎の支払い額を設定中()

        AddHandler クライアントForm.cmb支払い額.TextChanged, AddressOf クライアントForm_cmb支払い額Changed
        クライアントForm_cmb支払い額Changed(クライアントForm.cmb支払い額, EventArgs.Empty)

        ' Resetting IsUpdate makes the freshly shown record count as unchanged; suppression is
        ' lifted last.
        Me.IsUpdate = False
        mIsイベント抑止 = False
    End Sub

    Public Overrides Sub bcShow利用者パネル(ByVal PK_Key As String)
        With クライアントForm
            Dim cash利用者 = mCashManager.Get利用者情報(PK_Key)
            m利用者パネル情報.Set利用者パネル情報(.My利用者パネル1, cash利用者, Nothing)

        End With
    End Sub

    ''' <summary>
    ''' True only during the base list-switch prompt, so a save triggered by that prompt does not
    ''' reset the screen.
    ''' </summary>
    Dim mIs画面切替え直前 As Boolean = False

    ''' <summary>
    ''' After a normal save the whole screen is rebuilt; during a switch the rebuild is skipped.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If Not mIs画面切替え直前 Then

                クライアントForm_Myプログラム開始()

            End If

        End With
    End Sub



    ''' <summary>
    ''' Looks for a record of another user with the same 負担者番号 and 受給者番号. If one exists, the user
    ''' must confirm, and No stops the save. Single quotes in the values are doubled for the SQL
    ''' literal.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        With mData
            Dim ada As cAdo = fc.AdoObj_Seq
            ada.GetRs(String.Format("select * From {0} {1} ([FK_利用者] <> '{2}' And [公費負担者番号] = '{3}' And [公費受給者番号] = '{4}')", _
                                    DB_TBL_NAME, _
                                    mAdo.AdoMakeSqlWhere("", False), _
                                    Replace(.FK_利用者, "'", "''"), _
                                    Replace(.公費負担者番号, "'", "''"), _
                                    Replace(.公費受給者番号, "'", "''")))
            If Not ada.EOF Then
                If PropMsg.Show("7032", MsgBoxStyle.YesNo, クライアントForm.My利用者パネル1._My氏名_姓 & " " & クライアントForm.My利用者パネル1._My氏名_名) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End With

        Return True
    End Function

    ''' <summary>
    ''' Validate commits any pending control edit before the base reads the screen; the grid amounts
    ''' are written to mData only if the base succeeds.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        クライアントForm.Validate()
        If MyBase.InvokeScreen2Data() = False Then
            Return False
        End If
        screen2Data利用者負担額_サービス毎()

        Return True
    End Function

    ''' <summary>
    ''' データ保存
    ''' </summary>
    ''' <param name="isNew">新規か？</param>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean

        ' A failed save returns at once. A successful one recalculates billing unless the debug
        ' flag says the calculation is already running.
        Dim isOK As Boolean = MyBase.InvokeSaveData(isNew)
        If Not isOK Then
            Return isOK
        Else
            If (c請求_ReCalculator.is請求計算実行inDebug) Then
                Return isOK
            End If
            extractCalc請求再計算_被保証関連()
        End If

        Return isOK
    End Function

    ''' <summary>
    ''' After a successful delete the screen is always rebuilt; the recalculation is skipped under
    ''' the debug flag.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean

        Dim isOK As Boolean = MyBase.InvokeDeleteData
        If Not isOK Then
            Return isOK
        Else
            If (c請求_ReCalculator.is請求計算実行inDebug) Then
                クライアントForm_Myプログラム開始()
                Return isOK
            End If
            extractCalc請求再計算_被保証関連()
            クライアントForm_Myプログラム開始()
        End If
        Return isOK

    End Function

    ''' <summary>
    ''' Passes both the current and the load-time period, so the recalculation covers months from
    ''' either range.
    ''' </summary>
    Private Sub extractCalc請求再計算_被保証関連()
        c請求_ReCalculator.calc請求再計算_被保証関連(mData.FK_利用者, mData.有効期間_開始, mData.有効期間_終了, Load時の開始日, Load時の終了日)
    End Sub

    ''' <summary>
    ''' Resets mData to the current user, unchecks every service box, blanks the labels and
    ''' deselects the list.
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean

        MyBase.InvokeClearData()
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        'フォーム設定
        Dim myClientForm = クライアントForm

        ' サービス種類
        For Each myChk As CheckBox In mChkサービス種類List
            If Not (myChk Is Nothing) Then
                myChk.Checked = False
            End If
        Next

        myClientForm.lbl法別番号._My文字列 = ""
        myClientForm.lbl法別番号.Refresh()
        myClientForm.lbl資格証明等._My文字列 = ""
        myClientForm.lbl資格証明等.Refresh()
        myClientForm.lbl公費の給付率._My文字列 = ""
        myClientForm.lbl公費の給付率.Refresh()

        myClientForm.lst公費.ListIndex = -1
        myClientForm.lst公費.Refresh()

        Return True
    End Function

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub

    Dim mOld_PK_Riyosya As String = ""
    ''' <summary>
    ''' An empty key is ignored, and the screen is rebuilt only when the user actually changes.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        If (PK_Riyosya = "") Then
            Exit Sub
        End If

        If mOld_PK_Riyosya <> PK_Riyosya Then
            mOld_PK_Riyosya = PK_Riyosya
            クライアントForm_Myプログラム開始()
        End If

    End Sub

    ''' <summary>
    ''' When the end date is empty and Shift is held, the end becomes the last day of the start
    ''' month (month offset 0), and RadioButton17 is chosen and applied. E.g. a start on the 15th
    ''' sets the end to that month's last day.
    ''' </summary>
    Private Sub クライアントForm_有効期間開始Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        If (mAdo.isNullDate(クライアントForm.date有効期間_終了._My日付)) Then
            Dim i月増減数 As Integer = 0
            If My.Computer.Keyboard.ShiftKeyDown Then
                クライアントForm.date有効期間_終了._My日付 = fc.d日付関係.月末(fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.月初(FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(クライアントForm.date有効期間_開始._My日付))), i月増減数))
                クライアントForm.date有効期間_終了.Refresh()
                クライアントForm.RadioButton17.Checked = True
                クライアントForm_Click制度(クライアントForm.RadioButton17, EventArgs.Empty)
            End If
        End If
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function


    '---------ver.3.0以降

    '支払い額が0の場合、１－３割を非表示にする
    Private Sub クライアントForm_cmb支払い額Changed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' An amount of 0 unchecks and disables CheckBox1; a non-zero amount only re-enables it and
        ' leaves its check as it was.
        Dim cmb As ComboBox = sender
        If 0 = fc.ToInt(cmb.Text) Then
            クライアントForm.CheckBox1.Checked = False
            クライアントForm.CheckBox1.Enabled = False
        Else
            クライアントForm.CheckBox1.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' When an その他公費 name is picked from history, its legal number and rate are copied from stored
    ''' records of that name. Each match is applied in turn, in descending start order.
    ''' </summary>
    Private Sub クライアントForm_histその他公費名称コンボTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (mIsイベント抑止) Then
            Exit Sub
        End If
        Dim cmb As ComboBox = sender
        If (cmb.SelectedItem Is Nothing) Then
            Exit Sub
        End If
        Dim serviceID As String = CType(cmb.SelectedItem, cComboData).内部キー

        If serviceID = "" Then
            Exit Sub
        End If

        '***** その他公費情報はHIT項目だけだから、Notify不要（他画面で表示されない）
        Dim histList = New List(Of cデータ_利用者_公費)
        Dim our公費data As cAdo
        ' Searches every user's records with 制度 starting "99" and the chosen name; the name's
        ' quotes are doubled.
        For Each our公費data In New SelectAll(DB_TBL_NAME, String.Format("'99' = SubString([制度], 1, 2) And [その他公費_名称] = '{0}'", Replace(serviceID, "'", "''")), "[有効期間_開始] desc", fc.AdoObj_Seq)
            Dim item = New cデータ_利用者_公費
            our公費data.Load_1レコード(item, Nothing)
            histList.Add(item)
        Next

        For Each item In histList
            setその他公費_ヒストリデータから(item)
        Next
    End Sub


    Private Sub setその他公費_ヒストリデータから(ByVal i公費データ As cデータ_利用者_公費)
        With i公費データ
            クライアントForm.numその他公費_法別番号.Text = .その他公費_法別番号
            クライアントForm.numその他公費_給付率.Text = .その他公費_給付率
        End With
    End Sub

    ''' <summary>
    ''' Fails when any stored その他公費 record other than the one being edited (compared by 更新キー) has
    ''' the same name but a different legal number or rate. The message names that record's user.
    ''' </summary>
    Private Function isDataOK_その他公費名称の重複チェック() As Boolean
        Dim returnVal = True
        For Each our公費data As cAdo In New SelectAll(DB_TBL_NAME, String.Format("'99' = SubString([制度], 1, 2) And [その他公費_名称] = '{0}' And ([その他公費_法別番号] <> '{1}' Or [その他公費_給付率] <> '{2}')", Replace(mData.その他公費_名称, "'", "''"), Replace(mData.その他公費_法別番号, "'", "''"), Replace(mData.その他公費_給付率, "'", "''")), "", fc.AdoObj_Seq)
            Dim item = New cデータ_利用者_公費
            our公費data.Load_1レコード(item, Nothing)
            If (mData.更新キー = item.更新キー) Then
            Else
                MsgBox(String.Format("同一名称で、法別番号または給付率の異なるデータが見つかりました。別の名称を設定してください。" & vbCr & vbCr & _
                                     "「{0}」さま 法別番号({1}) 給付率({2})", mCashManager.Get利用者情報(item.FK_利用者).simei, item.その他公費_法別番号, item.その他公費_給付率), MsgBoxStyle.Exclamation)
                Return False
            End If
        Next

        Return returnVal
    End Function

    ''' <summary>
    ''' サービス種類別に予防ありか、総合事業ありを振り分けます。
    ''' </summary>
    ''' <param name="selectedService"></param>
    ''' <remarks></remarks>
    Private Sub createList公費_利用者負担額_サービス毎(ByVal selectedService As _SS(Of Boolean))
        Dim keysCombined = New List(Of String)(New String() {"21", "22", "23", "24", "25", "26", "27", "28", "32", "33", "35", "37", "38", "39", "50", "51", _
                                                           "52", "53", "54", "61", "62", "63", "64", "65", "66", "67", "34", "74", "75", "69", "A1", _
                                                           "A2", "A3", "A4", "A5", "A6", "A7", "A8"})
        selectedService.GetList_ALL(True).Where(Function(s) Not keysCombined.Contains(s.Key)).ToList.ForEach(Sub(d)
                                                                                                                  Dim after = list公費_利用者負担額_サービス毎.Any(Function(s) s.key = d.Key)
                                                                                                                  If after = False Then
                                                                                                                      list公費_利用者負担額_サービス毎.Add(New 公費_利用者負担額_サービス毎 With {.key = d.Key, .サービス名称 = c請求_基本.Getサービス種類名称(d.Key, en.Getサービス種類名称_オプション.番号なし, False)})
                                                                                                                  End If
                                                                                                              End Sub)
        '*********************予防関連です***************************************************************************************
        If list公費_利用者負担額_サービス毎.Any(Function(d) d.key = "11") = False Then
            If selectedService.GetList_ALL(True).Any(Function(s) s.Key = "A3" OrElse s.Key = "A4") Then
                list公費_利用者負担額_サービス毎.Add(New 公費_利用者負担額_サービス毎 With {.key = "11", .サービス名称 = c請求_基本.Getサービス種類名称("11", en.Getサービス種類名称_オプション.番号なし, False)})
            End If
        End If
        If list公費_利用者負担額_サービス毎.Any(Function(d) d.key = "15") = False Then
            If selectedService.GetList_ALL(True).Any(Function(s) s.Key = "A7" OrElse s.Key = "A8") Then
                list公費_利用者負担額_サービス毎.Add(New 公費_利用者負担額_サービス毎 With {.key = "15", .サービス名称 = c請求_基本.Getサービス種類名称("15", en.Getサービス種類名称_オプション.番号なし, False)})
            End If
        End If
        '************************************************************************************************************************
        list公費_利用者負担額_サービス毎 = New BindingList(Of 公費_利用者負担額_サービス毎)( _
            list公費_利用者負担額_サービス毎.OrderBy(Function(d) d.key).ToList())
        クライアントForm.公費利用者負担額サービス毎BindingSource.DataSource = list公費_利用者負担額_サービス毎
        クライアントForm.dgvサービス毎の支払い額.CurrentCell = Nothing
        ' The row set just changed, so the total and the in-progress label are recomputed.
        changeVisibleサービス毎の支払い額を設定中()

    End Sub

    ''' <summary>
    ''' DataGridViwのComboBoxCellの結果をデータに落とし込む。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub screen2Data利用者負担額_サービス毎()
        Dim sAll = New _SS(Of Boolean)(True)
        sAll.GetList_サービス提供分のみ(False, True)

        ' Every key is written: a key without a grid row gets a fresh object, so that service's
        ' amount is cleared in mData rather than left stale.
        Dim keysCombined = New List(Of String)(New String() {"11", "12", "13", "14", "15", "16", "17", "31", "72", "76", "71", "78", _
                                                             "61", "62", "63", "64", "65", "66", "67", "34", "74", "73", "75", "68", "69", _
                                                             "77", "79", "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8"})
        For Each keys As String In keysCombined

            Dim obj As 公費_利用者負担額_サービス毎 = list公費_利用者負担額_サービス毎.Where(Function(d) d.key = keys).FirstOrDefault()

            If obj Is Nothing Then
                obj = New 公費_利用者負担額_サービス毎 With {.key = keys}
            End If

            obj.set負担額ToDB(mData)
        Next
        ' Reloads the per-service amounts after writing, so later sums (e.g. getサービス毎利用者負担額_合計)
        ' see the new values.
        mData.load_利用者負担額_サービス毎()

    End Sub

    ''' <summary>
    ''' Marks the screen changed through Event_値変更 and refreshes the total.
    ''' </summary>
    Private Sub dgv利用者負担額_サービス毎_cellValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Event_値変更(sender, e)
        changeVisibleサービス毎の支払い額を設定中()
    End Sub

    ''' <summary>
    ''' A positive total shows the in-progress label, unchecks CheckBox1, warns if a single amount
    ''' was typed, and sets that amount to "0". The total label is always rewritten; e.g. rows 1000
    ''' and 500 show 合計 1,500 円.
    ''' </summary>
    Private Sub changeVisibleサービス毎の支払い額を設定中()
        If 0 < list公費_利用者負担額_サービス毎.Sum(Function(d) d.利用者負担額) Then
            クライアントForm.lblサービス毎の支払い額を設定中.Visible = True
            クライアントForm.lblサービス毎の支払い額を設定中.Top = 11
            クライアントForm.CheckBox1.Checked = False
            If Not クライアントForm.cmb支払い額.Text = String.Empty AndAlso fc.ToInt(クライアントForm.cmb支払い額.Text) > 0 Then
                MsgBox("サービス種類毎の支払い額が設定されたので、<公費情報>タブの支払い額で設定した金額はクリアされます。")
            End If
            クライアントForm.cmb支払い額.Text = "0"

        Else
            クライアントForm.lblサービス毎の支払い額を設定中.Visible = False
        End If
        クライアントForm.lblサービス毎の支払額_合計.Text = "合計　" & Format(list公費_利用者負担額_サービス毎.Sum(Function(d) d.利用者負担額), "#,0") & " 円"
    End Sub

    ''' <summary>
    ''' The editing text box is reused across cells, so the key filter is removed first and re-added
    ''' only for columns 1 and up, preventing duplicate subscriptions.
    ''' </summary>
    Private Sub dgv利用者負担額_サービス毎_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            Dim dgv As DataGridView = sender
            Dim tb As DataGridViewTextBoxEditingControl = e.Control
            RemoveHandler tb.KeyPress, AddressOf dgv利用者負担額_サービス毎TextBox_KeyPress
            If (dgv.CurrentCell.OwningColumn.Index >= 1) Then
                AddHandler tb.KeyPress, AddressOf dgv利用者負担額_サービス毎TextBox_KeyPress
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only digits and Backspace reach the cell; any other key is swallowed.
    ''' </summary>
    Private Sub dgv利用者負担額_サービス毎TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        If (e.KeyChar = ChrW(Keys.Back)) Then
            'OK
        Else
            If e.KeyChar < "0"c Or e.KeyChar > "9"c Then
                e.Handled = True
            End If
        End If
        Return
    End Sub

    ''' <summary>
    ''' Clicking a data cell starts editing at once, with the text selected.
    ''' </summary>
    Private Sub dgv利用者負担額_サービス毎_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        If e.RowIndex >= 0 Then
            Dim dgv As DataGridView = sender
            dgv.BeginEdit(True)
        End If
        Return
    End Sub

    ''' <summary>
    ''' An emptied cell is set to 0, so the grid never holds blank amounts for the sums.
    ''' </summary>
    Private Sub dgv利用者負担額_サービス毎_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
        If IsDBNull(e.FormattedValue) OrElse String.IsNullOrEmpty(Convert.ToString(e.FormattedValue)) Then
            CType(sender, DataGridView).CurrentCell.Value = 0
        End If
        Return
    End Sub


    ''' <summary>
    ''' On entering tab 1 after service changes, screen data is pushed to mData. Rows for services
    ''' no longer checked are removed and rows for new ones added; kept rows keep their amounts.
    ''' </summary>
    Private Sub tabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If (CType(sender, TabControl).SelectedIndex = 1 AndAlso isサービス種類Changed) Then
            InvokeScreen2Data()
            Dim selectService = New _SS(Of Boolean)(True)
            selectService.ToCopy(mData._適用サービス種類リスト)
            Dim 公費種類Checked = list公費_利用者負担額_サービス毎.Where(Function(s) Not selectService.GetList_ALL(True).Any(Function(sv) sv.Key = s.key)).ToList
            For Each 外す公費 In 公費種類Checked
                list公費_利用者負担額_サービス毎.Remove(外す公費)
            Next
            createList公費_利用者負担額_サービス毎(selectService)
            isサービス種類Changed = False
        End If
    End Sub

    ''' <summary>
    ''' Greys out and blanks cells that cannot take an amount. Columns 3 and up need 総合事業あり, and
    ''' column 2 needs a preventive counterpart. Rows 11 and 15 map columns 1–6 to their checkboxes
    ''' and office keys, and other rows use columns 1 and 2 only.
    ''' </summary>
    Private Sub dgv利用者負担額_サービス毎_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs)
        Dim dgv As DataGridView = sender
        Dim targetRow As DataGridViewRow = dgv.Rows(e.RowIndex)
        Dim bind = TryCast(targetRow.DataBoundItem, 公費_利用者負担額_サービス毎)
        If bind Is Nothing Then Exit Sub
        If (e.ColumnIndex >= 3) Then '総合項目に対応項目がない場合帰宅
            If Not bind.Is総合事業あり Then
                e.CellStyle.BackColor = Drawing.Color.DarkGray
                e.Value = String.Empty
                Exit Sub
            End If
        ElseIf e.ColumnIndex = 2 Then
            If bind.Is予防なし Then '居宅は高速帰宅
                e.CellStyle.BackColor = Drawing.Color.DarkGray
                e.Value = String.Empty
                Exit Sub
            End If
        End If

        Select Case bind.key
            Case "11"
                Select Case e.ColumnIndex
                    Case 1
                        ' Row 11: columns 1 and 2 need the 訪問介護 box plus an office for 11 and 61.
                        ' Columns 3 and 4 need A1 and A2 offices, and columns 5 and 6 need the
                        ' A3A4 box plus A3 and A4 offices.
                        If クライアントForm.chk訪問介護11.Checked _
                        AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("11") <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 2
                        If クライアントForm.chk訪問介護11.Checked _
                            AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("61") <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 3
                        If クライアントForm.chk訪問介護11.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A1 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If

                    Case 4
                        If クライアントForm.chk訪問介護11.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A2 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If

                    Case 5
                        If クライアントForm.chk訪問型_独自定率_定額A3A4.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A3 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If

                    Case 6
                        If クライアントForm.chk訪問型_独自定率_定額A3A4.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A4 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If

                End Select
            Case "15"
                Select Case e.ColumnIndex
                    ' Row 15 follows the same pattern with 通所介護, 65, A5/A6, and the A7A8 box with
                    ' A7/A8 offices.
                    Case 1
                        If クライアントForm.chk通所介護15.Checked _
                        AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("15") <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 2
                        If クライアントForm.chk通所介護15.Checked _
                            AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("65") <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 3

                        If クライアントForm.chk通所介護15.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A5 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 4

                        If クライアントForm.chk通所介護15.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A6 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 5

                        If クライアントForm.chk通所型_独自定率_定額A7A8.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A7 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 6

                        If クライアントForm.chk通所型_独自定率_定額A7A8.Checked _
                            AndAlso mCashManager.mJisyaJoho.自己_PK_事業所_A8 <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                End Select
            Case Else
                Select Case e.ColumnIndex
                    ' Other rows: column 1 needs an office for the row's key, and column 2 one for
                    ' its preventive counterpart from Get居宅To予防_サービス種類.
                    Case 1
                        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(bind.key) <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                    Case 2
                        If mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類(bind.key)) <> String.Empty Then
                            e.CellStyle.BackColor = Drawing.Color.White
                        Else
                            e.CellStyle.BackColor = Drawing.Color.DarkGray
                            e.Value = String.Empty
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Applies the same rules as the formatting handler, so every greyed cell also refuses editing.
    ''' </summary>
    Private Sub dgv利用者負担額_サービス毎_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim targetRow As DataGridViewRow = dgv.Rows(e.RowIndex)
        Dim Bind = TryCast(targetRow.DataBoundItem, 公費_利用者負担額_サービス毎)
        If Bind Is Nothing Then Exit Sub
        If e.ColumnIndex >= 3 Then '総合項目に対応項目がない場合帰宅
            If Not Bind.Is総合事業あり Then
                e.Cancel = True
                Exit Sub
            End If
        ElseIf e.ColumnIndex = 2 Then
            If Bind.Is予防なし Then '居宅は高速帰宅
                e.Cancel = True
                Exit Sub
            End If
        End If

        Select Case Bind.key
            Case "11"
                Select Case e.ColumnIndex
                    Case 1
                        e.Cancel = Not クライアントForm.chk訪問介護11.Checked OrElse String.IsNullOrEmpty(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("11"))
                    Case 2
                        e.Cancel = Not クライアントForm.chk訪問介護11.Checked OrElse String.IsNullOrEmpty(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("61"))
                    Case 3
                        e.Cancel = Not クライアントForm.chk訪問介護11.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A1)
                    Case 4
                        e.Cancel = Not クライアントForm.chk訪問介護11.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A2)
                    Case 5
                        e.Cancel = Not クライアントForm.chk訪問型_独自定率_定額A3A4.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A3)
                    Case 6
                        e.Cancel = Not クライアントForm.chk訪問型_独自定率_定額A3A4.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A4)
                End Select
            Case "15"
                Select Case e.ColumnIndex
                    Case 1
                        e.Cancel = Not クライアントForm.chk通所介護15.Checked OrElse String.IsNullOrEmpty(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("15"))
                    Case 2
                        e.Cancel = Not クライアントForm.chk通所介護15.Checked OrElse String.IsNullOrEmpty(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List("65"))
                    Case 3
                        e.Cancel = Not クライアントForm.chk通所介護15.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A5)
                    Case 4
                        e.Cancel = Not クライアントForm.chk通所介護15.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A6)
                    Case 5
                        e.Cancel = Not クライアントForm.chk通所型_独自定率_定額A7A8.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A7)
                    Case 6
                        e.Cancel = Not クライアントForm.chk通所型_独自定率_定額A7A8.Checked OrElse String.IsNullOrEmpty(mCashManager.mJisyaJoho.自己_PK_事業所_A8)
                End Select
            Case Else
                Select Case e.ColumnIndex
                    Case 1
                        e.Cancel = String.IsNullOrEmpty(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(Bind.key))
                    Case 2
                        e.Cancel = String.IsNullOrEmpty(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(c請求_基本.Get居宅To予防_サービス種類(Bind.key)))
                End Select
        End Select
        Return
    End Sub
    ''' <summary>
    ''' Returns True after showing a message when the per-service amounts do not fit the cards valid
    ''' during the period, and False otherwise, including when no card exists in the range at all.
    ''' </summary>
    Private Function checkサービス毎の支払い額_被保険者証の要介護度() As Boolean

        ' Every day from start to end inclusive is examined; e.g. the 1st to the 30th gives 29
        ' here, so 30 days are checked.
        Dim searchTerm As Long = DateDiff(DateInterval.Day, mData.有効期間_開始, mData.有効期間_終了)
        Dim flag要介護 = False
        Dim flag要支援 = False
        Dim flag事業対象 = False

        For index As Long = 0 To searchTerm
            Dim day As Date = mData.有効期間_開始.AddDays(index)
            ' Days without a card are skipped. A card that is 事業対象 counts as that even if it is
            ' also 予防, and only cards that are neither count as 要介護.
            Dim hokensyo = mCashManager.Get利用者情報(mData.FK_利用者).GetHokensyoInf(day, True, "")
            If (String.IsNullOrEmpty(hokensyo.HihoNo)) Then
                Continue For
            ElseIf (hokensyo.IsJigyoTaisyo) Then
                flag事業対象 = True
            ElseIf (hokensyo.IsYobo) Then
                flag要支援 = True
            Else
                flag要介護 = True
            End If
        Next

        If (False = (flag要介護 Or flag要支援 Or flag事業対象)) Then
            Return False
        Else
            ' Non-preventive amounts must be set exactly when some day has a 要介護 card.
            If flag要介護 Then
                If mData._利用者負担額_サービス毎.GetList_ALL(True).Where(Function(data) c請求_基本.Is予防サービス種類(data.Key) = False).Sum(Function(data) data.Value) = 0 Then
                    MsgBox("有効期間内に要介護の被保険者証が存在しますが、介護サービスの支払い額が未設定です。")
                    Return True
                End If
            Else
                If mData._利用者負担額_サービス毎.GetList_ALL(True).Where(Function(data) c請求_基本.Is予防サービス種類(data.Key) = False).Sum(Function(data) data.Value) > 0 Then
                    MsgBox("有効期間内に要介護の被保険者証が存在していませんが、介護サービスの支払い額が設定されています。")
                    Return True
                End If
            End If

            ' Select Case True runs the first true combination. The four cases cover every pair of
            ' the 要支援 and 事業対象 flags, so exactly one applies.
            Select Case True
                Case flag要支援 And flag事業対象
                    If mData._利用者負担額_サービス毎.GetList_ALL(True).Where(Function(data) c請求_基本.Is総合事業サービス種類(data.Key)).Sum(Function(data) data.Value) = 0 Then
                        MsgBox("有効期間内に事業対象の被保険者証が存在しますが、総合事業サービスの支払い額が未設定です。")
                        Return True
                    End If
                Case flag要支援 And Not flag事業対象
                    If mData._利用者負担額_サービス毎.GetList_ALL(True).Where(Function(data) c請求_基本.Is予防サービス種類(data.Key)).Sum(Function(data) data.Value) = 0 Then
                        MsgBox("有効期間内に要支援の被保険者証が存在しますが、予防／総合事業サービスの支払い額が未設定です。")
                        Return True
                    End If
                Case Not flag要支援 And flag事業対象
                    ' With only 事業対象 days, non-事業 preventive amounts are refused and some 総合事業
                    ' amount is required.
                    If mData._利用者負担額_サービス毎.GetList_ALL(True).Where(Function(data) c請求_基本.Is予防サービス_事業以外(data.Key)).Sum(Function(data) data.Value) > 0 Then
                        MsgBox("有効期間内に要支援の被保険者証が存在していませんが、予防サービスの支払い額が設定されています。")
                        Return True
                    End If
                    If mData._利用者負担額_サービス毎.GetList_ALL(True).Where(Function(data) c請求_基本.Is総合事業サービス種類(data.Key)).Sum(Function(data) data.Value) = 0 Then
                        MsgBox("有効期間内に事業対象の被保険者証が存在しますが、総合事業サービスの支払い額が未設定です。")
                        Return True
                    End If
                Case Not flag要支援 And Not flag事業対象
                    If mData._利用者負担額_サービス毎.GetList_ALL(True).Where(Function(data) c請求_基本.Is予防サービス種類(data.Key)).Sum(Function(data) data.Value) > 0 Then
                        MsgBox("有効期間内に要支援、事業対象の被保険者証が存在していませんが、予防／総合事業サービスの支払い額が設定されています。")
                        Return True
                    End If
            End Select
        End If

        Return False
    End Function

    ''' <summary>
    ''' Holds one 日割 flag per service code slot.
    ''' </summary>
    Private Class c公費_日割チェック用
        Public is日割_有無 As Boolean

        ''' <summary>
        ''' Private, so outside code must go through the list-filling constructor.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' ByRef lets the constructor create the caller's array (101 slots) when it is Nothing. It
        ''' then stores a new element at index intサービス種類 holding the flag, so the code must lie
        ''' within the array bounds.
        ''' </summary>
        Public Sub New(ByRef io日割チェック用List() As c公費_日割チェック用,
                       ByVal intサービス種類 As Integer, ByVal is日割_有無 As Boolean)
            If (io日割チェック用List Is Nothing) Then
                ReDim io日割チェック用List(100)
            End If

            io日割チェック用List(intサービス種類) = New c公費_日割チェック用
            With io日割チェック用List(intサービス種類)
                .is日割_有無 = is日割_有無
            End With
        End Sub

    End Class

End Class
