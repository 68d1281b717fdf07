' Manages assessment records for the selected user. On start it reads that user's header rows from
' T_アセスメント_ガイドライン00_メイン and the user's 認定調査票 rows, and fills the two combo boxes with them. It
' then selects the remembered index, and the SelectedIndexChanged handler loads that header into
' PropData and onto the screen. mDataKijun holds the header being edited: saving writes it first,
' then lets the base class save PropData, then copies the newest header's 認定調査 fields into
' M_利用者_個人. Derived forms supply the controls through the MustOverride properties and must call
' AddHandler_Sub, or selection loads nothing.
Imports FCLib
Public MustInherit Class Abstractアセスメント_ガイドライン
    Inherits c画面_基本

#Region "MustOverride"
    '画面_クライアントForm
    Public MustOverride ReadOnly Property 画面_クライアントForm As Form
    ''' <summary>
    ''' Detail data object for the screen. Getデータ_基本 returns it to the base class, and
    ''' InvokeLoadData fills it by 登録seq番号.
    ''' </summary>
    Public MustOverride ReadOnly Property PropData As Abstractデータ_アセスメント_ガイドライン
    '画面_利用者パネル
    Public MustOverride ReadOnly Property 画面_利用者パネル() As My利用者パネル
    '画面_ガイドラインボタン
    Public MustOverride ReadOnly Property 画面_ガイドラインボタン() As Myガイドラインボタン
    ''' <summary>
    ''' Items are cComboData whose 内部キー is the header's 登録seq番号, added in mViewList order, so an
    ''' item's index is also its mViewList index.
    ''' </summary>
    Public MustOverride ReadOnly Property 画面_アセスメントSelectList() As ComboBox
    ''' <summary>
    ''' Items carry 作成番号 as 内部キー and are added in mNinteiList order, so an item's index is also its
    ''' mNinteiList index.
    ''' </summary>
    Public MustOverride ReadOnly Property 画面_認定調査SelectList() As ComboBox

