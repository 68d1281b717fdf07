''' <summary>
''' Holds one home-visit nursing plan record with two child lists, problem/solution rows and
''' treatment rows, and saves, reloads, deletes and prints it. SaveData_Ado, DeleteData_Ado and
''' LoadData_Ado call the base class before touching the child tables, and child rows are matched
''' one by one on 更新キー. For a new record, SaveData_Lock直後 fills in the plan key and the renew
''' number. PrintKeikakusyo lays the plan out as pages of c印刷_Cell, deciding page breaks from the
''' private counter Int1ページ目書き込み行 through Int書き込み可能行数, and adds headers to every page only after the
''' whole body is laid out. The private print helpers share that counter and the heading colour
''' w見出し背景色, so they depend on being called from PrintKeikakusyo.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護計画書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降

    Public 計画書番号 As Integer
    Public FK_計画基準 As Integer
    ''' <summary>
    ''' Primary key of the plan. Pk_key returns it, and the child tables are filtered and written
    ''' with it as FK_計画書基準, so it must already be set before child rows are saved; SaveData_Lock直後
    ''' sets it for a new record.
    ''' </summary>
    Public PK_計画書基準 As Integer
    ''' <summary>
    ''' Builds the combo entry by joining through the given arrays. The instruction whose PK_指示書基準
    ''' equals this plan's FK_指示書基準 supplies the instruction number, and the basic-info entry whose
    ''' PK_計画基準 equals that instruction's FK_計画基準 supplies the plan number. When several entries
    ''' match, the last one wins; when none match, both numbers stay 0.
    ''' </summary>
    Public Function GetCombodata(ByVal arrayデータ_基本情報() As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal arrayデータ_指示書() As cデータ_提供サービス計画書_訪問看護指示書) As FCLib.cComboData Implements Iデータ_提供サービス計画_訪問看護指示書以降.GetCombodata
        ' These locals hide the fields with the same names, so the lookup below neither reads nor
        ' changes the fields 計画書番号 and 指示書番号.
        Dim 計画書番号 As Integer : Dim 指示書番号 As Integer
        For Each 指示書 As cデータ_提供サービス計画書_訪問看護指示書 In arrayデータ_指示書
            If 指示書.PK_指示書基準 = FK_指示書基準 Then
                指示書番号 = 指示書.指示書番号
                For Each 基本情報 As cデータ_提供サービス計画書_基本情報_訪問看護 In arrayデータ_基本情報
                    If 基本情報.PK_計画基準 = 指示書.FK_計画基準 Then 計画書番号 = 基本情報.計画書番号
                Next
            End If
        Next
        ' Format with "0#" pads to at least two digits: 3 becomes "03" and 12 stays "12". Plan 3,
        ' instruction 1 and renew 2 give "No.03-01-02(" followed by the abbreviated era year-month
        ' of 対象年月_計画書. 更新キー is used as the item's value.
        Return New FCLib.cComboData("No." & Format(計画書番号, "0#") & "-" & Format(指示書番号, "0#") & "-" & Format(計画書番号Renew, "0#") & "(" & FCLib.fc.d日付関係.和暦年号のみ簡略YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(対象年月_計画書)) & ")", Me.更新キー)
    End Function
    'Iデータ_基本以降 **********************************
    'key情報
    Public ReadOnly Property Pk_key As Integer
        Get
            ' The key for the Iデータ_基本以降 contract is the plan's own primary key, not the user or
            ' instruction foreign keys.
            Return PK_計画書基準
        End Get
    End Property
    'Iデータ_基本 ***************************************
    Public Overloads Property _pBase基本情報 As cデータ_提供サービス計画書_基本
    ''' <summary>
    ''' Read by SaveData_Lock直後 to limit the renew number to one instruction, and by SaveData_Ado to
    ''' copy the instruction key and number into a new record. SaveData_Ado then sets it to Nothing.
    ''' </summary>
    Public Overloads Property _pBase指示書情報 As cデータ_提供サービス計画書_訪問看護指示書
    '***************************************************************************************************************
    '***************************************************************************************************************

    Public 計画書番号Renew As Integer
    ''' <summary>
    ''' Year-month held as an integer. GetCombodata converts it to the first day of that month
    ''' before formatting it in the Japanese era.
    ''' </summary>
    Public 対象年月_計画書 As Integer
    ''' <summary>
    ''' Foreign key to the instruction record. GetCombodata joins on it, and SaveData_Ado fills it
    ''' from _pBase指示書情報 when saving a new record.
    ''' </summary>
    Public FK_指示書基準 As Integer
    Public 指示書番号 As Integer
    ''' <summary>
    ''' Printed in the consent block. Names longer than 35 bytes switch to a 7-point font there.
    ''' </summary>
    Public 管理者 As String
    ''' <summary>
    ''' SaveData_Ado overwrites this with the currently selected user before every save, and both
    ''' child-table queries filter on it.
    ''' </summary>
    Public FK_利用者 As String
    ''' <summary>
    ''' Replaced from mCashManager on every save, so a value set by hand does not reach the
    ''' database.
    ''' </summary>
    Public 利用者_氏名 As String
    ''' <summary>
    ''' Printed in the right-hand page header. A null date prints only the label.
    ''' </summary>
    Public 作成日 As Date
    Public 作成者 As String
    ''' <summary>
    ''' Body text of the first printed block, under the goal heading.
    ''' </summary>
    Public 看護リハ目標 As String
    Public 年月日 As String
    Public 問題点解決策 As String
    ''' <summary>
    ''' Printed in the remarks block. That block's line count is clamped to the range 1 to 5 from
    ''' the rows left on the page.
    ''' </summary>
    Public 備考 As String
    ''' <summary>
    ''' Printed in the creator rows of the care-insurance new-format layout. The font shrinks from
    ''' 10 to 5 points as the byte length grows.
    ''' </summary>
    Public 作成者1 As String
    Public 作成者2 As String
    ''' <summary>
    ''' Each flag set to True draws a circle over its occupation in the printed list for creator 1.
    ''' The circle positions in PrintKeikakusyo follow the printed order 看護師, 保健師, 理学療法士, 作業療法士,
    ''' 言語聴覚士, which differs from the declaration order here.
    ''' </summary>
    Public 看護師1 As Boolean
    Public 保健師1 As Boolean
    Public 言語聴覚士1 As Boolean
    Public 理学療法士1 As Boolean
    Public 作業療法士1 As Boolean
    ''' <summary>
    ''' The same occupation circles, drawn for creator 2.
    ''' </summary>
    Public 看護師2 As Boolean
    Public 保健師2 As Boolean
    Public 言語聴覚士2 As Boolean
    Public 理学療法士2 As Boolean
    Public 作業療法士2 As Boolean

    ''' <summary>
    ''' Problem/solution rows of this plan. SaveData_Ado writes only entries whose _IsUpdate is
    ''' True: it updates the row with the same 更新キー, or appends a new row when no such row exists.
    ''' </summary>
    Public Property _pCls問題点解決策リスト() As System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
    ''' <summary>
    ''' Entries queued for deletion. After updates and appends, SaveData_Ado deletes the stored row
    ''' carrying each entry's 更新キー.
    ''' </summary>
    Public Property _pCls_DELETE_問題点解決策リスト() As System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)

    ''' <summary>
    ''' Switches the printed goal heading, the planned-occupation heading and the consent sentence
    ''' to the wording for the psychiatric plan.
    ''' </summary>
    Public Is精神計画書 As Boolean
    ''' <summary>
    ''' Selects the layout that prints the hygiene-materials section and, for medical insurance, the
    ''' planned-occupation block.
    ''' </summary>
    Public IsH26年度版様式 As Boolean

    ''' <summary>
    ''' Only checked for whether it contains 有. If it does, 有 is circled and the treatment list is
    ''' printed. If it is empty, neither choice is circled. Any other text circles 無 and prints the
    ''' treatment table empty.
    ''' </summary>
    Public 衛生材料等が必要な処置の有無 As String
    ''' <summary>
    ''' When True and the company record has a non-empty 自己_PK_事業所_76, the consent block prints that
    ''' office's name instead of the one for 自己_PK_事業所_13.
    ''' </summary>
    Public 定期巡回随時対応型訪問介護_中黒_看護計画書として作成 As Boolean

    ''' <summary>
    ''' Treatment rows, saved under the same update-or-append rule as the problem rows. The DELETE
    ''' list that follows works like the problem DELETE list.
    ''' </summary>
    Public Property _pCls処置の内容リスト() As System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
    Public Property _pCls_DELETE処置の内容リスト() As System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)

    ''' <summary>
    ''' Printed only for medical insurance in the H26 layout outside the old format.
    ''' </summary>
    Public 訪問予定の職種 As String

    ''' <summary>
    ''' Returns the runtime type, so a derived class reports its own type rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Shared by all instances. It starts as an empty array with upper bound -1 so that the first
    ''' access to MyPublicFieldList fills it.
    ''' </summary>
    Private Shared mPublicFieldList(-1) As System.Reflection.FieldInfo
    Public ReadOnly Property MyPublicFieldList() As System.Reflection.FieldInfo()
        Get
            ' The UBound check tells the empty initial array from the filled one, so reflection
            ' over a fresh instance runs only while the cache is still empty.
            If UBound(mPublicFieldList) < 0 Then mPublicFieldList = New cデータ_提供サービス計画書_訪問看護計画書().GetType.GetFields
            Return mPublicFieldList
        End Get
    End Property
    Public Sub New()
        ' Default instances go through the full constructor below, so they get the same key
        ' registration and empty child lists as any other instance.
        Me.New(Nothing, "T_サービス計画_提供_訪問看護計画書")
    End Sub
    Public Sub New(ByVal itemList As System.Collections.Generic.List(Of cItemData), ByVal tblName As String)
        ' ModifyList runs only after the base constructor has received itemList and tblName.
        ' Eleven field names are passed, each in its own call.
        MyBase.New(itemList, tblName)
        ModifyList("PK_計画書基準")                  '更新キー
        ModifyList("FK_指示書基準")                  '更新キー
        ModifyList("FK_利用者")                  '更新キー
        ModifyList("利用者_氏名")                  '更新キー
        ModifyList("年月日")                  '更新キー
        ModifyList("問題点解決策")                  '更新キー
        ModifyList("計画書番号Renew")                  '更新キー
        ModifyList("対象年月_計画書")                  '更新キー
        ModifyList("計画書番号")
        ModifyList("FK_計画基準")
        ModifyList("IsH26年度版様式")
        ' Both edit lists start empty rather than Nothing, so callers can add entries at once. The
        ' DELETE lists stay Nothing until assigned, and SaveData_Ado skips them in that state.
        _pCls問題点解決策リスト = New System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
        _pCls処置の内容リスト = New System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
    End Sub

    ''' <summary>
    ''' Adds nothing to the base load. The child lists are not filled here; s_Load問題点解決策 and
    ''' s_Load処置の内容 fill them on demand.
    ''' </summary>
    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        If MyBase.LoadData_Ado(adoObj) = False Then Return False

        Return True
    End Function
    '***************************************************************************************************************
    '***************************************************************************************************************
    Public Sub s_Load問題点解決策()
        ' Replaces the list with the rows stored for this plan and user, in ascending PK_問題点解決策
        ' order, so any unsaved entries in the old list are dropped. PK_計画書基準 and FK_利用者 must
        ' already be set, and single quotes in the user key are doubled for the SQL literal.
        _pCls問題点解決策リスト = New System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
        Dim iWhereString As String = String.Format("[FK_計画書基準]={0} and  [FK_利用者]='{1}'", Me.PK_計画書基準, Replace(Me.FK_利用者, "'", "''"))
        Dim p As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策
        For Each adoObj As FCLib.cAdo In New FCLib.SelectAll("T_サービス計画_提供_訪問看護計画書_問題点解決策", iWhereString, "[PK_問題点解決策] asc", Nothing)
            ' Text columns go through DecodeChar as they are read. The argument order here (更新キー,
            ' 日付, 問題点, 解決策, 評価, PK) is the one the placeholder in PrintKeikakusyo follows to put
            ' "dummy" into the problem column.
            p = New cデータ_提供サービス計画書_訪問看護計画書_問題点解決策(adoObj.GetString("更新キー"), adoObj.GetDate("日付"), FCLib.fc.s文字関係.DecodeChar(adoObj.GetString("問題点"), True), FCLib.fc.s文字関係.DecodeChar(adoObj.GetString("解決策"), True), FCLib.fc.s文字関係.DecodeChar(adoObj.GetString("評価"), True), adoObj.GetInt("PK_問題点解決策"))
            ' Rows just loaded are marked unchanged, so a following SaveData_Ado skips them unless
            ' they are edited.
            p._IsUpdate = False
            _pCls問題点解決策リスト.Add(p)
        Next
    End Sub
    Public Sub s_Load処置の内容()
        ' Same pattern as s_Load問題点解決策 for the table named by _TBL名. The argument order is 更新キー,
        ' 処置の内容, 衛生材料等, 必要量, PK, so a placeholder's "dummy" lands in the treatment column.
        _pCls処置の内容リスト = New System.Collections.Generic.List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
        Dim iWhereString As String = String.Format("[FK_計画書基準]={0} and  [FK_利用者]='{1}'", Me.PK_計画書基準, Replace(Me.FK_利用者, "'", "''"))
        Dim p As cデータ_提供サービス計画書_訪問看護計画書_処置の内容
        For Each adoObj As FCLib.cAdo In New FCLib.SelectAll(cデータ_提供サービス計画書_訪問看護計画書_処置の内容._TBL名, iWhereString, "[PK_処置の内容] asc", Nothing)
            p = New cデータ_提供サービス計画書_訪問看護計画書_処置の内容(adoObj.GetString("更新キー"), FCLib.fc.s文字関係.DecodeChar(adoObj.GetString("処置の内容"), True), FCLib.fc.s文字関係.DecodeChar(adoObj.GetString("衛生材料等"), True), FCLib.fc.s文字関係.DecodeChar(adoObj.GetString("必要量"), True), adoObj.GetInt("PK_処置の内容"))
            p._IsUpdate = False
            _pCls処置の内容リスト.Add(p)
        Next
    End Sub

    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        ' The user key always comes from the current selection, not from the loaded record, so the
        ' record is stored under whichever user is selected when saving.
        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        ' For a new record the instruction link is copied from _pBase指示書情報 and the reference is
        ' then released. On later saves the stored FK_指示書基準 and 指示書番号 are kept as they are.
        If isNew Then
            If _pBase指示書情報 IsNot Nothing Then
                FK_指示書基準 = _pBase指示書情報.PK_指示書基準
                指示書番号 = _pBase指示書情報.指示書番号
            End If
            _pBase指示書情報 = Nothing
        End If

        利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei

        If IsH26年度版様式 = True Then
        End If

        ' The parent row is saved first. If that fails, the method returns before any child row is
        ' written or deleted.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        '----------------------------------------------------------------------------------------------
        '問題点解決策ーーーーーーーーーーーーーーー
        Dim iWhereString As String = ""
        ' Child keys are numbered per user across all plans: the next key is the user's current
        ' maximum plus one. Existing keys up to 17 give 18 for the first appended row and 19 for
        ' the next. A MinValue result starts numbering at 1, and if no record comes back, pk stays
        ' 0.
        If Me._pCls問題点解決策リスト IsNot Nothing AndAlso Me._pCls問題点解決策リスト.Count > 0 Then
            Dim pk As Integer = 0
            Dim selectString As String = String.Format("Select Max([PK_問題点解決策]) As [最大問題番号] From [{0}] where [FK_利用者] = '{1}'", "T_サービス計画_提供_訪問看護計画書_問題点解決策", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
            adoObj.GetRs(selectString)
            If adoObj.EOF = False Then
                If adoObj.GetInt("最大問題番号") = Integer.MinValue Then
                    pk = 1
                Else
                    pk = adoObj.GetInt("最大問題番号") + 1
                End If
            End If

            ' Each entry flagged _IsUpdate is first tried as an update of the row with the same
            ' 更新キー. Only when no such row exists is it appended with the next key, and that key is
            ' also written back into the entry's PK_問題点解決策.
            Dim isUpdated As Boolean = False
            For Each kPl As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In Me._pCls問題点解決策リスト
                isUpdated = False
                If kPl._IsUpdate = True Then
                    iWhereString = String.Format("[更新キー] = '{0}' ", Replace(kPl.更新キー, "'", "''"))
                    For Each kadoObj As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護計画書_問題点解決策", iWhereString, adoObj)
                        kadoObj.SetDate("日付", kPl.p日付)
                        kadoObj.SetString("問題点", kPl.p問題点)
                        kadoObj.SetString("解決策", kPl.p解決策)
                        kadoObj.SetString("評価", kPl.p評価)
                        kadoObj.Update()
                        isUpdated = True
                        ' Only the first row matching the key is updated before leaving the loop.
                        Exit For
                    Next
                    If isUpdated = False Then
                        kPl.PK_問題点解決策 = pk
                        For Each kadoObj As FCLib.cAdo In New FCLib.SelectAppend("T_サービス計画_提供_訪問看護計画書_問題点解決策", adoObj)
                            kadoObj.Append()
                            kadoObj.SetString("FK_利用者", Me.FK_利用者)
                            kadoObj.SetInt("FK_計画書基準", Me.PK_計画書基準)
                            kadoObj.SetDate("日付", kPl.p日付)
                            kadoObj.SetString("問題点", kPl.p問題点)
                            kadoObj.SetString("解決策", kPl.p解決策)
                            kadoObj.SetString("評価", kPl.p評価)
                            kadoObj.SetString("更新キー", kPl.更新キー)
                            kadoObj.SetInt("PK_問題点解決策", kPl.PK_問題点解決策)
                            kadoObj.Update()
                            ' pk advances only when a row is actually appended, so updated entries
                            ' use up no numbers.
                            pk += 1
                            Exit For
                        Next
                    End If
                End If
            Next
        End If

        ' Deletions run after updates and appends. An entry present in both lists therefore ends
        ' up deleted.
        If Me._pCls_DELETE_問題点解決策リスト IsNot Nothing AndAlso Me._pCls_DELETE_問題点解決策リスト.Count > 0 Then
            For Each kPl As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In Me._pCls_DELETE_問題点解決策リスト
                iWhereString = String.Format("[更新キー] = '{0}' ", Replace(kPl.更新キー, "'", "''"))
                For Each kadoObj As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護計画書_問題点解決策", iWhereString, adoObj)
                    ' Delete followed by Update commits the removal of the first row matching the
                    ' key.
                    kadoObj.Delete()
                    kadoObj.Update()
                    Exit For
                Next
            Next
        End If

        '処置の内容ーーーーーーーーーーーーーーー
        If Me._pCls処置の内容リスト IsNot Nothing AndAlso Me._pCls処置の内容リスト.Count > 0 Then
            ' Same per-user numbering, update-or-append and deletion rules as the problem rows,
            ' applied to the treatment table named by _TBL名.
            Dim pk As Integer = 0
            Dim selectString As String = String.Format("Select Max([PK_処置の内容]) As [最大問題番号] From [{0}] where [FK_利用者] = '{1}'", cデータ_提供サービス計画書_訪問看護計画書_処置の内容._TBL名, Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
            adoObj.GetRs(selectString)
            If adoObj.EOF = False Then
                If adoObj.GetInt("最大問題番号") = Integer.MinValue Then
                    pk = 1
                Else
                    pk = adoObj.GetInt("最大問題番号") + 1
                End If
            End If

            Dim isUpdated As Boolean = False
            For Each kPl As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In Me._pCls処置の内容リスト
                isUpdated = False
                If kPl._IsUpdate = True Then
                    iWhereString = String.Format("[更新キー] = '{0}' ", Replace(kPl.更新キー, "'", "''"))
                    For Each kadoObj As FCLib.cAdo In New FCLib.SelectUpdate(cデータ_提供サービス計画書_訪問看護計画書_処置の内容._TBL名, iWhereString, adoObj)
                        kadoObj.SetString("処置の内容", kPl.p処置の内容)
                        kadoObj.SetString("衛生材料等", kPl.p衛生材料等)
                        kadoObj.SetString("必要量", kPl.p必要量)
                        kadoObj.Update()
                        isUpdated = True
                        Exit For
                    Next
                    If isUpdated = False Then
                        kPl.PK_処置の内容 = pk
                        For Each kadoObj As FCLib.cAdo In New FCLib.SelectAppend(cデータ_提供サービス計画書_訪問看護計画書_処置の内容._TBL名, adoObj)
                            kadoObj.Append()
                            kadoObj.SetString("FK_利用者", Me.FK_利用者)
                            kadoObj.SetInt("FK_計画書基準", Me.PK_計画書基準)
                            kadoObj.SetString("処置の内容", kPl.p処置の内容)
                            kadoObj.SetString("衛生材料等", kPl.p衛生材料等)
                            kadoObj.SetString("必要量", kPl.p必要量)
                            kadoObj.SetString("更新キー", kPl.更新キー)
                            kadoObj.SetInt("PK_処置の内容", kPl.PK_処置の内容)
                            kadoObj.Update()
                            pk += 1
                            Exit For
                        Next
                    End If
                End If
            Next
        End If

        If Me._pCls_DELETE処置の内容リスト IsNot Nothing AndAlso Me._pCls_DELETE処置の内容リスト.Count > 0 Then
            For Each kPl As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In Me._pCls_DELETE処置の内容リスト
                iWhereString = String.Format("[更新キー] = '{0}' ", Replace(kPl.更新キー, "'", "''"))
                For Each kadoObj As FCLib.cAdo In New FCLib.SelectUpdate(cデータ_提供サービス計画書_訪問看護計画書_処置の内容._TBL名, iWhereString, adoObj)
                    kadoObj.Delete()
                    kadoObj.Update()
                    Exit For
                Next
            Next
        End If

        ' Reached only when the parent save succeeded. It runs after all child updates, appends
        ' and deletions have been issued.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return True
    End Function
    ''' <summary>
    ''' Fills the numbering fields only for a new record; existing records are left unchanged. The
    ''' method returns True in every case.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        Dim iWhereString As String = ""
        iWhereString = String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))  '利用者単位での連番なので

        iWhereString = ""
        If isNew = True Then '新規の時に最大PKをセットする必要がある
            ' The plan key comes from Get最大_計画基準番号_改 over the whole table, with an empty filter
            ' and True as the flag.
            Me.PK_計画書基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護計画書", "PK_計画書基準", True, iWhereString)
            ' With an instruction attached, the renew number is computed only among this user's
            ' plans for that instruction; otherwise the filter stays empty. If SaveData_Ado has
            ' already run for the new record, _pBase指示書情報 is Nothing and the empty filter applies.
            If _pBase指示書情報 Is Nothing Then
            Else
                iWhereString = String.Format("[FK_利用者] = '{0}' And [FK_指示書基準] ='{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), _pBase指示書情報.PK_指示書基準)  '利用者単位での連番なので
            End If
            Me.計画書番号Renew = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護計画書", "計画書番号Renew", False, iWhereString)

        End If
        Return True
    End Function
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' The parent is deleted first. The child rows are then found by reloading both lists from
        ' the database, so only stored rows are deleted, and afterwards both lists hold the rows
        ' that were just removed.
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        '問題点解決策
        s_Load問題点解決策()
        If _pCls問題点解決策リスト IsNot Nothing AndAlso _pCls問題点解決策リスト.Count > 0 Then
            Dim iWhereString As String = ""
            For Each 問題点解決策 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In _pCls問題点解決策リスト
                iWhereString = String.Format("[更新キー] = '{0}'", Replace(問題点解決策.更新キー, "'", "''"))
                ' This loop has no Exit For, so every row carrying the key is deleted. Each query
                ' gets Nothing instead of the caller's adoObj.
                For Each adoObjx As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護計画書_問題点解決策", iWhereString, Nothing)
                    adoObjx.Delete()
                    adoObjx.Update()
                Next
            Next
        End If

        '処置の内容
        s_Load処置の内容()
        If _pCls処置の内容リスト IsNot Nothing AndAlso _pCls処置の内容リスト.Count > 0 Then
            Dim iWhereString As String = ""
            For Each 処置の内容 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In _pCls処置の内容リスト
                iWhereString = String.Format("[更新キー] = '{0}'", Replace(処置の内容.更新キー, "'", "''"))
                For Each adoObjx As FCLib.cAdo In New FCLib.SelectUpdate(cデータ_提供サービス計画書_訪問看護計画書_処置の内容._TBL名, iWhereString, Nothing)
                    adoObjx.Delete()
                    adoObjx.Update()
                Next
            Next
        End If

        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return True
    End Function
    ''' <summary>
    ''' Lays out the plan body in this order: goal, problem/solution table, optional hygiene and
    ''' treatment section, optional planned-occupation block, remarks, optional creator rows, then
    ''' the consent block. Finished pages are appended to m印刷処理.PrintDataListOfList and
    ''' ThisBlockPdList, while the last page stays in printDataList for the caller. If a table
    ''' cannot fit even on a fresh page, a message is shown and the method returns without adding
    ''' headers.
    ''' </summary>
    Public Sub PrintKeikakusyo(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, _
                               ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer, ByVal iIsヘッダー印刷なし As Boolean, ByVal iIs国書式に合わせる As Boolean, Optional ByVal iShizisyoData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing, Optional ByVal iIsOldFormat As Boolean = False _
                               , Optional ByVal iIs見出し網掛け指定 As Boolean = True)
        ' The heading colour is kept in a field because every cell helper below reads it.
        If iIs見出し網掛け指定 = True Then
            w見出し背景色 = mBrivariaModule.mPrintBackColor_Gray
        Else
            w見出し背景色 = Color.White
        End If
        '**************************************************
        '1ページ目の背景PG領域
        '**************************************************
        Dim GyoKaisu背景Pg As Integer = 0
        Dim List1 As New List(Of List(Of m印刷処理.c複数行))

        Dim ThisBlockPdList As New List(Of List(Of c印刷_Cell))

        Dim PrintGyoBlock As List(Of m印刷処理.c複数行) = New List(Of m印刷処理.c複数行) '印刷する行配列の1ブロック(初期化)
        Dim j As m印刷処理.c複数行 = New m印刷処理.c複数行
        Dim GyoKaisu As Integer

        '本文
        '****************************************************************
        '1ブロック目
        GyoKaisu背景Pg = 0

        PrintGyoBlock = New List(Of m印刷処理.c複数行) '印刷する行配列の1ブロック(初期化)
        j = New m印刷処理.c複数行

        '------------------------------------------------------------------------
        If Is精神計画書 Then
            ' The psychiatric goal heading wraps at width 9 and the other heading at 18.
            j.見出し = m印刷処理.MakeSentence("看護の目標", 9, vbCrLf, False)
        Else
            If IsH26年度版様式 Then
                j.見出し = m印刷処理.MakeSentence("看護・リハビリテーションの目標", 18, vbCrLf, False)
            Else
                j.見出し = m印刷処理.MakeSentence("看護・リハビリテーションの目標", 18, vbCrLf, False)
            End If
        End If

        j.本文 = mBrivariaModule.行指定MakeSentence(看護リハ目標, 36, 5)

        ' Heading and body are resized to the same upper bound 行数, so both can be indexed from 1
        ' by PrintKeikakusyoBody1. The heading's length then sets the cell height there.
        ReDim Preserve j.見出し(j.行数)
        ReDim Preserve j.本文(j.行数)

        PrintGyoBlock.Add(j)
        List1.Add(PrintGyoBlock) '印刷する行配列の1ブロック

        '項目、本文改行数
        Dim i As Integer = 0
        ' The row counter restarts for this plan at 0, gains 10 for print types 1 to 3, and loses
        ' 10 when matching the national form. Type 2 without the national form gives 10, so
        ' Int書き込み可能行数(0) = 55 - 10 = 45. Type 0 with the national form gives -10, which leaves 65
        ' rows.
        Int1ページ目書き込み行 = 0
        Select Case 印刷種別
            Case 1, 2, 3
                Int1ページ目書き込み行 += 10
        End Select

        If iIs国書式に合わせる = True Then Int1ページ目書き込み行 -= 10
        ' The goal block is split into page chunks from the rows left on page i and the later-page
        ' capacity of 65.
        Dim FP背景PG2 As List(Of List(Of List(Of m印刷処理.c複数行))) = m印刷処理.ChangePageList_訪問看護計画書専用(List1, Int書き込み可能行数(i), Int2ページ目以降行数, True)
        GyoKaisu背景Pg = 0
        'サービス計画書
        For Each kList As List(Of List(Of m印刷処理.c複数行)) In FP背景PG2
            'iMaxGyoNumberは通常の行数表示の最大行（たとえば作成年月日などの1行の項目のこと）
            GyoKaisu背景Pg += 1
            ' Every chunk after the first starts a new page. The current page goes into both page
            ' lists, the cursor returns to top 200, the row counter to 0, and i advances, so
            ' Int書き込み可能行数 then uses the later-page capacity.
            If GyoKaisu背景Pg <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0
                i += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)

                ThisBlockPdList.Add(printDataList)
                '1ページの終わり
                printDataList = New List(Of c印刷_Cell)
            End If
            GyoKaisu = 0
            For Each lList As List(Of m印刷処理.c複数行) In kList
                '1pageくり返しの頭に必ず入る(カウントしているのでヘッダーの下であることが保証されている)
                GyoKaisu += 1
                ' Each row list counts only its first entry's 行数 toward the page total.
                Int1ページ目書き込み行 += lList(0).行数
                PrintKeikakusyoBody1(GyoKaisu背景Pg, printDataList, RefTop, lList, GyoKaisu, printWidth)

            Next

        Next

        '心身の状況-------------------------------------------------------------------------------
        List1 = New List(Of List(Of m印刷処理.c複数行))
        GyoKaisu = 0

        PrintGyoBlock = New List(Of m印刷処理.c複数行) '印刷する行配列の1ブロック(初期化)

        ' The saved rows are loaded only when the list is empty, so entries already in a non-empty
        ' list print as they are, saved or not.
        If _pCls問題点解決策リスト Is Nothing OrElse _pCls問題点解決策リスト.Count < 1 Then s_Load問題点解決策()
        Dim 一度だけ見出し印刷をする As Boolean = False
        ' The problem table starts at 4 rows for its headings. Each entry then adds the largest
        ' line count among its four cells.
        Dim 行数計1 As Integer = 4
        Dim 行数計 As Integer = 0
        Dim Max行数 As Integer = 0
        Dim listGyos(3) As Integer

        ' 現ページ書き込み行 adds up the whole table, not only the part that fits on this page. The check
        ' below therefore compares the full table against both capacities.
        Dim 現ページ書き込み行 As Integer = 行数計1

        ' When there are no entries, a placeholder with "dummy" as its problem text is added so
        ' the headings and one blank row still print. PrintKeikakusyoBody2_問題点_解決策_評価または処置の内容
        ' recognises that text and prints a blank instead.
        Dim kk問題点解決策 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 = New cデータ_提供サービス計画書_訪問看護計画書_問題点解決策(" ", Nothing, "dummy", " ", " ", Integer.MinValue)
        If 1 > _pCls問題点解決策リスト.Count Then
            _pCls問題点解決策リスト.Add(kk問題点解決策)
        End If

        For Each 問題点解決策 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In _pCls問題点解決策リスト
            j = New m印刷処理.c複数行

            ' Headings are filled only for the first entry; later entries get one-line blank
            ' headings. The flag flips after the fourth cell of the first entry.
            If 一度だけ見出し印刷をする = False Then
                j.見出し = m印刷処理.MakeSentence("年月日", 6, vbCrLf, False)
            Else
                j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
            End If
            ' A null date prints as an empty cell instead of an era date.
            j.本文 = m印刷処理.MakeSentence(CStr(IIf(FCLib.mAdo.isNullDate(問題点解決策.p日付), "", FCLib.fc.d日付関係.和暦YMD(問題点解決策.p日付, False))), 10, vbCrLf, False)
            listGyos(0) = j.行数
            PrintGyoBlock.Add(j)

            j = New m印刷処理.c複数行
            If 一度だけ見出し印刷をする = False Then
                j.見出し = m印刷処理.MakeSentence("問題点", 3, vbCrLf, False)
            Else
                j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
            End If

            '#問題点解決策編集用
            j.本文 = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(問題点解決策.p問題点, True), 15, vbCrLf, False, False)

            ' The problem cell above wraps at 15, the same width f_Count問題点と解決策_印刷行数 uses through
            ' m一行当たりの文字数_問題点と解決策_問題点. Solution and evaluation wrap at 15 as well.
            listGyos(1) = j.行数
            PrintGyoBlock.Add(j)

            j = New m印刷処理.c複数行
            If 一度だけ見出し印刷をする = False Then
                j.見出し = m印刷処理.MakeSentence("解決策", 3, vbCrLf, False)
            Else
                j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
            End If

            '#問題点解決策編集用
            j.本文 = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(問題点解決策.p解決策, True), 15, vbCrLf, False, False)
            listGyos(2) = j.行数
            PrintGyoBlock.Add(j)

            j = New m印刷処理.c複数行
            If 一度だけ見出し印刷をする = False Then
                j.見出し = m印刷処理.MakeSentence("評価", 3, vbCrLf, False)
                一度だけ見出し印刷をする = True
            Else
                j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
            End If

            '#問題点解決策編集用
            j.本文 = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(問題点解決策.p評価, True), 15, vbCrLf, False, False)
            listGyos(3) = j.行数
            PrintGyoBlock.Add(j)

            ' Example: cells of 1, 3, 2 and 4 lines add 4 rows, so a single entry brings the total
            ' from the 4 heading rows to 8.
            For Each intGyo As Integer In listGyos
                If intGyo > Max行数 Then Max行数 = intGyo
            Next
            行数計 += Max行数
            現ページ書き込み行 += 行数計
            行数計 = 0
            Max行数 = 0
        Next
        List1.Add(PrintGyoBlock)

        ' The table passes if it fits in the rows left on this page, or failing that, on a fresh
        ' page of 65 rows. Beyond that, the user is told how many rows to cut: a total of 70 gives
        ' 70 - 65 = 5.
        If Int書き込み可能行数(i) < 現ページ書き込み行 Then
            If Int2ページ目以降行数 >= 現ページ書き込み行 Then
            Else
                MsgBox("行数が多すぎるため、正しく印刷できません。" & vbCrLf & "計画書No" & kd.計画書番号 & "-" & i指示書番号 & "-" & 計画書番号Renew & "の「問題点と解決策」の行数を " & (現ページ書き込み行 - Int2ページ目以降行数).ToString & " 行減らしてください。")
                ' The open page is emptied and taken out of the shared list. Pages stored earlier
                ' in this call stay where they are, and no headers are added.
                printDataList.Clear()
                m印刷処理.PrintDataListOfList.Remove(printDataList)
                Exit Sub
            End If
        End If
        FP背景PG2 = New List(Of List(Of List(Of m印刷処理.c複数行)))
        ' Pagination counts 4 heading rows. Each resulting page list is wrapped in its own block,
        ' so the loop below starts a new page for every list after the first.
        Dim FP看護計画Xxリスト As List(Of List(Of m印刷処理.c複数行)) = m印刷処理.f_Make看護計画書_薬剤などXXリスト_改ページ対応(List1, i, Int書き込み可能行数(i), Int2ページ目以降行数, 4)

        For Each 次ページリストList As List(Of m印刷処理.c複数行) In FP看護計画Xxリスト
            Dim Block As New List(Of List(Of m印刷処理.c複数行))
            Block.Add(次ページリストList)
            FP背景PG2.Add(Block)
        Next


        GyoKaisu背景Pg = 0
        'サービス計画書
        For Each kList As List(Of List(Of m印刷処理.c複数行)) In FP背景PG2
            'iMaxGyoNumberは通常の行数表示の最大行（たとえば作成年月日などの1行の項目のこと）
            GyoKaisu背景Pg += 1
            If GyoKaisu背景Pg <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0
                i += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)

                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            GyoKaisu = 0
            For Each lList As List(Of m印刷処理.c複数行) In kList
                ' A Nothing entry ends the current page list early.
                If lList Is Nothing Then Exit For
                GyoKaisu += 1
                PrintKeikakusyoBody2_問題点_解決策_評価または処置の内容(GyoKaisu背景Pg, printDataList, RefTop, lList, GyoKaisu, printWidth, False)
            Next
        Next

        ' Remove matches only the placeholder instance. A single real entry stays in place, while
        ' a placeholder added above is taken out again.
        If 1 = _pCls問題点解決策リスト.Count Then
            _pCls問題点解決策リスト.Remove(kk問題点解決策)
        End If
        '1行のデータ発生したら渡す。１ページ超える場合 
        Int1ページ目書き込み行 = Int1ページ目書き込み行 + 1

        ' The hygiene and treatment section prints for the H26 layout, or for care insurance
        ' outside the old format.
        If IsH26年度版様式 Or (Not iIsOldFormat And iShizisyoData.保険区分 = "介護") Then
            ' With no rows left on the page, the section starts on a new page.
            If Int書き込み可能行数(i) < 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0
                i += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)

                ThisBlockPdList.Add(printDataList)
                '1ページの終わり
                printDataList = New List(Of c印刷_Cell)
            End If

            Dim iCell枠1 As c印刷_Cell = New c印刷_Cell(printDataList)

            With iCell枠1
                .top = RefTop
                .height = 58
                .width = 420
                .Text1 = "衛生材料等が必要な処置の有無"
                .BackColor = w見出し背景色
            End With
            ' The copy made with 右方向 is widened to the right edge and left transparent, to hold
            ' the 有 and 無 choices.
            iCell枠1 = iCell枠1.CellCopy(printDataList, FCLib.en.印刷セル_コピー方向.右方向)
            With iCell枠1
                .width = printWidth - .left
                .BackColor = Color.Transparent
            End With

            iCell枠1 = iCell枠1.CellCopy(printDataList, FCLib.en.印刷セル_コピー方向.左方向)
            Dim iNumberOfWith As Integer = 20
            With iCell枠1
                .NoFrame = True
                .width = 40
                .left += 100
                ' 有 is circled whenever the text contains 有.
                If InStr(衛生材料等が必要な処置の有無, "有") > 0 Then .WithCircle = iNumberOfWith
                .Text1 = "有"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            End With

            '★○の印刷
            iCell枠1 = iCell枠1.CellCopy(printDataList, FCLib.en.印刷セル_コピー方向.右方向)
            With iCell枠1
                .left += 100
                ' 無 is circled only when the text is neither empty nor contains 有, so an empty
                ' value leaves both choices uncircled.
                If InStr(衛生材料等が必要な処置の有無, "有") > 0 OrElse "" = 衛生材料等が必要な処置の有無 Then
                    .WithCircle = 0
                Else
                    .WithCircle = iNumberOfWith
                End If
                .Text1 = "無"
            End With
            ' The choice row counts as 2 rows and moves the cursor down by its cell height of 58.
            Int1ページ目書き込み行 += 2
            RefTop += iCell枠1.height

            ' Treatment rows are read from the database only when the list is empty.
            If _pCls処置の内容リスト Is Nothing OrElse _pCls処置の内容リスト.Count < 1 Then s_Load処置の内容()
            一度だけ見出し印刷をする = False

            '------------------------------------------------------------------------
            listGyos = New Integer(1) {}

            List1 = New List(Of List(Of m印刷処理.c複数行))
            PrintGyoBlock = New List(Of m印刷処理.c複数行) '印刷する行配列の1ブロック(初期化)

            '1個分のセルの内容が行をまたいでいても、1個の塊として一緒に印刷しないと見栄えが悪い
            'そこでまず一個の内容を渡して行の塊をそろえて取得してから、複数の塊を連結させる
            Dim 見出し行数 As Integer = _pXXリストの見出し行数
            Dim 行数計2 As Integer = 0
            Max行数 = 0
            listGyos = New Integer(3) {}

            Dim bef計画_処置の内容リスト As List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容) = New List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)(_pCls処置の内容リスト.ToArray)
            ' When 無 is chosen, the treatment table prints empty: the list is cleared here and the
            ' placeholder below is added.
            If InStr(衛生材料等が必要な処置の有無, "有") > 0 OrElse "" = 衛生材料等が必要な処置の有無 Then
            Else
                _pCls処置の内容リスト.Clear()
            End If


            Dim k処置の内容 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 = Nothing

            If 1 > _pCls処置の内容リスト.Count Then
                ' The placeholder carries "dummy" as its treatment text. That lands in row 1 of
                ' its group, just as the problem placeholder does.
                k処置の内容 = New cデータ_提供サービス計画書_訪問看護計画書_処置の内容(" ", "dummy", " ", " ", Integer.MinValue)
                _pCls処置の内容リスト.Add(k処置の内容)
            End If

            ' Each treatment becomes four rows: a blank spacer row, then treatment, material and
            ' amount. This matches the four-row groups the body printer expects, and the spacer
            ' fills the hidden first column.
            For Each 処置の内容 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In _pCls処置の内容リスト
                j = New m印刷処理.c複数行
                j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
                j.本文 = {""}
                PrintGyoBlock.Add(j)

                j = New m印刷処理.c複数行
                If 一度だけ見出し印刷をする = False Then
                    j.見出し = m印刷処理.MakeSentence("処置の内容", 20, vbCrLf, False)
                Else
                    j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
                End If
                ' The treatment cell wraps at 18, the width f_Count処置の内容_印刷行数 uses; the material
                ' and amount cells use 18 as well.
                j.本文 = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(処置の内容.p処置の内容, True), 18, vbCrLf, False, False)

                listGyos(1) = j.行数
                PrintGyoBlock.Add(j)

                j = New m印刷処理.c複数行
                If 一度だけ見出し印刷をする = False Then
                    j.見出し = m印刷処理.MakeSentence("衛生材料(種類・サイズ)等", 20, vbCrLf, False)
                Else
                    j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
                End If
                j.本文 = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(処置の内容.p衛生材料等, True), 18, vbCrLf, False, False)

                listGyos(2) = j.行数
                PrintGyoBlock.Add(j)

                j = New m印刷処理.c複数行
                If 一度だけ見出し印刷をする = False Then
                    j.見出し = m印刷処理.MakeSentence("必要量", 20, vbCrLf, False)
                    一度だけ見出し印刷をする = True
                Else
                    j.見出し = m印刷処理.MakeSentence("", 1, vbCrLf, False)
                End If

                j.本文 = FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(処置の内容.p必要量, True), 18, vbCrLf, False, False)

                listGyos(3) = j.行数
                PrintGyoBlock.Add(j)

                ' listGyos(0) is never set in this loop and stays 0, so each group adds the
                ' largest of its three content cells. 見出し行数 started from the 4 heading rows of
                ' _pXXリストの見出し行数.
                For Each intGyo As Integer In listGyos
                    If intGyo > Max行数 Then Max行数 = intGyo
                Next
                行数計2 += Max行数
                見出し行数 += 行数計2
                行数計2 = 0
                Max行数 = 0
            Next
            ' All treatment groups form one block, which the call below paginates as a whole.
            List1.Add(PrintGyoBlock)

            ' Same fit test and message as for the problem table, this time naming the treatment
            ' table.
            If Int書き込み可能行数(i) < 見出し行数 Then
                If Int2ページ目以降行数 >= 見出し行数 Then
                Else
                    MsgBox("行数が多すぎるため、正しく印刷できません。" & vbCrLf & "計画書No" & kd.計画書番号 & "-" & i指示書番号 & "-" & 計画書番号Renew & "の「処置の内容」の行数を " & (見出し行数 - Int2ページ目以降行数).ToString & " 行減らしてください。")
                    printDataList.Clear()
                    m印刷処理.PrintDataListOfList.Remove(printDataList)
                    Exit Sub
                End If
            End If

            FP背景PG2 = New List(Of List(Of List(Of m印刷処理.c複数行)))
            FP看護計画Xxリスト = m印刷処理.f_Make看護計画書_薬剤などXXリスト_改ページ対応(List1, i, Int書き込み可能行数(i), Int2ページ目以降行数, 4)

            For Each 次ページリストList As List(Of m印刷処理.c複数行) In FP看護計画Xxリスト
                Dim Block As New List(Of List(Of m印刷処理.c複数行))
                Block.Add(次ページリストList)
                FP背景PG2.Add(Block)
            Next

            GyoKaisu背景Pg = 0
            'サービス計画書
            For Each kList As List(Of List(Of m印刷処理.c複数行)) In FP背景PG2
                'iMaxGyoNumberは通常の行数表示の最大行（たとえば作成年月日などの1行の項目のこと）
                GyoKaisu背景Pg += 1
                If GyoKaisu背景Pg <> 1 Then
                    RefTop = 200
                    Int1ページ目書き込み行 = 0
                    i += 1
                    m印刷処理.PrintDataListOfList.Add(printDataList)

                    ThisBlockPdList.Add(printDataList)
                    '1ページの終わり
                    printDataList = New List(Of c印刷_Cell)
                End If
                GyoKaisu = 0
                For Each lList As List(Of m印刷処理.c複数行) In kList
                    If lList Is Nothing Then Exit For
                    GyoKaisu += 1
                    ' True hides the first column and divides the width into three equal content
                    ' columns.
                    PrintKeikakusyoBody2_問題点_解決策_評価または処置の内容(GyoKaisu背景Pg, printDataList, RefTop, lList, GyoKaisu, printWidth, True)
                Next
            Next
            ' Restoring the copy brings back the full list and also drops the placeholder,
            ' whichever way it was added.
            _pCls処置の内容リスト = bef計画_処置の内容リスト
        End If
        '------------------------------------------------------------------------
        Int1ページ目書き込み行 = Int1ページ目書き込み行 + 1
        ' The planned-occupation block prints only for medical insurance in the H26 layout outside
        ' the old format.
        If iShizisyoData.保険区分 = "医療" AndAlso Not iIsOldFormat AndAlso IsH26年度版様式 Then

            '↓クリア
            List1 = New List(Of List(Of m印刷処理.c複数行))
            PrintGyoBlock = New List(Of m印刷処理.c複数行) '印刷する行配列の1ブロック(初期化)

            'YYYブロック追加
            j = New m印刷処理.c複数行
            '------------------------------------------------------------------------
            If Is精神計画書 Then
                j.見出し = m印刷処理.MakeSentence("訪問予定の職種" & vbCrLf & "（※当該月に作業療法士による訪問が" & vbCrLf & "　予定されている場合に記載）", 20, vbCrLf, False)
            Else
                j.見出し = m印刷処理.MakeSentence("訪問予定の職種" & vbCrLf & "（※当該月に理学療法士等による訪問が" & vbCrLf & "　予定されている場合に記載）", 20, vbCrLf, False)
            End If

            j.本文 = mBrivariaModule.行指定MakeSentence(訪問予定の職種, 36, 0)

            ReDim Preserve j.見出し(j.行数)
            ReDim Preserve j.本文(j.行数)
            PrintGyoBlock.Add(j)

            List1.Add(PrintGyoBlock)

            ' First moves to a new page when the block's lines exceed the rows left, then prints
            ' the block through the shared pagination helper.
            Dim ChangedPage As Boolean = f_ChangePage_行数指定で改ページ(j.行数, Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, i)
            m_PrintKeikakusyoBody1(List1, printWidth, printDataList, ThisBlockPdList, RefTop, i)


        End If
        ' The remarks text is limited to the rows left on the current page, clamped to 1 through
        ' 5, and set to 5 when no row is left. For example, 12 rows left gives 5, 3 gives 3, and 0
        ' or fewer gives 5.
        Dim iTmp訪問回数 As Integer = Int書き込み可能行数(i)
        Dim iTmp訪問回数1 As Integer = iTmp訪問回数
        If iTmp訪問回数1 <= 0 Then iTmp訪問回数1 = 5
        Dim 訪問回数 As Integer = Math.Min(5, Math.Max(1, iTmp訪問回数1))

        List1 = New List(Of List(Of m印刷処理.c複数行))
        PrintGyoBlock = New List(Of m印刷処理.c複数行) '印刷する行配列の1ブロック(初期化)
        j = New m印刷処理.c複数行

        If iShizisyoData.保険区分 = "介護" And Not iIsOldFormat Then
            j.見出し = m印刷処理.MakeSentence("備考(特別な管理を要する内容、その他留意すべき事項等)", 18, vbCrLf, False)
        Else
            j.見出し = m印刷処理.MakeSentence("備考", 8, vbCrLf, False)
        End If

        j.本文 = mBrivariaModule.行指定MakeSentence(備考, 36, 訪問回数)

        ReDim Preserve j.見出し(j.行数)
        ReDim Preserve j.本文(j.行数)
        PrintGyoBlock.Add(j)
        List1.Add(PrintGyoBlock)

        '本文
        FP背景PG2 = New List(Of List(Of List(Of m印刷処理.c複数行)))
        ' The page split receives the unclamped rows left, including zero or negative values.
        FP背景PG2 = m印刷処理.ChangePageList_訪問看護計画書専用(List1, iTmp訪問回数, Int2ページ目以降行数, True)

        ' With no row left, the first chunk is skipped and the next one starts a new page, the
        ' same rule m_PrintKeikakusyoBody1 follows.
        Dim 次ページ行があれば印刷する As Boolean = iTmp訪問回数 <= 0
        GyoKaisu背景Pg = 0
        'サービス計画書
        For Each kList As List(Of List(Of m印刷処理.c複数行)) In FP背景PG2
            'iMaxGyoNumberは通常の行数表示の最大行（たとえば作成年月日などの1行の項目のこと）
            GyoKaisu背景Pg += 1

            If 次ページ行があれば印刷する Then 次ページ行があれば印刷する = False : Continue For

            If GyoKaisu背景Pg <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0
                i += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)

                ThisBlockPdList.Add(printDataList)
                '1ページの終わり
                printDataList = New List(Of c印刷_Cell)
            End If
            GyoKaisu = 0

            For Each lList As List(Of m印刷処理.c複数行) In kList
                '1pageくり返しの頭に必ず入る(カウントしているのでヘッダーの下であることが保証されている)
                GyoKaisu += 1
                Int1ページ目書き込み行 += lList(0).行数
                PrintKeikakusyoBody1(GyoKaisu背景Pg, printDataList, RefTop, lList, GyoKaisu, printWidth)
            Next
        Next

        ' The creator rows appear only for care insurance outside the old format.
        If iShizisyoData.保険区分 = "介護" And Not iIsOldFormat Then
            ' A new page is started when the cursor is at or past 2790 - 460 = 2330.
            If RefTop >= 2790 - 460 Then
                RefTop = 200
                m印刷処理.PrintDataListOfList.Add(printDataList)

                ThisBlockPdList.Add(printDataList)

                '1ページの終わり
                printDataList = New List(Of c印刷_Cell)
            End If


            Dim iCell枠1 As c印刷_Cell = New c印刷_Cell '本文側の枠
            Dim iCell枠2 As c印刷_Cell = New c印刷_Cell '見出し側の枠
            iCell枠2 = New c印刷_Cell
            printDataList.Add(iCell枠2)
            With iCell枠2
                .top = RefTop
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "作成者①"
                .FontBold = False
                .height = 58
                .width = 170
                .BackColor = w見出し背景色
            End With
            ' The font steps down with the byte length of 作成者1 from ByteLengthFromString: up to 26
            ' bytes gives 10 points, up to 29 gives 9, up to 34 gives 8, up to 40 gives 7, up to
            ' 47 gives 6, and anything longer gives 5. A 30-byte name prints at 8.
            Dim hensuu As Integer = 10
            iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
            With iCell枠1
                .top = RefTop
                .left = 170
                .FontName = "ＭＳ ゴシック"
                If FCLib.fc.s文字関係.ByteLengthFromString(作成者1) <= 26 Then
                    hensuu = 10
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者1) <= 29 Then
                    hensuu = 9
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者1) <= 34 Then
                    hensuu = 8
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者1) <= 40 Then
                    hensuu = 7
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者1) <= 47 Then
                    hensuu = 6
                Else
                    hensuu = 5
                End If
                .Fontsize = hensuu
                .Text1 = "氏名:" & 作成者1
                .FontBold = False
                .height = 58
                .width = 570
                .BackColor = Color.White
            End With

            iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
            With iCell枠1
                .top = RefTop
                .left = 740
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "職種：看護師・保健師・理学療法士・作業療法士・言語聴覚士"
                .FontBold = False
                .height = 58
                .width = printWidth - 740
                .BackColor = Color.White
            End With


            ' With any occupation flag set, the cursor moves down CInt(58 / 2) = 29 so the circles
            ' sit on the lower half of the row, then another 29 afterwards. With no flag set it
            ' moves a whole 58, so the row always advances 58.
            If 看護師1 = True Or 保健師1 = True Or 言語聴覚士1 = True Or 理学療法士1 = True Or 作業療法士1 = True Then
                RefTop = RefTop + CInt(iCell枠1.height / 2)
                ' The circles sit at x 910, 1060, 1240, 1460 and 1670, each 30 wide, following the
                ' order of the printed occupation list.
                If 看護師1 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 保健師1 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 150
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 理学療法士1 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 330
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 作業療法士1 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 550
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 言語聴覚士1 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 760
                        .width = 30
                        .top = RefTop
                    End With
                End If
                RefTop = RefTop + CInt(iCell枠2.height / 2)
            Else
                RefTop = RefTop + 58
            End If
            ' Creator 2 repeats the creator 1 layout below it, with the same widths 170, 570 and
            ' printWidth - 740.
            iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            With iCell枠1
                .top = RefTop
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "作成者②"
                .FontBold = False
                .height = 58
                .width = 170
                .BackColor = w見出し背景色
            End With
            ' Same byte-length font steps as creator 1, applied to 作成者2.
            hensuu = 10
            iCell枠1 = iCell枠1.CellCopy(iCell枠1, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
            With iCell枠1
                .top = RefTop
                .left = 170
                .FontName = "ＭＳ ゴシック"
                If FCLib.fc.s文字関係.ByteLengthFromString(作成者2) <= 26 Then
                    hensuu = 10
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者2) <= 29 Then
                    hensuu = 9
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者2) <= 34 Then
                    hensuu = 8
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者2) <= 40 Then
                    hensuu = 7
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(作成者2) <= 47 Then
                    hensuu = 6
                Else
                    hensuu = 5
                End If
                .Fontsize = hensuu
                .Text1 = "氏名:" & 作成者2
                .FontBold = False
                .height = 58
                .width = 570
                .BackColor = Color.White
            End With

            iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
            With iCell枠1
                .top = RefTop
                .left = 740
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "職種：看護師・保健師・理学療法士・作業療法士・言語聴覚士"
                .FontBold = False
                .height = 58
                .width = printWidth - 740
                .BackColor = Color.White
            End With


            If 看護師2 = True Or 保健師2 = True Or 言語聴覚士2 = True Or 理学療法士2 = True Or 作業療法士2 = True Then
                RefTop = RefTop + CInt(iCell枠1.height / 2)
                If 看護師2 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 保健師2 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 150
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 理学療法士2 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 330
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 作業療法士2 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 550
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 言語聴覚士2 = True Then
                    iCell枠1 = iCell枠2.CellCopy(iCell枠2, printDataList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                    With iCell枠1
                        .AttrCircle = True
                        .left = 910 + 760
                        .width = 30
                        .top = RefTop
                    End With
                End If
                RefTop = RefTop + CInt(iCell枠2.height / 2)
            Else
                RefTop = RefTop + 58
            End If

        End If

        ' A new page is started before the consent block when the cursor is at or past 2790 - 580
        ' = 2210.
        If RefTop >= 2790 - 580 Then
            RefTop = 200
            m印刷処理.PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)

            '1ページの終わり
            printDataList = New List(Of c印刷_Cell)
        End If
        PrintKeikakusyo同意欄(printDataList, RefTop, printWidth, 印刷種別, iIs国書式に合わせる, kd, iShizisyoData)

        'datalist印刷は最後にまとめて行う作戦（↓）
        '1ページずつ印刷する
        Dim 印刷データの最初からのページ番号 As Integer = 1
        ' Headers are added only now that the page count is known. The stored pages are numbered
        ' 1, 2 and so on in order, and the open last page gets the next number.
        For Each 印刷データのページ As List(Of c印刷_Cell) In ThisBlockPdList
            PrintHeader(kd, printWidth, 印刷データのページ, 印刷データの最初からのページ番号, 印刷種別, i指示書番号, iIsヘッダー印刷なし, iIs国書式に合わせる, iShizisyoData)
            印刷データの最初からのページ番号 += 1
        Next
        PrintHeader(kd, printWidth, printDataList, 印刷データの最初からのページ番号, 印刷種別, i指示書番号, iIsヘッダー印刷なし, iIs国書式に合わせる, iShizisyoData)
    End Sub
    ''' <summary>
    ''' Adds header cells to one page. On page 1 of print types 1 to 3 it adds a 350 offset and a
    ''' tri-fold guide, and type 2 also gets the physician's envelope address. Unless headers are
    ''' suppressed, it prints the optional outside creation date, the user, the plan number, the
    ''' date and the creator on the right. Page 1 outside the national form gets a physician block,
    ''' and every page gets its number.
    ''' </summary>
    Private Sub PrintHeader(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal printWidth As Integer, ByRef pdList As System.Collections.Generic.List(Of c印刷_Cell), ByVal PageNo As Integer, ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer,
                            ByVal iIsヘッダー印刷なし As Boolean, ByVal iIs国書式に合わせる As Boolean, Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)

        Dim iFirst As Boolean = (PageNo = 1)
        Dim i印刷種別指定用 As Integer
        Select Case 印刷種別
            Case 1, 2, 3
                i印刷種別指定用 = 1
            Case Else
                i印刷種別指定用 = 0
        End Select
        ' True only on page 1 of print types 1, 2 or 3.
        Dim i解決 As Boolean = (iFirst And i印刷種別指定用 = 1)
        Dim offsetRefTop As Integer
        If i解決 Then
            If 印刷種別 = 2 Then
                ' When no instruction is given, a new empty instruction record is used so that its
                ' address fields can be read.
                If iShiziData Is Nothing Then iShiziData = New cデータ_提供サービス計画書_訪問看護指示書
                Dim Cell As c印刷_Cell = New c印刷_Cell()

                pdList.Add(Cell)

                With Cell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .NoFrame = True
                    ' The postal mark is added only in front of a non-empty postcode.
                    If iShiziData.主治医住所_郵便番号.Length > 0 Then .Text1 = "〒"
                    .Text1 &= iShiziData.主治医住所_郵便番号
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .width = printWidth
                    .left = 20
                    .top = 80
                    .height = 50
                End With


                Dim textJyusyo(2) As String
                Dim size As Integer = 12

                textJyusyo = Abstract提供サービス計画書_印刷_訪問看護.f_Make窓付き封筒用_住所(iShiziData.主治医住所_都道府県, iShiziData.主治医住所_市区町村, iShiziData.主治医住所_その他, size)

                ' Resizing to upper bound 2 makes sure indexes 1 and 2 exist even when fewer
                ' address lines come back.
                ReDim Preserve textJyusyo(2)

                Cell = Cell.CellCopy(Cell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                With Cell
                    .FontSet(size, "ＭＳ ゴシック", False, False)
                    ' Each following address line is copied from the previous cell and moved 50
                    ' lower.
                    .top += 50
                    .Text1 = textJyusyo(1)
                End With

                Cell = Cell.CellCopy(Cell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                With Cell
                    .top += 50
                    .Text1 = textJyusyo(2)
                End With

                Cell = Cell.CellCopy(Cell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                With Cell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 12
                    .FontBold = False
                    .top += 50
                    .Text1 = iShiziData.主治医_病院名1
                End With

                Cell = Cell.CellCopy(Cell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                With Cell
                    .NoFrame = True
                    .width = 600
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右寄せ
                    .top += 50
                    If iShiziData.主治医_医師名.Length > 0 Then
                        Dim text医師 As String = m印刷処理.append敬称_様など(Replace(iShiziData.主治医_医師名, "　", " "), FCLib.PropIni.訪問看護計画報告_窓付き封筒_主治医宛敬称, True)
                        ' A doctor's name with honorific of up to 30 bytes prints in this cell
                        ' after the padding. Longer names go into a separate cell 200 further
                        ' right, at 10 points up to 34 bytes and 9 points beyond.
                        If 30 >= FCLib.fc.s文字関係.ByteLengthFromString(text医師) Then
                            .Text1 = "　　　 " & text医師
                        Else
                            Dim cel2 As c印刷_Cell = Cell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
                            With cel2
                                .left += 200
                                If 34 >= FCLib.fc.s文字関係.ByteLengthFromString(text医師) Then
                                    .FontSet(10, "ＭＳ ゴシック", False, False)
                                Else
                                    .FontSet(9, "ＭＳ ゴシック", False, False)
                                End If
                                .Text1 = text医師
                            End With
                        End If
                    End If

                End With

                Cell.left += 200

                Dim Cell3 As c印刷_Cell = Cell.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
                With Cell3
                    .NoFrame = True
                    .left = 20
                    .width = 150
                    .height = 55
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ

                End With


                ' MakeSentence arrays are used from index 1, so a Length above 2 means at least
                ' two lines. Two lines print at 7 points; a single line prints at 8.
                Dim ary病院名2 As String() = m印刷処理.MakeSentence(iShiziData.主治医_病院名2, 6, vbCrLf, False)
                If 2 < ary病院名2.Length Then
                    Cell3.FontSet(7, "ＭＳ ゴシック", False, False)
                    Cell3.Text1 = ary病院名2(1)
                    Cell3.Text2 = ary病院名2(2)
                Else
                    Cell3.FontSet(8, "ＭＳ ゴシック", False, False)
                    Cell3.Text1 = ary病院名2(1)

                End If

            End If
            ' Header content on this page starts 350 lower, below the address block.
            offsetRefTop = 350
            '三つ折りの線を印刷する-------------------------------------------------------------------------------
            mBrivariaModule.Print三つ折り線ガイド(printWidth, pdList)
        Else
            offsetRefTop = 0
        End If

        Dim Cell1 As c印刷_Cell
        If iIsヘッダー印刷なし = True Then
        Else
            '作成年月日が設定されている場合、ヘッダーの上にミニ作成年月日を印刷する
            Dim cel As c印刷_Cell

            ' The small creation date above the header prints only when the resource setting holds
            ' a date.
            If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then

                cel = New c印刷_Cell()

                pdList.Add(cel)

                With cel
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False

                    If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = True Then
                        .Text1 = " 作成年月日　　　年　　月　　日"
                    Else
                        .Text1 = " 作成年月日　" & FCLib.fc.d日付関係.和暦YMD(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                    End If

                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .width = 500
                    .left = 0
                    ' On page 1 it sits 60 below the offset; on later pages it sits at the offset.
                    If PageNo = 1 Then
                        .top = offsetRefTop + 60
                    Else
                        .top = offsetRefTop
                    End If
                    .height = 50
                End With
            End If

            Cell1 = New c印刷_Cell
            pdList.Add(Cell1)
            With Cell1
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                ' The right-hand header column starts at x 1300, and its later rows are copied
                ' downward from this cell.
                .left = 1300

                ' This repeats the first-page and print-type test of i解決: the column starts 20
                ' below the offset in that case and at 0 otherwise.
                Dim iFirstPage As Boolean = (PageNo = 1)
                Dim i印刷種別指定用2 As Integer
                Select Case 印刷種別
                    Case 1, 2, 3
                        i印刷種別指定用2 = 1
                    Case Else
                        i印刷種別指定用2 = 0
                End Select
                Dim i解決2 As Boolean = (iFirstPage And i印刷種別指定用2 = 1)

                If i解決2 Then
                    .top = offsetRefTop + 20
                Else
                    .top = 0
                End If

                .height = 50
                .height = 30
                .width = 50

                .Text1 = "利用者:"
                ' The user name gets 様 and is passed through ConvertSecretString with the
                ' PrintOption個人情報印刷抑止_計画書_アセスメント等 setting.
                Dim text利用者 As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0), "様", True)
                Dim iCell As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, Cell1, text利用者, 0, 0, 0, Cell1.left + 120, printWidth - Cell1.left - 120)

            End With

            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            With Cell1
                ' Plan 3, instruction 1 and renew 2 print as "No.  03 - 01 - 02".
                .Text1 = "No." & Space(2) & Format(kd.計画書番号, "0#") & Space(1) & "-" & Space(1) & Format(i指示書番号, "0#") & Space(1) & "-" & Space(1) & Format(計画書番号Renew, "0#")
            End With
            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            If Not FCLib.mAdo.isNullDate(作成日) Then
                Cell1.Text1 = "作成日:" & FCLib.fc.d日付関係.和暦YMD(作成日, False)
            Else
                Cell1.Text1 = "作成日:"
            End If
            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            Cell1.Text1 = "作成者:"
            Abstract提供サービス計画書_印刷_訪問看護.s_Print右上のヘッダー情報_作成者(Cell1, pdList, 作成者)
        End If


        If 1 = PageNo Then

            ' Matching the national form skips the physician block on page 1.
            If iIs国書式に合わせる Then

            Else
                ' The physician block sits 212 below the raised offset: 290 + 212 = 502 normally,
                ' and 350 + 290 + 212 = 852 on an envelope first page.
                offsetRefTop += 290
                If iShiziData Is Nothing Then iShiziData = New cデータ_提供サービス計画書_訪問看護指示書

                Dim p_Org As String = iShiziData.主治医_病院名1
                Dim aryOrg(2) As String

                aryOrg = m印刷処理.MakeSentence(p_Org, 16, vbCrLf, False)

                ReDim Preserve aryOrg(2)

                ' '枠外
                Dim iCell枠外2 As c印刷_Cell = New c印刷_Cell
                iCell枠外2 = iCell枠外2.CellCopy(iCell枠外2, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                With iCell枠外2
                    .BackColor = Color.White
                    .left = 360
                    .width = 590
                    .top = offsetRefTop + 212
                    .height = 70
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                End With
                Dim iCell枠外3 As c印刷_Cell

                iCell枠外3 = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, iCell枠外2, p_Org, 0, 0, 0, 0, iCell枠外2.width - 4)

                Dim iCell枠外4 As c印刷_Cell

                iCell枠外4 = iCell枠外2.CellCopy(iCell枠外2, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
                With iCell枠外4
                    .left += 160
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .width = 280
                    .BackColor = Color.White
                End With

                Dim iCell枠内要素 As c印刷_Cell
                iCell枠内要素 = iCell枠外4.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
                With iCell枠内要素
                    .top += 14
                End With
                Abstract提供サービス計画書_印刷_訪問看護.s_Setヘッダー_主治医Cell(pdList, iCell枠内要素, iShiziData.主治医_医師名)

                Dim iCell枠外5 As c印刷_Cell
                iCell枠外5 = iCell枠外4.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
                With iCell枠外5
                    .FontSet(6, "ＭＳ ゴシック", False, False)
                    .height /= 2
                    ' The second hospital line is cut to 28 half-width characters and printed at 6
                    ' points in the upper half of the cell height.
                    .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(iShiziData.主治医_病院名2, 28, False)
                End With

                iCell枠外4 = iCell枠外4.CellCopy(iCell枠外4, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
                With iCell枠外4
                    .left += 160
                    .FontSet(10, "ＭＳ ゴシック", False, False)
                    ' The telephone number also goes through ConvertSecretString with the same
                    ' print setting as the user name.
                    .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iShiziData.主治医_TEL, 0)

                    .width = 270
                End With

            End If
        End If
        Cell1 = New c印刷_Cell
        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
        With Cell1
            ' The page number is centred across the full width at top 2800 on every page.
            .top = 2800
            .left = 0
            .width = printWidth
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = CStr(PageNo)
            .NoFrame = True
        End With


    End Sub
    ''' <summary>
    ''' Draws one heading/body row from StrList(0): a framed heading cell 630 wide, then a framed
    ''' body cell copied with 右方向 that fills the rest of printWidth. Each has frameless text cells,
    ''' one per line. The row height comes from the heading's line count, and RefTop moves to the
    ''' bottom of the row.
    ''' </summary>
    Private Sub PrintKeikakusyoBody1(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)
        Dim strGyo As Integer = 35
        Dim lineCnt As Integer = 0

        Dim RefTopHist As Integer = RefTop

        '本文
        Dim Ary As String()

        Ary = StrList(0).見出し

        ' MakeSentence arrays are used from index 1. Resizing makes sure index 1 exists when the
        ' text was empty.
        If Ary.Length <= 1 Then ReDim Preserve Ary(1)
        ' A line break inside the first heading line drops the line pitch from 35 to 10.
        If InStr(Ary(1), vbCr) > 0 Then
            strGyo = 10
        End If
        Dim cell As c印刷_Cell = New c印刷_Cell
        pdList.Add(cell)
        With cell

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ

            .top = RefTop
            .left = 0
            ' Example: a 3-line heading has Length 4, which at pitch 35 gives (4 - 1) * 35 + 10 =
            ' 115.
            .height = (Ary.Length - 1) * strGyo + 10
            .width = 630
            .BackColor = w見出し背景色

        End With

        ' The cursor moves to the bottom of the frame before the text cells are placed relative to
        ' that frame.
        RefTop = cell.top + cell.height
        Dim iCell1 As c印刷_Cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

        With iCell1
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = Ary(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ

            .top += 10
            .left += 1
            .height = strGyo
            .BackColor = Color.Transparent

        End With

        ' Lines from index 2 on are stacked one cell each, copied with 下方向 from the previous line.
        For idx As Integer = 2 To Ary.Length - 1
            iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)

            iCell1.Text1 = Ary(idx)
        Next

        Ary = StrList(0).本文

        If Ary.Length <= 1 Then ReDim Preserve Ary(1)

        ' The body frame is copied from the heading frame and keeps its height, with a white
        ' background.
        cell = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
        With cell
            .NoFrame = False
            .width = printWidth - .left
            .BackColor = Color.White
        End With

        iCell1 = cell.CellCopy(cell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

        With iCell1
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = Ary(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top += 5
            .height = strGyo
            .BackColor = Color.White
        End With

        For idx As Integer = 2 To Ary.Length - 1
            iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            iCell1.Text1 = Ary(idx)
        Next

    End Sub
    ''' <summary>
    ''' Prints a table from StrList in groups of four rows, one group per entry, across four
    ''' columns. Heading cells are drawn only for the first group, and every content cell in a group
    ''' takes that group's tallest line count. In treatment mode the first column has width 0 with
    ''' no frame or text, and the other three share printWidth equally.
    ''' </summary>
    Private Sub PrintKeikakusyoBody2_問題点_解決策_評価または処置の内容(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer, Optional ByVal is処置の内容として印刷する As Boolean = False)
        Dim strGyo As Integer = 30
        Dim RefTopHist As Integer = RefTop

        '本文
        Dim Ary As String()

        Dim lineCnt As Integer = 0

        Dim is第1ブロックの後半処理完了済 As Boolean = False
        Dim iCell1 As c印刷_Cell
        Dim TopHist As Integer
        Dim HabaHist As Integer
        Dim ThisGyoMaxLine As Integer
        Dim vCell As c印刷_Cell

        Dim is第1ブロックの前半処理完了済 = False
        Dim 項目名称の列幅 As Integer
        ' With printWidth 1790 the label column is 1790 - 3 * 500 = 290. In treatment mode it is 0
        ' and each detail column is CInt(1790 / 3) = 597.
        Dim 項目詳細情報の列幅 As Integer = 500
        項目名称の列幅 = printWidth - 項目詳細情報の列幅 * 3
        If is処置の内容として印刷する Then
            項目名称の列幅 = 0
            項目詳細情報の列幅 = CInt(printWidth / 3)
        End If
        vCell = New c印刷_Cell
        pdList.Add(vCell)
        ' The placeholder from PrintKeikakusyo carries "dummy" as the first body line of row 1.
        ' When it is seen, the second column prints a blank in place of that line.
        If StrList(1).本文(1) = "dummy" Then
            is第1ブロックの前半処理完了済 = True
        End If
        Dim aryOffset As Integer = 4
        ' Groups start every 4 rows, so 8 rows give groups at 0 and 4. Rows beyond the last full
        ' group of four are not printed.
        For aryHead As Integer = 0 To StrList.Count - aryOffset Step aryOffset

            ' Headings are drawn only for the first group. TopHist keeps their top so the other
            ' heading cells line up with it.
            If is第1ブロックの後半処理完了済 = False Then

                Int1ページ目書き込み行 += 1
                Ary = StrList(aryHead).見出し
                If Ary.Length <= 1 Then ReDim Preserve Ary(1)
                '項目、改行がもしあれば終了
                If InStr(Ary(1), vbCr) > 0 Then
                    strGyo = 10
                End If

                With vCell
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    .Text1 = ""
                    .NoFrame = False
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ

                    .top = RefTop
                    .left = 0
                    ' Heading cells are two line pitches tall, which is 60 at the default pitch of
                    ' 30.
                    .height = strGyo * 2
                    .width = 項目名称の列幅
                    .BackColor = w見出し背景色
                    If is処置の内容として印刷する = True Then
                        .NoFrame = True
                        .width = 0
                        .BackColor = Color.White
                    End If
                    TopHist = vCell.top
                    HabaHist = vCell.left
                End With
                iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                With iCell1
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = Ary(1)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ

                    .top += 10
                    .left += 1
                    .height = strGyo

                    If is処置の内容として印刷する = True Then .Text1 = ""

                End With

                For idx As Integer = 2 To Ary.Length - 1
                    iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                    iCell1.Text1 = Ary(idx)
                    iCell1.BackColor = Color.Transparent
                Next
                ' The content row starts below the heading cell, and RefTop follows it.
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)

                RefTop = vCell.top

            Else
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            End If

            ' Only the first column's line count is added to the row counter.
            Int1ページ目書き込み行 += StrList(aryHead).行数
            ThisGyoMaxLine = Math.Max(StrList(aryHead).行数, StrList(aryHead + 1).行数)
            ThisGyoMaxLine = Math.Max(ThisGyoMaxLine, StrList(aryHead + 2).行数)
            ThisGyoMaxLine = Math.Max(ThisGyoMaxLine, StrList(aryHead + 3).行数)
            ' Example: contents of 2, 3, 1 and 4 lines give 4 * 30 + 10 = 130 for every cell in
            ' the row.
            ThisGyoMaxLine = ThisGyoMaxLine * strGyo + 10

            With vCell
                .NoFrame = False
                .height = ThisGyoMaxLine
                .width = 項目名称の列幅
                ' HabaHist is the label column's left edge, recorded while the headings were
                ' drawn.
                .left = HabaHist
                .BackColor = Color.White
                .top = RefTop
                If is処置の内容として印刷する = True Then

                    .width = 0
                    .NoFrame = True
                End If

            End With

            Ary = StrList(aryHead).本文

            If Ary.Length <= 1 Then ReDim Preserve Ary(1)

            iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

            With iCell1
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = Ary(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .top += 5
                .height = strGyo
                If is処置の内容として印刷する = True Then .Text1 = ""

            End With
            For idx As Integer = 2 To Ary.Length - 1
                iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                iCell1.Text1 = Ary(idx)
            Next
            ' For the first group, a heading cell is copied with 右方向 at TopHist and its content
            ' cell is copied below it. Later groups go straight to the next content cell with 右方向.
            If is第1ブロックの後半処理完了済 = False Then

                Ary = StrList(aryHead + 1).見出し
                If Ary.Length <= 1 Then ReDim Preserve Ary(1)

                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)

                With vCell
                    .NoFrame = False
                    .top = TopHist
                    .width = 項目詳細情報の列幅
                    .height = strGyo * 2
                    .BackColor = w見出し背景色
                End With
                iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

                With iCell1
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = Ary(1)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ

                    .top += 5
                    .height = strGyo
                    .BackColor = Color.Transparent

                End With

                For idx As Integer = 2 To Ary.Length - 1
                    iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                    iCell1.Text1 = Ary(idx)
                Next
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            Else
                '内容
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)

            End If
            Ary = StrList(aryHead + 1).本文

            If Ary.Length <= 1 Then ReDim Preserve Ary(1)

            With vCell
                .NoFrame = False
                .top = RefTop
                .width = 項目詳細情報の列幅
                .height = ThisGyoMaxLine
                .BackColor = Color.White
            End With
            iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

            With iCell1
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                ' Once the placeholder has been seen, this blanks the first line of the second
                ' column in every group.
                If is第1ブロックの前半処理完了済 = True Then
                    .Text1 = " "
                Else
                    .Text1 = Ary(1)
                End If
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .top += 5
                .height = strGyo
            End With
            For idx As Integer = 2 To Ary.Length - 1
                iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                iCell1.Text1 = Ary(idx)
            Next

            If is第1ブロックの後半処理完了済 = False Then
                Ary = StrList(aryHead + 2).見出し
                If Ary.Length <= 1 Then ReDim Preserve Ary(1)
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)

                With vCell
                    .NoFrame = False
                    .width = 項目詳細情報の列幅
                    .top = TopHist
                    .height = strGyo * 2
                    .BackColor = w見出し背景色
                End With
                iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

                With iCell1
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = Ary(1)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ

                    .top += 5
                    .height = strGyo
                    .BackColor = Color.Transparent
                End With
                For idx As Integer = 2 To Ary.Length - 1
                    iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                    iCell1.Text1 = Ary(idx)
                Next
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            Else
                '内容
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
            End If
            Ary = StrList(aryHead + 2).本文

            If Ary.Length <= 1 Then ReDim Preserve Ary(1)

            With vCell
                .NoFrame = False
                .height = ThisGyoMaxLine
                .top = RefTop
                .width = 項目詳細情報の列幅
                .BackColor = Color.White
            End With
            iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

            With iCell1
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = Ary(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .top += 5
                .height = strGyo
            End With
            For idx As Integer = 2 To Ary.Length - 1
                iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                iCell1.Text1 = Ary(idx)
            Next

            If is第1ブロックの後半処理完了済 = False Then
                Ary = StrList(aryHead + 3).見出し
                If Ary.Length <= 1 Then ReDim Preserve Ary(1)
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
                With vCell
                    .NoFrame = False
                    .width = 項目詳細情報の列幅
                    .top = TopHist
                    .height = strGyo * 2
                    .BackColor = w見出し背景色
                End With
                iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

                With iCell1
                    .Fontsize = 9
                    .FontBold = False
                    .NoFrame = True
                    .Text1 = Ary(1)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ

                    .top += 5
                    .height = strGyo
                    .BackColor = Color.Transparent
                End With
                For idx As Integer = 2 To Ary.Length - 1
                    iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                    iCell1.Text1 = Ary(idx)
                Next
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                ' After the fourth column the headings are complete, so later groups draw only
                ' content.
                is第1ブロックの後半処理完了済 = True
            Else
                '内容
                vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
            End If
            Ary = StrList(aryHead + 3).本文

            If Ary.Length <= 1 Then ReDim Preserve Ary(1)

            With vCell
                .NoFrame = False
                .height = ThisGyoMaxLine
                .top = RefTop
                .width = 項目詳細情報の列幅
                .BackColor = Color.White
            End With
            ' The cursor moves to the bottom of the row so the next group starts below it.
            RefTop = vCell.top + vCell.height

            iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
            With iCell1
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = Ary(1)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .top += 5
                .height = strGyo
            End With
            For idx As Integer = 2 To Ary.Length - 1
                iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                iCell1.Text1 = Ary(idx)
            Next

        Next


    End Sub

    ''' <summary>
    ''' Draws StrList(0) and StrList(1) side by side as two heading/body pairs with fixed widths
    ''' 210, 350, 310 and 950. The row height comes from the first heading's line count, as in
    ''' PrintKeikakusyoBody1, and RefTop moves to the bottom of the row.
    ''' </summary>
    Private Sub PrintKeikakusyoBody2(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)
        Dim strGyo As Integer = 35
        Dim lineCnt As Integer = 0
        Dim RefTopHist As Integer = RefTop

        '本文
        Dim Ary As String()

        Ary = StrList(0).見出し

        If Ary.Length <= 1 Then ReDim Preserve Ary(1)

        '項目、改行がもしあれば終了
        If InStr(Ary(1), vbCr) > 0 Then
            strGyo = 10
        End If

        Dim iCell1 As c印刷_Cell
        Dim vCell As c印刷_Cell = New c印刷_Cell
        pdList.Add(vCell)
        With vCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top = RefTop
            .left = 0
            .height = (Ary.Length - 1) * strGyo + 10
            .width = 210
            .BackColor = w見出し背景色
        End With

        RefTop = vCell.top + vCell.height
        iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

        With iCell1
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = Ary(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top += 10
            .left += 1
            .height = strGyo
        End With

        For idx As Integer = 2 To Ary.Length - 1
            iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            iCell1.Text1 = Ary(idx)
        Next

        Ary = StrList(0).本文

        If Ary.Length <= 1 Then ReDim Preserve Ary(1)

        vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
        With vCell
            .NoFrame = False
            .width = 350
            .BackColor = Color.White
        End With

        iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

        With iCell1
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = Ary(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top += 5
            .height = strGyo
        End With

        For idx As Integer = 2 To Ary.Length - 1
            iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            iCell1.Text1 = Ary(idx)
        Next


        Ary = StrList(1).見出し

        If Ary.Length <= 1 Then ReDim Preserve Ary(1)
        vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
        With vCell
            .NoFrame = False
            .width = 310
            .BackColor = w見出し背景色

        End With

        iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

        With iCell1
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = Ary(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top += 5
            .height = strGyo
            .BackColor = Color.Transparent
        End With
        For idx As Integer = 2 To Ary.Length - 1
            iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            iCell1.Text1 = Ary(idx)
        Next

        Ary = StrList(1).本文

        If Ary.Length <= 1 Then ReDim Preserve Ary(1)

        vCell = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
        With vCell
            .NoFrame = False
            .width = 950
            .BackColor = Color.White
        End With

        iCell1 = vCell.CellCopy(vCell, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)

        With iCell1
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = Ary(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .top += 5
            .height = strGyo
        End With

        For idx As Integer = 2 To Ary.Length - 1
            iCell1 = iCell1.CellCopy(iCell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            iCell1.Text1 = Ary(idx)
        Next

    End Sub
    ''' <summary>
    ''' Prints the closing sentence, the plan date, an addressee block chosen by the 欄外宛名 setting,
    ''' the own office name, and the manager with a seal mark. For print types 0 and 1 it adds
    ''' optional consent and proxy signature rows. The cells are chained with CellCopy, so their
    ''' positions follow from this first cell at RefTop + 50.
    ''' </summary>
    Private Sub PrintKeikakusyo同意欄(ByRef pdList As System.Collections.Generic.List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer, _
                                      ByVal 印刷種別 As Integer, ByVal iIs国書式に合わせる As Boolean, ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)

        Dim Cell1 As c印刷_Cell = New c印刷_Cell
        pdList.Add(Cell1)
        With Cell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            ' Care insurance or the psychiatric plan uses the shorter sentence.
            If iShiziData.保険区分 = "介護" OrElse Is精神計画書 Then
                .Text1 = "上記の訪問看護計画書に基づき指定訪問看護を実施いたします。"
            Else
                .Text1 = "上記の訪問看護計画書に基づき指定訪問看護又は看護サービスの提供を実施いたします。"
            End If

            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .left = 0
            .top = RefTop + 50
            .height = 50
            .width = 1790
        End With

        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
        With Cell1
            ' Without a plan date, the year, month and day are left blank; otherwise spaces are
            ' put around 年, 月 and 日.
            If FCLib.mAdo.isNullDate(PropIni_.訪問看護計画報告_計画日) Then
                .Text1 = "　　　　年　　月　　日"
            Else
                .Text1 = FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(PropIni_.訪問看護計画報告_計画日, "")
                .Text1 = Replace(.Text1, "年", " 年 ")
                .Text1 = Replace(.Text1, "月", " 月 ")
                .Text1 = Replace(.Text1, "日", " 日 ")
            End If


            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            .height = 50
            .width = 600
        End With

        ' AndAlso binds tighter than OrElse. The physician branch runs when the setting is 主治医, or
        ' when it is 窓付き封筒に従う and the print type is 2. The care-manager branch works the same way
        ' with type 3, and every other case prints the user name before 様.
        If PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.主治医 OrElse PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.窓付き封筒に従う AndAlso 印刷種別 = 2 Then
            '主治医
            '---------------------------------------
            If iShiziData Is Nothing Then iShiziData = New cデータ_提供サービス計画書_訪問看護指示書
            Dim p氏名 As String = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, m印刷処理.append敬称_様など(Replace(iShiziData.主治医_医師名, "　", " "), PropIni_.訪問看護計画報告_欄外宛名_主治医宛敬称, True), 0)
            Dim is改行する As Boolean
            ' A name with honorific of up to 24 bytes stays on one line beside the hospital.
            ' Longer names go on an extra line, which also changes how far the office label is
            ' moved up.
            If 24 >= FCLib.fc.s文字関係.ByteLengthFromString(p氏名) Then
                is改行する = False
            Else
                is改行する = True
            End If
            Cell1 = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
            With Cell1
                .left = 30
                .Text1 = iShiziData.主治医_病院名1
                .Fontsize = 10
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                If False = is改行する Then
                    .top += 50
                End If
            End With
            Cell1 = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
            With Cell1
                .left = 30
                .width = 315
                .Text1 = iShiziData.主治医_病院名2
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                ' The second hospital line prints at 7 points when it exceeds 8 bytes, otherwise
                ' at 8.
                If 8 < FCLib.fc.s文字関係.ByteLengthFromString(Cell1.Text1) Then
                    .Fontsize = 7
                Else
                    .Fontsize = 8
                End If
            End With

            Cell1 = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右方向)
            With Cell1
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .Fontsize = 10
                If is改行する = False Then
                    .Text1 = p氏名
                Else
                    .Text1 = ""
                    Dim Cell2 As c印刷_Cell = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
                    With Cell2
                        .left = 30
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                        .Text1 = "　　" & p氏名
                        .Fontsize = 10
                    End With
                End If
            End With

            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
            With Cell1
                .left = 800
                .Fontsize = 10
                .Text1 = "事 業 所 名"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                If is改行する = False Then
                    ' Moving up two or one rows of 50 keeps the office label level with the first
                    ' addressee row.
                    .top -= 50 * 2
                Else
                    .top -= 50

                End If


                .height = 50
                .width = 1490
            End With
            '---------------------------------------
        ElseIf PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.ケアマネ OrElse PropIni_.訪問看護計画書_欄外宛名 = en.訪問看護計画書_欄外宛名.窓付き封筒に従う AndAlso 印刷種別 = 3 Then
            Dim iFontSize As Integer = 12
            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            With Cell1
                .left = 30
                .top += 50
                .Fontsize = 10
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                ' The office name is tried with 43 first, and 46 is used when that comes back
                ' empty.
                If mBrivariaModule.Get事業所名称_サービス種別(kd.支援事業所_番号, 43) <> "" Then
                    .Text1 = mBrivariaModule.Get事業所名称_サービス種別(kd.支援事業所_番号, 43)
                Else
                    .Text1 = mBrivariaModule.Get事業所名称_サービス種別(kd.支援事業所_番号, 46)
                End If

                Dim ary事業所名() As String = m印刷処理.MakeSentence(Cell1.Text1, 20, vbCrLf, False)
                ReDim Preserve ary事業所名(2)
                ' If the name needs a second line at width 20, it is split again at 25 and printed
                ' on two lines at 8 points in a separate cell, leaving this cell empty.
                If "" <> ary事業所名(2) Then
                    ary事業所名 = m印刷処理.MakeSentence(Cell1.Text1, 25, vbCrLf, False)
                    ReDim Preserve ary事業所名(2)
                    Cell1.Text1 = ""
                    Dim cell3 As c印刷_Cell = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
                    With cell3
                        .Fontsize = 8
                        .Text1 = ary事業所名(1)
                        .Text2 = ary事業所名(2)
                    End With
                End If


            End With

            '★主治医事業所名と医師名印刷
            Dim Cell2 As c印刷_Cell
            Cell2 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            With Cell2
                .Fontsize = iFontSize
                .left = 0

                If kd.支援事業所_ケアマネ.Length > 0 Then

                    Dim aryOrg() As String
                    aryOrg = m印刷処理.MakeSentence(kd.支援事業所_ケアマネ, 17, vbCrLf, False)

                    ReDim Preserve aryOrg(2)
                    ' A care-manager name that needs a second line at width 17 prints at iFontSize
                    ' - 2 = 10 in ＭＳ Ｐゴシック.
                    If "" <> aryOrg(2) Then
                        .FontSet(iFontSize - 2, "ＭＳ Ｐゴシック", False, False)
                    End If
                    .Text1 = "　　　" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, m印刷処理.append敬称_様など(kd.支援事業所_ケアマネ, "様", True), 0)
                End If
            End With

            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
            With Cell1
                .left = 800
                .Fontsize = 10
                .top -= 50

                .Text1 = "事 業 所 名"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .height = 50
                .width = 1490
            End With

        Else
            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
            With Cell1
                .Text1 = Space(22) & "様"
                .top += 50
                .height = 100
                .width = 800
            End With

            '★サービス提供事業所名と医師名印刷------------------------------
            Dim Cell2 As c印刷_Cell = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
            With Cell2
                .Fontsize = 12
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .left += 130

                .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).simei, 0)
                ' A user name of 20 bytes or more is split at 13 and printed on two lines at 10
                ' points in its own cell, and the original cell is emptied.
                If 20 <= FCLib.fc.s文字関係.ByteLengthFromString(Cell2.Text1) Then
                    Dim aryName() As String = m印刷処理.MakeSentence(Cell2.Text1, 13, vbCrLf, False)
                    ReDim Preserve aryName(2)

                    Dim cell3 As c印刷_Cell = Cell2.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)

                    With cell3

                        .left -= 0
                        .FontSet(10, "ＭＳ ゴシック", False, False)
                        .Text1 = aryName(1)
                        .Text2 = aryName(2)
                    End With
                    Cell2.Text1 = ""
                End If

            End With
            Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
            With Cell1
                .Text1 = "事 業 所 名"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                .top -= 50
                .height = 50
                .width = 1490
            End With
        End If


        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
        Dim ary自己事業所名() As String
        ' The office for 自己_PK_事業所_76 is used only when the flag is set and that key is non-empty;
        ' otherwise the name for 自己_PK_事業所_13 is printed.
        If 定期巡回随時対応型訪問介護_中黒_看護計画書として作成 = True AndAlso Not String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業所_76) Then
            ary自己事業所名 = FCLib.fc.s文字関係.MakeSentence(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_76).GetKobetuMeisyo(76), 25, vbCrLf, False, False)
        Else
            ary自己事業所名 = FCLib.fc.s文字関係.MakeSentence(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_13).GetKobetuMeisyo(13), 25, vbCrLf, False, False)
        End If

        ReDim Preserve ary自己事業所名(2)

        ' One line prints in the cell itself. Two lines go into a pair of 9-point cells, 30 high,
        ' with the first raised by 4.
        If "" = ary自己事業所名(2) Then
            Cell1.Text1 = "　" & ary自己事業所名(1)
        Else
            Cell1.Text1 = ""
            Dim cell3 As c印刷_Cell = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
            With cell3
                .FontSet(9, "ＭＳ ゴシック", False, False)
                .top -= 4
                .height = 30
                .Text1 = "　" & ary自己事業所名(1)
            End With
            cell3 = cell3.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
            With cell3
                .Text1 = "　" & ary自己事業所名(2)
            End With
        End If


        Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
        With Cell1
            .Text1 = "管 理 者 氏 名  "

            .height = 50
            .width = 800
        End With
        ' The manager's name starts 280 into the manager row. Names over 35 bytes drop to 7
        ' points, are centred vertically and are moved down 6.
        Dim Cell管理者 As c印刷_Cell = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
        With Cell管理者
            .left += 280
            .Text1 = 管理者
            If 35 >= FCLib.fc.s文字関係.ByteLengthFromString(.Text1) Then
            Else
                .top += 6
                .FontSet(7, "ＭＳ ゴシック", False, False)
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
            End If
        End With
        ' The seal mark sits 100 in from the right edge of the page.
        Dim Cell印 As c印刷_Cell = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
        With Cell印
            .left = printWidth - 100
            .Text1 = "印"
        End With

        ' Signature rows are added only for print types 0 and 1, and each part has its own
        ' setting.
        If 印刷種別 = 1 OrElse 印刷種別 = 0 Then
            Dim Cell2 As c印刷_Cell
            Cell2 = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)

            Dim w日付 As Integer = 600
            Dim w氏名 As Integer = 350

            ' The consent row takes its sentence from mCashManager's initial values, followed by a
            ' blank date 600 wide, 氏名 350 wide, and an underlined field that ends in 印.
            If FCLib.PropIni.訪問看護計画報告_利用者の同意日署名捺印欄を設ける Then
                Cell1 = Cell2.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
                With Cell1

                    .Text1 = mCashManager.m初期値情報.訪問看護計画書_利用者同意欄文章
                    .left = 0
                    .width = 800

                    .top += 40
                End With

                Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.下方向, 1)
                With Cell1

                    .width = w日付
                    .Text1 = "　　　　年　　月　　日"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央寄せ
                End With

                Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)

                With Cell1
                    .Text1 = "氏名"
                    .width = w氏名
                End With

                Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
                With Cell1
                    .Text1 = Space(30) & "印"
                    .WithUnderLine = 1
                End With
                ' The proxy row goes below the consent row when that row was printed; otherwise it
                ' follows the manager row.
                Cell2 = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
            End If

            If FCLib.PropIni.訪問看護計画報告_代筆者名続柄代筆理由を設ける Then

                ' The proxy label starts at x 600, the date width, so it lines up with the 氏名
                ' column above.
                Cell1 = Cell1.CellCopy(Cell2, pdList, FCLib.en.印刷セル_コピー方向.左方向, 1)
                Dim cell代筆者 As c印刷_Cell = Cell1

                With Cell1

                    .Text1 = "代筆者"
                    .left = w日付
                    .width = 350
                End With

                Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
                With Cell1

                    .Text1 = Space(30) & "印"
                    .WithUnderLine = 1
                End With

                Cell1 = Cell1.CellCopy(Cell1, pdList, FCLib.en.印刷セル_コピー方向.右方向, 1)
                With Cell1
                    .left = 1450
                    ' Extra padding is added inside the parentheses when the relationship text
                    ' exceeds 6 bytes.
                    .Text1 = "（続柄：　　　" & CStr(IIf(6 >= FCLib.fc.s文字関係.ByteLengthFromString(FCLib.PropIni.訪問看護計画報告_代筆者の続柄), "", "　　　")) & ")"
                End With

                Cell1 = Cell1.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左方向)
                With Cell1
                    .left += 56
                    Dim aryDairi() As String = m印刷処理.MakeSentence(FCLib.PropIni.訪問看護計画報告_代筆者の続柄, 6, vbCrLf, False)
                    ReDim Preserve aryDairi(2)
                    ' A relationship that fits one line at width 6 prints as is. Up to 16 bytes it
                    ' prints whole at 8 points; longer text prints as two lines at 7 points.
                    If "" = aryDairi(2) Then
                        .Text1 = aryDairi(1)
                    ElseIf 16 >= FCLib.fc.s文字関係.ByteLengthFromString(FCLib.PropIni.訪問看護計画報告_代筆者の続柄) Then
                        .FontSet(8, "ＭＳ ゴシック", False, False)
                        .Text1 = FCLib.PropIni.訪問看護計画報告_代筆者の続柄
                    Else
                        .FontSet(7, "ＭＳ ゴシック", False, False)
                        .Text1 = aryDairi(1)
                        .Text2 = aryDairi(2)
                    End If
                End With

                ' The reason for proxy signing goes on a row below the proxy label, starting at
                ' the left edge.
                Cell1 = cell代筆者.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下方向)
                With Cell1
                    .left = 0
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左寄せ
                    .width = 0
                    .Text1 = "代筆の理由：" & FCLib.PropIni.訪問看護計画報告_代筆理由
                End With
            End If
        End If

    End Sub

    '------------------------------------------------------------------------------------
    Private Function Int書き込み可能行数(ByVal Page数 As Integer) As Integer
        ' Returns the rows left on page Page数: page 0 allows 55 and every later page allows
        ' Int2ページ目以降行数 (65), minus the rows already counted. Page 0 with 10 rows used gives 45;
        ' page 2 with 70 used gives -5, which callers treat as no room.
        If Page数 = 0 Then
            Return 55 - Int1ページ目書き込み行
        Else
            Return Int2ページ目以降行数 - Int1ページ目書き込み行
        End If
    End Function

    ''' <summary>
    ''' Sums, per entry, the largest line count among problem, solution and evaluation at the widths
    ''' in the m一行当たりの文字数 fields. Since MakeSentence arrays start at index 1, Length - 1 is the line
    ''' count. An entry with 2, 4 and 1 lines counts 4. Heading rows are not included.
    ''' </summary>
    Public Function f_Count問題点と解決策_印刷行数(ByVal iリスト As List(Of cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)) As Integer
        f_Count問題点と解決策_印刷行数 = 0
        Dim i最終行の行数 As Integer
        For Each kk問題点解決策 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 In iリスト
            i最終行の行数 = 0
            i最終行の行数 = Math.Max(i最終行の行数, FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(kk問題点解決策.p問題点, True), m一行当たりの文字数_問題点と解決策_問題点, vbCrLf, False, False).Length - 1)
            i最終行の行数 = Math.Max(i最終行の行数, FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(kk問題点解決策.p解決策, True), m一行当たりの文字数_問題点と解決策_解決策, vbCrLf, False, False).Length - 1)
            i最終行の行数 = Math.Max(i最終行の行数, FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(kk問題点解決策.p評価, True), m一行当たりの文字数_問題点と解決策_評価, vbCrLf, False, False).Length - 1)
            f_Count問題点と解決策_印刷行数 += i最終行の行数
        Next
    End Function
    ''' <summary>
    ''' Same rule for treatments: per entry, the largest line count of treatment, material and
    ''' amount at width 18, summed without heading rows.
    ''' </summary>
    Public Function f_Count処置の内容_印刷行数(ByVal iリスト As List(Of cデータ_提供サービス計画書_訪問看護計画書_処置の内容)) As Integer
        f_Count処置の内容_印刷行数 = 0
        For Each k処置の内容 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 In iリスト
            Dim i最終行の行数 As Integer = 0
            i最終行の行数 = Math.Max(i最終行の行数, FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(k処置の内容.p処置の内容, True), m一行当たりの文字数_処置の内容_処置の内容, vbCrLf, False, False).Length - 1)
            i最終行の行数 = Math.Max(i最終行の行数, FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(k処置の内容.p衛生材料等, True), m一行当たりの文字数_処置の内容_衛生材料等, vbCrLf, False, False).Length - 1)
            i最終行の行数 = Math.Max(i最終行の行数, FCLib.fc.s文字関係.MakeSentence(FCLib.fc.s文字関係.DecodeChar(k処置の内容.p必要量, True), m一行当たりの文字数_処置の内容_必要量, vbCrLf, False, False).Length - 1)
            f_Count処置の内容_印刷行数 += i最終行の行数
        Next
    End Function
    ''' <summary>
    ''' Splits the row lists into page chunks from the rows left on page Page数 and prints each chunk
    ''' through PrintKeikakusyoBody1. Every chunk after the first starts a new page, advancing Page数
    ''' and resetting the cursor and the row counter.
    ''' </summary>
    Private Sub m_PrintKeikakusyoBody1(ByVal iGyoList As List(Of List(Of m印刷処理.c複数行)), ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer)
        Dim i書き込み可能行数 As Integer = Int書き込み可能行数(Page数)
        Dim FP背景PG2 As List(Of List(Of List(Of m印刷処理.c複数行)))
        FP背景PG2 = New List(Of List(Of List(Of m印刷処理.c複数行)))

        FP背景PG2 = m印刷処理.ChangePageList_訪問看護計画書専用(iGyoList, i書き込み可能行数, Int2ページ目以降行数, True)
        Dim 次ページ行があれば印刷する As Boolean = 0 >= i書き込み可能行数
        Dim GyoKaisu背景Pg As Integer = 0
        'サービス計画書
        For Each kList As List(Of List(Of m印刷処理.c複数行)) In FP背景PG2
            'iMaxGyoNumberは通常の行数表示の最大行（たとえば作成年月日などの1行の項目のこと）
            GyoKaisu背景Pg += 1
            ' With no row left, the first chunk is skipped and the next chunk starts a fresh page.
            If 次ページ行があれば印刷する Then 次ページ行があれば印刷する = False : Continue For

            If GyoKaisu背景Pg <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0
                Page数 += 1
                m印刷処理.PrintDataListOfList.Add(printDataList)

                ThisBlockPdList.Add(printDataList)
                '1ページの終わり
                printDataList = New List(Of c印刷_Cell)
            End If
            Dim GyoKaisu As Integer = 0
            For Each lList As List(Of m印刷処理.c複数行) In kList
                '1pageくり返しの頭に必ず入る(カウントしているのでヘッダーの下であることが保証されている)
                GyoKaisu += 1
                Int1ページ目書き込み行 += lList(0).行数
                PrintKeikakusyoBody1(GyoKaisu背景Pg, printDataList, RefTop, lList, GyoKaisu, printWidth)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Starts a new page when a block of the given line count does not fit; a block that fits
    ''' changes nothing and returns False. The parameter Int1ページ目書き込み行 hides the field of that name
    ''' while Int書き込み可能行数 reads the field, so the two stay in step only when the caller passes that
    ''' field, as PrintKeikakusyo does.
    ''' </summary>
    Public Function f_ChangePage_行数指定で改ページ(ByVal i印刷しようとしている行数 As Integer, ByRef Int1ページ目書き込み行 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), _
                                                        ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean
        Dim i書き込み可能行数 As Integer = Int書き込み可能行数(Page数)
        If i印刷しようとしている行数 <= i書き込み可能行数 Then Return False
        Dim iHistInt1ページ目書き込み行 As Integer = Int1ページ目書き込み行
        Dim ithisTop As Integer = RefTop
        ' Adding more lines than remain takes the remainder to zero or below, which makes the call
        ' below break the page. With 10 rows left and 12 lines, the remainder is -2.
        Int1ページ目書き込み行 += i印刷しようとしている行数
        Dim ret改ページされた As Boolean = f_ChangePage_残り行数無しなら改ページ(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, Page数)
        If ret改ページされた = True Then
        Else
            Int1ページ目書き込み行 = iHistInt1ページ目書き込み行
            RefTop = ithisTop
        End If
        Return ret改ページされた
    End Function

    ''' <summary>
    ''' When no row is left, stores the page in both lists, starts a new page with a frameless first
    ''' cell, resets the cursor to 200 and the counter to 0, and advances Page数. Returns whether
    ''' that happened.
    ''' </summary>
    Public Function f_ChangePage_残り行数無しなら改ページ(ByRef Int1ページ目書き込み行 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean
        Dim i書き込み可能行数 As Integer = Int書き込み可能行数(Page数)
        If i書き込み可能行数 <= 0 Then

            RefTop = 200
            Int1ページ目書き込み行 = 0
            Page数 += 1
            m印刷処理.PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)

            '1ページの終わり
            printDataList = New List(Of c印刷_Cell)

            Dim iCell1 As c印刷_Cell

            iCell1 = New c印刷_Cell
            iCell1.NoFrame = True
            printDataList.Add(iCell1)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Later-page capacity minus the table heading rows: 65 - 4 = 61.
    ''' </summary>
    Public ReadOnly Property _p最大_印刷可能行数() As Integer
        Get
            Return Int2ページ目以降行数 - _pXXリストの見出し行数
        End Get
    End Property
    Public ReadOnly Property _pXXリストの見出し行数() As Integer
        Get
            ' The heading rows counted for the problem and treatment tables. PrintKeikakusyo
            ' starts its treatment total from this value.
            Return 4
        End Get
    End Property

    ''' <summary>
    ''' Set at the start of PrintKeikakusyo and read by every cell helper, so those helpers rely on
    ''' that call having run first.
    ''' </summary>
    Private w見出し背景色 As Color
    ''' <summary>
    ''' Wrap widths used by the two line-count functions. They match the widths 15 and 18 written
    ''' into PrintKeikakusyo, so changing one without the other makes the counts disagree with the
    ''' print.
    ''' </summary>
    Private m一行当たりの文字数_問題点と解決策_問題点 As Integer = 15
    Private m一行当たりの文字数_問題点と解決策_解決策 As Integer = m一行当たりの文字数_問題点と解決策_問題点
    Private m一行当たりの文字数_問題点と解決策_評価 As Integer = m一行当たりの文字数_問題点と解決策_問題点
    Private m一行当たりの文字数_処置の内容_処置の内容 As Integer = 18
    Private m一行当たりの文字数_処置の内容_衛生材料等 As Integer = m一行当たりの文字数_処置の内容_処置の内容
    Private m一行当たりの文字数_処置の内容_必要量 As Integer = m一行当たりの文字数_処置の内容_処置の内容
    ''' <summary>
    ''' Running row count for the current page, shared by all print helpers. Int書き込み可能行数 subtracts
    ''' it from the page capacity, and every page break resets it to 0.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ''' <summary>
    ''' Row capacity of every page after the first; page 0 uses 55 inside Int書き込み可能行数.
    ''' </summary>
    Private Int2ページ目以降行数 As Integer = 65
End Class
