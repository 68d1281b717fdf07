''' <summary>
''' Runs the receivables and payments screen for one billing month. It builds a receivable record
''' per cached user, lists them with running column totals, lets the operator edit amounts in a
''' dialog, writes a bank transfer request file for auto-debit users, reads back transfer result
''' files to reconcile them, and prints list and annual reports. The constructor runs initControls,
''' then create全利用者List, then Make初期データリスト. The base class then filters rows through Is条件_一致 and
''' draws them through Display1行分. m全利用者_売掛入金データ_リスト holds every month's records and is shared by
''' editing, saving, recalculation and printing. Unsaved edits are saved before changing month,
''' exporting, importing or resetting.
''' </summary>
Public Class cV4_請求_売掛入金管理
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' The form is created in the constructor and handed to the base class through Getフォーム_クライアント;
    ''' クライアントForm_Nothing clears it again.
    ''' </summary>
    Private WithEvents クライアントForm As fV4_請求_売掛入金管理
    ''' <summary>
    ''' First day of the selected billing month. initControls sets it from the shared selection and
    ''' clamps it to the fixed earliest month; after that it is read from the month combo in
    ''' 一覧表示データ_読み直し. It decides which month's records are created, exported and reconciled.
    ''' </summary>
    Private m対象年月1日 As Date
    Private cmbNengetuList As New FCLib.cSqlString
    ''' <summary>
    ''' Re-entry guard for the month combo handler, which itself resets SelectedItem when a save is
    ''' cancelled and would otherwise fire again.
    ''' </summary>
    Private mIs画面イベント拒否 As Boolean

    ''' <summary>
    ''' Filled by Make初期データリスト with one line per user whose auto-debit data fails validation;
    ''' show自動引落しエラー情報 shows it and then empties it.
    ''' </summary>
    Private m自動引落しエラーチェックMsg As New List(Of String)
    ''' <summary>
    ''' One display row per cached user, sorted once at load. The rows are reused across month
    ''' changes, and each row's 売掛入金管理_データ is re-pointed at the record for the current month.
    ''' </summary>
    Private m全利用者_一覧リスト As List(Of c一覧表示_データクラス) = New List(Of c一覧表示_データクラス)()
    ''' <summary>
    ''' Records for all users and all months, loaded once in create全利用者List. New month records are
    ''' inserted here, so saves, carry-over recalculation and printing see the whole history.
    ''' </summary>
    Private m全利用者_売掛入金データ_リスト As New List(Of cV4_データ_売掛入金)
    ''' <summary>
    ''' Index i of this array pairs with index i of m合計金額List: 0 unpaid cumulative, 1 previous
    ''' carry, 2 insured, 3 uninsured, 4 adjustment, 5 total, 6 collected, 7 next carry.
    ''' </summary>
    Private mLbl合計List() As Windows.Forms.Label
    ''' <summary>
    ''' Running totals added to by Display1行分; Renew表示用リストBy条件一致 replaces the array with a zeroed
    ''' one before each rebuild.
    ''' </summary>
    Private m合計金額List() As Integer
    ''' <summary>
    ''' Holds the clicked row's internal key, which Display1行分 sets to the billing history update
    ''' key.
    ''' </summary>
    Private mClick行_更新キー As String
    Private is再入不可 As Boolean

    ''' <summary>
    ''' Export fills this with the records to write; import fills it with the records expected back;
    ''' dbUpdate振替情報出力済み reads it to pick the rows to mark.
    ''' </summary>
    Private m引落し情報作成済みデータ_リスト As New List(Of cV4_データ_売掛入金)
    ''' <summary>
    ''' The subset whose database rows dbUpdate振替情報出力済み actually updated; export compares its count
    ''' with the list above to report partial output.
    ''' </summary>
    Private m振替依頼情報出力済みデータ_リスト As New List(Of cV4_データ_売掛入金)

    Private Enum en印刷_印刷帳票タイプ
        一覧印刷 = 0
        年額レポート
    End Enum
    ''' <summary>
    ''' Remembers which print button opened the shared user-list dialog, so 利用者一覧リスト付き_ダイアログ_Closed
    ''' knows which report to build.
    ''' </summary>
    Private mType印刷帳票 As en印刷_印刷帳票タイプ

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub
    Public Overrides Function Getフォーム_クライアント() As Windows.Forms.Form
        Return Me.クライアントForm
    End Function
    Public Overrides ReadOnly Property 画面_SelectList() As My一覧SelectList
        Get
            Return Me.クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_よみSelect() As MySelectYomi
        Get
            Return Me.クライアントForm.MySelectYomi1
        End Get
    End Property
    ''' <summary>
    ''' This screen gives the base class no billing-month combo; month changes are handled by
    ''' クライアントForm_cmb請求対象年月Click instead.
    ''' </summary>
    Public Overrides ReadOnly Property 画面_請求対象年月combo() As Windows.Forms.ComboBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_lbl表示件数() As Windows.Forms.Label
        Get
            Return Me.クライアントForm.lbl表示件数
        End Get
    End Property
    ''' <summary>
    ''' A Nothing row object is ignored, and the previous key is kept.
    ''' </summary>
    Public Overrides Sub クライアントForm_一覧リストClick(Index As Integer, ByRef obj As c一覧ComboData)
        If obj Is Nothing Then Exit Sub
        mClick行_更新キー = obj.内部キー
    End Sub

    ''' <summary>
    ''' The form is created and registered with Run before any control setup. initControls must run
    ''' before create全利用者List, which reads the last month combo item to choose the oldest month to
    ''' check. Make初期データリスト then needs the user list that call builds. Any exception is shown with
    ''' its stack trace, and the cursor is restored either way.
    ''' </summary>
    Public Sub New()
        Me.クライアントForm = New fV4_請求_売掛入金管理()
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True
        Me.クライアントForm.Cursor = Cursors.WaitCursor
        Try
            With Me.クライアントForm
                initControls()
                create全利用者List()
                Me.Make初期データリスト(m全利用者_一覧リスト.ToArray)
                Me.show自動引落しエラー情報()
                ' With no users there is nothing to print, so the list print button is disabled
                ' and the operator is told.
                If 0 < m全利用者_一覧リスト.Count Then
                Else
                    '自動引落し認証がされていないときは当然、存在しないので
                    Me.クライアントForm.btn一覧印刷.Enabled = False
                    MsgBox("売掛入金管理の対象利用者は、存在しません")
                End If
            End With
        Catch ex As Exception
            MsgBox("売掛入金管理画面 でエラー - " & ex.Message & vbCr & ex.StackTrace)
            If FCLib.fc._IsDebug() Then Stop
        End Try
        Me.クライアントForm.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' After the base start-up, moves the list selection to the user chosen elsewhere in the
    ''' program.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        MyBase.クライアントForm_Myプログラム開始()

        Me.s_select一覧表示リスト_行選択()
    End Sub
    ''' <summary>
    ''' Shows at most ten names, then a line with the remaining count; for example 13 messages give
    ''' 10 names plus "...以下、3 名". The list is cleared so the same warnings are not shown again on
    ''' the next reload.
    ''' </summary>
    Private Sub show自動引落しエラー情報()
        If 0 < m自動引落しエラーチェックMsg.Count Then
            Dim sMsg As String = "以下の利用者の自動引落し情報がエラーです"
            For i As Integer = 0 To m自動引落しエラーチェックMsg.Count - 1
                If 10 = i Then
                    sMsg &= vbCr & "　　...以下、" & m自動引落しエラーチェックMsg.Count - i & " 名"
                    Exit For
                End If
                sMsg &= vbCr & " " & m自動引落しエラーチェックMsg(i)
            Next
            MsgBox(sMsg)
            m自動引落しエラーチェックMsg.Clear()
        End If
    End Sub
    Private Sub initControls()
        With Me.クライアントForm
            ' The shared helper fills the month combo; the target month then comes from the shared
            ' selection, and anything earlier than the fixed earliest month is raised to it.
            c画面_利用者請求.Set利用者請求年月_MakeCombo請求年月(.cmb請求対象年月)
            m対象年月1日 = mFirstCare_共通情報.Selected利用者請求_対象年月日
            If m対象年月1日 < #4/1/2018# Then m対象年月1日 = #4/1/2018#
            ' If the helper selected nothing, the item whose key equals the target month's
            ' year-month integer is selected.
            If .cmb請求対象年月.SelectedItem Is Nothing Then
                For Each oCD As FCLib.cComboData In Me.クライアントForm.cmb請求対象年月.Items
                    If FCLib.fc.d日付関係.西暦YM_Int(m対象年月1日) = FCLib.fc.ToInt(oCD.内部キー, False) Then
                        Me.クライアントForm.cmb請求対象年月.SelectedItem = oCD
                        Exit For
                    End If
                Next
            End If
            '#Region "月のリストは前３か月"
            If My.Computer.Keyboard.ShiftKeyDown Then
            Else
                ' Without Shift held, three months before the earliest month are appended. Each
                ' pass steps one month back, so they arrive newest first, each with the
                ' Japanese-era label as text and the year-month integer as key.
                Dim dt請求月 As New Date(2018, 4, 1)
                For i1 As Integer = 1 To 3
                    dt請求月 = FCLib.fc.d日付関係.翌月または前月(dt請求月, -1)
                    .cmb請求対象年月.Items.Add(New FCLib.cComboData(FCLib.fc.d日付関係.和暦YM(dt請求月, False), FCLib.fc.d日付関係.西暦YM_Int(dt請求月)))
                Next
            End If

            ' With Shift held, the table is queried for stored months earlier than the fixed
            ' earliest month, in ascending order. Rows not above the threshold are skipped. For
            ' the first row above it, months are appended stepping back from the earliest month,
            ' up to 36 of them, until that stored month is reached, and then the scan stops.
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim strYear_col_Name As String = "対象年月"
                For Each oAdo As FCLib.cAdo In New FCLib.SelectSQL(cV4_データ_売掛入金._TBL名, "[" & strYear_col_Name & "]", "[" & strYear_col_Name & "] < '" & FCLib.fc.d日付関係.西暦YM_Int(#4/1/2018#) & "'",
                                                       "[" & strYear_col_Name & "]", FCLib.fc.AdoObj_Seq)
                    Dim iYM As Int32 = oAdo.GetInt(strYear_col_Name)
                    If 200000 < iYM Then
                        'この年度も表示
                        Dim iYM表示 As Int32 = FCLib.fc.d日付関係.西暦YM_Int(#4/1/2018#)
                        For iCnt As Integer = 0 To 35
                            iYM表示 = FCLib.fc.d日付関係.西暦YM_Int翌月または前月(iYM表示, -1)
                            .cmb請求対象年月.Items.Add(New FCLib.cComboData(FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(iYM表示), False), iYM表示))
                            If iYM = iYM表示 Then
                                Exit For
                            End If
                        Next
                    Else
                        Continue For
                    End If
                    Exit For
                Next
            End If
            '#End Region

            Dim lbl見出しList() As Windows.Forms.Label = {.Label8, .Label7, .Label13, .Label6, .Label15, .Label9, .Label10, .Label1}
            Dim lbl合計List() As Windows.Forms.Label = {.lbl合計_未収分累計, .lbl合計_前月繰越分, .lbl合計_介護保険分, .lbl合計_保険外分, .lbl合計_調整分, .lbl合計_合計, .lbl合計_当月回収金額, .lbl合計_次月繰越分}
            Me.mLbl合計List = New Windows.Forms.Label(0 To lbl合計List.Length - 1) {}
            ' The labels are kept in a field array with a parallel amount array of the same
            ' length, so Display1行分 can index both together.
            System.Array.Copy(lbl合計List, Me.mLbl合計List, lbl合計List.Length)
            Me.m合計金額List = New Integer(0 To mLbl合計List.Length - 1) {}
            For i1 As Integer = 0 To lbl合計List.Length - 1
                ' Each total label is right-aligned under its heading: its Left is the heading's
                ' right edge minus the label's own width.
                lbl合計List(i1).Left = lbl見出しList(i1).Left + lbl見出しList(i1).Width - lbl合計List(i1).Width
                lbl合計List(i1).SendToBack()
                lbl合計List(i1).Text = ""
            Next

            ' Defines one extra button column, 80 wide at x 45, with no combo choices. Its text
            ' comes from クライアントForm_MyRequestボタン値 and its unselected text from
            ' クライアントForm_MyRequestボタン情報初期化.
            Const width請求ボタン As Integer = 80
            Dim cExtra1 As New My一覧SelectListコントロール付き.cExtraコントロール_定義
            With cExtra1
                .ctl = New Windows.Forms.Button
                .left = 45
                .width = width請求ボタン
                .comboList = New FCLib.cComboData() {}
            End With
            .My一覧SelectListコントロール付き1._CreateControl({cExtra1}, 0)

            ' List control events: the button and double-click both open the amount dialog, and
            ' the row click updates the shared selected user.
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン値, AddressOf クライアントForm_MyRequestボタン値
            AddHandler .My一覧SelectListコントロール付き1._MyRequestボタン情報初期化, AddressOf クライアントForm_MyRequestボタン情報初期化
            AddHandler .My一覧SelectListコントロール付き1._MyButtonClicking, AddressOf クライアントForm_MyButtonClicking
            AddHandler .My一覧SelectListコントロール付き1._MyButtonClick, AddressOf クライアントForm_MyButtonClick
            AddHandler .My一覧SelectListコントロール付き1._MyListDoubleClick, AddressOf クライアントForm_MyListDoubleClick
            AddHandler .btn保存.Click, AddressOf Click_保存ボタン
            AddHandler .btn一覧印刷.Click, AddressOf Me.btn一覧印刷Click
            AddHandler .btn年額レポート印刷.Click, AddressOf Me.btn年次レポート印刷Click
            ' Month, payment-method, state and transfer-result combos, plus the two check boxes,
            ' each trigger a reload; the month handler also saves pending edits first.
            AddHandler .cmb請求対象年月.SelectedIndexChanged, AddressOf Me.クライアントForm_cmb請求対象年月Click
            AddHandler .cmb検索_支払い方法.SelectedIndexChanged, AddressOf Me.クライアントForm_検索条件変更
            AddHandler .cmb検索_状態.SelectedIndexChanged, AddressOf Me.クライアントForm_検索条件変更
            AddHandler .cmb検索_振替結果.SelectedIndexChanged, AddressOf Me.クライアントForm_検索条件変更
            AddHandler .btn振替依頼情報出力.Click, AddressOf クライアントForm_btn振替依頼情報出力Click
            AddHandler .btn振替結果情報取得.Click, AddressOf クライアントForm_btn振替結果情報取得Click
            AddHandler .btn情報リセット.Click, AddressOf クライアントForm_btn売掛入金管理_状態のリセットClick
            ' The transfer export and import buttons work only when auto-debit authorisation is
            ' present.
            .btn振替依頼情報出力.Enabled = m認証.Is自動引落し認証
            .btn振替結果情報取得.Enabled = m認証.Is自動引落し認証
            ' The save button stays hidden, because the amount dialog saves by itself after each
            ' edit.
            .btn保存.Visible = False
            .btn保留状態お知らせ.Visible = False
            AddHandler .chk無効利用者も表示.CheckedChanged, AddressOf Me.クライアントForm_検索条件変更
            AddHandler .chk合計0円も表示.CheckedChanged, AddressOf Me.クライアントForm_検索条件変更

            AddHandler .My一覧SelectListコントロール付き1.My一覧SelectList1._MyListClick, AddressOf クライアントForm_MyListClick

        End With
    End Sub

#Region "更新処理"
    ''' <summary>
    ''' Setting the flag also enables or disables the save button, so the two always agree.
    ''' </summary>
    Public Overrides Property IsUpdate() As Boolean
        Get
            Return MyBase.IsUpdate
        End Get
        Set(value As Boolean)
            MyBase.IsUpdate = value
            Me.クライアントForm.btn保存.Enabled = value
        End Set
    End Property
    ''' <summary>
    ''' Saves every record in the shared list, across all months, through the data class. The dirty
    ''' flag is cleared only when the save reports success.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim iRet As Boolean = cV4_データ_売掛入金.Saveリスト内の全売掛入金データ保存_さらに保存直前に再計算あり(Me.m全利用者_売掛入金データ_リスト, "")
        If iRet Then IsUpdate = False
        Return iRet
    End Function
    ''' <summary>
    ''' Clears each record's dirty flag and the screen flag after a save done by the save button.
    ''' Callers that reload right afterwards pass False to skip the extra list refresh.
    ''' </summary>
    Private Sub reset更新あり(Optional is一覧リストのリフレッシュ必要 As Boolean = True)
        For Each o As cV4_データ_売掛入金 In Me.m全利用者_売掛入金データ_リスト
            o.Is更新あり = False
        Next
        If is一覧リストのリフレッシュ必要 Then Me.Reload画面上のリスト(True)
        IsUpdate = False  '保存中止で更新なしへ
    End Sub

#End Region

    '請求年月変更の場合
    Private Sub クライアントForm_cmb請求対象年月Click(sender As Object, e As EventArgs)
        ' The guard is set before any save or combo change, so the SelectedItem reset below does
        ' not re-enter this handler.
        If mIs画面イベント拒否 Then Exit Sub
        mIs画面イベント拒否 = True

        ' mClick保存ボタン_ステータス comes from the save flow in the base class. On save, the flags are
        ' cleared without reloading, because the reload for the new month follows below.
        If IsUpdate Then
            Click_保存ボタン(Nothing, Nothing)
            If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存 Then
                reset更新あり(False)
            Else
                'キャンセル
                For Each oCD As FCLib.cComboData In Me.クライアントForm.cmb請求対象年月.Items
                    If FCLib.fc.d日付関係.西暦YM_Int(m対象年月1日) = FCLib.fc.ToInt(oCD.内部キー, False) Then
                        Me.クライアントForm.cmb請求対象年月.SelectedItem = oCD
                        Exit For
                    End If
                Next
                mIs画面イベント拒否 = False
                Exit Sub
            End If
        End If
        ' Rebuilds the records and the list for the newly selected month.
        Me.一覧表示データ_読み直し()
        Me.クライアントForm.My一覧SelectListコントロール付き1.Focus()
        mIs画面イベント拒否 = False
    End Sub
    Private Sub create全利用者List()
        m全利用者_一覧リスト.Clear()
        ' Nothing entries in the user cache are skipped. Each row's insurance card data is taken
        ' for the target month, and its number is shown as insurer number and insured number
        ' joined by "・".
        For Each oCash As cCashRiyosya In mCashManager.mRiyosya
            If oCash Is Nothing Then Continue For
            Dim oItem = New c一覧表示_データクラス
            With oItem : .利用者キャッシュデータ = oCash
                .内部キー_FK_利用者 = oCash.PK_Key
                .よみ = oCash.simeiKana
                .被保険者証データ = oCash.GetHokensyoInf(m対象年月1日, False, "")
                .Dis申請区分 = .被保険者証データ.SinseiKubun
                .Dis要介護度 = .被保険者証データ.Yokaigodo
                .Dis被保険者番号 = .被保険者証データ.HokensyaNo & "・" & .被保険者証データ.HihoNo
            End With
            m全利用者_一覧リスト.Add(oItem)
        Next
        m全利用者_一覧リスト.Sort(New cCashComparer(Of c一覧表示_データクラス)(FCLib.en.ソート順.昇順))

        '請求対象年月が無い人も定番で月額データが追加された時に対応できるようにロード時点でデータを毎回作成する
        m全利用者_売掛入金データ_リスト = cV4_データ_売掛入金.Load全データ読込みと再計算による更新あり(Nothing)

        #Region "消込みしてないが対象外の年月には表示しないように除外する"
        ' Only records at or after the oldest month offered in the combo (its last item, or the
        ' fixed earliest month if the combo is empty) are checked. Older unreconciled records
        ' therefore raise no warnings.
        Dim i回収済みチェック対象外のデータリスト As New List(Of cV4_データ_売掛入金)
        Dim i除外対象年月_Int32 As Int32 = FCLib.fc.d日付関係.西暦YM_Int(#4/1/2018#)
        If 0 < Me.クライアントForm.cmb請求対象年月.Items.Count Then
            i除外対象年月_Int32 = FCLib.fc.ToInt(DirectCast(Me.クライアントForm.cmb請求対象年月.Items(Me.クライアントForm.cmb請求対象年月.Items.Count - 1), FCLib.cComboData).内部キー, False)
        End If
        For Each o As cV4_データ_売掛入金 In m全利用者_売掛入金データ_リスト
            If o.対象年月 < i除外対象年月_Int32 Then
            Else
                i回収済みチェック対象外のデータリスト.Add(o)
            End If
        Next
        #End Region

        Dim s消し込みしてないメッセージ As List(Of String) = f_check回収済みなのに回収済み金額なし(i回収済みチェック対象外のデータリスト)
        If 0 < s消し込みしてないメッセージ.Count Then
            Dim sMsg As String = ""
            Dim iMAX As Int32 = 20
            ' Lists up to 20 messages, then a remaining count; for example 25 messages give 20
            ' lines plus "... 以下 5 名". The Exit at i1 = Count stops short lists.
            For i1 As Int32 = 0 To iMAX
                If i1 = s消し込みしてないメッセージ.Count Then Exit For
                If sMsg <> "" Then sMsg &= vbCr
                If i1 = iMAX Then
                    sMsg &= "   ... 以下 " & s消し込みしてないメッセージ.Count - i1 & " 名"
                    Exit For
                End If
                sMsg &= s消し込みしてないメッセージ(i1)
            Next
            MsgBox(sMsg, MsgBoxStyle.Exclamation)
        End If

        ' Both auto-debit checks scan every kept month (month argument 0) and show their own
        ' warnings.
        Call f_check自動引落し_振替済みも引落し金額不一致(i回収済みチェック対象外のデータリスト, 0, True)
        Call f_check自動引落し_消込不能(i回収済みチェック対象外のデータリスト, 0, True)
    End Sub

#Region "エラーチェック"
    ''' <summary>
    ''' Flags non-auto-debit records that are not marked uncollected but have a collected amount of
    ''' 0. Auto-debit records are left to the transfer-result checks below.
    ''' </summary>
    Private Function f_check回収済みなのに回収済み金額なし(ByVal i全利用者_一覧リスト As List(Of cV4_データ_売掛入金)) As List(Of String)
        Dim s値リスト As New List(Of String)
        For Each oData As cV4_データ_売掛入金 In i全利用者_一覧リスト
            With oData
                If ._p支払い方法 = cV4_データ_売掛入金.en支払い方法.口座自動引落 Then
                ElseIf ._p支払い方法_未回収フラグ Then
                Else
                    If 0 = ._p支払い方法_回収済み金額 Then
                        Dim s値 As String = String.Format("{0}さん{1}分「{2}」が未回収のままです。", .氏名, FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(.対象年月), False), (._p支払い方法.ToString))
                        s値リスト.Add(s値)
                    End If
                End If
            End With
        Next
        Return s値リスト
    End Function
    ''' <summary>
    ''' A month argument of 0 checks every month; otherwise only records of that year-month integer
    ''' are checked.
    ''' </summary>
    Private Function f_check自動引落し_振替済みも引落し金額不一致(ByVal i全利用者_一覧リスト As List(Of cV4_データ_売掛入金), ByVal iチェック対象年月 As Int32, ByVal isメッセージ表示あり As Boolean) As List(Of String)
        Dim s値リスト As New List(Of String)
        For Each oData As cV4_データ_売掛入金 In i全利用者_一覧リスト
            With oData
                If 0 = iチェック対象年月 OrElse .対象年月 = iチェック対象年月 Then
                Else
                    Continue For
                End If
                ' For a record whose transfer result is amount mismatch, a warning is raised only
                ' if collected plus next-month carry differs from the monthly bill. For example,
                ' bill 10000, collected 8000 and carry 2000 pass, while carry 0 warns.
                If ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.口座振替_引落し金額不一致 Then
                    Dim i As Integer = ._p当月_回収済み金額 + .合計_次月繰越し分
                    If i <> ._p当月_請求金額 Then
                        Dim s値 As String = String.Format("{0}さん {1}分の引落し金額が不一致です。", .氏名, FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(.対象年月), False))
                        s値リスト.Add(s値)
                    End If
                End If
            End With
        Next
        ' Same 20-line cap and remaining-count line as in create全利用者List.
        If isメッセージ表示あり Then
            If 0 < s値リスト.Count Then
                Dim sMsg As String = ""
                Dim iMAX As Int32 = 20
                For i1 As Int32 = 0 To iMAX
                    If i1 = s値リスト.Count Then Exit For
                    If sMsg <> "" Then sMsg &= vbCr
                    If i1 = iMAX Then
                        sMsg &= "   ... 以下 " & s値リスト.Count - i1 & " 名"
                        Exit For
                    End If
                    sMsg &= s値リスト(i1)
                Next
                MsgBox(sMsg, MsgBoxStyle.Exclamation)
            End If
        End If
        Return s値リスト
    End Function
    ''' <summary>
    ''' Warns on every record in scope whose raw transfer result converts to the 消込不能 value.
    ''' </summary>
    Private Function f_check自動引落し_消込不能(ByVal i全利用者_一覧リスト As List(Of cV4_データ_売掛入金), ByVal iチェック対象年月 As Int32, ByVal isメッセージ表示あり As Boolean) As List(Of String)
        Dim s値リスト As New List(Of String)
        For Each oData As cV4_データ_売掛入金 In i全利用者_一覧リスト
            With oData
                If 0 = iチェック対象年月 OrElse .対象年月 = iチェック対象年月 Then
                Else
                    Continue For
                End If
                If FCLib.fc.ToInt(.自動引落し_振替結果, True) = c集金代行業者_0基本.en振替結果.消込不能 Then
                    Dim s値 As String = String.Format("{0}さん {1}分が「消込み不能」です。", .氏名, FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(.対象年月), False))
                    s値リスト.Add(s値)
                Else
                    Continue For
                End If
            End With
        Next
        If isメッセージ表示あり Then
            If 0 < s値リスト.Count Then
                Dim sMsg As String = ""
                Dim iMAX As Int32 = 20
                For i1 As Int32 = 0 To iMAX
                    If i1 = s値リスト.Count Then Exit For
                    If sMsg <> "" Then sMsg &= vbCr
                    If i1 = iMAX Then
                        sMsg &= "   ... 以下 " & s値リスト.Count - i1 & " 名"
                        Exit For
                    End If
                    sMsg &= s値リスト(i1)
                Next
                MsgBox(sMsg, MsgBoxStyle.Exclamation)
            End If
        End If
        Return s値リスト
    End Function

#End Region
#Region "コンボ"
    Public Overrides Sub 一覧表示データ_読み直し()
        ' Requires a selected month item; its key is turned into the first day of that month.
        m対象年月1日 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(FCLib.fc.ToInt((DirectCast(Me.クライアントForm.cmb請求対象年月.SelectedItem, FCLib.cComboData)).内部キー, False))

        'メイン一覧作成
        Me.Make初期データリスト(Nothing)

        '合計金額のみクリア
        Me.s_clear合計金額()

        Me.Reload画面上のリスト(True)

        Me.show自動引落しエラー情報()
        Me.s_select一覧表示リスト_行選択()
    End Sub
    ''' <summary>
    ''' Shows a blank space rather than an empty string; the amount array itself is reset in
    ''' Renew表示用リストBy条件一致.
    ''' </summary>
    Private Sub s_clear合計金額()
        For Each oLbl As Windows.Forms.Label In Me.mLbl合計List
            oLbl.Text = " "
        Next
    End Sub
    ''' <summary>
    ''' Selects the first displayed row whose user key matches the shared selection. With no match,
    ''' the list selection is left as it was.
    ''' </summary>
    Private Sub s_select一覧表示リスト_行選択()
        For i As Int32 = 0 To 表示データリスト.Count - 1
            Dim oD As c一覧表示_データクラス = 表示データリスト(i)
            If mFirstCare_共通情報.Selected利用者Key = oD.内部キー_FK_利用者 Then
                Me.クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.ListIndex = i
                Me.クライアントForm.My一覧SelectListコントロール付き1.Refresh()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' LoadList is not read; the rows always come from m全利用者_一覧リスト and the target month.
    ''' </summary>
    Public Overrides Sub Make初期データリスト(LoadList() As Object)
        Me.一覧データリスト = New List(Of c一覧表示_データクラス)

        Dim op As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        Dim i請求年月日_Int32 As Int32 = FCLib.fc.d日付関係.西暦YM_Int(Me.m対象年月1日)
        Dim oSitu As New FCLib.cSqlString
        m自動引落しエラーチェックMsg.Clear()
        ' For each user a blank record for the month is prepared: marked uncollected, new and not
        ' dirty. The insert helper returns the record attached to the row, so an existing record
        ' for that user and month is not overwritten by this template.
        For Each oItem As c一覧表示_データクラス In m全利用者_一覧リスト
            Dim oHokensyaNo As cCashHokensyo = oItem.利用者キャッシュデータ.GetHokensyoInf(Me.m対象年月1日, False, "")
            Dim o As cV4_データ_売掛入金 = New cV4_データ_売掛入金()
            o.Set初期設定(oItem.利用者キャッシュデータ, oHokensyaNo.HokensyaNo, oHokensyaNo.HihoNo, i請求年月日_Int32, #12:00:00 AM#, mCashManager.mJisyaJoho.振替日, 0, 0)
            o._p支払い方法_未回収フラグ = True
            o.Is新規作成 = True
            o.Is更新あり = False
            oItem.売掛入金管理_データ = cV4_データ_売掛入金.Insertデータが存在しないときだけ(m全利用者_売掛入金データ_リスト, o)
            ' Name and the skip-required-check flag are copied from the user cache onto the
            ' attached record each time.
            oItem.売掛入金管理_データ.氏名 = oItem.利用者キャッシュデータ.simei
            oItem.売掛入金管理_データ._p引落し必須項目チェックなし = oItem.利用者キャッシュデータ.引落し必須項目チェックなし

            '支払い方法_
            Dim s支払い方法_選択項目 As String = oItem.売掛入金管理_データ._p支払い方法.ToString
            If s支払い方法_選択項目 = "" Then s支払い方法_選択項目 = "無指定"
            oSitu.Add(s支払い方法_選択項目, True, "", ",", "")
            ' Users whose auto-debit details fail validation against the company settings are
            ' collected for show自動引落しエラー情報.
            If Not oItem.売掛入金管理_データ.Check利用者_自動引落し情報(mCashManager.mJisyaJoho) Then
                m自動引落しエラーチェックMsg.Add(oItem.売掛入金管理_データ.氏名 & "さん 【" & cV4_データ_売掛入金.エラー詳細_利用者_自動引落し情報 & "】")
            End If
            Me.一覧データリスト.Add(oItem)
        Next

        ' Carry-over is recalculated for all users only after every month record exists, so carry
        ' into and out of the new month is included.
        cV4_データ_売掛入金.Calc利用者指定_前月_次月繰越分と保留分(m全利用者_売掛入金データ_リスト, "", Nothing)

        ' Filter combos are rebuilt from the current data. Changing their selection raises
        ' SelectedIndexChanged, which is wired to クライアントForm_検索条件変更.
        Me.makeCombo検索_支払い方法()
        Me.makeCombo検索_状態()
        Me.makeCombo検索_振替結果()

        ' Creating blank records does not count as an edit, so the dirty flag is cleared.
        Me.IsUpdate = False
    End Sub
    ''' <summary>
    ''' Gathers the payment-method names found in all records, with an empty name shown as "無指定". It
    ''' returns them in the fixed order of the five known names, keeping only those present; the
    ''' inner Exit For puts each name in at most once.
    ''' </summary>
    Private Function make支払い方法選択リスト() As List(Of String)
        Dim s値 As New List(Of String)

        Dim oSitu As New FCLib.cSqlString
        For Each oData As cV4_データ_売掛入金 In Me.m全利用者_売掛入金データ_リスト
            Dim s支払い方法_選択項目 As String = oData._p支払い方法.ToString
            If s支払い方法_選択項目 = "" Then s支払い方法_選択項目 = "無指定"
            oSitu.Add(s支払い方法_選択項目, True, "", ",", "")
        Next

        Dim s支払い方法リスト() As String = New String() {cデータ_利用者_基本.支払い方法_現金集金(), cデータ_利用者_基本.支払い方法_口座振込み(), cデータ_利用者_基本.支払い方法_自動引落し(), cデータ_利用者_基本.支払い方法_その他(), "無指定"}
        For Each s項目 As String In s支払い方法リスト
            For Each s値2 As String In oSitu.List
                If s項目 = s値2 Then
                    s値.Add(s値2)
                    Exit For
                End If
            Next
        Next


        Return s値
    End Function
    ''' <summary>
    ''' Rebuilds the combo with "(全てを対象)" (key "") first. The previous selection is kept when its
    ''' key is still offered; otherwise the first item is selected.
    ''' </summary>
    Private Sub makeCombo検索_支払い方法()
        With Me.クライアントForm.cmb検索_支払い方法
            Dim Sel現在 As FCLib.cComboData = Nothing
            Dim s現在値 As String = ""
            If .SelectedItem IsNot Nothing Then s現在値 = DirectCast(.SelectedItem, FCLib.cComboData).内部キー
            .Items.Clear()
            .Items.Add(New FCLib.cComboData("(全てを対象)", ""))
            For Each s選択肢 As String In Me.make支払い方法選択リスト()
                Dim oCD As FCLib.cComboData = New FCLib.cComboData(s選択肢, s選択肢)
                If s選択肢 = s現在値 Then
                    Sel現在 = oCD
                End If
                .Items.Add(oCD)
            Next
            If Sel現在 IsNot Nothing Then
                .SelectedItem = Sel現在
            Else
                .SelectedIndex = 0
            End If
        End With
    End Sub
    ''' <summary>
    ''' Keys "---" and "振替中" are matched against the row's state text; "処理中" and "処理済" are matched
    ''' by state colour in Is条件_一致.
    ''' </summary>
    Private Sub makeCombo検索_状態()
        With Me.クライアントForm.cmb検索_状態
            Dim Sel現在 As FCLib.cComboData = Nothing
            Dim s現在値 As String = ""
            If .SelectedItem IsNot Nothing Then s現在値 = DirectCast(.SelectedItem, FCLib.cComboData).内部キー
            .Items.Clear()
            .Items.Add(New FCLib.cComboData("(全てを対象)", ""))
            For Each oCD As FCLib.cComboData In New FCLib.cComboData() {New FCLib.cComboData("---", "---"),
                 New FCLib.cComboData("振替中", "振替中"),
                 New FCLib.cComboData("処理中(黒色)", "処理中"),
                 New FCLib.cComboData("処理済(青色)", "処理済")}
                If oCD.内部キー = s現在値 Then
                    Sel現在 = oCD
                End If
                .Items.Add(oCD)
            Next
            If Sel現在 IsNot Nothing Then
                .SelectedItem = Sel現在
            Else
                .SelectedIndex = 0
            End If
        End With
    End Sub
    ''' <summary>
    ''' Keys -1, -2 and -3 are special filter values handled in Is条件_一致. Every other key is
    ''' compared, after integer conversion, with the record's transfer result.
    ''' </summary>
    Private Sub makeCombo検索_振替結果()
        With Me.クライアントForm.cmb検索_振替結果
            Dim Sel現在 As FCLib.cComboData = Nothing
            Dim s現在値 As String = ""
            If .SelectedItem IsNot Nothing Then s現在値 = DirectCast(.SelectedItem, FCLib.cComboData).内部キー
            .Items.Clear()
            .Items.Add(New FCLib.cComboData("(全てを対象)", ""))
            For Each oCD As FCLib.cComboData In New FCLib.cComboData() {New FCLib.cComboData("---", "-1"),
                 New FCLib.cComboData("振替済み", "0"),
                 New FCLib.cComboData("---・振替済み以外", "-2"),
                 New FCLib.cComboData("資金不足", "1"),
                 New FCLib.cComboData("預金取引なし", "2"),
                 New FCLib.cComboData("振替停止(利)", "3"),
                 New FCLib.cComboData("依頼書なし", "4"),
                 New FCLib.cComboData("データエラー", 5),
                 New FCLib.cComboData("ﾕｳﾁｮ ｴﾗｰ", 7),
                 New FCLib.cComboData("振替停止(事)", "8"),
                 New FCLib.cComboData("その他", "9"),
                 New FCLib.cComboData("金額不一致", 24),
                 New FCLib.cComboData("消込不能", 25),
                 New FCLib.cComboData("強制消込", "-3"),
                 New FCLib.cComboData("ｴﾗｰ(A)", 14),
                 New FCLib.cComboData("ｴﾗｰ(B)", 15),
                 New FCLib.cComboData("ｴﾗｰ(C)", 16),
                 New FCLib.cComboData("ｴﾗｰ(D)", 17),
                 New FCLib.cComboData("ｴﾗｰ(E)", 12),
                 New FCLib.cComboData("ｴﾗｰ(F)", 18),
                 New FCLib.cComboData("ｴﾗｰ(G)", 19),
                 New FCLib.cComboData("ｴﾗｰ(H)", 20),
                 New FCLib.cComboData("ｴﾗｰ(I)", 21),
                 New FCLib.cComboData("ｴﾗｰ(J)", 22),
                 New FCLib.cComboData("ｴﾗｰ(N)", 13),
                 New FCLib.cComboData("ｴﾗｰ(Z)", 23)}
                If oCD.内部キー = s現在値 Then
                    Sel現在 = oCD
                End If
                .Items.Add(oCD)
            Next
            If Sel現在 IsNot Nothing Then
                .SelectedItem = Sel現在
            Else
                .SelectedIndex = 0
            End If
        End With
    End Sub
#End Region
#Region "一覧"
    Public Overrides Sub Renew表示用リストBy条件一致()
        ' The extra controls are hidden and the totals zeroed before the base rebuild, because
        ' Display1行分 only adds to the totals.
        Call Me.クライアントForm.My一覧SelectListコントロール付き1._Myコントロール全非表示()
        Me.m合計金額List = New Integer(0 To Me.mLbl合計List.Length - 1) {}
        MyBase.Renew表示用リストBy条件一致()
    End Sub
    ''' <summary>
    ''' A filter change blanks the totals, reloads, refocuses the list and reselects the shared
    ''' user.
    ''' </summary>
    Private Sub クライアントForm_検索条件変更(sender As Object, e As EventArgs)
        Me.s_clear合計金額()
        Reload画面上のリスト(True)
        Me.クライアントForm.My一覧SelectListコントロール付き1.Focus()
        Me.s_select一覧表示リスト_行選択()
    End Sub

    Public Overrides Function Is条件_一致(id As c一覧表示_データクラス) As Boolean
        Dim iRet As Boolean = MyBase.Is条件_一致(id)
        If iRet Then
            With Me.クライアントForm
                ' Unless the matching box is checked, rows for users not marked valid and rows
                ' with a zero monthly bill total are dropped.
                If Not .chk無効利用者も表示.Checked AndAlso Not id.利用者キャッシュデータ.IsYuko Then
                    Return False
                End If
                If Not .chk合計0円も表示.Checked Then
                    If 0 = id.売掛入金管理_データ.合計_当月請求金額 Then
                        Return False
                    End If
                End If

                ' An empty key means all payment methods; otherwise the record's method name must
                ' equal the key.
                If .cmb検索_支払い方法.SelectedItem Is Nothing OrElse "" = DirectCast(.cmb検索_支払い方法.SelectedItem, FCLib.cComboData).内部キー Then
                Else
                    Dim s項目 As String = DirectCast(.cmb検索_支払い方法.SelectedItem, FCLib.cComboData).内部キー
                    If s項目 <> id.売掛入金管理_データ._p支払い方法.ToString Then
                        iRet = False
                    End If
                End If
                If iRet Then
                    Dim s状態 As String = ""
                    Dim bp_状態文字色 As Drawing.Color = Drawing.Color.Black
                    ' The state text and colour come from the record; "---" and "振替中" must equal
                    ' the trimmed text. Keys containing "中" require black text, and keys
                    ' containing "済" require any other colour.
                    id.売掛入金管理_データ.Get状態_画面と印刷用_表示色も含む(s状態, bp_状態文字色)
                    If .cmb検索_状態.SelectedItem Is Nothing OrElse "" = DirectCast(.cmb検索_状態.SelectedItem, FCLib.cComboData).内部キー Then
                    ElseIf ("---" = DirectCast(.cmb検索_状態.SelectedItem, FCLib.cComboData).内部キー AndAlso "---" <> Trim(s状態)) Then
                        iRet = False
                    ElseIf ("振替中" = DirectCast(.cmb検索_状態.SelectedItem, FCLib.cComboData).内部キー AndAlso "振替中" <> Trim(s状態)) Then
                        iRet = False
                    Else
                        Dim s状態値 As String = DirectCast(.cmb検索_状態.SelectedItem, FCLib.cComboData).内部キー
                        If 0 < InStr(s状態値, "中") AndAlso bp_状態文字色 <> Drawing.Color.Black Then
                            iRet = False
                        ElseIf 0 < InStr(s状態値, "済") AndAlso bp_状態文字色 = Drawing.Color.Black Then
                            iRet = False
                        End If
                    End If
                End If
                If iRet Then
                    If .cmb検索_振替結果.SelectedItem Is Nothing OrElse "" = DirectCast(.cmb検索_振替結果.SelectedItem, FCLib.cComboData).内部キー Then
                    Else
                        ' -2 keeps everything except unknown and 振替済み results. -3 keeps only 振替済み
                        ' records with the forced-reconcile flag. Any other key must equal the
                        ' result's integer value.
                        Dim iSel値 As Int32 = FCLib.fc.ToInt(DirectCast(.cmb検索_振替結果.SelectedItem, FCLib.cComboData).内部キー, True)
                        If -2 = iSel値 Then
                            If c集金代行業者_0基本.en振替結果.不明 = id.売掛入金管理_データ._p自動引落し_振替結果 OrElse c集金代行業者_0基本.en振替結果.振替済み = id.売掛入金管理_データ._p自動引落し_振替結果 Then
                                iRet = False
                            End If
                        ElseIf -3 = iSel値 Then
                            '強制消込セレクト時
                            If c集金代行業者_0基本.en振替結果.振替済み = id.売掛入金管理_データ._p自動引落し_振替結果 AndAlso id.売掛入金管理_データ.自動引落し_強制消込みフラグ Then
                            Else
                                iRet = False
                            End If
                        ElseIf iSel値 <> CInt(id.売掛入金管理_データ._p自動引落し_振替結果) Then
                            iRet = False
                        End If
                    End If
                End If
            End With
        End If
        Return iRet
    End Function
    Public Overrides Sub Display1行分(ByRef cd As c一覧ComboData, id As c一覧表示_データクラス)
        MyBase.Display1行分(cd, id)

        ' The row key is replaced with the billing history update key, which is the value
        ' クライアントForm_一覧リストClick stores.
        cd.内部キー = id.内部キー_請求履歴TBL_更新キー

        '一覧内容の設定
        Call 行データ作成_一覧設定(cd, id)

        If id.売掛入金管理_データ Is Nothing Then
        Else
            ' Each drawn row adds its amounts into the eight totals, and every label is rewritten.
            ' After the last row the labels show the grand totals of the filtered rows.
            Dim i As Int32
            m合計金額List(0) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.当月時点_未収分累計)
            m合計金額List(1) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.合計_前月繰越し分)

            m合計金額List(2) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.当月請求金額_保険内)
            m合計金額List(3) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.当月請求金額_保険外)
            m合計金額List(4) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.当月調整金額1)
            m合計金額List(5) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.合計_当月請求金額)

            m合計金額List(6) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.合計_回収済み金額)
            m合計金額List(7) += FCLib.mAdo.Null2Int(id.売掛入金管理_データ.合計_次月繰越し分)

            For i = 0 To mLbl合計List.Length - 1
                ' Only the unpaid cumulative total turns red when positive; all other totals stay
                ' black.
                If 0 = i AndAlso 0 < m合計金額List(i) Then
                    mLbl合計List(i).ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
                Else
                    mLbl合計List(i).ForeColor = Drawing.Color.Black
                End If

                mLbl合計List(i).Text = editKingaku(m合計金額List(i), 10)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Pads on the left with len spaces, prefixes "\" and takes the rightmost len characters,
    ''' giving right alignment. For example, 12345 becomes "   \12,345" for len 10, and 12345678
    ''' becomes "12,345,678", losing the "\" to truncation.
    ''' </summary>
    Private Function editKingaku(value As Int32, len As Int32) As String
        value = FCLib.mAdo.Null2Int(value)
        Return Right(FCLib.fc.s文字関係.RepeatString(len, " ") & "\" & Format(value, "##,##0"), len)
    End Function
    ''' <summary>
    ''' The button column toggles with an unselected state whose caption is "0円".
    ''' </summary>
    Private Sub クライアントForm_MyRequestボタン情報初期化(ByVal cmbButton As MyComboButton, データ絶対位置_Index As Int32, ByVal カラムIndex As Integer)
        Dim o As cV4_データ_売掛入金 = 表示データリスト(データ絶対位置_Index).売掛入金管理_データ
        With cmbButton
            ._MyIsクリックのトグル条件に非選択状態あり = True
            ._My非選択時_文字列 = "0円"
        End With
    End Sub
    ''' <summary>
    ''' The button caption is the user's name.
    ''' </summary>
    Private Sub クライアントForm_MyRequestボタン値(ByRef value As Object, データ絶対位置_Index As Int32, ByVal カラムIndex As Integer, ByVal ctl As Windows.Forms.Control)
        Dim id As c一覧表示_データクラス = 表示データリスト(データ絶対位置_Index)
        value = id.利用者キャッシュデータ.simei
    End Sub
    ''' <summary>
    ''' Double-click opens the same amount dialog as the row button, with column -1.
    ''' </summary>
    Private Sub クライアントForm_MyListDoubleClick(Index As Integer, ByRef obj As c一覧ComboData)
        Dim isCancel As Boolean = False
        クライアントForm_MyButtonClick(Nothing, Index, New FCLib.cComboData("", ""), -1)
    End Sub
    Private Sub クライアントForm_MyListClick(ByVal データ絶対位置_Index As Int32, ByRef obj As c一覧ComboData)
        Dim oData As c一覧表示_データクラス
        oData = 表示データリスト(データ絶対位置_Index)
        ' Updates the shared selected user, so other screens and reloads select this user.
        mFirstCare_共通情報.Selected利用者Key = oData.売掛入金管理_データ.FK_利用者 '同じ利用者がいる場合同じようになる
    End Sub

    Private Sub クライアントForm_MyButtonClicking(sender As MyComboButton, i絶対位置_Index As Int32, cd As FCLib.cComboData, カラムidx As Integer, ByRef isCancel As Boolean)
    End Sub
    ''' <summary>
    ''' Opens the amount dialog for the row's record, redraws that row, selects the user in the user
    ''' list, then reloads everything. The dialog path has already saved, so the flag ends False.
    ''' </summary>
    Private Sub クライアントForm_MyButtonClick(ByVal sender As Object, データ絶対位置_Index As Int32, ByVal cd As FCLib.cComboData, ByVal カラムIndex As Integer)
        Dim id As c一覧表示_データクラス = 表示データリスト(データ絶対位置_Index)
        Dim o支払方法 As cV4_データ_売掛入金.en支払い方法
        Dim o As cV4_データ_売掛入金 = id.売掛入金管理_データ

        o支払方法 = o._p支払い方法

        Dim oResult As DialogResult = setダイアログ売掛入金管理金額設定(o)
        set更新情報(o, データ絶対位置_Index)

        m利用者リスト.s_利用者リスト_行を選択(o.FK_利用者)

        Dim b保存メッセージ As Boolean = IsUpdate
        Me.一覧表示データ_読み直し()
        IsUpdate = b保存メッセージ
        IsUpdate = False
    End Sub
    ''' <summary>
    ''' The user's records across months are fetched, and the entries just before and after the
    ''' edited month are given to the dialog so that carry-over on both sides can be shown.
    ''' </summary>
    Private Function setダイアログ売掛入金管理金額設定(i売掛入金データ As cV4_データ_売掛入金) As DialogResult
        Dim oDlg As New dlg利用者請求_売掛入金管理金額設定()
        With oDlg : .売掛入金データ = i売掛入金データ
            Dim oRiyosyaAllList = cV4_データ_売掛入金.Get利用者指定_売掛入金データ_リスト(Me.m全利用者_売掛入金データ_リスト, .売掛入金データ.FK_利用者)
            For i1 As Integer = 0 To oRiyosyaAllList.Count
                Dim oD As cV4_データ_売掛入金 = oRiyosyaAllList(i1)
                If oD.対象年月 = .売掛入金データ.対象年月 Then
                    '繰越分も対象にするために前後が必要
                    If 0 < i1 Then
                        .前月分_売掛入金データ = oRiyosyaAllList(i1 - 1)
                    End If
                    If i1 + 1 < oRiyosyaAllList.Count Then
                        .翌月分_売掛入金データ = oRiyosyaAllList(i1 + 1)
                    End If
                    Exit For
                End If
            Next
            ' Cancel returns at once, leaving state, dirty flags and totals untouched.
            If .ShowDialog(Me.クライアントForm) = Windows.Forms.DialogResult.Cancel Then Return DialogResult.Cancel
            ' Records that are exported, reconciled or moved back from reconciled keep their
            ' state, so export and import still recognise them; any other record is marked as
            ' changed on this screen.
            If i売掛入金データ._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報出力済み OrElse i売掛入金データ._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報消し込み済み Then
            ElseIf i売掛入金データ._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報消し込み済みから出力済みへ変更 Then
            Else
                i売掛入金データ._p状態 = cV4_データ_売掛入金.en状態.売掛入金管理画面で変更
            End If
            i売掛入金データ.Is更新あり = True
            Me.IsUpdate = True

            '再計算
            If 0 < i売掛入金データ._p支払い方法_次月繰越分 Then
                Dim oNext As cV4_データ_売掛入金 = cV4_データ_売掛入金.Set前月からの繰越し分による翌月データ(i売掛入金データ)
                Dim oNextAlready As cV4_データ_売掛入金 = cV4_データ_売掛入金.Insertデータが存在しないときだけ(Me.m全利用者_売掛入金データ_リスト, oNext)
                If oNextAlready.Is新規作成 Then
                    '新規作成した場合
                    oNextAlready.ログ設定("翌月繰越しとして自動生成")
                End If
            End If
            ' Carry-over is recalculated for all users after the edit and before saving, so saved
            ' amounts include the change.
            Call cV4_データ_売掛入金.Calc利用者指定_前月_次月繰越分と保留分(m全利用者_売掛入金データ_リスト, "", Nothing)

            ' The save-confirmation setting is switched off only around this automatic save and
            ' then restored to its previous value.
            Dim b保存メッセージ As Boolean = FCLib.PropIni.Is保存確認メッセージなし
            FCLib.PropIni.Is保存確認メッセージなし = True
            Click_保存ボタン(Me.クライアントForm.btn保存, EventArgs.Empty)
            FCLib.PropIni.Is保存確認メッセージなし = b保存メッセージ

        End With
        Return DialogResult.OK
    End Function
    ''' <summary>
    ''' Redraws one row in place at its absolute index, without a full reload.
    ''' </summary>
    Private Sub set更新情報(ByVal iData As cV4_データ_売掛入金, ByVal データ絶対位置_Index As Int32)
        Me.IsUpdate = True

        Dim id As c一覧表示_データクラス = 表示データリスト(データ絶対位置_Index)
        Dim cd As New c一覧ComboData(False, "", "  ", id.利用者キャッシュデータ.PK_Key)
        cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)
        Call 行データ作成_一覧設定(cd, id)
        クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.ListUpd(cd, データ絶対位置_Index)
        クライアントForm.My一覧SelectListコントロール付き1.My一覧SelectList1.Refresh()

    End Sub

    ''' <summary>
    ''' Builds the display cells for one row. The first cell is the first character (two for the
    ''' unset case) of the matching legend label, in that label's colour, and gray when updates are
    ''' suppressed.
    ''' </summary>
    Private Sub 行データ作成_一覧設定(ByRef cd As c一覧ComboData, ByVal id As c一覧表示_データクラス)
        Dim bp1 As Drawing.Color
        Dim bp黒 As Drawing.Color = Drawing.Color.Black
        Dim s1 As String = ""
        Dim X1, X2, X3, X4, X5, X6, X7, X8, X9, X11, X13, X14, data幅 As Int32
        Dim data幅_右寄せ As Int32
        data幅 = 5
        Dim data幅_金額 As Int32 = 10
        With id
            cd.表示テキスト情報 = New List(Of FCLib.cComboData.ComboTextItem)

            Dim o売掛入金管理_データ As cV4_データ_売掛入金 = id.売掛入金管理_データ

            With o売掛入金管理_データ
                bp1 = Drawing.Color.Black
                If cV4_データ_売掛入金.en支払い方法.口座自動引落 = ._p支払い方法 Then
                    bp1 = Me.クライアントForm.lblコメント_自動引落し.ForeColor
                    s1 = Mid(Me.クライアントForm.lblコメント_自動引落し.Text, 1, 1)
                ElseIf cV4_データ_売掛入金.en支払い方法.現金集金 = ._p支払い方法 Then
                    bp1 = Me.クライアントForm.lblコメント_現金集金.ForeColor
                    s1 = Mid(Me.クライアントForm.lblコメント_現金集金.Text, 1, 1)
                ElseIf cV4_データ_売掛入金.en支払い方法.指定口座振込 = ._p支払い方法 Then
                    bp1 = Me.クライアントForm.lblコメント_口座振込.ForeColor
                    s1 = Mid(Me.クライアントForm.lblコメント_口座振込.Text, 1, 1)
                ElseIf cV4_データ_売掛入金.en支払い方法.その他 = ._p支払い方法 Then
                    bp1 = Me.クライアントForm.lblコメント_その他.ForeColor
                    s1 = Mid(Me.クライアントForm.lblコメント_その他.Text, 1, 1)
                Else '未設定はすぐに設定を促して確認させる
                    bp1 = Me.クライアントForm.lblコメント_未設定.ForeColor
                    s1 = Mid(Me.クライアントForm.lblコメント_未設定.Text, 1, 2)
                End If
                data幅 = 2
                If .更新抑止フラグ Then
                    bp1 = Drawing.Color.Gray
                End If
            End With
            Create表示項目(cd, s1, data幅, bp1, False, False, 9)

            ' Amount cells end 66 pixels left of their heading's right edge. For example, a
            ' heading at Left 100 with Width 90 puts its cell at 124.
            data幅_右寄せ = 66

            '一覧表示を設定
            X1 = Me.クライアントForm.Label4.Left + 5
            X2 = Me.クライアントForm.Label8.Left + Me.クライアントForm.Label8.Width - data幅_右寄せ
            X3 = Me.クライアントForm.Label7.Left + Me.クライアントForm.Label7.Width - data幅_右寄せ
            X4 = Me.クライアントForm.Label13.Left + Me.クライアントForm.Label13.Width - data幅_右寄せ
            X5 = Me.クライアントForm.Label6.Left + Me.クライアントForm.Label6.Width - data幅_右寄せ
            X7 = Me.クライアントForm.Label15.Left + Me.クライアントForm.Label15.Width - data幅_右寄せ
            X8 = Me.クライアントForm.Label9.Left + Me.クライアントForm.Label9.Width - data幅_右寄せ
            X9 = Me.クライアントForm.Label10.Left + Me.クライアントForm.Label10.Width - data幅_右寄せ
            X11 = Me.クライアントForm.Label1.Left + Me.クライアントForm.Label1.Width - data幅_右寄せ
            X14 = Me.クライアントForm.Label2.Left + 0

            X6 = Me.クライアントForm.Label11.Left + 2
            X13 = Me.クライアントForm.Label14.Left + 0
            Dim s氏名 As String = .利用者キャッシュデータ.simei

            data幅 = X1
            bp1 = bp黒
            ' The unpaid cumulative amount is drawn in the same red as its total label when
            ' positive.
            Dim i1 As Int32 = o売掛入金管理_データ.当月時点_未収分累計
            If 0 < i1 Then
                bp1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
            End If
            Create表示項目(cd, editKingaku(i1, data幅_金額), X2, bp1, False, False, 9)

            Create表示項目(cd, editKingaku(o売掛入金管理_データ._p支払い方法_前月繰越分, data幅_金額), X3, bp黒, False, False, 9)
            Create表示項目(cd, editKingaku(o売掛入金管理_データ.当月請求金額_保険内, data幅_金額), X4, bp黒, False, False, 9)
            Create表示項目(cd, editKingaku(o売掛入金管理_データ.当月請求金額_保険外, data幅_金額), X5, bp黒, False, False, 9)
            Create表示項目(cd, editKingaku(o売掛入金管理_データ.当月調整金額1, data幅_金額), X7, bp黒, False, False, 9)

            bp1 = bp黒
            i1 = o売掛入金管理_データ._p当月_請求金額
            Create表示項目(cd, editKingaku(i1, data幅_金額), X8, bp黒, False, False, 9)

            Create表示項目(cd, editKingaku(o売掛入金管理_データ._p支払い方法_回収済み金額, data幅_金額), X9, bp黒, False, False, 9)
            Create表示項目(cd, editKingaku(o売掛入金管理_データ._p支払い方法_次月繰越分, data幅_金額), X11, bp黒, False, False, 9)

            ' State text and colour come from the record, the same source the state filter uses.
            o売掛入金管理_データ.Get状態_画面と印刷用_表示色も含む(s1, bp1)
            Create表示項目(cd, s1, X14, bp1, False, False, 9)

            bp1 = bp黒
            s1 = o売掛入金管理_データ._p振替結果_画面と印刷用
            ' The transfer result is red unless its text contains "振替済", "待" or "-".
            If 0 < InStr(s1, "振替済") OrElse 0 < InStr(s1, "待") OrElse 0 < InStr(s1, "-") Then
            Else
                bp1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer)) '赤
            End If
            Create表示項目(cd, s1, X6, bp1, False, False, 9)

            ' Remarks are cut to 16 half-width characters to fit the column.
            s1 = FCLib.fc.s文字関係.Mid_半角文字数指定(o売掛入金管理_データ.備考, 16, True)
            Create表示項目(cd, s1, X13, bp黒, False, False, 9)

        End With
    End Sub
#End Region
#Region "自動引落し作成 振替依頼情報出力Click"
    ''' <summary>
    ''' Writes the transfer request file. The company's auto-debit settings must pass first, and
    ''' pending edits are saved first, with cancel aborting. A provisional writer is created only to
    ''' validate customer numbers.
    ''' </summary>
    Private Sub クライアントForm_btn振替依頼情報出力Click(sender As Object, e As EventArgs)
        Dim b認証OK As Boolean = cV4_データ_売掛入金.Check自社_自動引落し情報(mCashManager.mJisyaJoho)
        Dim oWriter業者 As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, #1/1/2000#, False)
        If Not b認証OK Then
        Else
            If IsUpdate Then
                Click_保存ボタン(Nothing, Nothing)
                If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存 Then
                    reset更新あり(True)
                Else
                    'キャンセル
                    Exit Sub
                End If
            End If

            #Region "出力対象者を決定/作成"
            '「引落中」の利用者も同時に出力する
            Dim b_処理中データも出力するのかな As Boolean = False
            ' Records already in the exported state are always written again together with the new
            ' ones.
            b_処理中データも出力するのかな = True

            Dim oマイナス引き落としが対象者_リスト As New List(Of cV4_データ_売掛入金)
            Dim o引落しせず予定者_リスト As New List(Of cV4_データ_売掛入金)
            Dim o引落し開始前者_リスト As New List(Of cV4_データ_売掛入金)
            Dim o引落し情報未設定者_リスト As New List(Of cV4_データ_売掛入金)
            Dim s支払い方法_自動引落し_チェックエラー_サマリ As New List(Of String)
            m引落し情報作成済みデータ_リスト.Clear()
            For Each oData1 As c一覧表示_データクラス In Me.m全利用者_一覧リスト

                ' Users are classified in order: not auto-debit for the record (skipped), transfer
                ' start date after the month, per-month method not auto-debit, negative bill,
                ' skip-required-check flag, invalid customer number, then state.
                If oData1.売掛入金管理_データ._p支払い方法 <> cV4_データ_売掛入金.en支払い方法.口座自動引落 Then Continue For

                If FCLib.fc.d日付関係.西暦YM_Int(Me.m対象年月1日) < FCLib.fc.d日付関係.西暦YM_Int(oData1.利用者キャッシュデータ.口座振替_開始日) Then
                    'まだ開始時期ではない
                    o引落し開始前者_リスト.Add(oData1.売掛入金管理_データ)
                Else

                    Dim oData1_請求履歴 As cCashRiyosya = mCashManager.Get利用者情報(oData1.売掛入金管理_データ.FK_利用者)
                    If oData1_請求履歴._p支払い方法(FCLib.fc.d日付関係.西暦YM_Int(Me.m対象年月1日)) <> cV4_データ_売掛入金.en支払い方法.口座自動引落.ToString Then
                        '該当月に引落しせず
                        o引落しせず予定者_リスト.Add(oData1.売掛入金管理_データ)
                    Else
                        If 0 > oData1.売掛入金管理_データ._p当月_請求金額 Then
                            'マイナスは引き落とせないので、返金等へ
                            oマイナス引き落としが対象者_リスト.Add(oData1.売掛入金管理_データ)
                        Else
                            ' Users flagged to skip the required-field check are never exported;
                            ' those with a positive bill are listed so the operator can decide
                            ' whether to continue.
                            If oData1.売掛入金管理_データ._p引落し必須項目チェックなし Then
                                If 0 < oData1.売掛入金管理_データ._p当月_請求金額 Then
                                    o引落し情報未設定者_リスト.Add(oData1.売掛入金管理_データ)
                                End If
                                Continue For
                            End If
                            Dim s顧客番号初期化 As String = oWriter業者.Check利用者基本_顧客番号(oData1.利用者キャッシュデータ.顧客番号)
                            If "" <> s顧客番号初期化 Then
                                ' The writer's input prompts are rephrased as statements before
                                ' being collected.
                                s顧客番号初期化 = Replace(s顧客番号初期化, "を入力してください", "が未入力です")
                                s顧客番号初期化 = Replace(s顧客番号初期化, "で入力してください", "ではありません")
                                s支払い方法_自動引落し_チェックエラー_サマリ.Add(String.Format("【{0}】さん {1}", oData1.利用者キャッシュデータ.simei, s顧客番号初期化))
                                Continue For
                            End If

                            ' New or screen-edited records are exported only with a positive bill;
                            ' already exported records are re-exported whatever the amount.
                            If oData1.売掛入金管理_データ._p状態 = cV4_データ_売掛入金.en状態.利用者請求書から作成済み _
                                OrElse oData1.売掛入金管理_データ._p状態 = cV4_データ_売掛入金.en状態.売掛入金管理画面で変更 Then
                                If 0 < oData1.売掛入金管理_データ._p当月_請求金額 Then
                                    m引落し情報作成済みデータ_リスト.Add(oData1.売掛入金管理_データ)
                                End If
                            ElseIf b_処理中データも出力するのかな AndAlso oData1.売掛入金管理_データ._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報出力済み Then
                                m引落し情報作成済みデータ_リスト.Add(oData1.売掛入金管理_データ)
                            End If
                        End If
                    End If
                End If
            Next
            #End Region

            #Region " メッセージ表示"
            If 0 < o引落し情報未設定者_リスト.Count Then
                Dim sMsg As String = "口座自動引落し情報が未設定の利用者が存在します。"
                Dim i1 As Int32 = 0
                Dim iMsgData件数 As Int32 = 9
                ' Shows up to ten names (indices 0 to 9). After the loop i1 is one past the last
                ' index shown, so 14 entries give 10 names and "...他 4 名", while 10 or fewer add
                ' no extra line.
                For i1 = 0 To Math.Min(o引落し情報未設定者_リスト.Count - 1, iMsgData件数)
                    sMsg = sMsg & vbCr & " 【" & o引落し情報未設定者_リスト(i1).氏名 & "】さん"
                Next
                If i1 < o引落し情報未設定者_リスト.Count Then
                    sMsg = sMsg & vbCr & "　　...他 " & o引落し情報未設定者_リスト.Count - i1 & " 名"
                End If
                sMsg &= vbCr & vbCr & "このまま続行しますか？"
                ' Answering No abandons the export before any file is written.
                If MsgBox(sMsg, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Exit Sub
                End If
            End If

            If 0 < s支払い方法_自動引落し_チェックエラー_サマリ.Count Then
                Dim sMsg As String = "口座自動引落し情報が不正です。"
                Dim i1 As Int32 = 0
                Dim iMsgData件数 As Int32 = 9
                For i1 = 0 To Math.Min(s支払い方法_自動引落し_チェックエラー_サマリ.Count - 1, iMsgData件数)
                    sMsg = sMsg & vbCr & s支払い方法_自動引落し_チェックエラー_サマリ(i1)
                Next
                If i1 < s支払い方法_自動引落し_チェックエラー_サマリ.Count Then
                    sMsg = sMsg & vbCr & "　　...他 " & s支払い方法_自動引落し_チェックエラー_サマリ.Count - i1 & " 名"
                End If
                MsgBox(sMsg)
                ' Invalid customer numbers stop the export unless Shift is held when the message
                ' closes.
                If My.Computer.Keyboard.ShiftKeyDown Then
                Else
                    Exit Sub
                End If
            End If

            If 0 < o引落し開始前者_リスト.Count Then
                Dim sMsg As String = "口座振替開始日前なので、" & o引落し開始前者_リスト.Count & " 名の利用者を除外しました。"
                Dim i1 As Int32 = 0
                Dim iMsgData件数 As Int32 = 9
                For i1 = 0 To Math.Min(o引落し開始前者_リスト.Count - 1, iMsgData件数)
                    Dim sTime As String = FCLib.fc.d日付関係.和暦YM(mCashManager.Get利用者情報(o引落し開始前者_リスト(i1).FK_利用者).口座振替_開始日, False)
                    sMsg = sMsg & vbCr & (i1 + 1) & "." & o引落し開始前者_リスト(i1).氏名 & " さま・・・" & sTime & " から"
                Next
                If i1 < o引落し開始前者_リスト.Count Then
                    sMsg = sMsg & vbCr & "　　...他 " & o引落し開始前者_リスト.Count - i1 & " 名"
                End If
                MsgBox(sMsg, MsgBoxStyle.Exclamation)
            End If
            If 0 < oマイナス引き落としが対象者_リスト.Count Then
                Dim sMsg As String = "引落し金額がマイナスなので、" & oマイナス引き落としが対象者_リスト.Count & " 名の利用者を除外しました。"
                Dim i1 As Int32 = 0
                Dim iMsgData件数 As Int32 = 9
                For i1 = 0 To Math.Min(oマイナス引き落としが対象者_リスト.Count - 1, iMsgData件数)
                    Dim s金額 As String = String.Format("{0:C}", oマイナス引き落としが対象者_リスト(i1)._p当月_請求金額)
                    sMsg = sMsg & vbCr & (i1 + 1) & "." & oマイナス引き落としが対象者_リスト(i1).氏名 & " さま・・・ " & s金額
                Next
                If i1 < oマイナス引き落としが対象者_リスト.Count Then
                    sMsg = sMsg & vbCr & "　　...他 " & oマイナス引き落としが対象者_リスト.Count - i1 & " 名"
                End If
                MsgBox(sMsg, MsgBoxStyle.Exclamation)
            End If
            If 0 < o引落しせず予定者_リスト.Count Then
                Dim sMsg As String = "利用者情報で支払い方法が「自動引落し」以外だったので、" & o引落しせず予定者_リスト.Count & " 名の利用者を除外しました。"
                Dim i1 As Int32 = 0
                Dim iMsgData件数 As Int32 = 9
                For i1 = 0 To Math.Min(o引落しせず予定者_リスト.Count - 1, iMsgData件数)
                    Dim s支払い方法 As String = mCashManager.Get利用者情報(o引落しせず予定者_リスト(i1).FK_利用者)._p支払い方法(FCLib.fc.d日付関係.西暦YM_Int(Me.m対象年月1日))
                    sMsg = sMsg & vbCr & (i1 + 1) & "." & o引落しせず予定者_リスト(i1).氏名 & " さま・・・「" & s支払い方法 & "」"
                Next
                If i1 < o引落しせず予定者_リスト.Count Then
                    sMsg = sMsg & vbCr & "　　...他 " & o引落しせず予定者_リスト.Count - i1 & " 名"
                End If
                MsgBox(sMsg, MsgBoxStyle.Exclamation)
            End If
            #End Region

            If 0 = m引落し情報作成済みデータ_リスト.Count Then
                MsgBox(FCLib.fc.d日付関係.和暦YM(Me.m対象年月1日, False) & "分の引落しデータがありません。")
            Else
                ' The record date starts one month after the target month, or two when the
                ' company's month setting is 1. A transfer day setting of 30 keeps that date, a
                ' fixed-day writer sets its day, and otherwise the operator picks the date, with
                ' cancel aborting.
                Dim iレコード作成日 As Date = FCLib.fc.d日付関係.翌月または前月(Me.m対象年月1日, 1)
                If 1 = FCLib.fc.ToInt(mCashManager.mJisyaJoho.振替月_区分, False) Then
                    iレコード作成日 = FCLib.fc.d日付関係.翌月または前月(iレコード作成日, 1)
                End If
                If 30 = mCashManager.mJisyaJoho.振替日 Then
                ElseIf oWriter業者._pIs振替日は固定 Then
                    iレコード作成日 = FCLib.fc.d日付関係.西暦YMD_Date日指定(iレコード作成日, mCashManager.mJisyaJoho.振替日)
                Else
                    Dim oDlg初期化 = New dlg売掛入金データ_振替日設定
                    oDlg初期化.選択済み_振替日 = iレコード作成日
                    If oDlg初期化.ShowDialog(Me.クライアントForm) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                    iレコード作成日 = oDlg初期化.選択済み_振替日
                End If

                ' The writer is recreated with the final record date, which the file name and
                ' content depend on.
                oWriter業者 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, iレコード作成日, False)

                Dim s振替依頼情報出力_Save先_Fullpath As String = ""
                s振替依頼情報出力_Save先_Fullpath = oWriter業者.f_Make振替結果出力用Textファイル名()
                Dim s拡張子 As String = oWriter業者._pIs振替結果出力用Textファイルのデフォルト拡張子
                ' The extension is everything after the first "." in the suggested name; without a
                ' dot the writer's default extension is used.
                If 0 < InStr(s振替依頼情報出力_Save先_Fullpath, ".") Then
                    s拡張子 = Mid(s振替依頼情報出力_Save先_Fullpath, InStr(s振替依頼情報出力_Save先_Fullpath, ".") + 1)
                End If

                With Me.クライアントForm.SaveFileDialog1
                    .Title = "振替依頼情報を出力するフォルダとファイル名を指定してください。"
                    .CheckPathExists = True
                    ' An empty or missing export folder falls back to the desktop, and the
                    ' fallback is stored in the settings.
                    If FCLib.PropIni.売掛入金管理_自動引落しText書出しフォルダ名 = "" Then
                        MsgBox("出力する場所は、「デスクトップ」を指定しました")
                        FCLib.PropIni.売掛入金管理_自動引落しText書出しフォルダ名 = FCLib.fc.fファイル関係.デスクトップ_フォルダ名取得()
                    ElseIf Not FCLib.fc.fファイル関係.Isフォルダが存在(FCLib.PropIni.売掛入金管理_自動引落しText書出しフォルダ名) Then
                        MsgBox("出力するフォルダが存在しないので、「デスクトップ」を指定しました")
                        FCLib.PropIni.売掛入金管理_自動引落しText書出しフォルダ名 = FCLib.fc.fファイル関係.デスクトップ_フォルダ名取得()
                    End If
                    .InitialDirectory = FCLib.PropIni.売掛入金管理_自動引落しText書出しフォルダ名
                    If "" = s拡張子 Then
                        .Filter = "全てのファイル(*.*)|*.*"
                    Else
                        .Filter = "振替依頼情報テキストデータ(*." & s拡張子 & ")|*." & s拡張子 & ""
                    End If
                    .FileName = s振替依頼情報出力_Save先_Fullpath
                    Dim b振替結果出力用Textファイル名 As Boolean = False
                    ' The dialog repeats until the writer accepts the chosen name; cancel leaves
                    ' without writing. The chosen folder is remembered for the next export.
                    While False = b振替結果出力用Textファイル名
                        If .ShowDialog() = DialogResult.OK Then
                            s振替依頼情報出力_Save先_Fullpath = .FileName
                            b振替結果出力用Textファイル名 = oWriter業者.f_Verify振替結果出力用Textファイル名(s振替依頼情報出力_Save先_Fullpath)
                            If False = b振替結果出力用Textファイル名 Then Continue While
                            If 0 < InStrRev(.FileName, "\") Then
                                FCLib.PropIni.売掛入金管理_自動引落しText書出しフォルダ名 = Mid(.FileName, 1, InStrRev(.FileName, "\") - 1)
                            End If
                        Else
                            Exit Sub
                        End If
                    End While
                End With
                ' The database states are changed under a locked update only after the file was
                ' written. In memory, only the records the update confirmed are switched to
                ' exported, and a count mismatch is reported.
                If cV4_データ_売掛入金.Write口座振替用テキストデータ(m引落し情報作成済みデータ_リスト, iレコード作成日, s振替依頼情報出力_Save先_Fullpath) Then
                    '口座振替用データファイル作成完了
                    If FCLib.fc.AdoObj_Upd.LockありのDB更新(New FCLib.cAdo.updateProc(AddressOf dbUpdate振替情報出力済み)) Then

                        For Each oData As cV4_データ_売掛入金 In m振替依頼情報出力済みデータ_リスト : oData._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報出力済み
                        Next
                        If m引落し情報作成済みデータ_リスト.Count <> m振替依頼情報出力済みデータ_リスト.Count Then
                            MsgBox(m引落し情報作成済みデータ_リスト.Count & "件に対し、" & m振替依頼情報出力済みデータ_リスト.Count & "件を出力しました")
                        End If
                        Try
                            ' A copy of the exported file goes into a log folder beside the
                            ' executable, named 依頼用_ plus today's date, then -2, -3 and so on
                            ' while the name is taken. Copy errors are only reported.
                            Dim sログファイル出力先Path As String = FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("売掛入金管理ログ")
                            If False = FCLib.fc.fファイル関係.Isフォルダが存在(sログファイル出力先Path) Then FCLib.fc.fファイル関係.フォルダを作成(sログファイル出力先Path)

                            Dim s保存先Path As String = ""
                            Dim i連続 As Int32 = 1
                            Dim s作成する複写フォルダ名 As String
                            Do
                                s作成する複写フォルダ名 = "\依頼用_" & FCLib.fc.d日付関係.__西暦YYYYMMDD_内部用(FCLib.fc.d日付関係.当日(False))
                                If "" = s保存先Path Then
                                    s保存先Path = sログファイル出力先Path & s作成する複写フォルダ名
                                Else
                                    i連続 += 1
                                    s保存先Path = sログファイル出力先Path & s作成する複写フォルダ名 & "-" & i連続
                                End If
                            Loop While FCLib.fc.fファイル関係.Isフォルダが存在(s保存先Path)
                            FCLib.fc.fファイル関係.フォルダを作成(s保存先Path)

                            FCLib.fc.fファイル関係.ファイルを複写(s振替依頼情報出力_Save先_Fullpath, s保存先Path & Mid(s振替依頼情報出力_Save先_Fullpath, InStrRev(s振替依頼情報出力_Save先_Fullpath, "\")))
                        Catch ex As Exception
                            MsgBox("ログファイル書き込みエラーです - " & ex.Message)
                        End Try
                        ' Success reloads and returns; any earlier failure falls through to the
                        ' generic error message.
                        Me.Reload画面上のリスト(True)
                        Exit Sub

                    End If
                End If
                MsgBox("問題が発生し、処理が完了できませんでした")
            End If
        End If
    End Sub

#End Region
#Region "振替結果からの更新クリック"
    ''' <summary>
    ''' Reads a transfer result file and reconciles the month's exported records. Settings are
    ''' checked and pending edits saved first.
    ''' </summary>
    Private Sub クライアントForm_btn振替結果情報取得Click(sender As Object, e As EventArgs)
        Dim b取消ボタン押下 As Boolean
        If Not cV4_データ_売掛入金.Check自社_自動引落し情報(mCashManager.mJisyaJoho) Then
            Exit Sub
        End If

        If IsUpdate Then
            Click_保存ボタン(Nothing, Nothing)
            If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存 Then
                reset更新あり(True)
            Else
                'キャンセル
                Exit Sub
            End If
        End If

        Dim o全データリスト As New List(Of cV4_データ_売掛入金)
        Dim i全データ消し込み済み As Integer = 0
        Me.m引落し情報作成済みデータ_リスト.Clear()
        ' All rows of the month are passed to the reader. Only exported or reverted records with a
        ' positive bill count as expected; already reconciled ones are counted to choose the
        ' message when nothing is expected.
        For Each o一覧データ As c一覧表示_データクラス In Me.m全利用者_一覧リスト
            o全データリスト.Add(o一覧データ.売掛入金管理_データ)
            If o一覧データ.売掛入金管理_データ._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報出力済み _
                OrElse o一覧データ.売掛入金管理_データ._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報消し込み済みから出力済みへ変更 Then
                If 0 < o一覧データ.売掛入金管理_データ._p当月_請求金額 Then
                    Me.m引落し情報作成済みデータ_リスト.Add(o一覧データ.売掛入金管理_データ)
                End If
            ElseIf o一覧データ.売掛入金管理_データ._p状態 = cV4_データ_売掛入金.en状態.振替依頼情報消し込み済み Then
                i全データ消し込み済み += 1
            End If
        Next

        If 0 = Me.m引落し情報作成済みデータ_リスト.Count Then
            If 0 < i全データ消し込み済み Then
                MsgBox(FCLib.fc.d日付関係.和暦YM(Me.m対象年月1日, False) & "分は、全員が口座振替えの消込み処理済みです")
            Else
                MsgBox(FCLib.fc.d日付関係.和暦YM(Me.m対象年月1日, False) & "分の振替依頼出力済み情報がありません")
            End If
        Else
            Dim s読み込み_TextファイルPath As String = ""

            ' The writer is created without a record date here, only to get the default result
            ' file name.
            Dim oWriter業者 As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, Nothing, False)
            With Me.クライアントForm.OpenFileDialog1
                .Title = "口座振替消込みテキストファイル名を指定してください。"
                .CheckPathExists = False
                .InitialDirectory = FCLib.PropIni.売掛入金管理_自動引落しText書出しフォルダ名
                Dim s振替結果_Text拡張子 As String = oWriter業者._pデフォルト_消込み用Textのファイル名
                Dim s任意の拡張子 As String = ".txt"
                ' The filter extension is taken from the last "." of the default name, or ".txt"
                ' when it has none.
                If 0 < InStrRev(s振替結果_Text拡張子, ".") Then s任意の拡張子 = Mid(s振替結果_Text拡張子, InStrRev(s振替結果_Text拡張子, "."))
                s任意の拡張子 = "*" & s任意の拡張子
                .Filter = "口座振替消込みテキストデータ(" & s任意の拡張子 & ")|" & s任意の拡張子 & "|全てのファイル(*.*)|*.*"
                .FileName = s振替結果_Text拡張子
                If .ShowDialog = DialogResult.OK Then
                    s読み込み_TextファイルPath = .FileName
                Else
                    Exit Sub
                End If
            End With

            ' Files created six or more calendar months ago are refused. DateDiff counts month
            ' boundaries, so a file from six months back is rejected even if fewer than six full
            ' months have passed.
            If FCLib.fc.fファイル関係.Isファイルが存在(s読み込み_TextファイルPath) Then
                Dim d作成日 As Date = FCLib.fc.fファイル関係.ファイルの作成日を取得(s読み込み_TextファイルPath)
                Dim iDiffMotu月前 As Long = DateDiff(DateInterval.Month, d作成日, FCLib.fc.d日付関係.当日(False))
                If 6 <= iDiffMotu月前 Then
                    MsgBox("消込み用テキストファイルは、かなり古い時期に作成されています。" & vbCr & vbCr & "作成日付：" & FCLib.fc.d日付関係.和暦YMD(d作成日, False) & "(" & iDiffMotu月前 & " ヶ月前)" & vbCr & vbCr & "ファイルを再指定して下さい。", MsgBoxStyle.Exclamation)
                    Exit Sub
                End If
            End If


            Dim o消込み済みリスト As List(Of cV4_データ_売掛入金) = Nothing
            ' The reader is given the month number, all of the month's records and the file, and
            ' returns the reconciled records plus whether the operator cancelled.
            If cV4_データ_売掛入金.Read口座振替消し込み用テキストデータ(FCLib.fc.d日付関係.西暦M_Int(Me.m対象年月1日), o全データリスト, s読み込み_TextファイルPath, o消込み済みリスト, b取消ボタン押下) Then

                Dim s消込み済みメッセージ As String = ""
                Dim i消込み済み As Int32 = -1
                ' Lists up to eleven names; when a twelfth exists it stops with the rest counted,
                ' so 15 reconciled records give 11 names and "... 他4 名".
                For Each o消込み済み As cV4_データ_売掛入金 In o消込み済みリスト
                    i消込み済み += 1
                    If 10 < i消込み済み Then
                        s消込み済みメッセージ &= vbCr & "　　　... 他" & o消込み済みリスト.Count - i消込み済み & " 名"
                        Exit For
                    Else
                        s消込み済みメッセージ &= vbCr & "   " & o消込み済み.氏名 & " さん "
                    End If
                Next
                ' Only when something was reconciled are carry-overs recalculated and the file
                ' copied into a 消込用_ log folder, named the same way as on export.
                If "" <> s消込み済みメッセージ Then
                    MsgBox(o消込み済みリスト.Count & " 名の口座振替消し込みを行ないました。" & vbCr & s消込み済みメッセージ)

                    Call cV4_データ_売掛入金.Calc利用者指定_前月_次月繰越分と保留分(m全利用者_売掛入金データ_リスト, "", Nothing)

                    Try
                        Dim sログファイル出力先Path As String = FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("売掛入金管理ログ")
                        If False = FCLib.fc.fファイル関係.Isフォルダが存在(sログファイル出力先Path) Then FCLib.fc.fファイル関係.フォルダを作成(sログファイル出力先Path)

                        Dim s保存先Path As String = ""
                        Dim i連続 As Int32 = 1
                        Dim s作成する複写フォルダ名 As String
                        Do
                            s作成する複写フォルダ名 = "\消込用_" & FCLib.fc.d日付関係.__西暦YYYYMMDD_内部用(FCLib.fc.d日付関係.当日(False))
                            If "" = s保存先Path Then
                                s保存先Path = sログファイル出力先Path & s作成する複写フォルダ名
                            Else
                                i連続 += 1
                                s保存先Path = sログファイル出力先Path & s作成する複写フォルダ名 & "-" & i連続
                            End If
                        Loop While FCLib.fc.fファイル関係.Isフォルダが存在(s保存先Path)
                        FCLib.fc.fファイル関係.フォルダを作成(s保存先Path)

                        FCLib.fc.fファイル関係.ファイルを複写(s読み込み_TextファイルPath, s保存先Path & Mid(s読み込み_TextファイルPath, InStrRev(s読み込み_TextファイルPath, "\")))
                    Catch ex As Exception
                        MsgBox("ログファイル書き込みエラーです - " & ex.Message)
                    End Try
                End If
                o消込み済みリスト = Nothing

                ' After every successful read, the list is reloaded and both auto-debit checks are
                ' run for this month only.
                Me.Reload画面上のリスト(True)

                Call f_check自動引落し_振替済みも引落し金額不一致(m全利用者_売掛入金データ_リスト, FCLib.fc.d日付関係.西暦YM_Int(Me.m対象年月1日), True)
                Call f_check自動引落し_消込不能(m全利用者_売掛入金データ_リスト, FCLib.fc.d日付関係.西暦YM_Int(Me.m対象年月1日), True)
            Else
                If b取消ボタン押下 Then
                    MsgBox("処理を取り消しました。")
                Else
                    MsgBox("問題が発生し、処理が完了できませんでした")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs inside the locked update from export. It builds a key list from the records to export
    ''' and returns False when that list is empty.
    ''' </summary>
    Private Function dbUpdate振替情報出力済み(adoObj As FCLib.cAdo) As Boolean
        Dim bRET As Boolean = False
        Dim osq As New FCLib.cSqlString
        Dim od1 As cV4_データ_売掛入金
        For Each od1 In Me.m引落し情報作成済みデータ_リスト
            osq.Add(od1.更新キー, True, "'", ",", "")
        Next
        If 0 = osq.List.Length Then
            'データが無い
            Return False
        End If
        Me.m振替依頼情報出力済みデータ_リスト.Clear()
        ' For each matching database row, the 状態 column is set to "2." followed by the exported
        ' state name, and the in-memory record is added to the output list. Keys not found are
        ' skipped, yet True is still returned, so the caller compares counts.
        For Each oDB As FCLib.cAdo In New FCLib.SelectUpdate(cV4_データ_売掛入金._TBL名, osq.Text("更新キー", False, False), adoObj)
            Dim s更新キー As String = oDB.GetString("更新キー")
            For Each o引落し情報作成済みデータ As cV4_データ_売掛入金 In Me.m引落し情報作成済みデータ_リスト
                If o引落し情報作成済みデータ.更新キー = s更新キー Then
                    oDB.SetString("状態", 2 & "." & cV4_データ_売掛入金.en状態.振替依頼情報出力済み.ToString)
                    oDB.Update()
                    Me.m振替依頼情報出力済みデータ_リスト.Add(o引落し情報作成済みデータ)
                    Exit For
                End If
            Next
        Next
        bRET = True

        Return bRET
    End Function

#End Region

    ''' <summary>
    ''' Saves pending edits first, with cancel aborting, then opens the state reset dialog on the
    ''' display rows. On OK, all records are saved, the list is reloaded and carry-overs are
    ''' recalculated.
    ''' </summary>
    Private Sub クライアントForm_btn売掛入金管理_状態のリセットClick(sender As Object, e As EventArgs)
        If IsUpdate Then
            Click_保存ボタン(Nothing, Nothing)
            If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.保存 Then
                reset更新あり(True)
            Else
                Exit Sub
            End If
        End If
        Dim oDlg状態のリセット As New dlg売掛入金データ_状態のリセット
        With oDlg状態のリセット
            .全利用者_売掛入金データ_リスト = Me.m全利用者_一覧リスト
            If .ShowDialog = DialogResult.OK Then
                Call cV4_データ_売掛入金.Saveリスト内の全売掛入金データ保存_さらに保存直前に再計算あり(Me.m全利用者_売掛入金データ_リスト, "")  '状態のリセットもおこなわれている
                Me.Reload画面上のリスト(True)
                Call cV4_データ_売掛入金.Calc利用者指定_前月_次月繰越分と保留分(Me.m全利用者_売掛入金データ_リスト, "", Nothing)
            End If
        End With
    End Sub
#Region "印刷処理"
    Private Sub btn一覧印刷Click(sender As Object, e As EventArgs)
        ' The list print dialog uses shared settings: no user preselected, the end month set to
        ' the current month, and all payment methods.
        cDlg印刷_売掛入金管理一覧.選択済み利用者Key = ""
        cDlg印刷_売掛入金管理一覧.選択済み対象年月_1日_終了 = Me.m対象年月1日
        cDlg印刷_売掛入金管理一覧.選択済み支払い方法 = ""

        ' The method choices are "(全てを対象)" followed by the methods present in the data.
        cDlg印刷_売掛入金管理一覧.支払い方法_リスト = New List(Of FCLib.cComboData)
        Dim m選択肢リスト As List(Of String) = Me.make支払い方法選択リスト
        cDlg印刷_売掛入金管理一覧.支払い方法_リスト.Add(New FCLib.cComboData("(全てを対象)", ""))
        For Each s選択肢 As String In m選択肢リスト
            cDlg印刷_売掛入金管理一覧.支払い方法_リスト.Add(New FCLib.cComboData(s選択肢, s選択肢))
        Next

        Me.mType印刷帳票 = en印刷_印刷帳票タイプ.一覧印刷
        ' Printing happens in 利用者一覧リスト付き_ダイアログ_Closed once this dialog closes.
        Run.Show利用者一覧リスト付き_ダイアログ(New cDlg印刷_売掛入金管理一覧(), True, False, False)
    End Sub

    Private Sub btn年次レポート印刷Click(sender As Object, e As EventArgs)
        ' The annual report dialog is primed the same way, without setting a month.
        cDlg印刷_売掛入金管理_年額レポート.選択済み利用者Key = ""
        cDlg印刷_売掛入金管理_年額レポート.選択済み支払い方法 = ""

        cDlg印刷_売掛入金管理_年額レポート.支払い方法_リスト = New List(Of FCLib.cComboData)
        Dim m選択肢リスト As List(Of String) = Me.make支払い方法選択リスト
        cDlg印刷_売掛入金管理_年額レポート.支払い方法_リスト.Add(New FCLib.cComboData("(全てを対象)", ""))
        For Each s選択肢 As String In m選択肢リスト
            cDlg印刷_売掛入金管理_年額レポート.支払い方法_リスト.Add(New FCLib.cComboData(s選択肢, s選択肢))
        Next

        Me.mType印刷帳票 = en印刷_印刷帳票タイプ.年額レポート
        Run.Show利用者一覧リスト付き_ダイアログ(New cDlg印刷_売掛入金管理_年額レポート(), True, False, False)
    End Sub

    ''' <summary>
    ''' Builds the chosen report when the shared dialog closes with OK; anything else does nothing.
    ''' </summary>
    Public Overrides Sub 利用者一覧リスト付き_ダイアログ_Closed()
        If Run.利用者一覧リスト付き_ダイアログ_戻り値 <> FCLib.en.吹き出し_戻り値.OK Then
            'キャンセル
            Exit Sub
        End If

        m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        ' The list report prints landscape; the annual report prints portrait.
        Dim printType As FCLib.en.印刷_方向 = FCLib.en.印刷_方向.横
        Dim sFormCaption As String = ""
        Dim i対象開始年月_Int32 As Int32 = FCLib.fc.d日付関係.西暦YM_Int(cDlg印刷_売掛入金管理一覧.選択済み対象年月_1日_開始)
        Dim i対象終了年月_Int32 As Int32 = FCLib.fc.d日付関係.西暦YM_Int(cDlg印刷_売掛入金管理一覧.選択済み対象年月_1日_終了)

        sFormCaption = "印刷ドキュメント"
        If Me.mType印刷帳票 = en印刷_印刷帳票タイプ.年額レポート Then
            printType = FCLib.en.印刷_方向.縦
            ' The annual scope comes from the option text: "全利用者" picks all users, "指定" picks the
            ' chosen user, and otherwise the whole office is used.
            Dim e出力対象区分 As cV4_データ_売掛入金.en年額レポート_印刷タイプ = cV4_データ_売掛入金.en年額レポート_印刷タイプ.全事業所
            If 0 < InStr(cDlg印刷_売掛入金管理_年額レポート.選択済みオプション_事業所全体_全利用者_指定利用者, "全利用者") Then
                e出力対象区分 = cV4_データ_売掛入金.en年額レポート_印刷タイプ.全利用者
            ElseIf 0 < InStr(cDlg印刷_売掛入金管理_年額レポート.選択済みオプション_事業所全体_全利用者_指定利用者, "指定") Then
                e出力対象区分 = cV4_データ_売掛入金.en年額レポート_印刷タイプ.指定利用者
            End If
            Call cV4_データ_売掛入金.PrintMain売掛入金管理年額レポート(e出力対象区分, Me.m全利用者_売掛入金データ_リスト, Me.m全利用者_一覧リスト, cDlg印刷_売掛入金管理_年額レポート.選択済み対象年月1日, cDlg印刷_売掛入金管理_年額レポート.選択済み利用者Key)
        Else
            ' The list report takes the user, the month range, the method and the continuous-print
            ' option; the zero-yen setting is inverted before it is passed.
            Call cV4_データ_売掛入金.PrintMain売掛入金管理一覧_印刷処理(Me.m全利用者_売掛入金データ_リスト, Me.m全利用者_一覧リスト, cDlg印刷_売掛入金管理一覧.選択済み利用者Key, i対象開始年月_Int32, i対象終了年月_Int32, cDlg印刷_売掛入金管理一覧.選択済み支払い方法, FCLib.PropIni.PrintOption売掛入金管理印刷_一覧表を連続印刷, Not FCLib.PropIni.PrintOption売掛入金管理印刷_一覧表で0円は印刷する)
        End If

        ' The preview shows every page produced, from index 0 to the last.
        Dim oPre As New c印刷プレビュー(printType, sFormCaption)
        oPre.Show(0, m印刷処理.PrintDataListOfList.Count - 1)

    End Sub
#End Region

#Region "一覧表ソートクラス"
    Private Class cSortあかさたな順 : Implements Generic.IComparer(Of c一覧表示_データクラス)
        Public Function Compare(ByVal x As c一覧表示_データクラス, ByVal y As c一覧表示_データクラス) As Integer Implements System.Collections.Generic.IComparer(Of c一覧表示_データクラス).Compare
            If x Is Nothing AndAlso y Is Nothing Then Return 0
            If x Is Nothing AndAlso y IsNot Nothing Then Return -1
            If x IsNot Nothing AndAlso y Is Nothing Then Return 1

            If x.利用者キャッシュデータ.simeiKana < y.利用者キャッシュデータ.simeiKana Then Return -1
            If x.利用者キャッシュデータ.simeiKana > y.利用者キャッシュデータ.simeiKana Then Return 1

            Return 0
        End Function
    End Class
#End Region

End Class
