' Builds the print cells for the psychiatric visiting-nursing instruction sheet in a fixed
' top-to-bottom order. It lays out the padded disease names, then the 現在の状況 block: condition, a
' five-column drug table, yes/no items, 治療の受け入れ and daily-living items. Next come the block's left
' headings, the optional 治療の目標 and seven numbered 留意事項 items with their 有無 flags. Last are the
' contact, absence, information-exchange and 特記 sections. Each helper call gets the same
' printDataList, RefTop, 印刷可 and i書き込み行. If the drug table needs more rows than Int2ページ目以降行数, it
' warns, discards the list and returns early.
Imports FCLib
Imports FCLib.m印刷処理
Imports FCLib.fc

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
#Region "私的メソッド"
    Private Sub Print精神Shizisyo(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護,
                          ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell),
                          ByRef RefTop As Integer, 印刷種別 As Integer,
                          ByVal iIsヘッダー印刷なし As Boolean, ByVal iIs国書式に合わせる As Boolean)

        ' Pages completed during layout collect here; each gets a header and a page number at the
        ' end.
        Dim 印刷可 As List(Of List(Of c印刷_Cell)) = New List(Of List(Of c印刷_Cell))
        Dim lst印刷すべきデータ2 As List(Of List(Of c複数行)) = New List(Of List(Of c複数行))
        Dim iList印刷すべき複数行 As List(Of c複数行) = New List(Of c複数行)
        Dim oneStrTemp As c複数行 = New c複数行

        Dim MaxCount As Integer = 0
        Dim ary印刷すべき行数(0) As Integer '空の配列を作る

        MaxCount = 0

#Region "定数宣言_主たる傷病名:ここで記事はみ出し印刷調整"

        ' Per-line widths are fixed here. 47 serves the disease names and the contact and absence
        ' sections. 55 serves 治療の目標, the seven items and 特記. 35 serves condition, 治療の受け入れ and
        ' information exchange.
        Dim l_1行当たりの文字数_傷病名 As Integer = 47 'はじめのタイトルでの1行当たりの印刷数
        Dim l_1行当たりの文字数_次行以降 As Integer = 47 '上記を2個目以降の行で印刷する場合の1行当たりの印刷数
        Dim l_1行当たりの文字数_傷病名の次 As Integer = 55  'タイトルの後の場合1行当たりの印刷数
        Dim l_1行当たりの文字数_傷病名の次の次以降 As Integer = 35  'タイトルの後の場合1行当たりの印刷数
#End Region


#Region "主たる傷病名"
        '精神指示書では主たる傷病名は最初の見出しの横幅が短い
        '主たる傷病名の次の行は見出しが省略されるため、通常の表印刷前に印刷してしまう
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行

        oneStrTemp.見出し = MakeSentence("主たる傷病名", 7, vbCrLf, False)
        Dim sText As String = ""
        ' Each of the three names fills a 13-character slot. Empty gives 13 full-width spaces, and
        ' a shorter name is padded with full-width spaces up to 13. A name of 13 or more is kept
        ' whole. Example: a 5-character name gives "（１）", the name, then 8 spaces.
        Dim i枠幅 As Integer = 13
        If String.Empty = 主たる傷病名１ Then
            sText = "（１）" & s文字関係.RepeatString(i枠幅, "　")
        ElseIf i枠幅 > Len(主たる傷病名１) Then
            sText = "（１）" & 主たる傷病名１ &
                s文字関係.RepeatString(i枠幅 - Len(主たる傷病名１), "　")
        Else
            sText = "（１）" & 主たる傷病名１
        End If
        If String.Empty = 主たる傷病名２ Then
            sText = sText & "（２）" & s文字関係.RepeatString(i枠幅, "　")
        ElseIf i枠幅 > Len(主たる傷病名２) Then
            sText = sText & "（２）" & 主たる傷病名２ &
                s文字関係.RepeatString(i枠幅 - Len(主たる傷病名２), "　")
        Else
            sText = sText & "（２）" & 主たる傷病名２
        End If
        If String.Empty = 主たる傷病名３ Then
            sText = sText & "（３）" & s文字関係.RepeatString(i枠幅, "　")
        ElseIf i枠幅 > Len(主たる傷病名３) Then
            sText = sText & "（３）" & 主たる傷病名３ &
                s文字関係.RepeatString(i枠幅 - Len(主たる傷病名３), "　")
        Else
            sText = sText & "（３）" & 主たる傷病名３
        End If
        ' 主たる傷病名他 follows a vbCrLf, so it starts its own line after the three slots; when it is
        ' empty nothing is appended.
        If String.Empty = 主たる傷病名他 Then
            '空行
        Else
            sText = sText & vbCrLf & 主たる傷病名他
        End If

        oneStrTemp.本文 = s文字関係.MakeSentence(sText, l_1行当たりの文字数_傷病名, vbCrLf, False, False)
        ' Heading and body arrays are resized to the same upper bound 行数, so every body line has a
        ' heading slot; slots added by the resize hold Nothing.
        ReDim Preserve oneStrTemp.見出し(oneStrTemp.行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)

        ' Both the local write line and the shared counter start at 0 here. The shared counter
        ' rises by 1 before the 留意事項 title and by 2 before the contact section.
        Dim i書き込み行 As Integer = 0
        Int1ページ目書き込み行 = 0

        m_PrintShizisyoBody1(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, False, 250)
