' Drives the screen that edits one staff member's login settings, stored in M_登録情報_職員. The
' constructor builds the form, wires its handlers, registers the form with Run and builds mData
' from the form's control list. クライアントForm_Myプログラム開始 then loads the selected staff code, pushes
' the data to the screen and enables the controls, and it runs again whenever another staff member
' is picked from the category list. A save goes through the base InvokeSaveData and then rewrites
' the per-office billing rights from the grid. Password edits set mIsUpdateパスワード, which IsDataOK
' reads to stamp the password change date.
Option Strict On

Imports FCLib
Imports FCLib.fc

''' <summary>
''' Screen logic for login users, built on the shared c画面_基本 flow of load, display, validate and
''' save.
''' </summary>
Public Class c登録_ユーザログイン
    Inherits c画面_基本

    Public Const DB_TBL_NAME As String = "M_登録情報_職員"

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '　変数　
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private WithEvents クライアントForm As f維持管理_ログインユーザー設定画面


    ''' <summary>
    ''' Filter template whose {0} is filled with the quoted key1 passed to InvokeLoadData.
    ''' </summary>
    Private mFindStr As String = "[職員コード] = '{0}'"
    ''' <summary>
    ''' Remembered from the last InvokeLoadData call, but the load itself formats the arguments of
    ''' that call, not these fields.
    ''' </summary>
    Private mKey1 As String = ""
    Private mKey2 As String = ""
    Private mKey3 As String = ""
    Private mKey4 As String = ""
    Private mOrderStr As String = ""
    Private mData As cデータ_ユーザログイン
    Private mViewList() As FCLib.cComboData
    ''' <summary>
    ''' Set by a password TextChanged event and cleared in InvokeData2Screen, so only edits made
    ''' after display count.
    ''' </summary>
    Private mIsUpdateパスワード As Boolean
    ''' <summary>
    ''' True only while the base カテゴリ別共通リスト_Clicking runs, so bc保存成功 can tell a save that was
    ''' triggered by switching staff.
    ''' </summary>
    Private mIs画面切替え直前 As Boolean = False

    ''' <summary>
    ''' mData is built last, from MyBase.CreateControlList, after the form and its handlers exist.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f維持管理_ログインユーザー設定画面()
        クライアントForm.CheckBox36.Visible = FCLib.PropIni.IsDebug_日常業務_TOP画面は予定表

        初期処理前_コントロール非表示()
        クライアントForm.chkお薬手帳.Visible = K_管理情報Provider.Isお薬手帳利用()


        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' データオブジェクト
        Dim ctlList As List(Of cItemData) = MyBase.CreateControlList
        mData = New cデータ_ユーザログイン(ctlList, DB_TBL_NAME)
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        '引数として職員コードで呼ばれたとき
        Me.InvokeLoadData("", mFirstCare_共通情報.Selected職員Key)
        Me.InvokeData2Screen()
        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected職員Key)
        初期処理前_コントロール全表示()
        Me.初期状態_コントロール全有効化(mFirstCare_共通情報.Selected職員Key <> "")
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    ''' <summary>
    ''' TabMain itself stays enabled and Tab利用状況 keeps its state, so only the other tab pages follow
    ''' isEnable.
    ''' </summary>
    Overrides Sub 初期状態_コントロール全有効化(isEnable As Boolean, Optional i無視するコントロールリスト() As Control = Nothing)
        MyBase.初期状態_コントロール全有効化(isEnable, i無視するコントロールリスト)

        クライアントForm.TabMain.Enabled = True

        For Each ctl As Control In クライアントForm.TabMain.Controls
            If ctl Is クライアントForm.Tab利用状況 Then
            Else
                ctl.Enabled = isEnable
            End If
        Next
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        Me.クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return Me.mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    ''' <summary>
    ''' Never rejects a save. It only stamps today's date as the password change date when the
    ''' password text changed after display.
    ''' </summary>
    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        With mData
            If mIsUpdateパスワード Then
                mData.パスワード変更日 = fc.d日付関係.当日()
            End If
        End With
        Return True
    End Function

    ''' <summary>
    ''' Shows or hides the category list along with the form. The Nothing check guards against calls
    ''' after クライアントForm_Nothing has cleared the field.
    ''' </summary>
    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then
            Exit Sub
        End If
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub AddHandler_Sub()

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化

        AddHandler クライアントForm.btn選択行のPCを削除._MyClick, AddressOf クライアントForm_btn選択行のPCを削除Click

        AddHandler クライアントForm.chkAdmin.CheckedChanged, AddressOf クライアントForm_AdminClick
        AddHandler クライアントForm.chk医療保険請求.CheckedChanged, AddressOf クライアントForm_chk医療保険請求CheckedChanged

        AddHandler クライアントForm.dgv事業所請求権限.CurrentCellDirtyStateChanged, AddressOf クライアントForm_dgv事業所請求権限CurrentCellDirtyStateChanged
        AddHandler クライアントForm.dgv事業所請求権限.CellValueChanged, AddressOf クライアントForm_dgv事業所請求権限CellValueChanged
    End Sub

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil. Nothing is returned as Nothing.
    ''' </summary>
    Private Shared Function SqlQuote(value As String) As String
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' The three nested checks make sure the list is non-empty and the index is in range before the
    ''' selected entry is read.
    ''' </summary>
    Private Sub クライアントForm_btn選択行のPCを削除Click(sender As Object, e As EventArgs)

        With クライアントForm
            If 0 < .MyGradSelectList1.List.Count Then
                If .MyGradSelectList1.ListIndex >= 0 Then
                    If .MyGradSelectList1.ListIndex < .MyGradSelectList1.List.Count Then
                        Dim Key As String = CType(.MyGradSelectList1.List(.MyGradSelectList1.ListIndex), cComboData).内部キー
                        Dim ado As cAdo = fc.AdoObj_Upd
                        With ado
                            ' Deletes every M_ログインユーザー情報 row with this login name, then removes
                            ' the entry from the on-screen list and updates the count.
                            .GetRs_Update("M_ログインユーザー情報", String.Format("[ログイン名] = '{0}'", SqlQuote(Key)))
                            Do Until .EOF
                                .Delete()
                                .Update()
                                .MoveNext()
                            Loop
                        End With
                        ado = Nothing
                        .MyGradSelectList1.ListDel(.MyGradSelectList1.ListIndex)
                        .MyGradSelectList1.Refresh()
                        .lblログイン数.Text = CStr(.MyGradSelectList1.List.Count) & " 名"
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub クライアントForm_chkユーザ権限Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' lblサービスSelect and service are parallel arrays of 15 entries, so label i shows service(i);
    ''' for example index 1 pairs lblサービス11 with code 11.
    ''' </summary>
    Private Sub show担当する介護サービス()
        With クライアントForm
            Dim lblサービスSelect() As Label = {
                .lblサービス43, .lblサービス11,
                .lblサービス12, .lblサービス13,
                .lblサービス14, .lblサービス15,
                .lblサービス78, .lblサービス16,
                .lblサービス17, .lblサービス71,
                .lblサービス72, .lblサービス73,
                .lblサービス31, .lblサービス76,
                .lblサービス77
            }
            Dim 対象職員 As cデータ_ログイン = mCashManager.Get職員情報(mFirstCare_共通情報.Selected職員Key)

            Dim service() As Integer = {43, 11, 12, 13, 14, 15, 78, 16, 17, 71, 72, 73, 31, 76, 77}
            Dim i As Integer


            For i = 0 To service.Length - 1
                ' A non-empty result from GetTantoService means the staff member handles that
                ' service, shown in blue; otherwise the label is silver.
                If "" <> 対象職員.GetTantoService(service(i)) Then
                    lblサービスSelect(i).ForeColor = Color.Blue
                Else
                    lblサービスSelect(i).ForeColor = Color.Silver
                End If
            Next
        End With
    End Sub

    Private Sub setEvent()
        Dim item As cItemData
        For Each item In mData.ItemList
            With item
                If ("職員区分43" = .DB_項目名) Then

                End If
                If ("職員区分11" = .DB_項目名) Then

                End If
            End With
        Next
    End Sub


    Private Sub クライアントForm_AdminClick(sender As Object, e As EventArgs)
        set有効無効_Admin権限による他の権限()
    End Sub

    ''' <summary>
    ''' Undoes the check right away when the office has no medical data registered, so the box can
    ''' never stay checked in that state.
    ''' </summary>
    Private Sub クライアントForm_chk医療保険請求CheckedChanged(sender As Object, e As EventArgs)
        If クライアントForm.chk医療保険請求.Checked Then
            If mRun_Welnolio.Is医療訪問看護_使用不可() Then
                MsgBox("事業所情報の医療に関する情報が登録されていないので、使用できません")
                クライアントForm.chk医療保険請求.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' While Admin is checked, every CheckBox in the two rights groups is disabled, the billing
    ''' column becomes read-only and grey, and diary viewing is locked. chkMCS連携 stays enabled
    ''' either way.
    ''' </summary>
    Private Sub set有効無効_Admin権限による他の権限()


        Dim 対象コントロール As IEnumerable(Of Control) = {クライアントForm.grp機能毎の利用権限, クライアントForm.grp請求処理機能}.SelectMany(Function(grp) grp.Controls.Cast(Of Windows.Forms.Control))
        For Each ctl As Control In 対象コントロール
            If TypeOf ctl Is Windows.Forms.CheckBox Then
                ctl.Enabled = Not (クライアントForm.chkAdmin.Checked)
            End If
        Next

        クライアントForm.col請求処理請求.ReadOnly = クライアントForm.chkAdmin.Checked
        クライアントForm.col請求処理請求.DefaultCellStyle.BackColor = If(クライアントForm.chkAdmin.Checked, Color.LightGray, SystemColors.Window)
        クライアントForm.col請求処理請求.DefaultCellStyle.SelectionBackColor = If(クライアントForm.chkAdmin.Checked, Color.LightGray, SystemColors.Window)

        クライアントForm.grp日誌の閲覧.Enabled = Not (クライアントForm.chkAdmin.Checked)
        クライアントForm.chkMCS連携.Enabled = True

    End Sub

    ''' <summary>
    ''' Checks the box only when it is visible, so hidden options are left unset.
    ''' </summary>
    Private Shared Sub CheckIfVisible(chk As CheckBox)
        If chk.Visible = True Then chk.Checked = True
    End Sub


