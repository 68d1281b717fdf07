' Partial class of the initial-value settings screen. It moves data between mData and the form.
' InvokeLoadData reads the record and fills blank vital-sign ranges and snack text from the cached
' initial values. InvokeData2Screen pushes values into the controls, applies radio defaults, fills
' the excretion-icon grid, and builds the per-day display TreeView once, by reflecting over
' prefixed public fields of cデータ_登録_初期値情報 into mDic表示有無_通所日付別設定. s_screen2Data_表示有無_通所日付別設定 uses
' the same dictionary to write the checks back. Change handlers set IsUpdate.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports FCLib

Partial Public Class c登録_初期値情報画面
    Inherits c画面_基本


    ' 通所日付別設定、表示有無用

    Private Sub クライアントForm_txtNum週当たりの常勤勤務時間数TextChanged(sender As Object, e As EventArgs)
        ' Each of these handlers only sets IsUpdate, so any edit to these controls marks the
        ' screen as changed.
        IsUpdate = True
    End Sub
    Private Sub クライアントForm_chk保存確認Click(sender As Object, e As EventArgs)
        IsUpdate = True
    End Sub
    Private Sub クライアントForm_chk機能ボタンクリック時に一覧表示画面を表示Click(sender As Object, e As EventArgs)
        IsUpdate = True
    End Sub

    ''' <summary>
    ''' The labels are rebuilt from the numeric inputs as "n%". The provisional rows are derived by
    ''' multiplying two percentages.
    ''' </summary>
    Private Sub showMyNum係数()
        With クライアントForm
            .lbl係数_全要支援.Text = .myNum係数_全要支援.TextBox1.Text & "%"
            .lbl係数_全事業.Text = .myNum係数_全要支援.TextBox1.Text & "%"
            .lbl係数_全要支援2.Text = .lbl係数_全要支援.Text
            .lbl係数_全事業2.Text = .lbl係数_全要支援.Text
            .lbl係数_暫定_要介護.Text = .myNum係数_暫定要介護.TextBox1.Text & "%"
            ' Val reads the leading number of the label text, and Fix truncates toward zero. For
            ' example, 90% and 80% give Fix(90*80/100) = 72, shown as "72%". With 85% and 75%, the
            ' result 63.75 becomes 63.
            .lbl係数_暫定_要支援.Text = Fix(Val(.lbl係数_全要支援.Text) * Val(.lbl係数_暫定_要介護.Text) / 100) & "%"
            .lbl係数_暫定_事業.Text = Fix(Val(.lbl係数_全要支援.Text) * Val(.lbl係数_暫定_要介護.Text) / 100) & "%"
        End With
    End Sub

    ''' <summary>
    '''起動時にファイルから呼ばれる。
    ''' </summary>
    Public Overrides Function InvokeClearData() As Boolean
        ' The base result becomes the return value. The category list selection is cleared after
        ' the base class has reset the data.
        InvokeClearData = MyBase.InvokeClearData()
        Notifyカテゴリ別共通リスト_非選択状態()

    End Function


    ''' <summary>
    ''' 保存キー項目は、別クラスにより設定されているものとする。
    ''' </summary>
    Public Sub InvokeLoadData(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' Only non-empty arguments overwrite the stored values, so a call with no arguments
        ' reloads using the previously set format and keys.
        If findStr <> "" Then mFindStr = findStr
        If key1 <> "" Then mKey1 = key1
        If key2 <> "" Then mKey2 = key2
        If key3 <> "" Then mKey3 = key3
        If key4 <> "" Then mKey4 = key4
        If orderStr <> "" Then mOrderStr = orderStr
        Dim w初期値情報 As cデータ_登録_初期値情報
        ' mFindStr acts as a format template whose {0}–{3} placeholders receive mKey1–mKey4.
        mData.LoadData("", String.Format(mFindStr, mKey1, mKey2, mKey3, mKey4), "")
        With mData
            w初期値情報 = mCashManager.m初期値情報
            ' A blank blood-pressure lower bound triggers a copy of the whole block of ten
            ' vital-sign bounds from the cached initial values. The low-blood-pressure bounds and
            ' the snack text are checked one field at a time instead.
            If "" = .バイタル_初期値_血圧_適正下限値 Then
                .バイタル_初期値_血圧_適正下限値 = w初期値情報.バイタル_初期値_血圧_適正下限値
                .バイタル_初期値_血圧_適正上限値 = w初期値情報.バイタル_初期値_血圧_適正上限値
                .バイタル_初期値_呼吸_適正下限値 = w初期値情報.バイタル_初期値_呼吸_適正下限値
                .バイタル_初期値_呼吸_適正上限値 = w初期値情報.バイタル_初期値_呼吸_適正上限値
                .バイタル_初期値_酸素_適正下限値 = w初期値情報.バイタル_初期値_酸素_適正下限値
                .バイタル_初期値_酸素_適正上限値 = w初期値情報.バイタル_初期値_酸素_適正上限値
                .バイタル_初期値_体温_適正下限値 = w初期値情報.バイタル_初期値_体温_適正下限値
                .バイタル_初期値_体温_適正上限値 = w初期値情報.バイタル_初期値_体温_適正上限値
                .バイタル_初期値_脈拍_適正下限値 = w初期値情報.バイタル_初期値_脈拍_適正下限値
                .バイタル_初期値_脈拍_適正上限値 = w初期値情報.バイタル_初期値_脈拍_適正上限値
            End If
            If "" = .バイタル_初期値_血圧低_適正下限値 Then .バイタル_初期値_血圧低_適正下限値 = w初期値情報.バイタル_初期値_血圧低_適正下限値
            If "" = .バイタル_初期値_血圧低_適正上限値 Then .バイタル_初期値_血圧低_適正上限値 = w初期値情報.バイタル_初期値_血圧低_適正上限値
            If .食事_おやつ = "" Then .食事_おやつ = w初期値情報.食事_おやつ
        End With
        ' The rounding setting is captured right after loading, before the user can change it on
        ' screen.
        m消費税_端数処理_変更前 = mData.消費税_端数処理
    End Sub

    Public Overrides Sub InvokeData2Screen()
        ' Both fields are emptied here, so a value present at the end of this method must have
        ' been assigned during the steps in between. That value is then applied to the radio
        ' buttons once.
        m15通所介護_個別機能訓練加算_事業所情報_体制値 = ""
        m78通所介護_個別機能訓練加算_事業所情報_体制値 = ""

        mData.Set事業所情報から初期値情報の再設定()
        With クライアントForm

            showMyNum係数()
            '■付帯サービス情報のタイトルの設定
            set付帯サービス情報()

            .chk保存確認.Checked = PropIni.Is保存確認メッセージなし
            .chk機能ボタンクリック時に一覧表示画面を表示.Checked = PropIni.Isタブボタンのデフォルト移動先は一覧表示
            ' A null or zero count shows 30. For example, 50 stays 50 and 0 becomes 30.
            .num介護経過読込み件数.TextBox1.Text = IIf(mAdo.isNullInt(mData.介護経過記録読込み件数) OrElse 0 = mData.介護経過記録読込み件数, 30, mData.介護経過記録読込み件数)
            .num介護経過読込み件数.Refresh()          ' このタイミングでテキストボックス内に書き込まないと、フォームの初期値(以下テキスト)が残る

            '// 7/1 追加 A4よこ位置設定、A4たて位置設定
            .numA4よこ_左位置.TextBox1.Text = mAdo.Null2Int(mData.印刷_A4よこ_左位置)
            ' The same Refresh follows each of the four print-position boxes, for the reason given
            ' above.
            .numA4よこ_左位置.Refresh()
            .numA4よこ_上位置.TextBox1.Text = mAdo.Null2Int(mData.印刷_A4よこ_上位置)
            .numA4よこ_上位置.Refresh()
            .numA4たて_左位置.TextBox1.Text = mAdo.Null2Int(mData.印刷_A4たて_左位置)
            .numA4たて_左位置.Refresh()
            .numA4たて_上位置.TextBox1.Text = mAdo.Null2Int(mData.印刷_A4たて_上位置)
            .numA4たて_上位置.Refresh()
        End With ' クライアントForm

        ' The base call runs after the form-specific values are set. The medical-visit defaults
        ' below are applied after it.
        MyBase.InvokeData2Screen()

        If m認証.Is医療訪問看護 Then
            With クライアントForm
                ' Each default is used only when the cached value is blank and none of the group's
                ' radios is checked. 様式二 falls back to 両方, 様式三 to 保険者名, and the start date to
                ' 変更後初日.
                If "" = mCashManager.m初期値情報.医療看護_請求先_様式二 Then
                    If Not .rdo両方_医療_様式二_請求先.Checked _
                        AndAlso Not .rdo保険者番号_医療_様式二_請求先.Checked _
                        AndAlso Not .rdo保険者名_医療_様式二_請求先.Checked Then
                        .rdo両方_医療_様式二_請求先.Checked = True
                    End If
                End If
                If "" = mCashManager.m初期値情報.医療看護_請求先_様式三 Then
                    If Not .rdo両方_医療_様式三_請求先.Checked _
                        AndAlso Not .rdo保険者番号_医療_様式三_請求先.Checked _
                        AndAlso Not .rdo保険者名_医療_様式三_請求先.Checked Then
                        .rdo保険者名_医療_様式三_請求先.Checked = True
                    End If
                End If
                If "" = mCashManager.m初期値情報.医療看護_訪問開始年月日 Then
                    If Not .rdo変更日_医療_訪問開始日変更.Checked AndAlso Not .rdo変更後初日_医療_訪問開始日変更.Checked Then
                        .rdo変更後初日_医療_訪問開始日変更.Checked = True
                    End If
                End If
            End With
        End If


        With クライアントForm
            ' A radio is checked when the stored value is blank or contains "未満". For example,
            ' "以上" leaves it unchecked.
            .RadioButton10.Checked = ("" = mData.時間区切り_11_未満_以上 OrElse 0 < InStr(mData.時間区切り_11_未満_以上, "未満"))
            .RadioButton15.Checked = ("" = mData.時間区切り_13_未満_以上 OrElse 0 < InStr(mData.時間区切り_13_未満_以上, "未満"))
            .RadioButton17.Checked = ("" = mData.時間区切り_15_未満_以上 OrElse 0 < InStr(mData.時間区切り_15_未満_以上, "未満"))
            .RadioButton19.Checked = ("" = mData.時間区切り_16_未満_以上 OrElse 0 < InStr(mData.時間区切り_16_未満_以上, "未満"))
            .RadioButton21.Checked = ("" = mData.時間区切り_72_未満_以上 OrElse 0 < InStr(mData.時間区切り_72_未満_以上, "未満"))
            .RadioButton23.Checked = ("" = mData.時間区切り_78_未満_以上 OrElse 0 < InStr(mData.時間区切り_78_未満_以上, "未満"))
        End With

        ' [通所日付別]設定
        s_data2Screen_表示有無_通所日付別設定(mData)

        With クライアントForm
            ' 排泄記録の排泄アイコンリスト
            Dim listSet As List(Of cデータ_記録設定_排泄アイコン) = cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_排泄アイコン)("M_記録設定_排泄アイコン", "", "登録seq番号", "")
            Dim table As New DataTable
            Dim s大, s小, s中, s左, s右, s内 As String
            ' Column 0 holds the icon text, column 1 the set name, and column 2 the hidden update
            ' key.
            table.Columns.Add(New DataColumn("アイコン"))       ' 0   '改行と注釈を加える
            table.Columns.Add(New DataColumn("セット名"))       ' 1
            table.Columns.Add(New DataColumn())                 ' 2　   非表示
            For Each itm In listSet
                Dim row = table.NewRow

                If "" <> itm.フィールド1 Then s大 = itm.フィールド1 Else s大 = "　"
                If "" <> itm.フィールド2 Then s小 = itm.フィールド2 Else s小 = "　"
                If "" <> itm.フィールド3 Then s中 = itm.フィールド3 Else s中 = "　"
                If "" <> itm.フィールド4 Then s左 = itm.フィールド4 Else s左 = "　"
                If "" <> itm.フィールド5 Then s右 = itm.フィールド5 Else s右 = "　"
                If "" <> itm.フィールド6 Then s内 = itm.フィールド6 Else s内 = "　"
                ' The cell shows the first three fields, then a separator line, then the last
                ' three.
                row(0) = fc.s文字関係.DecodeChar(String.Format("{0}{1}{2}" & vbCrLf & "――――――" & vbCrLf & "{3}{4}{5}", s大, s小, s中, s左, s右, s内), True)
                row(1) = fc.s文字関係.DecodeChar(itm.セット名, True)
                row(2) = fc.s文字関係.DecodeChar(itm.更新キー, True)
                table.Rows.Add(row)
            Next
            .排泄記録_排泄アイコンリスト.ColumnHeadersVisible = True   ' プロパティで設定をすると薄く表示されてしまう
            .排泄記録_排泄アイコンリスト.RowHeadersVisible = False
            .排泄記録_排泄アイコンリスト.AllowUserToAddRows = False ' [A]追加禁止
            .排泄記録_排泄アイコンリスト.AllowUserToResizeColumns = False   ' 列幅
            .排泄記録_排泄アイコンリスト.AllowUserToResizeRows = False   ' 行幅
            .排泄記録_排泄アイコンリスト.SelectionMode = DataGridViewSelectionMode.FullRowSelect '' データグリッド（行単位選択）
            .排泄記録_排泄アイコンリスト.ReadOnly = True
            .排泄記録_排泄アイコンリスト.DataSource = table
            .排泄記録_排泄アイコンリスト.Columns(0).Width = 100
            .排泄記録_排泄アイコンリスト.Columns(1).Width = 70
            ' The update key stays in the table but is hidden from the user.
            .排泄記録_排泄アイコンリスト.Columns(2).Visible = False
            .排泄記録_排泄アイコンリスト.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .排泄記録_排泄アイコンリスト.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        End With ' クライアントForm

        ' "Ⅰ" is tested before "Ⅱ". Any other non-empty value selects なし. IsUpdate is set because
        ' the screen now differs from the saved data, and the field is cleared so the change
        ' applies only once.
        If "" <> m15通所介護_個別機能訓練加算_事業所情報_体制値 Then
            If 0 < InStr(m15通所介護_個別機能訓練加算_事業所情報_体制値, "Ⅰ") Then
                クライアントForm.radio個別機能訓練加算_Ⅰ.Checked = True
            ElseIf 0 < InStr(m15通所介護_個別機能訓練加算_事業所情報_体制値, "Ⅱ") Then
                クライアントForm.radio個別機能訓練加算_Ⅱ.Checked = True
            Else
                クライアントForm.radio個別機能訓練加算_なし.Checked = True
            End If
            IsUpdate = True
            m15通所介護_個別機能訓練加算_事業所情報_体制値 = ""
        End If

        ' Same rule as above, for the 78 group of radios.
        If "" <> m78通所介護_個別機能訓練加算_事業所情報_体制値 Then
            If 0 < InStr(m78通所介護_個別機能訓練加算_事業所情報_体制値, "Ⅰ") Then
                クライアントForm.radio78個別機能訓練加算_Ⅰ.Checked = True
            ElseIf 0 < InStr(m78通所介護_個別機能訓練加算_事業所情報_体制値, "Ⅱ") Then
                クライアントForm.radio78個別機能訓練加算_Ⅱ.Checked = True
            Else
                クライアントForm.radio78個別機能訓練加算_なし.Checked = True
            End If
            IsUpdate = True
            m78通所介護_個別機能訓練加算_事業所情報_体制値 = ""
        End If
        ' A blank stored setting selects 切り捨て. A blank calculation unit below selects 全サービス種類.
        If "" = mData.消費税_端数処理 Then
            クライアントForm.rdb消費税_端数処理_切り捨て.Checked = True
        End If
        If "" = mData.消費税_サービス種類別計算 Then
            クライアントForm.rdb消費税_計算単位_全サービス種類.Checked = True
        End If
        ' The FCP panel is loaded only when it is visible, and its editability is set before
        ' LoadList.
        If mFCP連携Visible Then
            クライアントForm.ucFCP連携.Editable = mFCP連携Editable
            クライアントForm.ucFCP連携.LoadList()
        End If
    End Sub
    ''' <summary>
    ''' The method returns without change if a top-level node with the training name already exists.
    ''' Otherwise the new node is inserted at index 2, which requires at least two existing
    ''' top-level nodes. Its check state comes from mData.
    ''' </summary>
    Private Sub s_insert通所日付別_機能訓練項目(iTreeView As TreeView)
        Dim newNone As TreeNode
        For Each oNode As TreeNode In iTreeView.Nodes
            If m機能訓練ノード名 = oNode.Text Then Exit Sub
        Next
        newNone = New TreeNode()
        newNone.Text = m機能訓練ノード名
        newNone.Checked = mData.通所日付別設定_表示有無_機能訓練記録
        iTreeView.Nodes.Insert(2, newNone)
    End Sub
    Private Sub s_remove通所日付別_機能訓練項目(iTreeView As TreeView)
        ' The loop exits right after Remove, so enumeration never continues over the modified
        ' collection. Only the first matching node is removed.
        For Each oNode As TreeNode In iTreeView.Nodes
            If m機能訓練ノード名 = oNode.Text Then
                iTreeView.Nodes.Remove(oNode)
                Exit Sub
            End If
        Next
    End Sub
    ''' <summary>
    ''' Recursion applies the same check state to every descendant at any depth.
    ''' </summary>
    Private Sub CheckAllChildNodes(treeNode As TreeNode, nodeChecked As Boolean)
        Dim node As TreeNode
        For Each node In treeNode.Nodes
            node.Checked = nodeChecked
            If node.Nodes.Count > 0 Then
                Me.CheckAllChildNodes(node, nodeChecked)
            End If
        Next node
    End Sub

    Private Sub クライアントForm_TreeView1_node_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' Programmatic Checked changes, including those made by CheckAllChildNodes, report
        ' TreeViewAction.Unknown. They are ignored here, so cascading does not re-run this logic
        ' or loop.
        If e.Action <> TreeViewAction.Unknown Then
            If m機能訓練ノード名 = e.Node.Text Then
                ' The training node is synced into mData immediately. Other nodes are written back
                ' only through s_screen2Data_表示有無_通所日付別設定.
                mData.通所日付別設定_表示有無_機能訓練記録 = e.Node.Checked
            End If
            If e.Node.Nodes.Count > 0 Then
                CheckAllChildNodes(e.Node, e.Node.Checked)
            End If
            IsUpdate = True
        End If
    End Sub
    ''' <summary>
    ''' The tree is built only on the first call, guarded by mIs初期フラグ_通所日付別設定. Later calls leave the
    ''' existing nodes and their check states untouched.
    ''' </summary>
    Private Sub s_data2Screen_表示有無_通所日付別設定(io初期値情報 As cデータ_登録_初期値情報)
        Dim postSection As String
        Dim newNone As TreeNode
        Dim listFld As List(Of System.Reflection.FieldInfo) = Nothing
        Dim key As String
        Dim data As KeyValuePair(Of String, List(Of System.Reflection.FieldInfo))
        Dim cnt As Integer
        Dim keyNone As TreeNode
        Dim wChecked As Boolean

        If mIs初期フラグ_通所日付別設定 = False Then
            Dim flds = GetType(cデータ_登録_初期値情報).GetFields()
            For Each oFld As System.Reflection.FieldInfo In flds
                ' The prefix may appear anywhere in the name, not only at its start. Fields
                ' without it are skipped.
                If 0 < InStr(oFld.Name, mPublic変数_Prefix) Then
                Else
                    Continue For
                End If
                ' The field value is converted to Boolean.
                wChecked = oFld.GetValue(io初期値情報)
                key = Mid(oFld.Name, Len(mPublic変数_Prefix) + 1)
                postSection = ""

                ' The name is split at its first "_". For example, prefix+"体温_朝" gives key "体温"
                ' and postSection "朝".
                If 0 < InStr(key, "_") Then
                    ' t1_t2
                    '１２３４５６
                    postSection = Mid(key, InStr(key, "_") + 1)
                    key = Mid(key, 1, InStr(key, "_") - 1)
                End If
                listFld = Nothing
                ' When the first field for a key has a suffix, it is added twice, so index 0 is a
                ' placeholder and children start at index 1. For example, 体温_朝 and 体温_夕 give [朝,
                ' 朝, 夕]. A lone field without a suffix gives a one-item list.
                If mDic表示有無_通所日付別設定.TryGetValue(key, listFld) Then
                    listFld.Add(oFld)
                Else
                    listFld = New List(Of System.Reflection.FieldInfo)
                    listFld.Add(oFld)
                    If "" <> postSection Then
                        listFld.Add(oFld)
                    End If
                    mDic表示有無_通所日付別設定.Add(key, listFld)
                End If
            Next
            クライアントForm.TreeView1.CheckBoxes = True
            For Each data In mDic表示有無_通所日付別設定
                keyNone = New TreeNode()
                keyNone.Text = data.Key
                クライアントForm.TreeView1.Nodes.Add(keyNone)
                For cnt = 0 To data.Value.Count - 1
                    ' A one-item list makes the parent node itself the checkbox. Otherwise index 0
                    ' is skipped and each later field becomes a child node.
                    If 1 = data.Value.Count Then
                        keyNone.Checked = data.Value.Item(cnt).GetValue(io初期値情報)
                    ElseIf 0 = cnt Then
                        ' count
                    Else
                        newNone = New TreeNode()
                        ' The child text is the field name with prefix+key+"_" removed, so 体温_朝
                        ' shows as "朝".
                        newNone.Text = Mid(data.Value(cnt).Name, Len(mPublic変数_Prefix & data.Key & "_") + 1)
                        newNone.Checked = data.Value.Item(cnt).GetValue(io初期値情報)
                        ' The parent is checked if any of its children is checked.
                        If newNone.Checked Then keyNone.Checked = True
                        keyNone.Nodes.Add(newNone)
                    End If
                Next
            Next
            クライアントForm.TreeView1.ExpandAll()
            クライアントForm.TreeView1.ItemHeight = 19
            ' The handler is attached after the initial check states are set, and only once,
            ' because the flag blocks a rebuild.
            AddHandler クライアントForm.TreeView1.AfterCheck, New TreeViewEventHandler(AddressOf クライアントForm_TreeView1_node_AfterCheck)
            mIs初期フラグ_通所日付別設定 = True
        End If
    End Sub
    ''' <summary>
    ''' This reverses the mapping. A leaf node writes to item 0. Child node cnt writes to item
    ''' cnt+1, but only if its rebuilt name matches the field name.
    ''' </summary>
    Private Sub s_screen2Data_表示有無_通所日付別設定(i初期値情報 As cデータ_登録_初期値情報)
        Dim listFld As List(Of System.Reflection.FieldInfo)
        Dim key As String
        Dim cnt As Integer
        Dim wName As String
        For Each Node As TreeNode In クライアントForm.TreeView1.Nodes
            listFld = Nothing
            key = mPublic変数_Prefix & Node.Text
            If mDic表示有無_通所日付別設定.TryGetValue(Node.Text, listFld) Then
                If 0 = Node.Nodes.Count Then
                    listFld.Item(0).SetValue(i初期値情報, Node.Checked)
                Else
                    For cnt = 0 To Node.Nodes.Count - 1
                        wName = key & "_" & Node.Nodes(cnt).Text
                        If wName = listFld.Item(cnt + 1).Name Then
                            listFld.Item(cnt + 1).SetValue(i初期値情報, Node.Nodes(cnt).Checked)
                        Else
                            ' On a name mismatch, that child's value is not written and the loop
                            ' continues with the next child.
                            MsgBox("子ノード名が一致しない - 子ノード名:" & wName & " Public:" & listFld.Item(cnt + 1).Name, MsgBoxStyle.Critical)
                        End If
                    Next
                End If
            Else
                ' Any top-level node whose text is not a dictionary key gets this message, and
                ' nothing is written for it.
                MsgBox("親ノード名が見つからない - " & key, MsgBoxStyle.Critical)
            End If
        Next
    End Sub
    Public Overrides Sub Click_保存ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MyBase.Click_保存ボタン(sender, e)
    End Sub
    ''' <summary>
    ''' The insurer cache refresh and the program restart run only when no screen switch is pending.
    ''' </summary>
    Public Overrides Sub bc保存成功()
        With mData
            If False = mIs画面切替え直前 Then
                m保険者リスト.RenewCashAndHokensyaList(True)
                クライアントForm_Myプログラム開始()
            Else
                Debug.Print("bc保存成功(): 別利用者のクリック時は、利用者リストのリフレッシュは最低必要なはず")
            End If
        End With
    End Sub
    Public Overrides Function bc保存時に二重登録の可否確認() As Boolean
        ' Returns True unconditionally, without examining any existing records.
        Return True
    End Function


End Class