#End Region

        Dim 現在の状況現在の状況 As Integer = 0
        Dim 開始時点 As Integer = 0

#Region "病状・治療  状況"
        開始時点 = RefTop

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence(" 病状・治療  状況", 20, vbCrLf, False)
        ' The condition text wraps at 35 characters and goes to the same helper later used for
        ' 治療の受け入れ.
        oneStrTemp.本文 = MakeSentence(精神_病状_中黒_治療状態, l_1行当たりの文字数_傷病名の次の次以降, vbCrLf, False)
        ReDim Preserve oneStrTemp.見出し(oneStrTemp.行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_Print指示書_現在の状況_病状や病識など(lst印刷すべきデータ2, printWidth, printDataList,
                          印刷可, RefTop, i書き込み行, False)

        現在の状況現在の状況 += (RefTop - 開始時点)
#End Region

#Region "病名告知"
        開始時点 = RefTop

        ' s_Load薬剤 is called with Nothing when the list is missing or empty; the Count check below
        ' reads the list without another Nothing test.
        If Me._pCls薬剤リスト Is Nothing OrElse Me._pCls薬剤リスト.Count < 1 Then
            s_Load薬剤(Nothing)
        End If
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        Dim t印刷開始時点 As Integer = RefTop
        Dim IsFirst As Boolean = False
        ' This counts the table's rows: it starts at 1 for the heading row, and each drug adds the
        ' line count of its tallest column.
        Dim iList印刷すべき複数行行数 As Integer = 1 'もうヘッダは決定
        Dim iList印刷すべき複数行行数最大 As Integer '1行ごとに
        Dim iline As Integer = 0
#Region "薬剤ループ処理"
        Dim c複数行行数 As Integer = 0
        Dim ary複数行の行数(4) As Integer

        ' With no drugs, a placeholder whose p薬剤名 is "dummy" is added so the loop still emits one
        ' row of cells; it is removed after the table prints.
        If _pCls薬剤リスト.Count < 1 Then
            Dim s薬剤 As New cデータ_提供サービス計画書_訪問看護指示書_薬剤(" ", "dummy", " ", " ", " ", " ", Integer.MinValue)
            iList印刷すべき複数行行数 = 1
            _pCls薬剤リスト.Add(s薬剤)
        End If
        ' Each drug yields five cells in fixed order: name, 用量, 用法, 期間, 備考. IsFirst turns True
        ' only after the first drug's 備考 cell, so only the first drug carries the column headings.
        ' Later drugs get one-character blank headings.
        For Each item As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In _pCls薬剤リスト
            oneStrTemp = New c複数行
            If Not IsFirst Then
                oneStrTemp.見出し = MakeSentence("薬剤名", 3, vbCrLf, False)
            Else
                oneStrTemp.見出し = MakeSentence("", 1, vbCrLf, False)
            End If

            oneStrTemp.本文 = MakeSentence(item.p薬剤名, m一行当たりの文字数_薬剤_薬剤名, vbCrLf, False)
            ary複数行の行数(0) = oneStrTemp.行数
            iList印刷すべき複数行.Add(oneStrTemp)

            oneStrTemp = New c複数行
            If Not IsFirst Then
                oneStrTemp.見出し = MakeSentence("用量", 3, vbCrLf, False)
            Else
                oneStrTemp.見出し = MakeSentence("", 1, vbCrLf, False)
            End If

            ' 用量, 用法, 期間 and 備考 pass through DecodeChar before wrapping; the drug name is wrapped
            ' as stored.
            oneStrTemp.本文 = s文字関係.MakeSentence(s文字関係.DecodeChar(item.p用量, True), m一行当たりの文字数_薬剤_用量, vbCrLf, False, False)
            ary複数行の行数(1) = oneStrTemp.行数
            iList印刷すべき複数行.Add(oneStrTemp)

            oneStrTemp = New c複数行
            If Not IsFirst Then
                oneStrTemp.見出し = MakeSentence("用法", 3, vbCrLf, False)
            Else
                oneStrTemp.見出し = MakeSentence("", 1, vbCrLf, False)
            End If

            oneStrTemp.本文 = s文字関係.MakeSentence(s文字関係.DecodeChar(item.p用法, True), m一行当たりの文字数_薬剤_用法, vbCrLf, False, False)
            ary複数行の行数(2) = oneStrTemp.行数
            iList印刷すべき複数行.Add(oneStrTemp)

            oneStrTemp = New c複数行
            If Not IsFirst Then
                oneStrTemp.見出し = MakeSentence("期間", 3, vbCrLf, False)
            Else
                oneStrTemp.見出し = MakeSentence("", 1, vbCrLf, False)
            End If

            oneStrTemp.本文 = s文字関係.MakeSentence(s文字関係.DecodeChar(item.p期間, True), m一行当たりの文字数_薬剤_期間, vbCrLf, False, False)
            ary複数行の行数(3) = oneStrTemp.行数
            iList印刷すべき複数行.Add(oneStrTemp)

            oneStrTemp = New c複数行
            If Not IsFirst Then
                oneStrTemp.見出し = MakeSentence("備考", 3, vbCrLf, False)
                IsFirst = True
            Else
                oneStrTemp.見出し = MakeSentence("", 1, vbCrLf, False)
            End If

            oneStrTemp.本文 = s文字関係.MakeSentence(s文字関係.DecodeChar(item.p備考, True), m一行当たりの文字数_薬剤_備考, vbCrLf, False, False)
            ary複数行の行数(4) = oneStrTemp.行数
            iList印刷すべき複数行.Add(oneStrTemp)
            ' The largest of the five wrapped line counts is written into 行数 of the cells in the
            ' list and added to the row total. Example: a name wrapping to 2 lines with other
            ' columns at 1 raises the total from 1 to 3.
            For Each Current行数 In ary複数行の行数
                If Current行数 > iList印刷すべき複数行行数最大 Then
                    iList印刷すべき複数行行数最大 = Current行数
                End If
            Next
            iline += iList印刷すべき複数行行数最大
            For Each one行 As c複数行 In iList印刷すべき複数行
                one行.行数 = iList印刷すべき複数行行数最大
            Next
            iList印刷すべき複数行行数 = iList印刷すべき複数行行数 + iline
            iline = 0
            iList印刷すべき複数行行数最大 = 0
        Next
#End Region

        lst印刷すべきデータ2.Add(iList印刷すべき複数行)

        ' The total includes the heading row. Example: 43 rows against an Int2ページ目以降行数 of 40 asks
        ' for 3 fewer. The current list is then emptied and dropped from PrintDataListOfList, and
        ' no 指示欄 or headers are added.
        If Int2ページ目以降行数 < iList印刷すべき複数行行数 Then
            MsgBox(
                "行数が多すぎるため、正しく印刷できません" & vbCrLf &
                "指示書No" & kd.計画書番号 & "-" & Me.指示書番号 &
                "の「４.　投薬中の薬剤の用量・用法」の行数を " & (iList印刷すべき複数行行数 - Int2ページ目以降行数).ToString &
                " 行減らしてください。")
            printDataList.Clear()
            PrintDataListOfList.Remove(printDataList)
            Exit Sub
        End If

        Dim iページで使用している行数 As Integer = 0
        ' The table printer gets the row total plus a used-lines counter that starts at 0.
        m_Print指示書_現在の状況_薬剤の用量や用法(lst印刷すべきデータ2, printWidth, printDataList,
                          印刷可, RefTop, i書き込み行,
                          iList印刷すべき複数行行数, iページで使用している行数, False)
        現在の状況現在の状況 += (RefTop - 開始時点)
        ' Only a single item named "dummy" is treated as the placeholder; clearing it leaves the
        ' instance's drug list empty again.
        If _pCls薬剤リスト.Count = 1 AndAlso "dummy" = _pCls薬剤リスト(0).p薬剤名 Then
            _pCls薬剤リスト.Clear()
        End If
        開始時点 = RefTop
#End Region


        '病名告知
        Me.m_Print指示書_現在の状況_ありなし設定項目(printDataList, RefTop, printWidth, m印刷_現在の状況ブロック_見出し横幅,
                                       {" 病名告知"}, {Me.精神_病名告知})

        '治療の受け入れ
#Region "治療の受け入れ"
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence(" 治療の受け入れ", 9, vbCrLf, False)
        oneStrTemp.本文 = MakeSentence(精神_病識, l_1行当たりの文字数_傷病名の次の次以降, vbCrLf, False)
        ReDim Preserve oneStrTemp.見出し(oneStrTemp.行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_Print指示書_現在の状況_病状や病識など(lst印刷すべきデータ2, printWidth, printDataList,
                          印刷可, RefTop, i書き込み行, False)
#End Region


        ' This and the next two calls take printDataList and RefTop directly rather than a c複数行
        ' list.
        m_Print指示書_現在の状況_複数名訪問の必要性(printDataList, RefTop, printWidth, 印刷可, i書き込み行)

        ' Headings and values go in as parallel arrays matched by position, so the two entries
        ' must stay in the same order.
        Me.m_Print指示書_現在の状況_ありなし設定項目(printDataList, RefTop, printWidth, m印刷_現在の状況ブロック_見出し横幅,
                                       {" 短時間訪問の必要性", " 複数回訪問の必要性"},
                                       {Me.精神_短時間訪問の必要性, Me.精神_複数回訪問の必要性})

        m_Print指示書_現在の状況_日常生活自立度(printDataList, RefTop, printWidth, kd, m印刷_現在の状況ブロック_見出し横幅, False)

        現在の状況現在の状況 += (RefTop - 開始時点)

        '左端の見出しや項目別の印刷位置の調整ブロック印刷
        m_Print指示書_現在の状況_左端の見出し_位置決め後印刷(印刷可, printDataList)

#Region "留意事項及び指示事項"


#Region "治療の目標"
        If Not iIs国書式に合わせる Then '国書式に合わせる場合、「治療の目標」は印刷しないが現在の状況に含まれる

            lst印刷すべきデータ2 = New List(Of List(Of c複数行))
            iList印刷すべき複数行 = New List(Of c複数行)
            oneStrTemp = New c複数行
            oneStrTemp.見出し = MakeSentence("治療の目標", 6, vbCrLf, False)
            ' 治療の目標 wraps at 55 characters with 1 as the third argument, the same as the seven
            ' items below.
            oneStrTemp.本文 = 行指定MakeSentence(精神_治療の目標, l_1行当たりの文字数_傷病名の次, 1)
            現在の状況現在の状況 += (oneStrTemp.行数 * 35) + 10
            iList印刷すべき複数行.Add(oneStrTemp)
            lst印刷すべきデータ2.Add(iList印刷すべき複数行)
            m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                                 印刷可, RefTop, i書き込み行, 0, False, False, False)
        End If
#End Region ' 治療の目標


        ' The shared counter reset at the top rises by 1 here, before the 留意事項 title is drawn.
        Int1ページ目書き込み行 += 1
        m_PrintShizisyo留意事項タイトル(printDataList, RefTop, printWidth, "精神訪問看護に関する")

#Region "項目印刷ループ(タイトル付き)"
        ' Each of the seven items passes True and its own 留意事項n_有無 flag as the last two arguments.
        ' Items 1 to 7 pair with flags 1 to 7 in order.
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("　１　生活リズムの確立", 22, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_留意事項_生活習慣, l_1行当たりの文字数_傷病名の次, 1)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, True,
                             Me.留意事項1_有無)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("　２　家事能力、社会技能等の獲得", 22, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_留意事項_生活技術, l_1行当たりの文字数_傷病名の次, 1)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, True,
                             Me.留意事項2_有無)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("　３　対人関係の改善（家族含む）", 22, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_留意事項_対人関係, l_1行当たりの文字数_傷病名の次, 1)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, True,
                             Me.留意事項3_有無)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("　４　社会資源活用の支援", 22, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_留意事項_社会資源, l_1行当たりの文字数_傷病名の次, 1)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, True,
                             Me.留意事項4_有無)
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("　５　薬物療法継続への援助", 22, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_留意事項_薬物療法, l_1行当たりの文字数_傷病名の次, 1)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, True,
                             Me.留意事項5_有無)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("　６　身体合併症の発症・悪化の防止", 22, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_留意事項_身体合併症, l_1行当たりの文字数_傷病名の次, 1)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, True,
                             Me.留意事項6_有無)

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("　７　その他", 22, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_留意事項_その他, l_1行当たりの文字数_傷病名の次, 1)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, False, True,
                             Me.留意事項7_有無)