#Region "---Public Override Sub ItemList追加関連"

    ''' <summary>
    ''' The Tag can hold "name,extra", and only the part before the first comma is compared. For
    ''' example, "パスワード,10" becomes "パスワード".
    ''' </summary>
    Public Overrides Sub ItemList追加直前(ctl As System.Windows.Forms.Control, tag As String)

        Dim itemName As String = CType(ctl.Tag, String)
        If InStr(itemName, ",", CompareMethod.Binary) > 0 Then
            itemName = Mid(itemName, 1, InStr(itemName, ",", CompareMethod.Binary) - 1)
        End If

        If TypeOf ctl Is TextBox Then
            ' Only TextBoxes whose item name is パスワード get the change handler. Every other control
            ' passes through untouched.
            If "パスワード" <> itemName Then Exit Sub
            AddHandler CType(ctl, TextBox).TextChanged, AddressOf クライアントForm_txtパスワード_Changed
            Exit Sub
        End If

    End Sub

#End Region

    Private Sub クライアントForm_txtパスワード_Changed(sedner As Object, e As EventArgs)
        mIsUpdateパスワード = True
    End Sub

#Region "---Public Overloads Sub *** データ主体 ***"

#Region "---- InvokeLoadData"

    ''' <summary>
    ''' Non-empty arguments overwrite the stored fields and empty ones leave them unchanged.
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", _
                              Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", _
                              Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", _
                              Optional ByVal orderStr As String = "")

        If findStr <> "" Then Me.mFindStr = findStr
        If key1 <> "" Then Me.mKey1 = key1
        If key2 <> "" Then Me.mKey2 = key2
        If key3 <> "" Then Me.mKey3 = key3
        If key4 <> "" Then Me.mKey4 = key4
        If orderStr <> "" Then Me.mOrderStr = orderStr

        ' The filter uses this call's arguments. An empty key1 gives "[職員コード] = ''", which matches
        ' no staff code unless one is stored as empty.
        mData.LoadData("", String.Format(Me.mFindStr, SqlQuote(key1), SqlQuote(key2), SqlQuote(key3), SqlQuote(key4)))

    End Sub
