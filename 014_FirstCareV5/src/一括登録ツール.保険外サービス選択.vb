' Written from its caller (the 各種登録情報 TOP's 保険外サービス一括複写 button: New(login user, today as yyyyMMdd), ShowDialog, then the 課金情報 / 有料サービス情報 caches are stamped), the old masters (cデータ_登録_保険外サービス: M_登録情報_保険外サービス, cデータ_登録_有料サービス: M_登録情報_居住サービス, prices shown "円（税込み）") and the masters from 2019-10 (cデータ_登録_保険外サービス_201910 / cデータ_登録_有料サービス_201910: 金額_本体 + 税区分 → 金額), d令和元年10月保険外情報警告 and mMaintenance's 税込み金額再計算 patches.

Namespace Global.一括登録ツール

    ''' <summary>
    ''' Bulk copy of the old non-insurance services (保険外 and 居住) into the masters used from 2019-10.
    ''' Every old service is listed with a check box and the tax class its copy gets; OK copies the checked
    ''' ones under the same 課金コード. The clients' charges (schedules, actuals, 居住サービス割当) refer to a
    ''' service by its 課金コード, so they read the copy from 2019-10 on without being rewritten. A code that is
    ''' already in the new master is shown as 複写済 and is not copied again.
    ''' </summary>
    Public Class 保険外サービス選択
        Inherits System.Windows.Forms.Form

        Private Const 種別_保険外 As String = "保険外"
        Private Const 種別_居住 As String = "居住"
        Private Shared ReadOnly 税区分リスト As String() = {"課税", "軽減税率", "非課税", "対象外"}

        Private ReadOnly mLoginUserId As String
        Private ReadOnly m基準日 As String
        ''' <summary>one per grid row: a cデータ_登録_保険外サービス or a cデータ_登録_有料サービス</summary>
        Private mItems As New List(Of FirstCareV5.cデータ_基本)

        Friend WithEvents lbl説明 As System.Windows.Forms.Label
        Friend WithEvents dgvサービス As System.Windows.Forms.DataGridView
        Friend WithEvents btn全選択 As System.Windows.Forms.Button
        Friend WithEvents btn全解除 As System.Windows.Forms.Button
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btn閉じる As System.Windows.Forms.Button

        ''' <param name="loginUserId">The user working (kept for the record of who ran it).</param>
        ''' <param name="yyyyMMdd">Today; shown in the title as the day of the copy.</param>
        Public Sub New(ByVal loginUserId As String, ByVal yyyyMMdd As String)
            mLoginUserId = If(loginUserId, "")
            m基準日 = If(yyyyMMdd, "")
            InitializeComponent()
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.lbl説明 = New System.Windows.Forms.Label
            Me.dgvサービス = New System.Windows.Forms.DataGridView
            Me.btn全選択 = New System.Windows.Forms.Button
            Me.btn全解除 = New System.Windows.Forms.Button
            Me.btnOK = New System.Windows.Forms.Button
            Me.btn閉じる = New System.Windows.Forms.Button
            CType(Me.dgvサービス, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            Me.lbl説明.AutoSize = False
            Me.lbl説明.Location = New System.Drawing.Point(12, 8) : Me.lbl説明.Size = New System.Drawing.Size(860, 36)
            Me.lbl説明.Text = "チェックした旧保険外サービスを、令和元年10月以降の保険外サービス情報に同じコードで複写します。" & vbCrLf &
                             "旧金額は税込み(8%)として本体金額に直し、選んだ税区分で税込み金額を計算し直します。"
            Me.dgvサービス.AllowUserToAddRows = False : Me.dgvサービス.AllowUserToDeleteRows = False
            Me.dgvサービス.RowHeadersVisible = False
            Me.dgvサービス.Location = New System.Drawing.Point(12, 48) : Me.dgvサービス.Size = New System.Drawing.Size(860, 400)
            Me.dgvサービス.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
            Dim colChk As New System.Windows.Forms.DataGridViewCheckBoxColumn
            colChk.Name = "複写" : colChk.HeaderText = "複写" : colChk.Width = 40
            Me.dgvサービス.Columns.Add(colChk)
            Me.dgvサービス.Columns.Add("種別", "種別")
            Me.dgvサービス.Columns.Add("課金コード", "コード")
            Me.dgvサービス.Columns.Add("課金名称", "名称")
            Me.dgvサービス.Columns.Add("旧金額", "旧金額(税込)")
            Dim colTax As New System.Windows.Forms.DataGridViewComboBoxColumn
            colTax.Name = "税区分" : colTax.HeaderText = "税区分" : colTax.Width = 90
            colTax.Items.AddRange(税区分リスト)
            Me.dgvサービス.Columns.Add(colTax)
            Me.dgvサービス.Columns.Add("金額_本体", "本体金額")
            Me.dgvサービス.Columns.Add("金額", "新金額(税込)")
            Me.dgvサービス.Columns.Add("状態", "状態")
            For Each c As System.Windows.Forms.DataGridViewColumn In Me.dgvサービス.Columns
                c.ReadOnly = Not (c.Name = "複写" OrElse c.Name = "税区分")
                c.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
            Next
            For Each n As String In New String() {"旧金額", "金額_本体", "金額"}
                Me.dgvサービス.Columns(n).DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
                Me.dgvサービス.Columns(n).Width = 90
            Next
            Me.dgvサービス.Columns("課金名称").AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            Me.btn全選択.Text = "全選択" : Me.btn全選択.Location = New System.Drawing.Point(12, 456) : Me.btn全選択.Size = New System.Drawing.Size(75, 23)
            Me.btn全選択.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
            Me.btn全解除.Text = "全解除" : Me.btn全解除.Location = New System.Drawing.Point(93, 456) : Me.btn全解除.Size = New System.Drawing.Size(75, 23)
            Me.btn全解除.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left
            Me.btnOK.Text = "OK" : Me.btnOK.Location = New System.Drawing.Point(716, 456) : Me.btnOK.Size = New System.Drawing.Size(75, 23)
            Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
            Me.btn閉じる.Text = "閉じる" : Me.btn閉じる.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btn閉じる.Location = New System.Drawing.Point(797, 456) : Me.btn閉じる.Size = New System.Drawing.Size(75, 23)
            Me.btn閉じる.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
            Me.CancelButton = Me.btn閉じる
            Me.ClientSize = New System.Drawing.Size(884, 488)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl説明, Me.dgvサービス, Me.btn全選択, Me.btn全解除, Me.btnOK, Me.btn閉じる})
            Me.Name = "保険外サービス選択"
            Me.Text = "保険外サービス一括複写"
            CType(Me.dgvサービス, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
        End Sub

        Private Sub 保険外サービス選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            If m基準日.Length = 8 Then Me.Text &= "（" & m基準日.Substring(0, 4) & "/" & m基準日.Substring(4, 2) & "/" & m基準日.Substring(6, 2) & "）"

            Dim 複写済保険外 As New HashSet(Of String)
            For Each d In FirstCareV5.cデータ_基本.MakeリストOf基本データ(Of FirstCareV5.cデータ_登録_保険外サービス_201910)("M_登録情報_保険外サービス_201910", "", "[課金コード]")
                If d IsNot Nothing AndAlso d.課金コード IsNot Nothing Then 複写済保険外.Add(d.課金コード)
            Next
            Dim 複写済居住 As New HashSet(Of String)
            For Each d In FirstCareV5.cデータ_基本.MakeリストOf基本データ(Of FirstCareV5.cデータ_登録_有料サービス_201910)(FirstCareV5.cデータ_登録_有料サービス_201910._TBL名, "", "[課金コード]")
                If d IsNot Nothing AndAlso d.課金コード IsNot Nothing Then 複写済居住.Add(d.課金コード)
            Next

            mItems.Clear()
            dgvサービス.Rows.Clear()
            For Each d In FirstCareV5.cデータ_基本.MakeリストOf基本データ(Of FirstCareV5.cデータ_登録_保険外サービス)("M_登録情報_保険外サービス", "", "[課金コード]")
                If d Is Nothing OrElse "" = If(d.課金コード, "") Then Continue For
                AddRow(d, 種別_保険外, d.課金コード, d.課金名称, d.金額, d.有効フラグ, 複写済保険外.Contains(d.課金コード))
            Next
            ' In display order, so the copies are numbered after the services already there in the same order.
            For Each d In FirstCareV5.cデータ_基本.MakeリストOf基本データ(Of FirstCareV5.cデータ_登録_有料サービス)(FirstCareV5.cデータ_登録_有料サービス._TBL名, "", "[表示順SEQ番号], [課金コード]")
                If d Is Nothing OrElse "" = If(d.課金コード, "") Then Continue For
                AddRow(d, 種別_居住, d.課金コード, d.課金名称, d.金額, d.有効フラグ, 複写済居住.Contains(d.課金コード))
            Next
            btnOK.Enabled = (0 < mItems.Count)
        End Sub

        Private Sub AddRow(ByVal d As FirstCareV5.cデータ_基本, ByVal 種別 As String, ByVal コード As String, ByVal 名称 As String,
                           ByVal 旧金額 As Integer, ByVal 有効 As Boolean, ByVal 複写済 As Boolean)
            ' Default tax class: the old screens show every price as 税込み, so a service is taken as taxed at the
            ' standard rate; the rent (家賃コード) is 非課税 as the 2019-10 class makes it. No file fixes more; the
            ' user picks per row.
            Dim 税区分 As String = "課税"
            If 種別 = 種別_居住 AndAlso コード = FirstCareV5.cデータ_登録_有料サービスBase.家賃コード Then 税区分 = "非課税"
            mItems.Add(d)
            Dim i As Integer = dgvサービス.Rows.Add(Not 複写済 AndAlso 有効, 種別, コード, If(有効, "", "×") & 名称, 金額表示(旧金額), 税区分, "", "",
                                                   If(複写済, "複写済", If(有効, "", "無効")))
            If 複写済 Then
                dgvサービス.Rows(i).ReadOnly = True
                dgvサービス.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Gray
            End If
            Show新金額(i)
        End Sub

        Private Shared Function 金額表示(ByVal v As Integer) As String
            If mAdo.isNullInt(v) Then Return ""
            Return Format(v, "#,##0")
        End Function

        Private Function Row税区分(ByVal i As Integer) As String
            Dim v As Object = dgvサービス.Rows(i).Cells("税区分").Value
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return CStr(v)
        End Function

        Private Function Row旧金額(ByVal i As Integer) As Integer
            Dim d As FirstCareV5.cデータ_基本 = mItems(i)
            If TypeOf d Is FirstCareV5.cデータ_登録_保険外サービス Then Return DirectCast(d, FirstCareV5.cデータ_登録_保険外サービス).金額
            Return DirectCast(d, FirstCareV5.cデータ_登録_有料サービス).金額
        End Function

        Private Sub Show新金額(ByVal i As Integer)
            Dim 税区分 As String = Row税区分(i)
            Dim 本体 As Integer = Calc本体金額(税区分, Row旧金額(i))
            dgvサービス.Rows(i).Cells("金額_本体").Value = 金額表示(本体)
            dgvサービス.Rows(i).Cells("金額").Value = 金額表示(Calc税込金額(税区分, 本体))
        End Sub

        ''' <summary>
        ''' The pre-tax price of an old price, which included the consumption tax at 8% (until 2019-09) when the
        ''' class is 課税 or 軽減税率; 非課税 and 対象外 keep the price as it is. The pre-tax price is the whole yen p
        ''' whose 8% tax-inclusive price, rounded as this office's 消費税_端数処理 says (Calc軽減税込金額), is the old
        ''' price; when no whole yen gives it exactly, old price × 100 / 108 rounded half away from zero.
        ''' Integer.MinValue (amount not fixed) stays as it is.
        ''' </summary>
        Private Shared Function Calc本体金額(ByVal i税区分 As String, ByVal i税込金額 As Integer) As Integer
            If mAdo.isNullInt(i税込金額) Then Return i税込金額
            If Not (i税区分 = "課税" OrElse i税区分 = "軽減税率") Then Return i税込金額
            Dim approx As Decimal = CDec(i税込金額) * 100D / 108D
            Dim lo As Integer = CInt(Math.Floor(approx)) - 1
            For p As Integer = lo To lo + 3
                If mCashManager.m初期値情報.Calc軽減税込金額(p) = i税込金額 Then Return p
            Next
            Return CInt(Math.Round(approx, MidpointRounding.AwayFromZero))
        End Function

        ''' <summary>the price with tax of the 2019-10 rules (10% 課税, 8% 軽減税率); Integer.MinValue stays</summary>
        Private Shared Function Calc税込金額(ByVal i税区分 As String, ByVal i本体金額 As Integer) As Integer
            If mAdo.isNullInt(i本体金額) Then Return i本体金額
            Return FirstCareV5.cデータ_登録_保険外サービス_201910.calc税込み金額計算_税区分指定(i税区分, i本体金額)
        End Function

        Private Sub dgvサービス_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles dgvサービス.CurrentCellDirtyStateChanged
            ' Commit check boxes and the tax combo at once, so the amounts follow the choice.
            If dgvサービス.IsCurrentCellDirty Then dgvサービス.CommitEdit(System.Windows.Forms.DataGridViewDataErrorContexts.Commit)
        End Sub

        Private Sub dgvサービス_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvサービス.CellValueChanged
            If e.RowIndex < 0 OrElse e.RowIndex >= mItems.Count Then Return
            If dgvサービス.Columns(e.ColumnIndex).Name = "税区分" Then Show新金額(e.RowIndex)
        End Sub

        Private Sub SetAll(ByVal isChecked As Boolean)
            For i As Integer = 0 To dgvサービス.Rows.Count - 1
                If Not dgvサービス.Rows(i).ReadOnly Then dgvサービス.Rows(i).Cells("複写").Value = isChecked
            Next
        End Sub
        Private Sub btn全選択_Click(sender As Object, e As EventArgs) Handles btn全選択.Click
            SetAll(True)
        End Sub
        Private Sub btn全解除_Click(sender As Object, e As EventArgs) Handles btn全解除.Click
            SetAll(False)
        End Sub

        Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
            dgvサービス.EndEdit()
            Dim targets As New List(Of Integer)
            For i As Integer = 0 To mItems.Count - 1
                If dgvサービス.Rows(i).ReadOnly Then Continue For
                If Not CBool(If(dgvサービス.Rows(i).Cells("複写").Value, False)) Then Continue For
                Dim 税区分 As String = Row税区分(i)
                Dim d As FirstCareV5.cデータ_基本 = mItems(i)
                If Array.IndexOf(税区分リスト, 税区分) < 0 Then
                    MsgBox(CStr(dgvサービス.Rows(i).Cells("課金名称").Value) & "：税区分が選択されていません。") : Return
                End If
                ' As the 保険外サービス screen: a 付帯 service (relation 2) can't take the reduced rate.
                If 税区分 = "軽減税率" AndAlso TypeOf d Is FirstCareV5.cデータ_登録_保険外サービス AndAlso
                   "2" = Mid(If(DirectCast(d, FirstCareV5.cデータ_登録_保険外サービス).介護保険サービス種類との関連, ""), 1, 1) Then
                    MsgBox(CStr(dgvサービス.Rows(i).Cells("課金名称").Value) & "：付帯サービスでは税区分「課税（軽減税率）」は扱えません。") : Return
                End If
                targets.Add(i)
            Next
            If targets.Count = 0 Then MsgBox("複写するサービスがチェックされていません。") : Return
            If MsgBox(targets.Count & "件の旧保険外サービスを、保険外サービス情報に複写しますか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim n As Integer = 0
            Try
                ' The display order of new 居住 copies is numbered from the cache (GetMax_SEQ番号), so it is read first.
                FirstCareV5.cデータ_登録_有料サービス_201910.CreateCash(True)
                For Each i In targets
                    Dim 税区分 As String = Row税区分(i)
                    Dim d As FirstCareV5.cデータ_基本 = mItems(i)
                    Dim isOK As Boolean
                    If TypeOf d Is FirstCareV5.cデータ_登録_保険外サービス Then
                        isOK = Copy保険外(DirectCast(d, FirstCareV5.cデータ_登録_保険外サービス), 税区分)
                    Else
                        isOK = Copy居住(DirectCast(d, FirstCareV5.cデータ_登録_有料サービス), 税区分)
                    End If
                    If isOK Then
                        n += 1
                        dgvサービス.Rows(i).Cells("複写").Value = False
                        dgvサービス.Rows(i).Cells("状態").Value = "複写済"
                        dgvサービス.Rows(i).ReadOnly = True
                        dgvサービス.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Gray
                    End If
                Next
            Finally
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End Try
            MsgBox(n & "件を複写しました。")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End Sub

        ''' <summary>the public fields declared by t (the master's own columns), except the change log</summary>
        Private Shared Sub CopyFields(ByVal t As Type, ByVal src As Object, ByVal dst As Object)
            For Each fi As Reflection.FieldInfo In t.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                If fi.Name = "ログ更新情報" Then Continue For
                fi.SetValue(dst, fi.GetValue(src))
            Next
        End Sub

        ''' <summary>A new row of M_登録情報_保険外サービス_201910 with the old service's values, under the same code.</summary>
        Private Function Copy保険外(ByVal src As FirstCareV5.cデータ_登録_保険外サービス, ByVal i税区分 As String) As Boolean
            Dim dst As New FirstCareV5.cデータ_登録_保険外サービス_201910
            CopyFields(GetType(FirstCareV5.cデータ_登録_保険外サービスBase), src, dst)
            dst.更新キー = ""
            dst.税区分 = i税区分
            dst.金額_本体 = Calc本体金額(i税区分, src.金額)
            dst.金額 = Calc税込金額(i税区分, dst.金額_本体)
            If dst.課金単位名称 Is Nothing Then dst.課金単位名称 = ""
            Return dst.SaveData(True)
        End Function

        ''' <summary>A new row of M_登録情報_居住サービス_201910 with the old service's values, under the same code.</summary>
        Private Function Copy居住(ByVal src As FirstCareV5.cデータ_登録_有料サービス, ByVal i税区分 As String) As Boolean
            Dim dst As New FirstCareV5.cデータ_登録_有料サービス_201910
            CopyFields(GetType(FirstCareV5.cデータ_登録_有料サービスBase), src, dst)
            dst.更新キー = ""
            dst.税区分 = i税区分
            dst.金額_本体 = Calc本体金額(i税区分, src.金額)
            dst.金額 = Calc税込金額(i税区分, dst.金額_本体)
            dst.デフォルト金額_本体 = Calc本体金額(i税区分, src.デフォルト金額)
            dst.デフォルト金額 = Calc税込金額(i税区分, dst.デフォルト金額_本体)
            dst.月単位_月末が28日のときの金額_本体 = Calc本体金額(i税区分, src.月単位_月末が28日のときの金額)
            dst.月単位_月末が28日のときの金額 = Calc税込金額(i税区分, dst.月単位_月末が28日のときの金額_本体)
            dst.月単位_月末が29日のときの金額_本体 = Calc本体金額(i税区分, src.月単位_月末が29日のときの金額)
            dst.月単位_月末が29日のときの金額 = Calc税込金額(i税区分, dst.月単位_月末が29日のときの金額_本体)
            dst.月単位_月末が30日のときの金額_本体 = Calc本体金額(i税区分, src.月単位_月末が30日のときの金額)
            dst.月単位_月末が30日のときの金額 = Calc税込金額(i税区分, dst.月単位_月末が30日のときの金額_本体)
            dst.月単位_月末が31日のときの金額_本体 = Calc本体金額(i税区分, src.月単位_月末が31日のときの金額)
            dst.月単位_月末が31日のときの金額 = Calc税込金額(i税区分, dst.月単位_月末が31日のときの金額_本体)
            If dst.課金単位名称 Is Nothing Then dst.課金単位名称 = ""
            Return dst.SaveData(True)
        End Function
    End Class

End Namespace
