' Written from cV4_請求_売掛入金管理 (状態のリセット button), which hands over the screen rows, shows the dialog and saves the changed records after OK.
Option Strict Off
Option Explicit On

''' <summary>
''' Lists the users whose receivable has gone through the debit file (request output or clearing)
''' and puts the checked ones back to "利用者請求書から作成済み" with the debit result unknown, so the
''' request can be output again.
''' </summary>
Public Class dlg売掛入金データ_状態のリセット
    Inherits System.Windows.Forms.Form

    ''' <summary>The screen rows; the records of the checked rows are changed on OK.</summary>
    Public 全利用者_売掛入金データ_リスト As List(Of c一覧表示_データクラス)

    Friend WithEvents lbl説明 As System.Windows.Forms.Label
    Friend WithEvents lst対象 As System.Windows.Forms.CheckedListBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

    Private ReadOnly m表示行 As New List(Of c一覧表示_データクラス)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Shared Function Is対象(ByVal r As c一覧表示_データクラス) As Boolean
        If r Is Nothing OrElse r.売掛入金管理_データ Is Nothing Then Return False
        Select Case r.売掛入金管理_データ._p状態
            Case cV4_データ_売掛入金.en状態.振替依頼情報出力済み, cV4_データ_売掛入金.en状態.振替依頼情報消し込み済み,
                 cV4_データ_売掛入金.en状態.振替依頼情報消し込み済みから出力済みへ変更
                Return True
        End Select
        Return False
    End Function

    Private Sub dlg_Load(sender As Object, e As EventArgs) Handles Me.Load
        lst対象.Items.Clear()
        m表示行.Clear()
        If 全利用者_売掛入金データ_リスト Is Nothing Then Return
        For Each r As c一覧表示_データクラス In 全利用者_売掛入金データ_リスト
            If Not Is対象(r) Then Continue For
            m表示行.Add(r)
            Dim s氏名 As String = If(r.利用者キャッシュデータ Is Nothing, r.売掛入金管理_データ.氏名, r.利用者キャッシュデータ.simei)
            lst対象.Items.Add(s氏名 & "  (" & r.売掛入金管理_データ._p状態.ToString & ")", False)
        Next
        OK_Button.Enabled = (0 < m表示行.Count)
    End Sub

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If 0 = lst対象.CheckedIndices.Count Then
            MsgBox("状態を戻す利用者をチェックしてください。")
            Exit Sub
        End If
        If MsgBox(lst対象.CheckedIndices.Count & " 名の状態を「利用者請求書から作成済み」に戻します。よろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        For Each i As Integer In lst対象.CheckedIndices
            With m表示行(i).売掛入金管理_データ
                ._p状態 = cV4_データ_売掛入金.en状態.利用者請求書から作成済み
                ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.不明
                .ログ設定("状態のリセット")
                .Is更新あり = True
            End With
        Next
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub InitializeComponent()
        Me.lbl説明 = New System.Windows.Forms.Label()
        Me.lst対象 = New System.Windows.Forms.CheckedListBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.lbl説明.Location = New System.Drawing.Point(12, 9)
        Me.lbl説明.Size = New System.Drawing.Size(360, 30)
        Me.lbl説明.Text = "口座振替の状態を「利用者請求書から作成済み」に戻す利用者をチェックしてください。"
        Me.lst対象.CheckOnClick = True
        Me.lst対象.Location = New System.Drawing.Point(12, 42)
        Me.lst対象.Size = New System.Drawing.Size(360, 220)
        Me.OK_Button.Location = New System.Drawing.Point(216, 272)
        Me.OK_Button.Size = New System.Drawing.Size(75, 25)
        Me.OK_Button.Text = "OK"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(297, 272)
        Me.Cancel_Button.Size = New System.Drawing.Size(75, 25)
        Me.Cancel_Button.Text = "キャンセル"
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(384, 306)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbl説明, Me.lst対象, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "状態のリセット"
        Me.ResumeLayout(False)
    End Sub
End Class
