' Lets the user pick people from a filterable grid and turns the ticked ones into address-label
' rows for the caller. Loading builds tblRiyosha, a copy in tblRiyoshaORG, and the DataView
' vwRiyosha the grid is bound to. Each filter control rebuilds vwRiyosha.RowFilter through
' SelectRiyoshaData. Ticks live in the 選択 column, and row colors and counts are redone whenever
' they change. OK runs CreatePrintData to fill tblResult and saves the options, and GetResult then
' hands tblResult and the print options to the caller. Handlers return early while isLoad is True,
' so control setup during loading does not trigger reloads or filtering.
Option Strict Off
Option Explicit On

Partial Class d宛名ラベル印刷
    Inherits System.Windows.Forms.Form

    Private Sub DgvRiyosha_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvRiyosha.CurrentCellDirtyStateChanged
        ' Committing as soon as the check cell turns dirty makes CellValueChanged fire on the
        ' click itself, not when the cell loses focus, so color and counts update at once.
        DgvRiyosha.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub DgvRiyosha_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DgvRiyosha.Sorted
        ' Recolors every row from the tick in its first cell after a sort, so gray rows still line
        ' up with ticked people once the rows are rearranged.
        For ix As Integer = 0 To DgvRiyosha.RowCount - 1
            If CBool(DgvRiyosha.Rows(ix).Cells(0).Value) = True Then
                DgvRiyosha.Rows(ix).DefaultCellStyle.BackColor = Color.Gray
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionBackColor = Color.Gray
                DgvRiyosha.Rows(ix).DefaultCellStyle.ForeColor = Color.White
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionForeColor = Color.White
            Else
                DgvRiyosha.Rows(ix).DefaultCellStyle.BackColor = SystemColors.Window
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionBackColor = SystemColors.Window
                DgvRiyosha.Rows(ix).DefaultCellStyle.ForeColor = Color.Black
                DgvRiyosha.Rows(ix).DefaultCellStyle.SelectionForeColor = Color.Black
            End If
        Next
        DgvRiyosha.Refresh()

    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The button caption doubles as its state: when it reads "uncheck all" every shown row is
        ' unticked, otherwise every shown row is ticked, and the caption then flips.
        If btnSelect.Text.Equals("全員のチェックをはずす") Then
            If Not IsNothing(vwRiyosha) Then
                ' Only rows passing the current RowFilter are touched, so people hidden by a
                ' filter keep their ticks.
                For Each vRow As DataRowView In vwRiyosha
                    vRow("選択") = False
                Next
            End If
            btnSelect.Text = "全員にチェックを入れる"
        Else
            If Not IsNothing(vwRiyosha) Then
                For Each vRow As DataRowView In vwRiyosha
                    vRow("選択") = True
                Next
            End If
            btnSelect.Text = "全員のチェックをはずす"
        End If
        tblRiyosha.AcceptChanges()
        ' Setting 選択 on the data rows does not recolor the grid, so colors are reapplied from the
        ' first cell of each row, the same way the Sorted handler does it.
        For index As Integer = 0 To DgvRiyosha.RowCount - 1
            If CBool(DgvRiyosha.Rows(index).Cells(0).Value) = True Then
                DgvRiyosha.Rows(index).DefaultCellStyle.BackColor = Color.Gray
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionBackColor = Color.Gray
                DgvRiyosha.Rows(index).DefaultCellStyle.ForeColor = Color.White
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionForeColor = Color.White
            Else
                DgvRiyosha.Rows(index).DefaultCellStyle.BackColor = SystemColors.Window
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionBackColor = SystemColors.Window
                DgvRiyosha.Rows(index).DefaultCellStyle.ForeColor = Color.Black
                DgvRiyosha.Rows(index).DefaultCellStyle.SelectionForeColor = Color.Black
            End If
        Next
        DgvRiyosha.Refresh()
        SetKensu()
    End Sub

    Private Sub ChkAtena1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAtena1.CheckedChanged
        ' ChkAtena2 only matters together with ChkAtena1 (CreatePrintData reads it only inside
        ' that branch), so it is disabled and cleared whenever ChkAtena1 is off.
        Me.ChkAtena2.Enabled = Me.ChkAtena1.Checked
        If Not Me.ChkAtena1.Checked Then
            Me.ChkAtena2.Checked = False
        End If
    End Sub

    Private Sub LblPrint1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint1.Click
        ' The twelve label panels map one to one to start positions 1 to 12 on the first sheet.
        SetPrintPosition(1)
    End Sub

    Private Sub LblPrint2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint2.Click
        SetPrintPosition(2)
    End Sub

    Private Sub LblPrint3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint3.Click
        SetPrintPosition(3)
    End Sub

    Private Sub LblPrint4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint4.Click
        SetPrintPosition(4)
    End Sub

    Private Sub LblPrint5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint5.Click
        SetPrintPosition(5)
    End Sub

    Private Sub LblPrint6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint6.Click
        SetPrintPosition(6)
    End Sub

    Private Sub LblPrint7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint7.Click
        SetPrintPosition(7)
    End Sub

    Private Sub LblPrint8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint8.Click
        SetPrintPosition(8)
    End Sub

    Private Sub LblPrint9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint9.Click
        SetPrintPosition(9)
    End Sub

    Private Sub LblPrint10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint10.Click
        SetPrintPosition(10)
    End Sub

    Private Sub LblPrint11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint11.Click
        SetPrintPosition(11)
    End Sub

    Private Sub LblPrint12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblPrint12.Click
        SetPrintPosition(12)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '2014/8/27 No.72の処理
        CreatePrintData()

        If tblResult.Rows.Count.Equals(0) Then
            ' On an empty result the dialog stays open and the options are not saved.
            MessageBox.Show("印刷対象利用者が選択されていません。")
        Else
            SetIni()

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ChkTodofuken_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTodofuken.CheckedChanged
        SetTodofuken()
    End Sub

    Private Sub RbtnNengetsu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnNengetsu.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked; leaving early then means
        ' GetData runs only once per switch.
        If Not Me.RbtnNengetsu.Checked Then
            Exit Sub
        End If
        CmbKijunNengetsu.Enabled = True
        ' The combos are disabled before their index is reset, so 対象期間_Changed sees a disabled
        ' sender and skips its own reload, leaving the single GetData at the end.
        CmbKijunbi.Enabled = False
        CmbKikan.Enabled = False

        If CmbKijunbi.Items.Count > 0 Then
            CmbKijunbi.SelectedIndex = 0
        End If
        If CmbKikan.Items.Count > 0 Then
            CmbKikan.SelectedIndex = 0
        End If
        GetData()

    End Sub

    Private Sub RbtnKikan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RbtnKikan.CheckedChanged
        If Not RbtnKikan.Checked Then
            Exit Sub
        End If
        ' Same order as the other radio button: disable first, then reset, so only the GetData
        ' below reloads.
        CmbKijunNengetsu.Enabled = False
        CmbKijunbi.Enabled = True
        CmbKikan.Enabled = True

        If Me.CmbKijunNengetsu.Items.Count > 0 Then
            CmbKijunNengetsu.SelectedIndex = 0
        End If
        GetData()

    End Sub

    '======================================================================
    ' Loading, filters, counts, start position, settings and the print table
    '======================================================================

    Private Sub d宛名ラベル印刷_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = iアイコン関係.Getアイコン()
        ' The table and controls are prepared before isLoad is cleared, so value changes made
        ' during setup do not reach the filter handlers.
        InitializeTable()
        SetControlProperty()
        isLoad = False
        GetData()
        SetKensu()
    End Sub

    ''' <summary>
    ''' The result handed to the caller: the print table and the three print options.
    ''' </summary>
    Public Function GetResult() As Hashtable
        Dim ht As New Hashtable
        ht.Add("印刷データ", tblResult)
        ht.Add("都道府県省略", ChkTodofuken.Checked)
        ht.Add("明朝体", ChkShotai.Checked)
        ' A start position below 1, for example 0 when no label was clicked, is passed on as 1.
        ht.Add("印刷開始位置", If(printStartPosition < 1, 1, printStartPosition))
        Return ht
    End Function

    ''' <summary>
    ''' 居住 mode: every user of the cache (valid ones unless ChkMukoPrint) with the same address
    ''' columns as GetData支援提供. The floor columns stay unset, so a floor filter shows nobody.
    ''' </summary>
    Private Sub GetData居住()
        InitializeTable()
        ' Keyed by the person's key, so a person appearing twice in the cache produces one row
        ' only.
        dcRiyosha = New Dictionary(Of String, DataRow)
        Dim tantoshaList As New List(Of String)
        For Each cRiyosya As cCashRiyosya In mCashManager.mRiyosya
            If cRiyosya Is Nothing OrElse cRiyosya.PK_Key = "" Then Continue For
            If dcRiyosha.ContainsKey(cRiyosya.PK_Key) Then Continue For
            Dim dr As DataRow = tblRiyosha.NewRow()
            dr("選択") = False
            dr("FK_利用者") = cRiyosya.PK_Key
            dr("利用者名") = cRiyosya.simei
            dr("カナ名") = cRiyosya.simeiKana
            ' 請求先 first gets the person's own address; the Select below overwrites it with contact
            ' 1, 2 or 3 when the billing destination is 1, 2 or 3, and any other value keeps the
            ' person's own.
            Set住所(dr, "請求先", cRiyosya.simei, cRiyosya.yubinNo, cRiyosya.JusyoKen, cRiyosya.JusyoSiku, cRiyosya.JusyoSonota1, cRiyosya.JusyoSonota2)
            Select Case fc.ToInt(cRiyosya.請求書_送付先, False)
                Case 1
                    Set住所(dr, "請求先", cRiyosya.Renraku1_Simei, cRiyosya.Renraku1_YubinNo, cRiyosya.Renraku1_JusyoKen, cRiyosya.Renraku1_JusyoSiku, cRiyosya.Renraku1_JusyoSonota1, cRiyosya.Renraku1_JusyoSonota2)
                Case 2
                    Set住所(dr, "請求先", cRiyosya.Renraku2_Simei, cRiyosya.Renraku2_YubinNo, cRiyosya.Renraku2_JusyoKen, cRiyosya.Renraku2_JusyoSiku, cRiyosya.Renraku2_JusyoSonota1, cRiyosya.Renraku2_JusyoSonota2)
                Case 3
                    Set住所(dr, "請求先", cRiyosya.Renraku3_Simei, cRiyosya.Renraku3_YubinNo, cRiyosya.Renraku3_JusyoKen, cRiyosya.Renraku3_JusyoSiku, cRiyosya.Renraku3_JusyoSonota1, cRiyosya.Renraku3_JusyoSonota2)
            End Select
            Set住所(dr, "利用者", cRiyosya.simei, cRiyosya.yubinNo, cRiyosya.JusyoKen, cRiyosya.JusyoSiku, cRiyosya.JusyoSonota1, cRiyosya.JusyoSonota2)
            Set住所(dr, "連絡先１", cRiyosya.Renraku1_Simei, cRiyosya.Renraku1_YubinNo, cRiyosya.Renraku1_JusyoKen, cRiyosya.Renraku1_JusyoSiku, cRiyosya.Renraku1_JusyoSonota1, cRiyosya.Renraku1_JusyoSonota2)
            Set住所(dr, "連絡先２", cRiyosya.Renraku2_Simei, cRiyosya.Renraku2_YubinNo, cRiyosya.Renraku2_JusyoKen, cRiyosya.Renraku2_JusyoSiku, cRiyosya.Renraku2_JusyoSonota1, cRiyosya.Renraku2_JusyoSonota2)
            Set住所(dr, "連絡先３", cRiyosya.Renraku3_Simei, cRiyosya.Renraku3_YubinNo, cRiyosya.Renraku3_JusyoKen, cRiyosya.Renraku3_JusyoSiku, cRiyosya.Renraku3_JusyoSonota1, cRiyosya.Renraku3_JusyoSonota2)
            ' The service columns are left empty and 医療 False because this mode filters by floor
            ' and note instead, through the 居住 branch of SelectRiyoshaData.
            dr("居宅") = ""
            dr("予防") = ""
            dr("事業") = ""
            dr("医療") = False
            dr("担当者") = cRiyosya.TantosyaSimei
            dr("担当者コード") = cRiyosya.TantosyaId
            dr("有効") = cRiyosya.IsYuko
            ' Creates 18 floor flags and 18 floor notes, for floors 1 to 9 of each of the two
            ' buildings.
            For Each 館 As String In {"本館", "別館"}
                For 階 As Integer = 1 To 9
                    dr(館 & 階 & "階") = False
                    dr(館 & 階 & "階備考") = ""
                Next
            Next
            dr("全フロア備考") = ""
            dr("本館全フロア備考") = ""
            dr("別館全フロア備考") = ""
            tblRiyosha.Rows.Add(dr)
            dcRiyosha.Add(cRiyosya.PK_Key, dr)

            ' Collects each staff code once for the staff filter list; the staff name also fills
            ' カナ名 because no reading is taken from the cache.
            If cRiyosya.TantosyaId <> "" AndAlso Not tantoshaList.Contains(cRiyosya.TantosyaId) Then
                Dim drTantosha As DataRow = tblTantosha.NewRow
                drTantosha("職員コード") = cRiyosya.TantosyaId
                drTantosha("氏名") = cRiyosya.TantosyaSimei
                drTantosha("カナ名") = cRiyosya.TantosyaSimei
                tblTantosha.Rows.Add(drTantosha)
                tantoshaList.Add(cRiyosya.TantosyaId)
            End If
        Next

        ' The unfiltered copy is taken before SelectRiyoshaBaseData runs;
        ' ChkMukoPrint_CheckedChanged does nothing until this copy exists.
        tblRiyoshaORG = tblRiyosha.Copy
        SelectRiyoshaBaseData()
        SetTantoshaList(True)
        ' The view is created after the base data is settled and filtered before binding, so the
        ' grid first shows the filtered list.
        vwRiyosha = New DataView(tblRiyosha)
        SelectRiyoshaData()
        DgvRiyosha.DataSource = vwRiyosha
        btnSelect.Text = "全員にチェックを入れる"
    End Sub

    ''' <summary> Fills the name, postcode and address columns of one address set (suffix 請求先, 利用者, 連絡先１…). </summary>
    Private Sub Set住所(ByVal dr As DataRow, ByVal suffix As String, ByVal 宛名 As String, ByVal 郵便番号 As String,
                       ByVal 都道府県 As String, ByVal 市区町村 As String, ByVal 住所1 As String, ByVal 住所2 As String)
        dr("宛名_" & suffix) = 宛名
        dr("郵便番号_" & suffix) = 郵便番号
        dr("都道府県_" & suffix) = 都道府県
        dr("市区町村_" & suffix) = 市区町村
        dr("住所1_" & suffix) = 住所1
        dr("住所2_" & suffix) = 住所2
        ' With ChkTodofuken ticked the prefecture is dropped: prefecture "A県", city "B市", 住所1
        ' "1-2", 住所2 "Cビル" gives "B市1-2Cビル" instead of "A県B市1-2Cビル". SetTodofuken repeats this
        ' formula when the box changes later.
        dr("印刷住所_" & suffix) = If(ChkTodofuken.Checked, "", 都道府県) & 市区町村 & 住所1 & 住所2
    End Sub

    ''' <summary>
    ''' These suffixes must match the column names Set住所 writes, because SetTodofuken rebuilds 印刷住所
    ''' for each one.
    ''' </summary>
    Private Shared ReadOnly 住所Suffixes As String() = {"請求先", "利用者", "連絡先１", "連絡先２", "連絡先３"}

    ''' <summary>
    ''' Narrows the shown users (vwRiyosha) by the service, service group, care/medical, staff, name
    ''' and reading filters (居住 mode: floor and unit note), then recounts.
    ''' </summary>
    Private Sub SelectRiyoshaData()
        If vwRiyosha Is Nothing Then Return
        ' Conditions are combined with AND; when none applies the filter becomes an empty string
        ' and every row of the view shows.
        Dim conds As New List(Of String)

        If fc.Is居住モード Then
            ' Index 0 of each filter combo means no filter.
            If cmbフロア.SelectedIndex > 0 Then
                Dim f As String = cmbフロア.Text
                Select Case f
                    ' A whole-building entry matches anyone on any of that building's nine floors.
                    Case "(本館全フロア)", "(別館全フロア)"
                        Dim 館 As String = If(f = "(本館全フロア)", "本館", "別館")
                        Dim ors As New List(Of String)
                        For 階 As Integer = 1 To 9
                            ors.Add(String.Format("[{0}{1}階] = True", 館, 階))
                        Next
                        conds.Add("(" & String.Join(" OR ", ors) & ")")
                    Case Else
                        ' Any other entry names a floor column once spaces are removed, for
                        ' example "本館 3階" becomes [本館3階].
                        conds.Add(String.Format("[{0}] = True", f.Replace(" ", "")))
                End Select
            End If
            If cmb備考ユニット名等.SelectedIndex > 0 Then
                ' Single quotes are doubled so the text stays inside the RowFilter string literal.
                Dim v As String = cmb備考ユニット名等.Text.Replace("'", "''")
                Dim ors As New List(Of String)
                For Each 館 As String In {"本館", "別館"}
                    For 階 As Integer = 1 To 9
                        ' The note is matched against 21 columns: 18 per-floor notes, two
                        ' building-wide notes and the overall note.
                        ors.Add(String.Format("[{0}{1}階備考] = '{2}'", 館, 階, v))
                    Next
                    ors.Add(String.Format("[{0}全フロア備考] = '{1}'", 館, v))
                Next
                ors.Add(String.Format("[全フロア備考] = '{0}'", v))
                conds.Add("(" & String.Join(" OR ", ors) & ")")
            End If
        Else
            ' Each service code is looked for as a substring of its column; for 訪問入浴 this gives
            ' ([居宅] LIKE '%12%' OR [予防] LIKE '%62%').
            If CmbService.SelectedIndex > 0 AndAlso dcServiceList IsNot Nothing AndAlso dcServiceList.ContainsKey(CmbService.Text) Then
                Dim sd As cServiceData = dcServiceList(CmbService.Text)
                Dim ors As New List(Of String)
                For Each c As String In sd.居宅サービス : ors.Add(String.Format("[居宅] LIKE '%{0}%'", c)) : Next
                For Each c As String In sd.予防サービス : ors.Add(String.Format("[予防] LIKE '%{0}%'", c)) : Next
                For Each c As String In sd.事業サービス : ors.Add(String.Format("[事業] LIKE '%{0}%'", c)) : Next
                If ors.Count > 0 Then conds.Add("(" & String.Join(" OR ", ors) & ")")
            End If
            Dim grp As New List(Of String)
            ' Only visible, pressed group buttons count, and they are OR'd: pressing 居宅 and 予防
            ' shows people with either column set.
            If MyBtn居宅.Visible AndAlso MyBtn居宅._MyIs選択状態 Then grp.Add("[居宅] <> ''")
            If MyBtn予防.Visible AndAlso MyBtn予防._MyIs選択状態 Then grp.Add("[予防] <> ''")
            If MyBtn事業.Visible AndAlso MyBtn事業._MyIs選択状態 Then grp.Add("[事業] <> ''")
            If grp.Count > 0 Then conds.Add("(" & String.Join(" OR ", grp) & ")")
            If MyCmbBtn介護医療.Visible Then
                ' kaigo keeps people with any of the three care columns filled, iryo keeps those
                ' flagged 医療, and an empty key adds no condition.
                Select Case m介護医療
                    Case "kaigo"
                        conds.Add("([居宅] <> '' OR [予防] <> '' OR [事業] <> '')")
                    Case "iryo"
                        conds.Add("[医療] = True")
                End Select
            End If
        End If

        ' Filters on the staff code held by the combo item, not on its shown text.
        If CmbTantosha.SelectedIndex > 0 AndAlso TypeOf CmbTantosha.SelectedItem Is cComboData Then
            conds.Add(String.Format("[担当者コード] = '{0}'", CType(CmbTantosha.SelectedItem, cComboData).内部キー.Replace("'", "''")))
        End If

        ' Brackets, % and * are removed because they act as wildcards or escapes in a RowFilter
        ' LIKE, and quotes are doubled; the trimmed text is then matched anywhere in the name or
        ' the reading.
        Dim name As String = txt氏名.Text.Trim.Replace("'", "''").Replace("[", "").Replace("]", "").Replace("%", "").Replace("*", "")
        If name <> "" Then
            conds.Add(String.Format("([利用者名] LIKE '%{0}%' OR [カナ名] LIKE '%{0}%')", name))
        End If

        ' One LIKE prefix per kana, OR'd; reading row 5 yields ten conditions, one for each
        ' full-width and half-width character.
        Dim yomi As String = Getよみ頭文字(MySelectYomi1._よみIndex)
        If yomi <> "" Then
            Dim ors As New List(Of String)
            For Each c As Char In yomi
                ors.Add(String.Format("[カナ名] LIKE '{0}%'", c))
            Next
            conds.Add("(" & String.Join(" OR ", ors) & ")")
        End If

        vwRiyosha.RowFilter = String.Join(" AND ", conds)
        SetKensu()
    End Sub

    ''' <summary> The first kana of a reading row (1: ア行 … 10: ワ行); "" for 0 (all). </summary>
    Private Shared Function Getよみ頭文字(ByVal index As Integer) As String
        Select Case index
            ' Each row lists full-width, half-width, small and voiced forms, so a reading stored
            ' in any of those forms starts with a matching character.
            Case 1 : Return "アイウエオァィゥェォヴｱｲｳｴｵ"
            Case 2 : Return "カキクケコガギグゲゴｶｷｸｹｺ"
            Case 3 : Return "サシスセソザジズゼゾｻｼｽｾｿ"
            Case 4 : Return "タチツテトダヂヅデドｯﾀﾁﾂﾃﾄ"
            Case 5 : Return "ナニヌネノﾅﾆﾇﾈﾉ"
            Case 6 : Return "ハヒフヘホバビブベボパピプペポﾊﾋﾌﾍﾎ"
            Case 7 : Return "マミムメモﾏﾐﾑﾒﾓ"
            Case 8 : Return "ヤユヨャュョﾔﾕﾖ"
            Case 9 : Return "ラリルレロﾗﾘﾙﾚﾛ"
            Case 10 : Return "ワヲンﾜｦﾝ"
            Case Else : Return ""
        End Select
    End Function

    Private Sub フィルタ_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles CmbService.SelectedIndexChanged, CmbTantosha.SelectedIndexChanged, txt氏名.TextChanged,
                                                                               cmbフロア.SelectedIndexChanged, cmb備考ユニット名等.SelectedIndexChanged,
                                                                               MyBtn居宅._MyClick, MyBtn居宅._MyUnClick, MyBtn予防._MyClick, MyBtn予防._MyUnClick,
                                                                               MyBtn事業._MyClick, MyBtn事業._MyUnClick
        ' One handler serves every plain filter control; during loading it does nothing, so the
        ' filter is built once afterwards.
        If isLoad Then Return
        SelectRiyoshaData()
    End Sub

    ''' <summary> The item picked on 介護と医療 (its key: kaigo, iryo, or "" for both), which the list follows. </summary>
    Private m介護医療 As String = ""

    ''' <summary> 介護と医療 / 介護のみ / 医療のみ: the list follows the picked item as the button takes it. </summary>
    Private Sub MyCmbBtn介護医療__My項目選択_Clicking(ByVal sender As MyComboButton, ByVal cd As cComboData, ByVal i行idx As Integer, ByRef isCancel As Boolean) Handles MyCmbBtn介護医療._My項目選択_Clicking
        ' The key is stored before the isLoad check, so an item picked while loading still applies
        ' to the first filter.
        m介護医療 = If(cd Is Nothing, "", cd.内部キー)
        If isLoad Then Return
        SelectRiyoshaData()
    End Sub

    ''' <summary>
    ''' 宛名を指定する: the list shows the chosen address set's columns (宛名, 〒, 住所 of 請求先, 利用者本人 or 連絡先１-３; the
    ''' designer shows 請求先's), and the labels print that address (CreatePrintData reads the same choice).
    ''' </summary>
    Private Sub Rbtn宛名_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RbtnSeikyusaki.CheckedChanged, RbtnRiyosha.CheckedChanged,
                                                                                       RbtnRenrakusaki1.CheckedChanged, RbtnRenrakusaki2.CheckedChanged, RbtnRenrakusaki3.CheckedChanged
        Dim rbtn As RadioButton = DirectCast(sender, RadioButton)
        If Not rbtn.Checked Then Return
        ' The radio button name minus "Rbtn" gives the column suffix: RbtnRenrakusaki1 shows every
        ' Clm… column ending in "_Renrakusaki1" and hides the other address columns. Radio button
        ' names and grid column names therefore have to follow the same pattern.
        Dim 宛名 As String = "_" & rbtn.Name.Substring("Rbtn".Length)
        For Each clm As DataGridViewColumn In DgvRiyosha.Columns
            If clm.Name.StartsWith("Clm") AndAlso clm.Name.Contains("_") Then clm.Visible = clm.Name.EndsWith(宛名)
        Next
    End Sub

    ''' <summary>
    ''' Another month, or another start or length of the period, reloads the list (the two radio buttons reload it
    ''' themselves after resetting the combos they disable).
    ''' </summary>
    Private Sub 対象期間_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles CmbKijunNengetsu.SelectedIndexChanged, CmbKijunbi.SelectedIndexChanged, CmbKikan.SelectedIndexChanged
        ' A disabled combo belongs to the inactive period mode; its index reset by the radio
        ' handlers must not trigger a second reload.
        If isLoad OrElse Not DirectCast(sender, ComboBox).Enabled Then Return
        GetData()
    End Sub

    Private Sub MySelectYomi1_Selected(ByVal Index As Integer) Handles MySelectYomi1._MySelectYomi
        If isLoad Then Return
        SelectRiyoshaData()
    End Sub

    Private Sub ChkMukoPrint_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ChkMukoPrint.CheckedChanged
        ' Reapplies the base selection from the unfiltered copy, then the user filters on top of
        ' it.
        If isLoad OrElse tblRiyoshaORG Is Nothing Then Return
        SelectRiyoshaBaseData()
        SelectRiyoshaData()
    End Sub

    Private Sub DgvRiyosha_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DgvRiyosha.CellValueChanged
        ' Only the check column is handled, and header events (row index -1) are ignored.
        If e.RowIndex < 0 OrElse e.ColumnIndex <> 0 Then Return
        Dim row As DataGridViewRow = DgvRiyosha.Rows(e.RowIndex)
        ' A DBNull or Nothing cell counts as unticked, so a new or unset row gets the plain
        ' colors.
        Dim isOn As Boolean = CBool(If(IsDBNull(row.Cells(0).Value) OrElse row.Cells(0).Value Is Nothing, False, row.Cells(0).Value))
        row.DefaultCellStyle.BackColor = If(isOn, Color.Gray, SystemColors.Window)
        row.DefaultCellStyle.SelectionBackColor = If(isOn, Color.Gray, SystemColors.Window)
        row.DefaultCellStyle.ForeColor = If(isOn, Color.White, Color.Black)
        row.DefaultCellStyle.SelectionForeColor = If(isOn, Color.White, Color.Black)
        SetKensu()
    End Sub

    ''' <summary> Shows the ticked, unticked and total counts of the shown users. </summary>
    Private Sub SetKensu()
        Dim all As Integer = 0
        Dim sel As Integer = 0
        If vwRiyosha IsNot Nothing Then
            ' Counts only rows passing the current filter, so ticked people who are hidden are not
            ' included; ten shown with three ticked reads "選択済み3件 未選択7件 /全10件".
            For Each v As DataRowView In vwRiyosha
                all += 1
                If Not IsDBNull(v("選択")) AndAlso CBool(v("選択")) Then sel += 1
            Next
        End If
        LblKensu.Text = String.Format("選択済み{0}件 未選択{1}件 /全{2}件", sel, all - sel, all)
    End Sub

    ''' <summary> Marks label position n (1 to 12) of the first sheet as the start position. </summary>
    Private Sub SetPrintPosition(ByVal n As Integer)
        ' An out-of-range position falls back to 1 instead of failing.
        If n < 1 OrElse n > 12 Then n = 1
        printStartPosition = n
        If lstStartPosition Is Nothing Then Return
        ' Entry i of the label list stands for position i + 1; exactly that one is shown gray and
        ' every other label is reset.
        For i As Integer = 0 To lstStartPosition.Count - 1
            If i + 1 = n Then
                lstStartPosition(i).BackColor = Color.Gray
                lstStartPosition(i).ForeColor = Color.White
            Else
                lstStartPosition(i).BackColor = SystemColors.Window
                lstStartPosition(i).ForeColor = Color.Black
            End If
        Next
    End Sub

    ''' <summary> Rebuilds the printed addresses of every row after ChkTodofuken changed. </summary>
    Private Sub SetTodofuken()
        ' Both tables are updated so rows restored from the unfiltered copy by
        ' SelectRiyoshaBaseData carry the same printed address as the shown ones.
        For Each t As DataTable In {tblRiyosha, tblRiyoshaORG}
            If t Is Nothing Then Continue For
            For Each dr As DataRow In t.Rows
                For Each s As String In 住所Suffixes
                    dr("印刷住所_" & s) = If(ChkTodofuken.Checked, "", dr("都道府県_" & s).ToString) & dr("市区町村_" & s).ToString & dr("住所1_" & s).ToString & dr("住所2_" & s).ToString
                Next
            Next
            t.AcceptChanges()
        Next
    End Sub

    ''' <summary> The address set chosen in 宛名を指定する. </summary>
    Private Function Get宛名Suffix() As String
        ' With no addressee button checked the billing address is used.
        If RbtnRiyosha.Checked Then Return "利用者"
        If RbtnRenrakusaki1.Checked Then Return "連絡先１"
        If RbtnRenrakusaki2.Checked Then Return "連絡先２"
        If RbtnRenrakusaki3.Checked Then Return "連絡先３"
        Return "請求先"
    End Function

    ''' <summary>
    ''' Builds tblResult (郵便番号, 住所, 宛名, ご利用者名) from the ticked users in shown order. With
    ''' ChkJogai, contacts without a name are left out; ChkAtena1 adds the user's name under another
    ''' addressee ("（ご利用者：○○様）", or "（○○様）" with ChkAtena2).
    ''' </summary>
    Private Sub CreatePrintData()
        ' A new table is built on every call, so an earlier result is replaced; when there is no
        ' view the caller gets an empty table with the five columns.
        tblResult = New DataTable
        With tblResult.Columns
            .Add("FK_利用者", GetType(String))
            .Add("郵便番号", GetType(String))
            .Add("住所", GetType(String))
            .Add("宛名", GetType(String))
            .Add("ご利用者名", GetType(String))
        End With
        If vwRiyosha Is Nothing Then Return
        Dim suffix As String = Get宛名Suffix()
        Dim is連絡先 As Boolean = suffix.StartsWith("連絡先")
        ' Goes through the view, so only ticked rows that pass the current filter are printed, in
        ' the view's current order.
        For Each v As DataRowView In vwRiyosha
            If IsDBNull(v("選択")) OrElse Not CBool(v("選択")) Then Continue For
            Dim 宛名 As String = v("宛名_" & suffix).ToString
            ' ChkJogai applies only to contacts; a blank billing or personal name still yields a
            ' label, with an empty addressee.
            If is連絡先 AndAlso ChkJogai.Checked AndAlso 宛名.Trim = "" Then Continue For
            Dim r As DataRow = tblResult.NewRow
            r("FK_利用者") = v("FK_利用者").ToString
            r("郵便番号") = v("郵便番号_" & suffix).ToString
            r("住所") = v("印刷住所_" & suffix).ToString
            ' The honorific is added only to a name that is not blank, so an empty name does not
            ' print a lone "様".
            r("宛名") = If(宛名.Trim = "", "", 宛名 & "　様")
            r("ご利用者名") = ""
            ' The person's own name is added only when the addressee is someone else, since
            ' otherwise it would repeat the addressee.
            If ChkAtena1.Checked AndAlso suffix <> "利用者" Then
                r("ご利用者名") = If(ChkAtena2.Checked, "（", "（ご利用者：") & v("利用者名").ToString & "様）"
            End If
            tblResult.Rows.Add(r)
        Next
    End Sub

    ''' <summary> Restores the options saved by SetIni. </summary>
    Private Sub GetIni()
        ChkMukoPrint.Checked = PropIni_.印刷オプション_宛名ラベル_無効の利用者も出力する
        ChkJogai.Checked = PropIni_.印刷オプション_宛名ラベル_宛名未設定は除外する
        ChkTodofuken.Checked = PropIni_.印刷オプション_宛名ラベル_都道府県を省略する
        ChkAtena1.Checked = PropIni_.印刷オプション_宛名ラベル_ご利用者名を印刷する
        ChkAtena2.Enabled = ChkAtena1.Checked
        ' ChkAtena2 is restored as ticked only when ChkAtena1 is, matching the rule kept by
        ' ChkAtena1_CheckedChanged.
        ChkAtena2.Checked = ChkAtena1.Checked AndAlso PropIni_.印刷オプション_宛名ラベル_ご利用者名は不要
        ChkShotai.Checked = PropIni_.印刷オプション_宛名ラベル_明朝系書体で印刷する
        ' The saved addressee is a button caption compared with each button's Text; an unknown or
        ' empty value falls back to 請求先.
        Select Case PropIni_.印刷オプション_宛名ラベル_宛名を指定する
            Case RbtnRiyosha.Text : RbtnRiyosha.Checked = True
            Case RbtnRenrakusaki1.Text : RbtnRenrakusaki1.Checked = True
            Case RbtnRenrakusaki2.Text : RbtnRenrakusaki2.Checked = True
            Case RbtnRenrakusaki3.Text : RbtnRenrakusaki3.Checked = True
            Case Else : RbtnSeikyusaki.Checked = True
        End Select
    End Sub

    ''' <summary> Saves the options for the next time (the addressee by its button caption). </summary>
    Private Sub SetIni()
        PropIni_.印刷オプション_宛名ラベル_無効の利用者も出力する = ChkMukoPrint.Checked
        PropIni_.印刷オプション_宛名ラベル_宛名未設定は除外する = ChkJogai.Checked
        PropIni_.印刷オプション_宛名ラベル_都道府県を省略する = ChkTodofuken.Checked
        PropIni_.印刷オプション_宛名ラベル_ご利用者名を印刷する = ChkAtena1.Checked
        PropIni_.印刷オプション_宛名ラベル_ご利用者名は不要 = ChkAtena2.Checked
        PropIni_.印刷オプション_宛名ラベル_明朝系書体で印刷する = ChkShotai.Checked
        ' The addressee is saved by caption, and only one radio button can be checked, so the
        ' single matching If sets it; otherwise 請求先 stays.
        Dim 宛名 As String = RbtnSeikyusaki.Text
        If RbtnRiyosha.Checked Then 宛名 = RbtnRiyosha.Text
        If RbtnRenrakusaki1.Checked Then 宛名 = RbtnRenrakusaki1.Text
        If RbtnRenrakusaki2.Checked Then 宛名 = RbtnRenrakusaki2.Text
        If RbtnRenrakusaki3.Checked Then 宛名 = RbtnRenrakusaki3.Text
        PropIni_.印刷オプション_宛名ラベル_宛名を指定する = 宛名
    End Sub
