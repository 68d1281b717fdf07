' Written from its caller (the 福祉用具貸与品情報 list's 新価格一括登録 button: New(login user, today as yyyyMMdd), ShowDialog, then the equipment master is read again) and the equipment record cデータ_登録_用具貸与 (M_登録情報_福祉用具: 価格, 価格_201910 and their start months).

Namespace Global.一括登録ツール

    ''' <summary>
    ''' Bulk entry of the new rental prices: every valid equipment item with its current price, and the new
    ''' price (価格_201910) and the month it applies from (価格適用開始年月_201910), both editable. 登録 saves the
    ''' items whose new price or month changed.
    ''' </summary>
    Public Class 福祉用具貸与品情報画面
        Inherits System.Windows.Forms.Form

        Private ReadOnly mLoginUserId As String
        Private ReadOnly m基準日 As String
        Private mItems As New List(Of FirstCareV5.cデータ_登録_用具貸与)

        Friend WithEvents dgv用具 As System.Windows.Forms.DataGridView
        Friend WithEvents btn登録 As System.Windows.Forms.Button
        Friend WithEvents btn閉じる As System.Windows.Forms.Button

        ''' <param name="loginUserId">The user working (kept for the record of who ran it).</param>
        ''' <param name="yyyyMMdd">Today; its month is offered as the start month of a new price.</param>
        Public Sub New(ByVal loginUserId As String, ByVal yyyyMMdd As String)
            mLoginUserId = If(loginUserId, "")
            m基準日 = If(yyyyMMdd, "")
            InitializeComponent()
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.dgv用具 = New System.Windows.Forms.DataGridView
            Me.btn登録 = New System.Windows.Forms.Button
            Me.btn閉じる = New System.Windows.Forms.Button
            CType(Me.dgv用具, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            Me.dgv用具.AllowUserToAddRows = False : Me.dgv用具.AllowUserToDeleteRows = False
            Me.dgv用具.Location = New System.Drawing.Point(12, 12) : Me.dgv用具.Size = New System.Drawing.Size(760, 400)
            Me.dgv用具.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
            Me.dgv用具.Columns.Add("登録コード", "登録コード")
            Me.dgv用具.Columns.Add("商品名", "商品名")
            Me.dgv用具.Columns.Add("価格", "現在の価格")
            Me.dgv用具.Columns.Add("価格_201910", "新価格")
            Me.dgv用具.Columns.Add("価格適用開始年月_201910", "新価格の適用開始年月(yyyyMM)")
            For Each c As System.Windows.Forms.DataGridViewColumn In Me.dgv用具.Columns
                c.ReadOnly = Not (c.Name = "価格_201910" OrElse c.Name = "価格適用開始年月_201910")
            Next
            Me.dgv用具.Columns("商品名").AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
            Me.btn登録.Text = "登録" : Me.btn登録.Location = New System.Drawing.Point(616, 420) : Me.btn登録.Size = New System.Drawing.Size(75, 23)
            Me.btn登録.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
            Me.btn閉じる.Text = "閉じる" : Me.btn閉じる.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btn閉じる.Location = New System.Drawing.Point(697, 420) : Me.btn閉じる.Size = New System.Drawing.Size(75, 23)
            Me.btn閉じる.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
            Me.CancelButton = Me.btn閉じる
            Me.ClientSize = New System.Drawing.Size(784, 452)
            Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.dgv用具, Me.btn登録, Me.btn閉じる})
            Me.Name = "福祉用具貸与品情報画面"
            Me.Text = "福祉用具貸与品 新価格一括登録"
            CType(Me.dgv用具, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
        End Sub

        Private Sub 福祉用具貸与品情報画面_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            mItems = FirstCareV5.cデータ_基本.MakeリストOf基本データ(Of FirstCareV5.cデータ_登録_用具貸与)("M_登録情報_福祉用具", "", "[登録コード]", "")
            mItems.RemoveAll(Function(x) x Is Nothing OrElse Not x.有効フラグ)
            Dim 既定開始年月 As String = If(m基準日.Length >= 6, m基準日.Substring(0, 6), "")
            dgv用具.Rows.Clear()
            For Each d In mItems
                dgv用具.Rows.Add(d.登録コード, d.商品名, d.価格, d.価格_201910, If("" = If(d.価格適用開始年月_201910, ""), 既定開始年月, d.価格適用開始年月_201910))
            Next
        End Sub

        Private Shared Function CellText(ByVal v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            Return CStr(v).Trim
        End Function

        Private Sub btn登録_Click(sender As Object, e As EventArgs) Handles btn登録.Click
            dgv用具.EndEdit()
            Dim changed As New List(Of FirstCareV5.cデータ_登録_用具貸与)
            For i As Integer = 0 To mItems.Count - 1
                Dim d = mItems(i)
                Dim price As String = CellText(dgv用具.Rows(i).Cells("価格_201910").Value)
                Dim ym As String = CellText(dgv用具.Rows(i).Cells("価格適用開始年月_201910").Value)
                If "" = price Then ym = If(d.価格適用開始年月_201910, "")
                If price <> If(d.価格_201910, "") OrElse ym <> If(d.価格適用開始年月_201910, "") Then
                    If "" <> price AndAlso Not IsNumeric(price) Then MsgBox(d.商品名 & "：新価格は数字で入力してください。") : Return
                    If "" <> ym AndAlso Not (ym.Length = 6 AndAlso IsNumeric(ym)) Then MsgBox(d.商品名 & "：適用開始年月は yyyyMM で入力してください。") : Return
                    d.価格_201910 = price
                    d.価格適用開始年月_201910 = ym
                    changed.Add(d)
                End If
            Next
            If changed.Count = 0 Then MsgBox("変更はありません。") : Return
            If MsgBox(changed.Count & "件の新価格を登録しますか？", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
            Dim n As Integer = 0
            For Each d In changed
                If d.SaveData(False) Then n += 1
            Next
            MsgBox(n & "件を登録しました。")
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End Sub
    End Class

End Namespace
