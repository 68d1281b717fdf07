' Defines a printable report by deriving from the ActiveReports SectionReport class, so the base
' class runs the page layout and rendering. The controls it prints are held as private fields: a
' long run of text boxes, a report-info control, and page header and footer sections. The
' constructor first initializes the base report and then calls InitializeComponent, and the fields
' can only be used after that call has run. The class is Partial, so its other parts share these
' fields and members.
Imports System.Drawing.Printing

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Imports FirstCareV5.FcCommonConst
Imports FirstCareV5.FcCommonFunctions

Partial Public Class rptサービス計画_提供サービス計画書_福祉用具_選定提案_H30
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The text boxes are declared WithEvents so that a handler using a Handles clause can
    ''' subscribe to their events, and a handler stays attached when its field is reassigned. The
    ''' numbers in the names do not follow the order of declaration, so the position of a field here
    ''' says nothing about its place on the page. Because the fields are Private, only code inside
    ''' this class, in any of its parts, can reach them. Renaming a field breaks every reference and
    ''' Handles clause that uses the old name.
    ''' </summary>
    Private WithEvents TextBox110 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox111 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox112 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox113 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox115 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox114 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox106 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox105 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox104 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox103 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox102 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox101 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox100 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox99 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox98 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox97 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox96 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox95 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox94 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox93 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox92 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox91 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox89 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox88 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox87 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox86 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox85 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox84 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox83 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox82 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox81 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox80 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox78 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox77 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox76 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox75 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox74 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox73 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox72 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox71 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox70 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox116 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Only this field and the other Txt-prefixed field below carry descriptive names instead of
    ''' numbers. Any code that sets their values refers to them by name, so a rename must be carried
    ''' into that code as well.
    ''' </summary>
    Private WithEvents Txt説明日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox118 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Txt説明担当者名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox69 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox68 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox67 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox66 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox65 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox64 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox63 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox62 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox61 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox58 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox57 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox56 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox55 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox54 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox53 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox120 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' ReportInfo is the ActiveReports control for report-level values, such as page numbers, and
    ''' its output is chosen through its format string rather than by setting text directly. It is
    ''' WithEvents like the text boxes, so the same Handles rules apply to it.
    ''' </summary>
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    ''' <summary>
    ''' The page header and page footer are SectionReport sections that print on every page. They
    ''' are held as fields so that code in this class can reach the sections directly, for example
    ''' to handle their Format events through a Handles clause.
    ''' </summary>
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Visual Basic requires the base constructor call to be the first statement, so
        ' SectionReport is initialized before any control work begins. Every WithEvents field is
        ' still Nothing until InitializeComponent assigns it. Any code that touches a control must
        ' therefore run after that call, or it will hit a null reference.
        MyBase.New()

        '
        ' Windows フォーム デザイナ サポートに必要です。
        '
        InitializeComponent()
    End Sub
End Class
