' Edits the satellite rows of one service type at a time in a grid, while originalList keeps the
' rows of every service type. Rows added through the grid go into both the bound list and
' addedList. Deleted rows are flagged and dropped from the bound list. copyOriginalList later
' merges the additions into originalList and moves flagged rows into originalDeleteList.
' reloadGridView does that merge before rebinding to a service type, invalidサテライト情報 checks
' originalList, and each add, delete or cell edit raises GridViewValueChanged.
Imports System.ComponentModel

Public Class Myサテライト情報GridView

    Public FK_事業所 As String
    Public サービス種類 As String
    ''' <summary>
    ''' Rows of the service type now shown, bound as the grid's DataSource and replaced on each
    ''' reload; it shares its row objects with originalList or addedList.
    ''' </summary>
    Public listサテライト情報 As New BindingList(Of cデータ_サテライト情報)
    ''' <summary>
    ''' Rows of every service type, used by validation and as the source of each reload; rows added
    ''' since the last copyOriginalList are not in it yet.
    ''' </summary>
    Public originalList As New List(Of cデータ_サテライト情報)
    ''' <summary>
    ''' Rows flagged for deletion, moved here from originalList by copyOriginalList.
    ''' </summary>
    Public originalDeleteList As New List(Of cデータ_サテライト情報)

    Event GridViewValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Rows created by btnAdd that copyOriginalList has not yet merged into originalList.
    ''' </summary>
    Private addedList As New List(Of cデータ_サテライト情報)

    Public Sub New()
        InitializeComponent()

        ' Fills the choices of combo columns 1 and 2 before any rows are bound.
        createItem地域区分()
        createItem特別地域加算()

        Me.DataGridView1.AutoGenerateColumns = False

    End Sub

    ''' <summary>
    ''' Checks the rows whose サービス種類 equals the first two characters of wServiceName (for "12xyz",
    ''' rows of "12"). It stops at the first failure, adds one message to errMsg and returns True;
    ''' it returns False when all checks pass or no rows match. Only originalList is read, so rows
    ''' still held in addedList are not checked.
    ''' </summary>
    Public Function invalidサテライト情報(ByVal wServiceName As String, ByRef errMsg As List(Of String)) As Boolean

        Dim err As String = "【{0}】：サテライト情報：{1}"

        If originalList.Where(Function(d) d.サービス種類 = Mid(wServiceName, 1, 2) And String.IsNullOrEmpty(d.名称)).Count > 0 Then
            errMsg.Add(String.Format(err, wServiceName, "「名称」が未入力の行が存在します。"))
            Return True
        End If


        If originalList.Where(Function(d) d.サービス種類 = Mid(wServiceName, 1, 2) And String.IsNullOrEmpty(d.地域区分)).Count > 0 Then
            errMsg.Add(String.Format(err, wServiceName, "「地域区分」が未選択の行が存在します。"))
            Return True
        End If
        ' The 特別地域加算 check applies only to service types for which 請求Utility reports it; for other
        ' types an empty value passes.
        If 請求Utility.isサテライト_特地加算有り(Mid(wServiceName, 1, 2)) Then
            If originalList.Where(Function(d) d.サービス種類 = Mid(wServiceName, 1, 2) And String.IsNullOrEmpty(d.特別地域加算_算定値)).Count > 0 Then
                errMsg.Add(String.Format(err, wServiceName, "「特別地域加算」が未選択の行が存在します。"))
                Return True
            End If
        End If


        ' Rows count as duplicates when 名称, 地域区分 and 特別地域加算_算定値 all match, because the Key fields
        ' give the anonymous type value equality; two rows "A" with the same 地域区分 and both "1.なし"
        ' fail.
        If originalList.Where(Function(d) d.サービス種類 = Mid(wServiceName, 1, 2)).
            GroupBy(Function(d) New With {Key d.名称, Key d.地域区分, Key d.特別地域加算_算定値}).
            Where(Function(g) g.Count >= 2).Count() >= 1 Then
            errMsg.Add(String.Format(err, wServiceName, vbCrLf & "同じ内容の行が存在します。設定内容をご確認ください。"))
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Empties the bound list and replaces the other three lists, dropping pending additions and
    ''' deletions.
    ''' </summary>
    Public Sub clearList()
        Me.listサテライト情報.Clear()
        Me.originalList = New List(Of cデータ_サテライト情報)
        Me.originalDeleteList = New List(Of cデータ_サテライト情報)
        Me.addedList = New List(Of cデータ_サテライト情報)
    End Sub

    ''' <summary>
    ''' Additions are merged first, so a row added and then deleted before this call also ends up in
    ''' originalDeleteList.
    ''' </summary>
    Public Sub copyOriginalList()

        Me.originalList.AddRange(addedList)
        Me.addedList.Clear()

        Me.originalDeleteList.AddRange(Me.originalList.Where(Function(d) d.編集用_削除フラグ))
        Me.originalList.RemoveAll(Function(d) d.編集用_削除フラグ)

    End Sub

    Public Sub reloadGridView(ByVal serviceNo As String)

        ' Pending additions and deletions from the type shown before are folded in before
        ' originalList is filtered again.
        Me.copyOriginalList()

        ' An empty service number leaves the grid unbound and サービス種類 unchanged.
        If String.IsNullOrEmpty(serviceNo) Then
            Me.listサテライト情報.Clear()
            Me.DataGridView1.DataSource = Nothing
            Return
        End If


        サービス種類 = serviceNo
        Me.listサテライト情報 =
            New BindingList(Of cデータ_サテライト情報)(
                Me.originalList.Where(Function(d) d.サービス種類 = サービス種類).ToList())

        Me.DataGridView1.DataSource = listサテライト情報

        changeDeleteBtnState()

        ' Column 2 is the 特別地域加算 combo, shown only for service types that use it.
        Me.DataGridView1.Columns(2).Visible = 請求Utility.isサテライト_特地加算有り(サービス種類)

        Me.Refresh()

    End Sub


    ''' <summary>
    ''' CurrentCellDirtyStateChanged fires when a cell first becomes dirty, so listeners hear of an
    ''' edit before the value is committed.
    ''' </summary>
    Private Sub cellValueChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged

        RaiseEvent GridViewValueChanged(sender, e)

    End Sub

    Private Sub createItem地域区分()

        Dim kyotakuColumn As DataGridViewComboBoxColumn = Me.DataGridView1.Columns(1)

        Dim table As New DataTable
        table.Columns.Add("Display", GetType(String))
        table.Columns.Add("Value", GetType(String))

        ' The prompt row stores an empty value, which invalidサテライト情報 reports as unselected.
        table.Rows.Add("（選択して下さい）", "")
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_１級地), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_１級地))
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_２級地), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_２級地))
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_３級地), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_３級地))
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_４級地), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_４級地))
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_５級地), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_５級地))
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_６級地), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_６級地))
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_７級地), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_７級地))
        table.Rows.Add(c地域区分_単価.en地域区分_番号なし文字列(c地域区分_単価.en地域区分.地域区分_その他), c地域区分_単価.en地域区分_番号付き文字列(c地域区分_単価.en地域区分.地域区分_その他))

        kyotakuColumn.DataSource = table
        kyotakuColumn.ValueMember = "Value"
        kyotakuColumn.DisplayMember = "Display"

    End Sub

    Private Sub createItem特別地域加算()

        Dim kyotakuColumn As DataGridViewComboBoxColumn = Me.DataGridView1.Columns(2)

        Dim table As New DataTable
        table.Columns.Add("Display", GetType(String))
        table.Columns.Add("Value", GetType(String))

        table.Rows.Add("（選択して下さい）", "")
        ' Display and stored values are the same strings.
        table.Rows.Add("1.なし", "1.なし")
        table.Rows.Add("2.あり", "2.あり")

        kyotakuColumn.DataSource = table
        kyotakuColumn.ValueMember = "Value"
        kyotakuColumn.DisplayMember = "Display"

    End Sub

    ''' <summary>
    ''' New rows start with empty fields, so validation fails until they are filled. They take the
    ''' current サービス種類 so later reloads of this type include them.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim cd As New cデータ_サテライト情報
        cd.名称 = ""
        cd.地域区分 = ""
        cd.特別地域加算_算定値 = ""
        cd.サービス種類 = Me.サービス種類
        Me.listサテライト情報.Add(cd)
        Me.addedList.Add(cd)
        changeDeleteBtnState()
        RaiseEvent GridViewValueChanged(sender, e)
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If checkUsingサテライト情報Inスケジュール() Then
            Exit Sub
        End If

        ' The flag is set on the shared row object before removal, so copyOriginalList can still
        ' find the row in originalList or addedList.
        Me.listサテライト情報.Item(DataGridView1.CurrentRow.Index).編集用_削除フラグ = True
        Me.listサテライト情報.RemoveAt(DataGridView1.CurrentRow.Index)

        changeDeleteBtnState()

        RaiseEvent GridViewValueChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Returns True after a message box when the current row's PK_サテライト is referenced in any of
    ''' four schedule or record tables, checked in turn. A PK of zero or less skips the lookups and
    ''' allows deletion.
    ''' </summary>
    Function checkUsingサテライト情報Inスケジュール() As Boolean

        Dim wInt = Me.listサテライト情報.Item(DataGridView1.CurrentRow.Index).PK_サテライト
        If wInt <= 0 Then
            Return False
        End If
        With FCLib.fc.AdoObj_Seq
            If .GetRs_SelectCount("T_予定管理_居宅週間", String.Format("FK_サテライト = '{0}'", wInt), "", False) > 0 Then
                MsgBox("削除しようとしたサテライト情報は" & vbCrLf &
                       "週間スケジュールで使用されています。" & vbCrLf &
                       "削除できません。")
                Return True
            End If
            If .GetRs_SelectCount("T_予定管理_居宅月間", String.Format("FK_サテライト = '{0}'", wInt), "", False) > 0 Then
                MsgBox("削除しようとしたサテライト情報は" & vbCrLf &
                       "月間スケジュールで使用されています。" & vbCr &
                       "削除できません。")
                Return True
            End If
            If .GetRs_SelectCount("T_実績管理_居宅_月間", String.Format("FK_サテライト = '{0}'", wInt), "", False) > 0 Then
                MsgBox("削除しようとしたサテライト情報は" & vbCrLf &
                       "スケジュール実績で使用されています。" & vbCr &
                       "削除できません。")
                Return True
            End If
            If .GetRs_SelectCount("T_実績管理_月単位情報", String.Format("ターミナルケア_FK_サテライト = '{0}'", wInt), "", False) > 0 Then
                MsgBox("削除しようとしたサテライト情報は" & vbCrLf &
                       "スケジュール実績で使用されています。" & vbCr &
                       "削除できません。")
                Return True
            End If
        End With
        Return False
    End Function

    ''' <summary>
    ''' Keeps Delete disabled while the bound list has no rows.
    ''' </summary>
    Private Sub changeDeleteBtnState()
        Me.btnDelete.Enabled = listサテライト情報.Count > 0
    End Sub

End Class
