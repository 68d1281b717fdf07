' Renders the statement through a subreport chosen by billing month, then shifts the page margins
' by the A4 portrait offsets from the initial settings.
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class rpt訪問看護療養費明細書Base

    Private 初期値情報 As cデータ_登録_初期値情報
    Private Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal arg請求データ As cデータ_医療_保険請求, ByVal arg初期値情報 As cデータ_登録_初期値情報, ByVal arg印刷オプション As c画面_請求_医療保険請求_印刷オプション)
        Me.InitializeComponent()
        Dim b請求データ As cデータ_医療_様式四_出力用 = New cデータ_医療_様式四_出力用(arg請求データ, mCashManager.m初期値情報, arg印刷オプション)
        初期値情報 = arg初期値情報
        ' Months are compared as yyyymm integers, so 202004 or later gets the R02 layout, and
        ' earlier months get no subreport.
        If arg請求データ.出力対象年月 >= 202004 Then
            SubReport1.Report = New rpt訪問看護療養費明細書R02(b請求データ)
        End If

    End Sub


    Private Sub rpt訪問看護療養費明細書_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        '25.02.21 A4縦印刷の上,左マージン指定対応
        Dim v_left As Integer = 0
        Dim v_top As Integer = 0
        'A4縦印刷の左,上マージン位置取得
        v_left = FCLib.mAdo.Null2Int(初期値情報.印刷_A4たて_左位置)
        v_top = FCLib.mAdo.Null2Int(初期値情報.印刷_A4たて_上位置)
        ' Top is added to the existing margin, but left is overwritten; an offset of 0 gives a 1.7
        ' cm left margin.
        PageSettings.Margins.Top += CmToInch(0.4) + CmToInch(v_top)
        PageSettings.Margins.Left = CmToInch(0.7 + 1.0) + CmToInch(v_left)
        PageSettings.Margins.Right = CmToInch(0)
    End Sub

    Private Sub rpt訪問看護療養費明細書_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Detaches the subreport once rendering ends.
        SubReport1.Report = Nothing
    End Sub

End Class
