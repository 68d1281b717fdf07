' ActiveReports section report that lays out one month as a 6-row, 7-column grid of day labels and
' overlays the symbols for each day. The public constructor stores the month settings and then
' builds the grid, so InitializeComponent must run first to create lblOriginal, txtOrginal and
' Detail. Every new control copies its size, font and alignment from those templates. create日付
' turns the start weekday and month length into a table of day numbers per cell. createCalender
' walks the cells, adds a label to each and passes that day's symbol list to one of three
' placement routines chosen by 記号ルール. Grey "▲" symbols are sent behind the other controls.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rpt訪問看護療養費明細書_訪問日

    '2021/08/17
    '一旦　元に戻す　テスト時にレポートが開かなくなる為
    'その際は Private Sub New()　を コメント化し　Public Sub New() を 有効化する
    Private Sub New()

        InitializeComponent()

    End Sub


#Region "1. new(init Args)"

    Private index曜日の開始 As Integer
    Private 月末の日付 As Integer
    Private 記号ルール As String
    ''' <summary>
    ''' Indexed by day number; element 0 is also read for every blank cell, and Nothing means no
    ''' symbols for that index.
    ''' </summary>
    Private 記号リスト配列() As List(Of String)

    Private is様式四_訪問日_開始表示固定 As Boolean

    Public Sub New(ByVal argIndex曜日の開始 As Integer,
                   ByVal arg月末の日付 As Integer,
                   ByVal arg記号ルール As String,
                   ByVal arg記号リスト配列() As List(Of String),
                   ByVal arg様式四_訪問日_開始表示固定 As Boolean)

        InitializeComponent()

        index曜日の開始 = argIndex曜日の開始
        月末の日付 = arg月末の日付
        記号ルール = arg記号ルール
        記号リスト配列 = arg記号リスト配列
        is様式四_訪問日_開始表示固定 = arg様式四_訪問日_開始表示固定
        createCalender()

    End Sub

#End Region

#Region "2.CreateCalender"

    Private Sub createCalender()

        Dim WeekIndex As Integer = 1
        Dim date_item As Integer
        Dim w月連続表() As Integer

        'calender構成
        '最大6行7列

        'レイアウト
        '前詰めにする

        Dim iTopCalender As Single = 0.0!
        Dim iLeftCalender As Single = 0.0!


        ' When the start is fixed, the first cell is always day 1, whatever the month's real first
        ' weekday.
        If is様式四_訪問日_開始表示固定 Then
            '//利用開始日は曜日固定のため開始曜日は日曜日
            index曜日の開始 = 1
        End If

        ' Cells 1 to 42 of the table are consumed in order, one per grid position; index 0 is
        ' never used as a cell.
        w月連続表 = create日付(index曜日の開始, 月末の日付)

        For w_y As Integer = 1 To 6

            For w_x As Integer = 1 To 7

                '曜日番号表 or 日付番号表

                Dim lblDate As Label
                date_item = w月連続表(WeekIndex)

                lblDate = New Label()

                If date_item = 0 Then
                    lblDate.Text = ""
                Else
                    lblDate.Text = date_item
                End If

                WeekIndex += 1

                With lblDate
                    .Location = New PointF(iLeftCalender, iTopCalender)
                    .Size = lblOriginal.Size
                    .Font = lblOriginal.Font
                    .Alignment = lblOriginal.Alignment
                    .VerticalAlignment = lblOriginal.VerticalAlignment
                End With
                Detail.Controls.Add(lblDate)

                ' The array needs at least 月末の日付 + 1 elements, because day numbers index it
                ' directly.
                Dim w記号List As List(Of String) = 記号リスト配列(date_item)
                If w記号List IsNot Nothing Then

                    ' Any rule other than "一", "右" or "重" adds no symbols.
                    Select Case 記号ルール

                        Case "一"
                            create記号_１つだけ(w記号List, iLeftCalender, iTopCalender)
                        Case "右"
                            create記号_右(w記号List, iLeftCalender, iTopCalender)
                        Case "重"
                            create記号_重(w記号List, iLeftCalender, iTopCalender)

                    End Select

                End If

                ' Called after the symbols are added, so the day number is drawn above them.
                lblDate.BringToFront()
                iLeftCalender += lblOriginal.Width
            Next

            iTopCalender += lblOriginal.Height
            iLeftCalender = 0.0!
        Next

    End Sub

    Private Sub create記号_１つだけ(ByVal arg記号List As List(Of String), ByVal defaultLeft As Single, ByVal defaultTop As Single)

        ' An empty list adds nothing; otherwise only the first symbol is shown.
        If arg記号List.Count = 0 Then Exit Sub

        'templateでcreateされた最初のTextBoxを複製

        Dim txtIcon As New TextBox
        With txtIcon
            .Text = arg記号List.Item(0)
            ' Text is set before initTxtIcon because that routine checks the text for "▲".
            initTxtIcon(txtIcon)
            txtIcon.Left = defaultLeft
            txtIcon.Top = defaultTop
        End With

        Detail.Controls.Add(txtIcon)
        If txtIcon.Text = "▲" Then txtIcon.SendToBack()

    End Sub
    ''' <summary>
    ''' Shows at most three symbols in a row: the first at full size at defaultLeft, and later ones
    ''' in a 6-point font with width 0.11. With defaultLeft 0 the three positions are 0, 0.3 and
    ''' 0.41.
    ''' </summary>
    Private Sub create記号_右(ByVal arg記号List As List(Of String), ByVal defaultLeft As Single, ByVal defaultTop As Single)

        Dim lastLeft As Single = defaultLeft

        For w_i As Integer = 0 To arg記号List.Count - 1

            '//訪問看護と複数のICもあり得る。
            '//・救急訪問看護 +訪問看護情報提供(療養費+加算)
            '//・緊急訪問看護加算と退院支援指導加算が同日
            '//4～6つならぶ表示？

            If w_i = 3 Then
                '改行入り3つまで
                Exit For
            End If

            Dim txtIcon As New TextBox
            txtIcon.Text = arg記号List.Item(w_i)
            initTxtIcon(txtIcon)
            txtIcon.Top = defaultTop
            txtIcon.Left = lastLeft

            '2つめからFontを小さめに
            If w_i > 0 Then
                txtIcon.Font = New Font("ＭＳ ゴシック", 6)

                txtIcon.Width = 0.11
                lastLeft = txtIcon.Left + txtIcon.Width
            Else
                lastLeft += 0.3
            End If


            Detail.Controls.Add(txtIcon)
            If txtIcon.Text = "▲" Then txtIcon.SendToBack()
        Next

    End Sub

    ''' <summary>
    ''' Every symbol is placed at the same position, stacked on top of each other over the day cell.
    ''' </summary>
    Private Sub create記号_重(ByVal arg記号List As List(Of String), ByVal defaultLeft As Single, ByVal defaultTop As Single)

        For w_i As Integer = 0 To arg記号List.Count - 1

            Dim txtIcon As New TextBox
            txtIcon.Text = arg記号List.Item(w_i)
            initTxtIcon(txtIcon)
            txtIcon.Left = defaultLeft
            txtIcon.Top = defaultTop


            Detail.Controls.Add(txtIcon)
            If txtIcon.Text = "▲" Then txtIcon.SendToBack()

        Next

    End Sub

