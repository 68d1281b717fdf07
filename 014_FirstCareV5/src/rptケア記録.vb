' Builds a care-record report: the constructor fills the shared header and footer, prints the
' search conditions in the Detail section, and then walks pre-split record lines to feed a
' care-record subreport one row per record. Page breaks are decided here by counting lines against
' a 60-line page and by asking whether a record's photo still fits. Each row is a seven-string
' array whose positions match the DataTable columns that コントロール1 creates from 列名.
' Detail_BeforePrint later pushes the keyword row down by however much the 分類 box grew.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports FirstCareV5.cケア記録_印刷
Imports FCLib.fc
Imports BelriTix

Partial Public Class rptケア記録
    Inherits BelriTix.レポート_base

    Private Const PageLinesOfFirstPage As Integer = 60
    Private Const PageLInesOfAfterSecondPages As Integer = 60

    ''' <summary>
    ''' Byte limits in code page 932: 110 is the length that switches a condition box to small
    ''' multi-line text, and 125 sets the split width.
    ''' </summary>
    Const int文字大バイト数 As Integer = 110
    Const int文字小バイト数 As Integer = 125
    ''' <summary>
    ''' Holds the designer height of txtV分類, captured before its text is set, so Detail_BeforePrint
    ''' can measure how much the box grew.
    ''' </summary>
    Private DefaultTextHeight As Single = 0.0!

    ''' <summary>
    ''' The order of these names sets the DataTable column order, and s(0) to s(6) in the
    ''' constructor must follow it.
    ''' </summary>
    Private Enum 列名
        記録日時
        分類
        内容
        報告者
        内容_img
        強調表示
        PageBreak
    End Enum
    Private m記録日時タイトル As String
    Public Sub New(ByVal argタイトル As String, ByVal arg利用者データ As cCashRiyosya, ByVal arg要介護度 As String, ByVal arg作成者 As String, ByVal arg印刷日 As System.DateTime, ByVal arg事業所名 As String, ByVal argFooterタイトル As String, ByVal argListIデータ_ケア記録 As System.Collections.Generic.List(Of FirstCareV5.Iデータ_ケア記録), ByVal arg検索条件 As cケア記録_データ_検索条件.検索条件, ByVal 帳票タイトル As String, ByVal 記録日時タイトル As String, ByVal 作成日タイトル As String)

        ' この呼び出しは、デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        m記録日時タイトル = 記録日時タイトル

        '画面上の値構築------------------------------------------------------------------------------
        Me.レイアウト = fcReport印刷.fcレポートレイアウト作成(argタイトル, fcReport印刷.fc_レイアウトパターン.ノーマル_作成者なし)

        With レイアウト
            .Txtヘッダ中央.Font = New Drawing.Font("ＭＳ Ｐゴシック", 16)
            .Txtヘッダ中央.Text = 帳票タイトル
            .Txtヘッダ左上.Text = "利用者名：" & Mid(arg利用者データ.Sei, 1, 6) & " " & Mid(arg利用者データ.Mei, 1, 6)
            .Txtヘッダ左下.Text = "要介護度：" & CStr(IIf(arg要介護度 = "", "未定", arg要介護度))
            .Txtヘッダ右上.Text = "作成者：" & Mid(arg作成者, 1, 11)
            ' #12:00:00 AM# is the default Date value, so an unset print date leaves the date cell
            ' blank.
            If String.IsNullOrEmpty(作成日タイトル) OrElse arg印刷日 = #12:00:00 AM# Then
                .Txtヘッダ右下.Text = ""
            Else
                .Txtヘッダ右下.Text = 作成日タイトル & "：" & d日付関係.和暦YMD(arg印刷日, False) & d日付関係.曜日_カッコつき1文字(arg印刷日)
            End If

            ''フッタ印刷------------------------------------------------------------------------------------------------
            If arg事業所名.Length < 20 Then
                レイアウト.Txtフッタ左.Text = arg事業所名
            Else
                Dim work() As String = m印刷処理.MakeSentence(arg事業所名, 20, vbCrLf, False)
                ' Only elements 1 and 2 are read, so the array is grown to index 2 in case fewer
                ' pieces come back; a name of 20 characters or more therefore prints on at most
                ' two lines.
                ReDim Preserve work(2)
                レイアウト.Txtフッタ左.Text = work(1) & vbCrLf & work(2)
                レイアウト.Txtフッタ左.Height = レイアウト.Txtフッタ左.Height * 1.4!
            End If
            レイアウト.Txtフッタ右.Text = String.Format("{0}：{1}", Mid(arg利用者データ.Sei, 1, 6) & " " & Mid(arg利用者データ.Mei, 1, 6), argFooterタイトル)
        End With

        If arg検索条件.期間指定有 Then
            txtV期間.Text = d日付関係.和暦YMD(arg検索条件.開始日, False) & " ～ " & d日付関係.和暦YMD(arg検索条件.終了日, False)
        Else
            txtV期間.Text = "指定なし"
        End If

        ' This must run before the PrintParts calls change the text and font of txtV分類.
        DefaultTextHeight = txtV分類.Height

        ' Service types may take up to 2 lines and 分類 up to 3 lines when they exceed 110 bytes.
        PrintParts検索条件_文字数の多い時X行で表示(txtVサービス種類, arg検索条件.印刷用_サービス種類文字列作成, int文字大バイト数, int文字小バイト数, 2)
        PrintParts検索条件_文字数の多い時X行で表示(txtV分類, arg検索条件.印刷用_分類文字列作成, int文字大バイト数, int文字小バイト数, 3)
        PrintParts検索条件_文字数の多い時2行で表示(txtV報告者, arg検索条件.Get報告者()) '「全員 級 (2)」で「(2)」が2行目に印刷されてしまう問題がある為、プロパティによる折り返しは止める。
        txtVキーワード.Text = arg検索条件.キーワード

        Dim sr As rpt_sケア記録表 = コントロール1()
        sr_担当者会議.Report = sr
        ' Places the subreport at the top of the 記録日時 heading.
        sr_担当者会議.Top = Me.txtH記録日時.Top

        Const int1頁の行数 As Integer = 60
        ' Counts lines used on the current page; int行数カウント counts pages started.
        Dim current行数 As Integer = 0
        Dim int行数カウント As Integer = 0
        ' Seven columns: 記録日時, 分類, 内容, 報告者, photo key, emphasis flag, PageBreak.
        Dim s() As String = {"", "", "", "", "", "", ""}
        Dim i As Integer = 0
        Dim item As PrintPageBreak.PrintOneLineStringColumListGroup
        item = make改ページデータ(argListIデータ_ケア記録, arg検索条件)
        For i = 0 To (item.SentenceLength - 1)
            Dim b_fastLine As Boolean = item.Item(Items.記録日時)(i).IsFastLine
            Dim b_lastLine As Boolean = item.Item(Items.記録日時)(i).IsLastLine

            ' When the page is full or the next photo cannot fit, the part of the record gathered
            ' so far is sent as its own row flagged PageBreak. The rest of that record then
            ' continues on the next page.
            If current行数 > int1頁の行数 - 1 OrElse Is当ページに経過記録の写真が描画できない(item.Item(Items.内容)(i), int1頁の行数, current行数) Then
                current行数 = 0
                s(6) = "True"  'IsPageBreak
                sr._AddRowデータ(s)
                s = {"", "", "", "", "", "", ""}
            End If
            s文字関係.Append区切文字(s(0), item.Item(Items.記録日時)(i).Text, vbCrLf, " ")

            s文字関係.Append区切文字(s(1), item.Item(Items.分類)(i).Text, vbCrLf, " ")
            Dim 内容_img As String = ""
            ' The photo key and emphasis flag come only from a record's first line, so each row
            ' carries them once.
            If b_fastLine Then
                Dim sentenceCellData As PrintSentenceCell内容 = CType(item.Item(Items.内容)(i).ParentPrintSentenceCell, PrintSentenceCell内容)
                If sentenceCellData.Is写真あり Then
                    内容_img = ChrW(&H3000) '写真枠としての全角スペース
                    s(4) = sentenceCellData.Key写真
                End If
                If sentenceCellData.Is強調表示 Then
                    s(5) = "True"  '強調表示
                End If
            End If
            ' On a photo record, the full-width space put in front of the first line reserves room
            ' for the photo frame.
            s文字関係.Append区切文字(s(2), 内容_img + item.Item(Items.内容)(i).Text, vbCrLf, " ")
            s文字関係.Append区切文字(s(3), item.Item(Items.報告者)(i).Text, vbCrLf, " ")
            ' At a record's end, the code looks ahead at the next line. If that line would reach
            ' the page limit or its photo would not fit, the finished row is flagged so the next
            ' record starts a new page. The final line has no next line to check.
            If b_lastLine Then
                If i <> item.SentenceLength - 1 Then
                    If current行数 + 1 >= int1頁の行数 - 1 OrElse Is当ページに経過記録の写真が描画できない(item.Item(Items.内容)(i + 1), int1頁の行数, current行数 + 1) Then
                        s(6) = "True"  '改ページを設定
                        current行数 = 0
                    End If
                End If
                sr._AddRowデータ(s)
                s = {"", "", "", "", "", "", ""}
            End If
            ' A new page first adds 2 lines, and the first page adds 6 more. For example, the
            ' first line gives 6+2+1 = 9, and the first line after a break gives 2+1 = 3.
            If current行数 = 0 Then
                If int行数カウント = 0 Then current行数 = current行数 + 6
                current行数 = current行数 + 2
                int行数カウント += 1
            End If

            current行数 = current行数 + 1
        Next
    End Sub


    Private Function コントロール1() As rpt_sケア記録表
        ' Columns are named from 列名 in declaration order, matching the positions of the row
        ' arrays.
        Dim __dt記録 As New DataTable
        With __dt記録.Columns
            .Add(列名.記録日時.ToString)
            .Add(列名.分類.ToString)
            .Add(列名.内容.ToString)
            .Add(列名.報告者.ToString)

            .Add(列名.内容_img.ToString)
            .Add(列名.強調表示.ToString)
            .Add(列名.PageBreak.ToString)
        End With


        Dim sr As New FirstCareV5.rpt_sケア記録表(__dt記録, m記録日時タイトル)
        Return sr
    End Function

    Private Sub PrintParts検索条件_文字数の多い時2行で表示(ByRef textbox As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal value As String)
        With textbox
            ' Values over 12 characters switch to 7pt and are split at a width of 13, keeping only
            ' the first two pieces.
            If value.Length > 12 Then
                .Font = New Drawing.Font("ＭＳ ゴシック", 7)
                Dim work() As String = m印刷処理.MakeSentence(value, 13, vbCrLf, False)
                ReDim Preserve work(2)
                .Text = work(1)
                .Text &= vbCrLf & work(2)
            Else
                .Text = value
            End If
        End With
    End Sub

    ''' <summary>
    ''' Same as the two-line version, but the character limit is passed in and the split width is
    ''' mojiLen+1.
    ''' </summary>
    Private Sub PrintParts検索条件_文字数の多い時2行で表示_文字数指定(ByRef textbox As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal value As String, ByVal mojiLen As Integer)
        With textbox
            If value.Length > mojiLen Then
                .Font = New Drawing.Font("ＭＳ ゴシック", 7)
                Dim work() As String = m印刷処理.MakeSentence(value, mojiLen + 1, vbCrLf, False)
                ReDim Preserve work(2)
                .Text = work(1)
                .Text &= vbCrLf & work(2)
            Else
                .Text = value
            End If
        End With
    End Sub

    Private Sub 広め_PrintParts検索条件_文字数の多い時2行で表示(ByRef textbox As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal value As String)
        With textbox
            ' Wider variant: the limit and the split width are both 55.
            If Len(value) > 55 Then
                .Font = New Drawing.Font("ＭＳ ゴシック", 7)
                Dim work() As String = m印刷処理.MakeSentence(value, 55, vbCrLf, False)
                ReDim Preserve work(2)
                .Text = work(1)
                .Text &= vbCrLf & work(2)
            Else
                .Text = value
            End If
        End With
    End Sub

    ''' <summary>
    ''' 分類、報告者が募集に記載された場合に、文字サイズを変更して複数行表示する。
    ''' </summary>
    ''' <param name="textbox"></param>
    ''' <param name="value"></param>
    ''' <param name="p最大行数">表示する最大行数</param>
    ''' <remarks></remarks>
    Private Sub PrintParts検索条件_文字数の多い時X行で表示(ByRef textbox As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal value As String, ByVal p1行で表示可能なバイト数 As Integer, ByVal p2行目からのバイト数 As Integer, Optional p最大行数 As Integer = 2)
        With textbox
            ' For example, 60 full-width characters count as 120 bytes, which is over the 110
            ' limit.
            Dim mojisu As Integer = System.Text.Encoding.GetEncoding(932).GetByteCount(value) '文字数ではなくバイト数でカウントする。ただし、日本語指定のため全角、半角は関係なく、一律日本語は2,半角のみの文字は1と数える。
            If mojisu > p1行で表示可能なバイト数 Then
                .Font = New Drawing.Font("ＭＳ ゴシック", 7)
                ' With 125, CInt(62.5) rounds to even, giving 62, so the split width is 63. Pieces
                ' from index 1 are joined with line breaks until p最大行数 lines have been added.
                Dim work() As String = m印刷処理.MakeSentence(value, CInt(p2行目からのバイト数 / 2) + 1, vbCrLf, False)
                For i As Integer = 1 To UBound(work)
                    If i = 1 Then
                        .Text = work(i)
                    Else
                        .Text &= vbCrLf & work(i)
                    End If
                    If i >= p最大行数 Then
                        Exit For
                    End If
                Next
            Else
                .Text = value
            End If
        End With
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' Only when 分類 grew taller than its designer height: its label and border shapes are
        ' stretched to match, and the keyword label, value and shapes are moved down by the
        ' growth.
        If txtV分類.Height - DefaultTextHeight > 0 Then
            txtT分類.Height = txtV分類.Height
            Shape6.Height = txtV分類.Height
            Shape7.Height = txtV分類.Height

            txtTキーワード.Top = txtTキーワード.Top + txtV分類.Height - DefaultTextHeight
            txtVキーワード.Top = txtTキーワード.Top
            Shape3.Top = txtTキーワード.Top
            Shape10.Top = txtTキーワード.Top
        End If
    End Sub
End Class