End Class

''' <summary>
''' Maps a service name to the codes looked for in the 居宅, 予防 and 事業 columns. An unknown name leaves
''' all three lists empty, so SelectRiyoshaData adds no service condition for it.
''' </summary>
Friend Class cServiceData
    Public 居宅サービス As New List(Of String)
    Public 予防サービス As New List(Of String)
    Public 事業サービス As New List(Of String)

    Sub New(サービス名称 As String)
        ' Names must match the service combo texts exactly, because SelectRiyoshaData looks them
        ' up by CmbService.Text in dcServiceList.
        Select Case サービス名称
            Case "訪問介護"
                居宅サービス.Add("11")
                事業サービス.Add("A1")
                事業サービス.Add("A2")
                事業サービス.Add("A3")
                事業サービス.Add("A4")
            Case "訪問入浴"
                居宅サービス.Add("12")
                予防サービス.Add("62")
            Case "訪問看護"
                居宅サービス.Add("13")
                予防サービス.Add("63")
            Case "訪問リハビリ"
                居宅サービス.Add("14")
                予防サービス.Add("64")
            Case "通所介護"
                居宅サービス.Add("15")
                事業サービス.Add("A5")
                事業サービス.Add("A6")
                事業サービス.Add("A7")
                事業サービス.Add("A8")
            Case "通所リハビリ"
                居宅サービス.Add("16")
                予防サービス.Add("66")
            Case "福祉用具貸与"
                居宅サービス.Add("17")
                予防サービス.Add("67")
            Case "認知症対応型通所介護"
                居宅サービス.Add("72")
                予防サービス.Add("74")
            Case "居宅療養管理指導"
                居宅サービス.Add("31")
                予防サービス.Add("34")
            Case "夜間対応型訪問介護"
                居宅サービス.Add("71")
            Case "定期巡回・随時対応型訪問介護"
                居宅サービス.Add("76")
            Case "小規模多機能型居宅介護"
                居宅サービス.Add("68")
                居宅サービス.Add("73")
                予防サービス.Add("69")
                予防サービス.Add("75")
            Case "看護小規模多機能"
                居宅サービス.Add("77")
                居宅サービス.Add("79")
            Case "地域密着型通所介護"
                居宅サービス.Add("78")
        End Select
    End Sub

End Class
