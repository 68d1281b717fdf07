' Keeps a shared table of designated-city insurer records, prints it as a paged grid and answers
' lookups on it by insurer number. Also defines a tally of case count, days, amount and copayment,
' and an aggregator that fills arrays of these tallies from claim rows. Each array slot is picked
' by the first two digits of an insurer number or a public-expense number. Sorting orders claim
' rows by representative city number and then insurer number. For the sort, the first two
' characters of retiree insurer numbers are dropped, and "67" is put back in front afterwards.
Imports FCLib
Imports FCLib.fc
Imports ExecExcel_Imposition
Imports Peformance = System.Diagnostics

Partial Public Class c医療_請求_利用者情報
    Partial Public Class c医療_政令指定都市
        ''' <summary>
        ''' Must be assigned before any shared member here is called, because each of them loops
        ''' over this array directly.
        ''' </summary>
        Public Shared pArr政令指定都市リスト As c医療_政令指定都市()

        Public pIsひとまとめ As Boolean
        Public pStr番号_保険者 As String
        Public pStr名称_保険者 As String
        Public pStr番号_政令指定都市 As String
        Public pStr名称_政令指定都市 As String
        Public Shared Sub m_Print政令指定都市リスト()
            ' Builds a header row and then one row per table entry. Each cell is made by CellCopy
            ' from the previous cell, to the right or downward. Rows are split across pages in
            ' m印刷処理.PrintDataListOfList.
            Dim myPreview = New c印刷プレビュー(en.印刷_方向.縦, "政令指定都市リスト")

            Dim PrintData As New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList = New List(Of List(Of c印刷_Cell))

            Dim pC As New c印刷_Cell(PrintData)
            Dim p現在位置_top As Integer, p現在位置_left As Integer
            p現在位置_top = 50
            p現在位置_left = 50
            ' Column widths, in the same order as the five header captions and row values.
            Dim PrintWidths() As Integer = {200, 200, 400, 300, 400}

            Dim Naes() As String = {"市単位請求", "番号_保険者", "名称_保険者", "番号_政令指定都市", "名称_政令指定都市"}
            For i1 As Integer = 0 To UBound(Naes)
                If 0 <> i1 Then
                    pC = pC.CellCopy(PrintData, en.印刷セル_コピー方向.右へコピー)
                End If
                With pC
                    .FrameBold = en.印刷_罫線太さ.細
                    .NoFrame = False
                    .top = p現在位置_top
                    If 0 = i1 Then
                        .left = p現在位置_left
                    End If
                    .height = 50
                    .width = PrintWidths(i1)
                    .Text1 = Naes(i1)
                End With
            Next

            Dim is先頭行 = True
            For Each myLine In pArr政令指定都市リスト
                pC = pC.CellCopy(PrintData, en.印刷セル_コピー方向.下へコピー)

                ' The Boolean flag sits in a String array, so it is printed as its text form.
                Naes = {myLine.pIsひとまとめ, myLine.pStr番号_保険者, myLine.pStr名称_保険者, myLine.pStr番号_政令指定都市, myLine.pStr名称_政令指定都市}
                For i1 As Integer = 0 To UBound(Naes)
                    If 0 <> i1 Then
                        pC = pC.CellCopy(PrintData, en.印刷セル_コピー方向.右へコピー)
                    End If
                    With pC
                        .FrameBold = en.印刷_罫線太さ.細
                        .NoFrame = False
                        If is先頭行 Then
                            .top = 100
                            p現在位置_top += 50
                            is先頭行 = False
                        Else
                            .top = p現在位置_top
                        End If
                        If 0 = i1 Then
                            .left = p現在位置_left
                        End If
                        .height = 50
                        .width = PrintWidths(i1)
                        .Text1 = Naes(i1)
                    End With
                Next
                p現在位置_top += 50

                ' When the next row would reach within 50 of the printable height, the current
                ' page is closed and a fresh cell list is started at top 50.
                If m印刷処理.PrintableSize.Height - 50 <= p現在位置_top Then
                    m印刷処理.PrintDataListOfList.Add(PrintData)
                    PrintData = New List(Of c印刷_Cell)
                    pC = New c印刷_Cell(PrintData)
                    p現在位置_top = 50
                End If
            Next


            ' Adds the final partial page. If a break fell on the last entry, this page has no
            ' cells.
            m印刷処理.PrintDataListOfList.Add(PrintData)

            myPreview.Show(0, m印刷処理.PrintDataListOfList.Count - 1)
        End Sub
        ''' <summary>
        ''' Returns the designated-city number of the first entry whose insurer number matches, or
        ''' "" when none does.
        ''' </summary>
        Public Shared Function f_Find番号_政令指定都市(i保険者番号 As String) As String
            For Each myLine In pArr政令指定都市リスト
                If myLine.pStr番号_保険者 = i保険者番号 Then Return myLine.pStr番号_政令指定都市

            Next
            Return ""
        End Function
        ''' <summary>
        ''' Searches insurer numbers first and designated-city numbers second. A value matching
        ''' either column gets the city name, and an insurer match wins.
        ''' </summary>
        Public Shared Function f_Find都市名_政令指定都市(i保険者番号 As String) As String
            For Each myLine In pArr政令指定都市リスト
                If myLine.pStr番号_保険者 = i保険者番号 Then Return myLine.pStr名称_政令指定都市

            Next
            For Each myLine In pArr政令指定都市リスト
                If myLine.pStr番号_政令指定都市 = i保険者番号 Then Return myLine.pStr名称_政令指定都市

            Next
            Return ""
        End Function
        ''' <summary>
        ''' True for any listed insurer number, whatever its ひとまとめ flag.
        ''' </summary>
        Public Shared Function f_Is政令指定都市(i保険者番号 As String) As Boolean
            For Each myLine In pArr政令指定都市リスト
                If myLine.pStr番号_保険者 = i保険者番号 Then Return True
            Next
            Return False
        End Function
        ''' <summary>
        ''' Returns the flag of the first matching entry. Unknown numbers give False.
        ''' </summary>
        Public Shared Function f_Is市で一つの請求書にする政令指定都市(i保険者番号 As String) As Boolean
            For Each myLine In pArr政令指定都市リスト
                If myLine.pStr番号_保険者 = i保険者番号 Then Return myLine.pIsひとまとめ
            Next
            Return False
        End Function
        Sub New(iIsひとまとめ As Boolean, i保険番号 As String, i保険名称 As String, i政令番号 As String, i政令都市名 As String)
            pIsひとまとめ = iIsひとまとめ
            pStr番号_保険者 = i保険番号
            pStr名称_保険者 = i保険名称
            pStr番号_政令指定都市 = i政令番号
            pStr名称_政令指定都市 = i政令都市名
        End Sub
    End Class

    Public Enum 医療保険証開始状態
        通月
        月途中開始
        なし
    End Enum
