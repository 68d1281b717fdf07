' Shows ActiveReports section reports in a modal preview dialog, running each report in the
' viewer's Load event and concatenating their pages, with no margin adjustment. An optional
' indicator form is handed to each report, and its cancel button raises a shared flag.
Imports GrapeCity.ActiveReports
''' <summary>
''' ActiveReports用_印刷プレビュー
''' </summary>
Public Class c印刷プレビューActiveReports_余白設定なし
    ''' <summary>
    ''' Show fills this before the dialog opens; the single-report Show appends, so repeated calls
    ''' accumulate.
    ''' </summary>
    Private 帳票リスト As New List(Of GrapeCity.ActiveReports.SectionReport)
    Private dForm_AR As d印刷プレビュー_base
    Private dForm_インジケータ As d印刷インジケータ_base
    Public Sub New(ByVal Landscape As AR_en.印刷_方向,
                   ByVal 印刷ドキュメント名 As String,
                   Optional 印刷関連_定義 As c印刷関連_定義 = Nothing,
                   Optional インジケータ表示 As Boolean = False)
        dForm_AR = New d印刷プレビュー_base(Landscape, 印刷ドキュメント名, 印刷関連_定義)
        AddHandler dForm_AR.Viewer.Load, AddressOf d印刷プレビュー_ActiveReports_Load
        If インジケータ表示 Then
            dForm_インジケータ = New d印刷インジケータ_base
            dForm_インジケータ.タイトル更新("帳票を作成中です・・・")
            AddHandler dForm_インジケータ.btnキャンセル.Click, AddressOf btnキャンセル_Click
        End If
    End Sub
    Private Sub d印刷プレビュー_ActiveReports_Load(sender As Object, e As EventArgs)
        Dim rpt As SectionReport
        For Each rpt In 帳票リスト
            If TypeOf rpt Is レポート_base Then
                Dim Rpt2 As レポート_base = rpt
                Rpt2.dFormインジケータ = dForm_インジケータ
                Rpt2.Run()
                ' The first report that produces pages becomes the viewer's document, and pages of
                ' later reports are appended, giving one continuous preview in list order.
                If dForm_AR.Viewer.Document.Pages.Count = 0 Then
                    dForm_AR.Viewer.Document = Rpt2.Document
                    dForm_AR.Viewer.ReportViewer.CurrentPage = dForm_AR.Viewer.ReportViewer.CurrentPage
                Else
                    For i = 0 To Rpt2.Document.Pages.Count - 1
                        dForm_AR.Viewer.Document.Pages.Add(Rpt2.Document.Pages(i))
                        dForm_AR.Viewer.ReportViewer.CurrentPage = dForm_AR.Viewer.ReportViewer.CurrentPage
                    Next
                End If
            Else
                ' Reports not derived from レポート_base run without the indicator.
                rpt.Run()
                If dForm_AR.Viewer.Document.Pages.Count = 0 Then
                    dForm_AR.Viewer.Document = rpt.Document
                    dForm_AR.Viewer.ReportViewer.CurrentPage = dForm_AR.Viewer.ReportViewer.CurrentPage
                Else
                    For i = 0 To rpt.Document.Pages.Count - 1
                        dForm_AR.Viewer.Document.Pages.Add(rpt.Document.Pages(i))
                        dForm_AR.Viewer.ReportViewer.CurrentPage = dForm_AR.Viewer.ReportViewer.CurrentPage
                    Next
                End If
            End If
        Next
    End Sub
    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs)
        ' Only raises the shared flag; nothing in this class reads or clears it.
        m印刷プレビュー変換.IsPrintCancel = True
    End Sub
    Public Sub Show(ByVal 帳票リスト As List(Of SectionReport))
        ' An empty list shows a message and the dialog is not opened.
        If 帳票リスト.Count = 0 Then
            MsgBox("印刷データはありません。")
        Else
            Me.帳票リスト = 帳票リスト
            dForm_AR.ShowDialog(c印刷_共通設定.印刷関連_定義.印刷_親Form)
        End If
    End Sub
    Public Sub Show(ByVal 帳票 As SectionReport)
        帳票リスト.Add(帳票)
        dForm_AR.ShowDialog(c印刷_共通設定.印刷関連_定義.印刷_親Form)
    End Sub
End Class
