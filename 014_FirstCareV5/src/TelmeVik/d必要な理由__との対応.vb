' Shows the necessary-reason records loaded for a parent key as "No : reason" entries and
' pre-selects those whose numbers appear in a comma-separated input. On OK it returns the selected
' numbers in Noリスト as a comma-separated string. The constructor loads and splits, Shown fills the
' list, and OK builds the result.
Imports FirstCareV5
Public Class d必要な理由__との対応
    Dim 必要な理由 As New List(Of cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由)
    Private 選択中のNo As String()

    Public Noリスト As String

    Public Sub New(ByVal fkKey As Integer, ByVal selectNo As String)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()
        Dim c As New cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由リスト
        Call c.LoadDataByFK_親キー(fkKey)
        必要な理由 = c.List

        ' A Nothing or empty selectNo leaves 選択中のNo Nothing, so nothing is pre-selected.
        If selectNo IsNot Nothing AndAlso selectNo <> "" Then
            選択中のNo = selectNo.Split(",")
        End If

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
    Private Sub d必要な理由__との対応_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If 必要な理由.Count > 0 Then
            For Each iTem As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由 In 必要な理由

                ' Records with an empty No are not listed, so they can never be returned.
                If iTem.福祉用具貸与計画書_必要な理由No <> "" Then
                    ListBox1.Items.Add(iTem.福祉用具貸与計画書_必要な理由No + " : " + iTem.福祉用具が必要な理由)
                End If

            Next
            If IsNothing(選択中のNo) = False AndAlso 0 < 選択中のNo.Length Then
                For i As Integer = 0 To ListBox1.Items.Count - 1
                    For Each selectNo As String In 選択中のNo

                        ' The number is the text before the first " : ", so "3 : 歩行" gives "3".
                        If ListBox1.Items(i).ToString().Substring(0, ListBox1.Items(i).ToString().IndexOf(" : ")) = selectNo Then
                            ListBox1.SetSelected(i, True)
                            Exit For
                        End If

                    Next
                Next

            End If
        End If
    End Sub


    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Noリスト = ""
        If ListBox1.SelectedItems.Count <> 0 Then
            For Indexint As Integer = 0 To ListBox1.SelectedItems.Count - 1
                Noリスト = Noリスト + ListBox1.SelectedItems(Indexint).ToString.Substring(0, ListBox1.SelectedItems(Indexint).ToString.IndexOf(" : "))
                Noリスト = Noリスト + ","
            Next
        End If

        ' This drops the trailing comma; no selection leaves an empty string.
        Noリスト = Noリスト.TrimEnd(",")

        ' The limit counts characters, commas included: "1,2,3,4,5,6,7" is 13 characters and keeps
        ' the dialog open.
        If Noリスト.Length > 12 Then
            MsgBox("選択可能な最大数を超えています。")
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    Private Sub Cancel_btn_Click(sender As Object, e As EventArgs) Handles Cancel_btn.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


End Class
