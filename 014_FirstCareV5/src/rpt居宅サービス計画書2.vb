' Prints care plan sheet (2) as an ActiveReports section report. The constructor fills the header
' and footer from the plan object and binds the report to the plan's issue list. Each detail row
' gets its own long-term-goal subreport. Grid header BeforePrint records where the hidden vertical
' lines sit, and PageEnd draws them down to the footer's top. Footer BeforePrint counts pages so
' the consent field only takes space on the page whose count matches Txt最大ページ.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rpt居宅サービス計画書2
    Inherits rpt居宅サービス計画書2Base

#Region "IDisposable Support"
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then

        End If
        MyBase.Dispose(disposing)
    End Sub
#End Region

    Private m計画書1 As cデータ_計画書_計画書1
    ''' <summary>
    ''' When True, the constructor never attaches the consent subreport and the footer never shows
    ''' it or the delivery-date controls.
    ''' </summary>
    Private mIs署名捺印欄計画書1のみ As Boolean = False
    ''' <summary>
    ''' Counts footer BeforePrint events across the whole run and is never reset, so it works as the
    ''' current page number.
    ''' </summary>
    Private PageFooter_beforePrint_count As Integer = 0
    ''' <summary>
    ''' Design-time height and CanGrow, saved so the footer can zero them on most pages and restore
    ''' them on the matching page.
    ''' </summary>
    Private m同意欄Height As Single
    Private m同意欄CanGrow As Boolean
    ''' <summary>
    ''' Keyed by absolute page X; the value is the absolute Y where that vertical line starts. A
    ''' later header with the same X overwrites the earlier Y.
    ''' </summary>
    Dim mVerticalLineLocations As New Generic.Dictionary(Of Single, Single)

    Protected Overrides ReadOnly Property GridRight As Single
        Get
            ' The grid never extends past the right end of linDetailTop, even when the base value
            ' is wider.
            Return Math.Min(MyBase.GridRight, linDetailTop.Left + linDetailTop.Width)
        End Get
    End Property

    Protected Overrides ReadOnly Property DetailHeader As SectionReportModel.Section
        Get
            Return GroupHeaderEveryDetail
        End Get
    End Property
    Protected Overrides ReadOnly Property ChildReport As SubReport
        Get
            Return sub長期目標
        End Get
    End Property

    '帳票インスタンスの生成
    Public Sub New(ByVal c計画書1 As cデータ_計画書_計画書1, Optional ByVal Is事業所控 As Boolean = False, Optional ByVal Is署名捺印欄計画書1のみ As Boolean = False)
        MyBase.new()
        InitializeComponent()

        m計画書1 = c計画書1
        mIs署名捺印欄計画書1のみ = Is署名捺印欄計画書1のみ
        m同意欄Height = sr_同意欄.Height
        m同意欄CanGrow = sr_同意欄.CanGrow

        ' With no plan the header stays at design defaults and no DataSource is bound.
        If c計画書1 Is Nothing Then
            Exit Sub
        End If
        With c計画書1
            If .Is小規模多機能計画 Then
                txtH_タイトル.Text = "小規模多機能型居宅介護サービス計画書（２）"
                If fc_.Is複合型サービス版_認証済み Then txtH_タイトル.Text = "看護" & txtH_タイトル.Text

                If InStr(.介護区分, "要支援") > 0 Then
                    txtH_タイトル.Text = "介護予防" & txtH_タイトル.Text
                End If
            Else
                txtH_タイトル.Text = "居宅サービス計画書（２）"
            End If

            If PropIni_.Is居宅サービス計画書_原案印刷 Then
                txtH_タイトル.Text &= "（原案）"
                txtH_タイトル.ShrinkToFit = True
            End If


            If FCLib.PropIni.計画書_居宅_事業所用 Then
                txtH_見出し2.Text = IIf(Is事業所控, "事業所控", "利用者控")
            End If

            Dim dateTarget As Date = FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日
            ' The setting's date is the default; the option swaps in the plan's draft date.
            If PropIni_.Is居宅サービス計画書_原案作成日を印刷 Then
                dateTarget = c計画書1.原案作成日
            End If


            ' If the date is empty and printing empty dates is allowed, a blank era template
            ' prints. If it is empty and not allowed, the field is hidden.
            If FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 = True OrElse FCLib.mAdo.isNullDate(dateTarget) = False Then
                If FCLib.mAdo.isNullDate(dateTarget) Then
                    txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
                Else
                    txtH_作成年月日.Text = "作成年月日　" & FCLib.fc.d日付関係.和暦YMD(dateTarget, False)
                End If
            Else
                txtH_作成年月日.Visible = False
            End If
            Dim c利用者 As cCashRiyosya = mCashManager.Get利用者情報(c計画書1.FK_利用者)
            Dim 氏名 As String
            氏名 = If(c利用者.simei IsNot Nothing, c利用者.simei, c計画書1.利用者_氏名)
            氏名 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 氏名, 0)
            ' Names longer than 8 characters print at 8pt instead of 11pt, so a 10-character name
            ' gets the smaller font.
            If Len(氏名) > 8 Then
                Dim I As Integer = 0
                If InStr(氏名, " ") > 0 Then
                    I = InStr(氏名, " ")
                Else
                    I = 8
                End If
                txt利用者.Font = New Font("ＭＳ ゴシック", 8)
                txt利用者.Text = Mid(氏名, 1, I) & Mid(氏名, I + 1)
                txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
            Else
                txt利用者.Font = New Font("ＭＳ ゴシック", 11)
                txt利用者.Text = 氏名
                txt利用者.VerticalAlignment = GrapeCity.ActiveReports.Document.Section.VerticalTextAlignment.Bottom
            End If
            lbl作成者.Text = mCashManager.Get職員情報(.計画作成者コード).氏名
            lbl被保険者番号.Text = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, .被保険者番号, 0)
            If FCLib.mAdo.isNullDate(.S計画変更日) = False Then
                lbl計画書変更日.Text = FCLib.fc.d日付関係.和暦YMD(.S計画変更日, False)
            End If
            If FCLib.mAdo.isNullDate(.初回計画作成日) = False Then
                lbl計画書作成日.Text = FCLib.fc.d日付関係.和暦YMD(.初回計画作成日, False)
            End If

            If FCLib.mAdo.isNullDate(.有効FROM) = False Then
                lbl認定有効日_開始.Text = FCLib.fc.d日付関係.和暦YMD(.有効FROM, False)
            End If
            If FCLib.mAdo.isNullDate(.有効TO) = False Then
                lbl認定有効日_終了.Text = FCLib.fc.d日付関係.和暦YMD(.有効TO, False)
            End If
        End With

        'フッタの居宅介護支援書　事業所名表示
        Dim strJigyosyoNo As String = ""
        Dim sJigyosyoName As String = ""
        Dim sJigyosyoName短い As String = ""
        Txtフッタ左.Text = "居宅介護支援事業者："
        ' Tries each support service type in turn and appends the short office name from the first
        ' lookup that returns a non-empty office number. If none matches, only the label prefix
        ' remains.
        For Each サービス種類 As String In mCashManager.支援事業サービス種類群
            mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, c計画書1.支援事業所_番号, strJigyosyoNo, sJigyosyoName短い, False, "", "", True)
            If Not String.IsNullOrEmpty(strJigyosyoNo) Then
                Txtフッタ左.Text &= sJigyosyoName短い
                Exit For
            End If
        Next
        Txtフッタ左.Visible = True

        DataSource = c計画書1.計画書2_課題List
        If Not mIs署名捺印欄計画書1のみ Then
            ' Settings 0 and 2 attach the consent subreport with the configured text. Settings 1
            ' and 3 hide it here.
            Select Case FCLib.PropIni.計画書_居宅_署名欄
                Case 0, 2
                    sr_同意欄.Report = New rpt_s居宅サービス居閏_同意欄_同意(FCLib.PropRes.Dlg計画書_利用者同意欄の文章)
                Case 1, 3
                    sr_同意欄.Visible = False
            End Select
        End If
    End Sub

