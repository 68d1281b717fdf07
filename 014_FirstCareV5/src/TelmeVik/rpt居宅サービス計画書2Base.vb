' Provides a SectionReport base that draws a bottom line under each detail row by deferring it.
' After a Detail row prints, a line is queued for the header section of the next row, keyed by
' that row's Bound_InstanceId, and drawn as a top line when that header prints. On the last row
' the line's extent is instead stored in BubblingBottomLineLeftRight, so a parent report can read
' it from its SubReport and draw it. ReportStart records the design-time tops, adds hidden text
' boxes bound to Bound_InstanceId and hooks the events. DataSource must be an IEnumerable(Of
' cデータ_計画書2Base).
Imports FirstCareV5
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rpt居宅サービス計画書2Base
    Inherits SectionReport

    ''' <summary>
    ''' Filled once in Report_Start from the Detail text boxes and keyed by control name.
    ''' </summary>
    Private ReadOnly mDetailTextBoxDefaultFonts As New Dictionary(Of String, Font)
    ''' <summary>
    ''' Used only when this report has a ParentReport, to restore each text box's top on every row.
    ''' </summary>
    Private ReadOnly mDetailTextBoxDefaultTops As New Dictionary(Of String, Single)
    ''' <summary>
    ''' Added to each Detail text box's top in Detail_Format and taken off again in
    ''' Detail_BeforePrint, but only in a subreport.
    ''' </summary>
    Private Const mShiftToPreventSubReportPageBreak As Single = -0.0025!

    ''' <summary>
    ''' These boxes are created in Report_Start. Each id box reads the current row's
    ''' Bound_InstanceId for its own section. txt下線タイプ starts at 0, and any value above 0 makes the
    ''' manual bottom line thick.
    ''' </summary>
    Private txtGroupItemId As TextBox
    Private txtDetailItemId As TextBox
    Private txt下線タイプ As TextBox

    Protected Shared ReadOnly BottomLineColor As Color = Color.Black
    Protected Shared ReadOnly BottomLineStyle As GrapeCity.ActiveReports.Document.Section.PenStyles = GrapeCity.ActiveReports.Document.Section.PenStyles.Solid
    Protected Shared ReadOnly ThickBottomLineWeight As Short = 3S
    Protected Shared ReadOnly ThinBottomLineWeight As Short = 1S

    Private ReadOnly Property Detail As Section
        Get
            Return Sections.Item("Detail")
        End Get
    End Property

    ''' <summary>
    ''' Holds left-to-right extents measured from this report's left edge. A parent report adds
    ''' subReport.Left to each one and draws it on its own next row.
    ''' </summary>
    Protected Property BubblingBottomLineLeftRight As New Dictionary(Of Single, Single)

    ''' <summary>
    ''' Right end of full-width lines. It defaults to PrintWidth, and derived reports can narrow it.
    ''' </summary>
    Protected Overridable ReadOnly Property GridRight As Single
        Get
            Return PrintWidth
        End Get
    End Property

    ''' <summary>
    ''' Section whose AfterPrint draws the queued lines. It defaults to Detail, so a row's bottom
    ''' line becomes the top line of the next row.
    ''' </summary>
    Protected Overridable ReadOnly Property DetailHeader As Section
        Get
            Return Detail
        End Get
    End Property

    ''' <summary>
    ''' A Nothing value here makes DrawDetailBottomThickLine set 帳票最終行である to True.
    ''' </summary>
    Protected Overridable ReadOnly Property ChildReport As SubReport
        Get
            Return Nothing
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        ' Section setup waits for ReportStart, because this constructor runs before the body of
        ' any derived constructor.
        AddHandler ReportStart, AddressOf Report_Start
    End Sub

    Private Sub Report_Start(sender As Object, e As EventArgs)
        Try
            ' Captured before any row has shifted the controls, so the stored tops are the design
            ' values.
            For Each textBox As TextBox In Detail.Controls.OfType(Of TextBox)()
                mDetailTextBoxDefaultFonts(textBox.Name) = textBox.Font
                mDetailTextBoxDefaultTops(textBox.Name) = textBox.Top
            Next
            AddHandler DetailHeader.AfterPrint, AddressOf DetailHeader_AfterPrint
            AddHandler Detail.Format, AddressOf Detail_Format
            AddHandler Detail.BeforePrint, AddressOf Detail_BeforePrint
            AddHandler Detail.AfterPrint, AddressOf Detail_AfterPrint

            ' Both id boxes bind the same field, one in DetailHeader and one in Detail, so each
            ' handler sees the row its own section belongs to.
            txtGroupItemId = New TextBox() With {.Name = "txtGroupItemId", .DataField = "Bound_InstanceId", .Visible = False}
            DetailHeader.Controls.Add(txtGroupItemId)
            txtDetailItemId = New TextBox() With {.Name = "txtDetailItemId", .DataField = "Bound_InstanceId", .Visible = False}
            Detail.Controls.Add(txtDetailItemId)
            txt下線タイプ = New TextBox() With {.Name = "txt下線タイプ", .Value = 0, .Visible = False}
            Detail.Controls.Add(txt下線タイプ)
        Catch exc As Exception
            Console.WriteLine(exc.ToString())
            FCLib.PropLog.WriteTextLog(exc.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Keyed by the id of the row whose header must draw the pending line. A later action for
    ''' the same id is appended to the earlier ones.
    ''' </summary>
    Private ReadOnly detailHeaderActions As New Dictionary(Of String, Action)
    ''' <summary>
    ''' Combine with a Nothing existing action returns the new action alone. Later actions run after
    ''' earlier ones.
    ''' </summary>
    Private Sub AddDetailHeaderAction(detailId As String, action As Action)
        Dim existing As Action = Nothing
        detailHeaderActions.TryGetValue(detailId, existing)
        detailHeaderActions(detailId) = DirectCast([Delegate].Combine(existing, action), Action)
    End Sub
    Private Sub DetailHeader_AfterPrint(sender As Object, e As EventArgs)
        Try
            ' Queued actions stay in the dictionary after they run.
            Dim currentGroupId As String = txtGroupItemId.Text
            Dim doActions As Action = Nothing
            If detailHeaderActions.TryGetValue(currentGroupId, doActions) Then
                doActions.Invoke()
            End If
        Catch exc As Exception
            Console.WriteLine(exc.ToString())
            FCLib.PropLog.WriteTextLog(exc.ToString())
        End Try
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs)
        If ParentReport IsNot Nothing Then
            For Each pair As KeyValuePair(Of String, Single) In mDetailTextBoxDefaultTops
                Detail.Controls(pair.Key).Top = pair.Value + mShiftToPreventSubReportPageBreak
            Next
        End If
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs)
        If ParentReport IsNot Nothing Then
            For Each pair As KeyValuePair(Of String, Single) In mDetailTextBoxDefaultTops
                Detail.Controls(pair.Key).Top = pair.Value
            Next
        End If
    End Sub

    ''' <summary>
    ''' Always passes True, so txt下線タイプ decides thickness. Derived reports can call the method with
    ''' False to use the automatic rule.
    ''' </summary>
    Private Sub Detail_AfterPrint(sender As Object, e As EventArgs)
        Dim 下線タイプ手動 As Boolean = True
        DrawDetailBottomThickLine(ChildReport, 下線タイプ手動)
    End Sub

    Protected Sub DrawDetailBottomThickLine(subReport As SubReport, 下線タイプ手動 As Boolean)
        ' Without a data source there is no row list in which to find the last or the next row.
        If DataSource Is Nothing Then Return
        Try
            Dim lineWeight As Short
            Dim lineRight As Single
            Dim lastItem As cデータ_計画書2Base = DirectCast(DataSource, IEnumerable(Of cデータ_計画書2Base)).Last()
            Dim currentItemId As String = txtDetailItemId.Text
            Dim 最終行である As Boolean = (currentItemId = lastItem.Bound_InstanceId)

            Dim 帳票最終行である As Boolean = (subReport Is Nothing)
            If subReport?.Report IsNot Nothing Then
                Dim childSubReport = DirectCast(subReport.Report, rpt居宅サービス計画書2Base)
                ' Child lines are shifted into this report's coordinates. On the last row they are
                ' passed up only when this report itself has a parent, and otherwise they are not
                ' drawn.
                For Each pair In childSubReport.BubblingBottomLineLeftRight
                    Dim bubbleLeft As Single = subReport.Left + pair.Key
                    Dim bubbleRight As Single = subReport.Left + pair.Value
                    If 最終行である Then
                        If ParentReport IsNot Nothing Then
                            BubblingBottomLineLeftRight.Add(bubbleLeft, bubbleRight)
                        End If
                    Else
                        AddDetailHeaderAction(GetNextDetailId(currentItemId),
                            Sub() fcReport印刷.DrawSectionTopLine(Me, DetailHeader, bubbleLeft, bubbleRight, BottomLineColor, BottomLineStyle, ThickBottomLineWeight))
                    End If
                Next
            End If

            Dim 極太にする As Boolean
            ' In automatic mode a row is thin only when there is no subreport and it is not the
            ' last row. For example, without ChildReport a middle row gets weight 1 and the last
            ' row gets weight 3.
            If 下線タイプ手動 Then
                極太にする = (CInt(If(txt下線タイプ.Value, 0)) > 0)
            Else
                極太にする = Not (帳票最終行である AndAlso Not 最終行である)
            End If

            If 極太にする Then
                lineWeight = ThickBottomLineWeight
            Else
                lineWeight = ThinBottomLineWeight
            End If
            lineRight = GridRight
            ' A bubbled entry keeps only its left and right, and the parent draws it thick, so a
            ' thin weight chosen here is lost.
            If 最終行である Then
                BubblingBottomLineLeftRight.Add(0, lineRight)
            Else
                ' The line's right end and weight are captured from this call and used when the
                ' next row's header prints.
                AddDetailHeaderAction(GetNextDetailId(currentItemId),
                    Sub() fcReport印刷.DrawSectionTopLine(Me, DetailHeader, 0, lineRight, BottomLineColor, BottomLineStyle, lineWeight))
            End If
        Catch exc As Exception
            Console.WriteLine(exc.ToString())
            FCLib.PropLog.WriteTextLog(exc.ToString())
        End Try
    End Sub

    Protected Function GetCurrentItem() As cデータ_計画書2Base
        Dim currentItemId As String = txtDetailItemId.Text
        ' Returns Nothing when no item has the current Detail row's id.
        Return DirectCast(DataSource, IEnumerable(Of cデータ_計画書2Base)).FirstOrDefault(Function(d) d.Bound_InstanceId = currentItemId)
    End Function

    Private Function GetNextDetailId(currentDetailId As String) As String
        ' Follows DataSource order. For ids A, B, C with current B the result is C, and it is
        ' Nothing after the last id or for an unknown id.
        Return DirectCast(DataSource, IEnumerable(Of cデータ_計画書2Base)).
                SkipWhile(Function(d) d.Bound_InstanceId <> currentDetailId).
                Skip(1).
                Select(Function(d) d.Bound_InstanceId).
                FirstOrDefault()
    End Function
End Class

