' Written from its callers on c登録_総合事業サービスコード画面 (New(file) after choosing a CSV, New() for "標準マスタから取り込み"; any result but Cancel reloads the screen) and the record class cデータ_登録情報_総合事業サービスコード (table M_登録情報_総合事業サービスコード).

''' <summary>
''' Imports a 総合事業 service-code CSV into M_登録情報_総合事業サービスコード. Each data line holds, in
''' this order (the field order of cデータ_登録情報_総合事業サービスコード): 証記載保険者番号, サービス種類コード,
''' サービス項目コード, 適用開始年月, 適用終了年月, サービス名称, 単位数, 算定単位, 制限日数_回数, 算定回数制限期間,
''' 支給限度額対象区分, 予備項目, 給付率, 利用者負担額, 事業対象者実施区分, 要支援１受給者実施区分,
''' 要支援２受給者実施区分, 国保連合会委託区分, 作成年月日. Lines not starting with a digit (headings) are skipped.
''' A code already registered (same insurer, kind, item and start month) is overwritten; others are added.
''' </summary>
Public Class d事業サービスコードマスタ取込
    Inherits System.Windows.Forms.Form

    Private mファイル名 As String

    Friend WithEvents lblファイル As System.Windows.Forms.Label
    Friend WithEvents lbl進行状況 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    ''' <summary>Without a file (標準マスタ): no standard master is shipped with the program, so the file is asked for on load.</summary>
    Public Sub New(Optional ByVal iファイル名 As String = "")
        mファイル名 = iファイル名
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblファイル = New System.Windows.Forms.Label
        Me.lbl進行状況 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblファイル.Location = New System.Drawing.Point(12, 12) : Me.lblファイル.Size = New System.Drawing.Size(400, 30)
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 48) : Me.ProgressBar1.Size = New System.Drawing.Size(400, 20)
        Me.lbl進行状況.Location = New System.Drawing.Point(12, 74) : Me.lbl進行状況.Size = New System.Drawing.Size(400, 18)
        Me.OK_Button.Text = "取込" : Me.OK_Button.Location = New System.Drawing.Point(256, 100) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(337, 100) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(424, 134)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblファイル, Me.ProgressBar1, Me.lbl進行状況, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "d事業サービスコードマスタ取込"
        Me.Text = "総合事業サービスコードの取込"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Sub d事業サービスコードマスタ取込_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If "" = mファイル名 Then
            Using d As New System.Windows.Forms.OpenFileDialog
                d.Title = "標準マスタのCSVファイルを選択してください。"
                d.CheckFileExists = True
                d.Filter = "CSVファイル|*.csv|TXTファイル|*.txt|DATファイル|*.dat"
                If d.ShowDialog(Me) <> DialogResult.OK Then
                    Me.DialogResult = DialogResult.Cancel
                    Me.Close()
                    Return
                End If
                mファイル名 = d.FileName
            End Using
        End If
        lblファイル.Text = mファイル名
    End Sub

    Private Shared Function Col(ByVal cols() As String, ByVal i As Integer) As String
        If i >= cols.Length Then Return ""
        Return cols(i).Trim.Trim(""""c).Trim
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If "" = mファイル名 OrElse Not System.IO.File.Exists(mファイル名) Then MsgBox("ファイルがありません。") : Return
        Dim lines() As String
        Try
            lines = System.IO.File.ReadAllLines(mファイル名, System.Text.Encoding.GetEncoding(932))
        Catch ex As Exception
            MsgBox("ファイルを読み込めませんでした。" & vbCrLf & ex.Message)
            Return
        End Try

        ' Registered codes, matched in memory so that no value goes into a query.
        Dim registered As New Dictionary(Of String, cデータ_登録情報_総合事業サービスコード)
        For Each r As cデータ_登録情報_総合事業サービスコード In cデータ_基本.MakeList(Of cデータ_登録情報_総合事業サービスコード)("M_登録情報_総合事業サービスコード", "", "", "", Nothing)
            If r Is Nothing Then Continue For
            registered(String.Join(vbTab, r.証記載保険者番号, r.サービス種類コード, r.サービス項目コード, r.適用開始年月)) = r
        Next

        OK_Button.Enabled = False
        ProgressBar1.Maximum = Math.Max(1, lines.Length)
        Dim cnt As Integer = 0
        Dim fileName As String = System.IO.Path.GetFileName(mファイル名)
        For n As Integer = 0 To lines.Length - 1
            ProgressBar1.Value = n + 1
            Dim line As String = lines(n)
            If line.Length = 0 OrElse Not Char.IsDigit(line.TrimStart(""""c)(0)) Then Continue For
            Dim c() As String = line.Split(","c)
            Dim key As String = String.Join(vbTab, Col(c, 0), Col(c, 1), Col(c, 2), Col(c, 3))
            Dim isNew As Boolean = Not registered.ContainsKey(key)
            Dim d As cデータ_登録情報_総合事業サービスコード = If(isNew, New cデータ_登録情報_総合事業サービスコード, registered(key))
            d.証記載保険者番号 = Col(c, 0)
            d.サービス種類コード = Col(c, 1)
            d.サービス項目コード = Col(c, 2)
            d.適用開始年月 = Col(c, 3)
            d.適用終了年月 = Col(c, 4)
            d.サービス名称 = Col(c, 5)
            d.単位数 = fc.ToInt(Col(c, 6), False)
            d.算定単位 = Col(c, 7)
            d.制限日数_回数 = fc.ToInt(Col(c, 8), False)
            d.算定回数制限期間 = fc.ToInt(Col(c, 9), False)
            d.支給限度額対象区分 = Col(c, 10)
            d.予備項目 = Col(c, 11)
            d.給付率 = fc.ToInt(Col(c, 12), False)
            d.利用者負担額 = fc.ToInt(Col(c, 13), False)
            d.事業対象者実施区分 = Col(c, 14)
            d.要支援１受給者実施区分 = Col(c, 15)
            d.要支援２受給者実施区分 = Col(c, 16)
            d.国保連合会委託区分 = Col(c, 17)
            d.作成年月日 = Col(c, 18)
            d.ファイル名 = fileName
            If d.SaveData(isNew) Then
                cnt += 1
                registered(key) = d
            End If
            lbl進行状況.Text = String.Format("{0} / {1}", n + 1, lines.Length)
            lbl進行状況.Refresh()
        Next
        MsgBox(String.Format("{0}件のサービスコードを取り込みました。", cnt))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
