' Builds one page of a home-visit nursing expense statement report from a single print-data object
' passed to the constructor. The constructor copies each field into its text box. It turns coded
' choices into visible circles through the private draw helpers, most of which hide every circle
' in a group and show only the one whose Tag matches the value. The daily visit grid is filled by
' looking up text boxes by name for days 1 to 31.
Imports BelriTix.Report
Imports FCLib

Partial Public Class rpt訪問看護療養費明細書R02
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents lbl請求対象年月 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt被保険者証_記号番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問看護ステーションの住所及び名称 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt都道府県番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtステーションコード As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt氏名 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt生年月日 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt公費負担者番号_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt公費負担者番号_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt公費負担医療受給者番号_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt公費負担医療受給者番号_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt保険_種類 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt保険_単独併用 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt保険_本人家族 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt保険者番号 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt訪問した住所 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New(arg印刷用データ As cデータ_医療_様式四_出力用)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' The controls exist only after InitializeComponent has run, so this block must come after
        ' that call.
        With arg印刷用データ

            Me.lbl請求対象年月.Text = .請求対象年月
            Me.txt都道府県番号.Text = .都道府県番号
            Me.txtステーションコード.Text = .ステーションコード
            Me.txt訪問看護ステーションの住所及び名称.Text = .訪問看護ステーションの住所及び名称
            Me.txt保険_種類.Text = .保険_種類
            Me.txt保険_単独併用.Text = .保険_単独併用
            Me.txt保険_本人家族.Text = .保険_本人家族
            Me.txt公費負担者番号_1.Text = .公費負担者番号_1
            Me.txt公費負担者番号_2.Text = .公費負担者番号_2
            Me.txt公費負担医療受給者番号_1.Text = .公費負担医療受給者番号_1
            Me.txt公費負担医療受給者番号_2.Text = .公費負担医療受給者番号_2
            Me.txt保険者番号.Text = .保険者番号
            Me.txt被保険者証_記号番号.Text = .被保険者証_記号番号
            ' The number is split into pieces at width 15. When that gives more than two pieces,
            ' the box drops to 6-point MS Gothic. The full text is still shown either way.
            Dim sp() As String = m印刷処理.MakeSentence(.被保険者証_記号番号, 15, vbCrLf, False)
            If sp.Length > 2 Then
                Me.txt被保険者証_記号番号.Font = New Font("ＭＳ ゴシック", 6)
            End If
            Me.txt被保険者証_枝番.Text = .被保険者証_枝番
            ' When canDraw給付率Cirle is false, the four rate circles are not touched here.
            If .canDraw給付率Cirle Then
                draw給付割合(.給付割合)
            End If
            If Me.circle給付_10割.Visible = False And Me.circle給付_9割.Visible = False And Me.circle給付_8割.Visible = False And Me.circle給付_7割.Visible = False And .給付割合 > 0 And .canDraw給付率Cirle Then
                Me.circle給付割合_その他.Visible = True
                Me.txt給付割合_その他.Text = String.Format("(　{0}　)", .給付割合)
            Else
                Me.txt給付割合_その他.Text = "( 　　  )"
            End If

            Me.txt氏名.Text = .氏名
            Me.draw性別(.性別)
            Me.draw生年月日_年号(.生年月日_年号)
            Me.txt生年月日.Text = .生年月日
            Me.txt訪問した住所.Text = .訪問した住所
            ' The circle whose Tag equals the value is shown and the rest are hidden. A value with
            ' no matching Tag, such as 0, leaves the whole group hidden.
            Me.drawCircleByIntValue(.職務上の理由, New GrapeCity.ActiveReports.SectionReportModel.Shape() {circle職務上の理由_1, circle職務上の理由_2, circle職務上の理由_3})
            Me.txt特記.Text = .特記

            Me.txt心身の状態.Text = .心身の状態
            Me.txt訪問開始年月日.Text = .訪問開始年月日
            Me.txt訪問終了年月日.Text = .訪問終了_年月日
            Me.txt訪問終了時刻.Text = .訪問終了_時刻
            Me.drawCircleByIntValue(.訪問終了の状況, New GrapeCity.ActiveReports.SectionReportModel.Shape() {circle訪問終了の状況_1, circle訪問終了の状況_2, circle訪問終了の状況_3, circle訪問終了の状況_4, circle訪問終了の状況_5})

            Me.txt訪問終了の状況_その他.Text = .訪問終了の状況_その他
            Me.txt主たる傷病名.Text = .主たる傷病名
            ' The string codes are mapped to the three circles in draw疾病等の有無.
            Me.draw疾病等の有無(.基準告示第２の１に規定する疾病等の有無)

            Me.txt該当する疾病等.Text = .該当する疾病等
            Me.txt指示期間.Text = .指示期間
            Me.txt特別指示期間.Text = .特別指示期間
            Me.txt精神指示期間.Text = .精神指示期間
            Me.txt精神特別指示期間.Text = .精神特別指示期間

            Me.txt主治医の属する医療機関の名称.Text = .主治医の属する医療機関の名称
            Me.txt主治医の氏名.Text = .主治医の氏名
            Me.txt主治医への直近報告年月日.Text = .主治医への直近報告年月日

            Me.txt実日数_保険.Text = .実日数_保険
            Me.txt実日数_公費1.Text = .実日数_公費1
            Me.txt実日数_公費2.Text = .実日数_公費2

            ' NoWrap keeps each amount on one line. The same setting is repeated for each fee box
            ' below.
            Me.txt基本療養費Ⅰ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt基本療養費Ⅰ.Text = .基本療養費Ⅰ

            Me.txt基本療養費Ⅱ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt基本療養費Ⅱ.Text = .基本療養費Ⅱ

            Me.txt基本療養費Ⅰ及びⅡの加算.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt基本療養費Ⅰ及びⅡの加算.Text = .基本療養費Ⅰ及びⅡの加算

            Me.txt基本療養費Ⅲ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt基本療養費Ⅲ.Text = .基本療養費Ⅲ

            Me.txt管理療養費.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt管理療養費.Text = .管理療養費


            Me.txt精神療養費Ⅰ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt精神療養費Ⅰ.Text = .精神基本療養費Ⅰ

            Me.txt精神療養費Ⅲ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt精神療養費Ⅲ.Text = .精神基本療養費Ⅲ

            Me.txt精神基本療養費Ⅰ及びⅢの加算.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt精神基本療養費Ⅰ及びⅢの加算.Text = .精神基本療養費Ⅰ及びⅢの加算

            Me.txt精神療養費Ⅳ.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt精神療養費Ⅳ.Text = .精神基本療養費Ⅳ

            Me.txt死亡の状況_年月日.Text = .死亡の状況_年月日
            Me.txt死亡の状況_時刻.Text = .死亡の状況_時刻
            Me.txt死亡の状況_場所_その他.Text = .死亡の状況_場所_その他

            Me.drawCircleByIntValue(.死亡の状況_場所, New GrapeCity.ActiveReports.SectionReportModel.Shape() {circle死亡の状況_1, circle死亡の状況_2, circle死亡の状況_3, circle死亡の状況_4, circle死亡の状況_5})

            Me.txt情報提供療養費1.Text = .情報提供療養費1
            Me.txt情報提供療養費2.Text = .情報提供療養費2
            Me.txt情報提供療養費3.Text = .情報提供療養費3

            ' Wrap mode is applied when the page is laid out, so setting it after Text has the
            ' same effect.
            Me.txt情報提供療養費1.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt情報提供療養費2.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt情報提供療養費3.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.NoWrap
            Me.txt情報提供先の市区町村等の名称.Text = .情報提供先の市区町村等の名称
            Me.txt情報提供先の学校等の名称.Text = .情報提供先の学校の名称
            Me.txt情報提供先_学校等_前回算定年月.Text = .情報提供2_前回算定年月
            Me.draw情報提供療養費(.Is情報提供2_入園入学, circle情報提供_学校等_入園入学)
            Me.draw情報提供療養費(.Is情報提供2_転園転学, circle情報提供_学校等_転園転学)

            ' The "##" format turns 0 into an empty string, so counts of 0 or less get a spaced
            ' placeholder that keeps the 回 unit. For example, 3 becomes "3回".
            If .情報提供2_転園転学回数 > 0 Then
                Me.txt情報提供先_学校等_転園転学回数.Text = .情報提供2_転園転学回数.ToString("##") & "回"
            Else
                Me.txt情報提供先_学校等_転園転学回数.Text = "  回"
            End If
            Me.txt情報提供先の医療機関等の名称.Text = .情報提供先の医療機関等の名称

            Me.txtターミナルケア療養費.Text = .ターミナルケア療養費

            ' Every day from 1 to 31 needs six text boxes in the Detail section named after these
            ' patterns. DirectCast fails if a lookup returns no TextBox. The data's day arrays are
            ' indexed from 1 to 31.
            For i As Integer = 1 To 31
                DirectCast(Me.Detail.Controls(String.Format("txt訪問日_{0}", i)), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = .訪問日(i)
                DirectCast(Me.Detail.Controls(String.Format("txt訪問日_特別_{0}", i)), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = .訪問日_特別(i)
                DirectCast(Me.Detail.Controls(String.Format("txt訪問日_長時間_{0}", i)), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = .訪問日_長時間(i)
                DirectCast(Me.Detail.Controls(String.Format("txt訪問日_複数名_{0}", i)), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = .訪問日_複数名(i)
                DirectCast(Me.Detail.Controls(String.Format("txt訪問日_同一建物_{0}", i)), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = .訪問日_同一建物(i)
                DirectCast(Me.Detail.Controls(String.Format("txt訪問日_同一緊急_{0}", i)), GrapeCity.ActiveReports.SectionReportModel.TextBox).Text = .訪問日_同一緊急(i)
            Next
            Me.txt特記事項.Text = .特記事項

            Me.txt合計_請求_保険.Text = .合計_請求_保険
            Me.txt合計_請求_公費1.Text = .合計_請求_公費1
            Me.txt合計_請求_公費2.Text = .合計_請求_公費2
            Me.txt負担金額_保険.Text = .負担金額_保険
            Me.txt負担金額_公費1.Text = .負担金額_公費1
            Me.txt負担金額_公費2.Text = .負担金額_公費2
            Me.txt負担金額_減額_値.Text = .負担金額_減額_値
            ' The unit and status circles each show only on an exact string match. Any other
            ' value, including an empty one, hides both circles in the pair.
            Me.circle負担金額_減額_単位_割.Visible = (.負担金額_減額_単位 = "割")
            Me.circle負担金額_減額_単位_円.Visible = (.負担金額_減額_単位 = "円")

            Me.circle負担金額_減額_状態_免除.Visible = (.負担金額_減額_状態 = "免除")
            Me.circle負担金額_減額_状態_支払猶予.Visible = (.負担金額_減額_状態 = "支払猶予")

            Me.txt備考.Text = .備考
        End With
    End Sub

    ''' <summary>
    ''' Each circle is tested on its own with InStr, so a string containing both characters shows
    ''' both circles, and one containing neither hides both.
    ''' </summary>
    Private Sub draw性別(ByVal arg性別 As String)
        Me.circle性別_男.Visible = (InStr(arg性別, "男") > 0)
        Me.circle性別_女.Visible = (InStr(arg性別, "女") > 0)
    End Sub

    ''' <summary>
    ''' The era circles are matched by comparing the Tag string exactly with the era name given.
    ''' </summary>
    Private Sub draw生年月日_年号(ByVal arg年号 As String)
        For Each targetCircle As GrapeCity.ActiveReports.SectionReportModel.Shape In New GrapeCity.ActiveReports.SectionReportModel.Shape() {circle生年月日_明治, circle生年月日_大正, circle生年月日_昭和, circle生年月日_平成, circle生年月日_令和}
            targetCircle.Visible = (CStr(targetCircle.Tag) = arg年号)
        Next
    End Sub

    ''' <summary>
    ''' CInt is applied to each Tag, so every circle passed in must carry a Tag that converts to an
    ''' Integer.
    ''' </summary>
    Private Sub drawCircleByIntValue(ByVal value As Integer, ByVal targetCirles() As GrapeCity.ActiveReports.SectionReportModel.Shape)
        For Each targetCircle As GrapeCity.ActiveReports.SectionReportModel.Shape In targetCirles
            targetCircle.Visible = (CInt(targetCircle.Tag) = value)
        Next
    End Sub

    ''' <summary>
    ''' Only the 10, 9, 8 and 7 circles are checked here. The constructor handles any other rate
    ''' with the separate "other" circle.
    ''' </summary>
    Private Sub draw給付割合(ByVal arg給付割合 As Integer)
        For Each targetCircle As GrapeCity.ActiveReports.SectionReportModel.Shape In New GrapeCity.ActiveReports.SectionReportModel.Shape() {circle給付_10割, circle給付_9割, circle給付_8割, circle給付_7割}
            targetCircle.Visible = (CInt(targetCircle.Tag) = arg給付割合)
        Next
    End Sub

    ''' <summary>
    ''' All three circles are hidden first, so earlier visibility never carries over. "4.別表7と8"
    ''' marks both circle 1 and circle 2. Any value not listed, including an empty string, marks
    ''' circle 3.
    ''' </summary>
    Private Sub draw疾病等の有無(ByVal arg疾病等の有無 As String)
        Me.circle疾病の有無_1.Visible = False
        Me.circle疾病の有無_2.Visible = False
        Me.circle疾病の有無_3.Visible = False
        Select Case arg疾病等の有無
            Case "1.別表7"
                Me.circle疾病の有無_1.Visible = True
            Case "2.別表8"
                Me.circle疾病の有無_2.Visible = True
            Case "4.別表7と8"
                Me.circle疾病の有無_1.Visible = True
                Me.circle疾病の有無_2.Visible = True
            Case Else
                Me.circle疾病の有無_3.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' The flag becomes the circle's visibility directly, so false hides a circle even if the
    ''' designer made it visible.
    ''' </summary>
    Private Sub draw情報提供療養費(ByVal arg情報提供療養費 As Boolean, ByVal targetCirle As GrapeCity.ActiveReports.SectionReportModel.Shape)
        targetCirle.Visible = arg情報提供療養費
    End Sub

End Class