#End Region

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        ' Cleared after the base has filled the controls, so only later edits mark the password as
        ' changed.
        mIsUpdateパスワード = False

        makeログインユーザ一覧リスト()
        List2MySelectList()

        クライアントForm.chk医療保険請求.Visible = Not fc_.Is居宅介護支援のみ
        クライアントForm.chk利用者請求.Visible = Not fc_.Is居宅介護支援のみ
        クライアントForm.chk売掛入金管理.Visible = m認証.Is売掛金入金管理

        クライアントForm.chk売上データ出力.Text = If(m認証.IsTMSアップロード, "TMSアップロード", "売上データ出力")

        Fill事業所請求権限一覧()

        ' Only the first K_管理情報 row is read, because the loop exits after one pass.
        For Each ad As cAdo In New SelectAll("K_管理情報")
            クライアントForm.chkアサインProデータ連携.Visible = ad.GetString("アサインProベータ").Equals("1")
            Exit For
        Next

        クライアントForm.chkFCP連携先管理.Visible = K_管理情報Provider.IsFCP連携()

        ' If any other staff row (one with a different 更新キー) already holds Admin, chkAdmin is
        ' disabled, so this screen cannot grant Admin to a second person.
        Dim isOtherAdmin As Boolean = False
        With fc.AdoObj_Seq
            .GetRs_SelectAll(DB_TBL_NAME, "[権限_Admin] Is Not Null")
            Do Until .EOF
                If .GetString("更新キー") <> mData.更新キー Then
                    isOtherAdmin = True
                End If
                .MoveNext()
            Loop
        End With

        With クライアントForm
            c登録_職員画面.Get職員_担当サービス(mData.職員区分43, .lblサービス43.ForeColor)
            .chkAdmin.Enabled = Not isOtherAdmin

            ' An empty diary setting defaults to RadioButton1, and IsUpdate is reset so that this
            ' default does not count as an unsaved change.
            If "" = mData.日誌の閲覧 Then
                .RadioButton1.Checked = True
                Me.IsUpdate = False
            End If

            ' Runs after chkAdmin has been loaded so the dependent controls match the loaded Admin
            ' value.
            set有効無効_Admin権限による他の権限()
            show担当する介護サービス()
        End With
    End Sub

