''' <summary>
''' Drives the screen that edits an insurer's municipal-specific addition settings, using one data
''' record and an array of that insurer's settings sorted newest first. クライアントForm_Myプログラム開始
''' rebuilds the screen: it clears the record, refills the start-month combo through InvokeMakeList
''' and List2MySelectList, and selects an entry. Selecting an entry raises
''' クライアントForm_DataListSelected, which loads that record by its 更新キー and shows it. The insurer
''' always comes from mFirstCare_共通情報.Selected保険者Key, resolved through mCashManager. A successful
''' save or delete reloads the cache, and mSelDate carries the saved month across the rebuild so the
''' same entry is selected again.
''' </summary>
Public Class c登録_保険者_市町村独自加算設定
    Inherits c画面_基本

    ''' <summary>
    ''' 持っているフォーム
    ''' </summary>
    Private WithEvents クライアントForm As f登録_保険者_市町村独自加算設定

    ''' <summary>
    ''' The same table name is used for the data record, the list query and the duplicate check in
    ''' IsDataOK.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "M_登録情報_保険者_市町村独自加算設定"

    ''' <summary>
    ''' データ1件
    ''' </summary>
    Private mData As cデータ_登録情報_保険者_市町村独自加算設定

    ''' <summary>
    ''' 無視するコントロール
    ''' </summary>
    Private m無視するコントロール() As Control

    ''' <summary>
    ''' The form must exist before the exempt-button array is filled and the handlers are attached.
    ''' mData is created last, from the base control list, which links its fields to the form's
    ''' controls.
    ''' </summary>
    Public Sub New()

        クライアントForm = New f登録_保険者_市町村独自加算設定

        ' Control(2) allocates three slots, indices 0 to 2, one for each screen-switch button.
        ' These buttons are kept enabled whenever other controls are disabled.
        m無視するコントロール = New Control(2) {}

        m無視するコントロール(0) = クライアントForm.btn保険者画面へ
        m無視するコントロール(1) = クライアントForm.btn単価設定画面へ
        m無視するコントロール(2) = クライアントForm.btn市町村独自加算設定へ

        初期処理前_コントロール非表示()
        Me.AddHandler_Sub()

        'クライアントフォームをセット
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        '内部データ初期化
        Dim listData = MyBase.CreateControlList
        mData = New cデータ_登録情報_保険者_市町村独自加算設定(listData, DB_TBL_NAME)

    End Sub

    Public Overrides Sub InvokeMakeList(
                                       Optional ByVal findStr As String = "",
                                       Optional ByVal key1 As String = "",
                                       Optional ByVal key2 As String = "",
                                       Optional ByVal key3 As String = "",
                                       Optional ByVal key4 As String = "",
                                       Optional ByVal orderStr As String = ""
                                       )

        ' All parameters are ignored. The selected insurer key is turned into an insurer code and
        ' then into insurer data, and only that insurer's rows are listed, newest start month
        ' first.
        Dim SelCode As String = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
        Dim owner保険者 = mCashManager.Get保険者情報(SelCode)
        mViewList = cデータ_基本.MakeList(Of cデータ_登録情報_保険者_市町村独自加算設定)(DB_TBL_NAME, $"[保険者番号] = '{Replace(owner保険者.保険者番号, "'", "''")}'", "[適用開始年月] desc", "", Nothing)
        MyBase.InvokeMakeList("", "", "", "", "", "")
        List2MySelectList()

    End Sub

    ''' <summary>
    ''' List作成:データ読込み用データセット作成
    ''' </summary>
    ''' <returns></returns>
    Private Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        ' The combo shows the start month as a Japanese-era year and month, and keeps the record's
        ' 更新キー as the hidden key used later to load it.
        With DirectCast(d, cデータ_登録情報_保険者_市町村独自加算設定)
            Return New FCLib.cComboData(FCLib.fc.d日付関係.和暦YM(.適用開始年月, False), .更新キー)
        End With
    End Function

    ''' <summary>
    ''' データ新規作成時にデータをセット
    ''' </summary>
    ''' <param name="NewDate"></param>
    ''' <param name="NewK1Data"></param>
    ''' <param name="NewService"></param>
    ''' <param name="Newひな型"></param>
    Private Sub Invoke新規作成時DataSet(ByVal NewDate As Date, ByVal NewK1Data As cデータ_計画書_計画書1, ByVal NewService As String, ByVal Newひな型 As cデータ_日常業務_日誌_基本)
        ' Only the insurer number and name are set, both taken from the currently selected
        ' insurer.
        Dim SelCode As String = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
        Dim owner保険者 = mCashManager.Get保険者情報(SelCode)
        mData.保険者番号 = owner保険者.保険者番号
        mData.保険者名 = owner保険者.保険者名

    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()

        InvokeClearData()

        ' When no insurer is selected (empty key), the data controls are disabled; the three
        ' screen-switch buttons are then re-enabled by the loop below.
        InvokeEnabledControls(mData.ItemList, Not "" = mFirstCare_共通情報.Selected保険者Key)

        For Each C As Control In m無視するコントロール
            C.Enabled = True
        Next

        'Notice: 起動時に一度実行する必要あり
        Me.InvokeMakeList()

        bcShow利用者パネル(mFirstCare_共通情報.Selected保険者Key)

        '表示コントロール全表示
        初期処理前_コントロール全表示()
        With クライアントForm.cmb適用開始年月
            ' An empty list leaves the combo disabled and puts the controls back in their initial
            ' state.
            .Enabled = .Items.Count > 0

            If .Items.Count > 0 Then

                ' The list is newest-first, so counting the entries older than mSelDate finds its
                ' index from the end. Example: months 10, 7, 4 with mSelDate in month 7 gives
                ' olderCount 1 and index 3-1-1 = 1, which is month 7. If every entry is older, the
                ' index clamps to 0, the newest.
                Dim olderCount = mViewList.Where(Function(n) n.適用開始年月 < mSelDate).Count
                Dim newindex As Integer = Math.Max(mViewList.Count - olderCount - 1, 0)
                ' Guards against the computed index running past the combo's entries, for example
                ' when some rows were skipped because their key was empty.
                If newindex < .Items.Count Then

                    .SelectedIndex = newindex
                End If
            Else
                '初期状態の再現
                Me.初期状態_コントロール全有効化(False, m無視するコントロール)
            End If
        End With

        ' The reload above is not counted as an edit.
        IsUpdate = False

        Me.SetForm新規ボタン(Not "" = mFirstCare_共通情報.Selected保険者Key)
        bcShow利用者パネル(mFirstCare_共通情報.Selected保険者Key)

        Notifyカテゴリ別共通リスト_Refresh()

        クライアントForm.date適用開始年月.Enabled = Not mData.更新キー <> "" AndAlso Not mFirstCare_共通情報.Selected保険者Key = "" AndAlso Not クライアントForm.cmb適用開始年月.Items.Count <= 0

        クライアントForm.pnl画面切替.Enabled = True

    End Sub

    Public Overrides ReadOnly Property Is新規作成時の複写あり() As Boolean
        Get
            ' Always False.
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
    ''' A new record is rejected if the same insurer already has a row with the same start month.
    ''' Every record, new or not, must also have a start month that is set and falls on the first
    ''' day of a month.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        If isNew Then
            With mData

                Dim ado As FCLib.cAdo = FCLib.fc.AdoObj_Seq
                ' The insurer number has its quotes doubled, while the date is put into the SQL
                ' text as its string form.
                ado.GetRs($"select * From {DB_TBL_NAME} {FCLib.mAdo.AdoMakeSqlWhere("", False)} [保険者番号] = '{Replace(.保険者番号, "'", "''")}' And [適用開始年月] = '{ .適用開始年月}' ")
                If Not ado.EOF Then
                    MsgBox("保険者と適用開始年月が同じデータが既に登録されています。")
                    Return False
                End If

            End With
        End If


        ' Date.MinValue is treated as "no start month entered".
        If mData.適用開始年月 = Date.MinValue Then
            MsgBox("適用開始年月が指定されていません。")
            Return False
        End If

        ' Example: a date on the 15th differs from 月初 of the same date, which gives the 1st, so it
        ' is rejected.
        If mData.適用開始年月 <> FCLib.fc.d日付関係.月初(mData.適用開始年月) Then
            MsgBox("適用開始年月が指定できるのは月初日のみです。")
            Return False
        End If
        Return True
    End Function

    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then
            Exit Sub
        End If


        ' The shared category list is shown while the form is visible and hidden while it is not.
        If クライアントForm.Visible = True Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()

        End If

    End Sub

    Private Sub AddHandler_Sub()
        With クライアントForm

            AddHandler .VisibleChanged, AddressOf クライアントForm_最小化

            AddHandler .btn保険者画面へ._MyClicking, AddressOf btn画面切替_MyClicking
            AddHandler .btn保険者画面へ._MyClick, AddressOf クライアントForm_btn保険者画面へ_Click
            AddHandler .btn単価設定画面へ._MyClicking, AddressOf btn画面切替_MyClicking
            AddHandler .btn単価設定画面へ._MyClick, AddressOf クライアントForm_btn単価設定画面へ_Click

            AddHandler .cmb適用開始年月.SelectedIndexChanged, AddressOf クライアントForm_DataListSelected
        End With
    End Sub

    ''' <summary>
    ''' The flag tells the active screen that a screen switch is pending while it decides whether
    ''' leaving is allowed. The decision is returned through isCancel, and the flag is cleared
    ''' afterwards.
    ''' </summary>
    Private Sub btn画面切替_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        Run.クライアントClass.Is他の画面へ移ろうとしているとき = True
        Run.クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        Run.クライアントClass.Is他の画面へ移ろうとしているとき = False
    End Sub

    Private Sub クライアントForm_btn保険者画面へ_Click(sender As Object, e As EventArgs)

        ' This handler and the unit-price one differ only in the third argument passed to
        ' DispatchPage.
        Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険者, 0, False)
    End Sub

    Private Sub クライアントForm_btn単価設定画面へ_Click(sender As Object, e As EventArgs)

        Run.DispatchPage(en.タブボタン_番号.各種登録情報, en.タブシート_番号.各種登録情報_保険者, 1, False)
    End Sub


    Public Overrides Function InvokeClearData() As Boolean

        MyBase.InvokeClearData()


    End Function

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()

    End Sub

    ''' <summary>
    ''' Shows the number and name of the insurer behind the given key.
    ''' </summary>
    Public Overrides Sub bcShow利用者パネル(更新キー As String)
        Dim SelCode As String = mCashManager.Get保険者コード_From更新キー(更新キー)
        Dim owner保険者 = mCashManager.Get保険者情報(SelCode)

        With クライアントForm
            .lbl保険者番号.Text = owner保険者.保険者番号
            .lbl名称.Text = owner保険者.保険者名
        End With

    End Sub

    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)
        MyBase.Click_保存ボタン(sender, e)

    End Sub


    ''' <summary>
    ''' After the base handling for a new record, the combo selection is cleared and the combo
    ''' disabled, so no existing entry stays selected, and all three flags are unchecked.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As Object, e As EventArgs)
        MyBase.Click_新規ボタン(sender, e)
        With クライアントForm
            .cmb適用開始年月.SelectedIndex = -1
            .cmb適用開始年月.Enabled = False
            .chk種類73_市町村独自加算_日割算定無.Checked = False
            .chk種類76_市町村独自加算_日割算定無.Checked = False
            .chk種類77_市町村独自加算_日割算定無.Checked = False
        End With
    End Sub


    Public Overrides Sub bc保存成功()

        With mData
            ' While a screen switch is pending the screen is not rebuilt. Otherwise the saved
            ' month is remembered so that the rebuild selects the entry just saved.
            If Not mIs画面切替え直前 Then
                mSelDate = mData.適用開始年月
                クライアントForm_Myプログラム開始()
            End If
        End With

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean

        If Not MyBase.InvokeScreen2Data() Then Return False

        ' The insurer fields are overwritten from the selected insurer after the base copy,
        ' whatever the screen held.
        Dim SelCode As String = mCashManager.Get保険者コード_From更新キー(mFirstCare_共通情報.Selected保険者Key)
        Dim owner保険者 = mCashManager.Get保険者情報(SelCode)

        mData.保険者番号 = owner保険者.保険者番号
        mData.保険者名 = owner保険者.保険者名

        Return True
    End Function

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean

        Dim b As Boolean = MyBase.InvokeSaveData(isNew)
        ' mCashManager's cached data is reloaded only after a successful save.
        If b Then mCashManager.ReloadCashData(False)
        Return b
    End Function

    Public Overrides Sub Click_削除ボタン(sender As Object, e As EventArgs)

        ' The screen is rebuilt after the base delete handling, whatever its outcome.
        MyBase.Click_削除ボタン(sender, e)
        クライアントForm_Myプログラム開始()
    End Sub


    Public Overrides Function InvokeDeleteData() As Boolean

        Dim ret As Boolean = MyBase.InvokeDeleteData()
        ' Reloading happens only when the delete succeeded.
        If ret Then mCashManager.ReloadCashData(False)
        Return ret

    End Function

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

        ' Set for the length of the base call, so that bc保存成功, if it runs during this call, skips
        ' the screen rebuild.
        mIs画面切替え直前 = True

        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False
    End Sub


    Public Overrides Sub カテゴリ別共通リスト_Click(更新キー As String)
        ' An empty key is ignored, and the current insurer and screen stay as they are.
        If 更新キー = "" Then
            Exit Sub
        End If
        mFirstCare_共通情報.Selected保険者Key = 更新キー
        クライアントForm_Myプログラム開始()
    End Sub


    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.保険者情報リスト
    End Function


    ''' <summary>
    ''' List管理と画面の切り替え用
    ''' </summary>
    ''' <remarks></remarks>
    Public Overridable Sub List2MySelectList()

        ' Clears and refills the combo from mViewList. Selecting index 0 on the freshly cleared
        ' combo raises SelectedIndexChanged, so the newest setting is loaded through
        ' クライアントForm_DataListSelected.
        With クライアントForm.cmb適用開始年月
            .Text = ""
            .Items.Clear()

            For Each data As cデータ_登録情報_保険者_市町村独自加算設定 In mViewList
                Dim newItem = InvokeMakeListData(data)
                If newItem.内部キー = "" Then
                    Continue For
                End If
                .Items.Add(newItem)
            Next

            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Starts far in the future, so on first display every entry is older and the index computed in
    ''' クライアントForm_Myプログラム開始 clamps to 0, the newest entry.
    ''' </summary>
    Private mSelDate As Date = #12/31/2099#
    ''' <summary>
    ''' ファイル選択時の動作
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)

        With クライアントForm


            ' Set while the previous item is being restored programmatically, so that change does
            ' not run this handler again.
            If mIsIgnoreEvent Then
                Exit Sub
            End If


            Dim is移動ダメ As Boolean = False
            カテゴリ別共通リスト_Clicking(is移動ダメ)
            ' If leaving the current record is refused, the previous item is put back. When there
            ' is no previous item, the handler carries on and loads the new selection.
            If is移動ダメ Then
                If mOldObj IsNot Nothing Then
                    mIsIgnoreEvent = True
                    .cmb適用開始年月.SelectedItem = mOldObj
                    mIsIgnoreEvent = False
                    Exit Sub
                End If

            End If

            ' Remembered so that a later refused change can return to this item.
            mOldObj = .cmb適用開始年月.SelectedItem

            Dim selObj As FCLib.cComboData = .cmb適用開始年月.SelectedItem


            If selObj IsNot Nothing Then
                ' Loads the record by its 更新キー through mFindKey, with any quotes in the key
                ' doubled.
                mData.LoadData("", String.Format(mFindKey, Replace(selObj.内部キー, "'", "''")), "")
                InvokeData2Screen()
                Me.初期状態_コントロール全有効化(True, m無視するコントロール)

            End If
            クライアントForm.date適用開始年月.Enabled = Not mData.更新キー <> "" AndAlso Not mFirstCare_共通情報.Selected保険者Key = "" AndAlso Not クライアントForm.cmb適用開始年月.Items.Count <= 0

        End With
    End Sub

    ''' <summary>
    ''' データを探すキー
    ''' </summary>
    Private mFindKey As String = "[更新キー] = '{0}'"
    ''' <summary>
    ''' Sorted newest start month first, in the same order as the combo entries.
    ''' </summary>
    Private mViewList() As cデータ_登録情報_保険者_市町村独自加算設定

    ''' <summary>
    ''' True only while カテゴリ別共通リスト_Clicking runs its base logic.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False
    Private mOldObj As FCLib.cComboData
    Private mIsIgnoreEvent As Boolean
End Class
