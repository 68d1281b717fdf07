Imports GrapeCity.ActiveReports

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class rpt訪問看護療養費明細書H26
    Inherits SectionReport

    Dim target請求データ As cデータ_医療_保険請求
    Dim 初期値情報 As cデータ_登録_初期値情報
End Class
