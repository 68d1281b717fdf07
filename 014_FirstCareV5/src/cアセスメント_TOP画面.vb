''' <summary>
''' TOP page of the assessment tab. Written from its dispatch line (mRun_Brivaria) in the pattern of the
''' other TOP pages (c施設利用管理_TOP画面): a description page and, for users allowed the assessment
''' statistics, a page of the counts c統計情報.Sum合計_アセスメント sums.
''' </summary>
Public Class cアセスメント_TOP画面
    Inherits c画面_基本

    Private WithEvents クライアントForm As fアセスメント_TOP画面

    ' Counts summed by c統計情報.Sum合計_アセスメント and shown on the statistics page.
    Private 人数_居宅_簡易版のみ As Integer
    Private 人数_居宅_ガイドラインのみ As Integer
    Private 人数_居宅_両方 As Integer
    Private 人数_居宅_データなし As Integer
    Private 人数_4ヶ月未満 As Integer
    Private 人数_5ヶ月未満 As Integer
    Private 人数_6ヶ月未満 As Integer
    Private 人数_7ヶ月未満 As Integer
    Private 人数_7ヶ月以上 As Integer
    Private 人数_データなし As Integer

    Public Sub New()
        クライアントForm = New fアセスメント_TOP画面
        初期処理前_コントロール非表示()

        With クライアントForm
            .PictureBox1.Image = RunNew_タブボタン_タブシート.GetTOP画面背景Image(Run.MajorNo)
            .pic背景_機能説明.Image = RunNew_タブボタン_タブシート.Get機能説明Image(Run.MinorNo)
            ' Without the statistics permission the screen opens on the description page.
            If Not FCLib.PropRes.IsUser統計情報_アセスメント Then
                .btn表示内容_統計情報.Enabled = False
                Run.PageNo = 1
            End If
        End With

        AddHandler クライアントForm.VisibleChanged, AddressOf クライアントForm_最小化
        AddHandler クライアントForm.btn表示内容_機能説明.Click, AddressOf クライアントForm_btn機能説明Click
        AddHandler クライアントForm.btn表示内容_統計情報.Click, AddressOf クライアントForm_btn統計情報Click

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim lst As List(Of cItemData) = CreateControlList()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' The counts are summed first so that the statistics page shows current figures.
        If クライアントForm.btn表示内容_統計情報.Enabled Then calc統計情報()
        dispPage(Run.PageNo)
        初期処理前_コントロール全表示(DirectCast(Nothing, List(Of Control)))
    End Sub

    Private Sub calc統計情報()
        c統計情報.Sum合計_アセスメント(人数_居宅_簡易版のみ, 人数_居宅_ガイドラインのみ, 人数_居宅_両方, 人数_居宅_データなし, 人数_4ヶ月未満, 人数_5ヶ月未満, 人数_6ヶ月未満, 人数_7ヶ月未満, 人数_7ヶ月以上, 人数_データなし)
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        ' A TOP page only reads; it has no data of its own.
        Return Nothing
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
        Return True
    End Function

    Private Sub クライアントForm_最小化(sender As Object, e As EventArgs)
        If クライアントForm Is Nothing Then Exit Sub
        If クライアントForm.Visible Then
            カテゴリ別共通リスト_通常表示()
        Else
            カテゴリ別共通リスト_非表示()
        End If
    End Sub

    Private Sub クライアントForm_btn機能説明Click(sender As Object, e As EventArgs)
        Run.PageNo = 1
        dispPage(Run.PageNo)
    End Sub

    Private Sub クライアントForm_btn統計情報Click(sender As Object, e As EventArgs)
        Run.PageNo = 0
        calc統計情報()
        dispPage(Run.PageNo)
    End Sub

    ''' <summary>
    ''' 0 shows the statistics and 1 the description; the button of the page on screen is off.
    ''' </summary>
    Private Sub dispPage(ByVal pNo As Integer)
        With クライアントForm
            Select Case pNo
                Case 0
                    .btn表示内容_統計情報.Enabled = False
                    .btn表示内容_機能説明.Enabled = True
                    .zBase統計情報.BringToFront()
                    showPage()
                Case 1
                    .btn表示内容_統計情報.Enabled = FCLib.PropRes.IsUser統計情報_アセスメント
                    .btn表示内容_機能説明.Enabled = False
                    .zBase機能説明.BringToFront()
            End Select
        End With
    End Sub

    Private Sub showPage()
        With クライアントForm
            .lbl人数_居宅_簡易版のみ.Text = c統計情報.EditNum(人数_居宅_簡易版のみ, "#,##0", " 人")
            .lbl人数_居宅_ガイドラインのみ.Text = c統計情報.EditNum(人数_居宅_ガイドラインのみ, "#,##0", " 人")
            .lbl人数_居宅_両方.Text = c統計情報.EditNum(人数_居宅_両方, "#,##0", " 人")
            .lbl人数_居宅_データなし.Text = c統計情報.EditNum(人数_居宅_データなし, "#,##0", " 人")
            .lbl人数_4ヶ月未満.Text = c統計情報.EditNum(人数_4ヶ月未満, "#,##0", " 人")
            .lbl人数_5ヶ月未満.Text = c統計情報.EditNum(人数_5ヶ月未満, "#,##0", " 人")
            .lbl人数_6ヶ月未満.Text = c統計情報.EditNum(人数_6ヶ月未満, "#,##0", " 人")
            .lbl人数_7ヶ月未満.Text = c統計情報.EditNum(人数_7ヶ月未満, "#,##0", " 人")
            .lbl人数_7ヶ月以上.Text = c統計情報.EditNum(人数_7ヶ月以上, "#,##0", " 人")
            .lbl人数_データなし.Text = c統計情報.EditNum(人数_データなし, "#,##0", " 人")
        End With
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