#Region "利用者情報"
    Private Sub GroupHeaderGrid_BeforePrint(sender As Object, e As EventArgs) Handles GroupHeaderGrid.BeforePrint
        Dim mySection As SectionReportModel.Section = sender
        Dim X = mySection.CurrentLocation.X
        Dim Y = mySection.CurrentLocation.Y
        For Each CrossLine As CrossSectionLine In mySection.Controls.OfType(Of CrossSectionLine)()
            ' The lines are expected to be invisible because PageEnd draws them itself.
            Debug.Assert(Not CrossLine.Visible)
            ' Converts section-relative positions to page coordinates so PageEnd can draw on the
            ' page directly.
            mVerticalLineLocations(X + CrossLine.Location.X) = Y + CrossLine.Location.Y
        Next
    End Sub


    '長期目標
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Reads the current row's 長期目標List field. A new subreport is built for each row so goals
        ' from one row don't carry into the next.
        Dim 目標 As List(Of cデータ_計画書2_詳細02_長期目標) = GetFieldValue(Of List(Of cデータ_計画書2_詳細02_長期目標))(Me, "長期目標List")
        ' When the row has no goal list, the subreport is cleared.
        If 目標 IsNot Nothing Then
            Me.sub長期目標.Report = New rpt居宅サービス計画書2_Sub1長期目標(m計画書1, 目標)
        Else
            Me.sub長期目標.Report = Nothing
        End If
    End Sub