#End Region

#Region "---Private Sub *** ***"

#Region "---- ログインユーザー情報リスト作成"

    ''' <summary>
    ''' Rebuilt from an empty array and grown by one slot per row. A null login or logout date
    ''' leaves that column blank.
    ''' </summary>
    Private Sub makeログインユーザ一覧リスト()
        mViewList = New cComboData() {}

        With fc.AdoObj_Seq
            .GetRs_SelectAll("M_ログインユーザー情報")
            Do Until .EOF
                ReDim Preserve mViewList(UBound(mViewList) + 1)

                Dim ログイン名 As String = .GetString("ログイン名")

                Dim モード1cl As String = ""
                If Not IsNullDate(.GetDate("ログイン情報")) Then
                    Dim ログイン日時 As Date = .GetDate("ログイン情報")
                    モード1cl = fc.d日付関係.和暦MD(ログイン日時) & " " & fc.d日付関係.時間HM(ログイン日時)
                End If

                Dim モード3cl As String = ""
                If Not IsNullDate(.GetDate("ログアウト情報")) Then
                    Dim ログアウト日時 As Date = .GetDate("ログアウト情報")
                    モード3cl = fc.d日付関係.和暦MD(ログアウト日時) & " " & fc.d日付関係.時間HM(ログアウト日時)
                End If

                Dim モード2cl As String = .GetString("コメント")
                ' The columns are the comment at the start (indented two spaces), the login time
                ' at 160, the logout time at 292 and the login name at 422.
                mViewList(UBound(mViewList)) = New cComboData("  " & モード2cl,
                                                              ログイン名,
                                                              160, モード1cl,
                                                              292, モード3cl,
                                                              422, ログイン名
                                                              )
                .MoveNext()
            Loop
        End With
    End Sub

    ''' <summary>
    ''' Replaces the whole list content and sets the count label from mViewList's length.
    ''' </summary>
    Private Sub List2MySelectList()
        Dim str As String = ""
        Dim i As Integer

        With クライアントForm.MyGradSelectList1
            .ListClear()
            For i = 0 To mViewList.Length - 1
                .ListAdd(mViewList(i))
            Next
            .Refresh()

            クライアントForm.lblログイン数.Text = CStr(mViewList.Length) & " 名"
        End With
    End Sub
#End Region


    ''' <summary>
    ''' The grid is hidden while it rebinds. AutoGenerateColumns is off, so only the columns defined
    ''' on the form appear.
    ''' </summary>
    Private Sub Fill事業所請求権限一覧()
        With クライアントForm.dgv事業所請求権限
            .Visible = False
            .AutoGenerateColumns = False
            .DataSource = cデータ_ログイン.Get国保連請求権限List(mFirstCare_共通情報.Selected職員Key)
            .Visible = True
        End With

    End Sub
#End Region

    ''' <summary>
    ''' Commits a checkbox edit at once, so CellValueChanged fires on the click instead of when the
    ''' cell loses focus.
    ''' </summary>
    Private Sub クライアントForm_dgv事業所請求権限CurrentCellDirtyStateChanged(sender As Object, e As EventArgs)
        With CType(sender, DataGridView)
            If .IsCurrentCellDirty Then
                .CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End With
    End Sub

    Private Sub クライアントForm_dgv事業所請求権限CellValueChanged(sender As Object, e As Windows.Forms.DataGridViewCellEventArgs)
        ' Passes the change on to the shared change handler with the grid as sender, marking the
        ' screen as edited.
        Event_値変更(クライアントForm.dgv事業所請求権限, System.EventArgs.Empty)
    End Sub


    ' ''' <summary>
    ' ''' 職員名を表示するラベル、指定職員を編集する画面が開いている場合には移る画面のタイトを変更する
    ' ''' </summary>
    ' ''' <param name="職員コード"></param>
    ''''----------------------------------------------------------------------
    Overrides Sub bcShow利用者パネル(職員コード As String)
        ' Looks up the staff record by code and shows its name and kana in the panel labels. The
        ' last two label slots are left Nothing.
        Dim 対象職員 As cデータ_ログイン = mCashManager.Get職員情報(職員コード)
        With Me.クライアントForm
            m利用者パネル情報.Set利用者パネル情報_職員(対象職員, .lbl姓_かな, .lbl名_かな, _
                                    .lbl姓, .lbl名, _
                                    Nothing, Nothing)
        End With
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '　共通処理　
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    '------------------------------------------------------------------
    ' 機能：保存ボタンがクリックされようとするときに呼ばれる（引数で処理を中断できる）
    '------------------------------------------------------------------
    Public Overrides Sub Click_保存ボタン(sender As Object, e As EventArgs)
        MyBase.Click_保存ボタン(sender, e)
    End Sub

    Public Overrides Sub bc保存成功()
        With mData
            If mIs画面切替え直前 Then
                Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")
            End If
        End With

        ' The staff list is refreshed after every successful save so that name changes show there.
        m職員リスト.RefreshSyokuinList()

    End Sub

    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim ret As Boolean = MyBase.InvokeSaveData(isNew)
        If ret Then
            ' Office billing rights are written only when the main record saved successfully.
            Save事業所権限一覧()
        End If
        Return ret
    End Function

    Private Sub Save事業所権限一覧()
        With fc.AdoObj_Upd

            '' 一度すべて削除（データグリッドを保存する場合は、一度すべて削除、INSERT）
            .GetRs_Update("M_登録情報_職員_請求処理機能", String.Format("[職員コード] = '{0}'", SqlQuote(mFirstCare_共通情報.Selected職員Key)))
            Do Until .EOF
                .PhysicalDelete()
                .MoveNext()
            Loop

            '' データグリッドの値を保存する
            For Each r As DataGridViewRow In クライアントForm.dgv事業所請求権限.Rows
                Dim obj As c国保連請求権限 = DirectCast(r.DataBoundItem, c国保連請求権限)
                .Append()
                .SetString("職員コード", mFirstCare_共通情報.Selected職員Key)
                .SetString("事業所番号", obj.事業所番号)
                ' True is stored as "1" and false as Nothing.
                .SetString("請求", If(obj.請求, "1", Nothing))
                .SetString("FC伝送", If(obj.FC伝送, "1", Nothing))
            Next
            .Update()
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
        MyBase.bcカテゴリ別共通リスト_Refresh()
        Me.Notifyカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        '利用者情報変更直前

        mIs画面切替え直前 = True
        ' The flag is true only for the duration of the base call.
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        mIs画面切替え直前 = False

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(職員コード As String)

        ' An empty code is ignored. Otherwise the full start sequence reloads the screen for the
        ' new staff member.
        If 職員コード = "" Then
            Exit Sub
        End If

        '職員情報変更
        mFirstCare_共通情報.Selected職員Key = 職員コード


        '画面情報リフレッシュ
        Me.クライアントForm_Myプログラム開始()

    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' Tells the shared list to show staff entries for this screen.
        Return en.XXリスト表示.職員情報リスト
    End Function

End Class