#End Region

    ''' <summary>
    ''' Last filter and keys passed to InvokeMakeList or InvokeLoadData; an empty argument never
    ''' overwrites a stored value.
    ''' </summary>
    Private mFindStr As String = "[FK_利用者] = '{0}'"
    Private mKey1 As String = "", mKey2 As String = "", mKey3 As String = "", mKey4 As String = ""
    Private mOrderStr As String = "Order By [作成番号] desc"
    Private mViewList As cデータ_ガイドライン00_基準()

    Private mNinteiList As cデータ_利用者情報_認定調査票()

    ''' <summary>
    ''' Index the header combo selects on each start. A selection updates it, and changing user
    ''' resets it to 0, the newest record under the descending order.
    ''' </summary>
    Private mSelIndex As Integer = 0
    Private m複写元キー As String = ""
    Private IsShow As Boolean = True
    ''' <summary>
    ''' True only while the base カテゴリ別共通リスト_Clicking runs, so a save made during a screen switch
    ''' does not restart this screen from bc保存成功.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False
    ''' <summary>
    ''' Startup order matters. Controls are enabled only when a user key is set, the lists are
    ''' rebuilt, and only then is mSelIndex selected. Because List2MySelectList leaves the combo at
    ''' -1, selecting index 0 or higher always raises SelectedIndexChanged, which loads that row.
    ''' mSelIndex must be below the item count here.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()

        ' A fresh object, so an 認定調査 row chosen for the previous user is not written by
        ' InvokeScreen2Data.
        mSelectedNinteiData = New cデータ_利用者情報_認定調査票

        '初期データ作成
        InvokeClearData()

        InvokeEnabledControls(PropData.ItemList, mFirstCare_共通情報.Selected利用者Key <> "")


        InvokeMakeList(mFindStr, mFirstCare_共通情報.Selected利用者Key, , , , "[作成番号] desc")
        SetForm新規ボタン(mFirstCare_共通情報.Selected利用者Key <> "")

        初期状態_コントロール全有効化(False)
        With 画面_アセスメントSelectList
            ' The header combo is usable only with at least one record; the ガイドライン button is
            ' enabled in both branches.
            .Enabled = If(.Items.Count > 0, True, False)
            If .Items.Count > 0 Then
                初期状態_コントロール全有効化(True)
                .SelectedIndex = mSelIndex
                画面_ガイドラインボタン.Enabled = True
            Else
                画面_ガイドラインボタン.Enabled = True
            End If
        End With
        bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Notifyカテゴリ別共通リスト_Refresh()

    End Sub

    Private mDataKijun As New cデータ_ガイドライン00_基準
    Private NewDate As Date = Now

    ''' <summary>
    ''' Copying is offered only while a header record is selected in the combo.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            Return 画面_アセスメントSelectList.SelectedIndex >= 0
        End Get
    End Property

    ''' <summary>
    ''' 新規作成のデータ複写後の処理
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        ' The copy source is the last selected row, mSelIndex, not the current combo index.
        ' Setting the index to -1 afterwards fires the selection handler, which finds no item and
        ' loads nothing.
        mDataKijun = mViewList(mSelIndex)
        画面_アセスメントSelectList.SelectedIndex = -1
        mDataKijun.IsRunning複写処理 = True
        mDataKijun.作成年月日 = NewDate
        ' The source's 登録seq番号 is kept both in m複写元キー and on PropData, so the copied detail still
        ' points at the source header until it is saved.
        m複写元キー = mDataKijun.登録seq番号
        PropData.登録seq番号 = mDataKijun.登録seq番号
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return PropData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return 画面_クライアントForm

    End Function

    ''' <summary>
    ''' Accepts every record, new or existing.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With PropData
        End With
        Return True
    End Function

    ''' <summary>
    ''' True means a new record starts blank. The new-record dialog sets it to False when the copy
    ''' option is chosen.
    ''' </summary>
    Public isNeedClear As Boolean = True

    ''' <summary>
    ''' Attached to VisibleChanged: the category list is shown while the form is visible and hidden
    ''' otherwise.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)

        If 画面_クライアントForm Is Nothing Then Return
        If 画面_クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()

        End If

    End Sub
    ''' <summary>
    ''' Call this once from the derived form. Each call attaches the handlers again, so they would
    ''' run twice. The 認定調査 combo gets Event_値変更 first and then the handler that replaces
    ''' mSelectedNinteiData.
    ''' </summary>
    Public Overridable Sub AddHandler_Sub()
        Dim d As Form
        d = 画面_クライアントForm
        AddHandler d.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler 画面_アセスメントSelectList.SelectedIndexChanged, AddressOf クライアントForm_計画書作成日リストSelected
        AddHandler 画面_認定調査SelectList.SelectedIndexChanged, AddressOf Event_値変更
        AddHandler 画面_認定調査SelectList.SelectedIndexChanged, AddressOf クライアントForm_認定調査実施日リストSelected
    End Sub
    ''' <summary>
    ''' Fills the user panel from the cached user data for the given key.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(PK_Key As String)

        Dim cashRiyosya As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)
        With 画面_クライアントForm
            m利用者パネル情報.Set利用者パネル情報(画面_利用者パネル, cashRiyosya)
        End With
    End Sub

    ''' <summary>
    ''' After a successful save the user list and cache are renewed and the screen restarts. That
    ''' reselects mSelIndex, reloading the saved row, unless a screen switch is in progress.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With PropData


            If mIs画面切替え直前 = False Then
                m利用者リスト.RenewCashAndRiyosyaList()
                クライアントForm_Myプログラム開始()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The base class enables or disables the item controls, and the 認定調査 combo follows the same
    ''' flag.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        With 画面_クライアントForm
            画面_認定調査SelectList.Enabled = isEnabled
        End With
    End Sub

    Public Overrides Sub bcInitCombo(combo As System.Windows.Forms.ComboBox)
        MyBase.bcInitCombo(combo)
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b. Nothing is returned as Nothing.
    ''' </summary>
    Private Shared Function SqlQuote(value As String) As String
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Non-empty arguments are stored for later calls. Both queries format only {0}, the stored
    ''' mKey1 (the user key), and sort by the orderStr argument rather than the stored mOrderStr. At
    ''' startup that argument is "[作成番号] desc", so the newest record comes first.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        Dim sqlFindStr, oStr As String
        Dim obj As String = ""

        oStr = ""
        sqlFindStr = ""
        sqlFindStr = ""


        ' The extra keys passed to String.Format have no placeholders and are ignored, so only
        ' [FK_利用者] filters the header rows.
        mViewList = cデータ_基本.MakeList(Of cデータ_ガイドライン00_基準)("T_アセスメント_ガイドライン00_メイン", String.Format("[FK_利用者] = '{0}'", SqlQuote(mKey1), SqlQuote(mKey2), SqlQuote(mKey3), SqlQuote(mKey4)), orderStr, sqlFindStr, Nothing)


        ' Same user filter and order, so the 認定調査 combo also lists the newest survey first.
        mNinteiList = cデータ_基本.MakeList(Of cデータ_利用者情報_認定調査票)("T_利用者情報_認定調査票", String.Format("[FK_利用者] = '{0}'", SqlQuote(mKey1), SqlQuote(mKey2), SqlQuote(mKey3), SqlQuote(mKey4)), orderStr, sqlFindStr, Nothing)
        List2MySelectList()
    End Sub

    ''' <summary>
    ''' Set while the handler restores the previous item, so the restore does not run the load
    ''' again.
    ''' </summary>
    Dim mIsIgnoreEvent As Boolean
    Private Sub List2MySelectList()
        Dim dItem As String
        With 画面_認定調査SelectList
            .Text = ""
            .Items.Clear()
            For Each nData As cデータ_利用者情報_認定調査票 In mNinteiList
                ' A null survey date shows a blank date pattern, so the item text keeps the same
                ' shape as dated items.
                If mAdo.isNullDate(nData.P11_実施日時) Then
                    dItem = "　　　年　月　日"
                Else
                    dItem = FCLib.fc.d日付関係.和暦YMD(nData.P11_実施日時)
                End If
                ' The "0#" format pads 作成番号 to at least two digits, for example 3 becomes "03" and
                ' 12 stays "12", followed by the date in 和暦.
                .Items.Add(New FCLib.cComboData(Format(nData.作成番号, "0#") & "　" & dItem, nData.作成番号))
            Next

        End With

        With 画面_アセスメントSelectList
            .Text = ""
            .Items.Clear()
            For Each mdata As cデータ_ガイドライン00_基準 In mViewList

                ' Keyed by 登録seq番号, the key the selection handler passes to InvokeLoadData.
                .Items.Add(New FCLib.cComboData(Format(mdata.作成番号, "0#") & "　" & fc.d日付関係.和暦YMD(mdata.作成年月日), mdata.登録seq番号))
            Next
            If .Items.Count > 0 Then
                ' Nothing is selected or loaded here. Startup then selects mSelIndex itself, which
                ' raises SelectedIndexChanged and loads that row.
                .SelectedIndex = -1
            Else
                .SelectedIndex = -1
            End If

        End With
    End Sub
    Dim mOldObj As cComboData

    ''' <summary>
    ''' リストのアイテムが選択された時の処理
    ''' </summary>
    Private Sub クライアントForm_計画書作成日リストSelected(sender As Object, e As EventArgs)
        ' Runs on every header selection change, including changes to -1 made by code.
        Dim obj As cComboData
        With 画面_クライアントForm
            If mIsIgnoreEvent Then Return
            ' The base Clicking step may cancel, for example over unsaved edits. The previous item
            ' is then put back under mIsIgnoreEvent. If no previous item is stored, the cancel is
            ' not applied and the new selection loads.
            Dim isCancel As Boolean = False
            カテゴリ別共通リスト_Clicking(isCancel)
            If isCancel Then
                If Not mOldObj Is Nothing Then
                    mIsIgnoreEvent = True
                    画面_アセスメントSelectList.SelectedItem = mOldObj
                    mIsIgnoreEvent = False
                    Exit Sub
                End If
            End If
            ' Stored so a later cancel can restore this item.
            mOldObj = 画面_アセスメントSelectList.SelectedItem

            '選択された表示アイテムのデータを読み込む
            obj = 画面_アセスメントSelectList.SelectedItem
            If obj Is Nothing = False Then
                ' mSelIndex, mDataKijun and PropData are all aligned to the same row before the
                ' screen is filled.
                Me.mSelIndex = 画面_アセスメントSelectList.SelectedIndex
                mDataKijun = mViewList(Me.mSelIndex)
                ' For an item key of 100, the filter becomes [登録seq番号] = '100'.
                InvokeLoadData("[登録seq番号] = '{0}'", obj.内部キー)
                InvokeData2Screen()
                初期状態_コントロール全有効化(True)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Same storing rule as InvokeMakeList. The filter is formatted from the arguments as passed,
    ''' with each key quoted, and handed to PropData.LoadData.
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        PropData.LoadData(, String.Format(findStr, SqlQuote(key1), SqlQuote(key2), SqlQuote(key3), SqlQuote(key4)))
    End Sub

    ''' <summary>
    ''' 入力項目をコントロールに表示
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        ' Finds the 認定調査 item whose key equals the header's 認定調査票No as a string; for example, No 3
        ' matches the item keyed "3". Selecting it runs the 認定調査 handlers, which refresh
        ' mSelectedNinteiData before the base class fills the other controls.
        Dim itemIndex As Integer = 0
        Dim isFind As Boolean = False

        For Each obj As FCLib.cComboData In 画面_認定調査SelectList.Items()
            With obj
                If .内部キー = CStr(mDataKijun.認定調査票No) Then
                    画面_認定調査SelectList.SelectedIndex = itemIndex
                    isFind = True
                    Exit For
                End If

            End With
            itemIndex += 1
        Next

        ' With no match the combo is cleared, and mSelectedNinteiData becomes an empty object if
        ' the index changed.
        If isFind = False Then 画面_認定調査SelectList.SelectedIndex = -1
        MyBase.InvokeData2Screen()

    End Sub

    ''' <summary>
    ''' Runs after the base step succeeds. It copies the selected survey's number and date into the
    ''' header. If no survey is selected, the empty object's values are copied.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False

        With 画面_クライアントForm
            mDataKijun.認定調査票No = mSelectedNinteiData.作成番号
            mDataKijun.認定調査票実施年月日 = mSelectedNinteiData.P11_実施日時
        End With

        Return True

    End Function

    ''' <summary>
    ''' The header is written before the base save. For a new record, PropData takes its user, name
    ''' and 登録seq番号 from the header, so the detail row links to it. The user summary is refreshed
    ''' only when the base save succeeds.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean

        With mDataKijun
            If isNew Then

                mDataKijun.SaveData(True, "T_アセスメント_ガイドライン00_メイン")
                PropData.FK_利用者 = mDataKijun.FK_利用者
                PropData.氏名 = mDataKijun.氏名
                PropData.登録seq番号 = mDataKijun.登録seq番号
            Else
                ' An existing header is updated by its 更新キー.
                mDataKijun.SaveData(False, "T_アセスメント_ガイドライン00_メイン", mDataKijun.更新キー)
            End If
        End With
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If ret Then 利用者リスト更新()


        Return ret
    End Function

    ''' <summary>
    ''' Deletes the header at the current combo index, so a record must be selected.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        With mViewList(画面_アセスメントSelectList.SelectedIndex)
            Dim ret As Boolean = .DeleteData()
            If ret Then 利用者リスト更新()

            Return ret
        End With
    End Function

    ''' <summary>
    ''' Updates the user's latest-record columns, then reads the header with the highest 作成番号 for
    ''' the selected user and copies its 認定調査 date and number into M_利用者_個人. If the user has no
    ''' header, the Date and Integer defaults are written. The user row is locked only around its
    ''' update, and the cache and user list are reloaded afterwards.
    ''' </summary>
    Private Sub 利用者リスト更新()
        mBrivariaModule.利用者個人_計画書作成日_update("T_アセスメント_ガイドライン00_メイン", "作成番号", "ガイドライン_最新作成番号", "作成年月日", "ガイドライン_最新作成日")
        Dim sql As String
        Dim db = fc.AdoObj_Seq
        Dim sb As New System.Text.StringBuilder()

        ' A subquery that yields the user's highest 作成番号. The outer query uses it to pick that
        ' single header row.
        sql = String.Format("(Select Max([作成番号]) From [{0}] {1} [FK_利用者] = '{2}')", "T_アセスメント_ガイドライン00_メイン", mAdo.AdoMakeSqlWhere(), SqlQuote(mFirstCare_共通情報.Selected利用者Key))
        sb.Append(String.Format("Select * From {0} {1} [FK_利用者] = '{2}' And [作成番号] = {3}", "T_アセスメント_ガイドライン00_メイン", mAdo.AdoMakeSqlWhere(), SqlQuote(mFirstCare_共通情報.Selected利用者Key), sql))
        db.GetRs(sb.ToString())
        Dim nDate As DateTime
        Dim d作成番号 As Integer
        If Not db.EOF Then
            nDate = db.GetDate("認定調査票実施年月日")
            d作成番号 = db.GetInt("認定調査票No")
        End If
        db = mLock.LockDB()
        db.GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", SqlQuote(mFirstCare_共通情報.Selected利用者Key)))
        If Not db.EOF Then
            db.SetDate("ガイドライン_認定調査実施日", nDate)
            db.SetInt("ガイドライン_認定調査作成番号", d作成番号)
            db.Update()
        End If
        mLock.UnLockDB(db)

        mCashManager.ReloadCashData()
        m利用者リスト.RefreshRiyosyaList()

    End Sub

    ''' <summary>
    ''' Unsaved edits are saved first, and the new-record flow continues only if that save completed
    ''' or none was attempted. The dialog then sets the date and chooses between a blank record and
    ''' a copy of the selected one.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As System.EventArgs)
        '新規データ作成

        Me.isNeedClear = True
        If mFirstCare_共通情報.Selected利用者Key = "" Then

            MsgBox("利用者が選択されていません。")
            Return
        End If
        With 画面_クライアントForm
            ' Reset so the status reflects only the save started below.
            mClick保存ボタン_ステータス = en.保存ボタン_ステータス.指定なし

            If IsUpdate Then Click_保存ボタン(Nothing, Nothing)
            If mClick保存ボタン_ステータス = en.保存ボタン_ステータス.保存おこなった OrElse mClick保存ボタン_ステータス = en.保存ボタン_ステータス.指定なし Then
                Dim fx As d島村_新規作成_基本Dlg
                fx = New d島村_新規作成_基本Dlg(画面_アセスメントSelectList.Items.Count)
                If fx.ShowDialog() = DialogResult.OK Then
                    Me.NewDate = fx.新規作成日
                    If fx.rdo複写.Checked Then isNeedClear = False
                Else
                    Return
                End If

                ' Blank path: the screen and header are cleared, the dialog date is set, and new,
                ' save and delete stay disabled until input.
                If isNeedClear Then
                    InvokeClearData()
                    mDataKijun.ClearData()
                    mDataKijun.作成年月日 = NewDate

                    InvokeData2Screen()

                    初期状態_コントロール全有効化(True)
                    SetForm新規ボタン(False)
                    SetForm保存ボタン(False)
                    SetForm削除ボタン(False)
                Else
                    ' Copy path: the key is cleared and the selected record's content becomes the
                    ' new record. IsUpdate is then set, so the copy counts as unsaved.
                    Getデータ_基本().更新キー = ""
                    新規作成のデータ複写後の処理()
                    SetForm新規ボタン(False)
                    SetForm削除ボタン(False)
                End If
                SetForm印刷ボタン(False)
                画面_アセスメントSelectList.Enabled = False
                画面_アセスメントSelectList.SelectedIndex = -1
                ' Only the blank path calls the 新規作成時の処理 hook.
                If isNeedClear Then
                    新規作成時の処理()
                Else
                    IsUpdate = True
                End If

            End If
        End With

    End Sub
    ''' <summary>
    ''' Hook for derived screens, called after a blank new record is set up; it is empty here.
    ''' </summary>
    Public Overridable Sub 新規作成時の処理()


    End Sub

    ''' <summary>
    ''' For each detail table, the source rows are loaded by 登録seq番号 = Key when copying. Each is
    ''' then stamped with the new header's user, name and 登録seq番号 and a new GUID 更新キー, and inserted.
    ''' 家族図 is always taken from the cached user data, even when copying.
    ''' </summary>
    Private Sub NewAllTables(NewKijunData As cデータ_ガイドライン00_基準, Optional Key As String = "", Optional i複写あり As Boolean = False)

        Dim key1 As String = String.Format("[登録seq番号] = '{0}'", SqlQuote(Key))
        Dim データ02 As New cデータ_ガイドライン02_家族状況
        If i複写あり Then データ02.LoadData("T_アセスメント_ガイドライン02_家族状況", key1)

        データ02.FK_利用者 = NewKijunData.FK_利用者
        データ02.氏名 = NewKijunData.氏名
        データ02.登録seq番号 = NewKijunData.登録seq番号
        データ02.家族図 = mCashManager.Get利用者情報(NewKijunData.FK_利用者).家族図
        データ02.更新キー = Guid.NewGuid.ToString()

        データ02.SaveData(True, "T_アセスメント_ガイドライン02_家族状況")

        Dim データ03サービス As New cデータ_ガイドライン03_サービス利用

        If i複写あり Then データ03サービス.LoadData("T_アセスメント_ガイドライン03_サービス利用", key1)
        データ03サービス.FK_利用者 = NewKijunData.FK_利用者
        データ03サービス.氏名 = NewKijunData.氏名
        データ03サービス.登録seq番号 = NewKijunData.登録seq番号
        データ03サービス.更新キー = Guid.NewGuid.ToString()

        データ03サービス.SaveData(True, "T_アセスメント_ガイドライン03_サービス利用")

        Dim データ04住居はLike As New cデータ_ガイドライン04_住居の状況
        If i複写あり Then データ04住居はLike.LoadData("T_アセスメント_ガイドライン04_住居の状況", key1)
        データ04住居はLike.FK_利用者 = NewKijunData.FK_利用者
        データ04住居はLike.氏名 = NewKijunData.氏名
        データ04住居はLike.登録seq番号 = NewKijunData.登録seq番号
        データ04住居はLike.更新キー = Guid.NewGuid.ToString()

        データ04住居はLike.SaveData(True, "T_アセスメント_ガイドライン04_住居の状況")

        Dim データ05健康状態 As New cデータ_ガイドライン05_健康状態
        If i複写あり Then データ05健康状態.LoadData("T_アセスメント_ガイドライン05_健康状態", key1)

        データ05健康状態.FK_利用者 = NewKijunData.FK_利用者
        データ05健康状態.氏名 = NewKijunData.氏名
        データ05健康状態.登録seq番号 = NewKijunData.登録seq番号
        データ05健康状態.更新キー = Guid.NewGuid.ToString()

        データ05健康状態.SaveData(True, "T_アセスメント_ガイドライン05_健康状態")

        Dim データ0601基本動作 As New cデータ_ガイドラインN0601_基本動作
        If i複写あり Then データ0601基本動作.LoadData("T_アセスメント_ガイドライン0601_基本動作", key1)
        データ0601基本動作.FK_利用者 = NewKijunData.FK_利用者
        データ0601基本動作.氏名 = NewKijunData.氏名
        データ0601基本動作.登録seq番号 = NewKijunData.登録seq番号
        データ0601基本動作.更新キー = Guid.NewGuid.ToString()

        データ0601基本動作.SaveData(True, "T_アセスメント_ガイドライン0601_基本動作")

        Dim データ0602生活機能 As New cデータ_ガイドラインN0602_生活機能
        If i複写あり Then データ0602生活機能.LoadData("T_アセスメント_ガイドライン0602_生活機能", key1)

        データ0602生活機能.FK_利用者 = NewKijunData.FK_利用者
        データ0602生活機能.氏名 = NewKijunData.氏名
        データ0602生活機能.登録seq番号 = NewKijunData.登録seq番号
        データ0602生活機能.更新キー = Guid.NewGuid.ToString()

        データ0602生活機能.SaveData(True, "T_アセスメント_ガイドライン0602_生活機能")

        Dim データ0603認知精神 As New cデータ_ガイドラインN0603_認知精神
        If i複写あり Then データ0603認知精神.LoadData("T_アセスメント_ガイドライン0603_認知精神", key1)

        データ0603認知精神.FK_利用者 = NewKijunData.FK_利用者
        データ0603認知精神.氏名 = NewKijunData.氏名
        データ0603認知精神.登録seq番号 = NewKijunData.登録seq番号
        データ0603認知精神.更新キー = Guid.NewGuid.ToString()

        データ0603認知精神.SaveData(True, "T_アセスメント_ガイドライン0603_認知精神")

        Dim データ0604社会生活力 As New cデータ_ガイドラインN0604_社会生活力

        If i複写あり Then データ0604社会生活力.LoadData("T_アセスメント_ガイドライン0604_社会生活力", key1)


        データ0604社会生活力.FK_利用者 = NewKijunData.FK_利用者
        データ0604社会生活力.氏名 = NewKijunData.氏名
        データ0604社会生活力.登録seq番号 = NewKijunData.登録seq番号
        データ0604社会生活力.更新キー = Guid.NewGuid.ToString()

        データ0604社会生活力.SaveData(True, "T_アセスメント_ガイドライン0604_社会生活力")

        Dim データ0605医療健康 As New cデータ_ガイドラインN0605_医療健康

        If i複写あり Then データ0605医療健康.LoadData("T_アセスメント_ガイドライン0605_医療健康", key1)

        データ0605医療健康.FK_利用者 = NewKijunData.FK_利用者
        データ0605医療健康.氏名 = NewKijunData.氏名
        データ0605医療健康.登録seq番号 = NewKijunData.登録seq番号
        データ0605医療健康.更新キー = Guid.NewGuid.ToString()

        データ0605医療健康.SaveData(True, "T_アセスメント_ガイドライン0605_医療健康")

        Dim データ07全体のまとめ As New cデータ_ガイドライン07_全体のまとめ_Main

        If i複写あり Then データ07全体のまとめ.LoadData("T_アセスメント_ガイドライン07_全体のまとめ", key1)

        データ07全体のまとめ.FK_利用者 = NewKijunData.FK_利用者
        データ07全体のまとめ.氏名 = NewKijunData.氏名
        データ07全体のまとめ.登録seq番号 = NewKijunData.登録seq番号
        データ07全体のまとめ.更新キー = Guid.NewGuid.ToString()

        データ07全体のまとめ.SaveData(True, "T_アセスメント_ガイドライン07_全体のまとめ")
        Dim データ07Seq As New List(Of cデータ_ガイドライン07_全体のまとめ_Seq)
        Dim データ08一日の予定 As cデータ_ガイドライン08_１日の予定
        Dim dataSub07 As cデータ_ガイドライン07_全体のまとめ_Seq

        ' Sequence rows exist only when something was loaded. Each is moved to the new 登録seq番号
        ' before being saved.
        If データ07全体のまとめ.Seqデータリスト IsNot Nothing Then
            For Each aItemData As cデータ_ガイドライン07_全体のまとめ_Seq In データ07全体のまとめ.Seqデータリスト
                aItemData.登録seq番号 = データ07全体のまとめ.登録seq番号
                データ07Seq.Add(aItemData)
            Next
            データ07全体のまとめ.SaveSequences(データ07Seq)
        End If

        データ08一日の予定 = New cデータ_ガイドライン08_１日の予定

        If i複写あり Then データ08一日の予定.LoadData("T_アセスメント_ガイドライン08_一日の予定", key1)

        データ08一日の予定.FK_利用者 = NewKijunData.FK_利用者
        データ08一日の予定.氏名 = NewKijunData.氏名
        データ08一日の予定.登録seq番号 = NewKijunData.登録seq番号
        データ08一日の予定.更新キー = Guid.NewGuid.ToString()

        データ08一日の予定.SaveData(True, "T_アセスメント_ガイドライン08_一日の予定")


    End Sub

    ''' <summary>
    ''' データ保存確認 handles the confirm and delete. The screen restarts only when no edits remain
    ''' pending.
    ''' </summary>
    Public Overrides Sub Click_削除ボタン(sender As Object, e As System.EventArgs)
        Dim isCancelled As Boolean = False
        データ保存確認(isCancelled, "削除")


        If Not IsUpdate Then クライアントForm_Myプログラム開始()
    End Sub


    ''' <summary>
    ''' The screen is copied to the data before printing, so unsaved edits appear in the printout;
    ''' the result is always True.
    ''' </summary>
    Public Overrides Function InvokePrintData() As Boolean
        InvokeScreen2Data()
        Dim mPrint As c印刷_アセスメント_全社協ガイドライン_実行メソッド = New c印刷_アセスメント_全社協ガイドライン_実行メソッド(PropData, PropData.登録seq番号)
        mPrint.DoPrint()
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


    Dim Old_Selected利用者Key As String
    ''' <summary>
    ''' A non-empty key different from the last one restarts the screen at index 0. An empty key or
    ''' the same user does nothing.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Riyosya As String)

        If PK_Riyosya = "" Then
        Else


            If Old_Selected利用者Key <> PK_Riyosya Then
                Old_Selected利用者Key = PK_Riyosya
                mSelIndex = 0
                クライアントForm_Myプログラム開始()

            End If
        End If


    End Sub




    ''' <summary>
    ''' The survey the screen links to. It is replaced on each 認定調査 selection and read by
    ''' InvokeScreen2Data.
    ''' </summary>
    Public mSelectedNinteiData As New cデータ_利用者情報_認定調査票
    ''' <summary>
    ''' With no selection a new empty object is used; otherwise the row at the same index in
    ''' mNinteiList. Either way it goes to the display hook.
    ''' </summary>
    Private Sub クライアントForm_認定調査実施日リストSelected(sender As Object, e As System.EventArgs)
        mSelectedNinteiData = New cデータ_利用者情報_認定調査票
        If 画面_認定調査SelectList.SelectedIndex > -1 Then
            mSelectedNinteiData = mNinteiList(画面_認定調査SelectList.SelectedIndex)
        End If
        認定調査Data2Screen(mSelectedNinteiData)
    End Sub

    ''' <summary>
    ''' Hook for derived screens to show the selected survey; it is empty here.
    ''' </summary>
    Public Overridable Sub 認定調査Data2Screen(mND As cデータ_利用者情報_認定調査票)

    End Sub
End Class
