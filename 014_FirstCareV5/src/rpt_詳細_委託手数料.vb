' Builds this report, optionally starting each grh事業所 group on a new page.
Imports GrapeCity.ActiveReports

''' <summary>
''' 委託手数料詳細レポートです
''' </summary>
Partial Public Class rpt_詳細_委託手数料
	Public Sub New(ByVal is包括事業所ごと改ページ As Boolean)
		InitializeComponent()
		If is包括事業所ごと改ページ Then
			' Without this, the layout keeps the section's designer setting for NewPage.
			Me.grh事業所.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
		End If

	End Sub
End Class
