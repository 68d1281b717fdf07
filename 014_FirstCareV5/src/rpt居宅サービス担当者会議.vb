' Fills a printable summary of a service staff meeting from a meeting record and a care plan
' record. The constructor sets the header, the user's name, the plan author, the meeting date,
' time, place and count, the support office footer and the consent section. It then breaks four
' long text fields into lines and spreads them over the rows of a table subreport, page by page.
' Last, it fills nine attendee boxes and nine seal boxes. The two private helpers build that table
' subreport and pick a font size for attendee names.
Imports FCLib
Imports BelriTix
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section

Public Class rpt居宅サービス担当者会議
    Private PageFooter_Format_count As Integer = 0
#Region " ActiveReports デザイナで生成されたコード "

    ''' <summary>
    ''' When either record is Nothing, the constructor returns right after InitializeComponent, so
    ''' every control keeps its designer value.
    ''' </summary>
    Public Sub New(Optional ByVal c担当者会議 As cデータ_サービス担当者会議 = Nothing,
                   Optional ByVal c計画書1 As cデータ_計画書_計画書1 = Nothing,
                   Optional ByVal Is署名捺印欄計画書1のみ As Boolean = False)
        InitializeComponent()
        If c担当者会議 Is Nothing Then

        Else


            If c計画書1 Is Nothing Then Exit Sub


            Dim c担当者会議s As cデータ_サービス担当者会議 = c担当者会議
            txtH_タイトル.Text = "サービス担当者会議の要点"
            txtH_見出し1.Text = "第４表"

            ' The creation date prints when it is set, or when a setting asks for it even if
            ' blank; a blank date prints an empty year-month-day template instead.
            If PropRes.印刷設定_居宅サービス計画_枠外作成年月日_未入力でも印刷 Or Not mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                If mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                    txtH_作成年月日.Text = "作成年月日　　　年　　月　　日"
                Else
                    txtH_作成年月日.Text = "作成年月日　" & fc.d日付関係.和暦YMD(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)


                End If
            Else
                txtH_作成年月日.Visible = False
            End If

            Dim work利用者名 As String = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(c担当者会議s.FK_利用者).simei, 0)
            ' Names longer than 8 characters go on two lines in a smaller font. The break comes at
            ' the first space, which stays at the end of line one, or else after the 8th
            ' character: a 10-character name with no space prints 8 characters and then 2.
            If Len(work利用者名) > 8 Then
                Dim i As Integer = 0
                If InStr(work利用者名, " ") > 0 Then
                    i = InStr(work利用者名, " ")

                Else
                    i = 8
                End If
                txt利用者.Font = New Font("ＭＳ ゴシック", 8)
                txt利用者.Text = Mid(work利用者名, 1, i) & vbCrLf & Mid(work利用者名, i + 1)
                txt利用者.VerticalAlignment = VerticalTextAlignment.Bottom
            Else
                txt利用者.Font = New Font("ＭＳ ゴシック", 11)
                txt利用者.Text = work利用者名
                txt利用者.VerticalAlignment = VerticalTextAlignment.Bottom

            End If

            Dim cs As cデータ_ログイン
            ' Takes the first valid staff entry whose code matches the plan author. If none
            ' matches, the label keeps its designer text.
            For Each cs In mCashManager.mSyokuinJoho
                If Not (cs Is Nothing) Then
                    If cs.IsYuko Then
                        If c計画書1.計画作成者コード = cs.SyokuinCode Then
                            lbl作成者.Text = cs.Sei & "  " & cs.Mei
                            Exit For
                        End If
                    End If
                End If
            Next

            If Not mAdo.isNullDate(c担当者会議s.開催日) Then
                lbl開催日.Text = FCLib.fc.d日付関係.和暦YMD(c担当者会議s.開催日, False)
            End If
            lbl開催場所.Text = c担当者会議s.場所
            Dim work開始時間 As String = ""
            If Not mAdo.isNullDate(c担当者会議s.開始時間) Then
                work開始時間 = FCLib.fc.d日付関係.時間HM(c担当者会議s.開始時間, False)
            End If
            Dim work終了時間 As String = ""
            If Not mAdo.isNullDate(c担当者会議s.終了時間) Then

                work終了時間 = FCLib.fc.d日付関係.時間HM(c担当者会議s.終了時間, False)
            End If
            ' The time prints only when a start time exists. An end time without a start time is
            ' dropped.
            If Not work開始時間 = "" Then
                lbl開催時間.Text = work開始時間 & " ～ "
                If Not work終了時間 = "" Then
                    lbl開催時間.Text = lbl開催時間.Text & work終了時間

                End If
            End If

            ' A count of zero or less prints blank; 3 prints "3 回目".
            lbl開催回数.Text = If(c担当者会議s.回数 <= 0, "", String.Format("{0} 回目", c担当者会議s.回数))

            Dim ev_js_jigyousyo_no As String = ""
            Dim ev_js_jigyousyo_name As String = ""
            Dim ev_js_Teiin As String = ""
            Txtフッタ左.Text = "居宅介護支援事業者："
            ' Looks up the support office number under each service type in turn and appends the
            ' name from the first lookup that returns a number. If no lookup returns one, only the
            ' label prints.
            For Each Stype As String In mCashManager.支援事業サービス種類群
                mCashManager.Get_サービス事業所情報_JigyosyoNo(Stype, c計画書1.支援事業所_番号, ev_js_jigyousyo_no, ev_js_jigyousyo_name, False, "", "", True)
                If Not String.IsNullOrEmpty(ev_js_jigyousyo_no) Then
                    Txtフッタ左.Text &= ev_js_jigyousyo_name
                    Exit For
                End If
            Next
            Txtフッタ左.Visible = True

            If Not (Is署名捺印欄計画書1のみ) Then
                sr_同意欄.Visible = True
                ' Settings 0 and 2 attach the consent subreport. Setting 1 leaves the section
                ' visible with its designer content. Setting 3 hides it.
                Select Case PropIni.計画書_居宅_署名欄
                    Case 0
                        Dim rpt計画書表紙 As New rpt_s居宅サービス居閏_同意欄_同意(PropRes.Dlg計画書_利用者同意欄の文章)
                        sr_同意欄.Report = rpt計画書表紙
                    Case 1
                    Case 2
                        Dim rpt計画書表紙 As New rpt_s居宅サービス居閏_同意欄_同意(PropRes.Dlg計画書_利用者同意欄の文章)
                        sr_同意欄.Report = rpt計画書表紙
                    Case 3
                        sr_同意欄.Visible = False
                        '関係機関に今後の作成予定を運貸して印刷するだけのために作成された。よって署名欄は印刷しない。
                End Select
            End If

            Dim w検討した項目() As String
            Dim w検討内容() As String
            Dim w結論() As String
            Dim ws残された課題() As String

            ' Each field is wrapped at width 60. Element 0 of each result is never printed,
            ' because padding, blanking and joining all start at index 1.
            w検討した項目 = m印刷処理.MakeSentence(c担当者会議s.検討した項目, 60, vbCrLf, False)
            w検討内容 = m印刷処理.MakeSentence(c担当者会議s.検討内容, 60, vbCrLf, False)
            w結論 = m印刷処理.MakeSentence(c担当者会議s.結論, 60, vbCrLf, False)
            ws残された課題 = m印刷処理.MakeSentence(c担当者会議s.残された課題, 60, vbCrLf, False)


            Dim Data()() As String = New String()() {w検討した項目, w検討内容, w結論, ws残された課題}
            Dim Midashi() As String = New String() {" 検討した項目", " 検討内容", " 結論", " 残された課題"}
            ' The line budget is 25 lines on the first page and 32 on each later page. cnt counts
            ' the lines already used on the current page.
            Const ページ1に出来る行数 As Integer = 25
            Const ページ2以降に出来る行数 As Integer = 32
            Const 初期カウント As Integer = 0
            Dim cnt As Integer = 初期カウント
            Dim 前回の行数 As Integer = ページ1に出来る行数

            Dim data_rpt_sテーブル1 As rpt_sテーブル_細線用 = コントロール1(0.1)

            Dim kursor_start As Integer
            For i2 As Integer = 0 To Data.Length - 1

                ' Arrays are padded to six elements so that each section prints at least five
                ' rows. Empty entries become a space, so those rows still take up height.
                If Data(i2).Length <= 5 Then
                    ReDim Preserve Data(i2)(5)
                End If
                For i3 As Integer = 1 To Data(i2).Length - 1
                    If Data(i2)(i3) Is Nothing OrElse Data(i2)(i3) = "" Then Data(i2)(i3) = " "
                Next
                kursor_start = 0 '前の行数カーソル点の保存
                Dim midasi As String = Midashi(i2)

                While kursor_start < Data(i2).Length - 1 - 0 '項目１　検討した項目　全部が終了するまで

                    ' Lines that fit strictly under what is left of the page go in a single row
                    ' with no break flag. Otherwise the row takes only enough lines to fill the
                    ' page and is flagged "True", and the next page gets a budget of 32. For
                    ' example, 30 lines on page one give a row of 25 lines flagged True, then a
                    ' row of 5 lines, and cnt ends at 5.
                    If cnt + Data(i2).Length - 1 - kursor_start < 前回の行数 Then
                        data_rpt_sテーブル1._AddRowデータ({midasi, String.Join(vbCrLf, Data(i2), kursor_start + 1, Data(i2).Length - 1 - kursor_start), ""})

                        cnt = cnt + (Data(i2).Length - 1 - kursor_start)
                        kursor_start = kursor_start + (Data(i2).Length - 1 - kursor_start)
                    Else
                        data_rpt_sテーブル1._AddRowデータ({midasi, String.Join(vbCrLf, Data(i2), kursor_start + 1, 前回の行数 - cnt), "True"})

                        kursor_start = kursor_start + (前回の行数 - cnt)
                        cnt = 0
                        前回の行数 = ページ2以降に出来る行数


                    End If
                    ' Only the first row of a section shows the heading; rows that carry on the
                    ' section leave it blank.
                    midasi = ""

                End While
            Next

            ' The break flag on the last row is cleared, so the table never ends with a "True"
            ' flag.
            If 0 < data_rpt_sテーブル1.データ.Rows.Count Then
                With data_rpt_sテーブル1.データ
                    .Rows(.Rows.Count - 1)("PageBreak") = ""

                End With
            End If
            Me.sr_担当者会議.Report = data_rpt_sテーブル1

            Dim txt出席者() As TextBox = New TextBox() {txt出席者1, txt出席者2, txt出席者3, txt出席者4, txt出席者5, txt出席者6, txt出席者7, txt出席者8, txt出席者9}
            Dim txt捺印() As TextBox = New TextBox() {txt出席者捺印1, txt出席者捺印2, txt出席者捺印3, txt出席者捺印4, txt出席者捺印5, txt出席者捺印6, txt出席者捺印7, txt出席者捺印8, txt出席者捺印9}

            Dim wi As Integer = 0
            ' The attendee text is split on CR and sized through index 8, so that each of the nine
            ' boxes has an entry to read.
            Dim work出席者() As String = FCLib.fc.s文字関係.RedimPreserve(Split(c担当者会議s.出席者, vbCr), 8)

            For Each t As TextBox In txt出席者
                t.Text = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, work出席者(wi), 0)
                SyusekiSyaTxt(t)
                wi += 1
            Next

            For Each t As TextBox In txt捺印
                ' When the seal setting is on, each box prints "印" and gets a solid left border.
                ' Otherwise the box is left empty.
                If PropIni.計画書_居宅_担当者会議出席者捺印 Then
                    t.Text = "印"
                    t.Border.LeftStyle = BorderLineStyle.Solid
                Else
                    t.Text = ""
                End If
            Next
            c担当者会議s = Nothing


        End If
    End Sub

    ''' <summary>
    ''' The two visible column widths come from the widths of the header controls. The third
    ''' DataTable column, PageBreak, holds the "True" or empty flag set by the constructor.
    ''' </summary>
    Private Function コントロール1(Optional ByVal 高さ As Single = 0.1) As rpt_sテーブル_細線用
        Dim l As New c印刷関連.テーブル_レイアウト
        With l
            .行高さ_Detail = 高さ
            .行高さ_Auto = True
            With .列情報_Detail
                .Add(New c印刷関連.テーブル_レイアウト.列情報("項目名", txtT会議出席者.Width, GrapeCity.ActiveReports.Document.Section.TextAlignment.Left, VerticalTextAlignment.Top, Nothing, 1, 0, Nothing, New GrapeCity.ActiveReports.PaddingEx(1)))
                .Add(New c印刷関連.テーブル_レイアウト.列情報("表示文字列", txtH出席者1.Width + txtH出席者2.Width + txtH出席者3.Width, GrapeCity.ActiveReports.Document.Section.TextAlignment.Left, VerticalTextAlignment.Top, Nothing, 1, 0, Nothing, New GrapeCity.ActiveReports.PaddingEx(1)))
            End With
        End With

        Dim d課題 As New DataTable
        With d課題.Columns
            .Add("項目名")
            .Add("表示文字列")
            .Add("PageBreak")

        End With

        Dim rptベース As New rpt_sテーブル_細線用(d課題, l)
        Return rptベース
    End Function
    ''' <summary>
    ''' Names over 18 characters print in 9 point; shorter ones print in 10 point.
    ''' </summary>
    Private Sub SyusekiSyaTxt(ByRef txt As TextBox)
        Dim textLen As Integer = Len(txt.Text)
        If textLen > 18 Then
            txt.Font = New Font("ＭＳ ゴシック", 9)
        Else
            txt.Font = New Font("ＭＳ ゴシック", 10)
        End If
    End Sub
#End Region


End Class
