' Lets the user choose which preventive care-management fee service codes are billed for one user,
' billing record and insurer, and saves those choices to the database. On load, createCodeList
' takes the cached service codes for this insurer and billing month and marks each one whose code
' is already stored. The list is then bound to the grid. Clicking a row flips its 算定 flag, enables
' Save, and repaints the row's colour. btnSave.Enabled doubles as the unsaved-changes flag that
' the Cancel button checks. saveDB writes every code's state back under a database lock.
Option Explicit On
Option Strict On
Imports FirstCareV5
Imports System.ComponentModel
Imports FCLib

Public Class dlg介護予防ケアマネジメント費設定
    ''' <summary>
    ''' The row passed to the constructor supplies the labels, the query keys and the billing month
    ''' used by every other method.
    ''' </summary>
    Private selected介護予防ケアマネジメント費_データ As New c介護予防ケアマネジメント費_一覧データ
    ''' <summary>
    ''' createCodeList replaces this list, so the grid is bound only after that call.
    ''' </summary>
    Private List介護予防ケアマネジメント_コード As BindingList(Of c介護予防ケアマネジメント費_コード設定データ) = New BindingList(Of c介護予防ケアマネジメント費_コード設定データ)

    Public Sub New(ByVal iSelected介護予防ケアマネジメント費_データ As c介護予防ケアマネジメント費_一覧データ)
        InitializeComponent()
        Me.selected介護予防ケアマネジメント費_データ = iSelected介護予防ケアマネジメント費_データ
    End Sub

    Private Sub dlg介護予防ケアマネジメント費設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lbl利用者名.Text = selected介護予防ケアマネジメント費_データ.利用者キャッシュデータ.simei
        lbl証記載保険者.Text = selected介護予防ケアマネジメント費_データ._証記載保険者
        lbl事業所所在地保険者.Text = selected介護予防ケアマネジメント費_データ.施設所在保険者
        grp事業所所在地保険者.Visible = Not String.IsNullOrEmpty(selected介護予防ケアマネジメント費_データ.施設所在保険者)

        createCodeList()


        ' An empty list shows lblMsg, so there is nothing to select.
        If List介護予防ケアマネジメント_コード.Count = 0 Then
            lblMsg.Visible = True
            btnSave.Enabled = False
        Else
            lblMsg.Visible = False
            btnSave.Enabled = True
        End If
        c介護予防ケアマネジメント費_コード設定データBindingSource.DataSource = List介護予防ケアマネジメント_コード

        dgvサービスコード.CurrentCell = Nothing
        AddHandler dgvサービスコード.CellClick, AddressOf dgvサービスコード_CellClick
        AddHandler dgvサービスコード.RowPostPaint, AddressOf dgvサービスコード_RowPostPaint
        ' Save is disabled again whatever the count, so it turns on only after a row is clicked
        ' and acts as the "changed" flag.
        btnSave.Enabled = False
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        saveDB()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        If btnSave.Enabled Then
            ' Yes saves and closes with OK, No closes without saving, and Cancel keeps the dialog
            ' open.
            Select Case MsgBox("変更されています。保存しますか？", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    saveDB()
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Me.Close()

                Case MsgBoxResult.No
                    Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Me.Close()

                Case MsgBoxResult.Cancel
                    Exit Sub

            End Select
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If

    End Sub

    Private Sub dgvサービスコード_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        If e.RowIndex < 0 Then Exit Sub
        Dim row As DataGridViewRow = CType(sender, DataGridView).Rows(e.RowIndex)
        Dim c = TryCast(row.DataBoundItem, c介護予防ケアマネジメント費_コード設定データ)
        If c Is Nothing Then Exit Sub
        ' Column 0 is read as a Boolean. The flag is set to the opposite of the cell's current
        ' edited value, so a click on any cell of the row toggles it.
        If CBool(CType(sender, DataGridView)(0, e.RowIndex).EditedFormattedValue) Then
            c.算定 = False
        Else
            c.算定 = True
        End If
        btnSave.Enabled = True
        ' Refreshing repaints the grid, which makes RowPostPaint recolour the row from the new
        ' flag.
        CType(sender, DataGridView).Refresh()


    End Sub

    Private Sub dgvサービスコード_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs)
        If e.RowIndex < 0 Then Exit Sub

        Dim row As DataGridViewRow = CType(sender, DataGridView).Rows(e.RowIndex)
        Dim c = TryCast(row.DataBoundItem, c介護予防ケアマネジメント費_コード設定データ)
        If c Is Nothing Then Exit Sub

        '選択行の色を設定
        Dim style As DataGridViewCellStyle = row.DefaultCellStyle

        ' Rows marked for billing get the configured selection colour, and all other rows are
        ' white.
        If c.算定 Then
            style.BackColor = PropIni.Get請求_選択色()
        Else
            style.BackColor = Color.White
        End If

    End Sub


    Private Sub createCodeList()
        ' Keeps codes of type "AF" for this insurer whose start and end year-months contain the
        ' billing month. The comparison is on strings, so it follows numeric order only when both
        ' sides have the same number of digits.
        Dim List_登録情報_総合事業サービスコード = cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ.Where(Function(a)
                                                                                             Return (a.サービス種類コード = "AF") AndAlso
                           (a.証記載保険者番号 = selected介護予防ケアマネジメント費_データ.保険者番号) AndAlso
                            (a.適用開始年月 <= CStr(fc.d日付関係.西暦YM_Int(selected介護予防ケアマネジメント費_データ.請求対象年月))) AndAlso
                           (CStr(fc.d日付関係.西暦YM_Int(selected介護予防ケアマネジメント費_データ.請求対象年月)) <= a.適用終了年月)
                                                                                         End Function).ToList


        ' Collects the service codes already stored for this billing record and insurer. Single
        ' quotes are doubled so they stay inside the SQL literal.
        Dim listDB = New List(Of String)
        For Each ado As cAdo In New SelectAll(c介護予防ケアマネジメント費_DBデータ.TBL,
                                   $"[FK_実績_メイン] = '{Replace(selected介護予防ケアマネジメント費_データ.FK_実績_メイン, "'", "''")}' " &
                                   $"And [保険者番号] = '{Replace(selected介護予防ケアマネジメント費_データ.保険者番号, "'", "''")}'",
                                   "", Nothing)
            listDB.Add(ado.GetString("サービスコード"))
        Next

        List介護予防ケアマネジメント_コード = New BindingList(Of c介護予防ケアマネジメント費_コード設定データ)

        For Each dataServiceCode In List_登録情報_総合事業サービスコード
            List介護予防ケアマネジメント_コード.Add(New c介護予防ケアマネジメント費_コード設定データ With {
                    .データ_サービスコード = dataServiceCode,
                    .算定 = listDB.Contains(dataServiceCode.サービス項目コード)
                    })
        Next
    End Sub

    Private Sub saveDB()
        ' One locked connection serves the whole loop and is released by UnLockDB after the last
        ' code.
        Dim cn As cAdo = mLock.LockDB(en.LOCK_TYPE.NORMAL)
        For Each sc In List介護予防ケアマネジメント_コード

            cn.GetRs_Update(c介護予防ケアマネジメント費_DBデータ.TBL,
                            $"[FK_実績_メイン] = '{Replace(selected介護予防ケアマネジメント費_データ.FK_実績_メイン, "'", "''")}' " &
                            $"And [保険者番号] = '{Replace(selected介護予防ケアマネジメント費_データ.保険者番号, "'", "''")}' " &
                            $"And [サービスコード] = '{Replace(sc.データ_サービスコード.サービス項目コード, "'", "''")}'")
            ' No stored row and not selected means nothing to write. No row but selected appends a
            ' new one. An existing row that is no longer selected is logged and then deleted.
            If cn.EOF Then
                If Not sc.算定 Then Continue For
                cn.Append()
            Else
                If Not sc.算定 Then
                    cデータ_基本.s_Putログ更新情報_ログ情報に直接書込み(cn, "")
                    cn.Delete()
                End If
            End If
            cn.SetString("FK_利用者", selected介護予防ケアマネジメント費_データ.利用者キャッシュデータ.PK_Key)
            cn.SetString("FK_実績_メイン", selected介護予防ケアマネジメント費_データ.FK_実績_メイン)
            cn.SetString("保険者番号", selected介護予防ケアマネジメント費_データ.保険者番号)
            cn.SetString("サービスコード", sc.データ_サービスコード.サービス項目コード)
            ' The code's start year-month is stored as an integer through fc.ToInt.
            cn.SetInt("サービスコード適用開始年月", fc.ToInt(sc.データ_サービスコード.適用開始年月, False))
            cn.Update()
        Next
        mLock.UnLockDB(cn, "", DateTime.MinValue)
    End Sub


End Class
