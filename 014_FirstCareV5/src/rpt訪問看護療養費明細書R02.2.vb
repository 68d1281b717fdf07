' Declares the text boxes of a GrapeCity ActiveReports section report that form a day-of-month
' grid of visit marks in three rows: plain visits, special visits and long visits. Each field is
' one cell. The day a cell marks comes only from its numeric suffix, not from an array or index,
' so code that fills the cell for day N must name the field with suffix N in the wanted row. The
' fields hold no state of their own beyond a handle to a control, and their types are written
' fully qualified, so they do not rely on the Imports.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Partial Public Class rpt訪問看護療養費明細書R02
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Each box's numeric suffix is the day of the month it marks. The row runs to 31 so that it
    ''' can hold the longest month. The fields are declared WithEvents so that report code can
    ''' attach handlers with Handles clauses, and renaming a field breaks any such clause at compile
    ''' time.
    ''' </summary>
    Private WithEvents txt訪問日_17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Because these are WithEvents fields, assigning a different TextBox to one moves any
    ''' Handles-clause handlers from the old control to the new one, and setting it to Nothing
    ''' detaches them.
    ''' </summary>
    Private WithEvents txt訪問日_18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Day 29 exists in February only in leap years, so in a common-year February this cell matches
    ''' no date.
    ''' </summary>
    Private WithEvents txt訪問日_29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' No February has a day 30. April, June, September and November end on this day, so this is
    ''' the last cell those four months can use.
    ''' </summary>
    Private WithEvents txt訪問日_30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Only January, March, May, July, August, October and December reach day 31, so this cell
    ''' matches no date in the other five months.
    ''' </summary>
    Private WithEvents txt訪問日_31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The special-visit row uses the same day-of-month numbering as the plain visit-day boxes. A
    ''' given day's mark goes in the box with the same suffix in each row.
    ''' </summary>
    Private WithEvents txt訪問日_特別_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Under the shared numbering this cell pairs with txt訪問日_長時間_2 for the 2nd. Each row has its
    ''' own control for that day, so text set in one row's cell does not appear in the other.
    ''' </summary>
    Private WithEvents txt訪問日_特別_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Suffixes are plain decimal with no leading zero, so the tenth day is _10 and the first is
    ''' _1, not _01. Any name formed from a day number has to follow the same form.
    ''' </summary>
    Private WithEvents txt訪問日_特別_10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This cell lines up with txt訪問日_17, the first plain-row field declared here, so both refer to
    ''' the 17th.
    ''' </summary>
    Private WithEvents txt訪問日_特別_17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_特別_30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' As in the plain row, cells 29 to 31 here match no date in shorter months. For example, in a
    ''' 30-day month only cell 31 is left without a date.
    ''' </summary>
    Private WithEvents txt訪問日_特別_31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The long-visit row is numbered by day of month like the rows above, so suffix N here refers
    ''' to the same day as suffix N in the plain and special-visit rows.
    ''' </summary>
    Private WithEvents txt訪問日_長時間_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A visit on the 20th that counts as a long visit is marked here, in the box that shares
    ''' suffix 20 with txt訪問日_20 and txt訪問日_特別_20.
    ''' </summary>
    Private WithEvents txt訪問日_長時間_20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問日_長時間_25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' This is the highest long-visit day declared here, and it pairs with txt訪問日_26 and
    ''' txt訪問日_特別_26 for the 26th.
    ''' </summary>
    Private WithEvents txt訪問日_長時間_26 As GrapeCity.ActiveReports.SectionReportModel.TextBox

End Class