#End Region

#Region "3.Create日付"
    ''' <summary>
    ''' Returns a 43-element array whose cells 1 to 42 hold day numbers, with 0 for blanks; day 1
    ''' lands at KaishiYobiIndex. For example, start 3 and 30 days put 1 to 30 in cells 3 to 32 and
    ''' leave cells 1, 2 and 33 to 42 at 0. KaishiYobiIndex + MonthOfDay - 1 must not exceed 42.
    ''' </summary>
    Private Function create日付(ByVal KaishiYobiIndex As Integer, ByVal MonthOfDay As Integer) As Integer()

        Dim w月連続表(42) As Integer
        Dim w_d As Integer
        Dim w_day As Integer

        '//初日の曜日前まではゼロ値
        For w_k As Integer = 1 To KaishiYobiIndex - 1
            w月連続表(w_k) = 0
        Next

        '//初日の曜日から月末まではwk内容
        w_day = 1
        For w_j As Integer = KaishiYobiIndex To KaishiYobiIndex + MonthOfDay - 1
            w月連続表(w_j) = w_day
            w_day += 1
        Next

        '// 35行目の月末以降はfillempty
        For w_k As Integer = KaishiYobiIndex + 1 + MonthOfDay To 42
            w月連続表(w_k) = 0
        Next

        create日付 = w月連続表

    End Function

#End Region

#Region "4.OtherTags"

    Private Sub initTxtIcon(ByVal txt As TextBox)

        'TextControlsの引き継ぎ

        txt.Size = txtOrginal.Size
        txt.Font = txtOrginal.Font
        txt.Alignment = txtOrginal.Alignment
        txt.VerticalAlignment = txtOrginal.VerticalAlignment
        ' With CanGrow False, every symbol keeps the copied template size instead of growing with
        ' its text.
        txt.CanGrow = False

        ' Light grey lets "▲" act as a background mark; callers send it back again after adding it
        ' to Detail.
        If txt.Text = "▲" Then
            txt.ForeColor = Color.FromArgb(220, 220, 220)
            txt.SendToBack()
        End If

    End Sub

#End Region

End Class
