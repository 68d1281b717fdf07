' Lays out a landscape care-plan sheet in an ActiveReports section report, building the Detail
' section's text boxes and border rectangles in code rather than from the designer. The
' constructor fills the header and footer from the plan object. It wraps each detail row's eight
' columns into line arrays with m印刷処理.MakeSentence, pads the columns of a row to one shared line
' count and writes the goal periods into the last two slots of the goal columns. It can then split
' rows that overrun a 30-line page, and 行の作成 turns the rows into controls and PageBreak markers.
' At print time the page-footer handlers count footer prints so the consent subreport and
' delivery-date fields appear only on the last page.
Option Strict Off
Option Explicit On
Imports FirstCareV5.fc
Imports FirstCareV5.fc.m印刷処理
Imports System.Drawing.Text
Imports GrapeCity.ActiveReports.Document.Section


Public Class rpt居宅サービス計画書2_Old
    Inherits BelriTix.AbstractRptFc標準フォーマット_横_HF無し


    ''' <summary>
    ''' Collects every TextBox and Shape that 行の作成 generates; the constructor adds them to
    ''' Detail.Controls only after layout is complete.
    ''' </summary>
    Private コントロールリスト_Detail As New List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)
    Private mIs署名捺印欄計画書1のみ As Boolean = False

    ''' <summary>
    ''' Height of one wrapped text line, in report units; a row's height is this value times its
    ''' line count.
    ''' </summary>
    Private 高さ_1行 As Single = 0.157
    ''' <summary>
    ''' Lines that fit on one page; both the row-splitting step and the page-break insertion in 行の作成
    ''' measure against this value.
    ''' </summary>
    Private 行数_1ページ As Integer = 30
    ''' <summary>
    ''' Incremented on each PageFooter1.BeforePrint, so it equals the current page number when
    ''' compared with the total page count.
    ''' </summary>
    Private PageFooter_beforePrint_count As Integer = 0
    ''' <summary>
    ''' Designer height and CanGrow of the consent subreport, saved so BeforePrint can restore them
    ''' on the last page after collapsing the subreport to zero height on earlier pages.
    ''' </summary>
    Private mSr同意欄高さ As Single = 0
    Private mSr同意欄CanGrow As Boolean = False

    ''' <summary>
    ''' With no plan object the constructor stops after saving the subreport settings, so none of
    ''' the header, rows or footer text is filled.
    ''' </summary>
    Public Sub New(Optional c計画書1 As cデータ_計画書_計画書1 = Nothing, Optional Is事業所控 As Boolean = False, Optional Is署名捺印欄計画書1のみ As Boolean = False)

        ' この呼び出しは、Visual Basic Activex デザイナで必要です。
        InitializeComponent()

        mSr同意欄高さ = sr_同意欄.Height
        mSr同意欄CanGrow = sr_同意欄.CanGrow

        mIs署名捺印欄計画書1のみ = Is署名捺印欄計画書1のみ

        If c計画書1 Is Nothing Then
            Exit Sub
        End If
        Dim mC計画書1 = c計画書1
        ' The prefixes stack in this order: a support-level plan on the authenticated
        ' combined-service edition gets "介護予防" + "看護" + the small-scale multi-function title.
        If mC計画書1.Is小規模多機能計画 Then
            txtH_タイトル.Text = "小規模多機能型居宅介護サービス計画書（２）"
            If fc_.Is複合型サービス版_認証済み Then
                txtH_タイトル.Text = "看護" & txtH_タイトル.Text
            End If
            If InStr(mC計画書1.介護区分, "要支援") > 0 Then
                txtH_タイトル.Text = "介護予防" & txtH_タイトル.Text
            End If
        Else
            txtH_タイトル.Text = "居宅サービス計画書（２）"
        End If

        ' The draft suffix lengthens the title, so ShrinkToFit lets the text scale down instead of
        ' being clipped.
        If PropIni_.Is居宅サービス計画書_原案印刷 Then
            txtH_タイトル.Text &= "（原案）"

            txtH_タイトル.ShrinkToFit = True
        End If

        If FCLib.PropIni.計画書_居宅_事業所用 Then
            txtH_見出し2.Text = IIf(Is事業所控, "事業所控", "利用者控")
        End If
        ' The out-of-frame creation date comes from the print settings unless the ini asks for the
        ' draft creation date instead. It is printed when present, or as a blank 年月日 template when
        ' the setting allows empty dates; otherwise the field is hidden.
        Dim tmp作成年月日 = FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日
        If PropIni_.Is居宅サービス計画書_原案作成日を印刷 Then tmp作成年月日 = c計画書1.原案作成日
        If FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 OrElse Not FCLib.mAdo.isNullDate(tmp作成年月日) Then
            If FCLib.mAdo.isNullDate(tmp作成年月日) Then
                txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
            Else
                txtH_作成年月日.Text = "作成年月日　" & FCLib.fc.d日付関係.和暦YMD(tmp作成年月日, False)
            End If
        Else
            txtH_作成年月日.Visible = False
        End If


        Dim log利用者名 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(mC計画書1.FK_利用者).simei, 0)
        ' Names longer than 8 characters drop to an 8-point font so they fit the field; the Mid
        ' calls split at the first space, or at position 8, and join the two parts again.
        If Len(log利用者名) > 8 Then
            Dim pos1 As Integer = 0
            If InStr(log利用者名, " ") > 0 Then
                pos1 = InStr(log利用者名, " ")
            Else
                pos1 = 8
            End If
            txt利用者.Font = New Font("ＭＳ ゴシック", 8)
            txt利用者.Text = Mid(log利用者名, 1, pos1) & Mid(log利用者名, pos1 + 1)
            txt利用者.VerticalAlignment = VerticalTextAlignment.Bottom
        Else
            txt利用者.Font = New Font("ＭＳ ゴシック", 11)
            txt利用者.Text = log利用者名
            txt利用者.VerticalAlignment = VerticalTextAlignment.Bottom
        End If

        lbl作成者.Text = mCashManager.Get職員情報(mC計画書1.計画作成者コード).氏名
        lbl被保険者番号.Text = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mC計画書1.被保険者番号, 0)

        If FCLib.mAdo.isNullDate(mC計画書1.S計画変更日) = False Then lbl計画書変更日.Text = FCLib.fc.d日付関係.和暦YMD(mC計画書1.S計画変更日, False)

        If FCLib.mAdo.isNullDate(mC計画書1.初回計画作成日) = False Then lbl計画書作成日.Text = FCLib.fc.d日付関係.和暦YMD(mC計画書1.初回計画作成日, False)
        If FCLib.mAdo.isNullDate(mC計画書1.有効FROM) = False Then lbl認定有効日_開始.Text = FCLib.fc.d日付関係.和暦YMD(mC計画書1.有効FROM, False)
        If FCLib.mAdo.isNullDate(mC計画書1.有効TO) = False Then lbl認定有効日_終了.Text = FCLib.fc.d日付関係.和暦YMD(mC計画書1.有効TO, False)


        '事業所
        Dim tmp事業所番号 As String = ""
        Dim tmp事業所名称 As String = ""
        Dim tmp事業所住所 As String = ""


        ' Walks the support-service type list and appends the address of the first type for which
        ' the provider number resolves to a non-empty office name; if none resolves, only the
        ' label is shown.
        Txtフッタ左.Text = "居宅介護支援事業者："
        For Each t As String In mCashManager.支援事業サービス種類群
            mCashManager.Get_サービス事業所情報_JigyosyoNo(t, mC計画書1.支援事業所_番号, tmp事業所名称, tmp事業所住所, False, "", "", True)

            If Not String.IsNullOrEmpty(tmp事業所名称) Then
                Txtフッタ左.Text &= tmp事業所住所
                Exit For
            End If
        Next

        Txtフッタ左.Visible = True

        '' ********************************************
        Dim List1 As New List(Of List(Of c複数行))
        Dim List2 As New List(Of c複数行)
        Dim c複数行1 As New c複数行
        Dim pos As Integer = 0 '' 次に入力すべき位置
        For Each 行データ In mC計画書1.計画書2_詳細行データ
            List2 = New List(Of c複数行)
            ' Line count of each column for this row; the largest becomes the row height shared by
            ' all eight columns.
            Dim i行数(7) As Integer

            pos = 0
            Dim Count As Integer = 0
            c複数行1 = New c複数行
            ' The number passed to MakeSentence is the wrap width per column. The printing code
            ' skips element 0 of each returned array, so the array length is one more than the
            ' number of printed lines.
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.課題_見出し & vbCrLf & vbCrLf & 行データ.課題, 14, vbCrLf, False)
            i行数(0) = c複数行1.本文.Length
            List2.Add(c複数行1)

            c複数行1 = New c複数行
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.長期目標, 13, vbCrLf, False)
            ' Two extra slots are reserved under each goal column for its period, which is written
            ' into the bottom two slots further down.
            i行数(1) = c複数行1.本文.Length + 2
            List2.Add(c複数行1)

            c複数行1 = New c複数行
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.短期目標, 13, vbCrLf, False)
            i行数(2) = c複数行1.本文.Length + 2
            List2.Add(c複数行1)

            c複数行1 = New c複数行
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.サービス内容, 15, vbCrLf, False)
            i行数(3) = c複数行1.本文.Length
            List2.Add(c複数行1)

            c複数行1 = New c複数行
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.サービス種別, 8, vbCrLf, False)
            i行数(4) = c複数行1.本文.Length
            List2.Add(c複数行1)

            c複数行1 = New c複数行
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.提供事業所, 8, vbCrLf, False)
            i行数(5) = c複数行1.本文.Length
            List2.Add(c複数行1)

            c複数行1 = New c複数行
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.頻度, 3, vbCrLf, False)
            i行数(6) = c複数行1.本文.Length
            List2.Add(c複数行1)

            c複数行1 = New c複数行
            c複数行1.本文 = m印刷処理.MakeSentence(行データ.期間, 3, vbCrLf, False)
            i行数(7) = c複数行1.本文.Length
            List2.Add(c複数行1)

            For Each p As Integer In i行数
                If p > pos Then pos = p
            Next p


            For Each c複数行2 As c複数行 In List2
                ' 行数 is the printed line count, one less than the padded array length because
                ' element 0 is unused.
                c複数行2.行数 = pos - 1
            Next

            ' Padding every column to pos elements makes all eight columns of the row the same
            ' height. For example, if the issue column has 10 elements and the long-term goal has
            ' 5 (+2 = 7), pos is 10, and the goal period goes into elements 8 and 9.
            For Each c複数行2 As c複数行 In List2
                ReDim Preserve c複数行2.見出し(pos - 1)
                ReDim Preserve c複数行2.本文(pos - 1)
                If Count = 1 Then
                    Dim tmp() As String = m印刷処理.MakeSentence(行データ.長期目標_期間, 13, vbCrLf, False)
                    ReDim Preserve tmp(3)
                    ' The vbCr prefix marks where the period begins; 行の作成 looks for it in the last
                    ' or second-to-last element to draw the period in its own bordered box.
                    c複数行2.本文(pos - 2) = vbCr & tmp(1)
                    c複数行2.本文(pos - 1) = tmp(2)
                ElseIf Count = 2 Then
                    Dim tmp() As String = m印刷処理.MakeSentence(行データ.短期目標_期間, 13, vbCrLf, False)
                    ReDim Preserve tmp(2)
                    c複数行2.本文(pos - 2) = vbCr & tmp(1)
                    c複数行2.本文(pos - 1) = tmp(2)
                End If
                Count += 1
            Next

            List1.Add(List2)
        Next


        '' ********************************************
        If FCLib.PropIni.計画書_計画書2行中改ページしない Then
            Dim thisSectionReportHeight As SizeF = 行の作成(List1, コントロールリスト_Detail)
            ' The small extra height keeps the last generated control inside the section.
            Detail.Height = thisSectionReportHeight.Height + (0.01F)   'ページをまたぐとなぜか、行がおかしくなるので。
        Else '' 20170424
            ' Splits any row that would cross the page boundary into page-sized chunks, so each
            ' chunk is drawn as a separate row starting on its own page.
            Dim List3 As New List(Of List(Of c複数行))
            Dim PosLine As Integer = 0 'それぞれの計画書@' 中で現在の行数
            For Each 居宅サービス計画書第2表_List1行 In List1

                ' Printed lines in this row, excluding the unused element 0.
                Dim Line As Integer = 居宅サービス計画書第2表_List1行(0).本文.Length - 1 '持ってきたもの

                ' Example: with 25 lines used and a 12-line row, the first chunk takes the 5
                ' remaining lines, the next chunk takes source elements 6 to 12, and PosLine
                ' becomes (25 + 12) mod 30 = 7.
                If PosLine + Line > 行数_1ページ Then
                    Dim tp = New List(Of c複数行)

                    Dim i As Integer = 0
                    Do

                        ' Sized so the chunk holds the free lines plus the unused element 0; the
                        ' copy starts at index 1 on both sides to keep that layout.
                        Dim 本文群temp(行数_1ページ - PosLine) As String
                        System.Array.Copy(居宅サービス計画書第2表_List1行(i).本文, 1, 本文群temp, 1, 本文群temp.Length - 1)
                        Dim 本文s = New c複数行
                        本文s.本文 = 本文群temp

                        tp.Add(本文s)

                        i += 1
                        If i > 7 Then Exit Do

                    Loop
                    List3.Add(tp)


                    ' maxLines counts source lines already emitted; each further chunk takes at
                    ' most one full page of lines, copied from element maxLines + 1 onward.
                    Dim maxLines As Integer = 行数_1ページ - PosLine
                    While maxLines < 居宅サービス計画書第2表_List1行(0).行数
                        Dim tp2 = New List(Of c複数行)
                        Dim breakLines As Integer = 居宅サービス計画書第2表_List1行(0).行数 - maxLines
                        If breakLines > 行数_1ページ Then
                            breakLines = 行数_1ページ
                        End If
                        Dim i2 As Integer = 0
                        Do
                            Dim 本文群temp2(breakLines) As String
                            System.Array.Copy(居宅サービス計画書第2表_List1行(i2).本文, maxLines + 1, 本文群temp2, 1, 本文群temp2.Length - 1)
                            Dim 本文s = New c複数行
                            本文s.本文 = 本文群temp2
                            tp2.Add(本文s)

                            i2 += 1
                            If i2 > 7 Then Exit Do

                        Loop
                        maxLines += breakLines
                        List3.Add(tp2)
                    End While
                    PosLine = (PosLine + Line) Mod 行数_1ページ
                Else
                    ' A row that fills the page exactly resets the counter, so the next row starts
                    ' at the top of a new page.
                    PosLine += Line
                    List3.Add(居宅サービス計画書第2表_List1行)
                    If PosLine = 行数_1ページ Then
                        PosLine = 0
                    End If
                End If
            Next
            Dim thisSectionReportHeight As SizeF = 行の作成(List3, コントロールリスト_Detail)
            Detail.Height = thisSectionReportHeight.Height + (0.01F)   'ページをまたぐとなぜか、行がおかしくなるので。
        End If

        ' Controls are added only after both layout paths finish, because 行の作成 adds PageBreak
        ' controls to Detail directly while placing the text and border controls.
        For Each ARControlオブジェクト As GrapeCity.ActiveReports.SectionReportModel.ARControl In コントロールリスト_Detail
            Detail.Controls.Add(ARControlオブジェクト)
        Next

        If mIs署名捺印欄計画書1のみ Then
            '' 計画書成形
        Else
            ' Signature settings 0 and 2 load the consent subreport with the configured consent
            ' text; 1 and 3 hide it. The footer handlers decide again per page.
            Select Case FCLib.PropIni.計画書_居宅_署名欄
                Case 0, 2
                    Dim cls_sr_同意欄 As New rpt_s居宅サービス居閏_同意欄_同意(FCLib.PropRes.Dlg計画書_利用者同意欄の文章)
                    sr_同意欄.Report = cls_sr_同意欄
                Case 1, 3
                    sr_同意欄.Visible = False
            End Select
        End If

    End Sub

    ''' <summary>
    ''' 行の作成メソッド
    ''' </summary>
    ''' <param name="GyoList">List読込したデータ</param>
    Private Function 行の作成(GyoList As List(Of List(Of c複数行)), ByRef コントロールリスト As List(Of GrapeCity.ActiveReports.SectionReportModel.ARControl)) As SizeF
        ' ReportのSectionに作成したコントロールを配置する。

        Dim thisSectionReportTop As Single = 0
        ' Places the rows top to bottom and the columns left to right, using the header text
        ' boxes' widths as column widths. It returns the total width and height used, and tracks
        ' lines on the current page to decide where PageBreak controls go.
        Dim thisSectionReportLeft As Single = txt課題H.Left
        Dim 行数カウント As Integer = 0
        Dim カウント行 As Integer = 0
        For Each Item In GyoList

            thisSectionReportLeft = txt課題H.Left
            カウント行 += 1
            ' Example: a row array of 10 elements gives 9 lines and a height of 9 × 0.157 = 1.413.
            Dim gyo数 As Integer = Item(0).本文.Length - 1
            Dim gyoの高さ As Single = 高さ_1行 * gyo数


            ' When the line counter is 0 after the first row, the previous row ended exactly on a
            ' page boundary, so control jumps to the page-break branch without testing for
            ' overflow.
            If 行数カウント <> 0 OrElse カウント行 = 1 Then
            Else
                GoTo dsgf
            End If

            ' A row that would overflow the page (except the first row) starts a new page, and its
            ' own lines become the page's line count.
            If 行数カウント + gyo数 > 行数_1ページ AndAlso カウント行 <> 1 Then
                '   pageBreakControlの生成