#End Region

#End Region

        ' The shared counter rises by 2 more before the contact, absence and information-exchange
        ' sections.
        Int1ページ目書き込み行 += 2
        '緊急時の連絡先
#Region "緊急時の連絡先"
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("緊急時の連絡先", 7, vbCrLf, False)
        ' Contact and absence both wrap at 47 characters and pass 250 as the final argument, like
        ' the disease-name section.
        oneStrTemp.本文 = MakeSentence(精神_緊急時の連絡先, l_1行当たりの文字数_傷病名, vbCrLf, False)
        ReDim Preserve oneStrTemp.見出し(oneStrTemp.行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody1(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, False, 250)
#End Region

        '不在時の対応法
#Region "不在時の対応法"
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("不在時の対応法", 7, vbCrLf, False)
        oneStrTemp.本文 = MakeSentence(精神_不在時の対応法, l_1行当たりの文字数_傷病名, vbCrLf, False)
        ReDim Preserve oneStrTemp.見出し(oneStrTemp.行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody1(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, False, 250)
#End Region

        '主治医との情報交換の方法
#Region "主治医との情報交換の方法"

        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("主治医との情報交換の手段", 12, vbCrLf, False)
        ' This section wraps at 35 characters and passes 600 where the contact and absence
        ' sections pass 250.
        oneStrTemp.本文 = MakeSentence(精神_主治医との情報交換の手段, l_1行当たりの文字数_傷病名の次の次以降, vbCrLf, False)
        ReDim Preserve oneStrTemp.見出し(oneStrTemp.行数)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        m_PrintShizisyoBody1(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, False, 600)
#End Region

        '特記すべき留意事項
#Region "特記すべき留意事項"
        lst印刷すべきデータ2 = New List(Of List(Of c複数行))
        iList印刷すべき複数行 = New List(Of c複数行)
        oneStrTemp = New c複数行
        oneStrTemp.見出し = MakeSentence("特記すべき留意事項", 32, vbCrLf, False)
        oneStrTemp.本文 = 行指定MakeSentence(精神_特記すべき留意事項, l_1行当たりの文字数_傷病名の次, 1)
        ReDim Preserve oneStrTemp.本文(oneStrTemp.行数)
        iList印刷すべき複数行.Add(oneStrTemp)
        lst印刷すべきデータ2.Add(iList印刷すべき複数行)
        ' Only this final call passes True as the eighth argument; every earlier
        ' m_PrintShizisyoBody3 call here passes False there.
        m_PrintShizisyoBody3(lst印刷すべきデータ2, printWidth, printDataList,
                             印刷可, RefTop, i書き込み行, 0, True, False, False)
#End Region

        ' Once RefTop reaches 2100, the filled list goes to PrintDataListOfList and 印刷可. A new
        ' list starting at RefTop 200 then receives the 指示欄 and replaces the caller's
        ' printDataList.
        If RefTop >= 2100 Then
            RefTop = 200
            PrintDataListOfList.Add(printDataList)
            印刷可.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
        End If

        PrintShizisyo指示欄(printDataList, RefTop, printWidth, kd)
        ' Stored pages are numbered from 1 in 印刷可 order, and the current list gets the final
        ' number.
        Dim CurPage As Integer = 1
        For Each l印刷 In 印刷可
            PrintHeader(kd, printWidth, l印刷, CurPage, 印刷種別, iIsヘッダー印刷なし)
            CurPage += 1
        Next
        PrintHeader(kd, printWidth, printDataList, CurPage, 印刷種別, iIsヘッダー印刷なし)
    End Sub


#End Region

End Class
