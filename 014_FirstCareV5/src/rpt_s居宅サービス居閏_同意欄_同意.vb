' Builds the consent report, filling its text box from the optional consent text when constructed.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rpt_s居宅サービス居閏_同意欄_同意


    Public Sub New(Optional ByVal 同意欄文書 As String = "")
        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Dim a同意文 As String() = m印刷処理.MakeSentence(同意欄文書, 20, vbNewLine, False)
        ' Resizes to exactly three elements, so indexes 1 and 2 always exist; any further lines
        ' are dropped.
        ReDim Preserve a同意文(2)
        txt同意文書_T1.Text = a同意文(1) & vbNewLine & a同意文(2)

    End Sub

End Class
