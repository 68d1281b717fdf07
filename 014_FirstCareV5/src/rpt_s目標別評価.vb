' Binds the report to monitoring goal-evaluation rows and, before each detail row prints,
' stretches its columns to one shared height so the cells line up.
Imports GrapeCity.ActiveReports.Document.Section
Public Class rpt_s目標別評価
    Private 現在行 As Integer = 0

    Public Sub New(ByVal 詳細_目標別評価行データ() As cデータ_モニタリング_目標別評価行)
        MyBase.New()

        'この呼び出しは、Windowsフォーム デザイナーで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.DataSource = New List(Of cデータ_モニタリング_目標別評価行)(詳細_目標別評価行データ)
    End Sub

    '高さの調節
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        Dim 行高 As Single = Me.txt生活全般の解決すべき課題.Height

        If (行高 < Me.txt長期短期目標.Height) Then
            行高 = Me.txt長期短期目標.Height
        End If

        ' The right column stacks three boxes, so their summed height competes with the single-box
        ' columns.
        If (行高 < Me.txt所見内容.Height + Me.txt達成状況評価.Height + Me.txt今後の対応評価.Height) Then
            行高 = Me.txt所見内容.Height + Me.txt達成状況評価.Height + Me.txt今後の対応評価.Height
        End If

        Me.txt生活全般の解決すべき課題.Height = 行高
        Me.txt長期短期目標.Height = 行高
        ' The observation boxes take whatever height the two evaluation boxes leave; for example,
        ' 3.0 minus 0.5 and 0.5 gives 2.0.
        Me.txt所見内容.Height = 行高 - (Me.txt達成状況評価.Height + Me.txt今後の対応評価.Height)
        Me.txt所見.Height = 行高 - (Me.txt達成状況評価.Height + Me.txt今後の対応評価.Height)

        ' A label less than 1.1 times an evaluation box's height is top-aligned rather than
        ' centred.
        If (Me.txt所見.Height < Me.txt達成状況評価.Height * 1.1) Then
            Me.txt所見.VerticalAlignment = VerticalTextAlignment.Top
        Else
            Me.txt所見.VerticalAlignment = VerticalTextAlignment.Middle
        End If

    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        現在行 += 1
    End Sub


End Class
