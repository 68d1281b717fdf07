' Print preview form around an ActiveReports viewer that rebuilds the viewer toolbar with its own
' print, PDF, FAX and RPX items, applies per-user view settings when opening and writes them back
' when closing. Both constructors run InitializeFields first to grab the stock toolbar items by
' index, then Viewer設定 clears the toolbar and re-adds those items around new custom buttons;
' setting FAX送信Enabled runs Viewer設定 again. Custom buttons carry an integer id in Tag: 100 and 103
' call the replaceable ExportPdf and SendFax delegates at once, while 101 and 102 store the id in
' EventId and start Timer so TimerEventProcessor prints all pages or just the current one.
Option Explicit On
Option Strict Off

Imports GrapeCity.ActiveReports

Public Class d印刷プレビュー_base
    Private m印刷ドキュメント名 As String
    ''' <summary>
    ''' Holds the orientation passed to the constructor or set through 印刷方向.
    ''' </summary>
    Private mLandscape As AR_en.印刷_方向
    Public Property 印刷ドキュメント名 As String
        Get
            Return m印刷ドキュメント名
        End Get
        Set(value As String)
            m印刷ドキュメント名 = value
        End Set
    End Property
    Public Property 印刷方向 As AR_en.印刷_方向
        Get
            Return mLandscape
        End Get
        Set(value As AR_en.印刷_方向)
            mLandscape = value
        End Set
    End Property
    ''' <summary>
    ''' Designer title captured in InitializeFields, restored when FAX mode is switched off.
    ''' </summary>
    Private mDefaultTitle As String
    Private mFAX送信Enabled As Boolean
    Public Property FAX送信Enabled As Boolean
        Get
            Return mFAX送信Enabled
        End Get
        Set
            ' Switching FAX mode changes the title and rebuilds the whole toolbar, because the
            ' button order differs between the two modes.
            mFAX送信Enabled = Value
            If mFAX送信Enabled Then
                Me.Text = "FAX送信プレビュー"
            Else
                Me.Text = mDefaultTitle
            End If
            Viewer設定()
        End Set
    End Property
    Public Sub New()
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        InitializeFields()

        ' Timer stays off until a print button starts it; its tick performs the actual printing.
        Me.Timer.Enabled = False

        ' Called before Viewer設定 reads the personal view settings.
        c印刷_個人設定.設定ファイルの存在確認()

        Viewer設定()

        ' Default PDF action; callers may assign their own handler to ExportPdf instead.
        ExportPdf = AddressOf ExportPdfFromPreview

    End Sub
    Public Sub New(Landscape As AR_en.印刷_方向, 印刷ドキュメント名 As String, Optional 印刷関連_定義 As c印刷関連_定義 = Nothing)
        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        InitializeFields()
        c印刷_個人設定.設定ファイルの存在確認()

        ' Shared definition that the print timer reads for the copy count; passing Nothing here
        ' replaces any earlier definition.
        c印刷_共通設定.印刷関連_定義 = 印刷関連_定義
        Me.m印刷ドキュメント名 = 印刷ドキュメント名
        mLandscape = Landscape

        If Landscape = AR_en.印刷_方向.よこ Then
            ' Width is clamped between a minimum and a cap: on a 1920-pixel screen landscape gives
            ' Max(1010, Min(1200, 1820)) = 1200, on a 1024-pixel screen Max(1010, 924) = 1010, so
            ' the minimum wins even if it exceeds the screen.
            Me.Width = Math.Max(810 + 200, Math.Min(1200, My.Computer.Screen.Bounds.Width - 100))
        Else
            Me.Width = Math.Max(537 + 193, Math.Min(900, My.Computer.Screen.Bounds.Width - 100))
        End If
        ' Takes the larger of the working-area height and screen height minus 100, e.g. working
        ' area 1040 on a 1080 screen gives Max(1040, 980) = 1040.
        Me.Height = Math.Max(System.Windows.Forms.Screen.GetWorkingArea(Me).Height, My.Computer.Screen.Bounds.Height - 100)

        InitPrintInfo(Viewer.Document, Landscape, "")

        ' Manual start position is required for the Top and Left values below to take effect.
        Me.StartPosition = Windows.Forms.FormStartPosition.Manual
        Me.Top = 0
        Me.Left = 0

        Viewer設定()
        ExportPdf = AddressOf ExportPdfFromPreview
    End Sub

    ''' <summary>
    ''' Writes paper size and orientation straight to the document's printer, independent of
    ''' mLandscape; defaults to A4 landscape.
    ''' </summary>
    Public Sub 用紙設定(Optional 用紙サイズ As Drawing.Printing.PaperKind = Drawing.Printing.PaperKind.A4,
                                Optional Landscape As Boolean = True)

        Viewer.Document.Printer.PaperKind = 用紙サイズ
        Viewer.Document.Printer.Landscape = Landscape
    End Sub

    Private btnPrint As ToolStripButton
    Private btnCopy As ToolStripButton
    Private btnSearch As ToolStripButton
    Private btnPageSingle As ToolStripButton
    Private btnPageMulti As ToolStripDropDownButton
    Private btnPageContinuos As ToolStripButton
    Private btnZoomDown As ToolStripButton
    Private btnZoomUp As ToolStripButton
    Private cboZoom As ToolStripComboBox
    Private btnPrev As ToolStripButton
    Private btnNext As ToolStripButton
    Private txtPageNumber As ToolStripTextBox
    ''' <summary>
    ''' Keeps references to stock toolbar items by fixed index so they survive the Clear in
    ''' Viewer設定; must run before it. If the viewer's toolbar holds a different item type at one of
    ''' these indexes, the CType throws.
    ''' </summary>
    Private Sub InitializeFields()
        ' Read here, before FAX送信Enabled can ever change the title.
        mDefaultTitle = Me.Text

        Me.btnPrint = CType(Me.Viewer.Toolbar.ToolStrip.Items(2), ToolStripButton)
        Me.btnCopy = CType(Me.Viewer.Toolbar.ToolStrip.Items(5), ToolStripButton)
        Me.btnSearch = CType(Me.Viewer.Toolbar.ToolStrip.Items(6), ToolStripButton)

        Me.btnZoomDown = CType(Me.Viewer.Toolbar.ToolStrip.Items(8), ToolStripButton)
        Me.btnZoomUp = CType(Me.Viewer.Toolbar.ToolStrip.Items(9), ToolStripButton)
        Me.cboZoom = CType(Me.Viewer.Toolbar.ToolStrip.Items(10), ToolStripComboBox)

        Me.btnPageSingle = CType(Me.Viewer.Toolbar.ToolStrip.Items(15), ToolStripButton)
        Me.btnPageContinuos = CType(Me.Viewer.Toolbar.ToolStrip.Items(16), ToolStripButton)
        Me.btnPageMulti = CType(Me.Viewer.Toolbar.ToolStrip.Items(17), ToolStripDropDownButton)

        Me.btnPrev = CType(Me.Viewer.Toolbar.ToolStrip.Items(20), ToolStripButton)
        Me.txtPageNumber = CType(Me.Viewer.Toolbar.ToolStrip.Items(21), ToolStripTextBox)
        Me.btnNext = CType(Me.Viewer.Toolbar.ToolStrip.Items(22), ToolStripButton)
    End Sub

    ''' <summary>
    ''' View type: the continuous flag wins; otherwise rows and columns both above zero give a
    ''' multi-page grid (e.g. 2 and 3 show six pages), and anything else falls back to continuous.
    ''' Zoom is applied only when the stored value is above zero.
    ''' </summary>
    Private Sub Viewer設定()
        If c印刷_個人設定.印刷_プレビュー_連続ページ Then
            Me.Viewer.ReportViewer.ViewType = GrapeCity.Viewer.Common.Model.ViewType.Continuous
        Else
            If c印刷_個人設定.印刷_プレビュー_複数_行 > 0 AndAlso c印刷_個人設定.印刷_プレビュー_複数_列 > 0 Then
                Me.Viewer.ReportViewer.ViewType = GrapeCity.Viewer.Common.Model.ViewType.MultiPage
                Me.Viewer.ReportViewer.MultiplePageRows = c印刷_個人設定.印刷_プレビュー_複数_行
                Me.Viewer.ReportViewer.MultiplePageCols = c印刷_個人設定.印刷_プレビュー_複数_列
            Else
                Me.Viewer.ReportViewer.ViewType = GrapeCity.Viewer.Common.Model.ViewType.Continuous
            End If
        End If

        If c印刷_個人設定.印刷_プレビュー倍率 > 0 Then
            Me.Viewer.ReportViewer.Zoom = c印刷_個人設定.印刷_プレビュー倍率
        End If

        ' Removes everything, including buttons created by an earlier call; only the references
        ' captured in InitializeFields and the designer buttons are added back.
        Me.Viewer.Toolbar.ToolStrip.Items.Clear()

        Dim btnPDFFAX As ToolStripButton
        ' Ids 100 to 103 select the action in CustomToolButton_Click; id 100 is the PDF export
        ' despite its variable name. All borrow the stock print icon.
        Dim btnAllPrint = CreateCustomToolButton(100, "PDF", btnPrint.Image)
        Dim btnAllPrint2 = CreateCustomToolButton(101, "全ページ印刷", btnPrint.Image)
        Dim btnPartialPrint = CreateCustomToolButton(102, "当ページのみ印刷", btnPrint.Image)
        btnPDFFAX = CreateCustomToolButton(103, "FAX送信確認", btnPrint.Image)

        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)
        ' In FAX mode the FAX button comes first and both print buttons move behind the zoom
        ' controls; otherwise all-page print comes first and current-page print follows the page
        ' navigation.
        If FAX送信Enabled Then
            Me.Viewer.Toolbar.ToolStrip.Items.Add(btnPDFFAX)
        Else
            Me.Viewer.Toolbar.ToolStrip.Items.Add(btnAllPrint2)
        End If

        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)

        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnPrev)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnNext)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(txtPageNumber)

        If Not FAX送信Enabled Then
            Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)
            Me.Viewer.Toolbar.ToolStrip.Items.Add(btnPartialPrint)
        End If

        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator())

        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnZoomDown)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnZoomUp)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(cboZoom)

        If FAX送信Enabled Then
            Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)
            Me.Viewer.Toolbar.ToolStrip.Items.Add(btnAllPrint2)
            Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)
            Me.Viewer.Toolbar.ToolStrip.Items.Add(btnPartialPrint)
        End If

        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)


        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnAllPrint)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)

        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnCopy)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)


        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnSearch)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)

        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnPageSingle)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnPageMulti)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(btnPageContinuos)

        Me.Viewer.Toolbar.ToolStrip.Items.Add(New System.Windows.Forms.ToolStripSeparator)
        ' Designer-created export and RPX buttons are always appended last.
        Me.Viewer.Toolbar.ToolStrip.Items.Add(BtnPDF出力)
        Me.Viewer.Toolbar.ToolStrip.Items.Add(BtnRPX出力)
    End Sub

    ''' <summary>
    ''' Every custom button shares one click handler and is told apart only by the id stored in Tag.
    ''' </summary>
    Private Function CreateCustomToolButton(id As Integer, text As String, image As Image) As ToolStripButton
        Dim btn As New ToolStripButton
        btn.Text = text
        btn.Image = image
        btn.Tag = id
        AddHandler btn.Click, AddressOf CustomToolButton_Click
        Return btn
    End Function

    ''' <summary>
    ''' Stores the current view for the next Viewer設定. Any view that is not multi-page saves a 1×1
    ''' grid, so closing in single-page view reopens as a 1×1 multi-page view, since the continuous
    ''' flag is then False.
    ''' </summary>
    Private Sub d印刷プレビュー_base_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        c印刷_個人設定.印刷_プレビュー倍率 = Me.Viewer.ReportViewer.Zoom
        If Me.Viewer.ReportViewer.ViewType = GrapeCity.Viewer.Common.Model.ViewType.MultiPage Then
            c印刷_個人設定.印刷_プレビュー_複数_列 = Me.Viewer.ReportViewer.MultiplePageCols
            c印刷_個人設定.印刷_プレビュー_複数_行 = Me.Viewer.ReportViewer.MultiplePageRows
        Else
            c印刷_個人設定.印刷_プレビュー_複数_列 = 1
            c印刷_個人設定.印刷_プレビュー_複数_行 = 1
        End If
        If Me.Viewer.ReportViewer.ViewType = GrapeCity.Viewer.Common.Model.ViewType.Continuous Then
            c印刷_個人設定.印刷_プレビュー_連続ページ = True
        Else
            c印刷_個人設定.印刷_プレビュー_連続ページ = False
        End If
    End Sub

    ''' <summary>
    ''' Ids 100 and 103 run their delegates synchronously and do nothing when unset; 101 and 102 are
    ''' deferred to the timer tick. Other ids are ignored.
    ''' </summary>
    Private Sub CustomToolButton_Click(sender As Object, e As EventArgs)
        Dim btn = CType(sender, ToolStripButton)
        Dim id = CInt(btn.Tag)
        If id = 100 Then
            If ExportPdf IsNot Nothing Then
                ExportPdf(Viewer.Document)
            End If
        ElseIf id = 103 Then
            If SendFax IsNot Nothing Then
                SendFax(Viewer.Document)
            End If
        End If
        If id = 101 Then
            EventId = 101
            Timer.Start()
        End If
        If id = 102 Then
            EventId = 102
            Timer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Public delegates; SendFax gets no default here, so the FAX button does nothing until a
    ''' caller assigns it.
    ''' </summary>
    Public ExportPdf As Action(Of GrapeCity.ActiveReports.Document.SectionDocument)
    Public SendFax As Action(Of GrapeCity.ActiveReports.Document.SectionDocument)
    ''' <summary>
    ''' Opens the save dialog in the last used PDF folder and stores the new folder only when the
    ''' user confirms; export errors are reported in a message box. The default file name is the
    ''' document name plus ".pdf".
    ''' </summary>
    Private Sub ExportPdfFromPreview(document As GrapeCity.ActiveReports.Document.SectionDocument)
        Using sfd As New SaveFileDialog()
            Using pdfExport As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport

                If c印刷_個人設定.印刷_前回PDF格納フォルダ <> "" Then
                    sfd.InitialDirectory = c印刷_個人設定.印刷_前回PDF格納フォルダ
                End If

                sfd.Filter = "PDFファイル(*.pdf)|*.pdf"
                sfd.FileName = m印刷ドキュメント名 & ".pdf"

                If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    c印刷_個人設定.印刷_前回PDF格納フォルダ = IO.Path.GetDirectoryName(sfd.FileName)

                    Try
                        pdfExport.Export(document, sfd.FileName)
                    Catch ex As Exception
                        MsgBox("PDFファイルの出力に失敗しました" & vbCrLf & vbCrLf & ex.Message)
                    End Try

                End If
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' PDF出力
    ''' </summary>

    Private Sub BtnPDF出力_Click(sender As Object, e As EventArgs) Handles BtnPDF出力.Click
        ' Unlike ExportPdfFromPreview this neither starts in nor remembers the last folder, and
        ' its Try also covers the dialog itself.
        Using sfd As New SaveFileDialog()
            Using pdfExport As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
                Try
                    sfd.Filter = "PDFファイル(*.pdf)|*.pdf"
                    sfd.FileName = m印刷ドキュメント名 & ".pdf"

                    If sfd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        pdfExport.Export(Viewer.Document, sfd.FileName)
                    End If
                Catch ex As Exception
                    MsgBox("PDFファイルの出力に失敗しました" & vbCrLf & vbCrLf & ex.Message)
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' RPX出力
    ''' </summary>

    Private Sub BtnRPX出力_Click(sender As Object, e As EventArgs) Handles BtnRPX出力.Click

        Dim thisAssembly As Reflection.Assembly
        Dim resourceNames() As String

        Dim rpt As New GrapeCity.ActiveReports.SectionReport

        thisAssembly = System.Reflection.Assembly.GetExecutingAssembly()
        resourceNames = thisAssembly.GetManifestResourceNames()

        Dim DLG As New OpenFileDialog
        DLG.Filter = "RPX Files (*.rpx)|*.rpx"
        DLG.DefaultExt = "rpx"
        ' On confirmation the current pages are cleared, the chosen layout is loaded with external
        ' entity resolution turned off, and the report's document is attached to the viewer before
        ' Run so the generated pages appear in it.
        If DLG.ShowDialog() = DialogResult.OK Then
            Viewer.Document.Pages.Clear()
            Dim reader As New Xml.XmlTextReader(DLG.FileName)
            reader.XmlResolver = Nothing
            rpt.LoadLayout(reader)
            Viewer.Document = rpt.Document
            rpt.Run()

        End If

    End Sub
    Private Delegate Sub del_帳票セット(ByRef rpt As GrapeCity.ActiveReports.SectionReport)
    ''' <summary>
    ''' Points the viewer at the report's document, then disposes the report object.
    ''' </summary>
    Sub 帳票セット(ByRef rpt As GrapeCity.ActiveReports.SectionReport)
        Viewer.Document = rpt.Document
        rpt.Dispose()
    End Sub
    Private 非同期 As del_帳票セット = AddressOf 帳票セット
    ''' <summary>
    ''' Invoking the delegate directly runs 帳票セット on the calling thread.
    ''' </summary>
    Sub 非同期_帳票セット(ByRef rpt As GrapeCity.ActiveReports.SectionReport)
        非同期(rpt)
    End Sub


    ''' <summary>
    ''' Keeps the viewer filling the form, leaving 30 pixels of width and 45 of height for the
    ''' frame.
    ''' </summary>
    Private Sub d印刷プレビュー_base_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Me.Viewer.Width = Me.Width - 30
        Me.Viewer.Height = Me.Height - 45
    End Sub

    ''' <summary>
    ''' Last print action requested by a custom button (101 or 102); it is not reset after printing.
    ''' </summary>
    Dim EventId As Integer = 0

    Private Sub TimerEventProcessor(ByVal myObject As Object, ByVal myEventArgs As EventArgs) Handles Timer.Tick
        Try
            ' Stopping first makes each timer start print exactly once.
            Timer.Stop()
            If EventId = 101 Then
                With Me.Viewer.Document
                    .Name = m印刷ドキュメント名
                    ' 印刷関連_定義 is shared and set by the constructor; when none was given, its
                    ' getter makes a default definition (one copy).
                    .Printer.PrinterSettings.Copies = c印刷_共通設定.印刷関連_定義.印刷_部数
                    .Print(True, False, False)
                End With
            End If
            If EventId = 102 Then
                '当ページのみ
                With Me.Viewer
                    ' Builds a one-page document from the viewer's current page; CurrentPage is
                    ' 1-based, so page 3 maps to Pages(2).
                    Dim doc As New GrapeCity.ActiveReports.Document.SectionDocument()

                    doc.Name = m印刷ドキュメント名
                    doc.Printer.PrinterSettings.Copies = c印刷_共通設定.印刷関連_定義.印刷_部数

                    doc.Pages.Add(.Document.Pages(.ReportViewer.CurrentPage - 1))
                    doc.Print(True, False, False)
                End With
            End If


        Catch ex As Exception

            ' Any printing error is shown with its stack trace instead of leaving the handler.
            MsgBox(ex.Message & ex.StackTrace)
        End Try


    End Sub

End Class
