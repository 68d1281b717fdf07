Partial Public Class rpt訪問看護療養費明細書H26
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    ' InitializeComponent of rpt訪問看護療養費明細書H26, written from the field declarations in its designer parts: every declared section and control is created and named and the controls are placed in the detail section; positions, sizes and styles are left at their defaults.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl請求対象年月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt被保険者証_記号番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問看護ステーションの住所及び名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt都道府県番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtステーションコード = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt生年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape31 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt公費負担者番号_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担者番号_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt公費負担医療受給者番号_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担医療受給者番号_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt保険_種類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt保険_単独併用 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt保険_本人家族 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt訪問した住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line35 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line36 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line37 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line38 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt特記 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.circle職務上の理由_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle職務上の理由_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle職務上の理由_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle性別_男 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle性別_女 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_明治 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_大正 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_昭和 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle生年月日_平成 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_10割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_9割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_8割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle給付_7割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt給付割合_その他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line39 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line41 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line42 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line43 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line44 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line45 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line46 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line47 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line48 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label31 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line50 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line51 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line53 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line54 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label45 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label46 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line55 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label48 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label47 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle疾病の有無_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label49 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label50 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle疾病の有無_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle疾病の有無_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label51 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt心身の状態 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt主たる傷病名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line56 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line52 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line57 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line58 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label52 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label53 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label54 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label55 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label56 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt特別指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神特別指示期間 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label57 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label58 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label59 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label60 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label61 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label62 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label63 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label64 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle訪問終了の状況_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle訪問終了の状況_5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt訪問終了の状況_その他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label65 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label66 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label67 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label68 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt訪問開始年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問終了年月日時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt死亡の状況_年月日時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt主治医の属する医療機関の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt主治医の氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.circle死亡の状況_1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label69 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle死亡の状況_2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label70 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle死亡の状況_3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label71 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label72 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label73 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label74 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt死亡の状況_場所_その他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label75 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle死亡の状況_4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle死亡の状況_5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label76 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label77 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line64 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line65 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label78 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label79 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label80 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label81 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label82 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt情報提供療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line66 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line67 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt主治医への直近報告年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line68 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label83 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label84 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line69 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line70 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line71 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line72 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line73 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.LineUnder = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt提供した情報の概要 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt情報提供先の市区町村等の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtターミナルケア療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label85 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label86 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label87 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line74 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line75 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt実日数_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実日数_公費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実日数_公費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label88 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label89 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label90 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label91 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label92 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label93 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label94 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label95 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label96 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label97 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label98 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line76 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label99 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line77 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label100 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label101 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label102 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label103 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label104 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label105 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label106 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line78 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label107 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label108 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt特記事項 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt合計_請求_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt合計_請求_公費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt合計_請求_公費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt負担金額_減額_値 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt負担金額_公費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt負担金額_公費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line79 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt基本療養費ⅠおよびⅡ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line80 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label109 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt精神療養費Ⅰ及びⅢ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label110 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label111 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label112 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label113 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt基本療養費Ⅲ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt管理療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神療養費Ⅳ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label114 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt精神療養費Ⅱ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label115 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label116 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label117 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt備考 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.circle給付割合_その他 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line81 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.circle人工呼吸器 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lbl人工呼吸器 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl気管カニューレ使用 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle気管カニューレ = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lbl真皮を超える褥瘡 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle褥瘡 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt負担金額_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label118 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle負担金額_減額_単位_割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_単位_円 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_状態_免除 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_状態_支払猶予 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle24時間_対応 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle24時間_連絡 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label119 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label120 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label121 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line82 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line83 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line84 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line85 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line86 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line87 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line88 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line89 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line90 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line91 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line92 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line94 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line95 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line93 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line96 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line97 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line98 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line99 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line100 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line101 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl超重症児 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl準超重症児 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle超重症児 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle準超重症児 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label1.Name = "Label1"
        Me.Label2.Name = "Label2"
        Me.Label3.Name = "Label3"
        Me.Label7.Name = "Label7"
        Me.Label8.Name = "Label8"
        Me.Label14.Name = "Label14"
        Me.Label15.Name = "Label15"
        Me.Line3.Name = "Line3"
        Me.lbl請求対象年月.Name = "lbl請求対象年月"
        Me.Line4.Name = "Line4"
        Me.Label23.Name = "Label23"
        Me.Label24.Name = "Label24"
        Me.Label25.Name = "Label25"
        Me.txt被保険者証_記号番号.Name = "txt被保険者証_記号番号"
        Me.txt訪問看護ステーションの住所及び名称.Name = "txt訪問看護ステーションの住所及び名称"
        Me.Label6.Name = "Label6"
        Me.Label9.Name = "Label9"
        Me.Label10.Name = "Label10"
        Me.Label11.Name = "Label11"
        Me.txt都道府県番号.Name = "txt都道府県番号"
        Me.txtステーションコード.Name = "txtステーションコード"
        Me.txt氏名.Name = "txt氏名"
        Me.Label13.Name = "Label13"
        Me.Label18.Name = "Label18"
        Me.Label19.Name = "Label19"
        Me.Label26.Name = "Label26"
        Me.Label27.Name = "Label27"
        Me.Label28.Name = "Label28"
        Me.Label29.Name = "Label29"
        Me.Label30.Name = "Label30"
        Me.Label32.Name = "Label32"
        Me.txt生年月日.Name = "txt生年月日"
        Me.Label33.Name = "Label33"
        Me.TextBox19.Name = "TextBox19"
        Me.Label34.Name = "Label34"
        Me.Label35.Name = "Label35"
        Me.Label37.Name = "Label37"
        Me.Label38.Name = "Label38"
        Me.Label39.Name = "Label39"
        Me.Label40.Name = "Label40"
        Me.Shape31.Name = "Shape31"
        Me.txt公費負担者番号_1.Name = "txt公費負担者番号_1"
        Me.txt公費負担者番号_2.Name = "txt公費負担者番号_2"
        Me.Label16.Name = "Label16"
        Me.txt公費負担医療受給者番号_2.Name = "txt公費負担医療受給者番号_2"
        Me.txt公費負担医療受給者番号_1.Name = "txt公費負担医療受給者番号_1"
        Me.TextBox27.Name = "TextBox27"
        Me.Label41.Name = "Label41"
        Me.Line1.Name = "Line1"
        Me.Line2.Name = "Line2"
        Me.Line5.Name = "Line5"
        Me.Line6.Name = "Line6"
        Me.Line7.Name = "Line7"
        Me.Line8.Name = "Line8"
        Me.Line9.Name = "Line9"
        Me.Line10.Name = "Line10"
        Me.Line11.Name = "Line11"
        Me.txt保険_種類.Name = "txt保険_種類"
        Me.Line12.Name = "Line12"
        Me.Line13.Name = "Line13"
        Me.txt保険_単独併用.Name = "txt保険_単独併用"
        Me.txt保険_本人家族.Name = "txt保険_本人家族"
        Me.Line15.Name = "Line15"
        Me.Line17.Name = "Line17"
        Me.Line18.Name = "Line18"
        Me.Line19.Name = "Line19"
        Me.Line20.Name = "Line20"
        Me.Line21.Name = "Line21"
        Me.Line22.Name = "Line22"
        Me.Line23.Name = "Line23"
        Me.Line24.Name = "Line24"
        Me.Line25.Name = "Line25"
        Me.Shape1.Name = "Shape1"
        Me.Line26.Name = "Line26"
        Me.txt保険者番号.Name = "txt保険者番号"
        Me.Line28.Name = "Line28"
        Me.Line29.Name = "Line29"
        Me.Line27.Name = "Line27"
        Me.Line30.Name = "Line30"
        Me.Line31.Name = "Line31"
        Me.Line32.Name = "Line32"
        Me.txt訪問した住所.Name = "txt訪問した住所"
        Me.Line33.Name = "Line33"
        Me.Line34.Name = "Line34"
        Me.Line35.Name = "Line35"
        Me.Line36.Name = "Line36"
        Me.Line37.Name = "Line37"
        Me.Line38.Name = "Line38"
        Me.txt特記.Name = "txt特記"
        Me.circle職務上の理由_1.Name = "circle職務上の理由_1"
        Me.circle職務上の理由_2.Name = "circle職務上の理由_2"
        Me.circle職務上の理由_3.Name = "circle職務上の理由_3"
        Me.circle性別_男.Name = "circle性別_男"
        Me.circle性別_女.Name = "circle性別_女"
        Me.circle生年月日_明治.Name = "circle生年月日_明治"
        Me.circle生年月日_大正.Name = "circle生年月日_大正"
        Me.circle生年月日_昭和.Name = "circle生年月日_昭和"
        Me.circle生年月日_平成.Name = "circle生年月日_平成"
        Me.circle給付_10割.Name = "circle給付_10割"
        Me.circle給付_9割.Name = "circle給付_9割"
        Me.circle給付_8割.Name = "circle給付_8割"
        Me.circle給付_7割.Name = "circle給付_7割"
        Me.txt給付割合_その他.Name = "txt給付割合_その他"
        Me.Line14.Name = "Line14"
        Me.Line16.Name = "Line16"
        Me.Line39.Name = "Line39"
        Me.Line40.Name = "Line40"
        Me.Line41.Name = "Line41"
        Me.Label4.Name = "Label4"
        Me.Line42.Name = "Line42"
        Me.Line43.Name = "Line43"
        Me.Line44.Name = "Line44"
        Me.Label5.Name = "Label5"
        Me.Label12.Name = "Label12"
        Me.Line45.Name = "Line45"
        Me.Line46.Name = "Line46"
        Me.Line47.Name = "Line47"
        Me.Label17.Name = "Label17"
        Me.Line48.Name = "Line48"
        Me.Label31.Name = "Label31"
        Me.Line49.Name = "Line49"
        Me.Line50.Name = "Line50"
        Me.Label36.Name = "Label36"
        Me.Label42.Name = "Label42"
        Me.Label43.Name = "Label43"
        Me.Label44.Name = "Label44"
        Me.Line51.Name = "Line51"
        Me.Line53.Name = "Line53"
        Me.Line54.Name = "Line54"
        Me.Label45.Name = "Label45"
        Me.Label46.Name = "Label46"
        Me.Line55.Name = "Line55"
        Me.Label48.Name = "Label48"
        Me.Label47.Name = "Label47"
        Me.circle疾病の有無_1.Name = "circle疾病の有無_1"
        Me.Label49.Name = "Label49"
        Me.Label50.Name = "Label50"
        Me.circle疾病の有無_2.Name = "circle疾病の有無_2"
        Me.circle疾病の有無_3.Name = "circle疾病の有無_3"
        Me.Label51.Name = "Label51"
        Me.txt心身の状態.Name = "txt心身の状態"
        Me.txt主たる傷病名.Name = "txt主たる傷病名"
        Me.Line56.Name = "Line56"
        Me.Line52.Name = "Line52"
        Me.Line57.Name = "Line57"
        Me.Line58.Name = "Line58"
        Me.Label52.Name = "Label52"
        Me.Label53.Name = "Label53"
        Me.Label54.Name = "Label54"
        Me.Label55.Name = "Label55"
        Me.Label56.Name = "Label56"
        Me.txt指示期間.Name = "txt指示期間"
        Me.txt特別指示期間.Name = "txt特別指示期間"
        Me.txt精神指示期間.Name = "txt精神指示期間"
        Me.txt精神特別指示期間.Name = "txt精神特別指示期間"
        Me.Label57.Name = "Label57"
        Me.Label58.Name = "Label58"
        Me.Label59.Name = "Label59"
        Me.Label60.Name = "Label60"
        Me.Label61.Name = "Label61"
        Me.Label62.Name = "Label62"
        Me.Label63.Name = "Label63"
        Me.Label64.Name = "Label64"
        Me.circle訪問終了の状況_1.Name = "circle訪問終了の状況_1"
        Me.circle訪問終了の状況_2.Name = "circle訪問終了の状況_2"
        Me.circle訪問終了の状況_3.Name = "circle訪問終了の状況_3"
        Me.circle訪問終了の状況_4.Name = "circle訪問終了の状況_4"
        Me.circle訪問終了の状況_5.Name = "circle訪問終了の状況_5"
        Me.txt訪問終了の状況_その他.Name = "txt訪問終了の状況_その他"
        Me.Label65.Name = "Label65"
        Me.Label66.Name = "Label66"
        Me.Line59.Name = "Line59"
        Me.Label67.Name = "Label67"
        Me.Label68.Name = "Label68"
        Me.txt訪問開始年月日.Name = "txt訪問開始年月日"
        Me.txt訪問終了年月日時刻.Name = "txt訪問終了年月日時刻"
        Me.txt死亡の状況_年月日時刻.Name = "txt死亡の状況_年月日時刻"
        Me.txt主治医の属する医療機関の名称.Name = "txt主治医の属する医療機関の名称"
        Me.txt主治医の氏名.Name = "txt主治医の氏名"
        Me.circle死亡の状況_1.Name = "circle死亡の状況_1"
        Me.Label69.Name = "Label69"
        Me.circle死亡の状況_2.Name = "circle死亡の状況_2"
        Me.Label70.Name = "Label70"
        Me.circle死亡の状況_3.Name = "circle死亡の状況_3"
        Me.Label71.Name = "Label71"
        Me.Label72.Name = "Label72"
        Me.Label73.Name = "Label73"
        Me.Label74.Name = "Label74"
        Me.txt死亡の状況_場所_その他.Name = "txt死亡の状況_場所_その他"
        Me.Label75.Name = "Label75"
        Me.circle死亡の状況_4.Name = "circle死亡の状況_4"
        Me.circle死亡の状況_5.Name = "circle死亡の状況_5"
        Me.Line60.Name = "Line60"
        Me.Label76.Name = "Label76"
        Me.Line61.Name = "Line61"
        Me.Line62.Name = "Line62"
        Me.Label77.Name = "Label77"
        Me.Line63.Name = "Line63"
        Me.Line64.Name = "Line64"
        Me.Line65.Name = "Line65"
        Me.Label78.Name = "Label78"
        Me.Label79.Name = "Label79"
        Me.Label80.Name = "Label80"
        Me.Label81.Name = "Label81"
        Me.Label82.Name = "Label82"
        Me.txt情報提供療養費.Name = "txt情報提供療養費"
        Me.Line66.Name = "Line66"
        Me.Line67.Name = "Line67"
        Me.txt主治医への直近報告年月日.Name = "txt主治医への直近報告年月日"
        Me.Line68.Name = "Line68"
        Me.Label83.Name = "Label83"
        Me.Label84.Name = "Label84"
        Me.Line69.Name = "Line69"
        Me.Line70.Name = "Line70"
        Me.Line71.Name = "Line71"
        Me.Line72.Name = "Line72"
        Me.Line73.Name = "Line73"
        Me.LineUnder.Name = "LineUnder"
        Me.txt提供した情報の概要.Name = "txt提供した情報の概要"
        Me.txt情報提供先の市区町村等の名称.Name = "txt情報提供先の市区町村等の名称"
        Me.txtターミナルケア療養費.Name = "txtターミナルケア療養費"
        Me.Label85.Name = "Label85"
        Me.Label86.Name = "Label86"
        Me.Label87.Name = "Label87"
        Me.Line74.Name = "Line74"
        Me.Line75.Name = "Line75"
        Me.txt実日数_保険.Name = "txt実日数_保険"
        Me.txt実日数_公費1.Name = "txt実日数_公費1"
        Me.txt実日数_公費2.Name = "txt実日数_公費2"
        Me.Label88.Name = "Label88"
        Me.Label89.Name = "Label89"
        Me.Label90.Name = "Label90"
        Me.Label91.Name = "Label91"
        Me.Label92.Name = "Label92"
        Me.Label93.Name = "Label93"
        Me.Label94.Name = "Label94"
        Me.Label95.Name = "Label95"
        Me.Label96.Name = "Label96"
        Me.Label97.Name = "Label97"
        Me.Label98.Name = "Label98"
        Me.Line76.Name = "Line76"
        Me.Label99.Name = "Label99"
        Me.Line77.Name = "Line77"
        Me.Label100.Name = "Label100"
        Me.Label101.Name = "Label101"
        Me.Label102.Name = "Label102"
        Me.Label103.Name = "Label103"
        Me.Label104.Name = "Label104"
        Me.Label105.Name = "Label105"
        Me.Label106.Name = "Label106"
        Me.Line78.Name = "Line78"
        Me.Label107.Name = "Label107"
        Me.Label108.Name = "Label108"
        Me.txt特記事項.Name = "txt特記事項"
        Me.txt合計_請求_保険.Name = "txt合計_請求_保険"
        Me.txt合計_請求_公費1.Name = "txt合計_請求_公費1"
        Me.txt合計_請求_公費2.Name = "txt合計_請求_公費2"
        Me.txt負担金額_減額_値.Name = "txt負担金額_減額_値"
        Me.txt負担金額_公費1.Name = "txt負担金額_公費1"
        Me.txt負担金額_公費2.Name = "txt負担金額_公費2"
        Me.Line79.Name = "Line79"
        Me.txt基本療養費ⅠおよびⅡ.Name = "txt基本療養費ⅠおよびⅡ"
        Me.Line80.Name = "Line80"
        Me.Label109.Name = "Label109"
        Me.txt精神療養費Ⅰ及びⅢ.Name = "txt精神療養費Ⅰ及びⅢ"
        Me.Label110.Name = "Label110"
        Me.Label111.Name = "Label111"
        Me.Label112.Name = "Label112"
        Me.Label113.Name = "Label113"
        Me.txt基本療養費Ⅲ.Name = "txt基本療養費Ⅲ"
        Me.txt管理療養費.Name = "txt管理療養費"
        Me.txt精神療養費Ⅳ.Name = "txt精神療養費Ⅳ"
        Me.Label114.Name = "Label114"
        Me.txt精神療養費Ⅱ.Name = "txt精神療養費Ⅱ"
        Me.Label115.Name = "Label115"
        Me.Label116.Name = "Label116"
        Me.Label117.Name = "Label117"
        Me.txt備考.Name = "txt備考"
        Me.SubReport1.Name = "SubReport1"
        Me.circle給付割合_その他.Name = "circle給付割合_その他"
        Me.Line81.Name = "Line81"
        Me.circle人工呼吸器.Name = "circle人工呼吸器"
        Me.lbl人工呼吸器.Name = "lbl人工呼吸器"
        Me.lbl気管カニューレ使用.Name = "lbl気管カニューレ使用"
        Me.circle気管カニューレ.Name = "circle気管カニューレ"
        Me.lbl真皮を超える褥瘡.Name = "lbl真皮を超える褥瘡"
        Me.circle褥瘡.Name = "circle褥瘡"
        Me.txt負担金額_保険.Name = "txt負担金額_保険"
        Me.Label118.Name = "Label118"
        Me.circle負担金額_減額_単位_割.Name = "circle負担金額_減額_単位_割"
        Me.circle負担金額_減額_単位_円.Name = "circle負担金額_減額_単位_円"
        Me.circle負担金額_減額_状態_免除.Name = "circle負担金額_減額_状態_免除"
        Me.circle負担金額_減額_状態_支払猶予.Name = "circle負担金額_減額_状態_支払猶予"
        Me.circle24時間_対応.Name = "circle24時間_対応"
        Me.circle24時間_連絡.Name = "circle24時間_連絡"
        Me.Label119.Name = "Label119"
        Me.Label120.Name = "Label120"
        Me.Label121.Name = "Label121"
        Me.Line82.Name = "Line82"
        Me.Line83.Name = "Line83"
        Me.Line84.Name = "Line84"
        Me.Line85.Name = "Line85"
        Me.Line86.Name = "Line86"
        Me.Line87.Name = "Line87"
        Me.Line88.Name = "Line88"
        Me.Line89.Name = "Line89"
        Me.Line90.Name = "Line90"
        Me.Line91.Name = "Line91"
        Me.Line92.Name = "Line92"
        Me.Line94.Name = "Line94"
        Me.Line95.Name = "Line95"
        Me.Line93.Name = "Line93"
        Me.Line96.Name = "Line96"
        Me.Line97.Name = "Line97"
        Me.Line98.Name = "Line98"
        Me.Line99.Name = "Line99"
        Me.Line100.Name = "Line100"
        Me.Line101.Name = "Line101"
        Me.lbl超重症児.Name = "lbl超重症児"
        Me.lbl準超重症児.Name = "lbl準超重症児"
        Me.circle超重症児.Name = "circle超重症児"
        Me.circle準超重症児.Name = "circle準超重症児"
        Me.Detail.Name = "Detail"
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {
            Me.Label1,
            Me.Label2,
            Me.Label3,
            Me.Label7,
            Me.Label8,
            Me.Label14,
            Me.Label15,
            Me.Line3,
            Me.lbl請求対象年月,
            Me.Line4,
            Me.Label23,
            Me.Label24,
            Me.Label25,
            Me.txt被保険者証_記号番号,
            Me.txt訪問看護ステーションの住所及び名称,
            Me.Label6,
            Me.Label9,
            Me.Label10,
            Me.Label11,
            Me.txt都道府県番号,
            Me.txtステーションコード,
            Me.txt氏名,
            Me.Label13,
            Me.Label18,
            Me.Label19,
            Me.Label26,
            Me.Label27,
            Me.Label28,
            Me.Label29,
            Me.Label30,
            Me.Label32,
            Me.txt生年月日,
            Me.Label33,
            Me.TextBox19,
            Me.Label34,
            Me.Label35,
            Me.Label37,
            Me.Label38,
            Me.Label39,
            Me.Label40,
            Me.Shape31,
            Me.txt公費負担者番号_1,
            Me.txt公費負担者番号_2,
            Me.Label16,
            Me.txt公費負担医療受給者番号_2,
            Me.txt公費負担医療受給者番号_1,
            Me.TextBox27,
            Me.Label41,
            Me.Line1,
            Me.Line2,
            Me.Line5,
            Me.Line6,
            Me.Line7,
            Me.Line8,
            Me.Line9,
            Me.Line10,
            Me.Line11,
            Me.txt保険_種類,
            Me.Line12,
            Me.Line13,
            Me.txt保険_単独併用,
            Me.txt保険_本人家族,
            Me.Line15,
            Me.Line17,
            Me.Line18,
            Me.Line19,
            Me.Line20,
            Me.Line21,
            Me.Line22,
            Me.Line23,
            Me.Line24,
            Me.Line25,
            Me.Shape1,
            Me.Line26,
            Me.txt保険者番号,
            Me.Line28,
            Me.Line29,
            Me.Line27,
            Me.Line30,
            Me.Line31,
            Me.Line32,
            Me.txt訪問した住所,
            Me.Line33,
            Me.Line34,
            Me.Line35,
            Me.Line36,
            Me.Line37,
            Me.Line38,
            Me.txt特記,
            Me.circle職務上の理由_1,
            Me.circle職務上の理由_2,
            Me.circle職務上の理由_3,
            Me.circle性別_男,
            Me.circle性別_女,
            Me.circle生年月日_明治,
            Me.circle生年月日_大正,
            Me.circle生年月日_昭和,
            Me.circle生年月日_平成,
            Me.circle給付_10割,
            Me.circle給付_9割,
            Me.circle給付_8割,
            Me.circle給付_7割,
            Me.txt給付割合_その他,
            Me.Line14,
            Me.Line16,
            Me.Line39,
            Me.Line40,
            Me.Line41,
            Me.Label4,
            Me.Line42,
            Me.Line43,
            Me.Line44,
            Me.Label5,
            Me.Label12,
            Me.Line45,
            Me.Line46,
            Me.Line47,
            Me.Label17,
            Me.Line48,
            Me.Label31,
            Me.Line49,
            Me.Line50,
            Me.Label36,
            Me.Label42,
            Me.Label43,
            Me.Label44,
            Me.Line51,
            Me.Line53,
            Me.Line54,
            Me.Label45,
            Me.Label46,
            Me.Line55,
            Me.Label48,
            Me.Label47,
            Me.circle疾病の有無_1,
            Me.Label49,
            Me.Label50,
            Me.circle疾病の有無_2,
            Me.circle疾病の有無_3,
            Me.Label51,
            Me.txt心身の状態,
            Me.txt主たる傷病名,
            Me.Line56,
            Me.Line52,
            Me.Line57,
            Me.Line58,
            Me.Label52,
            Me.Label53,
            Me.Label54,
            Me.Label55,
            Me.Label56,
            Me.txt指示期間,
            Me.txt特別指示期間,
            Me.txt精神指示期間,
            Me.txt精神特別指示期間,
            Me.Label57,
            Me.Label58,
            Me.Label59,
            Me.Label60,
            Me.Label61,
            Me.Label62,
            Me.Label63,
            Me.Label64,
            Me.circle訪問終了の状況_1,
            Me.circle訪問終了の状況_2,
            Me.circle訪問終了の状況_3,
            Me.circle訪問終了の状況_4,
            Me.circle訪問終了の状況_5,
            Me.txt訪問終了の状況_その他,
            Me.Label65,
            Me.Label66,
            Me.Line59,
            Me.Label67,
            Me.Label68,
            Me.txt訪問開始年月日,
            Me.txt訪問終了年月日時刻,
            Me.txt死亡の状況_年月日時刻,
            Me.txt主治医の属する医療機関の名称,
            Me.txt主治医の氏名,
            Me.circle死亡の状況_1,
            Me.Label69,
            Me.circle死亡の状況_2,
            Me.Label70,
            Me.circle死亡の状況_3,
            Me.Label71,
            Me.Label72,
            Me.Label73,
            Me.Label74,
            Me.txt死亡の状況_場所_その他,
            Me.Label75,
            Me.circle死亡の状況_4,
            Me.circle死亡の状況_5,
            Me.Line60,
            Me.Label76,
            Me.Line61,
            Me.Line62,
            Me.Label77,
            Me.Line63,
            Me.Line64,
            Me.Line65,
            Me.Label78,
            Me.Label79,
            Me.Label80,
            Me.Label81,
            Me.Label82,
            Me.txt情報提供療養費,
            Me.Line66,
            Me.Line67,
            Me.txt主治医への直近報告年月日,
            Me.Line68,
            Me.Label83,
            Me.Label84,
            Me.Line69,
            Me.Line70,
            Me.Line71,
            Me.Line72,
            Me.Line73,
            Me.LineUnder,
            Me.txt提供した情報の概要,
            Me.txt情報提供先の市区町村等の名称,
            Me.txtターミナルケア療養費,
            Me.Label85,
            Me.Label86,
            Me.Label87,
            Me.Line74,
            Me.Line75,
            Me.txt実日数_保険,
            Me.txt実日数_公費1,
            Me.txt実日数_公費2,
            Me.Label88,
            Me.Label89,
            Me.Label90,
            Me.Label91,
            Me.Label92,
            Me.Label93,
            Me.Label94,
            Me.Label95,
            Me.Label96,
            Me.Label97,
            Me.Label98,
            Me.Line76,
            Me.Label99,
            Me.Line77,
            Me.Label100,
            Me.Label101,
            Me.Label102,
            Me.Label103,
            Me.Label104,
            Me.Label105,
            Me.Label106,
            Me.Line78,
            Me.Label107,
            Me.Label108,
            Me.txt特記事項,
            Me.txt合計_請求_保険,
            Me.txt合計_請求_公費1,
            Me.txt合計_請求_公費2,
            Me.txt負担金額_減額_値,
            Me.txt負担金額_公費1,
            Me.txt負担金額_公費2,
            Me.Line79,
            Me.txt基本療養費ⅠおよびⅡ,
            Me.Line80,
            Me.Label109,
            Me.txt精神療養費Ⅰ及びⅢ,
            Me.Label110,
            Me.Label111,
            Me.Label112,
            Me.Label113,
            Me.txt基本療養費Ⅲ,
            Me.txt管理療養費,
            Me.txt精神療養費Ⅳ,
            Me.Label114,
            Me.txt精神療養費Ⅱ,
            Me.Label115,
            Me.Label116,
            Me.Label117,
            Me.txt備考,
            Me.SubReport1,
            Me.circle給付割合_その他,
            Me.Line81,
            Me.circle人工呼吸器,
            Me.lbl人工呼吸器,
            Me.lbl気管カニューレ使用,
            Me.circle気管カニューレ,
            Me.lbl真皮を超える褥瘡,
            Me.circle褥瘡,
            Me.txt負担金額_保険,
            Me.Label118,
            Me.circle負担金額_減額_単位_割,
            Me.circle負担金額_減額_単位_円,
            Me.circle負担金額_減額_状態_免除,
            Me.circle負担金額_減額_状態_支払猶予,
            Me.circle24時間_対応,
            Me.circle24時間_連絡,
            Me.Label119,
            Me.Label120,
            Me.Label121,
            Me.Line82,
            Me.Line83,
            Me.Line84,
            Me.Line85,
            Me.Line86,
            Me.Line87,
            Me.Line88,
            Me.Line89,
            Me.Line90,
            Me.Line91,
            Me.Line92,
            Me.Line94,
            Me.Line95,
            Me.Line93,
            Me.Line96,
            Me.Line97,
            Me.Line98,
            Me.Line99,
            Me.Line100,
            Me.Line101,
            Me.lbl超重症児,
            Me.lbl準超重症児,
            Me.circle超重症児,
            Me.circle準超重症児
        })
        Me.Sections.Add(Me.Detail)
    End Sub
End Class
