' Drives the screen for editing a functional-training plan that is attached to a day-care service
' plan. It lists the selected user's plans in a combo box, loads the chosen plan's header and
' detail rows onto the form, and validates and saves them. Detail rows go through a multi-row
' manager. The manager is handed the data lists before the base data-to-screen step and reads them
' back after screen-to-data succeeds. Start and end dates captured on load and save act as the
' before values, used to warn when a shortened period would leave recorded training outside any
' plan.
Imports FCLib

Public Class c提供サービス計画_機能訓練計画書
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Created by the field initializer, so the form and its controls already exist when the
    ''' constructor body reads them.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_機能訓練計画書 = New f提供サービス計画書_機能訓練計画書
    Private mData As cデータ_提供サービス計画_機能訓練計画01_基本
    Private myMultiRowControlsManager As 機能訓練計画MultiRowControlsManager
    ''' <summary>
    ''' Start date as last loaded or saved; the record-loss check compares the edited date against
    ''' it.
    ''' </summary>
    Private Property 開始日_変更前 As Date
    Private Property 終了日_変更前 As Date
    Private m印刷処理クラス As c提供サービス計画書_印刷_通所介護
    ''' <summary>
    ''' When the data has no plan-basis key yet (zero or less), takes the key from the selected
    ''' plan-date combo item and stores it with the selected user key, so the print class receives a
    ''' usable key.
    ''' </summary>
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        Dim wPK_計画基準 As Integer = mData.FK_計画基準
        If 0 >= wPK_計画基準 Then
            wPK_計画基準 = fc.ToInt(CType(クライアントForm.cmb計画作成日.SelectedItem, FCLib.cComboData).内部キー, True)
            mData.FK_計画基準 = wPK_計画基準
            mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        End If

        m印刷処理クラス = New c提供サービス計画書_印刷_通所介護(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex, mData, mData.FK_計画基準)

    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' Intentionally empty: this screen does nothing when the print dialog loads.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)

    End Sub

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_DataSelectList() As ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_クライアントForm() As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    ''' <summary>
    ''' After the base start-up, the add-row button is enabled only while a plan date is selected
    ''' (SelectedIndex above -1). The header is reset to left 0 to match an unscrolled panel.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()

        クライアントForm.btn印刷.Visible = True

        myMultiRowControlsManager.changeButtonEnableState()

        クライアントForm.btn行追加.Enabled = (クライアントForm.cmb計画作成日.SelectedIndex > -1)
        '別のFormスクロールバー処理
        クライアントForm.tlp個別メニューHeader.Left = 0

    End Sub


    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' One-element array holding only the page-switch control.
        m無視するコントロール = New Control(0) {}
        m無視するコントロール(0) = クライアントForm.My提供サービス計画書ページ切り替え_通所介護1

        Call AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' The same control list feeds both the context menu and the data object, so both refer to
        ' the same form items.
        Dim w項目全件 = MyBase.CreateControlList
        SetContextMenu(cデータ_提供サービス計画_機能訓練計画01_基本.TBL_NAME, w項目全件, "")

        mData = New cデータ_提供サービス計画_機能訓練計画01_基本(w項目全件, cデータ_提供サービス計画_機能訓練計画01_基本.TBL_NAME)

        Me.myMultiRowControlsManager = New 機能訓練計画MultiRowControlsManager(クライアントForm.panelプログラム,
                                                     クライアントForm.tableLayoutプログラム,
                                                     クライアントForm.btn行追加, クライアントForm.btn行削除,
                                                     クライアントForm.btn上移動, クライアントForm.btn下移動,
                                                        New MultiRowCreater機能訓練計画_行)



        ' Row text edits go to the shared change handler, count changes update the label, deletes
        ' pass through a confirmation, and selection or focus changes realign the header.
        AddHandler myMultiRowControlsManager.TextChanged, AddressOf Event_値変更
        AddHandler myMultiRowControlsManager.RowCountChanged, AddressOf myMultiRowControlsManager_RowCountChanged
        AddHandler myMultiRowControlsManager.ev行削除前の確認, AddressOf evMultiRowControl行削除Click
        AddHandler myMultiRowControlsManager.RowSelectChanged, AddressOf row_select_changed
        AddHandler myMultiRowControlsManager.RowGotFocus, AddressOf row_select_changed

        ' The {0} placeholder is filled with a plan-basis key. mSelIndex starts from the shared
        ' day-care combo index, so both screens begin on the same plan.
        mFindKey = "[FK_計画基準] = '{0}'"
        mSelIndex = c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex

        s_CreateDictionary訓練内容マスター()
    End Sub
    ''' <summary>
    ''' Replaces the shared dictionary with all training-content master rows keyed by PK_訓練内容, read
    ''' in category 1, category 2, name order. Dictionary.Add throws if a key repeats. The
    ''' dictionary is rebuilt on every construction of this screen.
    ''' </summary>
    Public Shared Sub s_CreateDictionary訓練内容マスター()
        dict訓練内容 = New Dictionary(Of Integer, cデータ_登録情報_機能訓練_訓練内容)
        Dim w = fc.AdoObj_Seq
        For Each row_wAdo In New SelectAll(cデータ_登録情報_機能訓練_訓練内容.TBL_NAME, "", "カテゴリ1,カテゴリ2,訓練内容名", Nothing)
            Dim w訓練内容 As New cデータ_登録情報_機能訓練_訓練内容
            w.Load_1レコード(w訓練内容, w訓練内容.GetType.GetFields)
            dict訓練内容.Add(w訓練内容.PK_訓練内容, w訓練内容)
        Next

    End Sub
    Public Shared dict訓練内容 As Dictionary(Of Integer, cデータ_登録情報_機能訓練_訓練内容)

    ''' <summary>
    ''' Returns the day-care basic-info type; InvokeMakeListData later treats each list item as
    ''' Abstractデータ_提供サービス計画書_基本情報v5.
    ''' </summary>
    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_基本情報_通所介護
    End Function
    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        '一覧表
        Const SERVICE区分_通所介護 As Integer = 15
        ' Lists the selected user's basic-info plans with service category 15 and a null
        ' H27フォーマット, highest plan number first. The base call then gets empty arguments because
        ' mViewList is already filled.
        mViewList = MakeListOfNew("T_サービス計画_提供_基本情報", String.Format("[FK_利用者] = '{0}' And [サービス区分] = {1} And [H27フォーマット] IS NULL", mFirstCare_共通情報.Selected利用者Key, SERVICE区分_通所介護), "[計画書番号] desc")

        MyBase.InvokeMakeList("", "", "", "", "", "")

    End Sub
    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Dim w項目 As Abstractデータ_提供サービス計画書_基本情報v5 = d

        ' Combo text is the plan number formatted "0#", a full-width space, then the era date; the
        ' key is PK_計画基準. For example, plan 3 gives "03" plus the space, so the date starts at
        ' character 4, which InvokeData2Screen relies on.
        Return New FCLib.cComboData(Format(w項目.計画書番号, "0#") & "　" & fc.d日付関係.和暦YMD(w項目.計画基準日, False), w項目.PK_計画基準)

    End Function
    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)

        ' Writes the selection back to the shared index so the day-care plan screen opens on the
        ' same plan.
        c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex = mSelIndex
    End Sub


    ''' <summary>
    ''' Asks the category list whether anything changed and passes that flag to the page-switch
    ''' control; isCancel is never set here.
    ''' </summary>
    Private Sub クライアントForm_ページ切り替えボタンClicking(sender As MyButton, ByRef isCancel As Boolean)

        Dim is変更があった As Boolean
        カテゴリ別共通リスト_Clicking(is変更があった)

        クライアントForm.My提供サービス計画書ページ切り替え_通所介護1.変更フラグ = is変更があった

    End Sub

    ''' <summary>
    ''' Does nothing when the start date is empty. If an end date already exists, it asks before
    ''' overwriting it; otherwise it fills the end date from 三ヶ月後の前日 without asking.
    ''' </summary>
    Private Sub クライアントForm_date開始日Changed(sender As Object, e As EventArgs)
        If isNullDate(クライアントForm.MyDate2._My日付) Then Return

        If isNullDate(クライアントForm.MyDate3._My日付) = False Then
            If (MsgBox("開始日「" & fc.d日付関係.和暦YMD(クライアントForm.MyDate2._My日付, False) & "」の3ヶ月後を終了日にセットしますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes) Then
                Return
            End If
        End If

        クライアントForm.MyDate3._My日付 = fc.d日付関係.三ヶ月後の前日(クライアントForm.MyDate2._My日付)

    End Sub

    ''' <summary>
    ''' Called from the constructor. InvokeData2Screen detaches and reattaches the start-date
    ''' handler registered here.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        With クライアントForm
            AddHandler .My提供サービス計画書ページ切り替え_通所介護1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
            'スクロールバーのイベント追加
            AddHandler .panelプログラム.Scroll, AddressOf クライアントForm_pnl個別メニューHeader_Scroll

            AddHandler .MyDate2._MyTextChanged, AddressOf クライアントForm_date開始日Changed
        End With
    End Sub

    ''' <summary>
    ''' Checks run in order: both dates present, start not after end, no overlap with the user's
    ''' other plans, the record-loss confirmation, and a training content chosen on every detail
    ''' row.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean

        If isNullDate(mData.開始日) Then
            PropMsg.Show("6201", MsgBoxStyle.OkOnly, "開始日")
            Return False
        End If
        If isNullDate(mData.終了日) Then
            PropMsg.Show("6201", MsgBoxStyle.OkOnly, "終了日")
            Return False
        End If

        If mData.開始日 > mData.終了日 Then
            MsgBox("「開始日」が「終了日」よりも未来の日付を指定しています。")
            Return False
        End If
        ' When updating, the row's own 更新キー is excluded so it cannot conflict with itself.
        Dim w更新キー条件 As String = ""
        If "" <> mData.更新キー Then
            '更新なら自身は存在してOK
            w更新キー条件 = String.Format("[更新キー] <> '{0}' And ", mData.更新キー)
        End If
        ' New data may not have a user key yet, so the selected user is used.
        Dim w利用者key As String = mData.FK_利用者
        If "" = w利用者key Then
            w利用者key = mFirstCare_共通情報.Selected利用者Key
        End If
        ' The three conditions catch every overlap, including containment. For example, an
        ' existing Apr 1–Jun 30 plan and a new Mar 1–Jul 31 plan: neither new date falls inside
        ' it, but the existing start falls between the new dates. Only the first overlapping plan
        ' is reported.
        For Each w既存データv5指定期間重複 In _
            New SelectAll(cデータ_提供サービス計画_機能訓練計画01_基本.TBL_NAME, String.Format("{0} [FK_利用者] = '{3}' And (('{1}' Between [開始日] And [終了日]) Or ('{2}' Between [開始日] And [終了日]) Or ([開始日] Between '{1}' And '{2}'))",
                                          w更新キー条件, fc.d日付関係.西暦YMD(mData.開始日), fc.d日付関係.西暦YMD(mData.終了日), w利用者key), "", fc.AdoObj_Seq)

            Dim w既存データ為_既存期間 As New cデータ_提供サービス計画_機能訓練計画01_基本(w既存データv5指定期間重複)
            MsgBox(String.Format("既存の機能訓練計画書と重複しない期間を指定してください。 " & vbCr &
                                 "既存の計画書(番号：{2:00} {0} ～ {1})", fc.d日付関係.和暦YMD(w既存データ為_既存期間.開始日, False), fc.d日付関係.和暦YMD(w既存データ為_既存期間.終了日, False), w既存データ為_既存期間.計画書番号))
            Return False
        Next

        If is登録不可_has期間変更で対象の計画書が無くなる記録(w利用者key) Then
            Return False
        End If

        'プログラム
        Dim wPrg岡 As String = ""
        ' Collects the 1-based numbers of rows with FK_訓練内容 0, joined by commas, e.g. "2,5".
        For i行 As Integer = 0 To mData.mListデータ_詳細.Count - 1
            If mData.mListデータ_詳細(i行).FK_訓練内容 = 0 Then
                If wPrg岡 <> "" Then
                    wPrg岡 &= ","
                End If
                wPrg岡 &= (i行 + 1)
            End If

        Next
        If wPrg岡 <> "" Then
            MsgBox("プログラム：" & wPrg岡 & "行目の「内容」が選択されていません。")
            Return False
        End If

        Return True

    End Function
    ''' <summary>
    ''' Only a shortened period is checked. If the start moved later, [old start, new start−1] is
    ''' checked; if the end moved earlier, [new end+1, old end] is checked. For example, Apr 1–Jun
    ''' 30 changed to Apr 15–Jun 30 checks Apr 1–Apr 14. It returns True (block saving) only when
    ''' records exist and the user doesn't answer Yes; No is the default button.
    ''' </summary>
    Private Function is登録不可_has期間変更で対象の計画書が無くなる記録(wFK_利用者 As String) As Boolean
        Dim sb As New Text.StringBuilder

        If 開始日_変更前 < mData.開始日 Then
            If has期間変更で対象の計画書が無くなる記録(wFK_利用者, 開始日_変更前, mData.開始日.AddDays(-1)) Then
                sb.AppendLine($"【開始日】変更前：{fc.d日付関係.和暦YMD(開始日_変更前, False)}～変更後：{fc.d日付関係.和暦YMD(mData.開始日, False)}")
            End If
        End If

        If mData.終了日 < 終了日_変更前 Then
            If has期間変更で対象の計画書が無くなる記録(wFK_利用者, mData.終了日.AddDays(1), 終了日_変更前) Then
                sb.AppendLine($"【終了日】変更前：{fc.d日付関係.和暦YMD(終了日_変更前, False)}～変更後：{fc.d日付関係.和暦YMD(mData.終了日, False)}")
            End If
        End If

        If String.IsNullOrEmpty(sb.ToString) = False Then
            sb.AppendLine($"上記の期間には機能訓練記録が登録されています。")
            sb.AppendLine($"期間の変更を行ってよろしいですか？")

            If MsgBox(sb.ToString, MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Counts the user's training records whose 対象年月日 lies between the two dates, inclusive.
    ''' </summary>
    Private Function has期間変更で対象の計画書が無くなる記録(wFK_利用者 As String, startDate As Date, endDate As Date) As Boolean
        Dim sb As New Text.StringBuilder
        sb.Append(String.Format("[FK_利用者] = '{0}'", wFK_利用者))
        sb.Append(" And (")
        sb.Append(String.Format("[対象年月日] Between '{0}' And '{1}'", startDate, endDate))
        sb.Append(")")
        Dim w As FCLib.cAdo = fc.AdoObj_Seq
        Return 0 < w.GetRs_SelectCount("T_日常業務_機能訓練記録01_基本", sb.ToString, "", False)
    End Function
    Public Overrides Function InvokeClearData() As Boolean
        ' The multi-row table and the count label are reset only when the base clear succeeds.
        If MyBase.InvokeClearData() Then
            myMultiRowControlsManager.initTableLayout()
            クライアントForm.lbl登録件数.Text = "0 件"
            Return True
        End If

        Return False
    End Function

    Public Overrides Sub InvokeData2Screen()
        ' Detached so that filling the date fields during load does not trigger the three-month
        ' prompt; it is reattached after loading.
        RemoveHandler クライアントForm.MyDate2._MyTextChanged, AddressOf クライアントForm_date開始日Changed

        '表示すべき行数が多くなるので、data2screen 実行前にセット
        myMultiRowControlsManager.SetTargetDataLists(mData.mListデータ_詳細, mData.mList削除データ)

        MyBase.InvokeData2Screen()

        '作成してあるテーブルレイアウトに再読み込みデータ表示
        myMultiRowControlsManager.Data2Screen()

        ' New data defaults the staff member to the logged-in user.
        If "" = mData.更新キー Then
            クライアントForm.MyCombo職員情報_検索1._Selected職員Key = PropRes.LoginUserId
        End If

        ' An empty change date is filled from the combo text after its "NN " prefix. IsUpdate is
        ' then reset so this fill-in is not counted as an edit.
        If isNullDate(クライアントForm.DateS計画変更日._My日付) Then
            If クライアントForm.cmb計画作成日.SelectedItem IsNot Nothing Then

                Dim w選択計画書 = CType(クライアントForm.cmb計画作成日.SelectedItem, FCLib.cComboData)
                クライアントForm.DateS計画変更日._My日付 = DateJp.CDate(Mid(w選択計画書.表示テキスト情報(0).表示テキスト, 4))
                IsUpdate = False
            End If
        End If
        ' The before dates are taken after loading, so later edits are compared with the stored
        ' values.
        AddHandler クライアントForm.MyDate2._MyTextChanged, AddressOf クライアントForm_date開始日Changed
        開始日_変更前 = mData.開始日
        終了日_変更前 = mData.終了日

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean

        Dim TF As Boolean = MyBase.InvokeScreen2Data

        ' Rows are read back only when the base screen-to-data step succeeded.
        If TF Then myMultiRowControlsManager.Screen2Data()

        Return TF
    End Function

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        ' Copies the plan key, number, user key and name from the selected plan in mViewList
        ' before saving. The before dates are refreshed only when the save succeeds.
        With CType(mViewList(mSelIndex), cデータ_提供サービス計画書_基本情報_通所介護)
            mData.FK_計画基準 = .PK_計画基準
            mData.計画書番号 = .計画書番号
            mData.FK_利用者 = .FK_利用者
            mData.利用者_氏名 = .利用者_氏名
        End With

        If MyBase.InvokeSaveData(isNew) Then
            開始日_変更前 = mData.開始日
            終了日_変更前 = mData.終了日
            Return True
        End If

        Return False
    End Function


    ''' <summary>
    ''' Shows the row count, e.g. "3 件", and realigns the header.
    ''' </summary>
    Private Sub myMultiRowControlsManager_RowCountChanged(sender As Object, e As EventArgs)
        クライアントForm.lbl登録件数.Text = myMultiRowControlsManager.RowCount & " 件"

        row_select_changed(sender, e)

    End Sub

    ''' <summary>
    ''' An index past the data rows (a row not yet stored) returns without cancelling. Otherwise
    ''' only the first training-record header linked to this row's plan header is examined. There is
    ''' one prompt per record detail referencing this plan detail, and answering No cancels the
    ''' delete.
    ''' </summary>
    Private Sub evMultiRowControl行削除Click(sender As Object, i行Index As Integer, ByRef isCancel As Boolean)


        If mData Is Nothing OrElse mData.mListデータ_詳細 Is Nothing Then
            fc._Assert(False, "データなし mData Is Nothing または 詳細データリスト Is Nothing")
        Else
            If mData.mListデータ_詳細.Count <= i行Index Then
                Return
            End If

            For Each w基本Row In New SelectAll(cデータ_機能訓練記録01_基本._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練計画書_基本] = '{1}'", mData.FK_利用者, mData.mListデータ_詳細(i行Index).FK_機能訓練計画書_基本), "", fc.AdoObj_Seq)
                Dim w基本Key As Integer = w基本Row.GetInt("PK_機能訓練記録_基本")
                For Each rowAdo In New SelectAll(cデータ_機能訓練記録02_詳細._TBL名, String.Format("[FK_利用者] = '{0}' And [FK_機能訓練記録_基本] = '{1}' And [FK_機能訓練計画書_詳細] = '{2}'", mData.FK_利用者, w基本Key, mData.mListデータ_詳細(i行Index).PK_機能訓練計画書_詳細), "", w基本Row)
                    If MsgBox("削除しようとしている行に対する記録が存在します。続行しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) = MsgBoxResult.No Then
                        isCancel = True
                        Return
                    End If
                Next
                'イッコだけ見ればいい
                Exit For
            Next

        End If
    End Sub


    ''' <summary>
    ''' クライアントFormタイトルバースクロールバー用Eventメソッド
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_pnl個別メニューHeader_Scroll(sender As Object, e As ScrollEventArgs)

        '------------------------------------------------------------------------------
        'タイトルバースクロールバー
        '------------------------------------------------------------------------------
        If e.ScrollOrientation = ScrollOrientation.VerticalScroll Then
            ' Vertical scrolling is ignored; horizontal scrolling shifts the header by the new
            ' value so its columns stay over the panel's columns.
            Return
        End If
        クライアントForm.tlp個別メニューHeader.Left = -e.NewValue
    End Sub


    ''' <summary>
    ''' Re-syncs the header with the panel's current horizontal scroll position, for row selection,
    ''' focus and count changes.
    ''' </summary>
    Private Sub row_select_changed(sender As Object, e As EventArgs)
        クライアントForm.tlp個別メニューHeader.Left = -クライアントForm.panelプログラム.HorizontalScroll.Value

    End Sub

End Class
