' Builds the monthly medical insurance claim CSV files: summary files for 様式一, 様式二 and 様式三, plus
' one per-record detail file (様式四) for each non-empty group. _do医療請求CSVデータ作成 sorts the records by
' 保険種類 into three lists and derives the shared file-name prefix from the first record's month. It
' then calls one builder per list. The summary builders share a single 医療請求_集計 accumulator, so the
' order of its 集計 and clear calls matters. 様式二 and 様式三 group records by insurer number with a
' control break over the sorted list. 様式四 dumps every public field by reflection, minus the names
' filtered by the two check functions, and every file goes out through writeCSV.
Imports System.Text
Imports System.IO
Imports FCLib.fc

Public Class CsvCreatorOf医療請求

    ''' <summary>
    ''' Nothing in this class sets this flag. While it stays False, checkH26年改正時追加フィールド returns
    ''' False and 様式四 keeps all fields.
    ''' </summary>
    Public hideH26年改正時追加フィールド As Boolean = False
    ''' <summary>
    ''' MakeCsv様式四 overwrites this from the target month on every call, so a value assigned before
    ''' the call does not reach the 様式四 output.
    ''' </summary>
    Public hideR02年改正時追加フィールド As Boolean = False
    Const m医療_請求Tempフォルダ名 As String = "請求temp_医療"
    Const m医療_請求CSVファイル名 As String = "医療保険請求データ"
    ''' <summary>
    ''' 請求CSVファイル作成
    ''' </summary>
    Public Function _do医療請求CSVデータ作成(ByVal i請求データ As List(Of cデータ_医療_保険請求), ByVal seikyuPath As String) As Boolean

        '請求データを出力対象別に切り分け
        Dim CsvColumns As New Dictionary(Of Integer, String)
        ' Keys 1 to 15 fix the header order, and the loop below reads them back in that order.
        ' Each 様式一 to 三 row builds exactly 15 cells to match, with cell index 8 (the 9th header)
        ' holding 件数.
        CsvColumns.Add(1, "国保_保険者番号")
        CsvColumns.Add(2, "国保_保険者名")
        CsvColumns.Add(3, "区分")
        CsvColumns.Add(4, "保険種類")
        CsvColumns.Add(5, "公費種類")
        CsvColumns.Add(6, "法別番号")
        CsvColumns.Add(7, "法別略称")
        CsvColumns.Add(8, "種類詳細")
        CsvColumns.Add(9, "件数")
        CsvColumns.Add(10, "日数")
        CsvColumns.Add(11, "金額")
        CsvColumns.Add(12, "負担金額")
        CsvColumns.Add(13, "控除額")
        CsvColumns.Add(14, "精神等各法負担金額")
        CsvColumns.Add(15, "基本利用料")

        ' Keys are 法別 codes as strings. MakeCsv様式第一 emits a row only for aggregate-array indices
        ' whose padded string is a key here, and it takes the abbreviation from the value. The
        ' three-digit keys are reached by indices 102 and 131 to 134.
        Dim houDic As New Dictionary(Of String, String)
        houDic.Add("00", "公費併用")
        houDic.Add("01", "政")
        houDic.Add("02", "船")
        houDic.Add("102", "船")
        houDic.Add("03", "日雇")
        houDic.Add("04", "日雇特別")
        houDic.Add("06", "組合")
        houDic.Add("07", "自衛")
        houDic.Add("31", "国家公務員共済") ' 様式記載用:国家
        houDic.Add("32", "地方公務員共済") ' 様式記載用:地方
        houDic.Add("33", "警察共済")       ' 様式記載用:警察
        houDic.Add("34", "学校共済")       ' 様式記載用:学校
        houDic.Add("131", "国家公務員共済") ' 様式記載用:国家
        houDic.Add("132", "地方公務員共済") ' 様式記載用:地方
        houDic.Add("133", "警察共済")       ' 様式記載用:警察
        houDic.Add("134", "学校共済")       ' 様式記載用:学校

        houDic.Add("63", "退職(特定健保)")
        houDic.Add("72", "退職(国家公務員)")
        houDic.Add("73", "退職(地方公務員)")
        houDic.Add("74", "退職(警察)")
        houDic.Add("75", "退職(学校)")

        'cate様式一,二,三
        Dim categolies As String()()
        ' The order must match the order MakeCsv様式第一 adds the eight aggregate arrays, because its
        ' kbn counter indexes this array. kbn < 5 means the first five 医保 entries.
        Dim cate様式一 As String() = New String() {"医保(70以上一般・低所得)",
                                              "医保(70以上7割)",
                                              "医保(本人)",
                                              "医保(家族)",
                                              "医保(六歳)",
                                              "公費と医保の併用",
                                              "公費と公費の併用",
                                              "公費単独"}
        ' Index j selects both the label and myData.データ_国保_保険者別(j) in MakeCsv様式第二. j = 4 to 6 are
        ' the 退職者 entries, whose insurer cell gets a "67" prefix there.
        Dim cate様式二 As String() = New String() {"一般被保険者(70以上一般・低所得)",
                                              "一般被保険者(70以上7割)",
                                              "一般被保険者",
                                              "一般被保険者(六歳)",
                                              "退職者(本人)",
                                              "退職者(被扶養者)",
                                              "退職者(六歳)"}
        Dim cate様式三 As String() = New String() {"後期高齢9割",
                                              "後期高齢7割"}

        ' MakeCsv様式第一 reads only categolies(0). 様式二 and 様式三 receive their arrays directly.
        categolies = New String()() {cate様式一, cate様式二, cate様式三}

        ' A null or empty input returns before any file is written, so not even 様式四 is produced.
        If (i請求データ Is Nothing OrElse 0 = i請求データ.Count) Then Return True


        Dim ColumnNames As New List(Of String)

        For i As Integer = 1 To CsvColumns.Count
            ColumnNames.Add(CsvColumns.Item(i))
        Next

        '出力対象に分けて請求データを準備
        Dim wDataTables様式一 As New List(Of cデータ_医療_保険請求)
        Dim wDataTables様式二 As New List(Of cデータ_医療_保険請求)
        Dim wDataTables様式三 As New List(Of cデータ_医療_保険請求)
        ' 0 marks "not yet set". Only the first record's 出力対象年月 is taken, and later records'
        ' months are not compared against it.
        Dim wNengetu As Integer = 0
        ' 社保を様式一へ
        ' 国保を様式二へ 
        ' 後期高齢を様式三へ

        For Each d As cデータ_医療_保険請求 In i請求データ
            With d
                If wNengetu = 0 Then
                    wNengetu = .出力対象年月
                End If

                ' Case Else sends unrecognised types to 様式一, so each record lands in exactly one
                ' of the three lists.
                Select Case .保険種類
                    Case "社保", "社保・公"
                        wDataTables様式一.Add(d)
                    Case "国保", "退職者", "国保・公", "退職者・公"
                        wDataTables様式二.Add(d)
                    Case "後期", "後期・公"
                        wDataTables様式三.Add(d)
                    Case Else
                        wDataTables様式一.Add(d)
                End Select
            End With
        Next

        Dim wFileName As String = ""
        ' If the first record's month is not positive, the prefix stays empty and the file names
        ' start directly with "_様式".
        If (0 < wNengetu) Then
            wFileName = d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(wNengetu), False) & "分_医療保険請求データ"
        End If

        ' One accumulator serves all three builders. The 様式二 builder's last flush does not clear
        ' its totals, so clear_国保 runs here before 様式三 uses the same object.
        Dim myData As New 医療請求_集計
        If 0 < wDataTables様式一.Count Then
            MakeCsv様式第一(myData, houDic, wDataTables様式一, seikyuPath, ColumnNames, wFileName, categolies)
        End If
        If 0 < wDataTables様式二.Count Then
            MakeCsv様式第二(myData, wDataTables様式二, cate様式二, seikyuPath, ColumnNames, wFileName)
            myData.clear_国保()
        End If
        If 0 < wDataTables様式三.Count Then
            MakeCsv様式三(myData, wDataTables様式三, cate様式三, seikyuPath, ColumnNames, wFileName)
        End If

        ' 【請求】要望：CSVファイル一括申請 ④様式四
        MakeCsv様式四(wNengetu, wDataTables様式一, wDataTables様式二, wDataTables様式三, seikyuPath)

        ' Always True once reached. A failure while writing surfaces as an exception from
        ' File.WriteAllLines, not as False.
        Return True
    End Function
    ''' <summary>
    ''' 様式一 CSVファイル作成
    ''' </summary>
    Private Sub MakeCsv様式第一(ByVal myData As 医療請求_集計, houDic As Dictionary(Of String, String), ByVal 対象年月別_医療_csv様式一 As List(Of cデータ_医療_保険請求), ByVal seikyuPath As String, ByVal colList As List(Of String), ByVal fn As String, ByVal categolies As String()())
        ' 集計_社保 fills eight arrays, where the array index is the 法別 code. Each index listed in
        ' houDic becomes a row, and the row is kept only if its 件数 is positive. For the five 医保
        ' categories a 小計 row follows. For example, index 3 gives key "03" and the label 日雇. Index
        ' 5 gives "05", which is absent, so no row. Index 102 gives "102" with 種類詳細 "1.職上".
        Dim valListOfList_様式一 As New List(Of List(Of String))
        Dim newVals_医療 As New List(Of String)
        Dim kbn As Integer = 0

        myData.集計_社保(対象年月別_医療_csv様式一)
        Dim mydatas As New List(Of 医療請求様式データ())
        mydatas.Add(myData.医保_高齢一般)
        mydatas.Add(myData.医保_高齢七割)
        mydatas.Add(myData.医保_本人)
        mydatas.Add(myData.医保_家族)
        mydatas.Add(myData.医保_六歳)
        mydatas.Add(myData.公費と医保)
        mydatas.Add(myData.公費と公費)
        mydatas.Add(myData.公費単独)
        ' kbn advances once per array at the bottom of this loop, so it always names the category
        ' of d.
        For Each d As 医療請求様式データ() In mydatas
            For i As Integer = 0 To d.Length - 1
                Dim key As String = "0"
                ' The index is zero-padded to two digits: 7 becomes "07", while 31 and 102 stay
                ' "31" and "102".
                If 10 > i Then
                    key += i.ToString
                Else
                    key = i.ToString
                End If
                ' An index with no houDic entry adds nothing, so newVals_医療 stays empty for the
                ' next index.
                If (houDic.ContainsKey(key.ToString)) Then
                    newVals_医療.Add(" ")
                    newVals_医療.Add(" ")
                    ' 区分: arrays longer than 100 entries give "公費負担" for index 0 and "医療保険" for
                    ' all other indices. Shorter arrays give "公費負担" for every index.
                    If (d.Length > 100 AndAlso 0 = i) Then
                        newVals_医療.Add("公費負担")
                    ElseIf (d.Length > 100) Then
                        newVals_医療.Add("医療保険")
                    Else
                        newVals_医療.Add("公費負担")
                    End If

                    newVals_医療.Add(categolies(0)(kbn))

                    ' 公費種類: in the 医保 categories only the index-0 row repeats the category name.
                    ' In the 公費 categories every row carries it.
                    If (kbn < 5 AndAlso 0 = i) Then
                        newVals_医療.Add(categolies(0)(kbn))
                    ElseIf (kbn < 5) Then
                        newVals_医療.Add(" ")
                    Else
                        newVals_医療.Add(categolies(0)(kbn))
                    End If


                    newVals_医療.Add(key)
                    ' The abbreviation is written only for the 医保 categories. The three 公費
                    ' categories leave the cell blank.
                    If (kbn < 5) Then
                        newVals_医療.Add(houDic(key))
                    Else
                        newVals_医療.Add(" ")
                    End If
                    If (102 = i) Then
                        newVals_医療.Add("1.職上")
                    ElseIf (131 <= i AndAlso 134 >= i) Then
                        newVals_医療.Add("2.下３")
                    Else
                        newVals_医療.Add(" ")
                    End If

                    newVals_医療.Add(d(i).件数.ToString)
                    newVals_医療.Add(d(i).日数.ToString)
                    newVals_医療.Add(d(i).金額.ToString)
                    newVals_医療.Add(d(i).負担金額.ToString)
                    newVals_医療.Add(" ")
                    newVals_医療.Add(" ")
                    newVals_医療.Add(" ")


                    ' Cell 8 is 件数. A row that fails this test is discarded when the list is
                    ' replaced just below.
                    If (0 < ToInt(newVals_医療(8), False)) Then
                        valListOfList_様式一.Add(newVals_医療)
                    End If

                    newVals_医療 = New List(Of String)
                End If

            Next

            'append subtotolise
            If kbn < 5 Then
                Dim sub総計 As 医療請求様式データ = 医療請求様式データ.get小計(d)
                If sub総計.件数 <> 0 Then
                    newVals_医療.AddRange({
                                                  " ",
                                                  " ",
                                                  "医療保険",
                                                  categolies(0)(kbn),
                                                  " ",
                                                  "小計",
                                                  " ",
                                                  " ",
                                                  sub総計.件数.ToString,
                                                  sub総計.日数.ToString,
                                                  sub総計.金額.ToString,
                                                  " ",
                                                  " ",
                                                  " ",
                                                  " "
                                              })
                    valListOfList_様式一.Add(newVals_医療)
                End If
            End If

            kbn += 1
            newVals_医療 = New List(Of String)
        Next

        ' fn may be empty (see the caller), which gives a file named "_様式一.csv" in seikyuPath.
        Dim csvFullPath As String = seikyuPath & "\" & fn & "_様式一.csv"
        writeCSV(csvFullPath, colList, valListOfList_様式一)
        valListOfList_様式一.Clear()
    End Sub
    ''' <summary>
    ''' 様式二 CSVファイル作成
    ''' </summary>
    Private Sub MakeCsv様式第二(ByVal myData As 医療請求_集計, _
                                          ByVal 対象年月別_医療_csv様式二 As List(Of cデータ_医療_保険請求),
                                          ByVal cate様式二 As String(), _
                                          ByVal seikyuPath As String, _
                                          ByVal colList As List(Of String), _
                                          ByVal fn As String)
        Dim csvFullPath As String = seikyuPath & "\" & fn & "_様式二.csv"
        ' Control break over the sorted records. stHBNO and d hold the key and the latest record
        ' of the group being summed. When the key changes, the previous group is flushed and
        ' cleared, then the current record is added. The last record triggers a final flush that
        ' already includes it. A group is therefore a run of equal keys in sort order.
        Dim d対象データ_様式二 As List(Of cデータ_医療_保険請求) = 医療請求_集計.保険者番号でソート(対象年月別_医療_csv様式二)
        Dim kte = 0
        Dim d As New cデータ_医療_保険請求
        Dim stHBNO = ""
        Dim seihiHBNO = ""
        Dim valListOfList_医療_様式二 As New List(Of List(Of String))
        Dim newVals_医療_様式二 As New List(Of String)


        For Each wd As cデータ_医療_保険請求 In d対象データ_様式二
            ' For "退職者" and "退職者・公" the key drops the first two characters of the insurer number.
            ' It then merges with a 国保 number of the same remainder, but only if the two sit next
            ' to each other after the sort.
            If (0 < InStr(wd.保険種類, "退職者")) Then
                seihiHBNO = Mid(wd.保険者番号, 3)
            Else
                seihiHBNO = wd.保険者番号
            End If

            ' Flushes the group that ended with the previous record. Its insurer name comes from
            ' d, which is that previous record.
            If kte <> 0 AndAlso stHBNO <> seihiHBNO Then
                myData.集計_国保()
                For j As Integer = 0 To cate様式二.Length - 1

                    Select Case j
                        Case 4, 5
                            ' Retiree categories prefix the literal "67" to the key, so key
                            ' "123456" becomes "67123456" on rows j = 4 to 6. The other categories
                            ' use the key unchanged.
                            newVals_医療_様式二.Add("67" & stHBNO)
                        Case 6
                            newVals_医療_様式二.Add("67" & stHBNO)
                        Case Else
                            newVals_医療_様式二.Add(stHBNO)
                    End Select

                    newVals_医療_様式二.Add(d.保険者名)

                    newVals_医療_様式二.Add("医療保険")

                    newVals_医療_様式二.Add(cate様式二(j))
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")

                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).件数.ToString)
                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).日数.ToString)
                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).金額.ToString)
                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).負担金額.ToString)
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")

                    If 0 < ToInt(newVals_医療_様式二(8), False) Then
                        valListOfList_医療_様式二.Add(newVals_医療_様式二)
                    End If

                    newVals_医療_様式二 = New List(Of String)
                Next

                ' One row per slot of myData.公費, with the slot index zero-padded as 法別番号 (7
                ' becomes "07"). These rows never carry the "67" prefix. Empty slots are dropped
                ' by the 件数 test.
                For i2 As Integer = 0 To UBound(myData.公費)

                    Dim houShu2 As String = "0"
                    If 10 > i2 Then
                        houShu2 += i2.ToString
                    Else
                        houShu2 = i2.ToString
                    End If
                    newVals_医療_様式二.Add(stHBNO)

                    newVals_医療_様式二.Add(d.保険者名)

                    newVals_医療_様式二.Add("公費負担")
                    newVals_医療_様式二.Add("公費負担医療")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(houShu2)
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")

                    newVals_医療_様式二.Add(myData.公費(i2).件数.ToString)
                    newVals_医療_様式二.Add(myData.公費(i2).日数.ToString)
                    newVals_医療_様式二.Add(myData.公費(i2).金額.ToString)
                    newVals_医療_様式二.Add(myData.公費(i2).負担金額.ToString)
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")

                    If 0 < ToInt(newVals_医療_様式二(8), False) Then
                        valListOfList_医療_様式二.Add(newVals_医療_様式二)
                    End If

                    newVals_医療_様式二 = New List(Of String)
                Next
                ' Resets the totals so the group starting with wd begins at zero.
                myData.clear_国保()
            End If


            ' The 公費 slot is the integer value of the first two characters of the number, so "21…"
            ' adds to myData.公費(21). The second number is examined only when the first is present.
            If (wd.公費負担者番号(0) <> "") Then 'is matched ...公費負担者番号１
                Dim i As Integer = ToInt(Mid(wd.公費負担者番号(0), 1, 2), False)
                myData.公費(i).add(wd.実日数_公費１, wd.請求金額_公費１, wd.負担金額_公費１)
                If (wd.公費負担者番号(1) <> "") Then 'is matched ...公費負担者番号2
                    i = ToInt(Mid(wd.公費負担者番号(1), 1, 2), False)
                    myData.公費(i).add(wd.実日数_公費２, wd.請求金額_公費２, wd.負担金額_公費２)
                End If
            End If

            ' "国保・公" and "退職者・公" records add to these totals as well as to the 公費 ones; an
            ' unlisted 本人_家族 value adds nothing.
            If (0 < InStr(wd.保険種類, "国保")) Then
                Select Case wd.本人_家族
                    Case "高齢"
                        myData.国保_高齢一般.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
                    Case "高齢７"
                        myData.国保_高齢７割.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
                    Case "本人", "家族"
                        myData.国保_本人家族.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
                    Case "６歳"
                        myData.国保_６歳.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
                End Select
            ElseIf (0 < InStr(wd.保険種類, "退職者")) Then
                Select Case wd.本人_家族
                    Case "本人"
                        myData.退職者_本人.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
                    Case "家族"
                        myData.退職者_家族.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
                    Case "６歳"
                        myData.退職者_６歳.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
                End Select
            End If
            ' kte counts processed records. Comparing it with the list count detects the last
            ' record.
            kte += 1

            ' The final flush uses seihiHBNO and wd's name because wd belongs to the group being
            ' closed. No clear follows here, and the caller's clear_国保 covers that.
            If kte = d対象データ_様式二.Count Then
                myData.集計_国保()
                For j As Integer = 0 To UBound(cate様式二)
                    Select Case j
                        Case 4, 5
                            newVals_医療_様式二.Add("67" & seihiHBNO)
                        Case 6
                            newVals_医療_様式二.Add("67" & seihiHBNO)
                        Case Else
                            newVals_医療_様式二.Add(seihiHBNO)
                    End Select

                    newVals_医療_様式二.Add(wd.保険者名)

                    newVals_医療_様式二.Add("医療保険")

                    newVals_医療_様式二.Add(cate様式二(j))
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")

                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).件数.ToString)
                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).日数.ToString)
                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).金額.ToString)
                    newVals_医療_様式二.Add(myData.データ_国保_保険者別(j).負担金額.ToString)
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    If 0 < ToInt(newVals_医療_様式二(8), False) Then
                        valListOfList_医療_様式二.Add(newVals_医療_様式二)
                    End If

                    newVals_医療_様式二 = New List(Of String)
                Next

                For i2 As Integer = 0 To UBound(myData.公費)

                    Dim houShu2 As String = "0"
                    If 10 > i2 Then
                        houShu2 += i2.ToString
                    Else
                        houShu2 = i2.ToString
                    End If
                    newVals_医療_様式二.Add(seihiHBNO)

                    newVals_医療_様式二.Add(wd.保険者名)

                    newVals_医療_様式二.Add("公費負担")
                    newVals_医療_様式二.Add("公費負担医療")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(houShu2)
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")

                    newVals_医療_様式二.Add(myData.公費(i2).件数.ToString)
                    newVals_医療_様式二.Add(myData.公費(i2).日数.ToString)
                    newVals_医療_様式二.Add(myData.公費(i2).金額.ToString)
                    newVals_医療_様式二.Add(myData.公費(i2).負担金額.ToString)
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    newVals_医療_様式二.Add(" ")
                    If 0 < ToInt(newVals_医療_様式二(8), False) Then
                        valListOfList_医療_様式二.Add(newVals_医療_様式二)
                    End If

                    newVals_医療_様式二 = New List(Of String)
                Next
            Else
                ' Remembers this record's key and the record itself for the next iteration's
                ' comparison and flush.
                stHBNO = seihiHBNO
                d = wd
            End If

        Next
        ' A file is written even when every row was filtered out, leaving a header-only CSV.
        writeCSV(csvFullPath, colList, valListOfList_医療_様式二)
        valListOfList_医療_様式二.Clear()
    End Sub
    ''' <summary>
    ''' 様式三　CSVファイル作成
    ''' </summary>
    Private Sub MakeCsv様式三(ByVal myData As 医療請求_集計, ByVal 対象年月別_医療_csv様式三 As List(Of cデータ_医療_保険請求), _
                                       ByVal cate様式三 As String(), ByVal seikyuPath As String, ByVal colList As List(Of String), ByVal fileName As String)

        ' Follows the same control break as 様式二, keyed by the full 保険者番号 compared with the
        ' previous record d, with no 退職者 trimming. The insurer cells stay blank, so consecutive
        ' groups in the file are told apart only by their order. Each group gives two category
        ' rows plus its non-empty 公費 rows.
        Dim d対象データ_様式三 As List(Of cデータ_医療_保険請求) = 医療請求_集計.保険者番号でソート(対象年月別_医療_csv様式三)
        Dim kte = 0
        Dim d As New cデータ_医療_保険請求
        Dim csvFullPath As String = seikyuPath & "\" & fileName & "_様式三.csv"
        Dim valListOfList_医療_様式三 As New List(Of List(Of String))
        Dim newVals_医療_様式三 As New List(Of String)

        For Each wd As cデータ_医療_保険請求 In d対象データ_様式三
            If kte <> 0 AndAlso d.保険者番号 <> wd.保険者番号 Then
                myData.集計_後期()

                For j As Integer = 0 To UBound(cate様式三)

                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add("医療保険")
                    newVals_医療_様式三.Add(cate様式三(j))
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")


                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).件数.ToString)
                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).日数.ToString)
                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).金額.ToString)
                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).負担金額.ToString)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    If 0 < ToInt(newVals_医療_様式三(8), False) Then
                        valListOfList_医療_様式三.Add(newVals_医療_様式三)
                    End If

                    newVals_医療_様式三 = New List(Of String)
                Next
                For i1 As Integer = 0 To UBound(myData.公費)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add("公費負担")
                    newVals_医療_様式三.Add("公費負担医療")
                    newVals_医療_様式三.Add(" ")
                    ' 法別番号 is the bare index here, for example "5", whereas 様式二 pads it to "05".
                    newVals_医療_様式三.Add(i1.ToString)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(myData.公費(i1).件数.ToString)
                    newVals_医療_様式三.Add(myData.公費(i1).日数.ToString)
                    newVals_医療_様式三.Add(myData.公費(i1).金額.ToString)
                    newVals_医療_様式三.Add(myData.公費(i1).負担金額.ToString)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    If 0 < ToInt(newVals_医療_様式三(8), False) Then
                        valListOfList_医療_様式三.Add(newVals_医療_様式三)
                    End If

                    newVals_医療_様式三 = New List(Of String)
                Next
                ' Resets the 後期 totals before wd's amounts are added for the next group.
                myData.clear_後期()
            End If

            If (wd.公費負担者番号(0) <> "") Then 'is matched ...公費負担者番号１
                Dim i2 As Integer = ToInt(Mid(wd.公費負担者番号(0), 1, 2), False)
                myData.公費(i2).add(wd.実日数_公費１, wd.請求金額_公費１, wd.負担金額_公費１)
                If (wd.公費負担者番号(1) <> "") Then 'is matched ...公費負担者番号2
                    i2 = ToInt(Mid(wd.公費負担者番号(1), 1, 2), False)
                    myData.公費(i2).add(wd.実日数_公費２, wd.請求金額_公費２, wd.負担金額_公費２)
                End If
            End If

            ' Only "高齢" and "高齢７" add to the 後期 totals. Other values still have their 公費 amounts
            ' counted above.
            If (wd.本人_家族 = "高齢") Then
                myData.後期_高齢一般.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
            ElseIf (wd.本人_家族 = "高齢７") Then
                myData.後期_高齢７割.add(wd.実日数_保険, wd.請求金額_保険, wd.様式記載用_負担額)
            End If
            kte += 1

            ' Final flush including wd. Nothing clears the 後期 totals after it.
            If kte = d対象データ_様式三.Count Then
                myData.集計_後期()
                For j As Integer = 0 To UBound(cate様式三)

                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add("医療保険")
                    newVals_医療_様式三.Add(cate様式三(j))
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")


                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).件数.ToString)
                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).日数.ToString)
                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).金額.ToString)
                    newVals_医療_様式三.Add(myData.データ_後期高齢_保険者別(j).負担金額.ToString)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    If 0 < ToInt(newVals_医療_様式三(8), False) Then
                        valListOfList_医療_様式三.Add(newVals_医療_様式三)
                    End If

                    newVals_医療_様式三 = New List(Of String)
                Next
                For i2 As Integer = 0 To UBound(myData.公費)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add("公費負担")
                    newVals_医療_様式三.Add("公費負担医療")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(i2.ToString)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(myData.公費(i2).件数.ToString)
                    newVals_医療_様式三.Add(myData.公費(i2).日数.ToString)
                    newVals_医療_様式三.Add(myData.公費(i2).金額.ToString)
                    newVals_医療_様式三.Add(myData.公費(i2).負担金額.ToString)
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    newVals_医療_様式三.Add(" ")
                    If 0 < ToInt(newVals_医療_様式三(8), False) Then
                        valListOfList_医療_様式三.Add(newVals_医療_様式三)
                    End If

                    newVals_医療_様式三 = New List(Of String)
                Next
            Else
                d = wd
            End If

        Next
        writeCSV(csvFullPath, colList, valListOfList_医療_様式三)
        valListOfList_医療_様式三.Clear()
    End Sub

    ''' <summary>
    ''' 【請求】要望：CSVファイル一括申請 ④様式四
    ''' </summary>
    Private Sub MakeCsv様式四(ByVal wNengetu As Integer, ByVal 対象年月別_医療_csv様式一 As List(Of cデータ_医療_保険請求), ByVal 対象年月別_医療_csv様式二 As List(Of cデータ_医療_保険請求), ByVal 対象年月別_医療_csv様式三 As List(Of cデータ_医療_保険請求), ByVal seikyuPath As String)
        ' 【請求】要望：CSVファイル一括申請
        If wNengetu < 202004 Then
            hideR02年改正時追加フィールド = True
        Else
            hideR02年改正時追加フィールド = False
        End If

        Dim colList As New List(Of String)
        ' The header is the MyPublicFields names minus the filtered ones. The value loop below
        ' applies the same two filters in the same order, so cells line up with headers.
        For Each f As System.Reflection.FieldInfo In cデータ_医療_保険請求.MyPublicFields
            ' 【請求】法改正対応
            If Me.checkH26年改正時追加フィールド(f.Name) Then
                Continue For
            End If
            ' 【請求】要望：CSVファイル一括申請 ④様式四
            If Me.checkR02年改正時追加フィールド(f.Name) Then
                Continue For
            End If

            colList.Add(f.Name)
        Next


        Dim valListOfList_医療 As New List(Of List(Of String))
        Dim newVals_医療 As New List(Of String)

        Dim 明細群 As New List(Of List(Of cデータ_医療_保険請求))
        Dim keyName As String = ""
        明細群.AddRange(New List(Of cデータ_医療_保険請求)() {対象年月別_医療_csv様式一, 対象年月別_医療_csv様式二, 対象年月別_医療_csv様式三})

        ' Lists are processed in the fixed order 様式一, 二, 三, and each non-empty list produces one
        ' file.
        For Each wDataTabels様式 As List(Of cデータ_医療_保険請求) In 明細群

            For Each wc制限付き As cデータ_医療_保険請求 In wDataTabels様式
                With wc制限付き
                    ' keyName and the month come from the list's first record. If that type is
                    ' "公費", the next record's type and month replace them, and so on until a
                    ' non-"公費" type is found.
                    If "" = keyName OrElse "公費" = keyName Then
                        keyName = .保険種類
                        wNengetu = .出力対象年月
                    End If

                    newVals_医療 = New List(Of String)

                    For Each f As System.Reflection.FieldInfo In cデータ_医療_保険請求.MyPublicFields
                        ' 【請求】法改正対応
                        If Me.checkH26年改正時追加フィールド(f.Name) Then
                            Continue For
                        End If
                        ' 【請求】要望：CSVファイル一括申請 ④様式四
                        If Me.checkR02年改正時追加フィールド(f.Name) Then
                            Continue For
                        End If
                        Dim val As String = ""
                        ' A Nothing value stays "". It is quoted below only for String fields and
                        ' left as an empty cell otherwise.
                        If (Nothing IsNot f.GetValue(wc制限付き)) Then

                            val = f.GetValue(wc制限付き).ToString
                            ' Blanks out a value whose text equals that of an unset Date in this
                            ' format.
                            If "0001/01/01 0:00:00" = val Then
                                val = ""
                            End If

                            ' Array elements are joined with "^" and the trailing caret is
                            ' removed: {3,5} gives "3^5^", then "3^5", written in quotes. An empty
                            ' array gives "" in quotes.
                            If (f.FieldType.Name = "Int32[]") Then
                                Dim tmps As Integer() = f.GetValue(wc制限付き)
                                val = ""
                                For Each tmp As Integer In tmps
                                    val &= CStr(tmp) + "^"
                                Next
                                If 1 < Len(val) Then
                                    val = Mid(val, 1, Len(val) - 1)
                                End If

                                val = """" & val & """"
                            ElseIf (f.FieldType.Name = "String[]") Then
                                Dim tmps As String() = f.GetValue(wc制限付き)
                                val = ""
                                For Each tmp As String In tmps
                                    val &= tmp + "^"
                                Next
                                If 1 < Len(val) Then
                                    val = Mid(val, 1, Len(val) - 1)
                                End If

                                val = """" & val & """"
                            End If
                        End If
                        ' Every String field is quoted, including empty ones. Numbers and dates
                        ' are written bare.
                        If f.FieldType.Name = "String" Then
                            val = """" & val & """"
                        End If
                        newVals_医療.Add(val)
                    Next
                    valListOfList_医療.Add(newVals_医療)
                End With
            Next

            ' keyName is still empty only when the list had no records, so empty lists produce no
            ' file.
            If "" <> keyName Then
                Dim wFileName = d日付関係.和暦YM(d日付関係.西暦YM_Int2Date月初(wNengetu), False) + "分_医療保険請求データ_様式四(" + keyName + ")_明細.csv"
                Dim csvFullPath As String = seikyuPath & "\" & wFileName
                writeCSV(csvFullPath, colList, valListOfList_医療)
                keyName = ""
            End If
            ' The list is reused for the next group. writeCSV has already written it, so clearing
            ' here does not affect the file.
            valListOfList_医療.Clear()
        Next
    End Sub

    ''' <summary>
    ''' Header cells are quoted here, but data cells are written as given, with any quoting done by
    ''' the callers. A comma is added only once the line text is non-empty. The single-space blanks
    ''' of the 様式 rows therefore keep every cell separated. Lines are joined with CRLF, split back,
    ''' and written with Encoding.Default, replacing any existing file at the path.
    ''' </summary>
    Private Shared Sub writeCSV(ByVal csvFullPath As String, ByVal colList As List(Of String), ByVal valListOfList As List(Of List(Of String)))

        Dim CSVstr As String = ""
        Dim wVal As String = ""

        'generate col line
        For Each col As String In colList
            If "" <> wVal Then
                wVal &= ","
            End If
            wVal &= """" & col & """"
        Next
        CSVstr &= wVal

        'generate data lines
        For Each vals As List(Of String) In valListOfList
            wVal = ""
            For Each val As String In vals
                If "" <> wVal Then
                    wVal &= ","
                End If
                wVal &= val
            Next
            CSVstr &= vbCrLf & wVal
        Next

        File.WriteAllLines(csvFullPath, Split(CSVstr, vbCrLf),
        Encoding.Default)

    End Sub

    Private Function checkH26年改正時追加フィールド(ByVal name As String) As Boolean
        ' When the flag is False no Return is reached and the function yields the Boolean default,
        ' False. Most names match by substring through InStr, and two match only exactly.
        If (Me.hideH26年改正時追加フィールド) Then
            If (0 < InStr(name, "３人以上")) Then
                Return True
            ElseIf (0 < InStr(name, "精神指示期間")) Then
                Return True
            ElseIf (0 < InStr(name, "精神特別指示")) Then
                Return True
            ElseIf (0 < InStr(name, "精神科複数回訪問加算")) Then
                Return True
            ElseIf (0 < InStr(name, "精神科重症患者早期集中支援管理連携加算")) Then
                Return True
            ElseIf ("訪問した住所" = name) Then
                Return True
            ElseIf ("特記事項７_同一日" = name) Then
                Return True
            ElseIf (0 < InStr(name, "_フィールド")) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function

    ' 【請求】要望：CSVファイル一括申請 ④様式四
    Private Function checkR02年改正時追加フィールド(ByVal name As String) As Boolean
        ' Same pattern: with the flag False the result is False. "枝番" must match exactly, while
        ' the other names match anywhere in the field name.
        If (Me.hideR02年改正時追加フィールド) Then
            If ("枝番" = name) Then
                Return True
            ElseIf (0 < InStr(name, "同一建物")) Then
                Return True
            ElseIf (0 < InStr(name, "情報提供療養費1_")) Then
                Return True
            ElseIf (0 < InStr(name, "情報提供療養費2_")) Then
                Return True
            ElseIf (0 < InStr(name, "情報提供療養費3_")) Then
                Return True
            ElseIf (0 < InStr(name, "GAF")) Then
                Return True
            ElseIf (0 < InStr(name, "訪問日_同一緊急")) Then
                Return True
            ElseIf (0 < InStr(name, "人工肛門膀胱ケア専門看護師")) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
End Class
