' Written from its caller (c日常業務_サービス提供_通所系日付別設定: Is本日の始まり, 対象年月日, 表示利用者_リスト, then ShowDialog; OK or Retry rebuilds the day) and the single-user record dialog dlg個別_通所系設定 (開始/終了 records in cデータ_サービス開始終了記録).

''' <summary>
''' Sets 開始 (start of the day) or 終了 (end of the day) at once for the day's users of the day-care date
''' screen. Users listed are those without that record yet and without 欠席, キャンセル or 中止 (for the end,
''' only users who have started); all are ticked first. OK writes one record per ticked user.
''' </summary>
Public Class dlgサービス開始終了設定
    Inherits System.Windows.Forms.Form

    Public Is本日の始まり As Boolean = True
    Public 対象年月日 As Date
    Public 表示利用者_リスト As List(Of c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet)

    Friend WithEvents lst利用者 As System.Windows.Forms.CheckedListBox
    Friend WithEvents lbl記録日時 As System.Windows.Forms.Label
    Friend WithEvents date記録日時 As MyDate
    Friend WithEvents time記録日時 As MyTime
    Friend WithEvents lbl職員 As System.Windows.Forms.Label
    Friend WithEvents MyCombo職員情報1 As MyCombo職員情報
    Friend WithEvents btn全選択 As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Private ReadOnly mItems As New List(Of c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet)

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lst利用者 = New System.Windows.Forms.CheckedListBox
        Me.lbl記録日時 = New System.Windows.Forms.Label
        Me.date記録日時 = New MyDate
        Me.time記録日時 = New MyTime
        Me.lbl職員 = New System.Windows.Forms.Label
        Me.MyCombo職員情報1 = New MyCombo職員情報
        Me.btn全選択 = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lst利用者.CheckOnClick = True
        Me.lst利用者.Location = New System.Drawing.Point(12, 12) : Me.lst利用者.Size = New System.Drawing.Size(300, 260)
        Me.btn全選択.Text = "全選択／解除" : Me.btn全選択.Location = New System.Drawing.Point(320, 12) : Me.btn全選択.Size = New System.Drawing.Size(100, 23)
        Me.lbl記録日時.Text = "記録日時" : Me.lbl記録日時.AutoSize = True : Me.lbl記録日時.Location = New System.Drawing.Point(12, 285)
        Me.date記録日時.Location = New System.Drawing.Point(80, 282) : Me.date記録日時.Size = New System.Drawing.Size(120, 20)
        Me.time記録日時.Location = New System.Drawing.Point(206, 282) : Me.time記録日時.Size = New System.Drawing.Size(60, 20)
        Me.lbl職員.Text = "職員" : Me.lbl職員.AutoSize = True : Me.lbl職員.Location = New System.Drawing.Point(12, 313)
        Me.MyCombo職員情報1.Location = New System.Drawing.Point(80, 310) : Me.MyCombo職員情報1.Size = New System.Drawing.Size(186, 20)
        Me.OK_Button.Text = "OK" : Me.OK_Button.Location = New System.Drawing.Point(264, 344) : Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.Cancel_Button.Text = "キャンセル" : Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(345, 344) : Me.Cancel_Button.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(432, 378)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lst利用者, Me.btn全選択, Me.lbl記録日時, Me.date記録日時, Me.time記録日時, Me.lbl職員, Me.MyCombo職員情報1, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False : Me.MinimizeBox = False : Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "dlgサービス開始終了設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Function Has記録(ByVal d As c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet, ByVal ParamArray kinds() As en.サービス開始終了記録) As Boolean
        Return c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet.f_Find出欠席記録リスト(d.利用者キャッシュ.PK_Key, 対象年月日, kinds).Count > 0
    End Function

    Private Sub dlgサービス開始終了設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        date記録日時._My日付 = 対象年月日
        time記録日時.Text = Now.ToString("HH:mm")
        MyCombo職員情報1._InitCombo()
        MyCombo職員情報1._Selected職員Key = PropRes.LoginUserId
        mItems.Clear()
        lst利用者.Items.Clear()
        If 表示利用者_リスト Is Nothing Then Return
        For Each d In 表示利用者_リスト
            If d Is Nothing OrElse d.利用者キャッシュ Is Nothing Then Continue For
            If Has記録(d, en.サービス開始終了記録.欠席, en.サービス開始終了記録.キャンセル, en.サービス開始終了記録.中止, en.サービス開始終了記録.〆) Then Continue For
            If Is本日の始まり Then
                If Has記録(d, en.サービス開始終了記録.開始) Then Continue For
            Else
                If Not Has記録(d, en.サービス開始終了記録.開始) Then Continue For
                If Has記録(d, en.サービス開始終了記録.終了) Then Continue For
            End If
            mItems.Add(d)
            lst利用者.Items.Add(d.利用者キャッシュ.simei, True)
        Next
    End Sub

    Private Sub btn全選択_Click(sender As Object, e As EventArgs) Handles btn全選択.Click
        Dim isAll As Boolean = lst利用者.CheckedItems.Count = lst利用者.Items.Count
        For i As Integer = 0 To lst利用者.Items.Count - 1
            lst利用者.SetItemChecked(i, Not isAll)
        Next
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If lst利用者.CheckedIndices.Count = 0 Then MsgBox("利用者を選択してください。") : Return
        If "" = MyCombo職員情報1._Selected職員Key Then MsgBox("職員を選択してください。") : Return
        If Not DateJpModule.IsDate(time記録日時.Text) Then MsgBox("記録時刻を入力してください。") : Return
        If c日常業務_サービス提供_通所系日付別設定.NeedToReload(対象年月日) Then
            Me.DialogResult = DialogResult.Retry
            Me.Close()
            Return
        End If
        Dim ok As Boolean = FCLib.fc.AdoObj_Upd.LockありのDB更新(AddressOf db記録更新)
        If Not ok Then MsgBox("データの更新に失敗しました。", MsgBoxStyle.Critical) : Return
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Function db記録更新(ByVal adoObj As cAdo) As Boolean
        Dim 記録日時 As Date = DateJp.CDate(fc.d日付関係.西暦YMD(date記録日時._My日付) & " " & time記録日時.Text)
        Dim 職員コード As String = MyCombo職員情報1._Selected職員Key
        For Each idx As Integer In lst利用者.CheckedIndices
            Dim d = mItems(idx)
            Dim kind As String = ""
            If d.実績スケジュール IsNot Nothing Then
                kind = c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(d.実績スケジュール, 対象年月日)
            ElseIf d.予定スケジュール IsNot Nothing Then
                kind = c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(d.予定スケジュール, 対象年月日)
            ElseIf d.週間スケジュール IsNot Nothing Then
                kind = c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(d.週間スケジュール)
            End If
            For Each adoWk As cAdo In New SelectAppend(cデータ_サービス開始終了記録._TBL名, adoObj)
                Dim dat As New cデータ_サービス開始終了記録
                With dat
                    .設定画面ID = en.enumToString(en.設定画面ID.デイ日別設定, True)
                    .サービス種類 = fc.ToInt(kind, False)
                    .FK_利用者 = d.利用者キャッシュ.PK_Key
                    .氏名 = d.利用者キャッシュ.simei
                    .対象年月日 = 対象年月日
                    .時間変更_開始時間 = ""
                    .時間変更_終了時間 = ""
                    ._p記録区分 = If(Is本日の始まり, en.サービス開始終了記録.開始, en.サービス開始終了記録.終了)
                    .記録日時 = 記録日時
                    .メモ = ""
                    .職員コード = 職員コード
                    .職員名 = mCashManager.Get職員情報(職員コード).氏名
                End With
                dat.SaveData_Ado(adoWk, True)
            Next
        Next
        Return True
    End Function
End Class
