''' <summary>
''' Maintains groups of staff members stored in T_日常業務_簡易メールグループ, with one table row per group
''' member. InvokeMakeList reads all rows, and List2MySelectList folds rows that share a group name
''' into one cデータ_職員グループ per group, held in mViewList in the same order as the rows of lst職員グループ情報.
''' Clicking a group copies it into mData. InvokeData2Screen then expands its codes into m職員データ
''' objects in m全職員データ_リスト, which the add and delete handlers edit. On save, InvokeScreen2Data
''' writes the codes back into mData, and dbUpdateProc updates, deletes and inserts rows under a
''' lock. mIs画面切替え直前 stops bc保存成功 from reloading the screen when a save happens during a switch.
''' </summary>
Public Class c登録_職員グループ画面
    Inherits c画面_基本


    ''' <summary>
    ''' Declared WithEvents, but its list and button events are wired by hand in AddHandler_Sub.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_職員グループ

    Public Const DB_TBL_NAME As String = "T_日常業務_簡易メールグループ"

    Private mFindStr As String = "[グループ名] = '{0}'"
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = "Order By [グループ名]"

    ''' <summary>
    ''' Holds the raw table rows, one per member. InvokeMakeList rebuilds it on every reload.
    ''' </summary>
    Private m職員グループ_リスト As New List(Of cデータ_連絡メール_グループ)
    ''' <summary>
    ''' The group being edited. Its 職員コード_リスト is replaced from m全職員データ_リスト in InvokeScreen2Data.
    ''' </summary>
    Private mData As cデータ_職員グループ
    ''' <summary>
    ''' One entry per distinct group name, indexed exactly like the rows of lst職員グループ情報. The click
    ''' handler and the duplicate-name check in IsDataOK both read it.
    ''' </summary>
    Private mViewList() As cデータ_職員グループ

    ''' <summary>
    ''' The working member list of the shown group. InvokeData2Screen builds it, and the add, delete
    ''' and clear-all handlers change it.
    ''' </summary>
    Private m全職員データ_リスト As List(Of cデータ_ログイン)

    '画面切替え直前かどうか
    Private mIs画面切替え直前 As Boolean = False


    ''' <summary>
    ''' The form must exist before AddHandler_Sub wires its events. CreateControlList must run
    ''' before mData is built, because mData is constructed from the resulting item list.
    ''' </summary>
    Public Sub New()
        Dim itemList As List(Of cItemData)

        クライアントForm = New f登録_職員グループ
        m職員リスト.UnSelectSyokuinList()

        '1)コントロールの初期化
        初期処理前_コントロール非表示()


        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        itemList = MyBase.CreateControlList()

        mData = New cデータ_職員グループ(itemList, DB_TBL_NAME)

        With クライアントForm
            ' On non-facility installations, "職種／" is removed from the label text.
            If Not FCLib.fc.Is施設系 Then
                .Label26.Text = Replace(.Label26.Text, "職種／", "") '施設系でなければ不要な項目
            End If
        End With 'クライアントForm
    End Sub

    ''' <summary>
    ''' Resets the screen to "nothing selected". mData is cleared and shown empty with its inputs
    ''' disabled, the group list is reloaded from the database, and only the New button is usable.
    ''' The group list's container is enabled only when at least one group exists. bc保存成功 and
    ''' InvokeDeleteData also call this to redisplay fresh data.
    ''' </summary>
    Public Overrides Sub クライアントForm_Myプログラム開始()
        mData.Clear()
        InvokeData2Screen()
        クライアントForm.lst職員グループ情報.ListIndex = -1
        Me.InvokeEnabledControls(mData.ItemList, False)

        ' The arguments are ignored by this class's InvokeMakeList, which always reads the whole
        ' table ordered by group name.
        InvokeMakeList("", "", "", "", "", "[グループ名]")

        Dim ctlsNotDispOnInit As List(Of Control) = Nothing
        初期処理前_コントロール全表示(ctlsNotDispOnInit)

        初期状態_コントロール全有効化(False, Nothing)
        Me.SetForm新規ボタン(True)

        クライアントForm.lst職員グループ情報.Parent.Parent.Enabled = (クライアントForm.lst職員グループ情報.List.Count > 0)
        クライアントForm.My登録情報_その他情報PageButton1.Enabled = True

        Notifyカテゴリ別共通リスト_Refresh()

    End Sub

    ''' <summary>
    ''' Returns True whatever the selection is.
    ''' </summary>
    Public Overrides ReadOnly Property Is新規作成の許可あり As Boolean
        Get
            Dim rtn As Boolean = True
            With クライアントForm
                If .lst職員グループ情報.ListIndex >= 0 Then
                End If

            End With
            Return rtn
        End Get
    End Property

    Public Overrides ReadOnly Property Is新規作成時の複写あり As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides ReadOnly Property Is新規作成時のダイアログで複写を有効にする As Boolean
        Get
            ' The copy option in the new-item dialog is offered only while a group is selected.
            Return クライアントForm.lst職員グループ情報.ListIndex >= 0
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
    ''' Checks run in this order: a non-empty name, then a name not used by another group in
    ''' mViewList, then at least one member. The entry whose 更新キー equals mData's is the group itself
    ''' and is skipped. For a new group the key is "" after Clear, so every existing group is
    ''' compared by name alone.
    ''' </summary>
    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        With mData

            If mData.グループ名 = "" Then
                MsgBox("グループ名を入力してください")
                Return False
            End If

            Dim data As cデータ_職員グループ
            For Each data In mViewList
                If mData.更新キー = data.更新キー Then
                ElseIf mData.グループ名 = data.グループ名 Then
                    MsgBox("同一のグループ名(" & data.グループ名 & ")が、存在するので保存できません")
                    Return False
                End If
            Next
            If 0 = mData.職員コード_リスト.Count Then
                MsgBox("職員は1名以上、選択してください")
                Return False
            End If
        End With


        Return True
    End Function

    ''' <summary>
    ''' Keeps the shared category list visible only while this form is visible. The Nothing test
    ''' covers calls made after クライアントForm_Nothing.
    ''' </summary>
    Private Sub クライアントForm_最小化(ByVal sender As Object, ByVal e As System.EventArgs)
        If クライアントForm Is Nothing Then

        ElseIf クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    ''' <summary>
    ''' Deleting one member needs a clicked row. show職員情報表示 disables the button again after each
    ''' redisplay.
    ''' </summary>
    Private Sub クライアントForm_lst登録職員Click(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        With クライアントForm
            .btn職員_削除.Enabled = True
        End With
    End Sub


    ''' <summary>
    ''' The flag is set only around the base call, so a save triggered by this switch does not
    ''' reload the screen in bc保存成功. When that save succeeded and a group is selected, a copy of
    ''' mData replaces its mViewList entry and its row text. The list then shows the saved edits
    ''' without rereading the table.
    ''' </summary>
    Private Sub クライアントForm_lst職員グループ情報Clicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As FCLib.cComboData)

        With クライアントForm
            mIs画面切替え直前 = True
            MyBase.カテゴリ別共通リスト_Clicking(isCancel)
            mIs画面切替え直前 = False

            If mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.更新あり_セーブ AndAlso .lst職員グループ情報.ListIndex >= 0 Then
                'lst職員グループ情報の記録をとっておく
                Dim getData As New cデータ_職員グループ
                getData.Clone(mData)
                mViewList(.lst職員グループ情報.ListIndex) = getData
                .lst職員グループ情報.List(.lst職員グループ情報.ListIndex) = editLine(getData)
            End If

            .lst職員グループ情報.Refresh()
        End With 'クライアントForm
    End Sub

    ''' <summary>
    ''' Ignored while data is being pushed to the screen, so the redisplay's own selection changes
    ''' do not recurse.
    ''' </summary>
    Private Sub クライアントForm_lst職員グループ情報Click(ByVal Index As Integer, ByRef obj As FCLib.cComboData)
        If IsData2Screen処理中 Then
            Exit Sub
        End If

        With クライアントForm

            ' Clone shares the entry's 職員コード_リスト instance. The entry stays unchanged only because
            ' InvokeScreen2Data assigns mData a new list instead of editing this one.
            mData.Clone(mViewList(Index))
            InvokeData2Screen()

            '2)コントロールの有効／無効設定を行う
            Me.InvokeEnabledControls(mData.ItemList, True)
            .Button3.Enabled = True 'グループ削除ボタン

            '登録済職員
            m職員リスト.UnSelectSyokuinList()

        End With 'クライアントForm
    End Sub

    ''' <summary>
    ''' Deselects the list after a copy, so no existing group stays highlighted for the new one.
    ''' </summary>
    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            .lst職員グループ情報.ListIndex = -1
        End With 'クライアントForm
    End Sub

    Private Sub AddHandler_Sub()

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.lst職員グループ情報._MyListClicking, AddressOf クライアントForm_lst職員グループ情報Clicking
        AddHandler クライアントForm.lst職員グループ情報._MyListClick, AddressOf クライアントForm_lst職員グループ情報Click
        AddHandler クライアントForm.lst登録職員._MyListClick, AddressOf クライアントForm_lst登録職員Click
        AddHandler クライアントForm.btn職員_削除.Click, AddressOf クライアントForm_btn職員_削除Click
        AddHandler クライアントForm.btn職員_全削除.Click, AddressOf クライアントForm_btn職員_全削除Click
        AddHandler クライアントForm.MySelectYomi1._MySelectYomi, AddressOf クライアントForm_よみClick
    End Sub


    ''' <summary>
    ''' Removes the highlighted member from both the working list and the display. Rows carry the
    ''' staff code as 内部キー.
    ''' </summary>
    Private Sub クライアントForm_btn職員_削除Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With クライアントForm.lst登録職員
            If 0 >= .List.Count Then
                '削除可能な職員は存在しません
            ElseIf 0 <= .ListIndex Then
                If vbNo = MsgBox("削除しますか？", vbYesNo) Then
                    Exit Sub
                End If
                Dim flg見つかった As Boolean = False

                For Each loginData In m全職員データ_リスト
                    If loginData.SyokuinCode = .List(.ListIndex).内部キー Then
                        flg見つかった = True
                        ' The Exit For right after Remove is required, because continuing a For
                        ' Each over a list that was just modified throws.
                        m全職員データ_リスト.Remove(loginData)
                        Exit For
                    End If
                Next

                ' If the code is not in the working list, the row is left in place and the name is
                ' taken from the cache for the message.
                If False = flg見つかった Then
                    Dim delUser As cデータ_ログイン = mCashManager.Get職員情報(.List(.ListIndex).内部キー)
                    MsgBox("全職員データの中に、" & delUser.氏名 & " さんが見つかりませんでした")
                    Exit Sub
                End If
                .ListDel(.ListIndex)
                IsUpdate = True
            End If
            .Refresh()
        End With 'クライアントForm.lst登録職員
    End Sub


    ''' <summary>
    ''' Clears every member, including any hidden by the reading filter. The guard only looks at the
    ''' number of displayed rows.
    ''' </summary>
    Private Sub クライアントForm_btn職員_全削除Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With クライアントForm.lst登録職員
            If 0 >= .List.Count Then
                '削除可能な職員は存在しません
            Else
                If vbNo = MsgBox("職員全員を削除しますか？", vbYesNo) Then
                    Exit Sub
                End If
                m全職員データ_リスト.Clear()
                .ListClear()
                IsUpdate = True
            End If
            .Refresh()
        End With 'クライアントForm.lst登録職員
    End Sub


    ''' <summary>
    ''' Reads every row of the table sorted by group name, so rows of the same group arrive
    ''' together. The grouping is then left to List2MySelectList.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        m職員グループ_リスト.Clear()

        For Each oAdo As FCLib.cAdo In New FCLib.SelectAll(DB_TBL_NAME, "", "[グループ名]", Nothing)
            Dim data As New cデータ_職員グループ
            data.LoadData_Ado(oAdo)
            m職員グループ_リスト.Add(data)
        Next

        List2MySelectList()
    End Sub

    ''' <summary>
    ''' Builds one group row: the name, a member count, the members' names and the comment, keyed by
    ''' 更新キー. The numbers 127, 178 and 490 are passed to cComboData with the columns that follow
    ''' them.
    ''' </summary>
    Private Function editLine(ByVal data As cデータ_職員グループ) As FCLib.cComboData

        '表示項目名    ----書式---項目幅(チェック用)
        '============================================
        'グループ名    String      ==> 文字数
        'コメント      String

        Dim rtn As FCLib.cComboData
        Dim s1_key As String = ""

        Dim val1 As String = ""
        Dim num1 As Integer = 127
        Dim val2 As String = ""
        Dim num2 As Integer = 178
        Dim val_職員一覧 As String = ""
        Dim num3 As Integer = 490
        Dim val_コメント As String = ""


        With data
            val1 = data.グループ名 : If "" = data.グループ名 Then
                data = data
            End If
            ' For example, 3 members gives "   3名" (right-aligned in 4 characters).
            val2 = String.Format("{0,4:##0}名", data.職員コード_リスト.Count)
            For Each code In data.職員コード_リスト
                Dim user As cデータ_ログイン = mCashManager.Get職員情報(code)
                ' A code whose cached staff entry has an empty SyokuinCode is left out of the
                ' names but still counted above.
                If "" <> user.SyokuinCode Then
                    If "" <> val_職員一覧 Then
                        val_職員一覧 &= "・"
                    End If
                    val_職員一覧 &= user.氏名
                End If
            Next
            ' Names are joined with "・" and then cut by Mid_半角文字数指定 with a limit of 50.
            val_職員一覧 = FCLib.fc.s文字関係.Mid_半角文字数指定(val_職員一覧, 50, True)

            val_コメント = data.コメント

            ' For a grouped entry, this is the 更新キー of the group's first table row, which IsDataOK
            ' uses to recognise the group.
            s1_key = .更新キー
        End With 'Data

        rtn = New FCLib.cComboData(val1, val2, num1, val_職員一覧, num2, val_コメント, num3, s1_key)

        Return rtn
    End Function


    Private Sub List2MySelectList()

        ' ReDim(300) gives indexes 0 to 300, so at most 301 distinct groups fit before the trim
        ' below.
        Const CON_MAX As Integer = 300
        ReDim mViewList(CON_MAX)
        Dim iPrevGroup As String

        '1) 表示用の配列を作る。表示用の配列がグループでソートされていれば
        '  下の処理を行っても グループでソートされている
        Dim index As Integer = -1
        ' Each row is searched against all entries built so far, so grouping does not depend on
        ' the sort. For example, rows (A,s1), (A,s2), (B,s3) become A{s1,s2} and B{s3}.
        For Each グループdata As cデータ_連絡メール_グループ In m職員グループ_リスト : With グループdata

                'グループを探す
                Dim i As Integer = 0

                If 0 <= index Then
                    For i = 0 To index
                        If グループdata.グループ名 <> mViewList(i).グループ名 Then

                        Else
                            'また、同じグループが出現した
                            mViewList(i).職員コード_リスト.Add(グループdata.職員コード)
                            Exit For
                        End If
                    Next
                End If

                ' If the search finished without Exit For, i ends at index+1. With index = -1 the
                ' loop is skipped and i stays 0, so the first row always creates an entry.
                If i > index Then
                    'データが存在しないので、追加する
                    Dim data As cデータ_職員グループ
                    data = New cデータ_職員グループ
                    ' InvokeMakeList creates each row as a cデータ_職員グループ, which is why the cast
                    ' inside Clone succeeds. The shared list is then replaced, so the row's own
                    ' list is not reused. LoadData_Ado has already set Oldグループ名 to the loaded
                    ' name, and Clone carries it over.
                    data.Clone(グループdata)
                    data.職員コード_リスト = New List(Of String)
                    data.職員コード_リスト.Add(グループdata.職員コード)

                    index += 1
                    mViewList(index) = data
                End If

            End With 'GroupData
        Next


        ' Trims the array to the groups actually found. With no rows, index is -1, which gives an
        ' empty array and "0件".
        ReDim Preserve mViewList(index)


        iPrevGroup = ""
        With クライアントForm.lst職員グループ情報
            .ListClear()


            ' Rows are added in array order, so a list index selects the matching mViewList entry
            ' directly.
            For index = 0 To mViewList.Length - 1
                .ListAdd(editLine(mViewList(index)))
            Next


            .Refresh()
        End With 'クライアントForm.lst職員グループ情報

        With クライアントForm
            .lbl登録グループ件数.Text = Format(mViewList.Length) & "件"
        End With
    End Sub

    ''' <summary>
    ''' After a normal save, the whole screen is reloaded. During a screen switch, the reload is
    ''' skipped.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        Dim screenData As cデータ_職員グループ = mData
        '
        '更新後、再度、表示し直す。
        '但し、画面切替えを行う場合のbc保存成功では、更新をかけない。
        '
        If Not mIs画面切替え直前 Then
            クライアントForm_Myプログラム開始()
        End If

    End Sub

    ''' <summary>
    ''' Rejects a save when the name has changed and another row already uses the new name. For
    ''' example, renaming "A" to "B" fails if any "B" row exists. A new group has Oldグループ名 = ""
    ''' after Clear, and IsDataOK has required a name, so the query always runs for new groups.
    ''' </summary>
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean

        Dim screenData As cデータ_職員グループ = mData
        ' A group saved under the name it was loaded under finds only its own rows.
        If screenData.グループ名 = screenData.Oldグループ名 Then Return True

        Dim adoObj As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        ' Single quotes are doubled for the SQL literal. The first matching row returns False
        ' immediately.
        For Each oAdo As FCLib.cAdo In New FCLib.SelectAll(DB_TBL_NAME _
                                    , String.Format("[グループ名] = '{0}'", Replace(screenData.グループ名, "'", "''")) _
                                    , "" _
                                    , Nothing _
                                    )


            MsgBox("グループ名 (" & screenData.グループ名 & ") は、すでに存在します")
            Return False
        Next

        Return True
    End Function

    '===========================================================
    '２．DBデータへの参照・更新関連
    '**********************************************************
    Public Overrides Function InvokeScreen2Data() As Boolean

        ' The base copies the controls into mData first. The group name is then converted to
        ' full-width characters before the codes are rebuilt.
        If Not MyBase.InvokeScreen2Data() Then
            Return False
        End If

        '
        'mDataの職員一覧とm全職員データが一致する事を保証する
        '
        mData.グループ名 = StrConv(mData.グループ名, VbStrConv.Wide)

        ' A new list is assigned rather than editing the old one, which may be shared with an
        ' mViewList entry through Clone. Its order follows the working list.
        mData.職員コード_リスト = New List(Of String)
        For Each loginData In m全職員データ_リスト
            mData.職員コード_リスト.Add(loginData.SyokuinCode)
        Next

        Return True
    End Function

    ''' <summary>
    ''' All row changes run inside LockありのDB更新 as one locked update.
    ''' </summary>
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Return FCLib.fc.AdoObj_Upd.LockありのDB更新(AddressOf dbUpdateProc)
    End Function

    ''' <summary>
    ''' Syncs the rows stored under Oldグループ名 with the member list. For example, stored s1 and s2
    ''' with new members s2 and s3 deletes s1, updates s2 and inserts s3. Each updated row keeps its
    ''' own 更新キー, 職員コード and 職員名 but takes the other fields from mData, so a rename rewrites every
    ''' surviving row.
    ''' </summary>
    Private Function dbUpdateProc(ByVal adoObj As FCLib.cAdo) As Boolean
        ' A copy, so removing handled codes does not touch mData's list. Whatever remains after
        ' the loop is inserted.
        Dim 残りコード_リスト As New List(Of String)(mData.職員コード_リスト)
        For Each oAdo As FCLib.cAdo In New FCLib.SelectUpdate(DB_TBL_NAME, String.Format("[グループ名] = '{0}'", Replace(mData.Oldグループ名, "'", "''")), adoObj)
            Dim data As New cデータ_連絡メール_グループ
            data.LoadData_Ado(oAdo)
            Dim uFlg As Boolean = False
            For Each userCode In 残りコード_リスト
                If data.職員コード = userCode Then
                    uFlg = True
                    Exit For
                End If
            Next
            If uFlg Then
                'Update
                mData.更新キー = data.更新キー
                mData.職員コード = data.職員コード
                mData.職員名 = data.職員名
                mData.SaveData_Ado(oAdo, False)
                oAdo.Update()
            Else
                'Delete
                data.DeleteData_Ado(oAdo)

            End If
            'すでに存在するものは削除
            残りコード_リスト.Remove(data.職員コード)
        Next

        'あたらしいデータ
        Dim targetAdo As FCLib.cAdo
        ' Opens an update recordset filtered on a null 更新キー. SaveData_Ado(adoObj, True) is then
        ' called once for each remaining code.
        adoObj.GetRs_Update(DB_TBL_NAME, "[更新キー] Is Null") : targetAdo = adoObj
        For Each userCode In 残りコード_リスト

            ' mData is reused as the buffer for each inserted row. Afterwards its 更新キー, 職員コード and
            ' 職員名 hold the last row written.
            mData.職員コード = userCode
            Dim user As cデータ_ログイン = mCashManager.Get職員情報(userCode)
            mData.職員名 = user.氏名

            ' Each inserted row gets its own GUID key.
            mData.更新キー = System.Guid.NewGuid.ToString
            mData.SaveData_Ado(adoObj, True)
        Next

        Return True
    End Function


    ''' <summary>
    ''' The screen is reloaded after the delete, whatever LockありのDB更新 returned.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        Dim rtn As Boolean = True

        If rtn Then
            rtn = FCLib.fc.AdoObj_Upd.LockありのDB更新(AddressOf dbDeleteProc)
            クライアントForm_Myプログラム開始()
        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Deletes every row stored under the loaded name, which is all members of the group.
    ''' </summary>
    Private Function dbDeleteProc(ByVal adoObj As FCLib.cAdo) As Boolean
        For Each oAdo As FCLib.cAdo In New FCLib.SelectUpdate(DB_TBL_NAME, String.Format("[グループ名] = '{0}'", Replace(mData.Oldグループ名, "'", "''")), adoObj)

            oAdo.Delete()
            oAdo.Update()
        Next

        Return True

    End Function


    Public Overrides Function InvokeClearData() As Boolean
        mData.Clear()
    End Function

    ''' <summary>
    ''' The base runs first, and then this class clears mData, enables its inputs, deselects the
    ''' list and disables group deletion. Focus goes to txt商品名.
    ''' </summary>
    Public Overrides Sub Click_新規ボタン(sender As System.Object, e As System.EventArgs)
        MyBase.Click_新規ボタン(sender, e)
        mData.Clear()
        Me.InvokeEnabledControls(mData.ItemList, True)
        With クライアントForm

            .lst職員グループ情報.ListIndex = -1
            .lst職員グループ情報.Refresh()

            .Button3.Enabled = False 'グループ削除ボタン

            m職員リスト.UnSelectSyokuinList()

            .txt商品名.Focus()
        End With 'クライアントForm
    End Sub

    '===========================================================
    '３．画面表示関連
    '**********************************************************
    'DB->Screenへのデータ転送
    Public Overrides Sub InvokeData2Screen()
        ' The base fills the controls first. Each stored code is then looked up in the cache to
        ' build the working member list before it is displayed.
        MyBase.InvokeData2Screen()
        'DB->画面 
        '-----------------------

        '
        '職員全データを作る
        '
        With クライアントForm
            Dim loginData As cデータ_ログイン
            m全職員データ_リスト = New List(Of cデータ_ログイン)
            For Each code In mData.職員コード_リスト
                loginData = mCashManager.Get職員情報(code)
                m全職員データ_リスト.Add(loginData)
            Next

            show職員情報表示()
        End With 'クライアントForm
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' Only a move to another screen reaches the base call, with the flag set around it. While the
    ''' inputs are disabled (no group chosen and New not pressed), the click is cancelled with a
    ''' message. Otherwise the method returns, so the click can add a member.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

        If Is他の画面へ移ろうとしているとき Then
        ElseIf Not クライアントForm.txt商品名.Enabled Then
            MsgBox("新規ボタンを押すか、職員グループ情報一覧から選択してください")
            isCancel = True
            Exit Sub
        Else
            'ユーザ操作中
            Exit Sub
        End If

        mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False

    End Sub

    ''' <summary>
    ''' Adds a staff member from the shared list. Only users whose login is configured are accepted,
    ''' and a code already in the working list is rejected.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Riyosya As String)
        Dim loginData = mCashManager.Get職員情報(PK_Riyosya)
        If False = loginData.Isユーザログイン設定済み Then
            MsgBox("維持管理のログインユーザ設定画面で" & vbCr & _
                   "登録されているユーザのみ、指定できます。")
            m職員リスト.UnSelectSyokuinList()
            Exit Sub
        End If
        With クライアントForm
            For Each data As cデータ_ログイン In m全職員データ_リスト
                If data.SyokuinCode = loginData.SyokuinCode Then
                    MsgBox("すでに、登録済みです")
                    Exit Sub
                End If
            Next
            m全職員データ_リスト.Add(loginData)

            show職員情報表示()
            IsUpdate = True
        End With 'クライアントForm

    End Sub

    ''' <summary>
    ''' A change of the reading filter only redisplays the members. The working list is not changed.
    ''' </summary>
    Private Sub クライアントForm_よみClick(ByVal Index As Integer)
        With クライアントForm
            show職員情報表示()
        End With 'クライアントForm
    End Sub

    ''' <summary>
    ''' Rebuilds the member rows from the working list. A reading index from 1 to 10 keeps only
    ''' staff whose SeiFurigana maps to that index, and any other value shows everyone. The count
    ''' label counts displayed rows, not all members.
    ''' </summary>
    Private Sub show職員情報表示()
        With クライアントForm
            .lst登録職員.ListClear()
            For Each 職員info In m全職員データ_リスト
                If 0 < .MySelectYomi1._よみIndex AndAlso
                    .MySelectYomi1._よみIndex <= 10 Then
                    Dim amsg As Integer = FCLib.fc.s文字関係.よみIndex(職員info.SeiFurigana)
                    If amsg <> .MySelectYomi1._よみIndex Then
                        Continue For
                    End If

                Else
                    '全てのよみ
                End If
                .lst登録職員.ListAdd(edit行_職員データ(職員info.SyokuinCode))
            Next
            .lst登録職員.Refresh()

            .lbl登録者数.Text = Format(.lst登録職員.List.Count, "##0") & "名"

            .btn職員_削除.Enabled = False
            .btn職員_全削除.Enabled = (0 < .lst登録職員.List.Count)
        End With 'クライアントForm

    End Sub

    ''' <summary>
    ''' Builds a two-column row: the name, then the job type followed by the services the staff
    ''' member belongs to.
    ''' </summary>
    Private Function edit行_職員データ(ByVal iPK_Key As String) As FCLib.cComboData
        Dim cboData As FCLib.cComboData
        Dim loginData As cデータ_ログイン = mCashManager.Get職員情報(iPK_Key)
        'ログイン情報

        cboData = New FCLib.cComboData(loginData.SyokuinCode, loginData.SyokuinCode)
        Dim col1_color As Color = Color.Black
        Const col1_num As Integer = 44
        cboData._MyAddItem(loginData.氏名, True, col1_color, col1_num)

        '
        '職種は　作成者の所属機関の状況に応じた内容にする
        '
        Dim val2 As String
        With loginData
            val2 = .職種(False)
            If "" <> val2 Then
                val2 &= "／"
            End If
        End With 'LoginData

        '続けて 行き先名を得る
        Dim val2_1 As String = ""
        Dim i As Integer

        ' kbn1 and kbnMsg are parallel arrays of 15 items each, so index i pairs a value with its
        ' label. Values "" and "なし" are skipped. For example, job "介護職" with 訪問介護 and 通所介護 set
        ' gives "介護職／訪問介護・通所介護".
        Dim kbn1() As String = New String() {loginData.職員区分43, loginData.職員区分11, loginData.職員区分12, _
                                            loginData.職員区分13, loginData.職員区分14, loginData.職員区分15, _
                                            loginData.職員区分16, loginData.職員区分17, loginData.職員区分71, _
                                            loginData.職員区分72, _
                                            loginData.職員区分21, loginData.職員区分22, _
                                            loginData.職員区分51, loginData.職員区分52, _
                                            loginData.職員区分73}
        Dim kbnMsg() As String = New String() {"居宅介護支援", "訪問介護", "訪問入浴", "訪問看護", "訪問リハ", "通所介護", _
                                               "通所リハ", "福祉用具", "夜間訪問", "認知通所", _
                                               "短期生活", "短期老健", _
                                               "福祉施設", "保健施設", _
                                               "小規模多機能"}
        For i = 0 To kbn1.Length - 1
            Dim s1 As String = kbn1(i)
            If "" <> s1 AndAlso
                "なし" <> s1 Then
                If "" <> val2_1 Then
                    val2_1 &= "・"
                End If
                val2_1 &= kbnMsg(i)
            End If
        Next

        Const col2_num As Integer = 158
        cboData._MyAddItem(val2 & val2_1, True, col1_color, col2_num)
        Dim DebugStr As String = "PK_Key=" & iPK_Key & " 職種など=" & val2 & val2_1
        ' Debug.Print writes output only in debug builds.
        Debug.Print(DebugStr)

        Return cboData

    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.職員情報リスト
    End Function

    ''' <summary>
    ''' A group as edited on screen: one table row's fields plus the codes of all members and the
    ''' name the group was loaded under.
    ''' </summary>
    Private Class cデータ_職員グループ
        Inherits cデータ_連絡メール_グループ

        ''' <summary>
        ''' Clone shares this instance between objects rather than copying it.
        ''' </summary>
        Public 職員コード_リスト As New List(Of String)


        Private mOldグループ名 As String

        Public Sub New()

        End Sub

        Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
            MyBase.New(itemList, tblName)
        End Sub

        ''' <summary>
        ''' Resets the group to a blank, new, enabled group with no members and no loaded name.
        ''' </summary>
        Public Overloads Sub Clear()
            MyBase.ClearData()
            '参照・更新のキー
            更新キー = ""
            '有効(True)
            '無効(False)  物理削除を行わない
            有効フラグ = True

            'グループ名
            Oldグループ名 = ""
            職員コード_リスト = New List(Of String)
        End Sub

        ''' <summary>
        ''' Records the loaded name, so that save, delete and the duplicate check can still find the
        ''' stored rows after a rename.
        ''' </summary>
        Public Overloads Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
            LoadData_Ado = MyBase.LoadData_Ado(adoObj)

            Oldグループ名 = グループ名

        End Function

        ''' <summary>
        ''' The argument must really be a cデータ_職員グループ, or the CType throws. The member list is
        ''' shared, not copied.
        ''' </summary>
        Public Overloads Overrides Sub Clone(ByVal iOrgデータ As cデータ_連絡メール_グループ)

            MyBase.Clone(iOrgデータ)
            Dim get_iOrgデータ As cデータ_職員グループ = CType(iOrgデータ, cデータ_職員グループ)
            '参照・更新のキー
            職員コード_リスト = get_iOrgデータ.職員コード_リスト


            'グループ名
            Oldグループ名 = get_iOrgデータ.Oldグループ名

        End Sub

        ''' <summary>
        ''' The name the rows are stored under. Save and delete use it in their WHERE clause, while
        ''' グループ名 holds the edited name.
        ''' </summary>
        Public Property Oldグループ名() As String
            Get
                Return mOldグループ名
            End Get
            Set(ByVal Value As String)
                mOldグループ名 = Value
            End Set
        End Property
    End Class


End Class
