''' <summary>
''' The side-button settings dialog (right click on a configurable side button): lists the functions
''' a button can take (their 設定ダイアログ表示_文字列) and returns the chosen one's tag in 定義済み_機能,
''' which also selects the current one when the dialog opens.
''' </summary>
Public Class dlgサイドボタンの設定
    Inherits Form

    Private ReadOnly mList As List(Of cサイドボタン_定義)
    Private WithEvents lst機能 As New ListBox
    Private WithEvents btnOK As New Button
    Private ReadOnly btnCancel As New Button

    ''' <summary>the tag (cサイドボタン_定義.設定ダイアログTag_文字列) of the function chosen</summary>
    Public Property 定義済み_機能 As String

    Public Sub New(ByVal iList As List(Of cサイドボタン_定義))
        mList = iList
        lst機能.SetBounds(12, 12, 336, 320)
        For Each o As cサイドボタン_定義 In mList
            lst機能.Items.Add(o.設定ダイアログ表示_文字列)
        Next
        btnOK.Text = "OK"
        btnOK.SetBounds(176, 342, 80, 26)
        btnCancel.Text = "キャンセル"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(268, 342, 80, 26)
        Me.Controls.AddRange(New Control() {lst機能, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.ClientSize = New Size(360, 380)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "サイドボタンの設定"
    End Sub

    Private Sub dlgサイドボタンの設定_Load(sender As Object, e As EventArgs) Handles Me.Load
        lst機能.SelectedIndex = mList.FindIndex(Function(o) o.設定ダイアログTag_文字列 = 定義済み_機能)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click, lst機能.DoubleClick
        If lst機能.SelectedIndex < 0 Then Exit Sub
        定義済み_機能 = mList(lst機能.SelectedIndex).設定ダイアログTag_文字列
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
