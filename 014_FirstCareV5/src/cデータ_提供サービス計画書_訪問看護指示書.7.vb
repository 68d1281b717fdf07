' Builds the print cells for one home-visit nursing instruction form: special and psychiatric
' instruction types go to their own routines, and every other type gets the standard layout built
' here. PrintShizisyo fills heading and body line arrays for each section and passes them to
' shared m_Print… helpers. Those helpers advance RefTop and the line counter by reference, so the
' sections must be drawn in this top-to-bottom order. Cells go into printDataList, and each
' finished page is also collected in InfoList so a numbered header can be stamped on every page at
' the end. The shared field Int1ページ目書き込み行 is reset at the start and moved forward between
' sections.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FirstCareV5.m印刷処理

Partial Public Class cデータ_提供サービス計画書_訪問看護指示書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降

    ''' <summary>
    ''' printDataList is passed by reference because it is cleared when the drug list is too long,
    ''' and replaced with a fresh list when the last section forces a new page. RefTop carries the
    ''' running vertical position into and out of every helper call. kd supplies the plan number and
    ''' is passed on to the fixed-row, circle and header routines.
    ''' </summary>
    Public Sub PrintShizisyo(kd As cデータ_提供サービス計画書_基本情報_訪問看護, printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                             印刷種別 As Integer, iIsヘッダー印刷なし As Boolean, iIs国書式に合わせる As Boolean)

        '特別指示書は新しい様式
        If _m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.特別指示書 Then
            ' These two instruction types return here and never reach the standard layout below,
            ' so the widths set later do not apply to them.
            Print特別Shizisyo(kd, printWidth, printDataList, RefTop, 印刷種別, iIsヘッダー印刷なし)
            Exit Sub
        End If

        If _m指示書区分 = My訪問看護指示期間.en訪問看護指示書区分.精神指示書 Then
            Print精神Shizisyo(kd, printWidth, printDataList, RefTop, 印刷種別, iIsヘッダー印刷なし, iIs国書式に合わせる)
            Exit Sub
        End If


        ' This width is shared by every section on page two that uses 行指定MakeSentence: the notes,
        ' the IV instruction and the special notes.
        Const i1Row留意事項_リハビリ_文字数 As Integer = 55
        Dim i1Row在宅患者点滴指示_文字数 As Integer = 35

        Dim i1Row緊急時の連絡先_文字数 As Integer = 10
        Dim i1Row不在時の対応法_文字数 As Integer = 6
        Dim i1Row特記すべき留意事項_文字数 As Integer = 6
        Dim i1Row他のステーションへの指示_文字数 As Integer = 9
        Dim i1Row介護事業所への指示_文字数 As Integer = 14

        i1Row在宅患者点滴指示_文字数 = 35
        i1Row他のステーションへの指示_文字数 = 7
        i1Row介護事業所への指示_文字数 = 7



        Dim InfoList As New List(Of List(Of c印刷_Cell))
        Dim WriteInfoList As New List(Of List(Of m印刷処理.c複数行))

        Dim w1row As New List(Of m印刷処理.c複数行)
        Dim wInfo As New m印刷処理.c複数行
        Dim iInt複数行最大行数 As Integer = 0
        Dim i行 As Integer


        '--------------------------------------------------------------------------

        Dim iInt次行数 As Integer() = New Integer(0) {}
        iInt複数行最大行数 = 0

        i行 = 0
        ' This shared row counter is reset for each call because later page-break logic and the
        ' section increments at the page-two steps depend on it starting from zero.
        Int1ページ目書き込み行 = 0

        Dim blnパージ As Boolean
        Dim i各項目_開始行数 As Integer

        '--- 主たる傷病名 -----------------------------------------------------------------
        w1row = New List(Of m印刷処理.c複数行)
        wInfo = New m印刷処理.c複数行
        wInfo.見出し = m印刷処理.MakeSentence("主たる傷病名", 7)

        Dim TT As String = ""

        '3行にする場合
        Dim i文字列長さ As Integer = 11

        ' Each of the three diagnosis slots is padded to 11 characters with full-width spaces so
        ' the numbered markers keep their spacing. For example, a 4-character name gets 7 spaces
        ' appended, and an empty slot becomes 11 spaces. A name of 11 or more characters is
        ' appended as is.
        If "" = 主たる傷病名１ Then
            TT = "（１）" & fc.s文字関係.RepeatString(i文字列長さ, "　")
        Else
            If i文字列長さ > Len(主たる傷病名１) Then
                '文字列で行が足りなかったら 空白をいれる 
                TT = "（１）" & 主たる傷病名１ & fc.s文字関係.RepeatString(i文字列長さ - Len(主たる傷病名１), "　")
            Else
                TT = "（１）" & 主たる傷病名１
            End If
        End If

        If "" = 主たる傷病名２ Then
            TT &= "（２）" & fc.s文字関係.RepeatString(i文字列長さ, "　")
        Else
            If i文字列長さ > Len(主たる傷病名２) Then
                '文字列で行が足りなかったら 空白をいれる 
                TT &= "（２）" & 主たる傷病名２ & fc.s文字関係.RepeatString(i文字列長さ - Len(主たる傷病名２), "　")
            Else
                TT &= "（２）" & 主たる傷病名２
            End If
        End If

        If "" = 主たる傷病名３ Then
            TT &= "（３）" & fc.s文字関係.RepeatString(i文字列長さ, "　")
        Else
            If i文字列長さ > Len(主たる傷病名３) Then
                '文字列で行が足りなかったら 空白をいれる 
                TT &= "（３）" & 主たる傷病名３ & fc.s文字関係.RepeatString(i文字列長さ - Len(主たる傷病名３), "　")
            Else
                TT &= "（３）" & 主たる傷病名３
            End If
        End If
        ' Other diagnoses go after a line break, and the whole text is split with a width of 47.
        wInfo.本文 = fc.s文字関係.MakeSentence(TT & vbNewLine & 主たる傷病名他, 47)
        ' Both arrays are resized to the same row count so the helper can pair heading and body
        ' lines by index.
        ReDim Preserve wInfo.見出し(wInfo.行数)
        ReDim Preserve wInfo.本文(wInfo.行数)

        w1row.Add(wInfo)

        WriteInfoList.Add(w1row)
        '--- 主たる傷病名 　end-----------------------------------------------------------------
        i各項目_開始行数 = 0
        Dim line As Integer = 0

        '書き込み各項目先頭行は　改行インクリメントしていない
        m_PrintShizisyoBody1(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, False, 250)

        ' This value is kept so the layout offset can later be measured from the end of the
        ' diagnosis block.
        Dim pri傷病名終了行 As Integer = RefTop

        Dim iレイアウト用ダミー行 As Integer = 0
        Dim iレイアウト用ダミー行1 As Integer = Int1ページ目書き込み行
        ' This is assigned here and not read again within this method.
        Dim wiキャピタル終わり As Integer = line
        '--- 病状・治療  状態 -----------------------------------------------------------------
        WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
        w1row = New List(Of m印刷処理.c複数行)
        wInfo = New m印刷処理.c複数行
        wInfo.見出し = m印刷処理.MakeSentence(" 病状・治療  状態", 20)
        wInfo.本文 = m印刷処理.MakeSentence(病状_中黒_治療状態, i1Row在宅患者点滴指示_文字数)

        ReDim Preserve wInfo.見出し(wInfo.行数)
        ReDim Preserve wInfo.本文(wInfo.行数)

        w1row.Add(wInfo)

        WriteInfoList.Add(w1row)
        m_Print指示書_現在の状況_病状や病識など(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, False)

        ' The page-one row counter copy is advanced by the rows the condition section used.
        iレイアウト用ダミー行1 = iレイアウト用ダミー行1 + wInfo.行数

        ' The drug list is loaded only when it is missing or empty, so drugs already held on the
        ' instance are reused.
        If _pCls薬剤リスト Is Nothing OrElse _pCls薬剤リスト.Count < 1 Then
            s_Load薬剤(Nothing)   'データベースに問い合わせ
        End If
        WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
        w1row = New List(Of m印刷処理.c複数行)
        wInfo = New m印刷処理.c複数行

        Dim i各項目_開始行数0 As Integer = RefTop
        Dim f見出し表示たったかな As Boolean = False
        Dim iダミー用 As Integer = 1
        Dim i0回目終わっている As Integer = 0
        Dim iInt最大行数 As Integer = 0
        ReDim iInt次行数(4)
        ' A placeholder named "dummy" with blank fields is added when there are no drugs, so the
        ' drug heading still gets a blank row. iダミー用 starts at 2 in that case, not 1.
        If 1 > _pCls薬剤リスト.Count Then
            '項目１行あるので空白行を作っておく
            Dim wObj As New cデータ_提供サービス計画書_訪問看護指示書_薬剤(" ", "dummy", " ", " ", " ", " ", Integer.MinValue)
            iダミー用 = 2
            _pCls薬剤リスト.Add(wObj)
        End If
        ' Each drug adds five cells (name, dose, usage, period, notes), each split with its own
        ' per-line width. iInt次行数 records how many lines each of those cells needs.
        For Each kdb As cデータ_提供サービス計画書_訪問看護指示書_薬剤 In _pCls薬剤リスト
            wInfo = New m印刷処理.c複数行
            ' Column headings appear only on the first drug. The flag is set only after the fifth
            ' column, so all five first-drug cells get titles and later drugs get blank one-line
            ' headings.
            If f見出し表示たったかな = False Then
                wInfo.見出し = m印刷処理.MakeSentence("薬剤名", 3)
            Else
                wInfo.見出し = m印刷処理.MakeSentence("", 1)
            End If
            wInfo.本文 = m印刷処理.MakeSentence(kdb.p薬剤名, m一行当たりの文字数_薬剤_薬剤名)     '長いものは折り返しがはいっているが以降の空白行のため。(指定の行数から折り返しになるために)
            iInt次行数(0) = wInfo.行数
            w1row.Add(wInfo)

            wInfo = New m印刷処理.c複数行
            If f見出し表示たったかな = False Then
                wInfo.見出し = m印刷処理.MakeSentence("用量", 3)
            Else
                wInfo.見出し = m印刷処理.MakeSentence("", 1)
            End If
            wInfo.本文 = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(kdb.p用量, True), m一行当たりの文字数_薬剤_用量)
            iInt次行数(1) = wInfo.行数
            w1row.Add(wInfo)

            wInfo = New m印刷処理.c複数行
            If f見出し表示たったかな = False Then
                wInfo.見出し = m印刷処理.MakeSentence("用法", 3)
            Else
                wInfo.見出し = m印刷処理.MakeSentence("", 1)
            End If
            wInfo.本文 = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(kdb.p用法, True), m一行当たりの文字数_薬剤_用法)
            iInt次行数(2) = wInfo.行数
            w1row.Add(wInfo)

            wInfo = New m印刷処理.c複数行
            If f見出し表示たったかな = False Then
                wInfo.見出し = m印刷処理.MakeSentence("期間", 3)
            Else
                wInfo.見出し = m印刷処理.MakeSentence("", 1)
            End If
            wInfo.本文 = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(kdb.p期間, True), m一行当たりの文字数_薬剤_期間)
            iInt次行数(3) = wInfo.行数
            w1row.Add(wInfo)

            wInfo = New m印刷処理.c複数行
            If f見出し表示たったかな = False Then
                wInfo.見出し = m印刷処理.MakeSentence("備考", 3)
                f見出し表示たったかな = True
            Else
                wInfo.見出し = m印刷処理.MakeSentence("", 1)
            End If
            wInfo.本文 = fc.s文字関係.MakeSentence(fc.s文字関係.DecodeChar(kdb.p備考, True), m一行当たりの文字数_薬剤_備考)
            iInt次行数(4) = wInfo.行数
            w1row.Add(wInfo)

            ' The drug's row height is the largest line count among its five cells. For example, a
            ' name needing 2 lines with the other cells at 1 line gives a height of 2.
            For Each i次行数 As Integer In iInt次行数
                If i次行数 > iInt複数行最大行数 Then
                    iInt複数行最大行数 = i次行数
                End If
            Next

            i0回目終わっている = i0回目終わっている + iInt複数行最大行数

            '実際に印刷の際はすべての項目の行数をそろえる必要あり
            For Each wi As m印刷処理.c複数行 In w1row
                wi.行数 = iInt複数行最大行数
            Next
            ' iダミー用 ends as its starting value (1, or 2 with the placeholder) plus the sum of all
            ' drug row heights. For example, three drugs of heights 1, 2 and 1 give 1+4 = 5. The
            ' per-drug counters are then reset for the next drug.
            iダミー用 = iダミー用 + i0回目終わっている
            i0回目終わっている = 0
            iInt複数行最大行数 = 0
        Next
        ' All drugs go in as one row group, five cells per drug in order.
        WriteInfoList.Add(w1row)

        ' When the drug rows exceed the page-two row limit, the message reports the excess, for
        ' example 5 - 3 = 2 rows to remove. The page being built is then emptied and dropped from
        ' PrintDataListOfList, and nothing else is printed.
        If Int2ページ目以降行数 < iダミー用 Then
            'もう印刷できないな！
            MsgBox("行数が多すぎるため、正しく印刷できません" & vbNewLine & "指示書No" & kd.計画書番号 & "-" & 指示書番号 & "の「４.　投薬中の薬剤の用量・用法」の行数を " & (iダミー用 - Int2ページ目以降行数).ToString & " 行減らしてください。")
            printDataList.Clear()
            PrintDataListOfList.Remove(printDataList)
            Exit Sub
        Else
            '1行にする場合
            Dim w薬剤開始行 As Integer = 0
            If 1 = _pCls薬剤リスト.Count Then
                If 2 = iダミー用 Then
                    '上のダミーの説明登録
                End If
            End If
            ' iダミー用 tells the helper the total height needed for the drug block.
            m_Print指示書_現在の状況_薬剤の用量や用法(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, iダミー用, w薬剤開始行, False)
            ' The placeholder is removed after printing, so the caller's drug list goes back to
            ' empty.
            If 1 = _pCls薬剤リスト.Count Then
                If "dummy" = _pCls薬剤リスト(0).p薬剤名 Then
                    _pCls薬剤リスト.Clear()
                End If
            End If

            iレイアウト用ダミー行 = iレイアウト用ダミー行 + (RefTop - pri傷病名終了行)

            Dim pri薬剤終了行 As Integer = RefTop

            iレイアウト用ダミー行 = iレイアウト用ダミー行 + (RefTop - pri薬剤終了行)

            Dim pri左端線用終了行2 As Integer = RefTop
            Dim i固定行数Info As Integer = 40 '固定の行の情報
            ' The 40 passed here is the fixed row count for the block printed below the drugs.
            m_PrintShizisyo固定行欄(printDataList, InfoList, RefTop, printWidth, kd, i固定行数Info, line)

            iレイアウト用ダミー行 = iレイアウト用ダミー行 + (RefTop - pri左端線用終了行2)

            ' Left-edge section headings are drawn only now, after every page-one section has set
            ' its final position.
            m_Print指示書_現在の状況_左端の見出し_位置決め後印刷(InfoList, printDataList)


            '１ページ目終わり

            'ここから指示書2ページ目-----------------------------------------------------------------------------------------------

            blnパージ = f_ChangePage_行数指定で改ページ(3, Int1ページ目書き込み行, printDataList, InfoList, RefTop, line)

            ' From here on, the page-two sections advance the shared row counter by hand: once
            ' here and by 2 before the IV section.
            Int1ページ目書き込み行 = Int1ページ目書き込み行 + 1

            '５．留意事項------------------------------------------------------------------------------------------------
            m_PrintShizisyo留意事項タイトル(printDataList, RefTop, printWidth, "")

            '1.　療養生活指導上の留意事項---------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("Ⅰ　療養生活指導上の留意事項", 14)

            ' Each page-two note keeps its heading to indexes 0 and 1. The heading array is cut to
            ' index 1 whatever its split produced, while the body keeps its own row count.
            wInfo.本文 = 行指定MakeSentence(療養生活指導上の留意事項, i1Row留意事項_リハビリ_文字数, 1)
            ReDim Preserve wInfo.見出し(1)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 0, False, False, False)

            '1.リハビリテーション---------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("Ⅱ　１．リハビリテーション", 22)
            wInfo.本文 = 行指定MakeSentence(留意事項_リハビリ, i1Row留意事項_リハビリ_文字数, 1)

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 0, False, False, False)

            '2.褥瘡の処置方法等-----------------------2------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("　　２．褥瘡の処置等", 22)
            wInfo.本文 = 行指定MakeSentence(留意事項_褥瘡の処置, i1Row留意事項_リハビリ_文字数, 1)

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 0, False, False, False)

            '３.装着・使用医療機器等の操作・援助・管理-----------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("　　３．装着・使用医療機器等の操作援助・管理", 22)
            wInfo.本文 = 行指定MakeSentence(留意事項_医療機器, i1Row留意事項_リハビリ_文字数, 1)

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 0, False, False, False)

            'その他------------------------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("　　４．その他", 22)
            wInfo.本文 = 行指定MakeSentence(留意事項_その他, i1Row留意事項_リハビリ_文字数, 1)

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 0, False, False, False)

            Int1ページ目書き込み行 = Int1ページ目書き込み行 + 2
            '６.在宅患者訪問点滴注射に関する指示----------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("在宅患者訪問点滴注射に関する指示（投与薬剤・投与量・投与方法等）", 32)
            wInfo.本文 = 行指定MakeSentence(在宅患者点滴指示, i1Row留意事項_リハビリ_文字数, 1)

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 0, False, False, False)


            '緊急時の連絡先-----------------------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("緊急時の連絡先", 7)
            wInfo.本文 = m印刷処理.MakeSentence(緊急時の連絡先, 47)

            ReDim Preserve wInfo.見出し(wInfo.行数)
            ReDim Preserve wInfo.本文(wInfo.行数)

            w1row.Add(wInfo)
            WriteInfoList.Add(w1row)
            m_PrintShizisyoBody1(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, False, 250)


            '不在時の対応法-----------------------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("不在時の対応法", 7)
            wInfo.本文 = m印刷処理.MakeSentence(不在時の対応法, 47)

            ReDim Preserve wInfo.見出し(wInfo.行数)
            ReDim Preserve wInfo.本文(wInfo.行数)

            w1row.Add(wInfo)
            WriteInfoList.Add(w1row)
            m_PrintShizisyoBody1(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, False, 250)

            '特記すべき留意事項-----------------------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("特記すべき留意事項", 32)
            wInfo.本文 = 行指定MakeSentence(特記すべき留意事項, i1Row留意事項_リハビリ_文字数, 1)

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 0, False, False, False)


            '他のステーションへの指示-----------------------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("他の訪問看護ステーションへの指示", 32)
            ' The answers "1.なし" and empty both print the label followed by blank padding with no
            ' station name.
            If 他のステーションへの指示 = "1.なし" OrElse 他のステーションへの指示 = "" Then
                wInfo.本文 = m印刷処理.MakeSentence("  無　有：指定訪問看護ステーション名 " & fc.s文字関係.RepeatString(25, " "), 46)
            Else
                ' A name shorter than 37 characters is padded with spaces and cut to exactly 37,
                ' so the first line always has the same length.
                If 37 > Len(他のステーションへの指示_ステーション名) Then
                    wInfo.本文 = m印刷処理.MakeSentence("  無　有：指定訪問看護ステーション名 " & Mid(他のステーションへの指示_ステーション名 & fc.s文字関係.RepeatString(37, " "), 1, 37), 55)
                Else
                    ' For a long name, only the first line of the label plus the first 37
                    ' characters is kept, read from index 1 since index 0 is not used. The rest of
                    ' the name starts right after the characters that fit. With the 20-character
                    ' label, a 55-character first line holds 35 name characters, so the remainder
                    ' starts at character 36.
                    Dim wi複数行2 As String() = m印刷処理.MakeSentence("  無　有：指定訪問看護ステーション名 " & Mid(他のステーションへの指示_ステーション名, 1, 37), 55)
                    Dim s1row As String = wi複数行2(1)
                    Dim wi複数行 As String() = m印刷処理.MakeSentence(Mid(他のステーションへの指示_ステーション名, (s1row.Length - Len("  無　有：指定訪問看護ステーション名 ") + 1)), 36)
                    ReDim Preserve wInfo.本文(wi複数行.Length)
                    Dim ii1 As Integer = 1
                    For i行 = wInfo.本文.Length - 1 To 2 Step -1
                        wInfo.本文(i行) = wi複数行(wi複数行.Length - ii1)   '下から入れる
                        ii1 = ii1 + 1
                    Next
                    wInfo.本文(1) = s1row
                End If

                '、1行目詰まっている

            End If

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            ' The circle position is taken before the body is printed because the print call moves
            ' RefTop down. The 50 offset and the 605 passed to the helper set where the choice row
            ' lands.
            Dim i丸ボタン用_開始行数 As Integer = RefTop + 50
            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 605, True, False, False)
            '丸つけ
            Dim i他ステーション丸 As cデータ_提供サービス計画書_訪問看護指示書.en他STへの指示 = cデータ_提供サービス計画書_訪問看護指示書.en他STへの指示.未記入
            'コメント等を省く 丸以外はすべて丸をつけないという方針

            Select Case 他のステーションへの指示
                ' Only the exact strings "2.あり" and "1.なし" choose a circle.
                Case "2.あり"
                    i他ステーション丸 = cデータ_提供サービス計画書_訪問看護指示書.en他STへの指示.あり
                Case "1.なし"
                    i他ステーション丸 = cデータ_提供サービス計画書_訪問看護指示書.en他STへの指示.なし
                Case Else
                    i他ステーション丸 = cデータ_提供サービス計画書_訪問看護指示書.en他STへの指示.未記入
            End Select

            m_Print他ステーションへの指示_丸(printDataList, i丸ボタン用_開始行数, printWidth, kd, i他ステーション丸)


            'たんの吸引等実施のための訪問介護事業所への指示-----------------------------------------------------------------------------------------------------
            WriteInfoList = New List(Of List(Of m印刷処理.c複数行))
            w1row = New List(Of m印刷処理.c複数行)
            wInfo = New m印刷処理.c複数行
            wInfo.見出し = m印刷処理.MakeSentence("たんの吸引等実施のための訪問介護事業所への指示", 46)

            ' Same split as the station instruction, but with a 42-character cut, a width of 55
            ' for the first line and 41 for the continuation lines. For example, the 15-character
            ' label plus 40 name characters fill 55, so the remainder starts at character 41.
            If 介護事業所への指示 = "1.なし" OrElse 介護事業所への指示 = "" Then
                wInfo.本文 = m印刷処理.MakeSentence("  無　有：訪問介護事業所名 " & fc.s文字関係.RepeatString(25, ""), 46)
            Else
                If 42 > Len(介護事業所への指示_事業所名) Then
                    wInfo.本文 = m印刷処理.MakeSentence("  無　有：訪問介護事業所名 " & Mid(介護事業所への指示_事業所名 & fc.s文字関係.RepeatString(42, ""), 1, 42), 60)
                Else
                    Dim wi複数行2 As String() = m印刷処理.MakeSentence("  無　有：訪問介護事業所名 " & Mid(介護事業所への指示_事業所名, 1, 42), 55)
                    Dim s1row As String = wi複数行2(1)
                    Dim wi複数行 As String() = m印刷処理.MakeSentence(Mid(介護事業所への指示_事業所名, (s1row.Length - Len("  無　有：訪問介護事業所名 ") + 1)), 41)
                    ReDim Preserve wInfo.本文(wi複数行.Length)
                    Dim ii1 As Integer = 1
                    For i行 = wInfo.本文.Length - 1 To 2 Step -1
                        wInfo.本文(i行) = wi複数行(wi複数行.Length - ii1)   '下から入れる
                        ii1 = ii1 + 1
                    Next
                    wInfo.本文(1) = s1row
                End If
            End If

            ReDim Preserve wInfo.見出し(1)
            ReDim Preserve wInfo.本文(wInfo.行数)
            ' A trailing empty body line left by the resize is dropped, so the section does not
            ' print a blank extra row.
            If "" = wInfo.本文(wInfo.本文.Length - 1) Then
                ReDim Preserve wInfo.本文(wInfo.本文.Length - 2)
            End If

            w1row.Add(wInfo)

            WriteInfoList.Add(w1row)

            ' This is recomputed from the current RefTop for the same reason as the station
            ' circle. The helper receives 441 instead of 605.
            i丸ボタン用_開始行数 = RefTop + 50
            m_PrintShizisyoBody3(WriteInfoList, printWidth, printDataList, InfoList, RefTop, line, 441, True, False, False)


            '丸つけ
            Dim i介護事業所への指示 As cデータ_提供サービス計画書_訪問看護指示書.en介護事業所への指示 = cデータ_提供サービス計画書_訪問看護指示書.en介護事業所への指示.未記入
            'コメント等を省く 丸以外はすべて丸をつけないという方針

            Select Case 介護事業所への指示
                Case "2.あり"
                    i介護事業所への指示 = cデータ_提供サービス計画書_訪問看護指示書.en介護事業所への指示.あり
                Case "1.なし"
                    i介護事業所への指示 = cデータ_提供サービス計画書_訪問看護指示書.en介護事業所への指示.なし
                Case Else
                    i介護事業所への指示 = cデータ_提供サービス計画書_訪問看護指示書.en介護事業所への指示.未記入
            End Select
            m_Print介護事業所への指示_丸(printDataList, i丸ボタン用_開始行数, printWidth, kd, i介護事業所への指示)

            ' When RefTop has reached 2100, the instruction column starts a new page: the current
            ' page is stored in both PrintDataListOfList and InfoList, and printing restarts at
            ' 200 on a new list.
            If RefTop >= 2100 Then
                RefTop = 200
                PrintDataListOfList.Add(printDataList)
                InfoList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If

            PrintShizisyo指示欄(printDataList, RefTop, printWidth, kd)

            ' Headers are numbered from 1 in the order pages were stored in InfoList. The current
            ' page, which is not in InfoList, gets the next number after the loop.
            Dim i As Integer = 1
            For Each wInfoList As List(Of c印刷_Cell) In InfoList
                PrintHeader(kd, printWidth, wInfoList, i, 印刷種別, iIsヘッダー印刷なし)
                i = i + 1
            Next

            PrintHeader(kd, printWidth, printDataList, i, 印刷種別, iIsヘッダー印刷なし)
        End If
    End Sub

End Class