End Class

Public Class 医療請求様式データ
    Public 件数 As Integer
    Public 日数 As Integer
    Public 金額 As Integer
    Public 負担金額 As Integer
    Public 公費自己負担額 As Integer
    Public Overrides Function ToString() As String
        Return MyBase.ToString() + String.Format(" 件数:{0} 日数:{1} 金額:{2} 負担金額:{3} 公費自己負担金額:{4}", 件数, 日数, 金額, 負担金額, 公費自己負担額)
    End Function

    ''' <summary>
    ''' Rows with an amount of 0 or Integer.MinValue are ignored entirely. For example, add(3, 0,
    ''' 100) leaves the count, days and copayment unchanged.
    ''' </summary>
    Public Sub add(ByVal 日数 As Integer, ByVal 金額 As Integer, ByVal 負担 As Integer)
        If 金額 = 0 OrElse 金額 = Integer.MinValue Then Return

        件数 = 件数 + 1
        Me.日数 += 日数
        Me.金額 += 金額
        負担金額 += 負担
    End Sub
    ''' <summary>
    ''' Unlike add, this counts every call, even with a zero amount, and accumulates into 公費自己負担額
    ''' rather than 負担金額.
    ''' </summary>
    Public Sub add公費(ByVal 日数 As Integer, ByVal 金額 As Integer, ByVal 自己負担額 As Integer)
        件数 = 件数 + 1
        Me.日数 += 日数
        Me.金額 += 金額
        公費自己負担額 += 自己負担額
    End Sub

    ''' <summary>
    ''' Merges another tally. 公費自己負担額 is never merged, and passing False also leaves 負担金額 out.
    ''' </summary>
    Public Sub add(ByVal data As 医療請求様式データ, Optional iIs負担金額も集計する As Boolean = True)
        件数 += data.件数
        日数 += data.日数
        金額 += data.金額
        If iIs負担金額も集計する Then
            負担金額 += data.負担金額
        End If

    End Sub

    ''' <summary>
    ''' The slots follow 集計_社保's indexing. Slot 2 holds rows whose insurer prefix is 02. Slot 102
    ''' holds the same prefix with 100 added for an occupational or 下３ reason.
    ''' </summary>
    Public Shared Function get小計_船(ByVal myData() As 医療請求様式データ) As 医療請求様式データ
        Dim D_小計 = New 医療請求様式データ

        D_小計.add(myData(2))
        D_小計.add(myData(102))

        Return D_小計
    End Function
    Public Shared Function get小計_共済_一般(ByVal myData() As 医療請求様式データ) As 医療請求様式データ
        Dim D_小計 = New 医療請求様式データ

        D_小計.add(myData(31))
        D_小計.add(myData(32))
        D_小計.add(myData(33))
        D_小計.add(myData(34))

        Return D_小計
    End Function
    ''' <summary>
    ''' The same prefixes 31–34 as get小計_共済_一般, offset by 100 for the occupational or 下３ reason.
    ''' </summary>
    Public Shared Function get小計_共済_下船3月(ByVal myData() As 医療請求様式データ) As 医療請求様式データ
        Dim D_小計 = New 医療請求様式データ

        D_小計.add(myData(131))
        D_小計.add(myData(132))
        D_小計.add(myData(133))
        D_小計.add(myData(134))

        Return D_小計
    End Function
    Public Shared Function get小計_退職者(ByVal myData() As 医療請求様式データ) As 医療請求様式データ
        Dim D_小計 = New 医療請求様式データ

        D_小計.add(myData(63))
        D_小計.add(myData(72))
        D_小計.add(myData(73))
        D_小計.add(myData(74))
        D_小計.add(myData(75))

        Return D_小計
    End Function

    ''' <summary>
    ''' Sums slots 1 to 150, so slot 0 is left out. In 集計_社保, slot 0 collects the insurance portion
    ''' of every row that carries a public-expense number. The array needs at least 151 elements.
    ''' </summary>
    Public Shared Function get小計(ByVal myData() As 医療請求様式データ) As 医療請求様式データ
        Dim D_小計 = New 医療請求様式データ
        For i As Integer = 1 To 150
            D_小計.add(myData(i))
        Next
        Return D_小計
    End Function

    ''' <summary>
    ''' Covers slots 0 to 150, including slot 0, across five arrays. Only count and amount are
    ''' summed, so days and both copayments stay 0.
    ''' </summary>
    Public Shared Function get合計_医保(ByVal d1() As 医療請求様式データ, ByVal d2() As 医療請求様式データ, ByVal d3() As 医療請求様式データ, ByVal d4() As 医療請求様式データ, ByVal d5() As 医療請求様式データ) As 医療請求様式データ
        Dim D_合計 = New 医療請求様式データ

        For i As Integer = 0 To 150
            D_合計.件数 += d1(i).件数 + d2(i).件数 + d3(i).件数 + d4(i).件数 + d5(i).件数
            D_合計.金額 += d1(i).金額 + d2(i).金額 + d3(i).金額 + d4(i).金額 + d5(i).金額
        Next
        Return D_合計
    End Function
    ''' <summary>
    ''' Loops 0 to 100, which matches the 101-element public-expense arrays. As above, only count
    ''' and amount are summed.
    ''' </summary>
    Public Shared Function get合計_公費(ByVal d1() As 医療請求様式データ, ByVal d2() As 医療請求様式データ, ByVal d3() As 医療請求様式データ) As 医療請求様式データ
        Dim D_合計 = New 医療請求様式データ

        For i As Integer = 0 To 100
            D_合計.件数 += d1(i).件数 + d2(i).件数 + d3(i).件数
            D_合計.金額 += d1(i).金額 + d2(i).金額 + d3(i).金額
        Next
        Return D_合計
    End Function
    Public Shared Function get合計_公費分金額(ByVal d1() As 医療請求様式データ, ByVal d2() As 医療請求様式データ) As Integer
        Dim D_合計 As Integer = 0
        For i As Integer = 0 To 100
            D_合計 += d1(i).金額 + d2(i).金額
        Next
        Return D_合計
    End Function

    Public Sub New()
        Me.New(0, 0, 0, 0)
    End Sub
    ''' <summary>
    ''' The fourth argument goes to 公費自己負担額, and 負担金額 starts at 0.
    ''' </summary>
    Public Sub New(ByVal kensu As Integer, ByVal nissu As Integer, ByVal kingaku As Integer, ByVal ziko As Integer)
        件数 = kensu
        日数 = nissu
        金額 = kingaku
        公費自己負担額 = ziko
    End Sub
    Public Sub clear()
        件数 = 0
        日数 = 0
        金額 = 0
        負担金額 = 0
        公費自己負担額 = 0
    End Sub
End Class


Public Class 医療請求_集計
    ''' <summary>
    ''' Bound 205 gives 206 slots. That covers a two-digit insurer prefix plus the 100 offset, so
    ''' the highest index is 99 + 100 = 199.
    ''' </summary>
    Public 医保_高齢一般(205) As 医療請求様式データ
    Public 医保_高齢七割(205) As 医療請求様式データ
    Public 医保_本人(205) As 医療請求様式データ
    Public 医保_家族(205) As 医療請求様式データ
    Public 医保_六歳(205) As 医療請求様式データ

    ''' <summary>
    ''' 101 slots, indexed by the first two digits of a public-expense number.
    ''' </summary>
    Public 公費と医保(100) As 医療請求様式データ
    Public 公費と公費(100) As 医療請求様式データ
    Public 公費単独(100) As 医療請求様式データ

    Public 国保_高齢一般 As 医療請求様式データ
    Public 国保_高齢７割 As 医療請求様式データ
    Public 国保_本人家族 As 医療請求様式データ
    Public 国保_６歳 As 医療請求様式データ
    Public 退職者_本人 As 医療請求様式データ
    Public 退職者_家族 As 医療請求様式データ
    Public 退職者_６歳 As 医療請求様式データ
    ''' <summary>
    ''' Eight slots, of which 集計_国保 fills 0 to 6.
    ''' </summary>
    Public データ_国保_保険者別() As 医療請求様式データ = New 医療請求様式データ(7) {}

    Public 後期_高齢一般 As 医療請求様式データ
    Public 後期_高齢７割 As 医療請求様式データ
    Public データ_後期高齢_保険者別() As 医療請求様式データ = New 医療請求様式データ(2) {}

    Public 公費() As 医療請求様式データ = New 医療請求様式データ(100) {}


    ''' <summary>
    ''' Every slot is filled here, so add on any slot never meets Nothing.
    ''' </summary>
    Sub New()
        For i As Integer = 0 To 医保_高齢一般.Length - 1
            医保_高齢一般(i) = New 医療請求様式データ
            医保_高齢七割(i) = New 医療請求様式データ
            医保_本人(i) = New 医療請求様式データ
            医保_家族(i) = New 医療請求様式データ
            医保_六歳(i) = New 医療請求様式データ
        Next
        For i As Integer = 0 To 公費と医保.Length - 1
            公費と医保(i) = New 医療請求様式データ
            公費と公費(i) = New 医療請求様式データ
            公費単独(i) = New 医療請求様式データ
            公費(i) = New 医療請求様式データ
        Next
        国保_高齢一般 = New 医療請求様式データ
        国保_高齢７割 = New 医療請求様式データ
        国保_本人家族 = New 医療請求様式データ
        国保_６歳 = New 医療請求様式データ
        退職者_本人 = New 医療請求様式データ
        退職者_家族 = New 医療請求様式データ
        退職者_６歳 = New 医療請求様式データ

        後期_高齢一般 = New 医療請求様式データ
        後期_高齢７割 = New 医療請求様式データ
    End Sub


    ''' <summary>
    ''' Each call replaces the 医保 and 公費 combination tallies first, so repeated calls start from
    ''' zero. The 公費 array is not touched.
    ''' </summary>
    Public Sub 集計_社保(ByVal myData As List(Of cデータ_医療_保険請求))
        Dim intHokenNO As Integer = 0
        Dim intKoHiNo As Integer = 0
        Dim i As Integer

        For i = 0 To 医保_高齢一般.Length - 1
            医保_高齢一般(i) = New 医療請求様式データ
            医保_高齢七割(i) = New 医療請求様式データ
            医保_本人(i) = New 医療請求様式データ
            医保_家族(i) = New 医療請求様式データ
            医保_六歳(i) = New 医療請求様式データ
        Next
        For i = 0 To 公費と医保.Length - 1
            公費と医保(i) = New 医療請求様式データ
            公費と公費(i) = New 医療請求様式データ
            公費単独(i) = New 医療請求様式データ
        Next

        For Each myLine In myData
            Select Case myLine.保険種類
                Case "社保", "社保・公"
                    ' The first two characters of the insurer number choose the slot. For example,
                    ' "06123456" goes to slot 6.
                    intHokenNO = fc.ToInt(myLine.保険者番号.Substring(0, 2), False)
                    intKoHiNo = 0

                    ' Both checks test the same field, so at most one adds 100. Slot 6 then
                    ' becomes 106.
                    If myLine.職務上の理由 = "1.職上" Then intHokenNO += 100
                    If myLine.職務上の理由 = "2.下３" Then intHokenNO += 100

                    ' A first public-expense number sends the insurance portion to slot 0. Each
                    ' public-expense portion is tallied under its own two-digit prefix.
                    If myLine.公費負担者番号(0) <> "" Then
                        intHokenNO = 0
                        intKoHiNo = fc.ToInt(Mid(myLine.公費負担者番号(0), 1, 2), False)
                        公費と医保(intKoHiNo).add(myLine.実日数_公費１, myLine.請求金額_公費１, myLine.負担金額_公費１)

                        If myLine.公費負担者番号(1) <> "" Then
                            intKoHiNo = fc.ToInt(Mid(myLine.公費負担者番号(1), 1, 2), False)
                            公費と医保(intKoHiNo).add(myLine.実日数_公費２, myLine.請求金額_公費２, myLine.負担金額_公費２)
                        End If

                    End If

                    ' Rows whose 本人_家族 matches none of these cases add nothing to the 医保 arrays.
                    Select Case myLine.本人_家族
                        Case "高齢"
                            医保_高齢一般(intHokenNO).add(myLine.実日数_保険, myLine.請求金額_保険, myLine.様式記載用_負担額)
                        Case "高齢７"
                            医保_高齢七割(intHokenNO).add(myLine.実日数_保険, myLine.請求金額_保険, myLine.様式記載用_負担額)
                        Case "本人"
                            医保_本人(intHokenNO).add(myLine.実日数_保険, myLine.請求金額_保険, myLine.様式記載用_負担額)
                        Case "家族"
                            医保_家族(intHokenNO).add(myLine.実日数_保険, myLine.請求金額_保険, myLine.様式記載用_負担額)
                        Case "６歳"
                            医保_六歳(intHokenNO).add(myLine.実日数_保険, myLine.請求金額_保険, myLine.様式記載用_負担額)
                    End Select

                ' These insurance kinds are left out of this method.
                Case "国保", "退職者", "後期"
                ' Any other kind is treated as public expense only. The first number goes to 公費単独
                ' and the second to 公費と公費.
                Case Else
                    If myLine.公費負担者番号(0) <> "" Then
                        intKoHiNo = fc.ToInt(Mid(myLine.公費負担者番号(0), 1, 2), False)
                        公費単独(intKoHiNo).add(myLine.実日数_公費１, myLine.請求金額_公費１, myLine.負担金額_公費１)

                        If myLine.公費負担者番号(1) <> "" Then
                            intKoHiNo = fc.ToInt(Mid(myLine.公費負担者番号(1), 1, 2), False)
                            公費と公費(intKoHiNo).add(myLine.実日数_公費２, myLine.請求金額_公費２, myLine.負担金額_公費２)
                        End If

                    End If
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Stores references, not new tallies, so a later clear_国保 also zeroes these slots.
    ''' </summary>
    Public Sub 集計_国保()
        データ_国保_保険者別(0) = 国保_高齢一般
        データ_国保_保険者別(1) = 国保_高齢７割
        データ_国保_保険者別(2) = 国保_本人家族
        データ_国保_保険者別(3) = 国保_６歳
        データ_国保_保険者別(4) = 退職者_本人
        データ_国保_保険者別(5) = 退職者_家族
        データ_国保_保険者別(6) = 退職者_６歳
    End Sub
    ''' <summary>
    ''' Resets the named tallies in place, which also zeroes the slots shared through 集計_国保. The 公費
    ''' slots are replaced with new objects.
    ''' </summary>
    Public Sub clear_国保()
        国保_高齢一般.clear()
        国保_高齢７割.clear()
        国保_本人家族.clear()
        国保_６歳.clear()
        退職者_本人.clear()
        退職者_家族.clear()
        退職者_６歳.clear()

        For i As Integer = 0 To 公費.Length - 1
            公費(i) = New 医療請求様式データ
        Next
    End Sub
    ''' <summary>
    ''' Stores references, as 集計_国保 does, so clear_後期 zeroes these slots too.
    ''' </summary>
    Public Sub 集計_後期()
        データ_後期高齢_保険者別(0) = 後期_高齢一般
        データ_後期高齢_保険者別(1) = 後期_高齢７割
    End Sub
    Public Sub clear_後期()
        後期_高齢一般.clear()
        後期_高齢７割.clear()

        For i As Integer = 0 To 公費.Length - 1
            公費(i) = New 医療請求様式データ
        Next
    End Sub

    ''' <summary>
    ''' 様式記載用の保険者番号（退職者の67を抜いた番号）でソートする　並べ替えてあらかじめ決められた順にする
    ''' </summary>
    Public Shared Function 保険者番号でソート(ByVal myData As List(Of cデータ_医療_保険請求)) As List(Of cデータ_医療_保険請求)
        Dim wDatas() As cデータ_医療_保険請求 = myData.ToArray
        For Each myLine In wDatas
            ' This is true when 保険種類 equals "退職者". Mid(...,3) drops the first two
            ' characters so those rows sort beside ordinary insurers.
            If myLine.保険種類 = "退職者" Then
                myLine.保険者番号 = Mid(myLine.保険者番号, 3)
            End If
        Next

        Dim artSort(wDatas.Length - 1) As String

        Dim i As Integer = -1
        For Each myLine In wDatas
            i += 1
            ' The key is the representative city number and the insurer number, each zero-padded
            ' to eight digits and joined by "_". For example, 141003 and 06141234 give
            ' "00141003_06141234". Fixed width keeps the string order equal to the numeric order.
            artSort(i) = Format(fc.ToInt(myLine._代表保険者番号_政令指定都市, False), "00000000") +
                              "_" + Format(fc.ToInt(myLine.保険者番号, False), "00000000")
        Next

        ' Sorts the keys and moves each row to the same position as its key.
        Array.Sort(artSort, wDatas)

        Dim myRet As New List(Of cデータ_医療_保険請求)(wDatas)

        For Each mydataline As cデータ_医療_保険請求 In myRet
            If mydataline.保険種類 = "退職者" Then
                Dim wStr As String = "67"
                wStr += mydataline.保険者番号
                mydataline.保険者番号 = wStr
            End If
        Next

        Return myRet

    End Function

End Class