dsgf:
                行数カウント = gyo数
                Dim pageBreakControl = New GrapeCity.ActiveReports.SectionReportModel.PageBreak
                ' The page break is nudged slightly down so it sits after the previous row's
                ' bottom edge; the following row starts at this offset.
                thisSectionReportTop += 0.01F
                pageBreakControl.Top = thisSectionReportTop
                Detail.Controls.Add(pageBreakControl)
            Else
                行数カウント += gyo数
            End If

            ' Wraps the counter when a row fills or overruns the page, as with the split chunks
            ' produced by the constructor.
            If 行数カウント >= 行数_1ページ Then
                行数カウント = 行数カウント Mod 行数_1ページ
            End If

            ' テキストをPrintItemのリストに追加する
            コントロールリスト.Add(テキスト生成(Item(0).本文, thisSectionReportLeft, thisSectionReportTop, txt課題H.Width, gyoの高さ))
            コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt課題H.Width, gyoの高さ))

            thisSectionReportLeft += txt課題H.Width

            ' The long-term goal column has three layouts: a vbCr in the second-to-last element
            ' means a two-line period drawn in a separate bottom box, a vbCr in the last element
            ' means a one-line period, and otherwise the column is one box.
            If Item(1).本文.Length > 2 AndAlso Item(1).本文(Item(1).本文.Length - 2) IsNot Nothing AndAlso Item(1).本文(Item(1).本文.Length - 2).Contains(vbCr) Then

                Dim 長期目標_1(Item(1).本文.Length - 3) As String
                Dim 長期目標_2(2) As String

                ' The lower array is copied from one element before the period, so its element 0
                ' is a filler that テキスト生成 skips and the vbCr-marked period line lands in element
                ' 1, where it gets stripped.
                System.Array.Copy(Item(1).本文, 長期目標_1, 長期目標_1.Length)
                System.Array.Copy(Item(1).本文, 長期目標_1.Length - 1, 長期目標_2, 0, 3)

                コントロールリスト.Add(テキスト生成(長期目標_1, thisSectionReportLeft, thisSectionReportTop, txt長期目標H.Width, gyoの高さ - 高さ_1行 * 2))
                コントロールリスト.Add(テキスト生成(長期目標_2, thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行 * 2, txt長期目標H.Width, 高さ_1行 * 2))

                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt長期目標H.Width, gyoの高さ - 高さ_1行 * 2))
                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行 * 2, txt長期目標H.Width, 高さ_1行 * 2))

            ElseIf Item(1).本文.Length > 2 AndAlso Item(1).本文(Item(1).本文.Length - 1) IsNot Nothing AndAlso Item(1).本文(Item(1).本文.Length - 1).Contains(vbCr) Then
                Dim 長期目標_1(Item(1).本文.Length - 2) As String
                Dim 長期目標_2(1) As String

                System.Array.Copy(Item(1).本文, 長期目標_1, 長期目標_1.Length)
                System.Array.Copy(Item(1).本文, 長期目標_1.Length - 1, 長期目標_2, 0, 2)

                コントロールリスト.Add(テキスト生成(長期目標_1, thisSectionReportLeft, thisSectionReportTop, txt長期目標H.Width, gyoの高さ - 高さ_1行))
                コントロールリスト.Add(テキスト生成(長期目標_2, thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行, txt長期目標H.Width, 高さ_1行))

                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt長期目標H.Width, gyoの高さ - 高さ_1行))
                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行, txt長期目標H.Width, 高さ_1行))

            Else

                ' テキストをPrintItemのリストに追加する
                コントロールリスト.Add(テキスト生成(Item(1).本文, thisSectionReportLeft, thisSectionReportTop, txt長期目標H.Width, gyoの高さ))
                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt長期目標H.Width, gyoの高さ))
            End If
            thisSectionReportLeft += txt長期目標H.Width

            ' Same three-way split for the short-term goal column, with the period box taking the
            ' bottom one or two line heights.
            If Item(2).本文.Length > 2 AndAlso Item(2).本文(Item(2).本文.Length - 2) IsNot Nothing AndAlso Item(2).本文(Item(2).本文.Length - 2).Contains(vbCr) Then

                Dim 短期目標_1(Item(2).本文.Length - 3) As String
                Dim 短期目標_2(2) As String

                System.Array.Copy(Item(2).本文, 短期目標_1, 短期目標_1.Length)
                System.Array.Copy(Item(2).本文, 短期目標_1.Length - 1, 短期目標_2, 0, 3)

                コントロールリスト.Add(テキスト生成(短期目標_1, thisSectionReportLeft, thisSectionReportTop, txt短期目標H.Width, gyoの高さ - 高さ_1行 * 2))
                コントロールリスト.Add(テキスト生成(短期目標_2, thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行 * 2, txt短期目標H.Width, 高さ_1行 * 2))

                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt短期目標H.Width, gyoの高さ - 高さ_1行 * 2))
                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行 * 2, txt短期目標H.Width, 高さ_1行 * 2))

            ElseIf Item(1).本文.Length > 2 AndAlso Item(2).本文(Item(2).本文.Length - 1) IsNot Nothing AndAlso Item(2).本文(Item(2).本文.Length - 1).Contains(vbCr) Then

                Dim 短期目標_1(Item(2).本文.Length - 2) As String
                Dim 短期目標_2(1) As String

                System.Array.Copy(Item(2).本文, 短期目標_1, 短期目標_1.Length)
                System.Array.Copy(Item(2).本文, 短期目標_1.Length - 1, 短期目標_2, 0, 2)

                コントロールリスト.Add(テキスト生成(短期目標_1, thisSectionReportLeft, thisSectionReportTop, txt短期目標H.Width, gyoの高さ - 高さ_1行))
                コントロールリスト.Add(テキスト生成(短期目標_2, thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行, txt短期目標H.Width, 高さ_1行))

                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt短期目標H.Width, gyoの高さ - 高さ_1行))
                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop + gyoの高さ - 高さ_1行, txt短期目標H.Width, 高さ_1行))

            Else
                ' テキストをPrintItemのリストに追加する
                コントロールリスト.Add(テキスト生成(Item(2).本文, thisSectionReportLeft, thisSectionReportTop, txt短期目標H.Width, gyoの高さ))
                コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt短期目標H.Width, gyoの高さ))
            End If


            thisSectionReportLeft += txt短期目標H.Width

            ' テキストをPrintItemのリストに追加する
            コントロールリスト.Add(テキスト生成(Item(3).本文, thisSectionReportLeft, thisSectionReportTop, txtサービス内容H.Width, gyoの高さ))
            コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txtサービス内容H.Width, gyoの高さ))

            thisSectionReportLeft += txtサービス内容H.Width

            ' テキストをPrintItemのリストに追加する
            コントロールリスト.Add(テキスト生成(Item(4).本文, thisSectionReportLeft, thisSectionReportTop, txtサービス種別H.Width, gyoの高さ))
            コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txtサービス種別H.Width, gyoの高さ))

            thisSectionReportLeft += txtサービス種別H.Width

            ' テキストをPrintItemのリストに追加する
            コントロールリスト.Add(テキスト生成(Item(5).本文, thisSectionReportLeft, thisSectionReportTop, txtサービス事業所H.Width, gyoの高さ))
            コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txtサービス事業所H.Width, gyoの高さ))

            thisSectionReportLeft += txtサービス事業所H.Width

            ' テキストをPrintItemのリストに追加する
            コントロールリスト.Add(テキスト生成(Item(6).本文, thisSectionReportLeft, thisSectionReportTop, txt頻度H.Width, gyoの高さ))
            コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt頻度H.Width, gyoの高さ))

            thisSectionReportLeft += txt頻度H.Width

            ' テキストをPrintItemのリストに追加する
            コントロールリスト.Add(テキスト生成(Item(7).本文, thisSectionReportLeft, thisSectionReportTop, txt期間H.Width, gyoの高さ))
            コントロールリスト.Add(罫線生成(thisSectionReportLeft, thisSectionReportTop, txt期間H.Width, gyoの高さ))

            thisSectionReportLeft += txt期間H.Width

            ' The next row starts directly below this one; every column in a row shares the same
            ' height.
            thisSectionReportTop += gyoの高さ

        Next

        ' The returned width is the sum of the column widths, and the height is the total row
        ' height plus the page-break offsets.
        Return New SizeF(thisSectionReportLeft, thisSectionReportTop)

    End Function

    ''' <summary>
    ''' Builds one fixed-size, word-wrapped 9-point text box. Its text is elements 1 onward of the
    ''' line array joined with CRLF; element 0 is ignored.
    ''' </summary>
    Private Function テキスト生成(本文() As String, 印字開始位置_左 As Single, 印字開始位置_上 As Single, 幅 As Single, 行の高さ As Single) As GrapeCity.ActiveReports.SectionReportModel.TextBox
        Dim thisControlTextBox As New GrapeCity.ActiveReports.SectionReportModel.TextBox
        thisControlTextBox.Left = 印字開始位置_左
        thisControlTextBox.Top = 印字開始位置_上
        thisControlTextBox.Width = 幅 '印字エリアの幅をセットする
        thisControlTextBox.Height = 行の高さ

        ' CanGrow is off so the box stays exactly the computed row height and its border rectangle
        ' stays aligned with it.
        thisControlTextBox.CanGrow = False
        thisControlTextBox.WrapMode = GrapeCity.ActiveReports.Document.Section.WrapMode.WordWrap
        thisControlTextBox.Font = New Font("ＭＳ ゴシック", 9)
        thisControlTextBox.Alignment = TextAlignment.Left
        thisControlTextBox.VerticalAlignment = VerticalTextAlignment.Top '' 宛名との兼ね合い
        thisControlTextBox.LineSpacing = 2
        thisControlTextBox.CharacterSpacing = 0
        thisControlTextBox.Padding = New GrapeCity.ActiveReports.PaddingEx(1, 1, 1, 0)

        thisControlTextBox.Border.Style = GrapeCity.ActiveReports.BorderLineStyle.None
        ' Only the first printed line has vbCr removed, which clears the period marker placed at
        ' the top of a period box.
        If 本文.Length > 1 Then
            thisControlTextBox.Text = (本文(1) & "").Replace(vbCr, "")

        End If

        For i As Integer = 2 To 本文.Length - 1
            thisControlTextBox.Text &= vbCrLf & 本文(i)
        Next

        Return thisControlTextBox

    End Function
    ''' <summary>
    ''' Draws a solid rectangle matching a text box's area. The text boxes have no border, so these
    ''' shapes form the table's ruled lines.
    ''' </summary>
    Private Function 罫線生成(印字開始位置_左 As Single, 印字開始位置_上 As Single, 幅 As Single, 行の高さ As Single) As GrapeCity.ActiveReports.SectionReportModel.Shape
        Dim mShape As New GrapeCity.ActiveReports.SectionReportModel.Shape
        mShape.Left = 印字開始位置_左
        mShape.Top = 印字開始位置_上
        mShape.Width = 幅 '印字エリアの幅をセットする
        mShape.Height = 行の高さ

        mShape.LineWeight = 0
        mShape.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Solid

        Return mShape

    End Function

    ''' <summary>
    ''' Compares the footer print count with the total page count in Txt最大ページ, so the consent area
    ''' and delivery-date fields are shown only on the last page.
    ''' </summary>
    Private Sub PageFooter1_BeforePrint(sender As Object, e As EventArgs) Handles PageFooter1.BeforePrint
        PageFooter_beforePrint_count += 1

        Dim t署名捺印ページを表示 As Boolean = False
        ' On the last page, setting 0 shows the consent subreport and the delivery-date fields, 1
        ' shows the delivery-date fields only, and 2 shows the consent subreport only.
        If PageFooter_beforePrint_count = CInt(Txt最大ページ.Text) Then
            sr_同意欄.Height = mSr同意欄高さ
            sr_同意欄.CanGrow = mSr同意欄CanGrow
            If Not mIs署名捺印欄計画書1のみ Then
                Select Case FCLib.PropIni.計画書_居宅_署名欄
                    Case 0
                        sr_同意欄.Visible = True
                        t署名捺印ページを表示 = True
                    Case 1
                        t署名捺印ページを表示 = True
                    Case 2
                        sr_同意欄.Visible = True
                End Select
            End If
        Else
            ' Earlier pages collapse the consent subreport to zero height with no growth, so it
            ' takes no footer space.
            sr_同意欄.Height = 0
            sr_同意欄.CanGrow = False
        End If

        ' Delivery-date text boxes and their shapes follow one flag, so they are hidden on every
        ' page except a last page with signature setting 0 or 1.
        For Each ArcixControl1 As GrapeCity.ActiveReports.SectionReportModel.ARControl In {txt交付_交付日Ｔ1, txt交付_交付日Ｔ2, txt交付_交付日Ｔ3, txt交付_交付日Ｔ4, s_交付_交付日Ｔ1, s_交付_交付日Ｔ2, s_交付_交付日Ｔ3, s_交付_交付日Ｔ4}
            ArcixControl1.Visible = t署名捺印ページを表示
        Next
    End Sub

    ''' <summary>
    ''' Makes the consent subreport visible each time the footer is formatted; BeforePrint then
    ''' controls its height per page.
    ''' </summary>
    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format
        sr_同意欄.Visible = True
    End Sub
End Class
