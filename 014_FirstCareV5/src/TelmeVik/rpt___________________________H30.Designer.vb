Imports FirstCareV5
Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_基本情報_H30
    Inherits GrapeCity.ActiveReports.SectionReport


    Public Sub New()
        InitializeComponent()
    End Sub
End Class
