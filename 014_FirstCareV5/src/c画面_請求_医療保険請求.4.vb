' Turns one month's medical insurance claim records into CSV files in the temp folder under the
' executable path: three summary sheets and one detail sheet for each non-empty claim group. The
' shared method first splits the records into three lists by 保険種類. It builds 様式一 from the first
' list through 医療請求_集計.集計_社保, and builds 様式二 and 様式三 by walking insurer-sorted lists with a
' control break on the insurer number. Last, it dumps every public field of each record for 様式四.
' One 医療請求_集計 instance (work) carries the running buckets for all three summaries. Insurer groups
' are written from it and cleared with clear_国保 or clear_後期 between groups. Every summary row has
' the same fifteen cells as the header list and is kept only when its 件数 cell is positive.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports FCLib

Partial Public Class c画面_請求_医療保険請求
    Inherits c画面_基本

    ''' <summary>
    ''' Returns True from both of its return points, so the result never says whether a file was
    ''' written. A Nothing or empty list returns before anything is written. Exceptions from the
    ''' helpers propagate to the caller.
    ''' </summary>
    Private Shared Function _do医療請求CSVデータ作成(ByVal i請求データ As List(Of cデータ_医療_保険請求)) As Boolean
        ' Header captions for the summary sheets, keyed 1 to 15 so the loop below can read them in
        ' key order. Every summary row adds exactly fifteen cells in this order, so index 8 of a
        ' row is 件数, the cell that the keep-row checks read.
        Dim arrItem As New Dictionary(Of Integer, String)
        arrItem.Add(1, "国保_保険者番号")
        arrItem.Add(2, "国保_保険者名")
        arrItem.Add(3, "区分")
        arrItem.Add(4, "保険種類")
        arrItem.Add(5, "公費種類")
        arrItem.Add(6, "法別番号")
        arrItem.Add(7, "法別略称")
        arrItem.Add(8, "種類詳細")
        arrItem.Add(9, "件数")
        arrItem.Add(10, "日数")
        arrItem.Add(11, "金額")
        arrItem.Add(12, "負担金額")
        arrItem.Add(13, "控除額")
        arrItem.Add(14, "精神等各法負担金額")
        arrItem.Add(15, "基本利用料")

        ' Maps 法別 tags to short names. Tags are built as strings from an array index, so
        ' single-digit indices appear zero-padded ("01") and indices above 9 appear as written
        ' ("31", "102"). Only indices whose tag is a key here produce a 様式一 row.
        Dim arrKouhi As New Dictionary(Of String, String)
        arrKouhi.Add("00", "公費併用")
        arrKouhi.Add("01", "政")
        arrKouhi.Add("02", "船")
        arrKouhi.Add("102", "船")
        arrKouhi.Add("03", "日雇")
        arrKouhi.Add("04", "日雇特別")
        arrKouhi.Add("06", "組合")
        arrKouhi.Add("07", "自衛")
        arrKouhi.Add("31", "国家公務員共済")
        arrKouhi.Add("32", "地方公務員共済")
        arrKouhi.Add("33", "警察共済")
        arrKouhi.Add("34", "学校共済")
        arrKouhi.Add("131", "国家公務員共済")
        arrKouhi.Add("132", "地方公務員共済")
        arrKouhi.Add("133", "警察共済")
        arrKouhi.Add("134", "学校共済")
        arrKouhi.Add("63", "退職(特定健保)")
        arrKouhi.Add("72", "退職(国家公務員)")
        arrKouhi.Add("73", "退職(地方公務員)")
        arrKouhi.Add("74", "退職(警察)")
        arrKouhi.Add("75", "退職(学校)")

        ' Row captions for each sheet. strKouhiName1 lines up position for position with the eight
        ' arrays added to printData. strKouhiName2 lines up with indices 0 to 6 of データ_国保_保険者別,
        ' and strKouhiName3 with the two 後期 entries.
        Dim strKouhiName1 As String() = {"医保(70以上一般・低所得)", "医保(70以上7割)", "医保(本人)", "医保(家族)", "医保(六歳)", _
                             "公費と医保の併用", "公費と公費の併用", "公費単独"}
        Dim strKouhiName2 As String() = {"一般被保険者(70以上一般・低所得)", "一般被保険者(70以上7割)", "一般被保険者", "一般被保険者(六歳)", "退職者(本人)", _
                            "退職者(被扶養者)", "退職者(六歳)"}
        Dim strKouhiName3 As String() = {"後期高齢9割", "後期高齢7割"}
        Dim strKouhiName As String()() = {strKouhiName1, strKouhiName2, strKouhiName3}

        Dim outPath As String = FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m医療_請求Tempフォルダ名)
        If i請求データ Is Nothing OrElse i請求データ.Count = 0 Then
            Return True
        End If

        '=========================================================================================================
        '上下二段になる項目名設定
        Dim setTag As List(Of String) = New List(Of String)
        ' arrItem.Item(i) is a key lookup, so the keys must run 1 to 15 without gaps or the loop
        ' throws.
        For i As Integer = 1 To arrItem.Count
            setTag.Add(arrItem.Item(i))
        Next

        '=========================================================================================================
        'リストBOXの退職者・国保が混在した表示項目を 国保・退職者に分けます
        Dim fileData As New List(Of List(Of String))
        Dim listItem As New List(Of String)
        Dim csvPath As String = ""

        Dim pageName As String = ""
        Dim TempPath As String = ""

        ' kokuho feeds 様式一 together with the 社保 rows. taisyoku holds the 国保 and 退職者 rows for 様式二,
        ' and kouki holds the 後期 rows for 様式三.
        Dim kokuho As New List(Of cデータ_医療_保険請求)
        Dim taisyoku As New List(Of cデータ_医療_保険請求)
        Dim kouki As New List(Of cデータ_医療_保険請求)

        ' Takes the year-month of the first record whose 出力対象年月 is non-zero. If it stays zero,
        ' csvPath stays empty and the summary file names get no date prefix.
        Dim outDate As Integer = 0

        Dim work As 医療請求_集計

        For Each item As cデータ_医療_保険請求 In i請求データ
            With item
                If 0 = outDate Then
                    outDate = .出力対象年月
                End If
                ' Routing matches the exact 保険種類 text. Any value not listed, including an empty
                ' one, falls to Case Else and joins the 社保 rows for 様式一.
                Select Case .保険種類
                    Case "社保", "社保・公"
                        kokuho.Add(item)
                    Case "国保", "国保・公", "退職者", "退職者・公"
                        taisyoku.Add(item)
                    Case "後期", "後期・公"
                        kouki.Add(item)
                    Case Else
                        kokuho.Add(item)
                End Select
            End With
        Next

        If 0 < outDate Then
            ' The prefix is the Japanese-calendar year-month text of outDate, then "分_", then
            ' m医療_請求CSVファイル名. Each summary writer then appends its own "_様式N.csv" suffix.
            csvPath = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(outDate), False) + "分_" + m医療_請求CSVファイル名
        End If


        '=========================================================================================================
        '➤集計項目>国保_公費単独　　基本,公費,国保（区分 Grid項目名)
        Dim col As Integer = 0
        ' work is created before the If, so the 様式二 and 様式三 sections can use it even when the
        ' kokuho list is empty.
        work = New 医療請求_集計
        If Not kokuho.Count = 0 Then
            ' 集計_社保 runs before the arrays below are read from work.
            work.集計_社保(kokuho)

            ' Each entry is an array indexed by 法別 number. The order fixes col, which picks the
            ' caption from strKouhiName1. It also decides, through col < 5, whether the block is
            ' one of the five 医保 blocks that get a 法別略称 and a subtotal.
            Dim printData As New List(Of 医療請求様式データ())
            printData.Add(work.医保_高齢一般) '1
            printData.Add(work.医保_高齢七割) '2
            printData.Add(work.医保_本人)
            printData.Add(work.医保_家族)
            printData.Add(work.医保_六歳) '5
            printData.Add(work.公費と医保)
            printData.Add(work.公費と公費)
            printData.Add(work.公費単独)

            Dim KouhiTag As String
            For Each data As 医療請求様式データ() In printData
                For i As Integer = 0 To data.Length - 1
                    ' Builds the tag from the index. For example, i = 2 gives "02" and i = 102
                    ' gives "102". i = 5 gives "05", which is not a key in arrKouhi, so that slot
                    ' is skipped.
                    KouhiTag = "0"
                    If 10 > i Then
                        KouhiTag += i.ToString
                    Else
                        KouhiTag = i.ToString
                    End If
                    If arrKouhi.ContainsKey(KouhiTag.ToString) Then
                        listItem.Add(" ")
                        listItem.Add(" ")

                        ' Only arrays longer than 100 slots label their rows 医療保険. Slot 0 is
                        ' labelled 公費負担 in every array.
                        If data.Length > 100 AndAlso Not 0 = i Then
                            listItem.Add("医療保険")
                        Else
                            listItem.Add("公費負担")
                        End If
                        listItem.Add(strKouhiName(0)(col))
                        ' In the first five blocks the 公費種類 cell is blank except in slot 0. Blocks
                        ' from col 5 on repeat the caption there, and they leave 法別略称 blank.
                        If 5 > col AndAlso Not 0 = i Then
                            listItem.Add(" ")
                        Else
                            listItem.Add(strKouhiName(0)(col))
                        End If
                        listItem.Add(KouhiTag)
                        If 5 > col Then
                            listItem.Add(arrKouhi(KouhiTag))
                        Else
                            listItem.Add(" ")
                        End If
                        ' 種類詳細 marks slot 102 and slots 131 to 134, which are the 100-offset tags
                        ' kept in arrKouhi alongside the two-digit ones.
                        If 102 = i Then
                            listItem.Add("1.職上")
                        ElseIf 131 <= i AndAlso 134 >= i Then
                            listItem.Add("2.下３")
                        Else
                            listItem.Add(" ")
                        End If

                        listItem.Add(data(i).件数.ToString)
                        listItem.Add(data(i).日数.ToString)
                        listItem.Add(data(i).金額.ToString)
                        listItem.Add(data(i).負担金額.ToString)
                        listItem.Add(" ")
                        listItem.Add(" ")
                        listItem.Add(" ")

                        ' Keeps the row only when the 件数 cell converts to a positive number, so
                        ' empty slots produce no line. A fresh list follows either way, because
                        ' fileData holds a reference to the added list, not a copy.
                        If 0 < fc.ToInt(listItem(8), False) Then
                            fileData.Add(listItem)
                        End If
                        listItem = New List(Of String)
                    End If
                Next

                If 5 > col Then
                    '小計追加
                    Dim subTotal = 医療請求様式データ.get小計(data)
                    If Not subTotal.件数 = 0 Then
                        listItem.AddRange({" ", " ", "医療保険", strKouhiName(0)(col), " ", "小計", " ", " ", subTotal.件数.ToString, subTotal.日数.ToString, subTotal.金額.ToString, " ", " ", " ", " "})
                        fileData.Add(listItem)
                    End If
                End If

                ' col advances once per block whether or not anything was written, so it stays
                ' aligned with strKouhiName1.
                col += 1
                listItem = New List(Of String)
            Next

            TempPath = outPath + "\" + csvPath + "_様式一.csv"
            ' Writes 様式一 under the fifteen captions, then empties fileData so the next sheet
            ' starts with no rows.
            writeCSV(TempPath, setTag, fileData)
            fileData.Clear()
        End If

        '=================================================================================================================
        '➤集計項目>国保_公費併用　－国保(高齢一般,高齢7割,退職本人,退職家族),公費 (国保・退職 Grid項目名)
        If Not taisyoku.Count = 0 Then
            Dim sum_AI As List(Of cデータ_医療_保険請求)
            ' The break logic below compares each row with the previous one, so the rows of one
            ' insurer must be adjacent in the list returned here.
            sum_AI = 医療請求_集計.保険者番号でソート(taisyoku)

            Dim i As Integer = 0
            ' bk holds the previous row. Its 保険者番号 and 保険者名 label the group being written when the
            ' key changes.
            Dim bk As New cデータ_医療_保険請求
            Dim bunInfoStr As String = ""
            Dim workStr As String = ""
            listItem = New List(Of String)
            Dim yoin As String
            Dim KouhiTag As String

            For Each item As cデータ_医療_保険請求 In sum_AI               '明細行単位で処理する。
                With item
                    '医保区分
                    If 0 < InStr(item.保険種類, "退職者") Then
                        ' This branch applies when 保険種類 contains "退職者", so a "退職者・公" row
                        ' is stripped as well. The stripped number becomes the grouping key.
                        workStr = Mid(item.保険者番号, 3)   '国保連では退職の時先頭2文字を付加しているから外す
                    Else
                        workStr = item.保険者番号
                    End If

                    ' On a key change, the totals gathered so far belong to the previous insurer
                    ' and are written before the current row is added. Trace for keys A, A, B: the
                    ' first two rows add to A. The third row sees B, writes A's totals labelled
                    ' from bk, and adds itself to B. Because it is also the last row, it then
                    ' writes B labelled from itself.
                    If Not i = 0 Then
                        If Not bunInfoStr = workStr Then
                            'CSV出力
                            work.集計_国保()
                            For df_index = 0 To strKouhiName2.Length - 1
                                ' Indices 4 to 6 are the three 退職者 captions in strKouhiName2.
                                ' Their rows get "67" written in front of the insurer number.
                                If 4 = df_index OrElse 5 = df_index OrElse 6 = df_index Then
                                    yoin = "67"
                                    yoin += bk.保険者番号
                                    listItem.Add(yoin) '>保険者番号
                                Else
                                    listItem.Add(bk.保険者番号) '>保険者番号
                                End If
                                listItem.Add(bk.保険者名) '>保険者名
                                listItem.Add("医療保険") '>区分
                                listItem.Add(strKouhiName2(df_index)) '>保険種類
                                listItem.Add(" ") '>公費種類
                                listItem.Add(" ") '>法別番号
                                listItem.Add(" ") '>法別略称
                                listItem.Add(" ") '>種類詳細
                                listItem.Add(work.データ_国保_保険者別(df_index).件数.ToString) '>件数
                                listItem.Add(work.データ_国保_保険者別(df_index).日数.ToString) '>日数
                                listItem.Add(work.データ_国保_保険者別(df_index).金額.ToString) '>金額
                                listItem.Add(work.データ_国保_保険者別(df_index).負担金額.ToString) '>負担金額
                                listItem.Add(" ") '>控除額
                                listItem.Add(" ") '>精神等各法負担金額
                                listItem.Add(" ") '>基本利用料

                                If 0 < fc.ToInt(listItem(8), False) Then
                                    fileData.Add(listItem)
                                End If
                                listItem = New List(Of String)
                            Next

                            '公費追加
                            For df_Index = 0 To UBound(work.公費)
                                KouhiTag = "0"
                                If 10 > df_Index Then
                                    KouhiTag += df_Index.ToString
                                Else
                                    KouhiTag = df_Index.ToString
                                End If

                                If df_Index = 4 OrElse df_Index = 5 OrElse df_Index = 6 Then
                                    yoin = "67"
                                    yoin += bk.保険者番号
                                    listItem.Add(yoin) '>保険者番号
                                Else
                                    listItem.Add(bk.保険者番号) '>保険者番号
                                End If
                                listItem.Add(bk.保険者名) '>保険者名
                                listItem.Add("公費負担") '>区分
                                listItem.Add("公費負担医療") '>保険種類
                                listItem.Add(" ") '>公費種類
                                listItem.Add(KouhiTag) '>法別番号
                                listItem.Add(" ") '>法別略称
                                listItem.Add(" ") '>種類詳細

                                listItem.Add(work.公費(df_Index).件数.ToString) '>件数
                                listItem.Add(work.公費(df_Index).日数.ToString) '>日数
                                listItem.Add(work.公費(df_Index).金額.ToString) '>金額
                                listItem.Add(work.公費(df_Index).負担金額.ToString) '>負担金額
                                listItem.Add(" ") '>控除額
                                listItem.Add(" ") '>精神等各法負担金額
                                listItem.Add(" ") '>基本利用料

                                If 0 < fc.ToInt(listItem(8), False) Then
                                    fileData.Add(listItem)
                                End If
                                listItem = New List(Of String)
                            Next
                            work.clear_国保()
                        End If
                    End If

                    '公費
                    If Not item.公費負担者番号(0) = "" Then
                        ' The slot is the first two characters of 公費負担者番号 read as a number, so a
                        ' number starting "21" adds to work.公費(21). The second 公費 is checked only
                        ' when the first is present, and it uses the _公費２ amounts.
                        Dim workNum As Integer = fc.ToInt(Mid(item.公費負担者番号(0), 1, 2), False)
                        work.公費(workNum).add(item.実日数_公費１, item.請求金額_公費１, item.負担金額_公費１)

                        If Not item.公費負担者番号(1) = "" Then
                            workNum = fc.ToInt(Mid(item.公費負担者番号(1), 1, 2), False)
                            work.公費(workNum).add(item.実日数_公費２, item.請求金額_公費２, item.負担金額_公費２)
                        End If
                    End If

                    '国保-------------------------------------------------
                    If 0 < InStr(item.保険種類, "国保") Then
                        ' Reached when 保険種類 contains "国保", so "国保・公" rows add to the
                        ' 公費 slots and to these buckets. 本人 and 家族 share one bucket, and any other
                        ' 本人_家族 value is ignored.
                        Select Case item.本人_家族
                            Case "高齢"
                                work.国保_高齢一般.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                            Case "高齢７"
                                work.国保_高齢７割.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                            Case "本人", "家族"
                                work.国保_本人家族.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                            Case "６歳"
                                work.国保_６歳.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                        End Select
                        '************************************************************************************************
                        '退職
                        '************************************************************************************************
                    ElseIf 0 < InStr(item.保険種類, "退職者") Then
                        Select Case item.本人_家族
                            Case "本人"
                                work.退職者_本人.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                            Case "家族"
                                work.退職者_家族.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                            Case "６歳"
                                work.退職者_６歳.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                        End Select
                    End If

                    ' i is incremented before the check, so i = sum_AI.Count marks the row just
                    ' processed as the last. That row's group is written here because no later row
                    ' will trigger the break.
                    i += 1
                    '最終行
                    If i = sum_AI.Count Then
                        ' Uses the same layout as the break flush, but most labels come from the
                        ' current row instead of bk.
                        work.集計_国保()
                        For df_index = 0 To UBound(strKouhiName2)
                            If df_index = 4 OrElse df_index = 5 OrElse df_index = 6 Then
                                yoin = "67"
                                yoin += .保険者番号
                                listItem.Add(yoin) '>保険者番号
                            Else
                                listItem.Add(.保険者番号) '>保険者番号
                            End If
                            listItem.Add(.保険者名) '>保険者名
                            listItem.Add("医療保険") '>区分
                            listItem.Add(strKouhiName2(df_index)) '>保険種類
                            listItem.Add(" ") '>公費種類
                            listItem.Add(" ") '>法別番号
                            listItem.Add(" ") '>法別略称
                            listItem.Add(" ") '>種類詳細
                            listItem.Add(work.データ_国保_保険者別(df_index).件数.ToString) '>件数
                            listItem.Add(work.データ_国保_保険者別(df_index).日数.ToString) '>日数
                            listItem.Add(work.データ_国保_保険者別(df_index).金額.ToString) '>金額
                            listItem.Add(work.データ_国保_保険者別(df_index).負担金額.ToString) '>負担金額
                            listItem.Add(" ") '>控除額
                            listItem.Add(" ") '>精神等各法負担金額
                            listItem.Add(" ") '>基本利用料

                            If 0 < fc.ToInt(listItem(8), False) Then
                                fileData.Add(listItem)
                            End If
                            listItem = New List(Of String)
                        Next

                        '公費追加
                        For df_Index = 0 To UBound(work.公費)
                            KouhiTag = "0"
                            If 10 > df_Index Then
                                KouhiTag += df_Index.ToString
                            Else
                                KouhiTag = df_Index.ToString
                            End If

                            If df_Index = 4 OrElse df_Index = 5 OrElse df_Index = 6 Then
                                yoin = "67"
                                yoin += bk.保険者番号
                                listItem.Add(yoin) '>保険者番号
                            Else
                                listItem.Add(.保険者番号) '>保険者番号
                            End If
                            listItem.Add(.保険者名) '>保険者名
                            listItem.Add("公費負担") '>区分
                            listItem.Add("公費負担医療") '>保険種類
                            listItem.Add(" ") '>公費種類
                            listItem.Add(KouhiTag) '>法別番号
                            listItem.Add(" ") '>法別略称
                            listItem.Add(" ") '>種類詳細

                            listItem.Add(work.公費(df_Index).件数.ToString) '>件数
                            listItem.Add(work.公費(df_Index).日数.ToString) '>日数
                            listItem.Add(work.公費(df_Index).金額.ToString) '>金額
                            listItem.Add(work.公費(df_Index).負担金額.ToString) '>負担金額
                            listItem.Add(" ") '>控除額
                            listItem.Add(" ") '>精神等各法負担金額
                            listItem.Add(" ") '>基本利用料

                            If 0 < fc.ToInt(listItem(8), False) Then
                                fileData.Add(listItem)
                            End If
                            listItem = New List(Of String)
                        Next
                        work.clear_国保()
                    Else
                        ' Each non-final row becomes the reference for the next comparison. The
                        ' last row never updates bk because its group has already been written.
                        bunInfoStr = workStr
                        bk = item
                    End If
                End With
            Next

            ' 様式二 ends up with, for each insurer, up to seven insurance rows and one row per 公費
            ' slot with a positive 件数.
            TempPath = outPath + "\" + csvPath + "_様式二.csv"
            writeCSV(TempPath, setTag, fileData)
            fileData.Clear()
        End If

        '=================================================================================================================
        '➤集計項目>後期　－後期高齢(後期・公費),公費,国保（区分 Grid項目名)
        If Not kouki.Count = 0 Then
            Dim sum_AI As List(Of cデータ_医療_保険請求)
            ' Walks the rows with the same control break as 様式二, but the key is the raw 保険者番号 and
            ' the insurer cells are left blank.
            sum_AI = 医療請求_集計.保険者番号でソート(kouki)

            Dim i As Integer = 0
            Dim bk As New cデータ_医療_保険請求
            listItem = New List(Of String)

            For Each item As cデータ_医療_保険請求 In sum_AI               '明細行単位で処理する。
                With item
                    '保険者番号 前行とブレークか判定
                    If Not i = 0 Then
                        If Not bk.保険者番号 = .保険者番号 Then
                            '***********************************************************************
                            'CSV出力
                            '後期_保険者別
                            work.集計_後期()
                            For df_index = 0 To UBound(strKouhiName3)
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add("医療保険")
                                listItem.Add(strKouhiName3(df_index))
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add(work.データ_後期高齢_保険者別(df_index).件数.ToString)
                                listItem.Add(work.データ_後期高齢_保険者別(df_index).日数.ToString)
                                listItem.Add(work.データ_後期高齢_保険者別(df_index).金額.ToString)
                                listItem.Add(work.データ_後期高齢_保険者別(df_index).負担金額.ToString)
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add(" ")

                                If 0 < fc.ToInt(listItem(8), False) Then
                                    fileData.Add(listItem)
                                End If
                                listItem = New List(Of String)
                            Next

                            ' 法別番号 here is the bare slot index, so slot 7 gives "7" instead of the
                            ' zero-padded tag used in 様式二.
                            For df_Index = 0 To UBound(work.公費)
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add("公費負担")
                                listItem.Add("公費負担医療")
                                listItem.Add(" ")
                                listItem.Add(df_Index.ToString)
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add(work.公費(df_Index).件数.ToString)
                                listItem.Add(work.公費(df_Index).日数.ToString)
                                listItem.Add(work.公費(df_Index).金額.ToString)
                                listItem.Add(work.公費(df_Index).負担金額.ToString)
                                listItem.Add(" ")
                                listItem.Add(" ")
                                listItem.Add(" ")
                                If 0 < fc.ToInt(listItem(8), False) Then
                                    fileData.Add(listItem)
                                End If
                                listItem = New List(Of String)
                            Next
                            work.clear_後期()
                        End If
                    End If

                    '公費
                    If Not item.公費負担者番号(0) = "" Then
                        Dim workNum As Integer = fc.ToInt(Mid(item.公費負担者番号(0), 1, 2), False)
                        work.公費(workNum).add(item.実日数_公費１, item.請求金額_公費１, item.負担金額_公費１)

                        If Not item.公費負担者番号(1) = "" Then
                            workNum = fc.ToInt(Mid(item.公費負担者番号(1), 1, 2), False)
                            work.公費(workNum).add(item.実日数_公費２, item.請求金額_公費２, item.負担金額_公費２)
                        End If
                    End If

                    '後期-------------------------------------------------
                    If .本人_家族 = "高齢" Then
                        work.後期_高齢一般.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                    ElseIf .本人_家族 = "高齢７" Then
                        work.後期_高齢７割.add(item.実日数_保険, item.請求金額_保険, item.様式記載用_負担額)
                    End If

                    i += 1
                    '最終行
                    If i = sum_AI.Count Then

                        '後期_保険者別
                        work.集計_後期()
                        For df_index = 0 To UBound(strKouhiName3)
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add("医療保険")
                            listItem.Add(strKouhiName3(df_index))
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add(work.データ_後期高齢_保険者別(df_index).件数.ToString)
                            listItem.Add(work.データ_後期高齢_保険者別(df_index).日数.ToString)
                            listItem.Add(work.データ_後期高齢_保険者別(df_index).金額.ToString)
                            listItem.Add(work.データ_後期高齢_保険者別(df_index).負担金額.ToString)
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add(" ")

                            If 0 < fc.ToInt(listItem(8), False) Then
                                fileData.Add(listItem)
                            End If
                            listItem = New List(Of String)
                        Next

                        For df_Index = 0 To UBound(work.公費)
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add("公費負担")
                            listItem.Add("公費負担医療")
                            listItem.Add(" ")
                            listItem.Add(df_Index.ToString)
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add(work.公費(df_Index).件数.ToString)
                            listItem.Add(work.公費(df_Index).日数.ToString)
                            listItem.Add(work.公費(df_Index).金額.ToString)
                            listItem.Add(work.公費(df_Index).負担金額.ToString)
                            listItem.Add(" ")
                            listItem.Add(" ")
                            listItem.Add(" ")
                            If 0 < fc.ToInt(listItem(8), False) Then
                                fileData.Add(listItem)
                            End If
                            listItem = New List(Of String)
                        Next

                    Else
                        bk = item
                    End If
                End With
            Next

            TempPath = outPath + "\" + csvPath + "_様式三.csv"
            writeCSV(TempPath, setTag, fileData)
            fileData.Clear()
        End If

        '=================================================================================================================
        'CSV出力 明細
        setTag.Clear()
        For Each pi As FieldInfo In cデータ_医療_保険請求.MyPublicFields
            setTag.Add(pi.Name)
        Next
        listItem = New List(Of String)
        fileData.Clear()

        pageName = ""
        Dim meisaiData As New List(Of List(Of cデータ_医療_保険請求))

        ' Detail files follow the three lists in the order kokuho, taisyoku, kouki, with one file
        ' per list that yields a name.
        meisaiData.AddRange({kokuho, taisyoku, kouki})
        For Each strData In meisaiData
            For Each InData As cデータ_医療_保険請求 In strData
                With InData
                    ' The file for a list is named after its first row's 保険種類. While pageName is
                    ' still empty or equals "公費", a later row replaces it, and outDate follows
                    ' that row.
                    If "" = pageName OrElse "公費" = pageName Then
                        pageName = .保険種類
                        outDate = .出力対象年月
                    End If

                    listItem = New List(Of String)
                    For Each pi As FieldInfo In cデータ_医療_保険請求.MyPublicFields
                        Dim strpi As String = ""
                        ' A Nothing value ends as an empty cell, which is quoted if the field is a
                        ' String. A value whose text equals the default DateTime text "0001/01/01
                        ' 0:00:00" is blanked. The match is on text, so it depends on the current
                        ' culture's date format.
                        If Not pi.GetValue(InData) Is Nothing Then
                            strpi = pi.GetValue(InData).ToString
                            If "0001/01/01 0:00:00" = strpi Then
                                strpi = ""
                            End If

                            ' Arrays are joined with "^" and quoted. For {3, 5} the loop builds
                            ' "3^5^", the trailing "^" is cut, and the cell is "3^5" in quotes. An
                            ' empty array gives an empty quoted cell.
                            If "Int32[]" = pi.FieldType.Name Then
                                ' Option Strict Off allows the Object from GetValue to be assigned
                                ' to Integer() here, and to String() below, without a cast.
                                Dim ints() As Integer = pi.GetValue(InData)
                                strpi = ""
                                For Each ii As Integer In ints
                                    strpi += ii & "^"
                                Next
                                If 1 < Len(strpi) Then
                                    strpi = Mid(strpi, 1, Len(strpi) - 1)
                                End If
                                strpi = """" & strpi & """"
                            ElseIf "String[]" = pi.FieldType.Name Then
                                Dim strs() As String = pi.GetValue(InData)
                                strpi = ""
                                For Each ii As String In strs
                                    strpi += ii & "^"
                                Next
                                If 1 < Len(strpi) Then
                                    strpi = Mid(strpi, 1, Len(strpi) - 1)
                                End If
                                strpi = """" & strpi & """"
                            End If
                        End If
                        ' String fields are quoted after the checks above. The check uses the
                        ' field type name, so a Nothing string still gives a quoted empty cell.
                        If "String" = pi.FieldType.Name Then
                            strpi = """" & strpi & """"
                        End If
                        listItem.Add(strpi)
                    Next
                    fileData.Add(listItem)

                End With
            Next

            ' A list whose rows never set pageName writes no file, and its rows are discarded.
            ' This covers an empty list or one whose 保険種類 values are all blank.
            If "" = pageName Then
                fileData.Clear()
                Continue For
            End If

            ' The date prefix comes from the outDate set by this list's naming row, so a detail
            ' file can carry a different year-month from the summaries.
            csvPath = fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(outDate), False) + "分_" + m医療_請求CSVファイル名
            csvPath += "_様式四(" + pageName + ")_明細.csv"

            TempPath = outPath + "\" + csvPath
            writeCSV(TempPath, setTag, fileData)
            fileData.Clear()
            ' Reset so the next list picks up its own name and date.
            pageName = ""
        Next

        Return True
    End Function

End Class
