' Builds an evaluation-sheet report with one detail row per short-term goal, taken from every
' issue and long-term goal of the plan, and a support-content sub-report in each row. The page
' header shows the creation date, the evaluation date, the user's name and the insured number,
' with the name and number passed through the privacy masking option. Grid header sections record
' where their hidden cross-section lines sit. At page end those positions are used to draw
' vertical lines down to the page footer, followed by one closing horizontal line.
Imports FirstCareV5.FCLib

Public Class rpt計画書_評価表
    Inherits rpt居宅サービス計画書2Base

    Private mIs署名捺印欄計画書1のみ As Boolean = False

    Private PageFooter_beforePrint_count As Integer = 0

    Private c計画書1_ As cデータ_計画書_計画書1
    Private c評価表_ As cデータ_計画書_評価表

    Sub New(c計画書1 As cデータ_計画書_計画書1, c評価表 As cデータ_計画書_評価表)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' With no plan, the data source is never set and both stored plan references stay Nothing.
        If c計画書1 Is Nothing Then
            Exit Sub
        End If

        c計画書1_ = c計画書1
        c評価表_ = c評価表

        ' Flattens issue → long-term goal → short-term goal: two issues, each with one long-term
        ' goal holding three short-term goals, give six detail rows.
        Me.DataSource = c計画書1.計画書2_課題List _
                                .SelectMany(Function(d) d.長期目標List) _
                                .SelectMany(Function(l) l.短期目標List) _
                                .ToArray

    End Sub


    Protected Overrides ReadOnly Property GridRight As Single
        Get
            ' Takes whichever is smaller, the base grid edge or the right end of the detail top
            ' line.
            Return Math.Min(MyBase.GridRight, linDetailTop.Left + linDetailTop.Width)
        End Get
    End Property

    Protected Overrides ReadOnly Property DetailHeader As GrapeCity.ActiveReports.SectionReportModel.Section
        Get
            Return GroupHeaderEveryDetail
        End Get
    End Property

    Protected Overrides ReadOnly Property ChildReport As GrapeCity.ActiveReports.SectionReportModel.SubReport
        Get
            Return sub援助内容
        End Get
    End Property

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

        '枠外作成年月日
        If PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 OrElse (Not mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日)) Then
            If mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
            Else
                txtH_作成年月日.Text = "作成年月日　" & fc.d日付関係.和暦YMD(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
            End If
        Else
            txtH_作成年月日.Visible = False
        End If

        If mAdo.isNullDate(c評価表_.評価日) Then
            txt評価日.Text = ""
        Else
            txt評価日.Text = "評価日:" & fc.d日付関係.和暦YMD(c評価表_.評価日, False)
        End If

        Dim nm As String

        ' Prefers the name from the cached user record and falls back to the name saved with the
        ' plan.
        Dim cr利用者 = mCashManager.Get利用者情報(c計画書1_.FK_利用者)
        If Not cr利用者.simei Is Nothing Then
            nm = cr利用者.simei
        Else
            nm = c計画書1_.利用者_氏名
        End If

        nm = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, nm, 0)

        ' Names over eight characters get an 8-point font instead of 11-point, to fit the box.
        If Len(nm) > 8 Then
            Dim spc As Integer = 0
            If InStr(nm, " ") > 0 Then
                spc = InStr(nm, " ")
            Else
                spc = 8
            End If

            txt利用者.Font = New System.Drawing.Font("ＭＳ ゴシック", 8)
            ' Splits at the first space, or after the eighth character if there is none, and joins
            ' the two halves again.
            txt利用者.Text = Mid(nm, 1, spc) & Mid(nm, spc + 1)
            txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
        Else
            txt利用者.Font = New System.Drawing.Font("ＭＳ ゴシック", 11)
            txt利用者.Text = nm
            txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
        End If


        lbl被保険者番号.Text = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, c計画書1_.被保険者番号, 0)

    End Sub

    Private Sub GroupHeaderGrid_BeforePrint(sender As Object, e As EventArgs) Handles GroupHeaderGrid.BeforePrint
        Dim sec As GrapeCity.ActiveReports.SectionReportModel.Section = sender
        Dim secX = sec.CurrentLocation.X
        Dim secY = sec.CurrentLocation.Y
        ' Keys on the absolute X of each hidden line, so a later header with a line at the same X
        ' replaces the stored start Y.
        For Each ccl As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine In sec.Controls.OfType(Of GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine)
            Debug.Assert(Not ccl.Visible)
            mVerticalLineLocations(secX + ccl.Location.X) = secY + ccl.Location.Y
        Next
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Gets the current short-term goal's support-content list; if that field is missing, no
        ' new sub-report is built.
        Dim f援助内容 = Me.Fields("援助内容List")

        If f援助内容 Is Nothing Then
            Return
        End If

        Dim sub1 = New rpt計画書_評価表_Sub援助内容()
        sub1.DataSource = CType(f援助内容.Value, List(Of cデータ_計画書2_詳細04_援助内容))
        Me.sub援助内容.Report = sub1

    End Sub

    ''' <summary>
    ''' Maps a vertical line's absolute X to the Y where it starts; filled by
    ''' GroupHeaderGrid_BeforePrint and read at PageEnd.
    ''' </summary>
    Private mVerticalLineLocations As New Dictionary(Of Single, Single)

    Private Sub rpt計画書_評価表_PageEnd(sender As Object, e As EventArgs) Handles Me.PageEnd
        Try
            Dim y As Single = PageFooter1.CurrentLocation.Y
            Dim x = PageFooter1.CurrentLocation.X
            With CurrentPage
                .ForeColor = Drawing.Color.Black
                .PenStyle = GrapeCity.ActiveReports.Document.Section.PenStyles.Solid
                .PenWidth = rpt居宅サービス計画書2Base.ThinBottomLineWeight

                For Each kvp In mVerticalLineLocations
                    ' Each stored line runs from its recorded start Y down to the top of the page
                    ' footer.
                    .DrawLine(kvp.Key, kvp.Value, kvp.Key, y)
                Next

                ' 現在のライン
                .DrawLine(x + linDetailTop.X1, y, x + linDetailTop.X2, y)

            End With

        Catch ex As Exception
            ' Drawing errors are written to the console and the text log, not rethrown, so page
            ' output goes on.
            Console.WriteLine(ex.ToString)
            PropLog.WriteTextLog(ex.ToString)
        End Try

    End Sub
End Class
