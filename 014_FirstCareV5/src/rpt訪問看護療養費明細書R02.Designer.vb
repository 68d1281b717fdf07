Partial Public Class rpt訪問看護療養費明細書R02
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    ' InitializeComponent of rpt訪問看護療養費明細書R02, written from the field declarations in its designer parts: every declared section and control is created and named and the controls are placed in the detail section, then laid out (the block at its end).
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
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
        Me.Label36 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label42 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label43 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label44 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.txt訪問日_17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_特別_31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問終了の状況_その他 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label65 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label66 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label67 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label68 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt訪問開始年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問終了年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt死亡の状況_年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.Label76 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line61 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line62 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label77 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line63 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line64 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label78 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label79 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label80 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label81 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt主治医への直近報告年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label84 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line72 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.LineUnder = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt情報提供先の市区町村等の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtターミナルケア療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label85 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label86 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label87 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt実日数_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実日数_公費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt実日数_公費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label88 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label94 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label95 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label99 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line77 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label100 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label101 = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.txt基本療養費Ⅰ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line80 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt精神療養費Ⅰ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt基本療養費Ⅲ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt管理療養費 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt精神療養費Ⅳ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label116 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt備考 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.circle給付割合_その他 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txt負担金額_保険 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.circle負担金額_減額_状態_免除 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_状態_支払猶予 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lbl請求対象年月 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt被保険者証_記号番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問看護ステーションの住所及び名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt都道府県番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtステーションコード = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt氏名 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt生年月日 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担者番号_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担者番号_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担医療受給者番号_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt公費負担医療受給者番号_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt保険_種類 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt保険_単独併用 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt保険_本人家族 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt保険者番号 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問した住所 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.Line102 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line103 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line104 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line81 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt該当する疾病等 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt情報提供先の学校等の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt情報提供先の医療機関等の名称 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line67 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line75 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label115 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line106 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.circle情報提供_市区町村 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle情報提供_学校 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle情報提供_医療機関 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line107 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl生年月日_新元 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.circle生年月日_令和 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label82 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line65 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line108 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line109 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line110 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line111 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line112 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line49 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line113 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt精神療養費Ⅲ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line115 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line59 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line116 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line50 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line117 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line118 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line119 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line120 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line121 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line122 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line123 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line124 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line125 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line126 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line127 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line128 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line129 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line130 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line131 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line132 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line133 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line134 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line135 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line136 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line137 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line138 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line139 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line140 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line141 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line142 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line143 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line144 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line145 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line146 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line147 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line148 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label110 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label111 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label112 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label122 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label123 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label124 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label125 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label126 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label127 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label128 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label129 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label130 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label131 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label132 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label133 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label134 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label135 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label136 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label137 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label138 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label139 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label140 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label141 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label142 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label143 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label144 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label145 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label146 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label147 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label148 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label149 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label150 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label151 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt精神基本療養費Ⅰ及びⅢの加算 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line151 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line152 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt基本療養費Ⅱ = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label113 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label83 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label152 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line68 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line66 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt情報提供療養費1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label96 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label97 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label98 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt基本療養費Ⅰ及びⅡの加算 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label153 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line70 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txt情報提供先_学校等_前回算定年月 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line69 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line60 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line40 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line153 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line154 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line155 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line156 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line157 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line158 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line159 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label117 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label154 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label155 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line160 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label156 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line161 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label158 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label159 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label160 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line74 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line76 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line150 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line162 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line163 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line164 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line165 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label118 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label161 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label162 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line73 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label89 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label90 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label91 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label93 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label102 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label103 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label104 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label163 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label164 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label165 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label166 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line166 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label167 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label168 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt情報提供先_学校等_転園転学回数 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.circle情報提供_学校等_転園転学 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle情報提供_学校等_入園入学 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line167 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line168 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label169 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt情報提供療養費2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt情報提供療養費3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label170 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label114 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label109 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt被保険者証_枝番 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line114 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line169 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line170 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line171 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label171 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label172 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label92 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label157 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line71 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line149 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line172 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line173 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line174 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line175 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label173 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line176 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line177 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line178 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label176 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt訪問終了時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt死亡の状況_時刻 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_長時間_31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_複数名_31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一建物_31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_30 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt訪問日_同一緊急_31 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label177 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line179 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line180 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line181 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line182 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line183 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line184 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line185 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line105 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.circle負担金額_減額_単位_割 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.circle負担金額_減額_単位_円 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line186 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line187 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line188 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line189 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line190 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label24 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label25 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label28 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label29 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label30 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label32 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label33 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label34 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label35 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label37 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label38 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label39 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label40 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape31 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
        Me.Line28 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line29 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line27 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line30 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line31 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line32 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line33 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line34 = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
        Me.Label36.Name = "Label36"
        Me.Label42.Name = "Label42"
        Me.Label43.Name = "Label43"
        Me.Label44.Name = "Label44"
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
        Me.txt訪問日_17.Name = "txt訪問日_17"
        Me.txt訪問日_18.Name = "txt訪問日_18"
        Me.txt訪問日_19.Name = "txt訪問日_19"
        Me.txt訪問日_20.Name = "txt訪問日_20"
        Me.txt訪問日_21.Name = "txt訪問日_21"
        Me.txt訪問日_22.Name = "txt訪問日_22"
        Me.txt訪問日_23.Name = "txt訪問日_23"
        Me.txt訪問日_24.Name = "txt訪問日_24"
        Me.txt訪問日_25.Name = "txt訪問日_25"
        Me.txt訪問日_26.Name = "txt訪問日_26"
        Me.txt訪問日_27.Name = "txt訪問日_27"
        Me.txt訪問日_28.Name = "txt訪問日_28"
        Me.txt訪問日_29.Name = "txt訪問日_29"
        Me.txt訪問日_30.Name = "txt訪問日_30"
        Me.txt訪問日_31.Name = "txt訪問日_31"
        Me.txt訪問日_特別_1.Name = "txt訪問日_特別_1"
        Me.txt訪問日_特別_2.Name = "txt訪問日_特別_2"
        Me.txt訪問日_特別_3.Name = "txt訪問日_特別_3"
        Me.txt訪問日_特別_4.Name = "txt訪問日_特別_4"
        Me.txt訪問日_特別_5.Name = "txt訪問日_特別_5"
        Me.txt訪問日_特別_6.Name = "txt訪問日_特別_6"
        Me.txt訪問日_特別_7.Name = "txt訪問日_特別_7"
        Me.txt訪問日_特別_8.Name = "txt訪問日_特別_8"
        Me.txt訪問日_特別_9.Name = "txt訪問日_特別_9"
        Me.txt訪問日_特別_10.Name = "txt訪問日_特別_10"
        Me.txt訪問日_特別_11.Name = "txt訪問日_特別_11"
        Me.txt訪問日_特別_12.Name = "txt訪問日_特別_12"
        Me.txt訪問日_特別_13.Name = "txt訪問日_特別_13"
        Me.txt訪問日_特別_14.Name = "txt訪問日_特別_14"
        Me.txt訪問日_特別_15.Name = "txt訪問日_特別_15"
        Me.txt訪問日_特別_16.Name = "txt訪問日_特別_16"
        Me.txt訪問日_特別_17.Name = "txt訪問日_特別_17"
        Me.txt訪問日_特別_18.Name = "txt訪問日_特別_18"
        Me.txt訪問日_特別_19.Name = "txt訪問日_特別_19"
        Me.txt訪問日_特別_20.Name = "txt訪問日_特別_20"
        Me.txt訪問日_特別_21.Name = "txt訪問日_特別_21"
        Me.txt訪問日_特別_22.Name = "txt訪問日_特別_22"
        Me.txt訪問日_特別_23.Name = "txt訪問日_特別_23"
        Me.txt訪問日_特別_24.Name = "txt訪問日_特別_24"
        Me.txt訪問日_特別_25.Name = "txt訪問日_特別_25"
        Me.txt訪問日_特別_26.Name = "txt訪問日_特別_26"
        Me.txt訪問日_特別_27.Name = "txt訪問日_特別_27"
        Me.txt訪問日_特別_28.Name = "txt訪問日_特別_28"
        Me.txt訪問日_特別_29.Name = "txt訪問日_特別_29"
        Me.txt訪問日_特別_30.Name = "txt訪問日_特別_30"
        Me.txt訪問日_特別_31.Name = "txt訪問日_特別_31"
        Me.txt訪問日_長時間_1.Name = "txt訪問日_長時間_1"
        Me.txt訪問日_長時間_2.Name = "txt訪問日_長時間_2"
        Me.txt訪問日_長時間_3.Name = "txt訪問日_長時間_3"
        Me.txt訪問日_長時間_4.Name = "txt訪問日_長時間_4"
        Me.txt訪問日_長時間_5.Name = "txt訪問日_長時間_5"
        Me.txt訪問日_長時間_6.Name = "txt訪問日_長時間_6"
        Me.txt訪問日_長時間_7.Name = "txt訪問日_長時間_7"
        Me.txt訪問日_長時間_8.Name = "txt訪問日_長時間_8"
        Me.txt訪問日_長時間_9.Name = "txt訪問日_長時間_9"
        Me.txt訪問日_長時間_10.Name = "txt訪問日_長時間_10"
        Me.txt訪問日_長時間_11.Name = "txt訪問日_長時間_11"
        Me.txt訪問日_長時間_12.Name = "txt訪問日_長時間_12"
        Me.txt訪問日_長時間_13.Name = "txt訪問日_長時間_13"
        Me.txt訪問日_長時間_14.Name = "txt訪問日_長時間_14"
        Me.txt訪問日_長時間_15.Name = "txt訪問日_長時間_15"
        Me.txt訪問日_長時間_16.Name = "txt訪問日_長時間_16"
        Me.txt訪問日_長時間_17.Name = "txt訪問日_長時間_17"
        Me.txt訪問日_長時間_18.Name = "txt訪問日_長時間_18"
        Me.txt訪問日_長時間_19.Name = "txt訪問日_長時間_19"
        Me.txt訪問日_長時間_20.Name = "txt訪問日_長時間_20"
        Me.txt訪問日_長時間_21.Name = "txt訪問日_長時間_21"
        Me.txt訪問日_長時間_22.Name = "txt訪問日_長時間_22"
        Me.txt訪問日_長時間_23.Name = "txt訪問日_長時間_23"
        Me.txt訪問日_長時間_24.Name = "txt訪問日_長時間_24"
        Me.txt訪問日_長時間_25.Name = "txt訪問日_長時間_25"
        Me.txt訪問日_長時間_26.Name = "txt訪問日_長時間_26"
        Me.txt訪問終了の状況_その他.Name = "txt訪問終了の状況_その他"
        Me.Label65.Name = "Label65"
        Me.Label66.Name = "Label66"
        Me.Label67.Name = "Label67"
        Me.Label68.Name = "Label68"
        Me.txt訪問開始年月日.Name = "txt訪問開始年月日"
        Me.txt訪問終了年月日.Name = "txt訪問終了年月日"
        Me.txt死亡の状況_年月日.Name = "txt死亡の状況_年月日"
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
        Me.Label76.Name = "Label76"
        Me.Line61.Name = "Line61"
        Me.Line62.Name = "Line62"
        Me.Label77.Name = "Label77"
        Me.Line63.Name = "Line63"
        Me.Line64.Name = "Line64"
        Me.Label78.Name = "Label78"
        Me.Label79.Name = "Label79"
        Me.Label80.Name = "Label80"
        Me.Label81.Name = "Label81"
        Me.txt主治医への直近報告年月日.Name = "txt主治医への直近報告年月日"
        Me.Label84.Name = "Label84"
        Me.Line72.Name = "Line72"
        Me.LineUnder.Name = "LineUnder"
        Me.txt情報提供先の市区町村等の名称.Name = "txt情報提供先の市区町村等の名称"
        Me.txtターミナルケア療養費.Name = "txtターミナルケア療養費"
        Me.Label85.Name = "Label85"
        Me.Label86.Name = "Label86"
        Me.Label87.Name = "Label87"
        Me.txt実日数_保険.Name = "txt実日数_保険"
        Me.txt実日数_公費1.Name = "txt実日数_公費1"
        Me.txt実日数_公費2.Name = "txt実日数_公費2"
        Me.Label88.Name = "Label88"
        Me.Label94.Name = "Label94"
        Me.Label95.Name = "Label95"
        Me.Label99.Name = "Label99"
        Me.Line77.Name = "Line77"
        Me.Label100.Name = "Label100"
        Me.Label101.Name = "Label101"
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
        Me.txt基本療養費Ⅰ.Name = "txt基本療養費Ⅰ"
        Me.Line80.Name = "Line80"
        Me.txt精神療養費Ⅰ.Name = "txt精神療養費Ⅰ"
        Me.txt基本療養費Ⅲ.Name = "txt基本療養費Ⅲ"
        Me.txt管理療養費.Name = "txt管理療養費"
        Me.txt精神療養費Ⅳ.Name = "txt精神療養費Ⅳ"
        Me.Label116.Name = "Label116"
        Me.txt備考.Name = "txt備考"
        Me.circle給付割合_その他.Name = "circle給付割合_その他"
        Me.txt負担金額_保険.Name = "txt負担金額_保険"
        Me.circle負担金額_減額_状態_免除.Name = "circle負担金額_減額_状態_免除"
        Me.circle負担金額_減額_状態_支払猶予.Name = "circle負担金額_減額_状態_支払猶予"
        Me.lbl請求対象年月.Name = "lbl請求対象年月"
        Me.txt被保険者証_記号番号.Name = "txt被保険者証_記号番号"
        Me.txt訪問看護ステーションの住所及び名称.Name = "txt訪問看護ステーションの住所及び名称"
        Me.txt都道府県番号.Name = "txt都道府県番号"
        Me.txtステーションコード.Name = "txtステーションコード"
        Me.txt氏名.Name = "txt氏名"
        Me.txt生年月日.Name = "txt生年月日"
        Me.txt公費負担者番号_1.Name = "txt公費負担者番号_1"
        Me.txt公費負担者番号_2.Name = "txt公費負担者番号_2"
        Me.txt公費負担医療受給者番号_2.Name = "txt公費負担医療受給者番号_2"
        Me.txt公費負担医療受給者番号_1.Name = "txt公費負担医療受給者番号_1"
        Me.txt保険_種類.Name = "txt保険_種類"
        Me.txt保険_単独併用.Name = "txt保険_単独併用"
        Me.txt保険_本人家族.Name = "txt保険_本人家族"
        Me.txt保険者番号.Name = "txt保険者番号"
        Me.txt訪問した住所.Name = "txt訪問した住所"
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
        Me.Line102.Name = "Line102"
        Me.Line103.Name = "Line103"
        Me.Line104.Name = "Line104"
        Me.Label20.Name = "Label20"
        Me.Line81.Name = "Line81"
        Me.txt該当する疾病等.Name = "txt該当する疾病等"
        Me.txt情報提供先の学校等の名称.Name = "txt情報提供先の学校等の名称"
        Me.txt情報提供先の医療機関等の名称.Name = "txt情報提供先の医療機関等の名称"
        Me.Line67.Name = "Line67"
        Me.Line75.Name = "Line75"
        Me.Label21.Name = "Label21"
        Me.Label22.Name = "Label22"
        Me.Label115.Name = "Label115"
        Me.Line106.Name = "Line106"
        Me.circle情報提供_市区町村.Name = "circle情報提供_市区町村"
        Me.circle情報提供_学校.Name = "circle情報提供_学校"
        Me.circle情報提供_医療機関.Name = "circle情報提供_医療機関"
        Me.Line107.Name = "Line107"
        Me.lbl生年月日_新元.Name = "lbl生年月日_新元"
        Me.circle生年月日_令和.Name = "circle生年月日_令和"
        Me.Line26.Name = "Line26"
        Me.Shape1.Name = "Shape1"
        Me.Label82.Name = "Label82"
        Me.Line65.Name = "Line65"
        Me.Line108.Name = "Line108"
        Me.Line109.Name = "Line109"
        Me.Line110.Name = "Line110"
        Me.Line111.Name = "Line111"
        Me.Line112.Name = "Line112"
        Me.Line49.Name = "Line49"
        Me.Line113.Name = "Line113"
        Me.txt精神療養費Ⅲ.Name = "txt精神療養費Ⅲ"
        Me.Line115.Name = "Line115"
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox2.Name = "TextBox2"
        Me.Line59.Name = "Line59"
        Me.Line116.Name = "Line116"
        Me.Line50.Name = "Line50"
        Me.Line117.Name = "Line117"
        Me.Line118.Name = "Line118"
        Me.Line119.Name = "Line119"
        Me.Line120.Name = "Line120"
        Me.Line121.Name = "Line121"
        Me.Line122.Name = "Line122"
        Me.Line123.Name = "Line123"
        Me.Line124.Name = "Line124"
        Me.Line125.Name = "Line125"
        Me.Line126.Name = "Line126"
        Me.Line127.Name = "Line127"
        Me.Line128.Name = "Line128"
        Me.Line129.Name = "Line129"
        Me.Line130.Name = "Line130"
        Me.Line131.Name = "Line131"
        Me.Line132.Name = "Line132"
        Me.Line133.Name = "Line133"
        Me.Line134.Name = "Line134"
        Me.Line135.Name = "Line135"
        Me.Line136.Name = "Line136"
        Me.Line137.Name = "Line137"
        Me.Line138.Name = "Line138"
        Me.Line139.Name = "Line139"
        Me.Line140.Name = "Line140"
        Me.Line141.Name = "Line141"
        Me.Line142.Name = "Line142"
        Me.Line143.Name = "Line143"
        Me.Line144.Name = "Line144"
        Me.Line145.Name = "Line145"
        Me.Line146.Name = "Line146"
        Me.Line147.Name = "Line147"
        Me.Line148.Name = "Line148"
        Me.Label110.Name = "Label110"
        Me.Label111.Name = "Label111"
        Me.Label112.Name = "Label112"
        Me.Label122.Name = "Label122"
        Me.Label123.Name = "Label123"
        Me.Label124.Name = "Label124"
        Me.Label125.Name = "Label125"
        Me.Label126.Name = "Label126"
        Me.Label127.Name = "Label127"
        Me.Label128.Name = "Label128"
        Me.Label129.Name = "Label129"
        Me.Label130.Name = "Label130"
        Me.Label131.Name = "Label131"
        Me.Label132.Name = "Label132"
        Me.Label133.Name = "Label133"
        Me.Label134.Name = "Label134"
        Me.Label135.Name = "Label135"
        Me.Label136.Name = "Label136"
        Me.Label137.Name = "Label137"
        Me.Label138.Name = "Label138"
        Me.Label139.Name = "Label139"
        Me.Label140.Name = "Label140"
        Me.Label141.Name = "Label141"
        Me.Label142.Name = "Label142"
        Me.Label143.Name = "Label143"
        Me.Label144.Name = "Label144"
        Me.Label145.Name = "Label145"
        Me.Label146.Name = "Label146"
        Me.Label147.Name = "Label147"
        Me.Label148.Name = "Label148"
        Me.Label149.Name = "Label149"
        Me.Label150.Name = "Label150"
        Me.Label151.Name = "Label151"
        Me.txt精神基本療養費Ⅰ及びⅢの加算.Name = "txt精神基本療養費Ⅰ及びⅢの加算"
        Me.Line151.Name = "Line151"
        Me.Line152.Name = "Line152"
        Me.txt基本療養費Ⅱ.Name = "txt基本療養費Ⅱ"
        Me.Label113.Name = "Label113"
        Me.Label83.Name = "Label83"
        Me.Label152.Name = "Label152"
        Me.Line68.Name = "Line68"
        Me.Line66.Name = "Line66"
        Me.txt情報提供療養費1.Name = "txt情報提供療養費1"
        Me.Label96.Name = "Label96"
        Me.Label97.Name = "Label97"
        Me.Label98.Name = "Label98"
        Me.txt基本療養費Ⅰ及びⅡの加算.Name = "txt基本療養費Ⅰ及びⅡの加算"
        Me.Label153.Name = "Label153"
        Me.Line70.Name = "Line70"
        Me.txt情報提供先_学校等_前回算定年月.Name = "txt情報提供先_学校等_前回算定年月"
        Me.Line10.Name = "Line10"
        Me.Line69.Name = "Line69"
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox7.Name = "TextBox7"
        Me.Line60.Name = "Line60"
        Me.Line40.Name = "Line40"
        Me.Line153.Name = "Line153"
        Me.Line154.Name = "Line154"
        Me.Line155.Name = "Line155"
        Me.Line156.Name = "Line156"
        Me.Line157.Name = "Line157"
        Me.Line158.Name = "Line158"
        Me.Line159.Name = "Line159"
        Me.Label117.Name = "Label117"
        Me.Label154.Name = "Label154"
        Me.Label155.Name = "Label155"
        Me.Line160.Name = "Line160"
        Me.Label156.Name = "Label156"
        Me.Line161.Name = "Line161"
        Me.Label158.Name = "Label158"
        Me.Label159.Name = "Label159"
        Me.Label160.Name = "Label160"
        Me.Line74.Name = "Line74"
        Me.Line76.Name = "Line76"
        Me.Line150.Name = "Line150"
        Me.Line162.Name = "Line162"
        Me.Line163.Name = "Line163"
        Me.Line164.Name = "Line164"
        Me.Line165.Name = "Line165"
        Me.Label118.Name = "Label118"
        Me.Label161.Name = "Label161"
        Me.Label162.Name = "Label162"
        Me.Line73.Name = "Line73"
        Me.Label89.Name = "Label89"
        Me.Label90.Name = "Label90"
        Me.Label91.Name = "Label91"
        Me.Label93.Name = "Label93"
        Me.Label102.Name = "Label102"
        Me.Label103.Name = "Label103"
        Me.Label104.Name = "Label104"
        Me.Label163.Name = "Label163"
        Me.Label164.Name = "Label164"
        Me.Label165.Name = "Label165"
        Me.Label166.Name = "Label166"
        Me.Line166.Name = "Line166"
        Me.Label167.Name = "Label167"
        Me.Label168.Name = "Label168"
        Me.txt情報提供先_学校等_転園転学回数.Name = "txt情報提供先_学校等_転園転学回数"
        Me.circle情報提供_学校等_転園転学.Name = "circle情報提供_学校等_転園転学"
        Me.circle情報提供_学校等_入園入学.Name = "circle情報提供_学校等_入園入学"
        Me.Line167.Name = "Line167"
        Me.Line168.Name = "Line168"
        Me.Label169.Name = "Label169"
        Me.txt情報提供療養費2.Name = "txt情報提供療養費2"
        Me.txt情報提供療養費3.Name = "txt情報提供療養費3"
        Me.Label170.Name = "Label170"
        Me.Label114.Name = "Label114"
        Me.Label109.Name = "Label109"
        Me.txt被保険者証_枝番.Name = "txt被保険者証_枝番"
        Me.Line114.Name = "Line114"
        Me.Line169.Name = "Line169"
        Me.Line170.Name = "Line170"
        Me.Line171.Name = "Line171"
        Me.Label171.Name = "Label171"
        Me.Label172.Name = "Label172"
        Me.Label92.Name = "Label92"
        Me.Label157.Name = "Label157"
        Me.Line71.Name = "Line71"
        Me.Line149.Name = "Line149"
        Me.Line172.Name = "Line172"
        Me.Line173.Name = "Line173"
        Me.Line174.Name = "Line174"
        Me.Line175.Name = "Line175"
        Me.Label173.Name = "Label173"
        Me.Line176.Name = "Line176"
        Me.Line177.Name = "Line177"
        Me.Line178.Name = "Line178"
        Me.Label176.Name = "Label176"
        Me.txt訪問終了時刻.Name = "txt訪問終了時刻"
        Me.txt死亡の状況_時刻.Name = "txt死亡の状況_時刻"
        Me.txt訪問日_1.Name = "txt訪問日_1"
        Me.txt訪問日_2.Name = "txt訪問日_2"
        Me.txt訪問日_3.Name = "txt訪問日_3"
        Me.txt訪問日_4.Name = "txt訪問日_4"
        Me.txt訪問日_5.Name = "txt訪問日_5"
        Me.txt訪問日_6.Name = "txt訪問日_6"
        Me.txt訪問日_7.Name = "txt訪問日_7"
        Me.txt訪問日_8.Name = "txt訪問日_8"
        Me.txt訪問日_9.Name = "txt訪問日_9"
        Me.txt訪問日_10.Name = "txt訪問日_10"
        Me.txt訪問日_11.Name = "txt訪問日_11"
        Me.txt訪問日_12.Name = "txt訪問日_12"
        Me.txt訪問日_13.Name = "txt訪問日_13"
        Me.txt訪問日_14.Name = "txt訪問日_14"
        Me.txt訪問日_15.Name = "txt訪問日_15"
        Me.txt訪問日_16.Name = "txt訪問日_16"
        Me.txt訪問日_長時間_27.Name = "txt訪問日_長時間_27"
        Me.txt訪問日_長時間_28.Name = "txt訪問日_長時間_28"
        Me.txt訪問日_長時間_29.Name = "txt訪問日_長時間_29"
        Me.txt訪問日_長時間_30.Name = "txt訪問日_長時間_30"
        Me.txt訪問日_長時間_31.Name = "txt訪問日_長時間_31"
        Me.txt訪問日_複数名_1.Name = "txt訪問日_複数名_1"
        Me.txt訪問日_複数名_2.Name = "txt訪問日_複数名_2"
        Me.txt訪問日_複数名_3.Name = "txt訪問日_複数名_3"
        Me.txt訪問日_複数名_4.Name = "txt訪問日_複数名_4"
        Me.txt訪問日_複数名_5.Name = "txt訪問日_複数名_5"
        Me.txt訪問日_複数名_6.Name = "txt訪問日_複数名_6"
        Me.txt訪問日_複数名_7.Name = "txt訪問日_複数名_7"
        Me.txt訪問日_複数名_8.Name = "txt訪問日_複数名_8"
        Me.txt訪問日_複数名_9.Name = "txt訪問日_複数名_9"
        Me.txt訪問日_複数名_10.Name = "txt訪問日_複数名_10"
        Me.txt訪問日_複数名_11.Name = "txt訪問日_複数名_11"
        Me.txt訪問日_複数名_12.Name = "txt訪問日_複数名_12"
        Me.txt訪問日_複数名_13.Name = "txt訪問日_複数名_13"
        Me.txt訪問日_複数名_14.Name = "txt訪問日_複数名_14"
        Me.txt訪問日_複数名_15.Name = "txt訪問日_複数名_15"
        Me.txt訪問日_複数名_16.Name = "txt訪問日_複数名_16"
        Me.txt訪問日_複数名_17.Name = "txt訪問日_複数名_17"
        Me.txt訪問日_複数名_18.Name = "txt訪問日_複数名_18"
        Me.txt訪問日_複数名_19.Name = "txt訪問日_複数名_19"
        Me.txt訪問日_複数名_20.Name = "txt訪問日_複数名_20"
        Me.txt訪問日_複数名_21.Name = "txt訪問日_複数名_21"
        Me.txt訪問日_複数名_22.Name = "txt訪問日_複数名_22"
        Me.txt訪問日_複数名_23.Name = "txt訪問日_複数名_23"
        Me.txt訪問日_複数名_24.Name = "txt訪問日_複数名_24"
        Me.txt訪問日_複数名_25.Name = "txt訪問日_複数名_25"
        Me.txt訪問日_複数名_26.Name = "txt訪問日_複数名_26"
        Me.txt訪問日_複数名_27.Name = "txt訪問日_複数名_27"
        Me.txt訪問日_複数名_28.Name = "txt訪問日_複数名_28"
        Me.txt訪問日_複数名_29.Name = "txt訪問日_複数名_29"
        Me.txt訪問日_複数名_30.Name = "txt訪問日_複数名_30"
        Me.txt訪問日_複数名_31.Name = "txt訪問日_複数名_31"
        Me.txt訪問日_同一建物_1.Name = "txt訪問日_同一建物_1"
        Me.txt訪問日_同一建物_2.Name = "txt訪問日_同一建物_2"
        Me.txt訪問日_同一建物_3.Name = "txt訪問日_同一建物_3"
        Me.txt訪問日_同一建物_4.Name = "txt訪問日_同一建物_4"
        Me.txt訪問日_同一建物_5.Name = "txt訪問日_同一建物_5"
        Me.txt訪問日_同一建物_6.Name = "txt訪問日_同一建物_6"
        Me.txt訪問日_同一建物_7.Name = "txt訪問日_同一建物_7"
        Me.txt訪問日_同一建物_8.Name = "txt訪問日_同一建物_8"
        Me.txt訪問日_同一建物_9.Name = "txt訪問日_同一建物_9"
        Me.txt訪問日_同一建物_10.Name = "txt訪問日_同一建物_10"
        Me.txt訪問日_同一建物_11.Name = "txt訪問日_同一建物_11"
        Me.txt訪問日_同一建物_12.Name = "txt訪問日_同一建物_12"
        Me.txt訪問日_同一建物_13.Name = "txt訪問日_同一建物_13"
        Me.txt訪問日_同一建物_14.Name = "txt訪問日_同一建物_14"
        Me.txt訪問日_同一建物_15.Name = "txt訪問日_同一建物_15"
        Me.txt訪問日_同一建物_16.Name = "txt訪問日_同一建物_16"
        Me.txt訪問日_同一建物_17.Name = "txt訪問日_同一建物_17"
        Me.txt訪問日_同一建物_18.Name = "txt訪問日_同一建物_18"
        Me.txt訪問日_同一建物_19.Name = "txt訪問日_同一建物_19"
        Me.txt訪問日_同一建物_20.Name = "txt訪問日_同一建物_20"
        Me.txt訪問日_同一建物_21.Name = "txt訪問日_同一建物_21"
        Me.txt訪問日_同一建物_22.Name = "txt訪問日_同一建物_22"
        Me.txt訪問日_同一建物_23.Name = "txt訪問日_同一建物_23"
        Me.txt訪問日_同一建物_24.Name = "txt訪問日_同一建物_24"
        Me.txt訪問日_同一建物_25.Name = "txt訪問日_同一建物_25"
        Me.txt訪問日_同一建物_26.Name = "txt訪問日_同一建物_26"
        Me.txt訪問日_同一建物_27.Name = "txt訪問日_同一建物_27"
        Me.txt訪問日_同一建物_28.Name = "txt訪問日_同一建物_28"
        Me.txt訪問日_同一建物_29.Name = "txt訪問日_同一建物_29"
        Me.txt訪問日_同一建物_30.Name = "txt訪問日_同一建物_30"
        Me.txt訪問日_同一建物_31.Name = "txt訪問日_同一建物_31"
        Me.txt訪問日_同一緊急_1.Name = "txt訪問日_同一緊急_1"
        Me.txt訪問日_同一緊急_2.Name = "txt訪問日_同一緊急_2"
        Me.txt訪問日_同一緊急_3.Name = "txt訪問日_同一緊急_3"
        Me.txt訪問日_同一緊急_4.Name = "txt訪問日_同一緊急_4"
        Me.txt訪問日_同一緊急_5.Name = "txt訪問日_同一緊急_5"
        Me.txt訪問日_同一緊急_6.Name = "txt訪問日_同一緊急_6"
        Me.txt訪問日_同一緊急_7.Name = "txt訪問日_同一緊急_7"
        Me.txt訪問日_同一緊急_8.Name = "txt訪問日_同一緊急_8"
        Me.txt訪問日_同一緊急_9.Name = "txt訪問日_同一緊急_9"
        Me.txt訪問日_同一緊急_10.Name = "txt訪問日_同一緊急_10"
        Me.txt訪問日_同一緊急_11.Name = "txt訪問日_同一緊急_11"
        Me.txt訪問日_同一緊急_12.Name = "txt訪問日_同一緊急_12"
        Me.txt訪問日_同一緊急_13.Name = "txt訪問日_同一緊急_13"
        Me.txt訪問日_同一緊急_14.Name = "txt訪問日_同一緊急_14"
        Me.txt訪問日_同一緊急_15.Name = "txt訪問日_同一緊急_15"
        Me.txt訪問日_同一緊急_16.Name = "txt訪問日_同一緊急_16"
        Me.txt訪問日_同一緊急_17.Name = "txt訪問日_同一緊急_17"
        Me.txt訪問日_同一緊急_18.Name = "txt訪問日_同一緊急_18"
        Me.txt訪問日_同一緊急_19.Name = "txt訪問日_同一緊急_19"
        Me.txt訪問日_同一緊急_20.Name = "txt訪問日_同一緊急_20"
        Me.txt訪問日_同一緊急_21.Name = "txt訪問日_同一緊急_21"
        Me.txt訪問日_同一緊急_22.Name = "txt訪問日_同一緊急_22"
        Me.txt訪問日_同一緊急_23.Name = "txt訪問日_同一緊急_23"
        Me.txt訪問日_同一緊急_24.Name = "txt訪問日_同一緊急_24"
        Me.txt訪問日_同一緊急_25.Name = "txt訪問日_同一緊急_25"
        Me.txt訪問日_同一緊急_26.Name = "txt訪問日_同一緊急_26"
        Me.txt訪問日_同一緊急_27.Name = "txt訪問日_同一緊急_27"
        Me.txt訪問日_同一緊急_28.Name = "txt訪問日_同一緊急_28"
        Me.txt訪問日_同一緊急_29.Name = "txt訪問日_同一緊急_29"
        Me.txt訪問日_同一緊急_30.Name = "txt訪問日_同一緊急_30"
        Me.txt訪問日_同一緊急_31.Name = "txt訪問日_同一緊急_31"
        Me.Label177.Name = "Label177"
        Me.Line179.Name = "Line179"
        Me.Line180.Name = "Line180"
        Me.Line181.Name = "Line181"
        Me.Line182.Name = "Line182"
        Me.Line183.Name = "Line183"
        Me.Line184.Name = "Line184"
        Me.Line185.Name = "Line185"
        Me.Line105.Name = "Line105"
        Me.circle負担金額_減額_単位_割.Name = "circle負担金額_減額_単位_割"
        Me.circle負担金額_減額_単位_円.Name = "circle負担金額_減額_単位_円"
        Me.Line186.Name = "Line186"
        Me.Line187.Name = "Line187"
        Me.Line188.Name = "Line188"
        Me.Line189.Name = "Line189"
        Me.Line190.Name = "Line190"
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox9.Name = "TextBox9"
        Me.Label1.Name = "Label1"
        Me.Label2.Name = "Label2"
        Me.Label3.Name = "Label3"
        Me.Label7.Name = "Label7"
        Me.Label8.Name = "Label8"
        Me.Label14.Name = "Label14"
        Me.Label15.Name = "Label15"
        Me.Line3.Name = "Line3"
        Me.Line4.Name = "Line4"
        Me.Label23.Name = "Label23"
        Me.Label24.Name = "Label24"
        Me.Label25.Name = "Label25"
        Me.Label6.Name = "Label6"
        Me.Label9.Name = "Label9"
        Me.Label10.Name = "Label10"
        Me.Label11.Name = "Label11"
        Me.Label13.Name = "Label13"
        Me.Label18.Name = "Label18"
        Me.Label19.Name = "Label19"
        Me.Label26.Name = "Label26"
        Me.Label27.Name = "Label27"
        Me.Label28.Name = "Label28"
        Me.Label29.Name = "Label29"
        Me.Label30.Name = "Label30"
        Me.Label32.Name = "Label32"
        Me.Label33.Name = "Label33"
        Me.TextBox19.Name = "TextBox19"
        Me.Label34.Name = "Label34"
        Me.Label35.Name = "Label35"
        Me.Label37.Name = "Label37"
        Me.Label38.Name = "Label38"
        Me.Label39.Name = "Label39"
        Me.Label40.Name = "Label40"
        Me.Shape31.Name = "Shape31"
        Me.Label16.Name = "Label16"
        Me.TextBox27.Name = "TextBox27"
        Me.Label41.Name = "Label41"
        Me.Line1.Name = "Line1"
        Me.Line2.Name = "Line2"
        Me.Line5.Name = "Line5"
        Me.Line6.Name = "Line6"
        Me.Line7.Name = "Line7"
        Me.Line8.Name = "Line8"
        Me.Line9.Name = "Line9"
        Me.Line11.Name = "Line11"
        Me.Line12.Name = "Line12"
        Me.Line13.Name = "Line13"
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
        Me.Line28.Name = "Line28"
        Me.Line29.Name = "Line29"
        Me.Line27.Name = "Line27"
        Me.Line30.Name = "Line30"
        Me.Line31.Name = "Line31"
        Me.Line32.Name = "Line32"
        Me.Line33.Name = "Line33"
        Me.Line34.Name = "Line34"
        Me.Detail.Name = "Detail"
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {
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
            Me.Label36,
            Me.Label42,
            Me.Label43,
            Me.Label44,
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
            Me.txt訪問日_17,
            Me.txt訪問日_18,
            Me.txt訪問日_19,
            Me.txt訪問日_20,
            Me.txt訪問日_21,
            Me.txt訪問日_22,
            Me.txt訪問日_23,
            Me.txt訪問日_24,
            Me.txt訪問日_25,
            Me.txt訪問日_26,
            Me.txt訪問日_27,
            Me.txt訪問日_28,
            Me.txt訪問日_29,
            Me.txt訪問日_30,
            Me.txt訪問日_31,
            Me.txt訪問日_特別_1,
            Me.txt訪問日_特別_2,
            Me.txt訪問日_特別_3,
            Me.txt訪問日_特別_4,
            Me.txt訪問日_特別_5,
            Me.txt訪問日_特別_6,
            Me.txt訪問日_特別_7,
            Me.txt訪問日_特別_8,
            Me.txt訪問日_特別_9,
            Me.txt訪問日_特別_10,
            Me.txt訪問日_特別_11,
            Me.txt訪問日_特別_12,
            Me.txt訪問日_特別_13,
            Me.txt訪問日_特別_14,
            Me.txt訪問日_特別_15,
            Me.txt訪問日_特別_16,
            Me.txt訪問日_特別_17,
            Me.txt訪問日_特別_18,
            Me.txt訪問日_特別_19,
            Me.txt訪問日_特別_20,
            Me.txt訪問日_特別_21,
            Me.txt訪問日_特別_22,
            Me.txt訪問日_特別_23,
            Me.txt訪問日_特別_24,
            Me.txt訪問日_特別_25,
            Me.txt訪問日_特別_26,
            Me.txt訪問日_特別_27,
            Me.txt訪問日_特別_28,
            Me.txt訪問日_特別_29,
            Me.txt訪問日_特別_30,
            Me.txt訪問日_特別_31,
            Me.txt訪問日_長時間_1,
            Me.txt訪問日_長時間_2,
            Me.txt訪問日_長時間_3,
            Me.txt訪問日_長時間_4,
            Me.txt訪問日_長時間_5,
            Me.txt訪問日_長時間_6,
            Me.txt訪問日_長時間_7,
            Me.txt訪問日_長時間_8,
            Me.txt訪問日_長時間_9,
            Me.txt訪問日_長時間_10,
            Me.txt訪問日_長時間_11,
            Me.txt訪問日_長時間_12,
            Me.txt訪問日_長時間_13,
            Me.txt訪問日_長時間_14,
            Me.txt訪問日_長時間_15,
            Me.txt訪問日_長時間_16,
            Me.txt訪問日_長時間_17,
            Me.txt訪問日_長時間_18,
            Me.txt訪問日_長時間_19,
            Me.txt訪問日_長時間_20,
            Me.txt訪問日_長時間_21,
            Me.txt訪問日_長時間_22,
            Me.txt訪問日_長時間_23,
            Me.txt訪問日_長時間_24,
            Me.txt訪問日_長時間_25,
            Me.txt訪問日_長時間_26,
            Me.txt訪問終了の状況_その他,
            Me.Label65,
            Me.Label66,
            Me.Label67,
            Me.Label68,
            Me.txt訪問開始年月日,
            Me.txt訪問終了年月日,
            Me.txt死亡の状況_年月日,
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
            Me.Label76,
            Me.Line61,
            Me.Line62,
            Me.Label77,
            Me.Line63,
            Me.Line64,
            Me.Label78,
            Me.Label79,
            Me.Label80,
            Me.Label81,
            Me.txt主治医への直近報告年月日,
            Me.Label84,
            Me.Line72,
            Me.LineUnder,
            Me.txt情報提供先の市区町村等の名称,
            Me.txtターミナルケア療養費,
            Me.Label85,
            Me.Label86,
            Me.Label87,
            Me.txt実日数_保険,
            Me.txt実日数_公費1,
            Me.txt実日数_公費2,
            Me.Label88,
            Me.Label94,
            Me.Label95,
            Me.Label99,
            Me.Line77,
            Me.Label100,
            Me.Label101,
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
            Me.txt基本療養費Ⅰ,
            Me.Line80,
            Me.txt精神療養費Ⅰ,
            Me.txt基本療養費Ⅲ,
            Me.txt管理療養費,
            Me.txt精神療養費Ⅳ,
            Me.Label116,
            Me.txt備考,
            Me.circle給付割合_その他,
            Me.txt負担金額_保険,
            Me.circle負担金額_減額_状態_免除,
            Me.circle負担金額_減額_状態_支払猶予,
            Me.lbl請求対象年月,
            Me.txt被保険者証_記号番号,
            Me.txt訪問看護ステーションの住所及び名称,
            Me.txt都道府県番号,
            Me.txtステーションコード,
            Me.txt氏名,
            Me.txt生年月日,
            Me.txt公費負担者番号_1,
            Me.txt公費負担者番号_2,
            Me.txt公費負担医療受給者番号_2,
            Me.txt公費負担医療受給者番号_1,
            Me.txt保険_種類,
            Me.txt保険_単独併用,
            Me.txt保険_本人家族,
            Me.txt保険者番号,
            Me.txt訪問した住所,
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
            Me.Line102,
            Me.Line103,
            Me.Line104,
            Me.Label20,
            Me.Line81,
            Me.txt該当する疾病等,
            Me.txt情報提供先の学校等の名称,
            Me.txt情報提供先の医療機関等の名称,
            Me.Line67,
            Me.Line75,
            Me.Label21,
            Me.Label22,
            Me.Label115,
            Me.Line106,
            Me.circle情報提供_市区町村,
            Me.circle情報提供_学校,
            Me.circle情報提供_医療機関,
            Me.Line107,
            Me.lbl生年月日_新元,
            Me.circle生年月日_令和,
            Me.Line26,
            Me.Shape1,
            Me.Label82,
            Me.Line65,
            Me.Line108,
            Me.Line109,
            Me.Line110,
            Me.Line111,
            Me.Line112,
            Me.Line49,
            Me.Line113,
            Me.txt精神療養費Ⅲ,
            Me.Line115,
            Me.TextBox1,
            Me.TextBox2,
            Me.Line59,
            Me.Line116,
            Me.Line50,
            Me.Line117,
            Me.Line118,
            Me.Line119,
            Me.Line120,
            Me.Line121,
            Me.Line122,
            Me.Line123,
            Me.Line124,
            Me.Line125,
            Me.Line126,
            Me.Line127,
            Me.Line128,
            Me.Line129,
            Me.Line130,
            Me.Line131,
            Me.Line132,
            Me.Line133,
            Me.Line134,
            Me.Line135,
            Me.Line136,
            Me.Line137,
            Me.Line138,
            Me.Line139,
            Me.Line140,
            Me.Line141,
            Me.Line142,
            Me.Line143,
            Me.Line144,
            Me.Line145,
            Me.Line146,
            Me.Line147,
            Me.Line148,
            Me.Label110,
            Me.Label111,
            Me.Label112,
            Me.Label122,
            Me.Label123,
            Me.Label124,
            Me.Label125,
            Me.Label126,
            Me.Label127,
            Me.Label128,
            Me.Label129,
            Me.Label130,
            Me.Label131,
            Me.Label132,
            Me.Label133,
            Me.Label134,
            Me.Label135,
            Me.Label136,
            Me.Label137,
            Me.Label138,
            Me.Label139,
            Me.Label140,
            Me.Label141,
            Me.Label142,
            Me.Label143,
            Me.Label144,
            Me.Label145,
            Me.Label146,
            Me.Label147,
            Me.Label148,
            Me.Label149,
            Me.Label150,
            Me.Label151,
            Me.txt精神基本療養費Ⅰ及びⅢの加算,
            Me.Line151,
            Me.Line152,
            Me.txt基本療養費Ⅱ,
            Me.Label113,
            Me.Label83,
            Me.Label152,
            Me.Line68,
            Me.Line66,
            Me.txt情報提供療養費1,
            Me.Label96,
            Me.Label97,
            Me.Label98,
            Me.txt基本療養費Ⅰ及びⅡの加算,
            Me.Label153,
            Me.Line70,
            Me.txt情報提供先_学校等_前回算定年月,
            Me.Line10,
            Me.Line69,
            Me.TextBox3,
            Me.TextBox4,
            Me.TextBox5,
            Me.TextBox6,
            Me.TextBox7,
            Me.Line60,
            Me.Line40,
            Me.Line153,
            Me.Line154,
            Me.Line155,
            Me.Line156,
            Me.Line157,
            Me.Line158,
            Me.Line159,
            Me.Label117,
            Me.Label154,
            Me.Label155,
            Me.Line160,
            Me.Label156,
            Me.Line161,
            Me.Label158,
            Me.Label159,
            Me.Label160,
            Me.Line74,
            Me.Line76,
            Me.Line150,
            Me.Line162,
            Me.Line163,
            Me.Line164,
            Me.Line165,
            Me.Label118,
            Me.Label161,
            Me.Label162,
            Me.Line73,
            Me.Label89,
            Me.Label90,
            Me.Label91,
            Me.Label93,
            Me.Label102,
            Me.Label103,
            Me.Label104,
            Me.Label163,
            Me.Label164,
            Me.Label165,
            Me.Label166,
            Me.Line166,
            Me.Label167,
            Me.Label168,
            Me.txt情報提供先_学校等_転園転学回数,
            Me.circle情報提供_学校等_転園転学,
            Me.circle情報提供_学校等_入園入学,
            Me.Line167,
            Me.Line168,
            Me.Label169,
            Me.txt情報提供療養費2,
            Me.txt情報提供療養費3,
            Me.Label170,
            Me.Label114,
            Me.Label109,
            Me.txt被保険者証_枝番,
            Me.Line114,
            Me.Line169,
            Me.Line170,
            Me.Line171,
            Me.Label171,
            Me.Label172,
            Me.Label92,
            Me.Label157,
            Me.Line71,
            Me.Line149,
            Me.Line172,
            Me.Line173,
            Me.Line174,
            Me.Line175,
            Me.Label173,
            Me.Line176,
            Me.Line177,
            Me.Line178,
            Me.Label176,
            Me.txt訪問終了時刻,
            Me.txt死亡の状況_時刻,
            Me.txt訪問日_1,
            Me.txt訪問日_2,
            Me.txt訪問日_3,
            Me.txt訪問日_4,
            Me.txt訪問日_5,
            Me.txt訪問日_6,
            Me.txt訪問日_7,
            Me.txt訪問日_8,
            Me.txt訪問日_9,
            Me.txt訪問日_10,
            Me.txt訪問日_11,
            Me.txt訪問日_12,
            Me.txt訪問日_13,
            Me.txt訪問日_14,
            Me.txt訪問日_15,
            Me.txt訪問日_16,
            Me.txt訪問日_長時間_27,
            Me.txt訪問日_長時間_28,
            Me.txt訪問日_長時間_29,
            Me.txt訪問日_長時間_30,
            Me.txt訪問日_長時間_31,
            Me.txt訪問日_複数名_1,
            Me.txt訪問日_複数名_2,
            Me.txt訪問日_複数名_3,
            Me.txt訪問日_複数名_4,
            Me.txt訪問日_複数名_5,
            Me.txt訪問日_複数名_6,
            Me.txt訪問日_複数名_7,
            Me.txt訪問日_複数名_8,
            Me.txt訪問日_複数名_9,
            Me.txt訪問日_複数名_10,
            Me.txt訪問日_複数名_11,
            Me.txt訪問日_複数名_12,
            Me.txt訪問日_複数名_13,
            Me.txt訪問日_複数名_14,
            Me.txt訪問日_複数名_15,
            Me.txt訪問日_複数名_16,
            Me.txt訪問日_複数名_17,
            Me.txt訪問日_複数名_18,
            Me.txt訪問日_複数名_19,
            Me.txt訪問日_複数名_20,
            Me.txt訪問日_複数名_21,
            Me.txt訪問日_複数名_22,
            Me.txt訪問日_複数名_23,
            Me.txt訪問日_複数名_24,
            Me.txt訪問日_複数名_25,
            Me.txt訪問日_複数名_26,
            Me.txt訪問日_複数名_27,
            Me.txt訪問日_複数名_28,
            Me.txt訪問日_複数名_29,
            Me.txt訪問日_複数名_30,
            Me.txt訪問日_複数名_31,
            Me.txt訪問日_同一建物_1,
            Me.txt訪問日_同一建物_2,
            Me.txt訪問日_同一建物_3,
            Me.txt訪問日_同一建物_4,
            Me.txt訪問日_同一建物_5,
            Me.txt訪問日_同一建物_6,
            Me.txt訪問日_同一建物_7,
            Me.txt訪問日_同一建物_8,
            Me.txt訪問日_同一建物_9,
            Me.txt訪問日_同一建物_10,
            Me.txt訪問日_同一建物_11,
            Me.txt訪問日_同一建物_12,
            Me.txt訪問日_同一建物_13,
            Me.txt訪問日_同一建物_14,
            Me.txt訪問日_同一建物_15,
            Me.txt訪問日_同一建物_16,
            Me.txt訪問日_同一建物_17,
            Me.txt訪問日_同一建物_18,
            Me.txt訪問日_同一建物_19,
            Me.txt訪問日_同一建物_20,
            Me.txt訪問日_同一建物_21,
            Me.txt訪問日_同一建物_22,
            Me.txt訪問日_同一建物_23,
            Me.txt訪問日_同一建物_24,
            Me.txt訪問日_同一建物_25,
            Me.txt訪問日_同一建物_26,
            Me.txt訪問日_同一建物_27,
            Me.txt訪問日_同一建物_28,
            Me.txt訪問日_同一建物_29,
            Me.txt訪問日_同一建物_30,
            Me.txt訪問日_同一建物_31,
            Me.txt訪問日_同一緊急_1,
            Me.txt訪問日_同一緊急_2,
            Me.txt訪問日_同一緊急_3,
            Me.txt訪問日_同一緊急_4,
            Me.txt訪問日_同一緊急_5,
            Me.txt訪問日_同一緊急_6,
            Me.txt訪問日_同一緊急_7,
            Me.txt訪問日_同一緊急_8,
            Me.txt訪問日_同一緊急_9,
            Me.txt訪問日_同一緊急_10,
            Me.txt訪問日_同一緊急_11,
            Me.txt訪問日_同一緊急_12,
            Me.txt訪問日_同一緊急_13,
            Me.txt訪問日_同一緊急_14,
            Me.txt訪問日_同一緊急_15,
            Me.txt訪問日_同一緊急_16,
            Me.txt訪問日_同一緊急_17,
            Me.txt訪問日_同一緊急_18,
            Me.txt訪問日_同一緊急_19,
            Me.txt訪問日_同一緊急_20,
            Me.txt訪問日_同一緊急_21,
            Me.txt訪問日_同一緊急_22,
            Me.txt訪問日_同一緊急_23,
            Me.txt訪問日_同一緊急_24,
            Me.txt訪問日_同一緊急_25,
            Me.txt訪問日_同一緊急_26,
            Me.txt訪問日_同一緊急_27,
            Me.txt訪問日_同一緊急_28,
            Me.txt訪問日_同一緊急_29,
            Me.txt訪問日_同一緊急_30,
            Me.txt訪問日_同一緊急_31,
            Me.Label177,
            Me.Line179,
            Me.Line180,
            Me.Line181,
            Me.Line182,
            Me.Line183,
            Me.Line184,
            Me.Line185,
            Me.Line105,
            Me.circle負担金額_減額_単位_割,
            Me.circle負担金額_減額_単位_円,
            Me.Line186,
            Me.Line187,
            Me.Line188,
            Me.Line189,
            Me.Line190,
            Me.TextBox8,
            Me.TextBox9,
            Me.Label1,
            Me.Label2,
            Me.Label3,
            Me.Label7,
            Me.Label8,
            Me.Label14,
            Me.Label15,
            Me.Line3,
            Me.Line4,
            Me.Label23,
            Me.Label24,
            Me.Label25,
            Me.Label6,
            Me.Label9,
            Me.Label10,
            Me.Label11,
            Me.Label13,
            Me.Label18,
            Me.Label19,
            Me.Label26,
            Me.Label27,
            Me.Label28,
            Me.Label29,
            Me.Label30,
            Me.Label32,
            Me.Label33,
            Me.TextBox19,
            Me.Label34,
            Me.Label35,
            Me.Label37,
            Me.Label38,
            Me.Label39,
            Me.Label40,
            Me.Shape31,
            Me.Label16,
            Me.TextBox27,
            Me.Label41,
            Me.Line1,
            Me.Line2,
            Me.Line5,
            Me.Line6,
            Me.Line7,
            Me.Line8,
            Me.Line9,
            Me.Line11,
            Me.Line12,
            Me.Line13,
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
            Me.Line28,
            Me.Line29,
            Me.Line27,
            Me.Line30,
            Me.Line31,
            Me.Line32,
            Me.Line33,
            Me.Line34
        })
        ' Layout: each value under a heading that names it, within one A4 page (inches); what no value needs is hidden.
        Me.Label4.Location = New PointF(0.000!, 0.000!) : Me.Label4.Size = New SizeF(0.900!, 0.089!) : Me.Label4.Text = "請求対象年月" : Me.Label4.Style = "font-size: 4pt"
        Me.lbl請求対象年月.Location = New PointF(0.000!, 0.089!) : Me.lbl請求対象年月.Size = New SizeF(0.900!, 0.111!)
        Me.Label5.Location = New PointF(0.960!, 0.000!) : Me.Label5.Size = New SizeF(0.550!, 0.089!) : Me.Label5.Text = "都道府県番号" : Me.Label5.Style = "font-size: 4pt"
        Me.txt都道府県番号.Location = New PointF(0.960!, 0.089!) : Me.txt都道府県番号.Size = New SizeF(0.550!, 0.111!)
        Me.Label12.Location = New PointF(1.570!, 0.000!) : Me.Label12.Size = New SizeF(0.750!, 0.089!) : Me.Label12.Text = "ステーションコード" : Me.Label12.Style = "font-size: 4pt"
        Me.txtステーションコード.Location = New PointF(1.570!, 0.089!) : Me.txtステーションコード.Size = New SizeF(0.750!, 0.111!)
        Me.Label17.Location = New PointF(2.380!, 0.000!) : Me.Label17.Size = New SizeF(0.700!, 0.089!) : Me.Label17.Text = "保険種類" : Me.Label17.Style = "font-size: 4pt"
        Me.txt保険_種類.Location = New PointF(2.380!, 0.089!) : Me.txt保険_種類.Size = New SizeF(0.700!, 0.111!)
        Me.Label31.Location = New PointF(3.140!, 0.000!) : Me.Label31.Size = New SizeF(0.600!, 0.089!) : Me.Label31.Text = "単独・併用" : Me.Label31.Style = "font-size: 4pt"
        Me.txt保険_単独併用.Location = New PointF(3.140!, 0.089!) : Me.txt保険_単独併用.Size = New SizeF(0.600!, 0.111!)
        Me.Label36.Location = New PointF(3.800!, 0.000!) : Me.Label36.Size = New SizeF(0.600!, 0.089!) : Me.Label36.Text = "本人・家族" : Me.Label36.Style = "font-size: 4pt"
        Me.txt保険_本人家族.Location = New PointF(3.800!, 0.089!) : Me.txt保険_本人家族.Size = New SizeF(0.600!, 0.111!)
        Me.Label42.Location = New PointF(4.460!, 0.000!) : Me.Label42.Size = New SizeF(0.700!, 0.089!) : Me.Label42.Text = "保険者番号" : Me.Label42.Style = "font-size: 4pt"
        Me.txt保険者番号.Location = New PointF(4.460!, 0.089!) : Me.txt保険者番号.Size = New SizeF(0.700!, 0.111!)
        Me.Label43.Location = New PointF(5.220!, 0.000!) : Me.Label43.Size = New SizeF(0.350!, 0.089!) : Me.Label43.Text = "枝番" : Me.Label43.Style = "font-size: 4pt"
        Me.txt被保険者証_枝番.Location = New PointF(5.220!, 0.089!) : Me.txt被保険者証_枝番.Size = New SizeF(0.350!, 0.111!)
        Me.Label44.Location = New PointF(0.000!, 0.220!) : Me.Label44.Size = New SizeF(0.850!, 0.089!) : Me.Label44.Text = "公費負担者番号①" : Me.Label44.Style = "font-size: 4pt"
        Me.txt公費負担者番号_1.Location = New PointF(0.000!, 0.309!) : Me.txt公費負担者番号_1.Size = New SizeF(0.850!, 0.111!)
        Me.Label45.Location = New PointF(0.910!, 0.220!) : Me.Label45.Size = New SizeF(1.350!, 0.089!) : Me.Label45.Text = "公費負担医療の受給者番号①" : Me.Label45.Style = "font-size: 4pt"
        Me.txt公費負担医療受給者番号_1.Location = New PointF(0.910!, 0.309!) : Me.txt公費負担医療受給者番号_1.Size = New SizeF(1.350!, 0.111!)
        Me.Label46.Location = New PointF(2.320!, 0.220!) : Me.Label46.Size = New SizeF(0.850!, 0.089!) : Me.Label46.Text = "公費負担者番号②" : Me.Label46.Style = "font-size: 4pt"
        Me.txt公費負担者番号_2.Location = New PointF(2.320!, 0.309!) : Me.txt公費負担者番号_2.Size = New SizeF(0.850!, 0.111!)
        Me.Label48.Location = New PointF(3.230!, 0.220!) : Me.Label48.Size = New SizeF(1.350!, 0.089!) : Me.Label48.Text = "公費負担医療の受給者番号②" : Me.Label48.Style = "font-size: 4pt"
        Me.txt公費負担医療受給者番号_2.Location = New PointF(3.230!, 0.309!) : Me.txt公費負担医療受給者番号_2.Size = New SizeF(1.350!, 0.111!)
        Me.Label47.Location = New PointF(4.640!, 0.220!) : Me.Label47.Size = New SizeF(2.300!, 0.089!) : Me.Label47.Text = "被保険者証・被保険者手帳等の記号・番号" : Me.Label47.Style = "font-size: 4pt"
        Me.txt被保険者証_記号番号.Location = New PointF(4.640!, 0.309!) : Me.txt被保険者証_記号番号.Size = New SizeF(2.300!, 0.222!)
        Me.Label49.Location = New PointF(0.000!, 0.551!) : Me.Label49.Size = New SizeF(1.864!, 0.089!) : Me.Label49.Text = "給付割合" : Me.Label49.Style = "font-size: 4pt"
        Me.circle給付_10割.Location = New PointF(0.000!, 0.652!) : Me.circle給付_10割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_10割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_10割.Visible = False : Me.circle給付_10割.Tag = 10
        Me.Label50.Location = New PointF(0.090!, 0.640!) : Me.Label50.Size = New SizeF(0.203!, 0.111!) : Me.Label50.Text = "10割"
        Me.circle給付_9割.Location = New PointF(0.293!, 0.652!) : Me.circle給付_9割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_9割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_9割.Visible = False : Me.circle給付_9割.Tag = 9
        Me.Label51.Location = New PointF(0.383!, 0.640!) : Me.Label51.Size = New SizeF(0.161!, 0.111!) : Me.Label51.Text = "9割"
        Me.circle給付_8割.Location = New PointF(0.544!, 0.652!) : Me.circle給付_8割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_8割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_8割.Visible = False : Me.circle給付_8割.Tag = 8
        Me.Label52.Location = New PointF(0.634!, 0.640!) : Me.Label52.Size = New SizeF(0.161!, 0.111!) : Me.Label52.Text = "8割"
        Me.circle給付_7割.Location = New PointF(0.795!, 0.652!) : Me.circle給付_7割.Size = New SizeF(0.080!, 0.080!) : Me.circle給付_7割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付_7割.Visible = False : Me.circle給付_7割.Tag = 7
        Me.Label53.Location = New PointF(0.885!, 0.640!) : Me.Label53.Size = New SizeF(0.161!, 0.111!) : Me.Label53.Text = "7割"
        Me.circle給付割合_その他.Location = New PointF(1.046!, 0.652!) : Me.circle給付割合_その他.Size = New SizeF(0.080!, 0.080!) : Me.circle給付割合_その他.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle給付割合_その他.Visible = False
        Me.Label54.Location = New PointF(1.136!, 0.640!) : Me.Label54.Size = New SizeF(0.258!, 0.111!) : Me.Label54.Text = "その他"
        Me.txt給付割合_その他.Location = New PointF(1.414!, 0.640!) : Me.txt給付割合_その他.Size = New SizeF(0.450!, 0.111!)
        Me.Label55.Location = New PointF(1.924!, 0.551!) : Me.Label55.Size = New SizeF(1.400!, 0.089!) : Me.Label55.Text = "氏名" : Me.Label55.Style = "font-size: 4pt"
        Me.txt氏名.Location = New PointF(1.924!, 0.640!) : Me.txt氏名.Size = New SizeF(1.400!, 0.111!)
        Me.Label56.Location = New PointF(3.384!, 0.551!) : Me.Label56.Size = New SizeF(0.419!, 0.089!) : Me.Label56.Text = "性別" : Me.Label56.Style = "font-size: 4pt"
        Me.circle性別_男.Location = New PointF(3.384!, 0.652!) : Me.circle性別_男.Size = New SizeF(0.080!, 0.080!) : Me.circle性別_男.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle性別_男.Visible = False
        Me.Label57.Location = New PointF(3.474!, 0.640!) : Me.Label57.Size = New SizeF(0.119!, 0.111!) : Me.Label57.Text = "男"
        Me.circle性別_女.Location = New PointF(3.594!, 0.652!) : Me.circle性別_女.Size = New SizeF(0.080!, 0.080!) : Me.circle性別_女.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle性別_女.Visible = False
        Me.Label58.Location = New PointF(3.684!, 0.640!) : Me.Label58.Size = New SizeF(0.119!, 0.111!) : Me.Label58.Text = "女"
        Me.Label59.Location = New PointF(3.863!, 0.551!) : Me.Label59.Size = New SizeF(2.014!, 0.089!) : Me.Label59.Text = "生年月日" : Me.Label59.Style = "font-size: 4pt"
        Me.circle生年月日_明治.Location = New PointF(3.863!, 0.652!) : Me.circle生年月日_明治.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_明治.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_明治.Visible = False : Me.circle生年月日_明治.Tag = "明治"
        Me.Label60.Location = New PointF(3.953!, 0.640!) : Me.Label60.Size = New SizeF(0.189!, 0.111!) : Me.Label60.Text = "明治"
        Me.circle生年月日_大正.Location = New PointF(4.142!, 0.652!) : Me.circle生年月日_大正.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_大正.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_大正.Visible = False : Me.circle生年月日_大正.Tag = "大正"
        Me.Label61.Location = New PointF(4.232!, 0.640!) : Me.Label61.Size = New SizeF(0.189!, 0.111!) : Me.Label61.Text = "大正"
        Me.circle生年月日_昭和.Location = New PointF(4.421!, 0.652!) : Me.circle生年月日_昭和.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_昭和.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_昭和.Visible = False : Me.circle生年月日_昭和.Tag = "昭和"
        Me.Label62.Location = New PointF(4.511!, 0.640!) : Me.Label62.Size = New SizeF(0.189!, 0.111!) : Me.Label62.Text = "昭和"
        Me.circle生年月日_平成.Location = New PointF(4.700!, 0.652!) : Me.circle生年月日_平成.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_平成.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_平成.Visible = False : Me.circle生年月日_平成.Tag = "平成"
        Me.Label63.Location = New PointF(4.790!, 0.640!) : Me.Label63.Size = New SizeF(0.189!, 0.111!) : Me.Label63.Text = "平成"
        Me.circle生年月日_令和.Location = New PointF(4.979!, 0.652!) : Me.circle生年月日_令和.Size = New SizeF(0.080!, 0.080!) : Me.circle生年月日_令和.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle生年月日_令和.Visible = False : Me.circle生年月日_令和.Tag = "令和"
        Me.lbl生年月日_新元.Location = New PointF(5.069!, 0.640!) : Me.lbl生年月日_新元.Size = New SizeF(0.189!, 0.111!) : Me.lbl生年月日_新元.Text = "令和"
        Me.txt生年月日.Location = New PointF(5.278!, 0.640!) : Me.txt生年月日.Size = New SizeF(0.600!, 0.111!)
        Me.Label64.Location = New PointF(0.000!, 0.771!) : Me.Label64.Size = New SizeF(1.300!, 0.089!) : Me.Label64.Text = "訪問した場所" : Me.Label64.Style = "font-size: 4pt"
        Me.txt訪問した住所.Location = New PointF(0.000!, 0.860!) : Me.txt訪問した住所.Size = New SizeF(1.300!, 0.222!)
        Me.Label65.Location = New PointF(1.360!, 0.771!) : Me.Label65.Size = New SizeF(2.600!, 0.089!) : Me.Label65.Text = "訪問看護ステーションの所在地及び名称" : Me.Label65.Style = "font-size: 4pt"
        Me.txt訪問看護ステーションの住所及び名称.Location = New PointF(1.360!, 0.860!) : Me.txt訪問看護ステーションの住所及び名称.Size = New SizeF(2.600!, 0.556!)
        Me.Label66.Location = New PointF(4.020!, 0.771!) : Me.Label66.Size = New SizeF(1.614!, 0.089!) : Me.Label66.Text = "職務上の理由" : Me.Label66.Style = "font-size: 4pt"
        Me.circle職務上の理由_1.Location = New PointF(4.020!, 0.872!) : Me.circle職務上の理由_1.Size = New SizeF(0.080!, 0.080!) : Me.circle職務上の理由_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle職務上の理由_1.Visible = False : Me.circle職務上の理由_1.Tag = 1
        Me.Label67.Location = New PointF(4.110!, 0.860!) : Me.Label67.Size = New SizeF(0.342!, 0.111!) : Me.Label67.Text = "1 職務上"
        Me.circle職務上の理由_2.Location = New PointF(4.452!, 0.872!) : Me.circle職務上の理由_2.Size = New SizeF(0.080!, 0.080!) : Me.circle職務上の理由_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle職務上の理由_2.Visible = False : Me.circle職務上の理由_2.Tag = 2
        Me.Label68.Location = New PointF(4.542!, 0.860!) : Me.Label68.Size = New SizeF(0.592!, 0.111!) : Me.Label68.Text = "2 下船後3月以内"
        Me.circle職務上の理由_3.Location = New PointF(5.133!, 0.872!) : Me.circle職務上の理由_3.Size = New SizeF(0.080!, 0.080!) : Me.circle職務上の理由_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle職務上の理由_3.Visible = False : Me.circle職務上の理由_3.Tag = 3
        Me.Label69.Location = New PointF(5.223!, 0.860!) : Me.Label69.Size = New SizeF(0.411!, 0.111!) : Me.Label69.Text = "3 通勤災害"
        Me.Label70.Location = New PointF(5.694!, 0.771!) : Me.Label70.Size = New SizeF(0.600!, 0.089!) : Me.Label70.Text = "特記" : Me.Label70.Style = "font-size: 4pt"
        Me.txt特記.Location = New PointF(5.694!, 0.860!) : Me.txt特記.Size = New SizeF(0.600!, 0.111!)
        Me.Label71.Location = New PointF(0.000!, 1.436!) : Me.Label71.Size = New SizeF(1.700!, 0.089!) : Me.Label71.Text = "心身の状態" : Me.Label71.Style = "font-size: 4pt"
        Me.txt心身の状態.Location = New PointF(0.000!, 1.524!) : Me.txt心身の状態.Size = New SizeF(1.700!, 0.556!)
        Me.Label72.Location = New PointF(1.760!, 1.436!) : Me.Label72.Size = New SizeF(2.000!, 0.089!) : Me.Label72.Text = "主たる傷病名" : Me.Label72.Style = "font-size: 4pt"
        Me.txt主たる傷病名.Location = New PointF(1.760!, 1.524!) : Me.txt主たる傷病名.Size = New SizeF(2.000!, 0.556!)
        Me.Label73.Location = New PointF(3.820!, 1.436!) : Me.Label73.Size = New SizeF(1.101!, 0.089!) : Me.Label73.Text = "基準告示第２の１に規定する疾病等の有無" : Me.Label73.Style = "font-size: 4pt"
        Me.circle疾病の有無_1.Location = New PointF(3.820!, 1.536!) : Me.circle疾病の有無_1.Size = New SizeF(0.080!, 0.080!) : Me.circle疾病の有無_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle疾病の有無_1.Visible = False
        Me.Label74.Location = New PointF(3.910!, 1.524!) : Me.Label74.Size = New SizeF(0.314!, 0.111!) : Me.Label74.Text = "1 別表7"
        Me.circle疾病の有無_2.Location = New PointF(4.224!, 1.536!) : Me.circle疾病の有無_2.Size = New SizeF(0.080!, 0.080!) : Me.circle疾病の有無_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle疾病の有無_2.Visible = False
        Me.Label75.Location = New PointF(4.314!, 1.524!) : Me.Label75.Size = New SizeF(0.314!, 0.111!) : Me.Label75.Text = "2 別表8"
        Me.circle疾病の有無_3.Location = New PointF(4.628!, 1.536!) : Me.circle疾病の有無_3.Size = New SizeF(0.080!, 0.080!) : Me.circle疾病の有無_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle疾病の有無_3.Visible = False
        Me.Label76.Location = New PointF(4.718!, 1.524!) : Me.Label76.Size = New SizeF(0.203!, 0.111!) : Me.Label76.Text = "3 無"
        Me.Label77.Location = New PointF(4.981!, 1.436!) : Me.Label77.Size = New SizeF(1.500!, 0.089!) : Me.Label77.Text = "該当する疾病等" : Me.Label77.Style = "font-size: 4pt"
        Me.txt該当する疾病等.Location = New PointF(4.981!, 1.524!) : Me.txt該当する疾病等.Size = New SizeF(1.500!, 0.333!)
        Me.Label78.Location = New PointF(0.000!, 2.100!) : Me.Label78.Size = New SizeF(3.300!, 0.089!) : Me.Label78.Text = "指示期間" : Me.Label78.Style = "font-size: 4pt"
        Me.txt指示期間.Location = New PointF(0.000!, 2.189!) : Me.txt指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label79.Location = New PointF(3.360!, 2.100!) : Me.Label79.Size = New SizeF(3.300!, 0.089!) : Me.Label79.Text = "特別指示期間" : Me.Label79.Style = "font-size: 4pt"
        Me.txt特別指示期間.Location = New PointF(3.360!, 2.189!) : Me.txt特別指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label80.Location = New PointF(0.000!, 2.320!) : Me.Label80.Size = New SizeF(3.300!, 0.089!) : Me.Label80.Text = "精神指示期間" : Me.Label80.Style = "font-size: 4pt"
        Me.txt精神指示期間.Location = New PointF(0.000!, 2.409!) : Me.txt精神指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label81.Location = New PointF(3.360!, 2.320!) : Me.Label81.Size = New SizeF(3.300!, 0.089!) : Me.Label81.Text = "精神特別指示期間" : Me.Label81.Style = "font-size: 4pt"
        Me.txt精神特別指示期間.Location = New PointF(3.360!, 2.409!) : Me.txt精神特別指示期間.Size = New SizeF(3.300!, 0.111!)
        Me.Label84.Location = New PointF(0.000!, 2.540!) : Me.Label84.Size = New SizeF(0.950!, 0.089!) : Me.Label84.Text = "訪問開始年月日" : Me.Label84.Style = "font-size: 4pt"
        Me.txt訪問開始年月日.Location = New PointF(0.000!, 2.629!) : Me.txt訪問開始年月日.Size = New SizeF(0.950!, 0.111!)
        Me.Label85.Location = New PointF(1.010!, 2.540!) : Me.Label85.Size = New SizeF(0.950!, 0.089!) : Me.Label85.Text = "訪問終了年月日" : Me.Label85.Style = "font-size: 4pt"
        Me.txt訪問終了年月日.Location = New PointF(1.010!, 2.629!) : Me.txt訪問終了年月日.Size = New SizeF(0.950!, 0.111!)
        Me.Label86.Location = New PointF(2.020!, 2.540!) : Me.Label86.Size = New SizeF(0.700!, 0.089!) : Me.Label86.Text = "訪問終了時刻" : Me.Label86.Style = "font-size: 4pt"
        Me.txt訪問終了時刻.Location = New PointF(2.020!, 2.629!) : Me.txt訪問終了時刻.Size = New SizeF(0.700!, 0.111!)
        Me.Label87.Location = New PointF(2.780!, 2.540!) : Me.Label87.Size = New SizeF(3.039!, 0.089!) : Me.Label87.Text = "訪問終了の状況" : Me.Label87.Style = "font-size: 4pt"
        Me.circle訪問終了の状況_1.Location = New PointF(2.780!, 2.641!) : Me.circle訪問終了の状況_1.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_1.Visible = False : Me.circle訪問終了の状況_1.Tag = 1
        Me.Label88.Location = New PointF(2.870!, 2.629!) : Me.Label88.Size = New SizeF(0.272!, 0.111!) : Me.Label88.Text = "1 軽快"
        Me.circle訪問終了の状況_2.Location = New PointF(3.142!, 2.641!) : Me.circle訪問終了の状況_2.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_2.Visible = False : Me.circle訪問終了の状況_2.Tag = 2
        Me.Label94.Location = New PointF(3.232!, 2.629!) : Me.Label94.Size = New SizeF(0.272!, 0.111!) : Me.Label94.Text = "2 施設"
        Me.circle訪問終了の状況_3.Location = New PointF(3.504!, 2.641!) : Me.circle訪問終了の状況_3.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_3.Visible = False : Me.circle訪問終了の状況_3.Tag = 3
        Me.Label95.Location = New PointF(3.594!, 2.629!) : Me.Label95.Size = New SizeF(0.411!, 0.111!) : Me.Label95.Text = "3 医療機関"
        Me.circle訪問終了の状況_4.Location = New PointF(4.006!, 2.641!) : Me.circle訪問終了の状況_4.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_4.Visible = False : Me.circle訪問終了の状況_4.Tag = 4
        Me.Label99.Location = New PointF(4.096!, 2.629!) : Me.Label99.Size = New SizeF(0.272!, 0.111!) : Me.Label99.Text = "4 死亡"
        Me.circle訪問終了の状況_5.Location = New PointF(4.368!, 2.641!) : Me.circle訪問終了の状況_5.Size = New SizeF(0.080!, 0.080!) : Me.circle訪問終了の状況_5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle訪問終了の状況_5.Visible = False : Me.circle訪問終了の状況_5.Tag = 5
        Me.Label100.Location = New PointF(4.458!, 2.629!) : Me.Label100.Size = New SizeF(0.342!, 0.111!) : Me.Label100.Text = "5 その他"
        Me.txt訪問終了の状況_その他.Location = New PointF(4.819!, 2.629!) : Me.txt訪問終了の状況_その他.Size = New SizeF(1.000!, 0.111!)
        Me.Label101.Location = New PointF(0.000!, 2.760!) : Me.Label101.Size = New SizeF(0.950!, 0.089!) : Me.Label101.Text = "死亡の年月日" : Me.Label101.Style = "font-size: 4pt"
        Me.txt死亡の状況_年月日.Location = New PointF(0.000!, 2.849!) : Me.txt死亡の状況_年月日.Size = New SizeF(0.950!, 0.111!)
        Me.Label105.Location = New PointF(1.010!, 2.760!) : Me.Label105.Size = New SizeF(0.700!, 0.089!) : Me.Label105.Text = "死亡の時刻" : Me.Label105.Style = "font-size: 4pt"
        Me.txt死亡の状況_時刻.Location = New PointF(1.010!, 2.849!) : Me.txt死亡の状況_時刻.Size = New SizeF(0.700!, 0.111!)
        Me.Label106.Location = New PointF(1.770!, 2.760!) : Me.Label106.Size = New SizeF(2.770!, 0.089!) : Me.Label106.Text = "死亡の場所" : Me.Label106.Style = "font-size: 4pt"
        Me.circle死亡の状況_1.Location = New PointF(1.770!, 2.861!) : Me.circle死亡の状況_1.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_1.Visible = False : Me.circle死亡の状況_1.Tag = 1
        Me.Label107.Location = New PointF(1.860!, 2.849!) : Me.Label107.Size = New SizeF(0.272!, 0.111!) : Me.Label107.Text = "1 自宅"
        Me.circle死亡の状況_2.Location = New PointF(2.132!, 2.861!) : Me.circle死亡の状況_2.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_2.Visible = False : Me.circle死亡の状況_2.Tag = 2
        Me.Label108.Location = New PointF(2.222!, 2.849!) : Me.Label108.Size = New SizeF(0.272!, 0.111!) : Me.Label108.Text = "2 施設"
        Me.circle死亡の状況_3.Location = New PointF(2.494!, 2.861!) : Me.circle死亡の状況_3.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_3.Visible = False : Me.circle死亡の状況_3.Tag = 3
        Me.Label116.Location = New PointF(2.584!, 2.849!) : Me.Label116.Size = New SizeF(0.272!, 0.111!) : Me.Label116.Text = "3 病院"
        Me.circle死亡の状況_4.Location = New PointF(2.857!, 2.861!) : Me.circle死亡の状況_4.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_4.Visible = False : Me.circle死亡の状況_4.Tag = 4
        Me.Label119.Location = New PointF(2.947!, 2.849!) : Me.Label119.Size = New SizeF(0.342!, 0.111!) : Me.Label119.Text = "4 診療所"
        Me.circle死亡の状況_5.Location = New PointF(3.288!, 2.861!) : Me.circle死亡の状況_5.Size = New SizeF(0.080!, 0.080!) : Me.circle死亡の状況_5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle死亡の状況_5.Visible = False : Me.circle死亡の状況_5.Tag = 5
        Me.Label120.Location = New PointF(3.378!, 2.849!) : Me.Label120.Size = New SizeF(0.342!, 0.111!) : Me.Label120.Text = "5 その他"
        Me.txt死亡の状況_場所_その他.Location = New PointF(3.740!, 2.849!) : Me.txt死亡の状況_場所_その他.Size = New SizeF(0.800!, 0.111!)
        Me.Label121.Location = New PointF(4.600!, 2.760!) : Me.Label121.Size = New SizeF(0.550!, 0.089!) : Me.Label121.Text = "実日数 保険" : Me.Label121.Style = "font-size: 4pt"
        Me.txt実日数_保険.Location = New PointF(4.600!, 2.849!) : Me.txt実日数_保険.Size = New SizeF(0.550!, 0.111!)
        Me.Label20.Location = New PointF(5.210!, 2.760!) : Me.Label20.Size = New SizeF(0.600!, 0.089!) : Me.Label20.Text = "実日数 公費①" : Me.Label20.Style = "font-size: 4pt"
        Me.txt実日数_公費1.Location = New PointF(5.210!, 2.849!) : Me.txt実日数_公費1.Size = New SizeF(0.600!, 0.111!)
        Me.Label21.Location = New PointF(5.870!, 2.760!) : Me.Label21.Size = New SizeF(0.600!, 0.089!) : Me.Label21.Text = "実日数 公費②" : Me.Label21.Style = "font-size: 4pt"
        Me.txt実日数_公費2.Location = New PointF(5.870!, 2.849!) : Me.txt実日数_公費2.Size = New SizeF(0.600!, 0.111!)
        Me.Label22.Location = New PointF(0.000!, 2.980!) : Me.Label22.Size = New SizeF(2.600!, 0.089!) : Me.Label22.Text = "主治医の属する医療機関の名称" : Me.Label22.Style = "font-size: 4pt"
        Me.txt主治医の属する医療機関の名称.Location = New PointF(0.000!, 3.069!) : Me.txt主治医の属する医療機関の名称.Size = New SizeF(2.600!, 0.111!)
        Me.Label115.Location = New PointF(2.660!, 2.980!) : Me.Label115.Size = New SizeF(1.600!, 0.089!) : Me.Label115.Text = "主治医の氏名" : Me.Label115.Style = "font-size: 4pt"
        Me.txt主治医の氏名.Location = New PointF(2.660!, 3.069!) : Me.txt主治医の氏名.Size = New SizeF(1.600!, 0.111!)
        Me.Label82.Location = New PointF(4.320!, 2.980!) : Me.Label82.Size = New SizeF(1.200!, 0.089!) : Me.Label82.Text = "主治医への直近報告年月日" : Me.Label82.Style = "font-size: 4pt"
        Me.txt主治医への直近報告年月日.Location = New PointF(4.320!, 3.069!) : Me.txt主治医への直近報告年月日.Size = New SizeF(1.200!, 0.111!)
        Me.Label110.Location = New PointF(0.000!, 3.200!) : Me.Label110.Size = New SizeF(0.500!, 0.089!) : Me.Label110.Text = "訪問日" : Me.Label110.Style = "font-size: 4pt"
        Me.Label111.Location = New PointF(0.550!, 3.200!) : Me.Label111.Size = New SizeF(0.217!, 0.089!) : Me.Label111.Text = "1" : Me.Label111.Style = "font-size: 4pt"
        Me.Label112.Location = New PointF(0.767!, 3.200!) : Me.Label112.Size = New SizeF(0.217!, 0.089!) : Me.Label112.Text = "2" : Me.Label112.Style = "font-size: 4pt"
        Me.Label122.Location = New PointF(0.984!, 3.200!) : Me.Label122.Size = New SizeF(0.217!, 0.089!) : Me.Label122.Text = "3" : Me.Label122.Style = "font-size: 4pt"
        Me.Label123.Location = New PointF(1.201!, 3.200!) : Me.Label123.Size = New SizeF(0.217!, 0.089!) : Me.Label123.Text = "4" : Me.Label123.Style = "font-size: 4pt"
        Me.Label124.Location = New PointF(1.418!, 3.200!) : Me.Label124.Size = New SizeF(0.217!, 0.089!) : Me.Label124.Text = "5" : Me.Label124.Style = "font-size: 4pt"
        Me.Label125.Location = New PointF(1.635!, 3.200!) : Me.Label125.Size = New SizeF(0.217!, 0.089!) : Me.Label125.Text = "6" : Me.Label125.Style = "font-size: 4pt"
        Me.Label126.Location = New PointF(1.852!, 3.200!) : Me.Label126.Size = New SizeF(0.217!, 0.089!) : Me.Label126.Text = "7" : Me.Label126.Style = "font-size: 4pt"
        Me.Label127.Location = New PointF(2.069!, 3.200!) : Me.Label127.Size = New SizeF(0.217!, 0.089!) : Me.Label127.Text = "8" : Me.Label127.Style = "font-size: 4pt"
        Me.Label128.Location = New PointF(2.286!, 3.200!) : Me.Label128.Size = New SizeF(0.217!, 0.089!) : Me.Label128.Text = "9" : Me.Label128.Style = "font-size: 4pt"
        Me.Label129.Location = New PointF(2.503!, 3.200!) : Me.Label129.Size = New SizeF(0.217!, 0.089!) : Me.Label129.Text = "10" : Me.Label129.Style = "font-size: 4pt"
        Me.Label130.Location = New PointF(2.720!, 3.200!) : Me.Label130.Size = New SizeF(0.217!, 0.089!) : Me.Label130.Text = "11" : Me.Label130.Style = "font-size: 4pt"
        Me.Label131.Location = New PointF(2.937!, 3.200!) : Me.Label131.Size = New SizeF(0.217!, 0.089!) : Me.Label131.Text = "12" : Me.Label131.Style = "font-size: 4pt"
        Me.Label132.Location = New PointF(3.154!, 3.200!) : Me.Label132.Size = New SizeF(0.217!, 0.089!) : Me.Label132.Text = "13" : Me.Label132.Style = "font-size: 4pt"
        Me.Label133.Location = New PointF(3.371!, 3.200!) : Me.Label133.Size = New SizeF(0.217!, 0.089!) : Me.Label133.Text = "14" : Me.Label133.Style = "font-size: 4pt"
        Me.Label134.Location = New PointF(3.588!, 3.200!) : Me.Label134.Size = New SizeF(0.217!, 0.089!) : Me.Label134.Text = "15" : Me.Label134.Style = "font-size: 4pt"
        Me.Label135.Location = New PointF(3.805!, 3.200!) : Me.Label135.Size = New SizeF(0.217!, 0.089!) : Me.Label135.Text = "16" : Me.Label135.Style = "font-size: 4pt"
        Me.Label136.Location = New PointF(4.022!, 3.200!) : Me.Label136.Size = New SizeF(0.217!, 0.089!) : Me.Label136.Text = "17" : Me.Label136.Style = "font-size: 4pt"
        Me.Label137.Location = New PointF(4.239!, 3.200!) : Me.Label137.Size = New SizeF(0.217!, 0.089!) : Me.Label137.Text = "18" : Me.Label137.Style = "font-size: 4pt"
        Me.Label138.Location = New PointF(4.456!, 3.200!) : Me.Label138.Size = New SizeF(0.217!, 0.089!) : Me.Label138.Text = "19" : Me.Label138.Style = "font-size: 4pt"
        Me.Label139.Location = New PointF(4.673!, 3.200!) : Me.Label139.Size = New SizeF(0.217!, 0.089!) : Me.Label139.Text = "20" : Me.Label139.Style = "font-size: 4pt"
        Me.Label140.Location = New PointF(4.890!, 3.200!) : Me.Label140.Size = New SizeF(0.217!, 0.089!) : Me.Label140.Text = "21" : Me.Label140.Style = "font-size: 4pt"
        Me.Label141.Location = New PointF(5.107!, 3.200!) : Me.Label141.Size = New SizeF(0.217!, 0.089!) : Me.Label141.Text = "22" : Me.Label141.Style = "font-size: 4pt"
        Me.Label142.Location = New PointF(5.324!, 3.200!) : Me.Label142.Size = New SizeF(0.217!, 0.089!) : Me.Label142.Text = "23" : Me.Label142.Style = "font-size: 4pt"
        Me.Label143.Location = New PointF(5.541!, 3.200!) : Me.Label143.Size = New SizeF(0.217!, 0.089!) : Me.Label143.Text = "24" : Me.Label143.Style = "font-size: 4pt"
        Me.Label144.Location = New PointF(5.758!, 3.200!) : Me.Label144.Size = New SizeF(0.217!, 0.089!) : Me.Label144.Text = "25" : Me.Label144.Style = "font-size: 4pt"
        Me.Label145.Location = New PointF(5.975!, 3.200!) : Me.Label145.Size = New SizeF(0.217!, 0.089!) : Me.Label145.Text = "26" : Me.Label145.Style = "font-size: 4pt"
        Me.Label146.Location = New PointF(6.192!, 3.200!) : Me.Label146.Size = New SizeF(0.217!, 0.089!) : Me.Label146.Text = "27" : Me.Label146.Style = "font-size: 4pt"
        Me.Label147.Location = New PointF(6.409!, 3.200!) : Me.Label147.Size = New SizeF(0.217!, 0.089!) : Me.Label147.Text = "28" : Me.Label147.Style = "font-size: 4pt"
        Me.Label148.Location = New PointF(6.626!, 3.200!) : Me.Label148.Size = New SizeF(0.217!, 0.089!) : Me.Label148.Text = "29" : Me.Label148.Style = "font-size: 4pt"
        Me.Label149.Location = New PointF(6.843!, 3.200!) : Me.Label149.Size = New SizeF(0.217!, 0.089!) : Me.Label149.Text = "30" : Me.Label149.Style = "font-size: 4pt"
        Me.Label150.Location = New PointF(7.060!, 3.200!) : Me.Label150.Size = New SizeF(0.217!, 0.089!) : Me.Label150.Text = "31" : Me.Label150.Style = "font-size: 4pt"
        Me.Label151.Location = New PointF(0.000!, 3.289!) : Me.Label151.Size = New SizeF(0.500!, 0.111!) : Me.Label151.Text = "実施日" : Me.Label151.Style = "font-size: 4pt"
        Me.txt訪問日_1.Location = New PointF(0.550!, 3.289!) : Me.txt訪問日_1.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_1.Style = "text-align: center"
        Me.txt訪問日_2.Location = New PointF(0.767!, 3.289!) : Me.txt訪問日_2.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_2.Style = "text-align: center"
        Me.txt訪問日_3.Location = New PointF(0.984!, 3.289!) : Me.txt訪問日_3.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_3.Style = "text-align: center"
        Me.txt訪問日_4.Location = New PointF(1.201!, 3.289!) : Me.txt訪問日_4.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_4.Style = "text-align: center"
        Me.txt訪問日_5.Location = New PointF(1.418!, 3.289!) : Me.txt訪問日_5.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_5.Style = "text-align: center"
        Me.txt訪問日_6.Location = New PointF(1.635!, 3.289!) : Me.txt訪問日_6.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_6.Style = "text-align: center"
        Me.txt訪問日_7.Location = New PointF(1.852!, 3.289!) : Me.txt訪問日_7.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_7.Style = "text-align: center"
        Me.txt訪問日_8.Location = New PointF(2.069!, 3.289!) : Me.txt訪問日_8.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_8.Style = "text-align: center"
        Me.txt訪問日_9.Location = New PointF(2.286!, 3.289!) : Me.txt訪問日_9.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_9.Style = "text-align: center"
        Me.txt訪問日_10.Location = New PointF(2.503!, 3.289!) : Me.txt訪問日_10.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_10.Style = "text-align: center"
        Me.txt訪問日_11.Location = New PointF(2.720!, 3.289!) : Me.txt訪問日_11.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_11.Style = "text-align: center"
        Me.txt訪問日_12.Location = New PointF(2.937!, 3.289!) : Me.txt訪問日_12.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_12.Style = "text-align: center"
        Me.txt訪問日_13.Location = New PointF(3.154!, 3.289!) : Me.txt訪問日_13.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_13.Style = "text-align: center"
        Me.txt訪問日_14.Location = New PointF(3.371!, 3.289!) : Me.txt訪問日_14.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_14.Style = "text-align: center"
        Me.txt訪問日_15.Location = New PointF(3.588!, 3.289!) : Me.txt訪問日_15.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_15.Style = "text-align: center"
        Me.txt訪問日_16.Location = New PointF(3.805!, 3.289!) : Me.txt訪問日_16.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_16.Style = "text-align: center"
        Me.txt訪問日_17.Location = New PointF(4.022!, 3.289!) : Me.txt訪問日_17.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_17.Style = "text-align: center"
        Me.txt訪問日_18.Location = New PointF(4.239!, 3.289!) : Me.txt訪問日_18.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_18.Style = "text-align: center"
        Me.txt訪問日_19.Location = New PointF(4.456!, 3.289!) : Me.txt訪問日_19.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_19.Style = "text-align: center"
        Me.txt訪問日_20.Location = New PointF(4.673!, 3.289!) : Me.txt訪問日_20.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_20.Style = "text-align: center"
        Me.txt訪問日_21.Location = New PointF(4.890!, 3.289!) : Me.txt訪問日_21.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_21.Style = "text-align: center"
        Me.txt訪問日_22.Location = New PointF(5.107!, 3.289!) : Me.txt訪問日_22.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_22.Style = "text-align: center"
        Me.txt訪問日_23.Location = New PointF(5.324!, 3.289!) : Me.txt訪問日_23.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_23.Style = "text-align: center"
        Me.txt訪問日_24.Location = New PointF(5.541!, 3.289!) : Me.txt訪問日_24.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_24.Style = "text-align: center"
        Me.txt訪問日_25.Location = New PointF(5.758!, 3.289!) : Me.txt訪問日_25.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_25.Style = "text-align: center"
        Me.txt訪問日_26.Location = New PointF(5.975!, 3.289!) : Me.txt訪問日_26.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_26.Style = "text-align: center"
        Me.txt訪問日_27.Location = New PointF(6.192!, 3.289!) : Me.txt訪問日_27.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_27.Style = "text-align: center"
        Me.txt訪問日_28.Location = New PointF(6.409!, 3.289!) : Me.txt訪問日_28.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_28.Style = "text-align: center"
        Me.txt訪問日_29.Location = New PointF(6.626!, 3.289!) : Me.txt訪問日_29.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_29.Style = "text-align: center"
        Me.txt訪問日_30.Location = New PointF(6.843!, 3.289!) : Me.txt訪問日_30.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_30.Style = "text-align: center"
        Me.txt訪問日_31.Location = New PointF(7.060!, 3.289!) : Me.txt訪問日_31.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_31.Style = "text-align: center"
        Me.Label113.Location = New PointF(0.000!, 3.400!) : Me.Label113.Size = New SizeF(0.500!, 0.111!) : Me.Label113.Text = "特別" : Me.Label113.Style = "font-size: 4pt"
        Me.txt訪問日_特別_1.Location = New PointF(0.550!, 3.400!) : Me.txt訪問日_特別_1.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_1.Style = "text-align: center"
        Me.txt訪問日_特別_2.Location = New PointF(0.767!, 3.400!) : Me.txt訪問日_特別_2.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_2.Style = "text-align: center"
        Me.txt訪問日_特別_3.Location = New PointF(0.984!, 3.400!) : Me.txt訪問日_特別_3.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_3.Style = "text-align: center"
        Me.txt訪問日_特別_4.Location = New PointF(1.201!, 3.400!) : Me.txt訪問日_特別_4.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_4.Style = "text-align: center"
        Me.txt訪問日_特別_5.Location = New PointF(1.418!, 3.400!) : Me.txt訪問日_特別_5.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_5.Style = "text-align: center"
        Me.txt訪問日_特別_6.Location = New PointF(1.635!, 3.400!) : Me.txt訪問日_特別_6.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_6.Style = "text-align: center"
        Me.txt訪問日_特別_7.Location = New PointF(1.852!, 3.400!) : Me.txt訪問日_特別_7.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_7.Style = "text-align: center"
        Me.txt訪問日_特別_8.Location = New PointF(2.069!, 3.400!) : Me.txt訪問日_特別_8.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_8.Style = "text-align: center"
        Me.txt訪問日_特別_9.Location = New PointF(2.286!, 3.400!) : Me.txt訪問日_特別_9.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_9.Style = "text-align: center"
        Me.txt訪問日_特別_10.Location = New PointF(2.503!, 3.400!) : Me.txt訪問日_特別_10.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_10.Style = "text-align: center"
        Me.txt訪問日_特別_11.Location = New PointF(2.720!, 3.400!) : Me.txt訪問日_特別_11.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_11.Style = "text-align: center"
        Me.txt訪問日_特別_12.Location = New PointF(2.937!, 3.400!) : Me.txt訪問日_特別_12.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_12.Style = "text-align: center"
        Me.txt訪問日_特別_13.Location = New PointF(3.154!, 3.400!) : Me.txt訪問日_特別_13.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_13.Style = "text-align: center"
        Me.txt訪問日_特別_14.Location = New PointF(3.371!, 3.400!) : Me.txt訪問日_特別_14.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_14.Style = "text-align: center"
        Me.txt訪問日_特別_15.Location = New PointF(3.588!, 3.400!) : Me.txt訪問日_特別_15.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_15.Style = "text-align: center"
        Me.txt訪問日_特別_16.Location = New PointF(3.805!, 3.400!) : Me.txt訪問日_特別_16.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_16.Style = "text-align: center"
        Me.txt訪問日_特別_17.Location = New PointF(4.022!, 3.400!) : Me.txt訪問日_特別_17.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_17.Style = "text-align: center"
        Me.txt訪問日_特別_18.Location = New PointF(4.239!, 3.400!) : Me.txt訪問日_特別_18.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_18.Style = "text-align: center"
        Me.txt訪問日_特別_19.Location = New PointF(4.456!, 3.400!) : Me.txt訪問日_特別_19.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_19.Style = "text-align: center"
        Me.txt訪問日_特別_20.Location = New PointF(4.673!, 3.400!) : Me.txt訪問日_特別_20.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_20.Style = "text-align: center"
        Me.txt訪問日_特別_21.Location = New PointF(4.890!, 3.400!) : Me.txt訪問日_特別_21.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_21.Style = "text-align: center"
        Me.txt訪問日_特別_22.Location = New PointF(5.107!, 3.400!) : Me.txt訪問日_特別_22.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_22.Style = "text-align: center"
        Me.txt訪問日_特別_23.Location = New PointF(5.324!, 3.400!) : Me.txt訪問日_特別_23.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_23.Style = "text-align: center"
        Me.txt訪問日_特別_24.Location = New PointF(5.541!, 3.400!) : Me.txt訪問日_特別_24.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_24.Style = "text-align: center"
        Me.txt訪問日_特別_25.Location = New PointF(5.758!, 3.400!) : Me.txt訪問日_特別_25.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_25.Style = "text-align: center"
        Me.txt訪問日_特別_26.Location = New PointF(5.975!, 3.400!) : Me.txt訪問日_特別_26.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_26.Style = "text-align: center"
        Me.txt訪問日_特別_27.Location = New PointF(6.192!, 3.400!) : Me.txt訪問日_特別_27.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_27.Style = "text-align: center"
        Me.txt訪問日_特別_28.Location = New PointF(6.409!, 3.400!) : Me.txt訪問日_特別_28.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_28.Style = "text-align: center"
        Me.txt訪問日_特別_29.Location = New PointF(6.626!, 3.400!) : Me.txt訪問日_特別_29.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_29.Style = "text-align: center"
        Me.txt訪問日_特別_30.Location = New PointF(6.843!, 3.400!) : Me.txt訪問日_特別_30.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_30.Style = "text-align: center"
        Me.txt訪問日_特別_31.Location = New PointF(7.060!, 3.400!) : Me.txt訪問日_特別_31.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_特別_31.Style = "text-align: center"
        Me.Label83.Location = New PointF(0.000!, 3.511!) : Me.Label83.Size = New SizeF(0.500!, 0.111!) : Me.Label83.Text = "長時間" : Me.Label83.Style = "font-size: 4pt"
        Me.txt訪問日_長時間_1.Location = New PointF(0.550!, 3.511!) : Me.txt訪問日_長時間_1.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_1.Style = "text-align: center"
        Me.txt訪問日_長時間_2.Location = New PointF(0.767!, 3.511!) : Me.txt訪問日_長時間_2.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_2.Style = "text-align: center"
        Me.txt訪問日_長時間_3.Location = New PointF(0.984!, 3.511!) : Me.txt訪問日_長時間_3.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_3.Style = "text-align: center"
        Me.txt訪問日_長時間_4.Location = New PointF(1.201!, 3.511!) : Me.txt訪問日_長時間_4.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_4.Style = "text-align: center"
        Me.txt訪問日_長時間_5.Location = New PointF(1.418!, 3.511!) : Me.txt訪問日_長時間_5.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_5.Style = "text-align: center"
        Me.txt訪問日_長時間_6.Location = New PointF(1.635!, 3.511!) : Me.txt訪問日_長時間_6.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_6.Style = "text-align: center"
        Me.txt訪問日_長時間_7.Location = New PointF(1.852!, 3.511!) : Me.txt訪問日_長時間_7.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_7.Style = "text-align: center"
        Me.txt訪問日_長時間_8.Location = New PointF(2.069!, 3.511!) : Me.txt訪問日_長時間_8.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_8.Style = "text-align: center"
        Me.txt訪問日_長時間_9.Location = New PointF(2.286!, 3.511!) : Me.txt訪問日_長時間_9.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_9.Style = "text-align: center"
        Me.txt訪問日_長時間_10.Location = New PointF(2.503!, 3.511!) : Me.txt訪問日_長時間_10.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_10.Style = "text-align: center"
        Me.txt訪問日_長時間_11.Location = New PointF(2.720!, 3.511!) : Me.txt訪問日_長時間_11.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_11.Style = "text-align: center"
        Me.txt訪問日_長時間_12.Location = New PointF(2.937!, 3.511!) : Me.txt訪問日_長時間_12.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_12.Style = "text-align: center"
        Me.txt訪問日_長時間_13.Location = New PointF(3.154!, 3.511!) : Me.txt訪問日_長時間_13.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_13.Style = "text-align: center"
        Me.txt訪問日_長時間_14.Location = New PointF(3.371!, 3.511!) : Me.txt訪問日_長時間_14.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_14.Style = "text-align: center"
        Me.txt訪問日_長時間_15.Location = New PointF(3.588!, 3.511!) : Me.txt訪問日_長時間_15.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_15.Style = "text-align: center"
        Me.txt訪問日_長時間_16.Location = New PointF(3.805!, 3.511!) : Me.txt訪問日_長時間_16.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_16.Style = "text-align: center"
        Me.txt訪問日_長時間_17.Location = New PointF(4.022!, 3.511!) : Me.txt訪問日_長時間_17.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_17.Style = "text-align: center"
        Me.txt訪問日_長時間_18.Location = New PointF(4.239!, 3.511!) : Me.txt訪問日_長時間_18.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_18.Style = "text-align: center"
        Me.txt訪問日_長時間_19.Location = New PointF(4.456!, 3.511!) : Me.txt訪問日_長時間_19.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_19.Style = "text-align: center"
        Me.txt訪問日_長時間_20.Location = New PointF(4.673!, 3.511!) : Me.txt訪問日_長時間_20.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_20.Style = "text-align: center"
        Me.txt訪問日_長時間_21.Location = New PointF(4.890!, 3.511!) : Me.txt訪問日_長時間_21.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_21.Style = "text-align: center"
        Me.txt訪問日_長時間_22.Location = New PointF(5.107!, 3.511!) : Me.txt訪問日_長時間_22.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_22.Style = "text-align: center"
        Me.txt訪問日_長時間_23.Location = New PointF(5.324!, 3.511!) : Me.txt訪問日_長時間_23.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_23.Style = "text-align: center"
        Me.txt訪問日_長時間_24.Location = New PointF(5.541!, 3.511!) : Me.txt訪問日_長時間_24.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_24.Style = "text-align: center"
        Me.txt訪問日_長時間_25.Location = New PointF(5.758!, 3.511!) : Me.txt訪問日_長時間_25.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_25.Style = "text-align: center"
        Me.txt訪問日_長時間_26.Location = New PointF(5.975!, 3.511!) : Me.txt訪問日_長時間_26.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_26.Style = "text-align: center"
        Me.txt訪問日_長時間_27.Location = New PointF(6.192!, 3.511!) : Me.txt訪問日_長時間_27.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_27.Style = "text-align: center"
        Me.txt訪問日_長時間_28.Location = New PointF(6.409!, 3.511!) : Me.txt訪問日_長時間_28.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_28.Style = "text-align: center"
        Me.txt訪問日_長時間_29.Location = New PointF(6.626!, 3.511!) : Me.txt訪問日_長時間_29.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_29.Style = "text-align: center"
        Me.txt訪問日_長時間_30.Location = New PointF(6.843!, 3.511!) : Me.txt訪問日_長時間_30.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_30.Style = "text-align: center"
        Me.txt訪問日_長時間_31.Location = New PointF(7.060!, 3.511!) : Me.txt訪問日_長時間_31.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_長時間_31.Style = "text-align: center"
        Me.Label152.Location = New PointF(0.000!, 3.622!) : Me.Label152.Size = New SizeF(0.500!, 0.111!) : Me.Label152.Text = "複数名" : Me.Label152.Style = "font-size: 4pt"
        Me.txt訪問日_複数名_1.Location = New PointF(0.550!, 3.622!) : Me.txt訪問日_複数名_1.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_1.Style = "text-align: center"
        Me.txt訪問日_複数名_2.Location = New PointF(0.767!, 3.622!) : Me.txt訪問日_複数名_2.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_2.Style = "text-align: center"
        Me.txt訪問日_複数名_3.Location = New PointF(0.984!, 3.622!) : Me.txt訪問日_複数名_3.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_3.Style = "text-align: center"
        Me.txt訪問日_複数名_4.Location = New PointF(1.201!, 3.622!) : Me.txt訪問日_複数名_4.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_4.Style = "text-align: center"
        Me.txt訪問日_複数名_5.Location = New PointF(1.418!, 3.622!) : Me.txt訪問日_複数名_5.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_5.Style = "text-align: center"
        Me.txt訪問日_複数名_6.Location = New PointF(1.635!, 3.622!) : Me.txt訪問日_複数名_6.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_6.Style = "text-align: center"
        Me.txt訪問日_複数名_7.Location = New PointF(1.852!, 3.622!) : Me.txt訪問日_複数名_7.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_7.Style = "text-align: center"
        Me.txt訪問日_複数名_8.Location = New PointF(2.069!, 3.622!) : Me.txt訪問日_複数名_8.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_8.Style = "text-align: center"
        Me.txt訪問日_複数名_9.Location = New PointF(2.286!, 3.622!) : Me.txt訪問日_複数名_9.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_9.Style = "text-align: center"
        Me.txt訪問日_複数名_10.Location = New PointF(2.503!, 3.622!) : Me.txt訪問日_複数名_10.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_10.Style = "text-align: center"
        Me.txt訪問日_複数名_11.Location = New PointF(2.720!, 3.622!) : Me.txt訪問日_複数名_11.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_11.Style = "text-align: center"
        Me.txt訪問日_複数名_12.Location = New PointF(2.937!, 3.622!) : Me.txt訪問日_複数名_12.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_12.Style = "text-align: center"
        Me.txt訪問日_複数名_13.Location = New PointF(3.154!, 3.622!) : Me.txt訪問日_複数名_13.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_13.Style = "text-align: center"
        Me.txt訪問日_複数名_14.Location = New PointF(3.371!, 3.622!) : Me.txt訪問日_複数名_14.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_14.Style = "text-align: center"
        Me.txt訪問日_複数名_15.Location = New PointF(3.588!, 3.622!) : Me.txt訪問日_複数名_15.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_15.Style = "text-align: center"
        Me.txt訪問日_複数名_16.Location = New PointF(3.805!, 3.622!) : Me.txt訪問日_複数名_16.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_16.Style = "text-align: center"
        Me.txt訪問日_複数名_17.Location = New PointF(4.022!, 3.622!) : Me.txt訪問日_複数名_17.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_17.Style = "text-align: center"
        Me.txt訪問日_複数名_18.Location = New PointF(4.239!, 3.622!) : Me.txt訪問日_複数名_18.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_18.Style = "text-align: center"
        Me.txt訪問日_複数名_19.Location = New PointF(4.456!, 3.622!) : Me.txt訪問日_複数名_19.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_19.Style = "text-align: center"
        Me.txt訪問日_複数名_20.Location = New PointF(4.673!, 3.622!) : Me.txt訪問日_複数名_20.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_20.Style = "text-align: center"
        Me.txt訪問日_複数名_21.Location = New PointF(4.890!, 3.622!) : Me.txt訪問日_複数名_21.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_21.Style = "text-align: center"
        Me.txt訪問日_複数名_22.Location = New PointF(5.107!, 3.622!) : Me.txt訪問日_複数名_22.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_22.Style = "text-align: center"
        Me.txt訪問日_複数名_23.Location = New PointF(5.324!, 3.622!) : Me.txt訪問日_複数名_23.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_23.Style = "text-align: center"
        Me.txt訪問日_複数名_24.Location = New PointF(5.541!, 3.622!) : Me.txt訪問日_複数名_24.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_24.Style = "text-align: center"
        Me.txt訪問日_複数名_25.Location = New PointF(5.758!, 3.622!) : Me.txt訪問日_複数名_25.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_25.Style = "text-align: center"
        Me.txt訪問日_複数名_26.Location = New PointF(5.975!, 3.622!) : Me.txt訪問日_複数名_26.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_26.Style = "text-align: center"
        Me.txt訪問日_複数名_27.Location = New PointF(6.192!, 3.622!) : Me.txt訪問日_複数名_27.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_27.Style = "text-align: center"
        Me.txt訪問日_複数名_28.Location = New PointF(6.409!, 3.622!) : Me.txt訪問日_複数名_28.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_28.Style = "text-align: center"
        Me.txt訪問日_複数名_29.Location = New PointF(6.626!, 3.622!) : Me.txt訪問日_複数名_29.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_29.Style = "text-align: center"
        Me.txt訪問日_複数名_30.Location = New PointF(6.843!, 3.622!) : Me.txt訪問日_複数名_30.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_30.Style = "text-align: center"
        Me.txt訪問日_複数名_31.Location = New PointF(7.060!, 3.622!) : Me.txt訪問日_複数名_31.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_複数名_31.Style = "text-align: center"
        Me.Label96.Location = New PointF(0.000!, 3.733!) : Me.Label96.Size = New SizeF(0.500!, 0.111!) : Me.Label96.Text = "同一建物" : Me.Label96.Style = "font-size: 4pt"
        Me.txt訪問日_同一建物_1.Location = New PointF(0.550!, 3.733!) : Me.txt訪問日_同一建物_1.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_1.Style = "text-align: center"
        Me.txt訪問日_同一建物_2.Location = New PointF(0.767!, 3.733!) : Me.txt訪問日_同一建物_2.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_2.Style = "text-align: center"
        Me.txt訪問日_同一建物_3.Location = New PointF(0.984!, 3.733!) : Me.txt訪問日_同一建物_3.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_3.Style = "text-align: center"
        Me.txt訪問日_同一建物_4.Location = New PointF(1.201!, 3.733!) : Me.txt訪問日_同一建物_4.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_4.Style = "text-align: center"
        Me.txt訪問日_同一建物_5.Location = New PointF(1.418!, 3.733!) : Me.txt訪問日_同一建物_5.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_5.Style = "text-align: center"
        Me.txt訪問日_同一建物_6.Location = New PointF(1.635!, 3.733!) : Me.txt訪問日_同一建物_6.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_6.Style = "text-align: center"
        Me.txt訪問日_同一建物_7.Location = New PointF(1.852!, 3.733!) : Me.txt訪問日_同一建物_7.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_7.Style = "text-align: center"
        Me.txt訪問日_同一建物_8.Location = New PointF(2.069!, 3.733!) : Me.txt訪問日_同一建物_8.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_8.Style = "text-align: center"
        Me.txt訪問日_同一建物_9.Location = New PointF(2.286!, 3.733!) : Me.txt訪問日_同一建物_9.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_9.Style = "text-align: center"
        Me.txt訪問日_同一建物_10.Location = New PointF(2.503!, 3.733!) : Me.txt訪問日_同一建物_10.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_10.Style = "text-align: center"
        Me.txt訪問日_同一建物_11.Location = New PointF(2.720!, 3.733!) : Me.txt訪問日_同一建物_11.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_11.Style = "text-align: center"
        Me.txt訪問日_同一建物_12.Location = New PointF(2.937!, 3.733!) : Me.txt訪問日_同一建物_12.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_12.Style = "text-align: center"
        Me.txt訪問日_同一建物_13.Location = New PointF(3.154!, 3.733!) : Me.txt訪問日_同一建物_13.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_13.Style = "text-align: center"
        Me.txt訪問日_同一建物_14.Location = New PointF(3.371!, 3.733!) : Me.txt訪問日_同一建物_14.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_14.Style = "text-align: center"
        Me.txt訪問日_同一建物_15.Location = New PointF(3.588!, 3.733!) : Me.txt訪問日_同一建物_15.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_15.Style = "text-align: center"
        Me.txt訪問日_同一建物_16.Location = New PointF(3.805!, 3.733!) : Me.txt訪問日_同一建物_16.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_16.Style = "text-align: center"
        Me.txt訪問日_同一建物_17.Location = New PointF(4.022!, 3.733!) : Me.txt訪問日_同一建物_17.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_17.Style = "text-align: center"
        Me.txt訪問日_同一建物_18.Location = New PointF(4.239!, 3.733!) : Me.txt訪問日_同一建物_18.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_18.Style = "text-align: center"
        Me.txt訪問日_同一建物_19.Location = New PointF(4.456!, 3.733!) : Me.txt訪問日_同一建物_19.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_19.Style = "text-align: center"
        Me.txt訪問日_同一建物_20.Location = New PointF(4.673!, 3.733!) : Me.txt訪問日_同一建物_20.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_20.Style = "text-align: center"
        Me.txt訪問日_同一建物_21.Location = New PointF(4.890!, 3.733!) : Me.txt訪問日_同一建物_21.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_21.Style = "text-align: center"
        Me.txt訪問日_同一建物_22.Location = New PointF(5.107!, 3.733!) : Me.txt訪問日_同一建物_22.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_22.Style = "text-align: center"
        Me.txt訪問日_同一建物_23.Location = New PointF(5.324!, 3.733!) : Me.txt訪問日_同一建物_23.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_23.Style = "text-align: center"
        Me.txt訪問日_同一建物_24.Location = New PointF(5.541!, 3.733!) : Me.txt訪問日_同一建物_24.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_24.Style = "text-align: center"
        Me.txt訪問日_同一建物_25.Location = New PointF(5.758!, 3.733!) : Me.txt訪問日_同一建物_25.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_25.Style = "text-align: center"
        Me.txt訪問日_同一建物_26.Location = New PointF(5.975!, 3.733!) : Me.txt訪問日_同一建物_26.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_26.Style = "text-align: center"
        Me.txt訪問日_同一建物_27.Location = New PointF(6.192!, 3.733!) : Me.txt訪問日_同一建物_27.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_27.Style = "text-align: center"
        Me.txt訪問日_同一建物_28.Location = New PointF(6.409!, 3.733!) : Me.txt訪問日_同一建物_28.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_28.Style = "text-align: center"
        Me.txt訪問日_同一建物_29.Location = New PointF(6.626!, 3.733!) : Me.txt訪問日_同一建物_29.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_29.Style = "text-align: center"
        Me.txt訪問日_同一建物_30.Location = New PointF(6.843!, 3.733!) : Me.txt訪問日_同一建物_30.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_30.Style = "text-align: center"
        Me.txt訪問日_同一建物_31.Location = New PointF(7.060!, 3.733!) : Me.txt訪問日_同一建物_31.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一建物_31.Style = "text-align: center"
        Me.Label97.Location = New PointF(0.000!, 3.844!) : Me.Label97.Size = New SizeF(0.500!, 0.111!) : Me.Label97.Text = "同一緊急" : Me.Label97.Style = "font-size: 4pt"
        Me.txt訪問日_同一緊急_1.Location = New PointF(0.550!, 3.844!) : Me.txt訪問日_同一緊急_1.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_1.Style = "text-align: center"
        Me.txt訪問日_同一緊急_2.Location = New PointF(0.767!, 3.844!) : Me.txt訪問日_同一緊急_2.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_2.Style = "text-align: center"
        Me.txt訪問日_同一緊急_3.Location = New PointF(0.984!, 3.844!) : Me.txt訪問日_同一緊急_3.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_3.Style = "text-align: center"
        Me.txt訪問日_同一緊急_4.Location = New PointF(1.201!, 3.844!) : Me.txt訪問日_同一緊急_4.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_4.Style = "text-align: center"
        Me.txt訪問日_同一緊急_5.Location = New PointF(1.418!, 3.844!) : Me.txt訪問日_同一緊急_5.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_5.Style = "text-align: center"
        Me.txt訪問日_同一緊急_6.Location = New PointF(1.635!, 3.844!) : Me.txt訪問日_同一緊急_6.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_6.Style = "text-align: center"
        Me.txt訪問日_同一緊急_7.Location = New PointF(1.852!, 3.844!) : Me.txt訪問日_同一緊急_7.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_7.Style = "text-align: center"
        Me.txt訪問日_同一緊急_8.Location = New PointF(2.069!, 3.844!) : Me.txt訪問日_同一緊急_8.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_8.Style = "text-align: center"
        Me.txt訪問日_同一緊急_9.Location = New PointF(2.286!, 3.844!) : Me.txt訪問日_同一緊急_9.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_9.Style = "text-align: center"
        Me.txt訪問日_同一緊急_10.Location = New PointF(2.503!, 3.844!) : Me.txt訪問日_同一緊急_10.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_10.Style = "text-align: center"
        Me.txt訪問日_同一緊急_11.Location = New PointF(2.720!, 3.844!) : Me.txt訪問日_同一緊急_11.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_11.Style = "text-align: center"
        Me.txt訪問日_同一緊急_12.Location = New PointF(2.937!, 3.844!) : Me.txt訪問日_同一緊急_12.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_12.Style = "text-align: center"
        Me.txt訪問日_同一緊急_13.Location = New PointF(3.154!, 3.844!) : Me.txt訪問日_同一緊急_13.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_13.Style = "text-align: center"
        Me.txt訪問日_同一緊急_14.Location = New PointF(3.371!, 3.844!) : Me.txt訪問日_同一緊急_14.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_14.Style = "text-align: center"
        Me.txt訪問日_同一緊急_15.Location = New PointF(3.588!, 3.844!) : Me.txt訪問日_同一緊急_15.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_15.Style = "text-align: center"
        Me.txt訪問日_同一緊急_16.Location = New PointF(3.805!, 3.844!) : Me.txt訪問日_同一緊急_16.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_16.Style = "text-align: center"
        Me.txt訪問日_同一緊急_17.Location = New PointF(4.022!, 3.844!) : Me.txt訪問日_同一緊急_17.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_17.Style = "text-align: center"
        Me.txt訪問日_同一緊急_18.Location = New PointF(4.239!, 3.844!) : Me.txt訪問日_同一緊急_18.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_18.Style = "text-align: center"
        Me.txt訪問日_同一緊急_19.Location = New PointF(4.456!, 3.844!) : Me.txt訪問日_同一緊急_19.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_19.Style = "text-align: center"
        Me.txt訪問日_同一緊急_20.Location = New PointF(4.673!, 3.844!) : Me.txt訪問日_同一緊急_20.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_20.Style = "text-align: center"
        Me.txt訪問日_同一緊急_21.Location = New PointF(4.890!, 3.844!) : Me.txt訪問日_同一緊急_21.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_21.Style = "text-align: center"
        Me.txt訪問日_同一緊急_22.Location = New PointF(5.107!, 3.844!) : Me.txt訪問日_同一緊急_22.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_22.Style = "text-align: center"
        Me.txt訪問日_同一緊急_23.Location = New PointF(5.324!, 3.844!) : Me.txt訪問日_同一緊急_23.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_23.Style = "text-align: center"
        Me.txt訪問日_同一緊急_24.Location = New PointF(5.541!, 3.844!) : Me.txt訪問日_同一緊急_24.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_24.Style = "text-align: center"
        Me.txt訪問日_同一緊急_25.Location = New PointF(5.758!, 3.844!) : Me.txt訪問日_同一緊急_25.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_25.Style = "text-align: center"
        Me.txt訪問日_同一緊急_26.Location = New PointF(5.975!, 3.844!) : Me.txt訪問日_同一緊急_26.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_26.Style = "text-align: center"
        Me.txt訪問日_同一緊急_27.Location = New PointF(6.192!, 3.844!) : Me.txt訪問日_同一緊急_27.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_27.Style = "text-align: center"
        Me.txt訪問日_同一緊急_28.Location = New PointF(6.409!, 3.844!) : Me.txt訪問日_同一緊急_28.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_28.Style = "text-align: center"
        Me.txt訪問日_同一緊急_29.Location = New PointF(6.626!, 3.844!) : Me.txt訪問日_同一緊急_29.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_29.Style = "text-align: center"
        Me.txt訪問日_同一緊急_30.Location = New PointF(6.843!, 3.844!) : Me.txt訪問日_同一緊急_30.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_30.Style = "text-align: center"
        Me.txt訪問日_同一緊急_31.Location = New PointF(7.060!, 3.844!) : Me.txt訪問日_同一緊急_31.Size = New SizeF(0.217!, 0.111!) : Me.txt訪問日_同一緊急_31.Style = "text-align: center"
        Me.Label98.Location = New PointF(0.000!, 3.976!) : Me.Label98.Size = New SizeF(2.420!, 0.089!) : Me.Label98.Text = "訪問看護基本療養費(Ⅰ)" : Me.Label98.Style = "font-size: 4pt"
        Me.txt基本療養費Ⅰ.Location = New PointF(0.000!, 4.064!) : Me.txt基本療養費Ⅰ.Size = New SizeF(2.420!, 0.564!) : Me.txt基本療養費Ⅰ.CanGrow = False : Me.txt基本療養費Ⅰ.ShrinkToFit = True : Me.txt基本療養費Ⅰ.Style = "font-size: 3.5pt"
        Me.Label153.Location = New PointF(0.000!, 4.649!) : Me.Label153.Size = New SizeF(2.420!, 0.089!) : Me.Label153.Text = "精神科訪問看護基本療養費(Ⅰ)及び(Ⅲ)の加算" : Me.Label153.Style = "font-size: 4pt"
        Me.txt精神基本療養費Ⅰ及びⅢの加算.Location = New PointF(0.000!, 4.738!) : Me.txt精神基本療養費Ⅰ及びⅢの加算.Size = New SizeF(2.420!, 3.753!) : Me.txt精神基本療養費Ⅰ及びⅢの加算.CanGrow = False : Me.txt精神基本療養費Ⅰ及びⅢの加算.ShrinkToFit = True : Me.txt精神基本療養費Ⅰ及びⅢの加算.Style = "font-size: 3.5pt"
        Me.Label117.Location = New PointF(2.440!, 3.976!) : Me.Label117.Size = New SizeF(2.420!, 0.089!) : Me.Label117.Text = "訪問看護基本療養費(Ⅱ)" : Me.Label117.Style = "font-size: 4pt"
        Me.txt基本療養費Ⅱ.Location = New PointF(2.440!, 4.064!) : Me.txt基本療養費Ⅱ.Size = New SizeF(2.420!, 1.264!) : Me.txt基本療養費Ⅱ.CanGrow = False : Me.txt基本療養費Ⅱ.ShrinkToFit = True : Me.txt基本療養費Ⅱ.Style = "font-size: 3.5pt"
        Me.Label154.Location = New PointF(2.440!, 5.349!) : Me.Label154.Size = New SizeF(2.420!, 0.089!) : Me.Label154.Text = "訪問看護基本療養費(Ⅰ)及び(Ⅱ)の加算" : Me.Label154.Style = "font-size: 4pt"
        Me.txt基本療養費Ⅰ及びⅡの加算.Location = New PointF(2.440!, 5.438!) : Me.txt基本療養費Ⅰ及びⅡの加算.Size = New SizeF(2.420!, 2.742!) : Me.txt基本療養費Ⅰ及びⅡの加算.CanGrow = False : Me.txt基本療養費Ⅰ及びⅡの加算.ShrinkToFit = True : Me.txt基本療養費Ⅰ及びⅡの加算.Style = "font-size: 3.5pt"
        Me.Label155.Location = New PointF(2.440!, 8.200!) : Me.Label155.Size = New SizeF(2.420!, 0.089!) : Me.Label155.Text = "訪問看護基本療養費(Ⅲ)" : Me.Label155.Style = "font-size: 4pt"
        Me.txt基本療養費Ⅲ.Location = New PointF(2.440!, 8.289!) : Me.txt基本療養費Ⅲ.Size = New SizeF(2.420!, 0.176!) : Me.txt基本療養費Ⅲ.CanGrow = False : Me.txt基本療養費Ⅲ.ShrinkToFit = True : Me.txt基本療養費Ⅲ.Style = "font-size: 3.5pt"
        Me.Label156.Location = New PointF(4.880!, 3.976!) : Me.Label156.Size = New SizeF(2.420!, 0.089!) : Me.Label156.Text = "訪問看護管理療養費" : Me.Label156.Style = "font-size: 4pt"
        Me.txt管理療養費.Location = New PointF(4.880!, 4.064!) : Me.txt管理療養費.Size = New SizeF(2.420!, 0.798!) : Me.txt管理療養費.CanGrow = False : Me.txt管理療養費.ShrinkToFit = True : Me.txt管理療養費.Style = "font-size: 3.5pt"
        Me.Label158.Location = New PointF(4.880!, 4.882!) : Me.Label158.Size = New SizeF(2.420!, 0.089!) : Me.Label158.Text = "精神科訪問看護基本療養費(Ⅰ)" : Me.Label158.Style = "font-size: 4pt"
        Me.txt精神療養費Ⅰ.Location = New PointF(4.880!, 4.971!) : Me.txt精神療養費Ⅰ.Size = New SizeF(2.420!, 0.953!) : Me.txt精神療養費Ⅰ.CanGrow = False : Me.txt精神療養費Ⅰ.ShrinkToFit = True : Me.txt精神療養費Ⅰ.Style = "font-size: 3.5pt"
        Me.Label159.Location = New PointF(4.880!, 5.944!) : Me.Label159.Size = New SizeF(2.420!, 0.089!) : Me.Label159.Text = "精神科訪問看護基本療養費(Ⅲ)" : Me.Label159.Style = "font-size: 4pt"
        Me.txt精神療養費Ⅲ.Location = New PointF(4.880!, 6.033!) : Me.txt精神療養費Ⅲ.Size = New SizeF(2.420!, 2.120!) : Me.txt精神療養費Ⅲ.CanGrow = False : Me.txt精神療養費Ⅲ.ShrinkToFit = True : Me.txt精神療養費Ⅲ.Style = "font-size: 3.5pt"
        Me.Label160.Location = New PointF(4.880!, 8.173!) : Me.Label160.Size = New SizeF(2.420!, 0.089!) : Me.Label160.Text = "精神科訪問看護基本療養費(Ⅳ)" : Me.Label160.Style = "font-size: 4pt"
        Me.txt精神療養費Ⅳ.Location = New PointF(4.880!, 8.262!) : Me.txt精神療養費Ⅳ.Size = New SizeF(2.420!, 0.176!) : Me.txt精神療養費Ⅳ.CanGrow = False : Me.txt精神療養費Ⅳ.ShrinkToFit = True : Me.txt精神療養費Ⅳ.Style = "font-size: 3.5pt"
        Me.Label118.Location = New PointF(0.000!, 8.511!) : Me.Label118.Size = New SizeF(2.300!, 0.089!) : Me.Label118.Text = "特記事項" : Me.Label118.Style = "font-size: 4pt"
        Me.txt特記事項.Location = New PointF(0.000!, 8.600!) : Me.txt特記事項.Size = New SizeF(2.300!, 1.420!) : Me.txt特記事項.CanGrow = False : Me.txt特記事項.Style = "font-size: 4.5pt"
        Me.Label161.Location = New PointF(2.360!, 8.511!) : Me.Label161.Size = New SizeF(2.300!, 0.089!) : Me.Label161.Text = "訪問看護情報提供療養費1" : Me.Label161.Style = "font-size: 4pt"
        Me.txt情報提供療養費1.Location = New PointF(2.360!, 8.600!) : Me.txt情報提供療養費1.Size = New SizeF(2.300!, 0.111!) : Me.txt情報提供療養費1.CanGrow = False : Me.txt情報提供療養費1.ShrinkToFit = True : Me.txt情報提供療養費1.Style = "font-size: 4.5pt"
        Me.Label162.Location = New PointF(4.720!, 8.511!) : Me.Label162.Size = New SizeF(2.500!, 0.089!) : Me.Label162.Text = "情報提供先の市区町村等の名称" : Me.Label162.Style = "font-size: 4pt"
        Me.txt情報提供先の市区町村等の名称.Location = New PointF(4.720!, 8.600!) : Me.txt情報提供先の市区町村等の名称.Size = New SizeF(2.500!, 0.111!)
        Me.Label89.Location = New PointF(2.360!, 8.731!) : Me.Label89.Size = New SizeF(2.300!, 0.089!) : Me.Label89.Text = "訪問看護情報提供療養費2" : Me.Label89.Style = "font-size: 4pt"
        Me.txt情報提供療養費2.Location = New PointF(2.360!, 8.820!) : Me.txt情報提供療養費2.Size = New SizeF(2.300!, 0.111!) : Me.txt情報提供療養費2.CanGrow = False : Me.txt情報提供療養費2.ShrinkToFit = True : Me.txt情報提供療養費2.Style = "font-size: 4.5pt"
        Me.Label90.Location = New PointF(4.720!, 8.731!) : Me.Label90.Size = New SizeF(2.500!, 0.089!) : Me.Label90.Text = "情報提供先の学校等の名称" : Me.Label90.Style = "font-size: 4pt"
        Me.txt情報提供先の学校等の名称.Location = New PointF(4.720!, 8.820!) : Me.txt情報提供先の学校等の名称.Size = New SizeF(2.500!, 0.111!)
        Me.Label91.Location = New PointF(2.360!, 8.951!) : Me.Label91.Size = New SizeF(0.800!, 0.089!) : Me.Label91.Text = "前回算定年月" : Me.Label91.Style = "font-size: 4pt"
        Me.txt情報提供先_学校等_前回算定年月.Location = New PointF(2.360!, 9.040!) : Me.txt情報提供先_学校等_前回算定年月.Size = New SizeF(0.800!, 0.111!)
        Me.Label93.Location = New PointF(3.220!, 8.951!) : Me.Label93.Size = New SizeF(1.344!, 0.089!) : Me.Label93.Text = "学校等" : Me.Label93.Style = "font-size: 4pt"
        Me.circle情報提供_学校等_入園入学.Location = New PointF(3.220!, 9.052!) : Me.circle情報提供_学校等_入園入学.Size = New SizeF(0.080!, 0.080!) : Me.circle情報提供_学校等_入園入学.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle情報提供_学校等_入園入学.Visible = False
        Me.Label102.Location = New PointF(3.310!, 9.040!) : Me.Label102.Size = New SizeF(0.397!, 0.111!) : Me.Label102.Text = "入園・入学"
        Me.circle情報提供_学校等_転園転学.Location = New PointF(3.707!, 9.052!) : Me.circle情報提供_学校等_転園転学.Size = New SizeF(0.080!, 0.080!) : Me.circle情報提供_学校等_転園転学.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle情報提供_学校等_転園転学.Visible = False
        Me.Label103.Location = New PointF(3.797!, 9.040!) : Me.Label103.Size = New SizeF(0.397!, 0.111!) : Me.Label103.Text = "転園・転学"
        Me.txt情報提供先_学校等_転園転学回数.Location = New PointF(4.214!, 9.040!) : Me.txt情報提供先_学校等_転園転学回数.Size = New SizeF(0.350!, 0.111!)
        Me.Label104.Location = New PointF(4.624!, 8.951!) : Me.Label104.Size = New SizeF(2.300!, 0.089!) : Me.Label104.Text = "訪問看護ターミナルケア療養費" : Me.Label104.Style = "font-size: 4pt"
        Me.txtターミナルケア療養費.Location = New PointF(4.624!, 9.040!) : Me.txtターミナルケア療養費.Size = New SizeF(2.300!, 0.111!) : Me.txtターミナルケア療養費.CanGrow = False : Me.txtターミナルケア療養費.ShrinkToFit = True : Me.txtターミナルケア療養費.Style = "font-size: 4.5pt"
        Me.Label163.Location = New PointF(2.360!, 9.171!) : Me.Label163.Size = New SizeF(2.300!, 0.089!) : Me.Label163.Text = "訪問看護情報提供療養費3" : Me.Label163.Style = "font-size: 4pt"
        Me.txt情報提供療養費3.Location = New PointF(2.360!, 9.260!) : Me.txt情報提供療養費3.Size = New SizeF(2.300!, 0.111!) : Me.txt情報提供療養費3.CanGrow = False : Me.txt情報提供療養費3.ShrinkToFit = True : Me.txt情報提供療養費3.Style = "font-size: 4.5pt"
        Me.Label164.Location = New PointF(4.720!, 9.171!) : Me.Label164.Size = New SizeF(2.500!, 0.089!) : Me.Label164.Text = "情報提供先の医療機関等の名称" : Me.Label164.Style = "font-size: 4pt"
        Me.txt情報提供先の医療機関等の名称.Location = New PointF(4.720!, 9.260!) : Me.txt情報提供先の医療機関等の名称.Size = New SizeF(2.500!, 0.111!)
        Me.Label165.Location = New PointF(2.360!, 9.391!) : Me.Label165.Size = New SizeF(0.750!, 0.089!) : Me.Label165.Text = "請求 保険" : Me.Label165.Style = "font-size: 4pt"
        Me.txt合計_請求_保険.Location = New PointF(2.360!, 9.480!) : Me.txt合計_請求_保険.Size = New SizeF(0.750!, 0.111!)
        Me.Label166.Location = New PointF(3.170!, 9.391!) : Me.Label166.Size = New SizeF(0.750!, 0.089!) : Me.Label166.Text = "請求 公費①" : Me.Label166.Style = "font-size: 4pt"
        Me.txt合計_請求_公費1.Location = New PointF(3.170!, 9.480!) : Me.txt合計_請求_公費1.Size = New SizeF(0.750!, 0.111!)
        Me.Label167.Location = New PointF(3.980!, 9.391!) : Me.Label167.Size = New SizeF(0.750!, 0.089!) : Me.Label167.Text = "請求 公費②" : Me.Label167.Style = "font-size: 4pt"
        Me.txt合計_請求_公費2.Location = New PointF(3.980!, 9.480!) : Me.txt合計_請求_公費2.Size = New SizeF(0.750!, 0.111!)
        Me.Label168.Location = New PointF(4.790!, 9.391!) : Me.Label168.Size = New SizeF(0.750!, 0.089!) : Me.Label168.Text = "負担金額 保険" : Me.Label168.Style = "font-size: 4pt"
        Me.txt負担金額_保険.Location = New PointF(4.790!, 9.480!) : Me.txt負担金額_保険.Size = New SizeF(0.750!, 0.222!)
        Me.Label169.Location = New PointF(5.600!, 9.391!) : Me.Label169.Size = New SizeF(0.750!, 0.089!) : Me.Label169.Text = "負担金額 公費①" : Me.Label169.Style = "font-size: 4pt"
        Me.txt負担金額_公費1.Location = New PointF(5.600!, 9.480!) : Me.txt負担金額_公費1.Size = New SizeF(0.750!, 0.111!)
        Me.Label170.Location = New PointF(6.410!, 9.391!) : Me.Label170.Size = New SizeF(0.750!, 0.089!) : Me.Label170.Text = "負担金額 公費②" : Me.Label170.Style = "font-size: 4pt"
        Me.txt負担金額_公費2.Location = New PointF(6.410!, 9.480!) : Me.txt負担金額_公費2.Size = New SizeF(0.750!, 0.111!)
        Me.Label114.Location = New PointF(2.360!, 9.722!) : Me.Label114.Size = New SizeF(1.116!, 0.089!) : Me.Label114.Text = "減額" : Me.Label114.Style = "font-size: 4pt"
        Me.circle負担金額_減額_単位_割.Location = New PointF(2.360!, 9.823!) : Me.circle負担金額_減額_単位_割.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_単位_割.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_単位_割.Visible = False
        Me.Label109.Location = New PointF(2.450!, 9.811!) : Me.Label109.Size = New SizeF(0.119!, 0.111!) : Me.Label109.Text = "割"
        Me.circle負担金額_減額_単位_円.Location = New PointF(2.569!, 9.823!) : Me.circle負担金額_減額_単位_円.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_単位_円.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_単位_円.Visible = False
        Me.Label171.Location = New PointF(2.659!, 9.811!) : Me.Label171.Size = New SizeF(0.119!, 0.111!) : Me.Label171.Text = "円"
        Me.circle負担金額_減額_状態_免除.Location = New PointF(2.779!, 9.823!) : Me.circle負担金額_減額_状態_免除.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_状態_免除.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_状態_免除.Visible = False
        Me.Label172.Location = New PointF(2.869!, 9.811!) : Me.Label172.Size = New SizeF(0.189!, 0.111!) : Me.Label172.Text = "免除"
        Me.circle負担金額_減額_状態_支払猶予.Location = New PointF(3.058!, 9.823!) : Me.circle負担金額_減額_状態_支払猶予.Size = New SizeF(0.080!, 0.080!) : Me.circle負担金額_減額_状態_支払猶予.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse : Me.circle負担金額_減額_状態_支払猶予.Visible = False
        Me.Label92.Location = New PointF(3.148!, 9.811!) : Me.Label92.Size = New SizeF(0.328!, 0.111!) : Me.Label92.Text = "支払猶予"
        Me.Label157.Location = New PointF(3.536!, 9.722!) : Me.Label157.Size = New SizeF(0.500!, 0.089!) : Me.Label157.Text = "減額の値" : Me.Label157.Style = "font-size: 4pt"
        Me.txt負担金額_減額_値.Location = New PointF(3.536!, 9.811!) : Me.txt負担金額_減額_値.Size = New SizeF(0.500!, 0.111!)
        Me.Label173.Location = New PointF(4.096!, 9.722!) : Me.Label173.Size = New SizeF(1.500!, 0.089!) : Me.Label173.Text = "備考" : Me.Label173.Style = "font-size: 4pt"
        Me.txt備考.Location = New PointF(4.096!, 9.811!) : Me.txt備考.Size = New SizeF(1.500!, 0.333!)
        Me.Line35.Visible = False : Me.Line36.Visible = False : Me.Line37.Visible = False : Me.Line38.Visible = False : Me.Line14.Visible = False : Me.Line16.Visible = False : Me.Line39.Visible = False : Me.Line41.Visible = False
        Me.Line42.Visible = False : Me.Line43.Visible = False : Me.Line44.Visible = False : Me.Line45.Visible = False : Me.Line46.Visible = False : Me.Line47.Visible = False : Me.Line48.Visible = False : Me.Line53.Visible = False
        Me.Line54.Visible = False : Me.Line55.Visible = False : Me.Line56.Visible = False : Me.Line52.Visible = False : Me.Line57.Visible = False : Me.Line58.Visible = False : Me.Line61.Visible = False : Me.Line62.Visible = False
        Me.Line63.Visible = False : Me.Line64.Visible = False : Me.Line72.Visible = False : Me.LineUnder.Visible = False : Me.Line77.Visible = False : Me.Line78.Visible = False : Me.Line79.Visible = False : Me.Line80.Visible = False
        Me.Line82.Visible = False : Me.Line83.Visible = False : Me.Line84.Visible = False : Me.Line85.Visible = False : Me.Line86.Visible = False : Me.Line87.Visible = False : Me.Line88.Visible = False : Me.Line89.Visible = False
        Me.Line90.Visible = False : Me.Line91.Visible = False : Me.Line92.Visible = False : Me.Line94.Visible = False : Me.Line95.Visible = False : Me.Line93.Visible = False : Me.Line96.Visible = False : Me.Line97.Visible = False
        Me.Line98.Visible = False : Me.Line99.Visible = False : Me.Line100.Visible = False : Me.Line101.Visible = False : Me.Line102.Visible = False : Me.Line103.Visible = False : Me.Line104.Visible = False : Me.Line81.Visible = False
        Me.Line67.Visible = False : Me.Line75.Visible = False : Me.Line106.Visible = False : Me.circle情報提供_市区町村.Visible = False : Me.circle情報提供_学校.Visible = False : Me.circle情報提供_医療機関.Visible = False : Me.Line107.Visible = False : Me.Line26.Visible = False
        Me.Shape1.Visible = False : Me.Line65.Visible = False : Me.Line108.Visible = False : Me.Line109.Visible = False : Me.Line110.Visible = False : Me.Line111.Visible = False : Me.Line112.Visible = False : Me.Line49.Visible = False
        Me.Line113.Visible = False : Me.Line115.Visible = False : Me.TextBox1.Visible = False : Me.TextBox2.Visible = False : Me.Line59.Visible = False : Me.Line116.Visible = False : Me.Line50.Visible = False : Me.Line117.Visible = False
        Me.Line118.Visible = False : Me.Line119.Visible = False : Me.Line120.Visible = False : Me.Line121.Visible = False : Me.Line122.Visible = False : Me.Line123.Visible = False : Me.Line124.Visible = False : Me.Line125.Visible = False
        Me.Line126.Visible = False : Me.Line127.Visible = False : Me.Line128.Visible = False : Me.Line129.Visible = False : Me.Line130.Visible = False : Me.Line131.Visible = False : Me.Line132.Visible = False : Me.Line133.Visible = False
        Me.Line134.Visible = False : Me.Line135.Visible = False : Me.Line136.Visible = False : Me.Line137.Visible = False : Me.Line138.Visible = False : Me.Line139.Visible = False : Me.Line140.Visible = False : Me.Line141.Visible = False
        Me.Line142.Visible = False : Me.Line143.Visible = False : Me.Line144.Visible = False : Me.Line145.Visible = False : Me.Line146.Visible = False : Me.Line147.Visible = False : Me.Line148.Visible = False : Me.Line151.Visible = False
        Me.Line152.Visible = False : Me.Line68.Visible = False : Me.Line66.Visible = False : Me.Line70.Visible = False : Me.Line10.Visible = False : Me.Line69.Visible = False : Me.TextBox3.Visible = False : Me.TextBox4.Visible = False
        Me.TextBox5.Visible = False : Me.TextBox6.Visible = False : Me.TextBox7.Visible = False : Me.Line60.Visible = False : Me.Line40.Visible = False : Me.Line153.Visible = False : Me.Line154.Visible = False : Me.Line155.Visible = False
        Me.Line156.Visible = False : Me.Line157.Visible = False : Me.Line158.Visible = False : Me.Line159.Visible = False : Me.Line160.Visible = False : Me.Line161.Visible = False : Me.Line74.Visible = False : Me.Line76.Visible = False
        Me.Line150.Visible = False : Me.Line162.Visible = False : Me.Line163.Visible = False : Me.Line164.Visible = False : Me.Line165.Visible = False : Me.Line73.Visible = False : Me.Line166.Visible = False : Me.Line167.Visible = False
        Me.Line168.Visible = False : Me.Line114.Visible = False : Me.Line169.Visible = False : Me.Line170.Visible = False : Me.Line171.Visible = False : Me.Line71.Visible = False : Me.Line149.Visible = False : Me.Line172.Visible = False
        Me.Line173.Visible = False : Me.Line174.Visible = False : Me.Line175.Visible = False : Me.Line176.Visible = False : Me.Line177.Visible = False : Me.Line178.Visible = False : Me.Label176.Visible = False : Me.Label177.Visible = False
        Me.Line179.Visible = False : Me.Line180.Visible = False : Me.Line181.Visible = False : Me.Line182.Visible = False : Me.Line183.Visible = False : Me.Line184.Visible = False : Me.Line185.Visible = False : Me.Line105.Visible = False
        Me.Line186.Visible = False : Me.Line187.Visible = False : Me.Line188.Visible = False : Me.Line189.Visible = False : Me.Line190.Visible = False : Me.TextBox8.Visible = False : Me.TextBox9.Visible = False : Me.Label1.Visible = False
        Me.Label2.Visible = False : Me.Label3.Visible = False : Me.Label7.Visible = False : Me.Label8.Visible = False : Me.Label14.Visible = False : Me.Label15.Visible = False : Me.Line3.Visible = False : Me.Line4.Visible = False
        Me.Label23.Visible = False : Me.Label24.Visible = False : Me.Label25.Visible = False : Me.Label6.Visible = False : Me.Label9.Visible = False : Me.Label10.Visible = False : Me.Label11.Visible = False : Me.Label13.Visible = False
        Me.Label18.Visible = False : Me.Label19.Visible = False : Me.Label26.Visible = False : Me.Label27.Visible = False : Me.Label28.Visible = False : Me.Label29.Visible = False : Me.Label30.Visible = False : Me.Label32.Visible = False
        Me.Label33.Visible = False : Me.TextBox19.Visible = False : Me.Label34.Visible = False : Me.Label35.Visible = False : Me.Label37.Visible = False : Me.Label38.Visible = False : Me.Label39.Visible = False : Me.Label40.Visible = False
        Me.Shape31.Visible = False : Me.Label16.Visible = False : Me.TextBox27.Visible = False : Me.Label41.Visible = False : Me.Line1.Visible = False : Me.Line2.Visible = False : Me.Line5.Visible = False : Me.Line6.Visible = False
        Me.Line7.Visible = False : Me.Line8.Visible = False : Me.Line9.Visible = False : Me.Line11.Visible = False : Me.Line12.Visible = False : Me.Line13.Visible = False : Me.Line15.Visible = False : Me.Line17.Visible = False
        Me.Line18.Visible = False : Me.Line19.Visible = False : Me.Line20.Visible = False : Me.Line21.Visible = False : Me.Line22.Visible = False : Me.Line23.Visible = False : Me.Line24.Visible = False : Me.Line25.Visible = False
        Me.Line28.Visible = False : Me.Line29.Visible = False : Me.Line27.Visible = False : Me.Line30.Visible = False : Me.Line31.Visible = False : Me.Line32.Visible = False : Me.Line33.Visible = False : Me.Line34.Visible = False
        Me.Detail.Height = 10.16!
        Me.PrintWidth = 7.3!
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: ＭＳ ゴシック; font-size: 5pt", "Normal"))
        Me.Sections.Add(Me.Detail)
    End Sub
End Class
