' Builds and shows an ActiveReports print preview for the cell data, and can export chosen pages
' to separate PDF files. The constructor creates the preview form and hooks its viewer's Load
' event, so report generation runs only when the viewer loads after Show opens the dialog. After
' generation, the optional ModifyDocument callback can change the finished document. A shared
' IsPrintCancel flag is set by the progress windows' cancel buttons and checked between steps to
' stop the work early.
Imports System.IO
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports System.Threading
Imports BelriTix.c印刷_ExtensionMethods
Imports BelriTix.c印刷_Util
Imports BelriTix.c印刷.en_項目印刷種別格納先
Imports BelriTix.c印刷_共通設定

Public Class c印刷プレビュー変換

    ''' <summary>
    ''' The preview form created in the constructor; later calls to Show, FAX送信Enabled and the
    ''' export callback all act on this same instance.
    ''' </summary>
    Public ReadOnly dForm_AR As d印刷プレビュー_base
    Private ReadOnly mインジケータ表示 As Boolean
    ''' <summary>
    ''' Measures the whole of PrintMain_ActiveReports; it is started and stopped only in RunReport.
    ''' </summary>
    Private sw As New Stopwatch
    Public Sub New(Landscape As AR_en.印刷_方向,
                   印刷ドキュメント名 As String,
                   Optional 印刷関連_定義 As c印刷関連_定義 = Nothing,
                   Optional インジケータ表示 As Boolean = True)

        ' Stored so that RunReport and ExportPdfFiles, which run later, know whether to show their
        ' own progress windows.
        mインジケータ表示 = インジケータ表示

        '=========================================================================
        '印刷インジケータを表示します【ここから】
        '=========================================================================

        Dim Fm印刷インジケータ As d印刷インジケータ_base = Nothing

        If mインジケータ表示 Then
            Fm印刷インジケータ = New d印刷インジケータ_base
            With Fm印刷インジケータ
                .SupportsCancellation = False
                .StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                AddHandler .btnキャンセル.Click,
                    Sub()
                        IsPrintCancel = True
                    End Sub

                .タイトル更新("帳票作成を準備しています・・・")
                .最大値更新(0, 0)
                .現在値更新(0)
                .Show()
            End With

            ' The short sleep and DoEvents let the progress window paint before the preview form
            ' is built on the same UI thread.
            Thread.Sleep(100)
            Application.DoEvents()
        End If

        dForm_AR = New d印刷プレビュー_base(Landscape, 印刷ドキュメント名, 印刷関連_定義)

        ' Report generation is deferred to the viewer's Load event, so nothing is rendered until
        ' the dialog is actually shown.
        AddHandler dForm_AR.Viewer.Load, AddressOf d印刷プレビュー_ActiveReports_Load

        If Fm印刷インジケータ IsNot Nothing Then
            Fm印刷インジケータ.Dispose()
        End If

    End Sub

    Private Sub d印刷プレビュー_ActiveReports_Load(sender As Object, e As EventArgs)
        RunReport()
    End Sub

    ''' <summary>
    ''' Runs in the viewer's Load handler: it builds the pages, logs how long each stage took, then
    ''' lets the caller adjust the finished document.
    ''' </summary>
    Private Sub RunReport()

        ' These stage timers are shared with PrintMain_ActiveReports, which adds to them;
        ' resetting here stops totals from earlier previews from carrying over.
        sw文字列.Reset()
        sw図形.Reset()

        swページの作成.Reset()
        swページのNew処理.Reset()
        swページの変換処理.Reset()
        swページのRun.Reset()
        swページの追加.Reset()
        sw高さと幅の取得.Reset()

        sw.Start()
        PrintMain_ActiveReports(dForm_AR, mインジケータ表示)

        sw.Stop()
        Dim msg As String = "文字列のコントロール作成に要した時間：" & sw文字列.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "図形のコントロール作成に要した時間：" & sw図形.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "ページの作成に要した時間：" & swページの作成.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "ページのNew処理に要した時間：" & swページのNew処理.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "ページの変換処理に要した時間：" & swページの変換処理.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "ページのRunに要した時間：" & swページのRun.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "ページの追加に要した時間：" & swページの追加.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "高さと幅の取得に要した時間：" & sw高さと幅の取得.ElapsedMilliseconds & "ミリ秒" & vbCrLf &
            "コントロール生成から配置までの時間：" & sw.ElapsedMilliseconds & "ミリ秒"
        ' The timing breakdown goes only to the debug output and is never shown to the user.
        Debug.Print(msg)

        '【ここから】 ''''''''''''''''''''''''''''''''
        If IsPrintCancel Then
            ' After a cancel, ModifyDocument is skipped and the viewer keeps whatever pages were
            ' produced.
            Exit Sub
        End If
        '【ここまで】 ''''''''''''''''''''''''''''''''

        If ModifyDocument Is Nothing Then

        Else
            ' This progress window has no cancel handler, because a running ModifyDocument call
            ' cannot be interrupted.
            Dim Fm印刷インジケータ As d印刷インジケータ_base = Nothing
            If mインジケータ表示 Then
                Fm印刷インジケータ = New d印刷インジケータ_base
                With Fm印刷インジケータ
                    .SupportsCancellation = False
                    .StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                    .タイトル更新("帳票のページを調整中です・・・")
                    .最大値更新(0, 0)
                    .現在値更新(0)
                    .Show()
                End With

                Thread.Sleep(100)
                Application.DoEvents()
            End If

            'ハンドラ
            'ユーザからの呼び出し
            ModifyDocument.Invoke(dForm_AR.Viewer.Document)

            ' Returns the viewer to the first page after the callback, which may have added or
            ' removed pages.
            dForm_AR.Viewer.ReportViewer.CurrentPage = 1


            If Fm印刷インジケータ IsNot Nothing Then
                Fm印刷インジケータ.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Passes straight through to m印刷プレビュー変換, so the data is held there and not in this instance.
    ''' </summary>
    Public Property PrintDataListOfList As List(Of List(Of c印刷_Cell))
        Get
            Return m印刷プレビュー変換.PrintDataListOfList
        End Get
        Set(value As List(Of List(Of c印刷_Cell)))
            m印刷プレビュー変換.PrintDataListOfList = value
        End Set
    End Property

    Public ReadOnly Property PrintableSize As Rectangle
        Get
            Return m印刷プレビュー変換.PrintableSize
        End Get
    End Property

    Public Property FAX送信Enabled As Boolean
        Get
            Return dForm_AR.FAX送信Enabled
        End Get
        Set(value As Boolean)
            dForm_AR.FAX送信Enabled = value
        End Set
    End Property

    ''' <summary>
    ''' A negative endPage means there is nothing to print: the user is told and no dialog opens.
    ''' </summary>
    Public Sub Show(startPage As Integer, endPage As Integer)

        '【ここから】 ''''''''''''''''''''''''''''''''
        If endPage < 0 Then
            MsgBox("印刷データはありません。")
            Exit Sub
        End If
        '【ここまで】 ''''''''''''''''''''''''''''''''

        If PageIndexesByFileName IsNot Nothing Then
            ' The PDF export action is wired up only when a page grouping has been given; without
            ' one the form gets no ExportPdf callback.
            dForm_AR.ExportPdf = AddressOf ExportPdfFiles
        End If
        If SendFax IsNot Nothing Then
            dForm_AR.SendFax = SendFax
        End If
        ' Opens the preview modally over the configured parent form; the viewer's Load event then
        ' triggers RunReport.
        dForm_AR.ShowDialog(印刷関連_定義.印刷_親Form)

    End Sub

    ''' <summary>
    ''' Each entry pairs an output file name with the zero-based page indexes that go into that
    ''' file.
    ''' </summary>
    Public Property PageIndexesByFileName As List(Of KeyValuePair(Of String, Integer()))
    Public Property SelectedPdfExportFolder As String
    ''' <summary>
    ''' Called with the finished document after RunReport builds it, if it is set.
    ''' </summary>
    Public Property ModifyDocument As Action(Of SectionDocument)
    Public Property SendFax As Action(Of SectionDocument)

    ''' <summary>
    ''' Writes one PDF per entry of PageIndexesByFileName into a folder the user picks, then opens
    ''' that folder in Explorer.
    ''' </summary>
    Private Sub ExportPdfFiles(wholeDocument As SectionDocument)

        If IsPrintCancel Then
            Exit Sub
        End If

        Using pdf As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
            Using fbd As New FolderBrowserDialog
                If Not String.IsNullOrEmpty(SelectedPdfExportFolder) Then
                    fbd.SelectedPath = SelectedPdfExportFolder
                End If
                If fbd.ShowDialog <> DialogResult.OK Then
                    Exit Sub
                End If
                SelectedPdfExportFolder = fbd.SelectedPath

                Dim Fm印刷インジケータ As d印刷インジケータ_base = Nothing
                If mインジケータ表示 Then
                    Fm印刷インジケータ = New d印刷インジケータ_base
                    With Fm印刷インジケータ
                        .StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                        AddHandler .btnキャンセル.Click,
                            Sub()
                                IsPrintCancel = True
                            End Sub

                        .タイトル更新("PDFファイルを生成中です・・・")
                        ' The maximum is the number of file entries, including empty ones that are
                        ' skipped, so the bar may not reach its end.
                        .最大値更新(PageIndexesByFileName.Count, 0)
                        .現在値更新(0)
                        .Show()
                    End With
                End If


                Try
                For Each gp In PageIndexesByFileName

                    Dim fileName = gp.Key
                    Dim pageIndexes = gp.Value

                    ' An entry with no pages produces no file at all.
                    If 0 = pageIndexes.Length Then
                        Continue For
                    End If

                    '【ここから】 ''''''''''''''''''''''''''''''''
                    If IsPrintCancel Then
                        ' A cancel keeps the files already written and skips the rest.
                        Exit For
                    End If
                    '【ここまで】 ''''''''''''''''''''''''''''''''

                    '同名のファイルが存在する場合はファイル名に連番を付与する

                    Dim targetPath = Path.Combine(fbd.SelectedPath, fileName)
                    ' Starts at 1 and is incremented before use, so the first renamed file gets
                    ' suffix _2: if "report.pdf" exists, "report_2.pdf" is tried, then
                    ' "report_3.pdf".
                    Dim i As Integer = 1
                    While File.Exists(targetPath)
                        i += 1
                        Dim newFileName = String.Format("{0}_{1}{2}", Path.GetFileNameWithoutExtension(fileName), i, Path.GetExtension(fileName))
                        targetPath = Path.Combine(fbd.SelectedPath, newFileName)
                    End While

                    Dim pps As New List(Of String)
                    For Each pi In pageIndexes

                        '0-baseでなく、1-base
                        pps.Add((pi + 1).ToString)

                    Next

                    ' The page range is the 1-based list joined with commas, e.g. indexes {0, 4}
                    ' become "1,5".
                    pdf.Export(wholeDocument, targetPath, String.Join(",", pps.ToArray))
                    Fm印刷インジケータ?.現在値更新(-1)
                Next

                Catch ex As Exception
                    ' A file that cannot be written ends the export with a message; the folder is not opened.
                    MsgBox("PDFファイルの出力に失敗しました" & vbCrLf & vbCrLf & ex.Message)
                    Exit Sub
                Finally
                    ' Closes the progress window whether the export finished, was cancelled or
                    ' failed.
                    Fm印刷インジケータ?.Close()
                End Try

                '【ここから】 ''''''''''''''''''''''''''''''''
                If IsPrintCancel Then
                    ' The flag is cleared here so the next export starts uncancelled; after a
                    ' cancel the folder is not opened.
                    IsPrintCancel = False
                    Exit Sub
                End If
                '【ここまで】 ''''''''''''''''''''''''''''''''


                Process.Start("explorer.exe", "/n," & fbd.SelectedPath)

            End Using

        End Using
    End Sub

End Class
