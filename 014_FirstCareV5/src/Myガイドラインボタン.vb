''' <summary>
''' The page bar of the guideline assessment sheets: one button per sheet in mRun_Brivaria's page
''' order (フェースシート 0 … 医療健康 9, 全体のまとめ 14, 一日の予定 15). A click asks the open
''' screen (カテゴリ別共通リスト_Clicking: unsaved changes) and then opens that page; the current
''' page's button is off.
''' </summary>
Public Class Myガイドラインボタン
    Inherits System.Windows.Forms.UserControl

    Public Event _MyButtonsClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)

    Private Shared ReadOnly Pages() As KeyValuePair(Of Integer, String) = {
        New KeyValuePair(Of Integer, String)(0, "フェースシート"), New KeyValuePair(Of Integer, String)(1, "家族状況"),
        New KeyValuePair(Of Integer, String)(2, "サービス利用"), New KeyValuePair(Of Integer, String)(3, "住居の状況"),
        New KeyValuePair(Of Integer, String)(4, "健康状態"), New KeyValuePair(Of Integer, String)(5, "基本動作"),
        New KeyValuePair(Of Integer, String)(6, "生活機能"), New KeyValuePair(Of Integer, String)(7, "認知精神"),
        New KeyValuePair(Of Integer, String)(8, "社会生活力"), New KeyValuePair(Of Integer, String)(9, "医療健康"),
        New KeyValuePair(Of Integer, String)(14, "全体のまとめ"), New KeyValuePair(Of Integer, String)(15, "一日の予定")}

    Private ReadOnly mButtons As New List(Of MyButton)

    Public Sub New()
        Me.Size = New Size(940, 25)
        For Each p As KeyValuePair(Of Integer, String) In Pages
            Dim b As New MyButton
            b._My文字列 = p.Value
            b.Tag = p.Key
            b.TabStop = False
            AddHandler b._MyClicking, AddressOf Button_MyClicking
            AddHandler b._MyClick, AddressOf Button_MyClick
            mButtons.Add(b)
            Controls.Add(b)
        Next
        LayoutButtons()
    End Sub

    Private Sub LayoutButtons()
        Dim w As Integer = Math.Max(1, Me.Width \ Math.Max(1, mButtons.Count))
        For i As Integer = 0 To mButtons.Count - 1
            mButtons(i).SetBounds(i * w, 0, w - 2, Me.Height)
        Next
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        LayoutButtons()
    End Sub

    Private Sub Myガイドラインボタン_Load(sender As Object, e As EventArgs) Handles Me.Load
        For Each b As MyButton In mButtons
            b.Enabled = (CInt(b.Tag) <> PageNo)
        Next
    End Sub

    Private Sub Button_MyClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        RaiseEvent _MyButtonsClicking(sender, isCancel)
        If isCancel Then Exit Sub
        クライアントClass.Is他の画面へ移ろうとしているとき = True
        クライアントClass.カテゴリ別共通リスト_Clicking(isCancel)
        クライアントClass.Is他の画面へ移ろうとしているとき = False
    End Sub

    Private Sub Button_MyClick(ByVal sender As Object, ByVal e As EventArgs)
        DispatchPage(en.タブボタン_番号.アセスメント, en.タブシート_番号.アセスメント_ガイドライン, CInt(DirectCast(sender, MyButton).Tag), False)
    End Sub

End Class
