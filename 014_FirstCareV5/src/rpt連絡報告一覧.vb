' Builds a printable list of report and contact entries for one target date and binds it to this
' section report. The constructor keeps only detail rows dated on the target day and wraps each
' entry's four columns into line arrays. It pads those arrays to one shared height, splits the
' entries into pages, pads the last page with a blank entry, and loads everything into a DataTable
' whose PageBreak column marks page ends. At print time, Detail_Format walks that table with a
' counter that must advance once per bound row, and Detail_BeforePrint stretches the detail
' controls to one common height between two overridable hooks.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.PageReportModel

Imports FCLib
Imports FCLib.fc.d日付関係
Imports FCLib.fc.record
Imports FCLib.fc.m印刷処理


Public Class rpt連絡報告一覧
    ''' <summary>
    ''' 表示列index
    ''' </summary>
    Private Enum 列名 As Integer
        時刻 = 0
        報告者
        分類
        内容

        PageBreak   '印刷時に利用(表示しない)
    End Enum
    Private mデータ As DataTable     '手動印刷用のデータ

    ''' <summary>
    ''' デザイナによって生成されたフィールドのほか、印刷処理に利用するフィールド等
    ''' </summary>
    Protected mDetailCount As Integer = 0
    ''' <summary>
    ''' Used by Detail_Format as the index of the row being formatted, so it assumes one Format call
    ''' per bound row, in row order.
    ''' </summary>
    Protected mDetail_FormatCount As Integer = 0

    ''' <summary>
    ''' リソースのクリーンアップ
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If (disposing) Then

        End If
        MyBase.Dispose(disposing)

    End Sub

    Public Sub New(arg印刷事業所名称 As String, データ As c記録系データ_日常業務_報告連絡)
        InitializeComponent()

        'バインドするデータを生成
        '画面表示データではなく帳票用のデータであり、DBスキーマとも異なる
        Dim d As New DataTable

        With d.Columns
            .Add(列名.時刻.ToString)
            .Add(列名.報告者.ToString)
            .Add(列名.分類.ToString)
            .Add(列名.内容.ToString)
            .Add(列名.PageBreak.ToString)
        End With
        mデータ = d

        '' ''ヘッダ用
        Me.Txtヘッダ中央.Text = "報告連絡一覧"
        Me.Txtヘッダ右上.Text = "印刷日：" & FCLib.fc.d日付関係.和暦YMD(データ.作成年月日, True)
        Me.txtV対象年月日.Text = FCLib.fc.d日付関係.和暦YMD(データ.対象年月日, True)
        Me.txtV作成者_氏名.Text = データ.計画作成者


        '' ''フッタ用
        Me.Txtフッタ左.Text = arg印刷事業所名称

        ''連絡帳データ メインループ
        With データ

            Dim Sentense As List(Of List(Of c複数行))
            Dim lst複数行 As List(Of c複数行)
            Dim S As c複数行

            Sentense = New List(Of List(Of c複数行))
            lst複数行 = New List(Of c複数行)
            S = New c複数行

            Dim 報告者名 As String
            Dim 利用者名 As String
            Dim 行数 As Integer = 0
            Dim size() As Integer
            Dim サービス種類 As en.サービス種類


            For Each sr In .詳細行リスト
                ' Dates are compared as Western-calendar YMD strings, so any time part is ignored
                ' and rows from other days are skipped entirely.
                If FCLib.fc.d日付関係.西暦YMD(.対象年月日) = FCLib.fc.d日付関係.西暦YMD(sr.年月日) Then
                    ' Seven slots, but only 0 to 3 are filled; the rest stay 0 and cannot raise
                    ' the maximum below.
                    ReDim size(6)
                    行数 = 0
                    lst複数行 = New List(Of c複数行)
                    報告者名 = mCashManager.Get職員情報(sr.報告者).Sei & " " & mCashManager.Get職員情報(sr.報告者).Mei

                    S = New c複数行
                    ' The wrap widths are 5, 9, 11 and 28 for the four columns, and each result's
                    ' array length goes into size for the height calculation.
                    S.本文 = MakeSentence(FCLib.fc.d日付関係.時間HM(sr.時刻, True), 5, vbNewLine, False) : size(0) = S.本文.Length : lst複数行.Add(S)

                    S = New c複数行
                    S.本文 = MakeSentence(報告者名, 9, vbNewLine, False) : size(1) = S.本文.Length : lst複数行.Add(S)

                    S = New c複数行

                    ' With no service type, the category is followed by one line break and the
                    ' empty type; otherwise two line breaks and the short name looked up from the
                    ' parsed enum.
                    If sr.サービス種類 Is Nothing OrElse sr.サービス種類.Length = 0 Then
                        S.本文 = MakeSentence(sr.分類 _
                                                & vbCrLf _
                                                & sr.サービス種類, 11, vbNewLine, False)
                    Else
                        サービス種類 = en.StringToenum(Of en.サービス種類)(sr.サービス種類, True)

                        S.本文 = MakeSentence(sr.分類 _
                        & vbCrLf _
                        & vbCrLf _
                        & KaigoSeriveTypeInfos.getサービス種類情報(サービス種類).短縮名称, 11, vbNewLine, False)


                    End If
                    size(2) = S.本文.Length : lst複数行.Add(S)


                    利用者名 = ""
                    ' The labelled user block (label, name, blank line) is prefixed to the content
                    ' only when the user's family name is not empty.
                    If mCashManager.Get利用者情報(sr.FK_利用者).Sei <> "" Then
                        利用者名 = "【利用者】" & vbCrLf _
                                                & mCashManager.Get利用者情報(sr.FK_利用者).Sei & " " _
                                                & mCashManager.Get利用者情報(sr.FK_利用者).Mei & vbCrLf _
                                                & vbCrLf
                    Else
                        利用者名 = ""
                    End If


                    S = New c複数行
                    S.本文 = MakeSentence(利用者名 & sr.内容, 28, vbNewLine, False) : size(3) = S.本文.Length : lst複数行.Add(S)

                    For Each i As Integer In size
                        If i > 行数 Then 行数 = i
                    Next
                    ' The height is the longest array length minus one, with a minimum of 3,
                    ' matching 本文To本文_改行有り, which skips index 0; lengths 4, 6, 2 and 9 give 8.
                    If 行数 <= 3 Then
                        行数 = 3
                    Else
                        行数 = 行数 - 1
                    End If
                    '行数の設定
                    For Each w In lst複数行
                        ' Each column in the entry is resized to upper bound 行数, so all four print
                        ' with the same number of lines; the shorter ones gain Nothing slots.
                        ReDim Preserve w.見出し(行数)
                        ReDim Preserve w.本文(行数)
                    Next


                    Sentense.Add(lst複数行)
                End If
            Next

            'Pageで割る
            Dim PageList As List(Of List(Of List(Of c複数行)))
            ' The page list is later padded by Add_ダミー行 using the same 60-line figure.
            PageList = ChangePageList(Sentense, 60, 60, True)

            ''ダミー行
            Add_ダミー行(PageList, 60)

            Dim InsertCount As Integer = 1

            '印刷用テーブルに強制改ページを設定したデータを挿入
            For Each Page In PageList
                For Each row As List(Of c複数行) In Page
                    Dim dr As DataRow
                    dr = mデータ.NewRow
                    dr(列名.時刻) = 本文To本文_改行有り(row(列名.時刻).本文)
                    dr(列名.報告者) = 本文To本文_改行有り(row(列名.報告者).本文)
                    dr(列名.分類) = 本文To本文_改行有り(row(列名.分類).本文)
                    dr(列名.内容) = 本文To本文_改行有り(row(列名.内容).本文)
                    mデータ.Rows.Add(dr)
                Next
                ' Only the last row of each page except the final one is flagged; with 3 pages,
                ' pages 1 and 2 get TRUE.
                If PageList.Count > InsertCount Then
                    mデータ.Rows(mデータ.Rows.Count - 1)(列名.PageBreak) = "TRUE"

                    InsertCount += 1
                End If
            Next


        End With

        Me.DataSource = mデータ

    End Sub
    ''' <summary>
    ''' Element 0 is skipped and elements from 1 onward are joined with CRLF, and a Nothing element
    ''' adds a space so the blank line keeps its height; {x, "a", Nothing, "b"} gives "a", CRLF, "
    ''' ", CRLF, "b". Arrays of length 0 or 1 return "".
    ''' </summary>
    Public Function 本文To本文_改行有り(strs As String()) As String
        Const Delimiter As String = ""

        Dim text As String = ""
        If strs.Length > 1 Then
            text = strs(1) & Delimiter
        End If
        For i As Integer = 2 To strs.Length - 1
            text = text & vbCrLf & strs(i)
            If strs(i) Is Nothing Then
                text = text & " "
            End If

        Next
        Return text
    End Function
    ''' <summary>
    ''' 改ページするとき、まだ満たさないPageに適当な行追加して確保する
    ''' </summary>
    Private Sub Add_ダミー行(PageList As List(Of List(Of List(Of c複数行))), Page As Integer)
        Dim lst As List(Of List(Of c複数行))

        ' Only the last page is checked, and it must exist and hold at least one entry. Its line
        ' total is the sum of each entry's first-column 行数.
        lst = PageList(PageList.Count - 1)

        Dim Count As Integer = 0
        For i As Integer = 0 To lst.Count - 1
            Count += lst(i)(0).行数
        Next


        ' A page holding 45 lines gets one blank entry with 15 lines, the same column count as the
        ' page's first entry.
        If Page > Count Then

            Dim lstR As List(Of c複数行)

            lstR = New List(Of c複数行)

            For i As Integer = 0 To lst(0).Count - 1
                lstR.Add(New c複数行)
            Next

            For Each r As c複数行 In lstR
                ReDim Preserve r.見出し(Page - Count)
                ReDim Preserve r.本文(Page - Count)
            Next
            lst.Add(lstR)
        End If
    End Sub


    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

        BeforePrint_Customize_Begin()

        BeforePrint_高さの調整処理()

        BeforePrint_Customize_End()


        mDetailCount += 1

    End Sub

    Public Overridable Sub BeforePrint_Customize_Begin()
        'オーバーライドしてODO処理
    End Sub

    Public Overridable Sub BeforePrint_高さの調整処理()

        '高さの調整


        Dim mMaxHeight As Single = 0.0F

        ' The first pass finds the tallest textbox, and the second raises every textbox and shape
        ' to that height so cell borders line up. Matching is by exact type name, so subclasses
        ' are not adjusted.
        For Each c1 As GrapeCity.ActiveReports.SectionReportModel.ARControl In Me.Detail.Controls
            Select Case c1.GetType.ToString
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox).ToString()
                    Dim TxtBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
                    TxtBox = DirectCast(c1, GrapeCity.ActiveReports.SectionReportModel.TextBox)
                    If mMaxHeight < TxtBox.Height Then
                        mMaxHeight = TxtBox.Height
                    End If
            End Select
        Next
        For Each c2 As GrapeCity.ActiveReports.SectionReportModel.ARControl In Me.Detail.Controls
            Select Case c2.GetType.ToString
                Case GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox).ToString
                    Dim TxtBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
                    TxtBox = DirectCast(c2, GrapeCity.ActiveReports.SectionReportModel.TextBox)
                    If TxtBox.Height < mMaxHeight Then
                        TxtBox.Height = mMaxHeight
                    End If

                Case GetType(GrapeCity.ActiveReports.SectionReportModel.Shape).ToString
                    Dim mSig As GrapeCity.ActiveReports.SectionReportModel.Shape
                    mSig = DirectCast(c2, GrapeCity.ActiveReports.SectionReportModel.Shape)
                    If mSig.Height < mMaxHeight Then
                        mSig.Height = mMaxHeight
                    End If
            End Select
        Next
    End Sub

    Public Overridable Sub BeforePrint_Customize_End()
        'オーバーライドしてODO処理
    End Sub
    Public Overridable Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Try
            If mデータ.Columns.Contains("PageBreak") Then
                If mDetail_FormatCount < mデータ.Rows.Count Then
                    ' The flag is compared without regard to case. Any other value resets NewPage
                    ' to None so a break set for an earlier row does not carry over.
                    If UCase(mデータ.Rows(mDetail_FormatCount)("PageBreak").ToString) = "TRUE" Then
                        Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
                    Else
                        Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
                    End If
                End If
            End If
            ' The counter advances even when the PageBreak column is missing, keeping it aligned
            ' with the rows; any exception in this handler is swallowed.
            mDetail_FormatCount += 1

        Catch ex As Exception

        End Try


    End Sub


End Class
