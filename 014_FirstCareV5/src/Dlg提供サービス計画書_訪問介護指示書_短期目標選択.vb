' Dialog that lists every non-empty short-term goal found under the given long-term goals and lets
' the user either replace or append to the short-term goal text entered before. The list is filled
' on Shown, and both confirm buttons build the result through set短期目標. The caller reads m設定用短期目標
' after an OK result.
Option Explicit On

Public Class Dlg提供サービス計画書_訪問介護指示書_短期目標選択
    Private m訪問介護計画書_長期目標List As List(Of cデータ_訪問介護計画書_援助目標01_長期目標)
    Private m入力前短期目標 As String
    ''' <summary>
    ''' Stays empty on cancel, since only the confirm buttons assign it.
    ''' </summary>
    Public m設定用短期目標 As String = ""
    Public Sub New(i長期目標List As List(Of cデータ_訪問介護計画書_援助目標01_長期目標), i短期目標 As String)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.m訪問介護計画書_長期目標List = i長期目標List
        Me.m入力前短期目標 = i短期目標
    End Sub

    Private Sub Dlg提供サービス計画書_訪問介護指示書_短期目標選択_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        For Each longTgt As cデータ_訪問介護計画書_援助目標01_長期目標 In m訪問介護計画書_長期目標List
            For Each shortTgt As cデータ_訪問介護計画書_援助目標02_短期目標 In longTgt.短期目標List
                If (Not String.IsNullOrEmpty(shortTgt.短期目標)) Then
                    ListBox1.Items.Add(shortTgt.短期目標)
                End If
            Next
        Next

    End Sub

    Private Sub btn上書き_Click(sender As Object, e As EventArgs) Handles btn上書き.Click
        set短期目標(iIs追加:=False)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btn追加_Click(sender As Object, e As EventArgs) Handles btn追加.Click
        set短期目標(iIs追加:=True)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub set短期目標(ByVal iIs追加 As Boolean)
        If ListBox1.SelectedItems.Count = 0 Then
            ' With nothing selected, the earlier text is kept unchanged for both overwrite and
            ' append.
            m設定用短期目標 = m入力前短期目標
            Exit Sub
        End If
        Dim txt As New System.Text.StringBuilder
        If iIs追加 Then
            txt.Append(m入力前短期目標)
        End If
        For i As Integer = 0 To ListBox1.SelectedItems.Count - 1
            ' A line break is added only when text already precedes, so overwriting with
            ' selections "A" and "B" gives "A" CRLF "B", with no leading break.
            If txt.Length > 0 Then
                txt.Append(vbCrLf)
            End If
            txt.Append(ListBox1.SelectedItems(i).ToString())
        Next
        ' Text over 2000 characters triggers a warning and is cut to its first 2000.
        m設定用短期目標 = check最大文字数(txt.ToString(), 2000)
    End Sub

    Private Sub Cancel_btn_Click(sender As Object, e As EventArgs) Handles btnキャンセル.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function check最大文字数(ByVal i入力文字 As String, ByVal i最大文字数 As Integer) As String
        If (i入力文字.Length > i最大文字数) Then
            MsgBox("入力可能な最大文字数を超えています。")
            Return Strings.Left(i入力文字, i最大文字数)
        End If
        Return i入力文字
    End Function
End Class
