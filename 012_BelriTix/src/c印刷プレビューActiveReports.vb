' Shows ActiveReports section reports in a modal preview dialog, with an optional indicator form
' whose cancel button raises a shared flag. The Show overloads store the reports and open
' dForm_AR, and the viewer's Load event builds the displayed document. In list mode each report is
' margin-adjusted, run, and either becomes the viewer's document or has its pages appended. In
' insertion mode, pages of a second report are spliced into the first and every page is stamped
' with a number.
Imports GrapeCity.ActiveReports
Public Class c印刷プレビューActiveReports
    Implements IDisposable

    ''' <summary>
    ''' The Load handler renders these in list order; the single-report Show appends to it, so
    ''' repeated calls on one instance accumulate.
    ''' </summary>
    Public 帳票リスト As New List(Of GrapeCity.ActiveReports.SectionReport)
    Private _sashikomiRpt1 As SectionReport
    Private _sashikomiRpt2 As SectionReport
    ''' <summary>
    ''' Non-Nothing only after the three-argument Show, which makes the Load handler take the
    ''' insertion path; keys are page indexes in the second report, values are positions in the
    ''' first.
    ''' </summary>
    Private _sashikomiDic As Dictionary(Of Integer, Integer)
    Public dForm_AR As d印刷プレビュー_base
    Public dForm_インジケータ As d印刷インジケータ_base
    Public m印刷関連_定義 As c印刷関連_定義
    ''' <summary>
    ''' Chooses which margin routine the Load handler applies to each listed report.
    ''' </summary>
    Private m余白設定_初期値無し As Boolean = False
    Private sw As New Stopwatch
    Public Sub New(ByVal Landscape As AR_en.印刷_方向,
                   ByVal 印刷ドキュメント名 As String,
                   Optional 印刷関連_定義 As c印刷関連_定義 = Nothing,
                   Optional インジケータ表示 As Boolean = False,
                   Optional 余白設定_初期値無し As Boolean = False)
        m余白設定_初期値無し = 余白設定_初期値無し
        dForm_AR = New d印刷プレビュー_base(Landscape, 印刷ドキュメント名, 印刷関連_定義)
        m印刷関連_定義 = 印刷関連_定義
        ' Report building waits for the viewer's Load, which happens once ShowDialog opens the
        ' form.
        AddHandler dForm_AR.Viewer.Load, AddressOf d印刷プレビュー_ActiveReports_Load
        If インジケータ表示 Then
            dForm_インジケータ = New d印刷インジケータ_base
            dForm_インジケータ.タイトル更新("帳票を作成中です・・・")
            ' Without the indicator, each report's dFormインジケータ is set to Nothing.
            AddHandler dForm_インジケータ.btnキャンセル.Click, AddressOf btnキャンセル_Click
        End If
    End Sub
    Private Sub d印刷プレビュー_ActiveReports_Load(sender As Object, e As EventArgs)
        If _sashikomiDic Is Nothing Then
            For Each rpt As SectionReport In 帳票リスト
                If m余白設定_初期値無し Then
                    c印刷関連.AdjustMarginsDisableDefaultValue(rpt, m印刷関連_定義)
                Else
                    c印刷関連.AdjustMargins(rpt, m印刷関連_定義)
                End If
                Try
                    If TypeOf rpt Is レポート_base Then
                        Dim Rpt2 As レポート_base = rpt
                        Rpt2.dFormインジケータ = dForm_インジケータ
                        Rpt2.Run()
                        ' The first report that produces pages becomes the viewer's document, and
                        ' later reports have their pages appended. A report with zero pages leaves
                        ' the count at zero, so the next report replaces it.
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
                Catch ex As OutOfMemoryException
                    ' On out-of-memory, the preview form is aborted and disposed, the large object
                    ' heap is compacted on the next collection, and the handler returns without
                    ' running the remaining reports.
                    My.Application.Log.WriteException(ex)
                    MsgBox("印刷プレビュー処理に負荷がかかっています。「出力種類の指定」等を絞って再試行してください。")
                    Dim form = DirectCast(sender, GrapeCity.ActiveReports.Viewer.Win.Viewer).ParentForm
                    form.DialogResult = DialogResult.Abort
                    form.Dispose()
                    form = Nothing
                    System.Runtime.GCSettings.LargeObjectHeapCompactionMode = System.Runtime.GCLargeObjectHeapCompactionMode.CompactOnce
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                    Return
                End Try
            Next
        Else
            ActiveReports_Load_SashikomiType()
        End If
    End Sub
    Private Sub btnキャンセル_Click(sender As Object, e As EventArgs)
        m印刷プレビュー変換.IsPrintCancel = True
    End Sub
    Public Sub Show(ByVal 帳票リスト As List(Of SectionReport))
        ' An empty list only shows a message; the dialog is not opened.
        If 帳票リスト.Count = 0 Then
            MsgBox("印刷データはありません。")
        Else
            Me.帳票リスト = 帳票リスト
            If dForm_AR.ShowDialog(c印刷_共通設定.印刷関連_定義.印刷_親Form) = System.Windows.Forms.DialogResult.OK Then
            End If
        End If
    End Sub
    Public Sub Show(ByVal 帳票 As SectionReport)
        帳票リスト.Add(帳票)
        If dForm_AR.ShowDialog(c印刷_共通設定.印刷関連_定義.印刷_親Form) = DialogResult.OK Then

        End If
    End Sub
    Public Sub Show(rpt1 As SectionReport, rpt2 As SectionReport, sashikomiDic As Dictionary(Of Integer, Integer))
        _sashikomiRpt1 = rpt1
        _sashikomiRpt2 = rpt2
        ' Sorting by position lets ActiveReports_Load_SashikomiType offset each later position by
        ' the number of pages already inserted.
        Dim sortedDic = sashikomiDic.OrderBy(Function(pair) pair.Value)
        _sashikomiDic = New Dictionary(Of Integer, Integer)
        For Each pair In sortedDic
            _sashikomiDic.Add(pair.Key, pair.Value)
        Next
        If dForm_AR.ShowDialog(c印刷_共通設定.印刷関連_定義.印刷_親Form) = DialogResult.OK Then

        End If
    End Sub
    ''' <summary>
    ''' Neither report is run or margin-adjusted here; their documents are used as they stand.
    ''' </summary>
    Private Sub ActiveReports_Load_SashikomiType()
        Dim cnt = 0
        ' With pairs {5→1, 7→3}, page 5 goes to index 1, then page 7 goes to 3+1=4, so each value
        ' is a position among the first report's original pages.
        For Each pair In _sashikomiDic
            Dim index1 = pair.Value
            Dim index2 = pair.Key
            _sashikomiRpt1.Document.Pages.Insert(index1 + cnt, _sashikomiRpt2.Document.Pages(index2).Clone())
            cnt += 1
        Next

        Dim ページ番号フォント = New Font("MS UI Gothic", 10)
        ' Runs after all insertions, so the total includes inserted pages; with ten pages, the
        ' third reads "3 / 10".
        For i = 0 To _sashikomiRpt1.Document.Pages.Count - 1
            Dim left_ As Single = 5.2718
            Dim top_ As Single = 7.4114
            Dim width_ As Single = 0.5427
            Dim height_ As Single = 0.162
            Dim pageRect = New RectangleF(left_, top_, width_, height_)

            With _sashikomiRpt1.Document.Pages(i)
                ' A white rectangle is drawn first to cover whatever occupies the label area, then
                ' the colour switches to black for the text.
                .ForeColor = System.Drawing.Color.White
                .BackColor = System.Drawing.Color.White
                .DrawRect(pageRect)
                .Font = ページ番号フォント
                .ForeColor = System.Drawing.Color.Black
                .TextAlignment = Document.Section.TextAlignment.Center
                .VerticalTextAlignment = Document.Section.VerticalTextAlignment.Middle
                .DrawText(String.Format("{0} / {1}", i + 1, _sashikomiRpt1.Document.Pages.Count), pageRect)
            End With
        Next i

        dForm_AR.Viewer.Document = _sashikomiRpt1.Document
        dForm_AR.Viewer.ReportViewer.CurrentPage = dForm_AR.Viewer.ReportViewer.CurrentPage
    End Sub
    ''' <summary>
    ''' Disposes the viewer before its hosting form, and disposes the indicator only if it was
    ''' created.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If dForm_AR.Viewer IsNot Nothing Then
            dForm_AR.Viewer.Dispose()
        End If
        dForm_AR.Dispose()
        If dForm_インジケータ IsNot Nothing Then
            dForm_インジケータ.Dispose()
        End If
    End Sub
End Class