#End Region

    Private Sub PageFooter1_Format(sender As System.Object, e As System.EventArgs) Handles PageFooter1.Format
        ' Resets visibility before each footer so BeforePrint decides it afresh per page.
        Me.sr_同意欄.Visible = True
    End Sub

    Private Sub PageFooter1_BeforePrint(sender As Object, e As EventArgs) Handles PageFooter1.BeforePrint
        Me.PageFooter_beforePrint_count += 1
        Dim is同意欄印刷ope As Boolean = False

        ' Only the page whose count equals Txt最大ページ keeps the consent field's size. Elsewhere
        ' height 0 and no growth make the field use no space.
        If Me.PageFooter_beforePrint_count = CInt(Me.Txt最大ページ.Text) Then
            Me.sr_同意欄.Height = m同意欄Height
            Me.sr_同意欄.CanGrow = m同意欄CanGrow
            If mIs署名捺印欄計画書1のみ = False Then
                ' Settings 0 and 1 show the delivery-date controls. Settings 0 and 2 force the
                ' field visible. Setting 3 changes nothing.
                Select Case FCLib.PropIni.計画書_居宅_署名欄
                    Case 0
                        Me.sr_同意欄.Visible = True
                        is同意欄印刷ope = True
                    Case 1
                        is同意欄印刷ope = True
                    Case 2
                        Me.sr_同意欄.Visible = True
                    Case 3
                End Select
            End If
        Else
            Me.sr_同意欄.Height = 0
            Me.sr_同意欄.CanGrow = False
        End If

        Dim DataPrintOpe As ARControl()
        DataPrintOpe = {Me.txt交付_交付日Ｔ1, Me.txt交付_交付日Ｔ2, Me.txt交付_交付日Ｔ3, Me.txt交付_交付日Ｔ4,
            Me.s_交付_交付日Ｔ1, Me.s_交付_交付日Ｔ2, Me.s_交付_交付日Ｔ3, Me.s_交付_交付日Ｔ4}
        For Each c As ARControl In DataPrintOpe
            c.Visible = is同意欄印刷ope
        Next
    End Sub

    Private Sub rpt居宅サービス計画書2_PageEnd(sender As Object, e As EventArgs) Handles Me.PageEnd
        Try

            Dim y As Single = PageFooter1.CurrentLocation.Y
            Dim x As Single = PageFooter1.CurrentLocation.X
            With Me.CurrentPage
                .ForeColor = Color.Black
                .PenStyle = GrapeCity.ActiveReports.Document.Section.PenStyles.Solid
                .PenWidth = rpt居宅サービス計画書2Base.ThinBottomLineWeight

                ' Each recorded vertical line runs from its header Y down to the footer's top,
                ' closing the grid on this page.
                For Each mapping In mVerticalLineLocations
                    .DrawLine(mapping.Key, mapping.Value, mapping.Key, y)
                Next

                ' A horizontal line spanning linDetailTop's X range at the footer's top forms the
                ' grid's bottom edge.
                .DrawLine(x + Me.linDetailTop.X1, y, x + Me.linDetailTop.X2, y)
            End With
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            FCLib.PropLog.WriteTextLog(ex.ToString)
            Return
        End Try
    End Sub
End Class
