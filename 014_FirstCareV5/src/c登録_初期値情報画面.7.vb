' Fills the selection-list grids of the initial-settings registration form and handles that form's
' buttons, grid clicks and checkboxes. Most edit actions open a modal dialog and then call
' disp選択方式, which re-queries the master tables and rebinds every list grid, so the grids show
' whatever the dialog saved. The icon list is the exception and reloads through InvokeData2Screen
' instead. The grids carry hidden key columns that the click handlers read back by position, so
' the column order built in disp選択方式 and getSentakuTable must match the indexes used in the click
' handlers. mData holds the loaded settings and decides whether a tax-rounding change needs
' confirmation.
Partial Public Class c登録_初期値情報画面
    Inherits c画面_基本
    ''' <summary>
    ''' Loaded settings. In this part it is read only by the tax-rounding handler, which treats an
    ''' empty 消費税_端数処理 as the round-down option.
    ''' </summary>
    Private mData As cデータ_登録_初期値情報

    ''' <summary>
    ''' Declared WithEvents so that events raised by the form's controls can be routed to this
    ''' class.
    ''' </summary>
    Private WithEvents クライアントForm As f登録_初期情報画面
    ''' <summary>
    ''' Rebuilds every list grid from scratch on each call. Each query orders by 登録seq番号 DESC, so
    ''' the newest registered entries are listed first.
    ''' </summary>
    Private Sub disp選択方式()
        ' 経過記録_分類/文例テーブル 　ここから
        'リストを作成
        Dim mcs As List(Of cデータ_記録設定_選択項目) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_選択項目)("M_記録設定_選択項目", " [項目名] = '経過記録_分類' ", "登録seq番号 DESC", "")

        ' Left grid layout: column 0 holds the decoded category value and column 1 holds the
        ' hidden 更新キー, which dgv_CellClick reads from index 1.
        Dim dt_LEFT As New DataTable
        dt_LEFT.Columns.Add(New DataColumn())
        dt_LEFT.Columns.Add(New DataColumn())

        ' Right grid layout: column 0 is the category label, 1 is the example text, 2 is 更新キー and
        ' 3 is 選択項目. dgv経過記録_文例_CellClick reads indexes 2 and 3.
        Dim dt_RIGHT As New DataTable
        dt_RIGHT.Columns.Add(New DataColumn())
        dt_RIGHT.Columns.Add(New DataColumn())
        dt_RIGHT.Columns.Add(New DataColumn())
        dt_RIGHT.Columns.Add(New DataColumn())

        '項目名＝経過記録_内容に、選択項目が含まれない物：左欄ブランクの右欄に記載＝分類未定の文例
        Dim mcs_内容_分類未定 As List(Of cデータ_記録設定_経過記録) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_経過記録)("M_記録設定_経過記録", " ( [選択項目] IS NULL OR NOT EXISTS(SELECT * FROM M_記録設定_選択項目 AS A WHERE A.[選択項目] = [M_記録設定_経過記録].[選択項目] AND A.[項目名] = '経過記録_分類' AND A.[レコード削除情報] IS NULL ) )  AND [項目名] = '経過記録_内容' ", "登録seq番号 DESC", "")
        ' Uncategorised examples are added first, so they head the right grid. These are examples
        ' whose 選択項目 is null or matches no undeleted category row, and each is labelled "(分類未設定)".
        For Each data As cデータ_記録設定_経過記録 In mcs_内容_分類未定
            Dim row As DataRow = dt_RIGHT.NewRow()
            row(0) = "(分類未設定)"
            row(1) = fc.s文字関係.DecodeChar(data.文例, True)
            row(2) = data.更新キー
            row(3) = data.選択項目

            dt_RIGHT.Rows.Add(row)
        Next

        ' For each category, one left row is added, followed by that category's examples on the
        ' right. With categories A and B in that order, the right grid lists the uncategorised
        ' rows, then A's examples, then B's.
        For Each data As cデータ_記録設定_選択項目 In mcs
            Dim row As DataRow = dt_LEFT.NewRow()
            row(0) = fc.s文字関係.DecodeChar(data.値, True)
            row(1) = data.更新キー
            dt_LEFT.Rows.Add(row)

            '項目名＝経過記録_内容の中で、選択項目が、現在の値と一致するもの＝その分類が選択された時の文例
            'ただし、「分類未定」状態のclientも考慮しないとclient毎の更新という連携動作が不可能になり、連携が断絶する。
            Dim mcs_内容 As List(Of cデータ_記録設定_経過記録) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_経過記録)("M_記録設定_経過記録", String.Format(" [選択項目] = {0} AND [項目名] = '経過記録_内容' ", data.選択項目), "登録seq番号 DESC", "")
            ' Issues one extra query per category, so the number of database round trips grows
            ' with the number of categories.
            For Each data_内容 As cデータ_記録設定_経過記録 In mcs_内容
                Dim row_内容 As DataRow = dt_RIGHT.NewRow()
                row_内容(0) = fc.s文字関係.DecodeChar(data.値, True)
                row_内容(1) = fc.s文字関係.DecodeChar(data_内容.文例, True)
                row_内容(2) = data_内容.更新キー
                row_内容(3) = data_内容.選択項目
                dt_RIGHT.Rows.Add(row_内容)
            Next
        Next

        ' Grid settings are applied before binding. The column widths and visibility that follow
        ' rely on the columns generated by setting DataSource and address them by position.
        setValueToDataGridProperty(クライアントForm.dgv経過記録_分類)
        クライアントForm.dgv経過記録_分類.DataSource = dt_LEFT
        クライアントForm.dgv経過記録_分類.Columns(0).Width = 150
        クライアントForm.dgv経過記録_分類.Columns(1).Visible = False

        setValueToDataGridProperty(クライアントForm.dgv経過記録_文例)
        クライアントForm.dgv経過記録_文例.DataSource = dt_RIGHT
        クライアントForm.dgv経過記録_文例.Columns(0).Width = 150
        クライアントForm.dgv経過記録_文例.Columns(1).Width = 195
        クライアントForm.dgv経過記録_文例.Columns(2).Visible = False
        クライアントForm.dgv経過記録_文例.Columns(3).Visible = False

        setValueToDataGridProperty(クライアントForm.dgv経過記録_場所)
        クライアントForm.dgv経過記録_場所.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = '経過記録_場所' ", "登録seq番号 DESC")
        クライアントForm.dgv経過記録_場所.Columns(0).Width = 150
        クライアントForm.dgv経過記録_場所.Columns(1).Visible = False

        setValueToDataGridProperty(クライアントForm.dgv入浴記録_入浴方法)
        クライアントForm.dgv入浴記録_入浴方法.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = '入浴記録_入浴方法' ", "登録seq番号 DESC")
        クライアントForm.dgv入浴記録_入浴方法.Columns(0).Width = 230
        クライアントForm.dgv入浴記録_入浴方法.Columns(1).Visible = False

        ' The water-intake grid is filled only when 居宅介護支援のみ is False. Otherwise it keeps whatever
        ' it already held.
        If fc_.Is居宅介護支援のみ = False Then
            setValueToDataGridProperty(クライアントForm.dgvその他水分摂取_内容)
            クライアントForm.dgvその他水分摂取_内容.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = 'その他水分摂取_内容' ", "登録seq番号 DESC")
            クライアントForm.dgvその他水分摂取_内容.Columns(0).Width = 150
            クライアントForm.dgvその他水分摂取_内容.Columns(1).Visible = False
        End If

        setValueToDataGridProperty(クライアントForm.dgv排泄記録_排尿量)
        クライアントForm.dgv排泄記録_排尿量.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = '排泄記録_排尿量' ", "登録seq番号 DESC")
        クライアントForm.dgv排泄記録_排尿量.Columns(0).Width = 150
        クライアントForm.dgv排泄記録_排尿量.Columns(1).Visible = False

        setValueToDataGridProperty(クライアントForm.dgv排泄記録_排尿形態)
        クライアントForm.dgv排泄記録_排尿形態.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = '排泄記録_排尿形態' ", "登録seq番号 DESC")
        クライアントForm.dgv排泄記録_排尿形態.Columns(0).Width = 150
        クライアントForm.dgv排泄記録_排尿形態.Columns(1).Visible = False

        setValueToDataGridProperty(クライアントForm.dgv排泄記録_排便量)
        クライアントForm.dgv排泄記録_排便量.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = '排泄記録_排便量' ", "登録seq番号 DESC")
        クライアントForm.dgv排泄記録_排便量.Columns(0).Width = 150
        クライアントForm.dgv排泄記録_排便量.Columns(1).Visible = False

        setValueToDataGridProperty(クライアントForm.dgv排泄記録_排便形態)
        クライアントForm.dgv排泄記録_排便形態.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = '排泄記録_排便形態' ", "登録seq番号 DESC")
        クライアントForm.dgv排泄記録_排便形態.Columns(0).Width = 150
        クライアントForm.dgv排泄記録_排便形態.Columns(1).Visible = False

        setValueToDataGridProperty(クライアントForm.dgv排泄記録_排泄用具)
        クライアントForm.dgv排泄記録_排泄用具.DataSource = getSentakuTable("M_記録設定_選択項目", " [項目名] = '排泄記録_排泄用具' ", "登録seq番号 DESC")
        クライアントForm.dgv排泄記録_排泄用具.Columns(0).Width = 200
        クライアントForm.dgv排泄記録_排泄用具.Columns(1).Visible = False
    End Sub
    ''' <summary>
    ''' Produces the two-column layout shared by the simple lists: the decoded value at index 0 and
    ''' 更新キー at index 1. An empty query result gives an empty table that still has both columns, so
    ''' the column settings after binding still find indexes 0 and 1.
    ''' </summary>
    Private Function getSentakuTable(tableName As String, whereStr As String, orderStr As String) As DataTable
        Dim mcs As List(Of cデータ_記録設定_選択項目) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_選択項目)(tableName, whereStr, orderStr, "")
        Dim dt_table As New DataTable
        dt_table.Columns.Add(New DataColumn())
        dt_table.Columns.Add(New DataColumn())

        For Each data As cデータ_記録設定_選択項目 In mcs
            Dim row As DataRow = dt_table.NewRow()
            row(0) = fc.s文字関係.DecodeChar(data.値, True)
            row(1) = data.更新キー
            dt_table.Rows.Add(row)
        Next

        Return dt_table
    End Function
    ''' <summary>
    ''' Makes the grid read-only with single full-row selection and no headers. A click therefore
    ''' picks exactly one row, and the handlers can read that row's hidden key.
    ''' </summary>
    Private Sub setValueToDataGridProperty(ByRef dgv As DataGridView)
        dgv.ColumnHeadersVisible = False
        dgv.RowHeadersVisible = False
        dgv.AllowUserToAddRows = False
        dgv.AllowUserToResizeColumns = False
        dgv.AllowUserToResizeRows = False
        dgv.ReadOnly = True
        dgv.SelectionMode = DataGridViewSelectionMode.FullRowSelect   '行選択
        dgv.MultiSelect = False     '複数行選択不可
    End Sub

    ''' <summary>
    ''' Empty key and category arguments open the example dialog without a selected entry. The grids
    ''' are refreshed after it closes.
    ''' </summary>
    Private Sub btn経過記録_文例_Click(sender As Object, e As EventArgs)
        Dim form As New dlg経過記録_設定("", "")
        form.ShowDialog()
        disp選択方式()
    End Sub

    Private Sub btn経過記録_分類_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "経過記録_分類", "経過記録(分類)", 10, True)
    End Sub

    Private Sub btn経過記録_場所_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "経過記録_場所", "経過記録(場所)", 25, True)
    End Sub

    Private Sub btnその他水分摂取_内容_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "その他水分摂取_内容", "水分摂取内容", 10, False)
    End Sub

    Private Sub btn入浴記録_入浴方法_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "入浴記録_入浴方法", "入浴記録 入浴方法", 20, False)
    End Sub

    Private Sub btn排泄記録_排尿量_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "排泄記録_排尿量", "排尿量", 50, False)
    End Sub

    Private Sub btn排泄記録_排尿形態_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "排泄記録_排尿形態", "排尿形態", 50, False)
    End Sub

    Private Sub btn排泄記録_排便量_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "排泄記録_排便量", "排便量", 50, False)
    End Sub

    Private Sub btn排泄記録_排便形態_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "排泄記録_排便形態", "排便形態", 50, False)
    End Sub

    Private Sub btn排泄記録_排泄用具_Click(sender As Object, e As EventArgs)
        btn_Click(sender, e, "排泄記録_排泄用具", "排泄用具", 20, False)
    End Sub

    ''' <summary>
    ''' Shared handler for the "add" buttons. It passes an empty key, whereas dgv_CellClick passes
    ''' the clicked row's key. The length and history flag are forwarded unchanged and differ per
    ''' list, for example 10 and True for categories and 50 and False for the urine and stool lists.
    ''' </summary>
    Private Sub btn_Click(sender As Object, e As EventArgs, koumoku As String, hyoji As String, strLength As Integer, isHistoryContain As Boolean)
        Using form As New dlg初期値情報_選択肢_設定(koumoku, hyoji, "", strLength, isHistoryContain)
            form.ShowDialog()
        End Using
        disp選択方式()
    End Sub

    Private Sub dgv経過記録_文例_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        ' Returns without opening the dialog when the grid has no current cell, for example after
        ' it was rebound with no rows.
        If クライアントForm.dgv経過記録_文例.CurrentCell Is Nothing Then
            Return
        End If

        ' Reads the hidden columns at indexes 2 and 3 that disp選択方式 fills for the right grid.
        Dim key As String = クライアントForm.dgv経過記録_文例(2, e.RowIndex).Value.ToString  '更新キー
        Dim selectKomoku As String = クライアントForm.dgv経過記録_文例(3, e.RowIndex).Value.ToString  '選択項目
        Dim form As New dlg経過記録_設定(key, selectKomoku)
        form.ShowDialog()
        disp選択方式()
    End Sub

    Private Sub dgv経過記録_場所_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "経過記録_場所", "経過記録(場所)", 25, True)
    End Sub

    Private Sub dgv経過記録_分類_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "経過記録_分類", "経過記録(分類)", 10, True)
    End Sub

    Private Sub dgv入浴記録_入浴方法_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "入浴記録_入浴方法", "入浴記録 入浴方法", 20, False)
    End Sub

    Private Sub dgvその他水分摂取_内容_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "その他水分摂取_内容", "水分摂取内容", 10, False)
    End Sub

    Private Sub dgv排泄記録_排尿量_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "排泄記録_排尿量", "排尿量", 50, False)
    End Sub

    Private Sub dgv排泄記録_排尿形態_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "排泄記録_排尿形態", "排尿形態", 50, False)
    End Sub

    Private Sub dgv排泄記録_排便量_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "排泄記録_排便量", "排便量", 50, False)
    End Sub

    Private Sub dgv排泄記録_排便形態_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "排泄記録_排便形態", "排便形態", 50, False)
    End Sub

    Private Sub dgv排泄記録_排泄用具_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        dgv_CellClick(sender, e, "排泄記録_排泄用具", "排泄用具", 20, False)
    End Sub

    ''' <summary>
    ''' Generic cell-click handler for grids in the two-column layout. It reads 更新キー from column 1
    ''' of the clicked row in the sending grid, so one routine serves every simple list.
    ''' </summary>
    Private Sub dgv_CellClick(sender As Object, e As DataGridViewCellEventArgs, koumoku As String, hyoji As String, strLength As Integer, isHistoryContain As Boolean)
        With CType(sender, DataGridView)
            If .CurrentCell Is Nothing Then
                Return
            End If

            Dim key As String = CType(sender, DataGridView)(1, e.RowIndex).Value.ToString  '更新キー
            Using form As New dlg初期値情報_選択肢_設定(koumoku, hyoji, key, strLength, isHistoryContain)
                form.ShowDialog()
            End Using
            disp選択方式()
        End With
    End Sub

    ''' <summary>
    ''' After the icon dialog closes, the screen reloads through InvokeData2Screen, because the icon
    ''' list is not among the grids that disp選択方式 rebuilds.
    ''' </summary>
    Private Sub btn排泄_アイコン_Click(sender As Object, e As EventArgs)
        Dim form As New dlg初期値情報_排泄記録アイコン_設定("")
        form.ShowDialog()
        Me.InvokeData2Screen()
    End Sub

    Private Sub 排泄記録_排泄アイコンリスト_CellClick(sender As Object, e As DataGridViewCellEventArgs)
        If クライアントForm.排泄記録_排泄アイコンリスト.CurrentCell Is Nothing Then
            Return
        End If

        Dim key As String = クライアントForm.排泄記録_排泄アイコンリスト(2, e.RowIndex).Value.ToString  '更新キー
        Dim form As New dlg初期値情報_排泄記録アイコン_設定(key)
        form.ShowDialog()
        Me.InvokeData2Screen()
    End Sub

    ''' <summary>
    ''' The two tree labels and the sub option follow the main checkbox. Checking it also checks the
    ''' sub option, and unchecking it hides and clears the sub option.
    ''' </summary>
    Private Sub chkCsuApi_CheckedChanged(sender As Object, e As EventArgs)
        クライアントForm.lblTree_1.Visible = クライアントForm.chkCsuApi.Checked
        クライアントForm.lblTree_2.Visible = クライアントForm.chkCsuApi.Checked
        クライアントForm.chkCsuApi_Sub.Visible = クライアントForm.chkCsuApi.Checked
        クライアントForm.chkCsuApi_Sub.Checked = クライアントForm.chkCsuApi.Checked
    End Sub

    ''' <summary>
    ''' The handler runs for both the button being cleared and the one being set. Only the newly
    ''' checked button continues. It returns silently when the selection already matches the stored
    ''' rule: an empty stored value counts as round-down, otherwise a button matches when its Tag
    ''' contains the stored value (InStr &gt; 0).
    ''' </summary>
    Private Sub クライアントForm_消費税_端数処理_Changed(sender As Object, e As EventArgs)
        Dim selected As RadioButton = DirectCast(sender, RadioButton)

        ' チェックなし状態で変更があった場合
        If selected.Checked = False Then
            Return
        End If

        With クライアントForm
            ' 元のデータ内容と一致した場合
            If mData.消費税_端数処理 = "" Then
                If .rdb消費税_端数処理_切り捨て.Checked = True Then
                    Return
                End If
            Else
                If 0 < InStr(CType(selected.Tag, String), mData.消費税_端数処理) Then
                    Return
                End If
            End If

            ' 変更する旨を確認する
            If MsgBox("消費税計算のルールを変更した場合、令和元年10月以降提供分に関する消費税計算結果が変わります。" & vbCr & "本当に変更しますか。", vbOKCancel Or vbCritical Or vbQuestion) = vbCancel Then
                ' When the user cancels, the stored choice is restored. Re-checking that button
                ' raises this handler again, but it now matches the stored value and returns, so
                ' the prompt is not shown twice.
                If mData.消費税_端数処理 = "" Then
                    .rdb消費税_端数処理_切り捨て.Checked = True
                Else
                    ' Checks the buttons in the order round-up, round-half, round-down. The first
                    ' button whose Tag contains the stored value is checked and the loop stops.
                    For Each rdb As RadioButton In New RadioButton() {.rdb消費税_端数処理_切り上げ, .rdb消費税_端数処理_四捨五入, .rdb消費税_端数処理_切り捨て}
                        If 0 < InStr(CType(rdb.Tag, String), mData.消費税_端数処理) Then
                            rdb.Checked = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Opens a fixed help page through the shared open routine.
    ''' </summary>
    Private Sub クライアントForm_Link消費税外税計算単位Clicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Const url As String = "http://www.helpdesk.example/support/1638.html"

        fc.aシステム関係.URLまたはMailで開く(url)
    End Sub

    ''' <summary>
    ''' The FCP integration panel is shown only while its use checkbox is checked.
    ''' </summary>
    Private Sub SetFCP連携Visible()
        With クライアントForm
            .pnlFCP連携.Visible = .chkFCP連携利用.Checked
        End With
    End Sub

    Private Sub クライアントForm_chkFCP連携利用_CheckedChanged(sender As Object, e As EventArgs)
        SetFCP連携Visible()
    End Sub

    ''' <summary>
    ''' While the FCP user control loads data onto the screen, IsData2Screen処理中 is set between its
    ''' start and end events.
    ''' </summary>
    Private Sub ucFCP連携_Data2ScreenStart(sender As Object, e As EventArgs)
        IsData2Screen処理中 = True
    End Sub
    Private Sub ucFCP連携_Data2ScreenEnd(sender As Object, e As EventArgs)
        IsData2Screen処理中 = False
    End Sub

    ''' <summary>
    ''' Walks the child controls of the given user control, with the second argument set to True.
    ''' Each control is passed to AddControl_List with its Tag converted to a string, and
    ''' AddControl_List decides what to append to the result list.
    ''' </summary>
    Private Function CreateControlList(parentControl As UserControl) As List(Of cItemData)
        Dim ret As New List(Of cItemData)

        For Each childControl As Control In mComSub.GetChildControlsList(parentControl, True)

            Dim tag As String = fc.s文字関係.Null2String(childControl.Tag)
            ' 専用
            AddControl_List(childControl, tag, ret)
        Next

        Return ret
    End Function

    ''' <summary>
    ''' 「表示モードを制御する」の入力制御をする
    ''' </summary>
    Private Sub クライアントForm_chk標準アセスメント_表示モード制御_CheckedChanged(sender As Object, e As EventArgs)
        ' Turning display-mode control off also unchecks and locks the display-mode change option,
        ' so it cannot remain on by itself.
        If クライアントForm.chk標準アセスメント_表示モード制御.Checked = True Then
            クライアントForm.chk標準アセスメント_表示モード変更.Enabled = True
        Else
            クライアントForm.chk標準アセスメント_表示モード変更.Checked = False
            クライアントForm.chk標準アセスメント_表示モード変更.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The payroll closing-day combo is enabled only while the closing-day basis checkbox is
    ''' checked.
    ''' </summary>
    Private Sub クライアントForm_chk賃金計算締め日基準_CheckedChanged(sender As Object, e As EventArgs)
        Dim checkbox As CheckBox = DirectCast(sender, CheckBox)
        If checkbox.Checked = True Then
            クライアントForm.cmb賃金計算締日.Enabled = True
        Else
            クライアントForm.cmb賃金計算締日.Enabled = False
        End If

    End Sub
End Class
