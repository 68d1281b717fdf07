' Holds a day-service care plan and lays it out as a list of c印刷_Cell print cells. The record
' covers goals, wishes, a 16-slot daily programme, morning/daytime/afternoon support items, a
' weekly schedule and an evaluation. PrintKeikakusyo is the entry point: it draws the header
' blocks directly, then passes each wrapped-text block through m印刷処理.ChangePageList against a
' 58-line page budget, calling PrintPageBreak whenever a block spills over or too little printable
' height remains. RefTop is the shared vertical cursor, passed ByRef through every helper, and
' side-by-side columns report their own bottoms (ScheduleTop, SyukanTop) so the cursor can jump
' past the taller one. Derived classes supply titles, wording, office data and the consent block,
' and Set帳票種類_PrintKeikakusyoの前にこれを呼ぶ must run before printing when the day-care title variants
' are wanted.
Imports FCLib

''' <summary>
''' Abstract base: subclasses create the concrete instance and provide the MustOverride text and
''' layout pieces, while this class owns the plan fields and the whole page-flow logic.
''' </summary>
Public MustInherit Class Abstractデータ_提供サービス計画書_通所系共通
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

#Region " インスタンス生成 "
    Public MustOverride Function Createデータ_提供サービス計画書_通所系インスタンス() As cデータ_基本 'イニシャルセットされたデータ_計画書のインスタンスが作成される
    ''' <summary>
    ''' Implements the interface by delegating to the subclass factory, so callers going through the
    ''' interface get the subclass's initialised instance.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return Createデータ_提供サービス計画書_通所系インスタンス()
    End Function
    ''' <summary>
    ''' Copies link keys and header values from a basic-info record into this record at creation.
    ''' ParentData must be an Abstractデータ_提供サービス計画書_基本情報v5 or a subclass of it; any other type makes
    ''' CType throw InvalidCastException, and Nothing fails at the first member read. The creation
    ''' date is taken from the parent's 計画基準日, so the age printed in the header is computed at that
    ''' date unless 作成年月日 is changed later.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, Abstractデータ_提供サービス計画書_基本情報v5)
            Me.FK_計画基準 = .PK_計画基準
            Me.計画書番号 = .計画書番号
            Me.FK_利用者 = .FK_利用者
            Me.利用者名 = .利用者_氏名
            Me.作成年月日 = .計画基準日
        End With
    End Sub
#End Region

#Region " 属性 "
    ''' <summary>
    ''' Link keys copied from the parent by SetParamaterTo関連データAt新規作成時; the printed header number is
    ''' read from the basic-info record passed to PrintKeikakusyo, not from 計画書番号 here.
    ''' </summary>
    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer
    Public FK_利用者 As String

    Public 利用者名 As String
    ''' <summary>
    ''' Drives both the header creation date and the age calculation in PrintHeader利用者情報; a null
    ''' date prints a blank date template instead.
    ''' </summary>
    Public 作成年月日 As DateTime

    ''' <summary>
    ''' When blank, the label is followed by 16 spaces so the underline still spans the field.
    ''' </summary>
    Public 作成者名 As String

    ''' <summary>
    ''' Wrapped at 24 characters per line in PrintParts課題目標, while the two goals are wrapped at 12
    ''' because their boxes are about half as wide (450 against 890).
    ''' </summary>
    Public 解決すべき課題 As String
    Public 長期目標 As String
    Public 短期目標 As String
    ''' <summary>
    ''' Both wrapped at 24 characters in PrintParts希望お願い and printed side by side in boxes 890 and
    ''' 900 wide.
    ''' </summary>
    Public 本人家族の希望 As String
    Public お願い As String

    ''' <summary>
    ''' Compared literally with "有" and "無" in PrintBodySchedule; the matching word gets a circle,
    ''' and any other value, including Nothing or empty, leaves both words uncircled.
    ''' </summary>
    Public 送り_有無 As String
    Public 迎え_有無 As String

    ''' <summary>
    ''' Sixteen time slots printed as hours and minutes down the left column of the programme grid;
    ''' a null date leaves its cell blank. Slots 1 and 16 sit beside the service start and end
    ''' labels and are shaded gray like them.
    ''' </summary>
    Public プログラム_時刻1 As DateTime
    Public プログラム_時刻2 As DateTime
    Public プログラム_時刻3 As DateTime
    Public プログラム_時刻4 As DateTime
    Public プログラム_時刻5 As DateTime
    Public プログラム_時刻6 As DateTime
    Public プログラム_時刻7 As DateTime
    Public プログラム_時刻8 As DateTime
    Public プログラム_時刻9 As DateTime
    Public プログラム_時刻10 As DateTime
    Public プログラム_時刻11 As DateTime
    Public プログラム_時刻12 As DateTime
    Public プログラム_時刻13 As DateTime
    Public プログラム_時刻14 As DateTime
    Public プログラム_時刻15 As DateTime
    Public プログラム_時刻16 As DateTime

    ''' <summary>
    ''' Each text is cut to its first 14 characters when printed. The print order is 1–5, then
    ''' 14_旧昼食, then 6–13, which gives 14 content rows between the start and end labels.
    ''' </summary>
    Public プログラム_内容1 As String
    Public プログラム_内容2 As String
    Public プログラム_内容3 As String
    Public プログラム_内容4 As String
    Public プログラム_内容5 As String
    Public プログラム_内容6 As String
    Public プログラム_内容7 As String
    Public プログラム_内容8 As String
    Public プログラム_内容9 As String
    Public プログラム_内容10 As String
    Public プログラム_内容11 As String
    Public プログラム_内容12 As String
    Public プログラム_内容13 As String
    Public プログラム_内容14_旧昼食 As String

    ''' <summary>
    ''' Three rows of item, content and notes for morning, daytime and afternoon, wrapped at 5, 8
    ''' and 14 characters respectively in PrintParts個別援助内容.
    ''' </summary>
    Public 項目_午前 As String
    Public 項目_日中 As String
    Public 項目_午後 As String
    Public 内容_午前 As String
    Public 内容_日中 As String
    Public 内容_午後 As String
    Public 留意事項_午前 As String
    Public 留意事項_日中 As String
    Public 留意事項_午後 As String

    '週間予定表
    Public 提供開始時刻 As DateTime
    ''' <summary>
    ''' Printed as hours and minutes on either side of a tilde in the weekly table, with no
    ''' null-date check, unlike the programme times.
    ''' </summary>
    Public 提供終了時刻 As DateTime

    ''' <summary>
    ''' ０１：2時間未満
    ''' ０２：22～4時間未満
    ''' ０３：2～5時間
    ''' ０４：3～6時間未満
    ''' ６：5時間以上
    ''' 
    ''' 0～1時間未満の場合はNothingとして、「報酬区分」を空とする
    ''' </summary>
    Public 報酬区分_最低時間 As String
    ''' <summary>
    ''' Both bounds are printed as they are, in front of the fixed words for "at least" and "under";
    ''' an empty value prints two spaces so the surrounding words keep their place.
    ''' </summary>
    Public 報酬区分_最高時間 As String

    ''' <summary>
    ''' Each day prints ■ when True and □ when False in the weekly table, in order from Monday to
    ''' Sunday.
    ''' </summary>
    Public Is利用予定_月 As Boolean
    Public Is利用予定_火 As Boolean
    Public Is利用予定_水 As Boolean
    Public Is利用予定_木 As Boolean
    Public Is利用予定_金 As Boolean
    Public Is利用予定_土 As Boolean
    Public Is利用予定_日 As Boolean

    '評価
    Public 評価年月日 As DateTime
    Public 評価者名 As String
    ''' <summary>
    ''' Wrapped at 29 characters per line and padded to at least three lines in PrintParts評価.
    ''' </summary>
    Public 評価 As String
#End Region

#Region " 基本サブルーチン "
    ''' <summary>
    ''' Supplied by each subclass. The title gets a prefix chosen from the form flags, the
    ''' statements and office name are read by the protected consent helpers, and PrintBody同意欄_交付欄
    ''' is the last block PrintKeikakusyo draws.
    ''' </summary>
    Protected MustOverride ReadOnly Property 計画書タイトル As String
    Protected MustOverride ReadOnly Property 提供証明文 As String
    Protected MustOverride ReadOnly Property 事業所個別名称 As String
    Protected MustOverride Function get印刷用CashJigyosyo() As cCashJigyosyo
    Protected MustOverride Sub PrintBody同意欄_交付欄(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
    Protected MustOverride ReadOnly Property 同意文 As String
    Protected MustOverride ReadOnly Property 交付文 As String

    ''' <summary>
    ''' Passes the item list and table name to cデータ_基本, then calls ModifyList for the four
    ''' parent-derived column names; how they are treated is defined in the base class.
    ''' </summary>
    Public Sub New(itemList As System.Collections.Generic.List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("FK_計画基準")
        Me.ModifyList("計画書番号")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
    End Sub

    ''' <summary>
    ''' Set from argIs介護予防 on every PrintKeikakusyo call, and consulted only when _Is通所介護計画書 is
    ''' False.
    ''' </summary>
    Private Is帳票タイトルに介護予防を付ける As Boolean
    ''' <summary>
    ''' Becomes True only through Set帳票種類_PrintKeikakusyoの前にこれを呼ぶ and is never reset in this class,
    ''' so once it is set the title follows the three form flags below on every later print.
    ''' </summary>
    Protected _Is通所介護計画書 As Boolean
    Protected _Is帳票種類_通所介護 As Boolean
    Protected _Is帳票種類_地域通所 As Boolean
    Protected _Is帳票種類_介護予防 As Boolean
    ''' <summary>
    ''' Byte-length thresholds for the consent and delivery statements; each value is twice the
    ''' count in its name. PrintParts利用者同意氏名欄 and PrintParts交付日_交付者署名欄 use them to pick the font
    ''' size.
    ''' </summary>
    Dim m同意欄_交付欄_印刷全角文字数28 As Integer = 56
    Dim m同意欄_交付欄_印刷全角文字数31 As Integer = 62
    Dim m同意欄_交付欄_印刷全角文字数35 As Integer = 70
    ''' <summary>
    ''' Records which of the three day-care forms is printed and switches the title to form-based
    ''' naming. Exactly one flag must be True: (True, False, False) sums to 1 and passes, while
    ''' (True, True, False) sums to 2 and (False, False, False) sums to 0, and both throw
    ''' ArgumentException before any field changes.
    ''' </summary>
    Public Sub Set帳票種類_PrintKeikakusyoの前にこれを呼ぶ(pIs帳票種類_通所介護 As Boolean, pIs帳票種類_地域通所 As Boolean, pIs帳票種類_介護予防 As Boolean)
        ' Convert.ToInt32 maps True to 1 and False to 0, so the sum counts the selected flags.
        Dim i = Convert.ToInt32(pIs帳票種類_通所介護) + Convert.ToInt32(pIs帳票種類_地域通所) + Convert.ToInt32(pIs帳票種類_介護予防)
        If i <> 1 Then Throw New ArgumentException("引数エラー：引数はラジオボタンの選択状態なので必ず1つTrueであることが前提")
        _Is通所介護計画書 = True
        _Is帳票種類_通所介護 = pIs帳票種類_通所介護
        _Is帳票種類_地域通所 = pIs帳票種類_地域通所
        _Is帳票種類_介護予防 = pIs帳票種類_介護予防
    End Sub

    ''' <summary>
    ''' Builds the whole plan into printDataList. The list is ByRef because each page break replaces
    ''' it with a fresh list; on return it holds the last page, and earlier pages are in
    ''' m印刷処理.PrintDataListOfList. Blocks are drawn in a fixed order: header, user info, goals,
    ''' wishes, programme schedule beside the support items, weekly table beside the evaluation,
    ''' then the subclass consent block. The order matters because every block reads and advances
    ''' the shared RefTop cursor and the line counter.
    ''' </summary>
    Public Overridable Sub PrintKeikakusyo(mデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5,
                                           printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), argIs介護予防 As Boolean)

        ' Must be stored before the header is drawn, because PrintHeaderタイトルなど reads it.
        Me.Is帳票タイトルに介護予防を付ける = argIs介護予防

        Dim GyoKaisu As Integer
        Dim Page数 As Integer
        Dim Int1ページ目書き込み行 As Integer = 0
        ' Lines that fit on one page. A block's capacity on the current page is this number minus
        ' the lines already written (see Int書き込み可能行数).
        Dim Int2ページ目以降行数 As Integer = 58

        Dim RefTop As Integer

        'ThisBlockPdListの作成
        Dim PrintDataListOfList As New List(Of List(Of c印刷_Cell))

        GyoKaisu = 0
        Page数 = 0
        RefTop = 0

        ' The three header calls draw at RefTop and are never split across pages.
        PrintHeaderタイトルなど(mデータ_基本情報, printWidth, printDataList, RefTop) '矢印形式

        PrintHeader利用者情報(mデータ_基本情報, printWidth, printDataList, RefTop) '矢印形式

        PrintHeaderタイトル行(printDataList, RefTop) '矢印形式

        ' Goal block. It may span pages, and it advances Int1ページ目書き込み行 by the lines it writes.
        PrintParts課題目標(mデータ_基本情報, printWidth, printDataList, Int1ページ目書き込み行, Int2ページ目以降行数, PrintDataListOfList, GyoKaisu, Page数, RefTop)

        ' Charges one line against the page budget before the title row that PrintBody2Tytle
        ' draws, so the wishes block gets one line less room.
        Int1ページ目書き込み行 = Int1ページ目書き込み行 + 1

        PrintBody2Tytle(printDataList, RefTop, printWidth) '矢印形式                        ←特別表記あり

        PrintParts希望お願い(mデータ_基本情報, printWidth, printDataList, Int1ページ目書き込み行, Int2ページ目以降行数, PrintDataListOfList, GyoKaisu, Page数, RefTop)

        ' Starts a new page when less than 1200 units of printable height remain below the cursor,
        ' because the programme grid drawn next has a fixed height and is never split. For
        ' example, a printable height of 2800 with RefTop at 1700 leaves 1100 and forces the
        ' break.
        If m印刷処理.PrintableSize.Height - RefTop < 1200 Then PrintPageBreak(Int1ページ目書き込み行, mデータ_基本情報, printWidth, RefTop, Page数, printDataList, PrintDataListOfList)

        ' Receives the bottom of the schedule column, so the cursor can later skip below whichever
        ' of the two side-by-side columns is taller.
        Dim ScheduleTop As Integer = 0
        PrintBodySchedule(printDataList, RefTop, printWidth, ScheduleTop) '矢印形式

        ' Charges two lines for the heading rows drawn by PrintBody3Tytle.
        Int1ページ目書き込み行 = Int1ページ目書き込み行 + 2

        PrintBody3Tytle(printDataList, RefTop, printWidth) ' 矢印形式

        ' Support items go in the right-hand column (left 710) beside the schedule, starting from
        ' the RefTop that PrintBody3Tytle left; ScheduleTop is cleared if they spill onto a new
        ' page.
        PrintParts個別援助内容(mデータ_基本情報, printWidth, printDataList, Int1ページ目書き込み行, Int2ページ目以降行数, PrintDataListOfList, GyoKaisu, Page数, RefTop, ScheduleTop)

        ' Moves the cursor below the taller column. If the schedule ends at 2000 and the support
        ' items at 1800, RefTop becomes 2000.
        If ScheduleTop > RefTop Then RefTop = ScheduleTop
        ' Needs at least 300 units for the weekly table; otherwise a new page starts.
        If m印刷処理.PrintableSize.Height - RefTop < 300 Then PrintPageBreak(Int1ページ目書き込み行, mデータ_基本情報, printWidth, RefTop, Page数, printDataList, PrintDataListOfList)

        Dim SyukanTop As Integer
        ' Draws the weekly table on the left and the evaluation heading on the right. SyukanTop
        ' marks the bottom of the weekly table, and RefTop moves to just under the evaluation date
        ' row.
        PrintBody週間(printDataList, RefTop, printWidth, SyukanTop) '矢印形式

        ' Evaluation text is drawn under its heading in the right column; if it spills onto a new
        ' page, SyukanTop is cleared.
        PrintParts評価(mデータ_基本情報, printWidth, printDataList, Int1ページ目書き込み行, Int2ページ目以降行数, PrintDataListOfList, GyoKaisu, Page数, RefTop, SyukanTop)

        If SyukanTop > RefTop Then RefTop = SyukanTop
        ' Keeps at least 500 units free for the subclass consent and delivery block.
        If m印刷処理.PrintableSize.Height - RefTop < 500 Then PrintPageBreak(Int1ページ目書き込み行, mデータ_基本情報, printWidth, RefTop, Page数, printDataList, PrintDataListOfList)

        PrintBody同意欄_交付欄(printDataList, RefTop, printWidth)

        ' Pages are numbered in archive order. With two page breaks the archived pages get 1 and
        ' 2, and the current list gets 3.
        Dim mPageNo = 1


        For Each PageList In PrintDataListOfList
            PrintPageNo(printWidth, PageList, mPageNo)
            mPageNo += 1
        Next

        ' The last page is never archived by PrintPageBreak, so it is numbered separately here.
        PrintPageNo(printWidth, printDataList, mPageNo)
    End Sub
    ''' <summary>
    ''' Prints the issue, long-term goal and short-term goal as one row of three columns. Each text
    ''' is wrapped, the row takes the line count of its tallest column, and each column's array is
    ''' padded to at least five lines. ChangePageList then splits the row using the space left on
    ''' the current page and 58 lines for later pages. Every page after the first in its result
    ''' triggers PrintPageBreak before its rows are drawn.
    ''' </summary>
    Private Sub PrintParts課題目標(mデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5,
                          printWidth As Integer, ByRef printCellList As List(Of c印刷_Cell),
                          ByRef Int1ページ目書き込み行 As Integer, Int2ページ目以降行数 As Integer, ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                          ByRef GyoKaisu As Integer, ByRef Page数 As Integer, ByRef RefTop As Integer)

        'PrintData配列化
        Dim mPrintDataList As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintDataList As List(Of m印刷処理.c複数行)

        Dim mPDList As List(Of List(Of List(Of m印刷処理.c複数行)))

        PrintDataList = New List(Of m印刷処理.c複数行)
        Dim 複数行 As New m印刷処理.c複数行
        Dim MyGyoKaisu As Integer = 0
        Dim mList As List(Of Integer)

        Dim mMyGyoKaisu As Integer = 0
        mList = New List(Of Integer)

        ' Headerデータ行の作成
        複数行 = New m印刷処理.c複数行
        複数行.本文 = m印刷処理.MakeSentence(Me.解決すべき課題, 24, vbCrLf, False)
        ' Records each column's wrapped line count so the row can be sized to the tallest column.
        mList.Add(複数行.行数) : PrintDataList.Add(複数行)

        複数行 = New m印刷処理.c複数行
        複数行.本文 = m印刷処理.MakeSentence(Me.長期目標, 12, vbCrLf, False)
        mList.Add(複数行.行数) : PrintDataList.Add(複数行)

        複数行 = New m印刷処理.c複数行
        複数行.本文 = m印刷処理.MakeSentence(Me.短期目標, 12, vbCrLf, False)
        mList.Add(複数行.行数) : PrintDataList.Add(複数行)

        ' Takes the maximum; for counts 3, 1 and 7 the result is 7.
        For Each i In mList
            If i > mMyGyoKaisu Then mMyGyoKaisu = i
        Next
        ' All columns share this count, so RowDataList(0).行数 in the page loop stands for the whole
        ' row.
        For Each 複数行 In PrintDataList : 複数行.行数 = mMyGyoKaisu : Next

        ' Sets every array to an upper bound of at least 5, so short text still gets a five-line
        ' box; with 7 lines the bound becomes 7. ReDim Preserve keeps the existing elements up to
        ' the new bound.
        For Each 複数行 In PrintDataList
            If mMyGyoKaisu <= 5 Then
                ReDim Preserve 複数行.見出し(5)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.見出し-mMyGyoKaisu
                ReDim Preserve 複数行.本文(5)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.本文-mMyGyoKaisu
            Else
                ReDim Preserve 複数行.見出し(mMyGyoKaisu)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.見出し-mMyGyoKaisu
                ReDim Preserve 複数行.本文(mMyGyoKaisu)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.本文-mMyGyoKaisu
            End If
        Next

        mPrintDataList.Add(PrintDataList)
        ' The result is a list of pages, each a list of rows, each a list of column blocks. The
        ' first page's capacity is the lines still free on the current page.
        mPDList = m印刷処理.ChangePageList(
                mPrintDataList,
                Int書き込み可能行数(Page数, Int1ページ目書き込み行, Int2ページ目以降行数),
                Int2ページ目以降行数,
                True)

        ' Counts pages within this block only; 1 is the page that was current on entry.
        Dim TmpPageNo As Integer = 0
        For Each PDList In mPDList         '1ページ目と2ページ目以降でループする（2つ配列内）→←ならば1行ずつ
            TmpPageNo += 1
            ' Each later page begins with a break, which archives the current cell list, starts a
            ' new list with the page header and resets RefTop and the line counter.
            If TmpPageNo <> 1 Then PrintPageBreak(Int1ページ目書き込み行, mデータ_基本情報, printWidth, RefTop, Page数, printCellList, ThisBlockPdList)
            GyoKaisu = 0

            For Each RowDataList In PDList    '行数分ループする（1行分）

                GyoKaisu += 1
                ' Advances the line budget by the row's shared line count, not by its padded array
                ' size.
                Int1ページ目書き込み行 += RowDataList(0).行数

                'GyoKaisu - 1の場合は PrintData(PrintPointTop)に追加、 それ以外の行はPrintData(PrintPointSub)に追加
                PrintBody1(TmpPageNo, printCellList, RefTop, RowDataList, GyoKaisu, printWidth)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Same flow as PrintParts課題目標, for two columns: the user's and family's wishes and the service
    ''' requests. Both are wrapped at 24 characters, padded to at least five lines and drawn by
    ''' PrintBody2.
    ''' </summary>
    Private Sub PrintParts希望お願い(mデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5,
                          printWidth As Integer, ByRef printCellList As List(Of c印刷_Cell),
                          ByRef Int1ページ目書き込み行 As Integer, Int2ページ目以降行数 As Integer, ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                          ByRef GyoKaisu As Integer, ByRef Page数 As Integer, ByRef RefTop As Integer)

        'PrintData配列化
        Dim mPrintDataList As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintDataList As List(Of m印刷処理.c複数行)

        Dim mPDList As List(Of List(Of List(Of m印刷処理.c複数行)))

        Dim mMyGyoKaisu As Integer = 0

        PrintDataList = New List(Of m印刷処理.c複数行)
        Dim mList As List(Of Integer)
        Dim 複数行 As m印刷処理.c複数行

        '当ブロック行数の取得→見出し、本文各行数の取得

        mList = New List(Of Integer)

        ' Headerデータ行の作成
        複数行 = New m印刷処理.c複数行
        複数行.本文 = m印刷処理.MakeSentence(Me.本人家族の希望, 24, vbCrLf, False)
        mList.Add(複数行.行数) : PrintDataList.Add(複数行)

        複数行 = New m印刷処理.c複数行
        複数行.本文 = m印刷処理.MakeSentence(Me.お願い, 24, vbCrLf, False)
        mList.Add(複数行.行数) : PrintDataList.Add(複数行)

        For Each i In mList
            If i > mMyGyoKaisu Then mMyGyoKaisu = i
        Next
        For Each 複数行 In PrintDataList : 複数行.行数 = mMyGyoKaisu : Next

        For Each 複数行 In PrintDataList
            If mMyGyoKaisu <= 5 Then
                ReDim Preserve 複数行.見出し(5)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.見出し-mMyGyoKaisu
                ReDim Preserve 複数行.本文(5)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.本文-mMyGyoKaisu
            Else
                ReDim Preserve 複数行.見出し(mMyGyoKaisu)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.見出し-mMyGyoKaisu
                ReDim Preserve 複数行.本文(mMyGyoKaisu)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.本文-mMyGyoKaisu
            End If
        Next

        mPrintDataList.Add(PrintDataList)

        'PrintDataListOfListの作成
        mPDList = New List(Of List(Of List(Of m印刷処理.c複数行)))
        mPDList = m印刷処理.ChangePageList(
                mPrintDataList,
                Int書き込み可能行数(Page数, Int1ページ目書き込み行, Int2ページ目以降行数),
                Int2ページ目以降行数,
                True)

        Dim TmpPageNo As Integer = 0
        For Each PDList In mPDList         '1ページ目と2ページ目以降でループする（2つ配列内）→←ならば1行ずつ
            TmpPageNo += 1

            If TmpPageNo <> 1 Then PrintPageBreak(Int1ページ目書き込み行, mデータ_基本情報, printWidth, RefTop, Page数, printCellList, ThisBlockPdList)
            GyoKaisu = 0

            For Each RowDataList In PDList    '行数分ループする（1行分）

                GyoKaisu += 1
                Int1ページ目書き込み行 += RowDataList(0).行数

                'GyoKaisu - 1の場合は PrintData(PrintPointTop)に追加、 それ以外の行はPrintData(PrintPointSub)に追加
                PrintBody2(TmpPageNo, printCellList, RefTop, RowDataList, GyoKaisu, printWidth)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Builds one row per time of day (morning, daytime, afternoon). Each row has item, content and
    ''' notes columns wrapped at 5, 8 and 14 characters and padded to at least nine lines, and the
    ''' rows are paged with ChangePageList like the other blocks. PrintBody3 draws them in the
    ''' right-hand column beside the schedule.
    ''' </summary>
    Private Sub PrintParts個別援助内容(mデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5,
                          printWidth As Integer, ByRef printCellList As List(Of c印刷_Cell),
                          ByRef Int1ページ目書き込み行 As Integer, Int2ページ目以降行数 As Integer, ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                          ByRef GyoKaisu As Integer, ByRef Page数 As Integer, ByRef RefTop As Integer, ByRef ScheduleTop As Integer)

        'PrintData配列化
        Dim mPrintDataList As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintDataList As List(Of m印刷処理.c複数行)
        Dim mPDList As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim MyGyoKaisu As Integer = 0

        Dim List一般情報 As List(Of List(Of String))
        Dim mList As List(Of Integer)
        Dim 複数行 As m印刷処理.c複数行
        Dim ListSub As List(Of String)

        'データの用意
        List一般情報 = New List(Of List(Of String))

        ' Each inner list holds item, content and notes in that order, matching the indexes 0, 1
        ' and 2 used when wrapping them.
        ListSub = New List(Of String)
        ListSub.Add(Me.項目_午前)
        ListSub.Add(Me.内容_午前)
        ListSub.Add(Me.留意事項_午前)
        List一般情報.Add(ListSub)

        ListSub = New List(Of String)
        ListSub.Add(Me.項目_日中)
        ListSub.Add(Me.内容_日中)
        ListSub.Add(Me.留意事項_日中)
        List一般情報.Add(ListSub)

        ListSub = New List(Of String)
        ListSub.Add(Me.項目_午後)
        ListSub.Add(Me.内容_午後)
        ListSub.Add(Me.留意事項_午後)
        List一般情報.Add(ListSub)

        For Each ListSub In List一般情報
            '行数分ループする（複数行のレコード１行分）

            PrintDataList = New List(Of m印刷処理.c複数行)
            mList = New List(Of Integer)
            ' Reset for each row, so each time-of-day row is sized only by its own tallest column.
            MyGyoKaisu = 0

            ' Headerデータ行の作成
            複数行 = New m印刷処理.c複数行
            複数行.本文 = m印刷処理.MakeSentence(ListSub(0), 5, vbCrLf, False)
            mList.Add(複数行.行数) : PrintDataList.Add(複数行)

            複数行 = New m印刷処理.c複数行
            複数行.本文 = m印刷処理.MakeSentence(ListSub(1), 8, vbCrLf, False)
            mList.Add(複数行.行数) : PrintDataList.Add(複数行)

            複数行 = New m印刷処理.c複数行
            複数行.本文 = m印刷処理.MakeSentence(ListSub(2), 14, vbCrLf, False)
            mList.Add(複数行.行数) : PrintDataList.Add(複数行)

            '開始・終了時刻を含めた1レコードの行数決定（これで最大行数分をループする）
            For Each i In mList
                If i > MyGyoKaisu Then MyGyoKaisu = i
            Next
            For Each 複数行 In PrintDataList : 複数行.行数 = MyGyoKaisu : Next

            '↓見出し（項目）・本文（内容）・見出し（留意事項）の見出し、本文において行数に基づくサイズ変更（見出し配列）
            For Each 複数行 In PrintDataList
                ' The minimum upper bound is 9, so with a 35 pitch each row box is at least (9 ×
                ' 35) + 10 = 325 tall.
                If MyGyoKaisu <= 9 Then
                    ReDim Preserve 複数行.見出し(9)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.見出し-mMyGyoKaisu
                    ReDim Preserve 複数行.本文(9)
                Else
                    ReDim Preserve 複数行.見出し(MyGyoKaisu)
                    ReDim Preserve 複数行.本文(MyGyoKaisu)
                End If
            Next
            ' Each time-of-day row becomes its own entry, so ChangePageList can split the block
            ' between rows.
            mPrintDataList.Add(PrintDataList)
        Next

        'PrintDataListOfListの作成
        mPDList = New List(Of List(Of List(Of m印刷処理.c複数行)))

        mPDList = m印刷処理.ChangePageList(
                mPrintDataList,
                Int書き込み可能行数(Page数, Int1ページ目書き込み行, Int2ページ目以降行数),
                Int2ページ目以降行数,
                True)

        Dim TmpPageNo As Integer = 0
        For Each PDList In mPDList         '1ページ目と2ページ目以降でループする（2つ配列内）→←ならば1行ずつ
            TmpPageNo += 1

            ' After a break the schedule stays on the previous page, so ScheduleTop is cleared to
            ' 0 and the later comparison keeps the right column's bottom.
            If TmpPageNo <> 1 Then
                ScheduleTop = 0
                PrintPageBreak(Int1ページ目書き込み行, mデータ_基本情報, printWidth, RefTop, Page数, printCellList, ThisBlockPdList) 'Js用画面ごとに出力
            End If

            GyoKaisu = 0
            For Each RowDataList In PDList
                GyoKaisu += 1
                Int1ページ目書き込み行 += RowDataList(0).行数

                'GyoKaisu - 1の場合は PrintData(PrintPointTop)に追加、 それ以外の行はPrintData(PrintPointSub)に追加
                PrintBody3(TmpPageNo, printCellList, RefTop, RowDataList, GyoKaisu, printWidth)

            Next
        Next
    End Sub
    ''' <summary>
    ''' Single-column version for the evaluation text: wrapped at 29 characters, padded to at least
    ''' three lines and drawn by PrintBody評価 under the evaluation heading.
    ''' </summary>
    Private Sub PrintParts評価(mデータ_基本情報 As Abstractデータ_提供サービス計画書_基本情報v5,
                          printWidth As Integer, ByRef printCellList As List(Of c印刷_Cell),
                          ByRef Int1ページ目書き込み行 As Integer, Int2ページ目以降行数 As Integer, ThisBlockPdList As List(Of List(Of c印刷_Cell)),
                          ByRef GyoKaisu As Integer, ByRef Page数 As Integer, ByRef RefTop As Integer, ByRef SyukanTop As Integer)

        'PrintData配列化
        Dim mPrintDataList As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintDataList As List(Of m印刷処理.c複数行)
        Dim mPDList As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim MyGyoKaisu As Integer = 0

        Dim mList As List(Of Integer)
        Dim 複数行 As m印刷処理.c複数行

        '行数分ループする（複数行のレコード１行分）

        PrintDataList = New List(Of m印刷処理.c複数行)

        '当ブロック行数の取得→見出し、本文各行数の取得

        mList = New List(Of Integer)

        ' Headerデータ行の作成
        複数行 = New m印刷処理.c複数行
        複数行.本文 = m印刷処理.MakeSentence(Me.評価, 29, vbCrLf, False)
        mList.Add(複数行.行数) : PrintDataList.Add(複数行)

        '開始・終了時刻を含めた1レコードの行数決定（これで最大行数分をループする）
        For Each i In mList
            If i > MyGyoKaisu Then MyGyoKaisu = i
        Next
        For Each 複数行 In PrintDataList : 複数行.行数 = MyGyoKaisu : Next

        '↓見出し（項目）・本文（内容）・見出し（留意事項）の見出し、本文において行数に基づくサイズ変更（見出し配列）
        For Each 複数行 In PrintDataList
            ' The minimum upper bound is 3, which gives a minimum box height of (3 × 35) + 10 =
            ' 115.
            If MyGyoKaisu <= 3 Then
                ReDim Preserve 複数行.見出し(3)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.見出し-mMyGyoKaisu
                ReDim Preserve 複数行.本文(3)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.本文-mMyGyoKaisu
            Else
                ReDim Preserve 複数行.見出し(MyGyoKaisu)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.見出し-mMyGyoKaisu
                ReDim Preserve 複数行.本文(MyGyoKaisu)     '行数に基づくサイズ変更宣言 ReDim-Preserve-複数行.本文-mMyGyoKaisu
            End If
        Next

        'PrintDataListOfListの作成
        mPrintDataList.Add(PrintDataList)

        mPDList = New List(Of List(Of List(Of m印刷処理.c複数行)))

        mPDList = m印刷処理.ChangePageList(
                mPrintDataList,
                Int書き込み可能行数(Page数, Int1ページ目書き込み行, Int2ページ目以降行数),
                Int2ページ目以降行数,
                True)

        Dim TmpPageNo As Integer = 0
        For Each PDList In mPDList         '1ページ目と2ページ目以降でループする（2つ配列内）→←ならば1行ずつ
            TmpPageNo += 1

            If TmpPageNo <> 1 Then
                ' The weekly table stays on the earlier page, so its bottom no longer counts.
                SyukanTop = 0
                PrintPageBreak(Int1ページ目書き込み行, mデータ_基本情報, printWidth, RefTop, Page数, printCellList, ThisBlockPdList) 'Js用画面ごとに出力
            End If
            GyoKaisu = 0
            For Each RowDataList In PDList
                GyoKaisu += 1
                Int1ページ目書き込み行 += RowDataList(0).行数

                'GyoKaisu - 1の場合は PrintData(PrintPointTop)に追加、 それ以外の行はPrintData(PrintPointSub)に追加
                PrintBody評価(TmpPageNo, printCellList, RefTop, RowDataList, GyoKaisu, printWidth)

            Next
        Next
    End Sub
    ''' <summary>
    ''' Adds a frameless cell at the fixed top 2820, centred across the full printWidth, that
    ''' carries the page number.
    ''' </summary>
    Private Sub PrintPageNo(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer)
        Dim 印刷用Cell As New c印刷_Cell
        pdList.Add(印刷用Cell) : With 印刷用Cell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9
            .top = 2820 : .left = 0 : .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = PageNo
        End With

    End Sub
#End Region

#Region "改頁印刷"
    ''' <summary>
    ''' Closes the current page and opens the next. The finished list is appended to
    ''' m印刷処理.PrintDataListOfList and to ThisBlockPdList, and printDataList is replaced by a new
    ''' list that callers see through ByRef. Page数 is incremented and the line counter is reset to
    ''' 0. The page header is redrawn on the new page, which leaves RefTop at 150, and 10 more puts
    ''' the cursor at 160.
    ''' </summary>
    Private Sub PrintPageBreak(
        ByRef Int1ページ目書き込み行 As Integer, kd As Abstractデータ_提供サービス計画書_基本情報v5,
        printWidth As Integer, ByRef RefTop As Integer, ByRef Page数 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)))

        RefTop = 0
        Int1ページ目書き込み行 = 0 : Page数 += 1

        'ThisBlockPdListの作成
        m印刷処理.PrintDataListOfList.Add(printDataList)
        ' The same list object goes into both collections.
        ThisBlockPdList.Add(printDataList)
        printDataList = New List(Of c印刷_Cell)


        PrintHeaderタイトルなど(kd, printWidth, printDataList, RefTop)

        RefTop = RefTop + 10
    End Sub

    ''' <summary>
    ''' Lines still free on the current page: 58 minus the lines written, e.g. 58 − 6 = 52. Right
    ''' after a break the counter is 0, so a block starting on a fresh page gets all 58.
    ''' </summary>
    Private Function Int書き込み可能行数(
    Page数 As Integer, Int1ページ目書き込み行 As Integer, Int2ページ目以降行数 As Integer) As Integer

        Return Int2ページ目以降行数 - Int1ページ目書き込み行

    End Function
#End Region

#Region "頭部"
    ''' <summary>
    ''' Draws the page header: an optional outer creation date, the plan number, the title, and the
    ''' author and creation-date lines. It leaves RefTop 50 below the title cell, that is at 150.
    ''' PrintPageBreak also calls it, so every page repeats the header.
    ''' </summary>
    Private Sub PrintHeaderタイトルなど(kd As Abstractデータ_提供サービス計画書_基本情報v5, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim cells(0) As String '9文字毎にスペース
        Dim p1, p2 As c印刷_Cell

        Dim kc As cCashRiyosya = mCashManager.Get利用者情報(kd.FK_利用者)

        ' The outer creation-date cell is drawn only when the print setting holds a date.
        If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then
            p1 = New c印刷_Cell
            pdList.Add(p1) : With p1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10 : .FontBold = False
                If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                    .Text1 = "作成年月日　　　年　　月　　日"
                Else
                    .Text1 = "作成年月日　" & FCLib.fc.d日付関係.和暦YMD(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = 570 : .left = 0 : .top = 0 : .height = 50
            End With          '頭部・作成年月日
        End If

        '頭部・No.～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10 : .FontBold = False
            .NoFrame = True
            .Text1 = "No. " & kd.計画書番号
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 0 : .top = 50 : .height = 50 : .width = 600
        End With
        '頭部・タイトル～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック" : .Fontsize = 13 : .FontBold = True
            .NoFrame = True
            ' The form flags take priority once they are set, choosing the prefix for the
            ' regional, care-prevention or plain day-care form. Otherwise the care-prevention
            ' prefix depends on argIs介護予防, with a smaller font for the cデータ_提供サービス計画書_通所リハビリ計画書
            ' type.
            If _Is通所介護計画書 Then
                If _Is帳票種類_地域通所 Then
                    .Text1 = "地域密着型" & 計画書タイトル
                ElseIf _Is帳票種類_介護予防 Then
                    .Text1 = "介護予防" & 計画書タイトル
                ElseIf _Is帳票種類_通所介護 Then
                    .Text1 = 計画書タイトル
                End If
            Else
                If Is帳票タイトルに介護予防を付ける Then
                    .Text1 = "介護予防" & 計画書タイトル
                    ' Compares the exact runtime type, so a type derived from it keeps size 13.
                    If Me.GetType() Is GetType(cデータ_提供サービス計画書_通所リハビリ計画書) Then
                        .Fontsize = 10
                    End If
                Else
                    .Text1 = 計画書タイトル
                End If
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = 600 : .top = 50 : .height = 50 : .width = 600
        End With

        ' The title cell is at top 50 with height 50, so RefTop becomes 150.
        RefTop = p1.top + p1.height + 50
        '頭部・作成者名～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        With p2
            If 作成者名 <> "" Then
                .Text1 = "作成者氏名：" & 作成者名
            Else
                .Text1 = "作成者氏名：" & Space(16)
            End If
            .Fontsize = 9 : .FontBold = False : .FontName = "ＭＳ ゴシック"
            .height = 45 : .left = .left + 100 : .NoFrame = True
            .WithUnderLine = 1
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With

        '頭部・作成年月日～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(作成年月日) = False Then
            p2.Text1 = "作成年月日：" & FCLib.fc.d日付関係.和暦YMD(Me.作成年月日, False)
        Else
            p2.Text1 = "作成年月日：　　　年　月　日"
        End If
        p2.WithUnderLine = 1
    End Sub

    ''' <summary>
    ''' Draws the support-goal heading and the gray header row: issue 890 wide, long-term and
    ''' short-term goals 450 each, matching the box widths PrintBody1 uses.
    ''' </summary>
    Private Sub PrintHeaderタイトル行(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim p1, p2 As c印刷_Cell

        '解決すべき課題行～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .top = RefTop : .Text1 = "【援助目標】" : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .NoFrame = True : .BackColor = Color.White : .height = 60
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9
        End With
        p2 = p1.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With p2
            .Text1 = "解決すべき課題（目標）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False : .BackColor = mPrintBackColor_Gray : .height = 50 : .width = 890
            .FontName = "ＭＳ ゴシック"
        End With

        ' RefTop is set here; the goal header cells on the right share the same top.
        RefTop = p2.top + p2.height  'RefTop更新

        '長期短期目標欄～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        With p2
            .FontName = "ＭＳ ゴシック"
            .Text1 = "長期目標"
            .width = 450
        End With
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        With p2
            p2.Text1 = "短期目標"
            .FontName = "ＭＳ ゴシック"
        End With
    End Sub
#End Region

#Region "基本情報ヘッダー"
    ''' <summary>
    ''' Draws the two-row user information grid (name, sex, birth date, age, care level; insured
    ''' number, insurer number, certification period), then the address and phone row. The name,
    ''' insured number, address, postal code and phone pass through ConvertSecretString with the
    ''' personal-information print option.
    ''' </summary>
    Private Sub PrintHeader利用者情報(kd As Abstractデータ_提供サービス計画書_基本情報v5, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim cells(0) As String, 住所All, 有効期間開始, 有効期間終了 As String
        Dim p1, p2 As c印刷_Cell

        Dim kc As cCashRiyosya = mCashManager.Get利用者情報(kd.FK_利用者)

        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10
            .Text1 = "利用者" : .Text2 = "氏　名" : .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .NoFrame = False
            .left = 0 : .top = RefTop : .height = 70 : .width = 150       '利用者名  : .left = 0
            .BackColor = mPrintBackColor_Gray
        End With

        ' p2 keeps a cell under the first label, so the second row can be built once the first row
        ' is finished.
        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)

        '利用者氏名
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 390
            .BackColor = Color.White
            Dim docText As String = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kc.simei, 0), "様", True)
            ' The name helper places the name with its honorific inside the cell, on one line if
            ' it fits or split over two.
            Dim Cell_renew As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行優先後2行分割(pdList, p1, docText, 10, 7, " ", 4, 0, 0)
        End With

        '性別
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .Text1 = "性別"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 100
            .BackColor = mPrintBackColor_Gray
        End With
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .Text1 = kc.seibetu
            .width = 100 : .BackColor = Color.White
        End With

        '生年月日
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .Text1 = "生年月日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 180
            .BackColor = mPrintBackColor_Gray
        End With

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .Text1 = FCLib.fc.d日付関係.和暦YMD(kc.birth, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .width = 310
            .BackColor = Color.White
        End With

        '年齢
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .Text1 = "年齢"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 100
            .BackColor = mPrintBackColor_Gray
        End With

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            ' Age is computed at the plan's creation date, not at today's date.
            .FontName = "ＭＳ ゴシック" : .Text1 = FCLib.fc.d日付関係.年齢(kc.birth, Me.作成年月日) & " 歳"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .width = 120
            .BackColor = Color.White
        End With

        '要介護度
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .Text1 = "要介護度"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 160
            .BackColor = mPrintBackColor_Gray
        End With

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .FontName = "ＭＳ ゴシック" : .Text1 = kd.要介護度
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .width = 180
            .BackColor = Color.White
        End With

        '被保険者番号
        With p2
            .FontName = "ＭＳ ゴシック" : .Text1 = "被保険者番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 270
            .BackColor = mPrintBackColor_Gray
        End With
        ' p1 now holds a cell under the second row's first label; it is reused for the address
        ' row.
        p1 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : With p2
            .FontName = "ＭＳ ゴシック" : .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.被保険者番号, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .width = 220
            .BackColor = Color.White
        End With

        '保険者番号
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : With p2
            .FontName = "ＭＳ ゴシック" : .Text1 = "保険者番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 220
            .BackColor = mPrintBackColor_Gray
        End With

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : With p2
            ' Only the first six characters of the insurer number are printed.
            .FontName = "ＭＳ ゴシック" : .Text1 = Microsoft.VisualBasic.Left(kd.保険者番号, 6) '6桁に合わせる
            .width = 130 : .BackColor = Color.White
        End With

        '有効期間
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : With p2
            .FontName = "ＭＳ ゴシック" : .Text1 = "認定の有効期間"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 300
            .BackColor = mPrintBackColor_Gray
        End With

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : With p2
            .FontName = "ＭＳ ゴシック"
            ' A missing start or end date prints a blank date template on its side of the range.
            If FCLib.mAdo.isNullDate(kd.認定有効期間開始) = False Then
                有効期間開始 = FCLib.fc.d日付関係.和暦YMD(kd.認定有効期間開始, False)
            Else
                有効期間開始 = "　　　年　月　日"
            End If

            If FCLib.mAdo.isNullDate(kd.認定有効期間終了) = False Then
                有効期間終了 = FCLib.fc.d日付関係.和暦YMD(kd.認定有効期間終了, False)
            Else
                有効期間終了 = "　　　年　月　日"
            End If
            .Text1 = 有効期間開始 & "～" & 有効期間終了
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 650
            .BackColor = Color.White
        End With

        '住所～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        With p1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "住　所"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 150
            .BackColor = mPrintBackColor_Gray
        End With

        ' RefTop moves to the bottom of the address label, the lowest row of this header.
        RefTop = p1.top + p1.height  'RefTop更新

        住所All = kd.本人連絡先_都道府県 & kd.本人連絡先_市区町村 & kd.利用者_住所1 & kd.利用者_住所2
        ' The address is wrapped at 34 characters; ReDim Preserve to bound 2 makes sure cells(1)
        ' and cells(2) exist even when wrapping gives one line or none.
        cells = m印刷処理.MakeSentence(m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 住所All, 0), 34, vbCrLf, False)
        ReDim Preserve cells(2)

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        With p1
            .FontName = "ＭＳ ゴシック"
            .Text1 = "〒 " & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.利用者_郵便番号, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 1240
            .BackColor = Color.White
        End With

        ' A frameless overlay, 220 to the right and 2 lower, carries the two address lines beside
        ' the postal code; when there is a second line the font drops to 8.
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)
        With p1
            .top = .top + 2
            .FontName = "ＭＳ ゴシック"
            .NoFrame = True
            .left = p1.left + 220

            .Text1 = cells(1) : .Text2 = cells(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .width = 1240
            .BackColor = Color.White
            .height = .height
            If cells(2) <> "" Then
                .Fontsize = 8
            End If
        End With

        '電話番号～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        ' Undoes the overlay offsets (top −2, left −220) so the phone cells line up with the
        ' framed row.
        With p1
            .top = .top - 2
            .FontName = "ＭＳ ゴシック"
            .NoFrame = False
            .left = p1.left - 220

            .Text1 = "電話番号"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .width = 160
            .BackColor = mPrintBackColor_Gray
            .height = .height
        End With

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        With p1
            .FontName = "ＭＳ ゴシック"
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.利用者_TEL, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 240
            .BackColor = Color.White
        End With
    End Sub
#End Region

#Region "本文（総合的な援助の方針など）"

    ''' <summary>
    ''' Draws one goal row as three framed boxes (890, 450 and 450 wide), with a frameless text cell
    ''' for each wrapped line inside each box. The box height is (array length − 1) × pSep + 10,
    ''' taken from the first column's array for all three boxes; with the five-line minimum that is
    ''' 5 × 35 + 10 = 185.
    ''' </summary>
    Private Sub PrintBody1(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                            StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim pSep As Integer = 35 : Dim tabMoment As Integer = 0
        Dim i As Integer, ms() As String
        Dim TempRefTop As Integer = RefTop
        Dim p1, p2 As c印刷_Cell


        ms = StrList(0).本文
        ' Makes sure ms(1) exists; wrapped lines are read from index 1 upward.
        If ms.Length <= 1 Then ReDim Preserve ms(1)


        ' When the first line still contains a carriage return, the line pitch drops to 10, which
        ' also shrinks the box: six elements give 5 × 10 + 10 = 60.
        If InStr(ms(1), vbCr) > 0 Then pSep = 10

        '１行目～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10 : .FontBold = False
            .Text1 = ""
            .NoFrame = False           '罫線表記
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = 0
            .height = ((ms.Length - 1) * pSep) + 10
            .width = 890
        End With
        ' Only the first box advances RefTop; the other two boxes reuse its top.
        RefTop = p1.top + p1.height

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        ' Text starts 5 below the box top, and each following line is a copy placed one pitch
        ' further down.
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5 : p2.left = p2.left + 1
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next

        ms = StrList(1).本文

        If ms.Length <= 1 Then ReDim Preserve ms(1)

        ' Copied to the right of the previous box and narrowed to 450; its height is not changed
        ' here.
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        p1.NoFrame = False : p1.width = 450
        p1.BackColor = Color.White

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next

        ms = StrList(2).本文

        If ms.Length <= 1 Then ReDim Preserve ms(1)

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        p1.NoFrame = False : p1.width = 450

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next

    End Sub

    ''' <summary>
    ''' Header row for the wishes block, 890 and 900 wide to match PrintBody2's boxes; it moves
    ''' RefTop below itself.
    ''' </summary>
    Private Sub PrintBody2Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim p1 As c印刷_Cell

        p1 = New c印刷_Cell
        pdList.Add(p1)
        With p1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10 : .FontBold = False
            .Text1 = "本人及び家族の希望"
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .top = RefTop : .left = 0 : .height = 50 : .width = 890

            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = p1.top + p1.height

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1
            .Text1 = "お願い（サービス提供上の留意点）" : .width = 900
        End With
    End Sub

    ''' <summary>
    ''' Two-column version of PrintBody1 for the wishes and the requests. The boxes are 890 and 900
    ''' wide, and the height again comes from the first column's array length.
    ''' </summary>
    Private Sub PrintBody2(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                            StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim pSep As Integer = 35 : Dim tabMoment As Integer = 0
        Dim i As Integer, ms() As String
        Dim TempRefTop As Integer = RefTop
        Dim p1, p2 As c印刷_Cell

        ms = StrList(0).本文
        If ms.Length <= 1 Then ReDim Preserve ms(1)


        If InStr(ms(1), vbCr) > 0 Then pSep = 10

        '１行目～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10 : .FontBold = False
            .Text1 = ""
            .NoFrame = False           '罫線表記
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = 0
            .height = ((ms.Length - 1) * pSep) + 10
            .width = 890
        End With
        RefTop = p1.top + p1.height

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5 : p2.left = p2.left + 1
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next

        ms = StrList(1).本文

        If ms.Length <= 1 Then ReDim Preserve ms(1)

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        ' 900 wide, so the row ends at 1790, the same right edge as the goal rows (890 + 450 +
        ' 450).
        p1.NoFrame = False : p1.width = 900
        p1.BackColor = Color.White

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next
    End Sub

    ''' <summary>
    ''' Draws the fixed programme grid. It has a 150-wide time column with 16 slots plus a blank
    ''' row, and a 540-wide content column running from the service start label through 14 programme
    ''' rows to the end label. Pick-up and drop-off markers sit at its top and bottom. The grid is
    ''' never split across pages, which is why PrintKeikakusyo checks for 1200 units first.
    ''' ScheduleTop receives the grid's bottom, and RefTop is left unchanged.
    ''' </summary>
    Private Sub PrintBodySchedule(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer, ByRef ScheduleTop As Integer)
        Dim cells(0) As String '9文字毎にスペース                                                      '■項目
        Dim p1, p2, p3 As c印刷_Cell

        p3 = New c印刷_Cell
        pdList.Add(p3) : With p3
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10
            .FontBold = False
            .Text1 = "【援助内容】"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = 0 : .height = 60 : .width = 600
        End With

        p1 = New c印刷_Cell         'プログラム欄CELL
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = 0 : .height = 60 : .width = 600
        End With

        p2 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.下, 1)

        p2.Text1 = "プログラム"
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        p2.width = 690 : p2.height = 50
        p2.NoFrame = False : p2.BackColor = mPrintBackColor_Gray

        p1 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.下, 1) '左上セル
        ' The time column starts right under the programme heading.
        p1.top = p2.top + p2.height
        p1.width = 150           '時間
        p1.NoFrame = False

        '時間見出し～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)

        ' Each slot stays empty when its time is a null date.
        If FCLib.mAdo.isNullDate(プログラム_時刻1) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻1, False)

        p2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        p2.BackColor = mPrintBackColor_Gray
        p2.FontName = "ＭＳ ゴシック"

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻2) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻2, False)
        p2.BackColor = Color.White
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻3) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻3, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻4) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻4, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻5) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻5, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻6) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻6, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻7) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻7, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻8) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻8, False)
        p2.BackColor = Color.White
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻9) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻9, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻10) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻10, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻11) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻11, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻12) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻12, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻13) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻13, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻14) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻14, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻15) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻15, False)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        If FCLib.mAdo.isNullDate(プログラム_時刻16) = False Then p2.Text1 = FCLib.fc.d日付関係.時間HM(プログラム_時刻16, False)
        ' The sixteenth slot is shaded like the first, matching the end label beside it.
        p2.BackColor = mPrintBackColor_Gray
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1)
        p2.Text1 = "" : p2.BackColor = Color.White

        '時間見出し枠～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : p1.width = 540

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)


        ' Pick-up markers are frameless cells laid over the content column's first row.
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)
        p1.NoFrame = True : p1.Text1 = "迎え" : p1.left = p1.left + 50 : p1.width = 100
        p1.TextAlignH = en.印刷セル_テキスト印刷位置.中央 : p1.FontName = "ＭＳ ゴシック"
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : p1.Text1 = "（" : p1.width = 70

        ' WithCircle marks the chosen answer; only an exact "有" or "無" matches.
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : p1.Text1 = "有" : If 迎え_有無 = "有" Then p1.WithCircle = 20
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : p1.Text1 = "・"
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : p1.Text1 = "無" : If 迎え_有無 = "無" Then p1.WithCircle = 20

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : p1.Text1 = "）"
        '提供内容～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～

        p2.BackColor = mPrintBackColor_Gray : p2.TextAlignH = en.印刷セル_テキスト印刷位置.中央 : p2.Text1 = "サービス提供開始"
        p2.FontName = "ＭＳ ゴシック"

        ' Content cells keep only the first 14 characters.
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容1, 14)
        p2.BackColor = Color.White
        p2.FontName = "ＭＳ ゴシック"

        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容2, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容3, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容4, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容5, 14)
        ' 内容14_旧昼食 prints sixth, between 内容5 and 内容6.
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容14_旧昼食, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容6, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容7, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容8, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容9, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容10, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容11, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容12, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = Microsoft.VisualBasic.Left(プログラム_内容13, 14)
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = "サービス提供終了"
        p2.BackColor = mPrintBackColor_Gray : p2.FontName = "ＭＳ ゴシック" : p2.TextAlignH = en.印刷セル_テキスト印刷位置.中央

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ""
        p2.BackColor = Color.White : p2.FontName = "ＭＳ ゴシック"
        ' Bottom of the grid; PrintKeikakusyo uses it to move the cursor past the schedule.
        ScheduleTop = p2.top + p2.height  '終了位置保存

        ' Drop-off markers are laid over the last blank row, in the same way as the pick-up
        ' markers at the top.
        p2 = p1.CellCopy(p2, pdList, en.印刷セル_コピー方向.上, 1)       '送り
        p2.NoFrame = True : p2.Text1 = "送り" : p2.left = p2.left + 50 : p2.width = 100
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        p2 = p1.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p2.Text1 = "（" : p2.width = 70
        p2 = p1.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p2.Text1 = "有" : If 送り_有無 = "有" Then p2.WithCircle = 20
        p2 = p1.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p2.Text1 = "・"
        p2 = p1.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p2.Text1 = "無" : If 送り_有無 = "無" Then p2.WithCircle = 20
        p2 = p1.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p2.Text1 = "）"
    End Sub

    ''' <summary>
    ''' Draws the support-item heading and its three column headers (220, 320 and 540 wide) from
    ''' left 710, so they end at 1790 and line up with PrintBody3's boxes.
    ''' </summary>
    Private Sub PrintBody3Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim p1, p2 As c印刷_Cell
        p1 = New c印刷_Cell
        pdList.Add(p1)
        With p1
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            .Text1 = "【個別援助内容】"
            .NoFrame = True : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = 710 : .height = 60 : .width = 1200
        End With

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)
        With p2
            .Text1 = "項　目" : .width = 220 : .height = 50
            .NoFrame = False : .BackColor = mPrintBackColor_Gray : .TextAlignH = en.印刷セル_テキスト印刷位置.中央
        End With
        ' RefTop moves under these headers, so the support rows begin beside the schedule grid
        ' rather than below it.
        RefTop = p2.top + p2.height  'RefTop更新

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        With p2
            .Text1 = "内　容" : .width = 320
        End With

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        With p2
            .Text1 = "留意事項" : .width = 540
        End With
    End Sub

    ''' <summary>
    ''' Three-column row (220, 320 and 540 wide, from left 710) for one time of day. It uses the
    ''' same box and line logic as PrintBody1; the nine-line minimum gives a box height of 325.
    ''' </summary>
    Private Sub PrintBody3(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                            StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim pSep As Integer = 35 : Dim tabMoment As Integer = 0
        Dim i As Integer, ms() As String
        Dim TempRefTop As Integer = RefTop
        Dim p1, p2 As c印刷_Cell

        ms = StrList(0).本文
        If ms.Length <= 1 Then ReDim Preserve ms(1)


        If InStr(ms(1), vbCr) > 0 Then pSep = 10

        '１行目～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10 : .FontBold = False
            .Text1 = ""
            .NoFrame = False           '罫線表記
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = 710
            .height = ((ms.Length - 1) * pSep) + 10
            .width = 220
        End With
        RefTop = p1.top + p1.height

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5 : p2.left = p2.left + 1
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next

        ms = StrList(1).本文

        If ms.Length <= 1 Then ReDim Preserve ms(1)

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        p1.NoFrame = False : p1.width = 320
        p1.BackColor = Color.White

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next

        ms = StrList(2).本文

        If ms.Length <= 1 Then ReDim Preserve ms(1)

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        p1.NoFrame = False : p1.width = 540

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next
    End Sub

    ''' <summary>
    ''' Draws the weekly table on the left: the service time range, the fee band and a row of
    ''' weekday boxes. It also draws the evaluation heading, date and evaluator on the right.
    ''' SyukanTop receives the bottom of the weekday mark row, and RefTop is set under the
    ''' evaluation date row, where PrintParts評価 starts.
    ''' </summary>
    Private Sub PrintBody週間(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer, ByRef SyukanTop As Integer)
        Dim cells(0) As String '9文字毎にスペース                                                      '■項目
        Dim p1, p2, p3, p4 As c印刷_Cell

        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10 : .FontBold = False
            .Text1 = "【週間予定表】"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' Starts 10 below the cursor to leave a gap after the support rows.
            .top = RefTop + 10 : .left = 0 : .height = 60 : .width = 690
        End With

        ' p4 is kept for later; it becomes the evaluation heading on the right.
        p4 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)

        p1.Text1 = "提供時間"
        p1.TextAlignH = en.印刷セル_テキスト印刷位置.中央
        p1.NoFrame = False : p1.BackColor = mPrintBackColor_Gray : p1.height = 50 : p1.width = 250
        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)

        p3 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)       '～行数
        p3.BackColor = Color.White

        ' The start time, tilde and end time are frameless overlays inside the white cell under
        ' the time heading.
        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.上, 1) : p3.NoFrame = True : p3.width = 100
        p3.Text1 = FCLib.fc.d日付関係.時間HM(提供開始時刻, False)
        p3.FontName = "ＭＳ ゴシック"

        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "～" : p3.width = 50
        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1)
        p3.Text1 = FCLib.fc.d日付関係.時間HM(提供終了時刻, False)
        p3.width = 100

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)

        p1.Text1 = "報酬区分" : p1.width = 440

        p3 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1) : p3.BackColor = Color.White
        p3.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.上, 1)
        ' An empty bound prints two spaces, so the fixed words that follow keep their place.
        If 報酬区分_最低時間 <> "" Then                                       '～時間
            p3.Text1 = 報酬区分_最低時間
        Else
            p3.Text1 = Space(2)
        End If

        p3.NoFrame = True : p3.width = 40
        p3.FontName = "ＭＳ ゴシック"
        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "時間以上" : p3.width = 180
        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1)
        If 報酬区分_最高時間 <> "" Then
            p3.Text1 = 報酬区分_最高時間
        Else
            p3.Text1 = Space(2)
        End If
        p3.width = 40
        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "時間未満" : p3.width = 180

        '～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～

        p2.top = p2.top + 50 : p2.height = 100
        ' p2 was created under the time heading; moved down 50 and made 100 high, it spans both
        ' weekday rows as their label.
        p2.Text1 = "利用予定" : p2.width = 220
        p3 = p1.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p3.BackColor = Color.White
        p3.width = 470

        p3 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.上, 1)
        p3.Text1 = "月"
        p3.FontName = "ＭＳ ゴシック"
        p3.height = 50
        p3.width = 65
        p3.NoFrame = True
        ' p2 becomes the first cell of the check-mark row under the weekday names.
        p2 = p1.CellCopy(p3, pdList, en.印刷セル_コピー方向.下, 1)
        SyukanTop = p2.top + p2.height  '週間予定表上端取得
        p3 = p2.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "火"
        p3 = p2.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "水"
        p3 = p2.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "木"
        p3 = p2.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "金"
        p3 = p2.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "土"
        p3 = p2.CellCopy(p3, pdList, en.印刷セル_コピー方向.右, 1) : p3.Text1 = "日"

        ' Each weekday cell shows ■ when the day is planned and □ otherwise.
        If Is利用予定_月 Then
            p2.Text1 = "■"
        Else
            p2.Text1 = "□"
        End If
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        If Is利用予定_火 Then
            p2.Text1 = "■"
        Else
            p2.Text1 = "□"
        End If
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        If Is利用予定_水 Then
            p2.Text1 = "■"
        Else
            p2.Text1 = "□"
        End If
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        If Is利用予定_木 Then
            p2.Text1 = "■"
        Else
            p2.Text1 = "□"
        End If
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        If Is利用予定_金 Then
            p2.Text1 = "■"
        Else
            p2.Text1 = "□"
        End If
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        If Is利用予定_土 Then
            p2.Text1 = "■"
        Else
            p2.Text1 = "□"
        End If
        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        If Is利用予定_日 Then
            p2.Text1 = "■"
        Else
            p2.Text1 = "□"
        End If

        ' Placed to the right of the weekly heading and nudged 30 further right.
        p4.Text1 = "【評価】"
        p4.left = p4.left + 30 : p4.FontName = "ＭＳ ゴシック"

        p2 = p2.CellCopy(p4, pdList, en.印刷セル_コピー方向.下, 1)
        p2.Text1 = "評価年月日"
        p2.NoFrame = False : p2.BackColor = mPrintBackColor_Gray : p2.height = 50 : p2.width = 250
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.中央 : p2.FontName = "ＭＳ ゴシック"

        ' The cursor moves under the evaluation date row, so the evaluation text starts there.
        RefTop = p2.top + p2.height  'RefTop更新

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p2.BackColor = Color.White : p2.width = 400
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        If FCLib.mAdo.isNullDate(評価年月日) = False Then
            p2.Text1 = FCLib.fc.d日付関係.和暦YMD(評価年月日, False)
        Else
            p2.Text1 = "　　　　年　月　日"
        End If
        p2.FontName = "ＭＳ ゴシック"

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1) : p2.Text1 = "評価者" : p2.width = 150
        p2.BackColor = mPrintBackColor_Gray
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.中央 : p2.FontName = "ＭＳ ゴシック"

        p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.右, 1)
        p2.Text1 = 評価者名
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.FontName = "ＭＳ ゴシック"
        p2.width = 270
        p2.BackColor = Color.White

    End Sub
#End Region

#Region "同意欄"

    ''' <summary>
    ''' Protected helper for derived classes. It prints the provision statement as one frameless
    ''' line at the cursor, in font 8 for the regional form and 9 otherwise, and moves RefTop 50
    ''' down; left −10 lets the text begin slightly left of the frame edge.
    ''' </summary>
    Protected Sub PrintParts提供明示文(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)

        Dim p1 As c印刷_Cell = New c印刷_Cell
        pdList.Add(p1) : With p1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = If(_Is帳票種類_地域通所, 8, 9)
            .FontBold = False
            .Text1 = Me.提供証明文
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = -10 : .height = 50 : .width = 690   '書式設定用に飛び出てる
        End With
        RefTop = p1.top + p1.height
    End Sub

    '2012.2.7 特定福祉用具対応
    Protected Sub PrintParts同意欄_交付欄(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        ' Prints the office name and contact phone at the cursor without moving RefTop. A name
        ' longer than 18 characters is wrapped at 18 over two lines in a 90-high cell, so length
        ' 25 takes the two-line branch and length 18 the one-line branch. Shorter names, or
        ' Nothing, print on one line at height 50.
        Dim p1 As New c印刷_Cell
        pdList.Add(p1)

        With p1
            .top = RefTop
            .NoFrame = True : .left = -10
            'なるべく事業所個別名称を2行に改行する
            If Me.事業所個別名称 IsNot Nothing AndAlso Me.事業所個別名称.Length > 18 Then
                Dim cells() As String = m印刷処理.MakeSentence(Me.事業所個別名称, 18, vbCrLf, False)
                ' Bound 2 makes sure both lines exist even if wrapping gives only one.
                ReDim Preserve cells(2)
                .Text1 = "事業者名称：" & cells(1) : .Text2 = "　　　　　　" & cells(2)
                .height = 90
            Else
                .Text1 = "事業者名称：" & Me.事業所個別名称
                .height = 50
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左 : .width = 900 : .FontName = "ＭＳ ゴシック" : .Fontsize = 10
        End With

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)
        With p1
            .Fontsize = 9
            ' The phone number comes from the subclass-supplied office cache.
            .Text1 = "事業所連絡先：" & get印刷用CashJigyosyo().TEL
        End With
    End Sub
    ''' <summary>
    ''' RefTopを書き換える
    ''' </summary>
    Protected Sub PrintParts利用者同意氏名欄(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        ' Prints the consent statement at left 890, then the consent date row and a 120-high
        ' signature box with a seal mark, and moves RefTop to the bottom of the signature box. The
        ' 10 margin lets the statement start left of the framed rows below.
        Const BarginLeft As Integer = 10 '飛び出るマージン
        Dim p1, p2sub As c印刷_Cell
        p1 = New c印刷_Cell
        pdList.Add(p1)

        With p1
            .NoFrame = True : .top = RefTop : .left = 900 - BarginLeft : .BackColor = Color.Transparent
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央 : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = Me.同意文 : .FontSet(9, "ＭＳ ゴシック", False, False)
            ' Shrinks the font by byte length: up to 56 stays at 9, 57–62 becomes 8, 63–70 becomes
            ' 7, and anything longer stays at 9.
            Dim ByteLength = FCLib.fc.s文字関係.ByteLengthFromString(.Text1)
            If Me.m同意欄_交付欄_印刷全角文字数28 < ByteLength AndAlso ByteLength <= m同意欄_交付欄_印刷全角文字数31 Then
                .FontSet(8, "ＭＳ ゴシック", False, False)
            ElseIf Me.m同意欄_交付欄_印刷全角文字数31 < ByteLength AndAlso ByteLength <= Me.m同意欄_交付欄_印刷全角文字数35 Then
                .FontSet(7, "ＭＳ ゴシック", False, False)
            End If
            .height = 50 : .width = 700
        End With
        '同意日
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)
        With p1
            ' Shifts right by the margin and down 10, so the framed rows start at 900.
            .left += BarginLeft : .top += 10
            .NoFrame = False : .BackColor = mPrintBackColor_Gray
            .Text1 = "同意日" : .FontSet(9, "ＭＳ ゴシック", False, False) : .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .height = 50 : .width = 350
        End With
        p2sub = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        With p2sub
            .TextAlignH = en.印刷セル_テキスト印刷位置.右 : .BackColor = Color.Transparent
            .Text1 = "　　　　　年　　　月　　　日 " : .width = 540
        End With
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)
        With p1
            .Text1 = "利用者同意署名欄" : .Text2 = "（代筆者署名欄）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .NoFrame = False : .width = 350
            ' Three 40-high lines hold the signature and proxy labels.
            .height = 3 * 40
            .FontName = "ＭＳ ゴシック"
        End With
        '余白設定

        RefTop = p1.top + p1.height

        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        With p1
            .BackColor = Color.Transparent : .width = 540
        End With
        '捺印枠
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)
        With p1
            .NoFrame = True : .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .top += 40 : .height = 40 : .Text1 = "印　"
        End With
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)
        p1.Text1 = "（" & Space(14) & "）"


    End Sub

    ''' <summary>
    ''' Same layout as the consent field, for the delivery statement, but it starts 30 below the
    ''' given top and has a 60-high signer box. The ByRef top ends at the bottom of that box.
    ''' </summary>
    Protected Sub PrintParts交付日_交付者署名欄(ByRef pdList As List(Of c印刷_Cell), ByRef TopOf同意欄の開始 As Integer)
        TopOf同意欄の開始 += 30
        Const BarginLeft As Integer = 10 '飛び出るマージン
        Dim p1, p2sub As c印刷_Cell
        p1 = New c印刷_Cell
        pdList.Add(p1)

        With p1
            .NoFrame = True : .top = TopOf同意欄の開始 : .left = 900 - BarginLeft : .BackColor = Color.Transparent
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央 : .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Text1 = Me.交付文 : .FontSet(9, "ＭＳ ゴシック", False, False)
            ' Same byte-length font rule as the consent statement: 57–62 bytes gives 8, 63–70
            ' gives 7.
            Dim ByteLength = FCLib.fc.s文字関係.ByteLengthFromString(.Text1)
            If Me.m同意欄_交付欄_印刷全角文字数28 < ByteLength AndAlso ByteLength <= m同意欄_交付欄_印刷全角文字数31 Then
                .FontSet(8, "ＭＳ ゴシック", False, False)
            ElseIf Me.m同意欄_交付欄_印刷全角文字数31 < ByteLength AndAlso ByteLength <= Me.m同意欄_交付欄_印刷全角文字数35 Then
                .FontSet(7, "ＭＳ ゴシック", False, False)
            End If
            .height = 50 : .width = 700
        End With
        '交付日
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)
        With p1
            .left += BarginLeft : .top += 10
            .NoFrame = False : .BackColor = mPrintBackColor_Gray
            .Text1 = "交付日" : .FontSet(9, "ＭＳ ゴシック", False, False) : .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .height = 50 : .width = 350
        End With
        p2sub = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        With p2sub
            .TextAlignH = en.印刷セル_テキスト印刷位置.右 : .BackColor = Color.Transparent
            .Text1 = "　　　　　年　　　月　　　日 " : .width = 540
        End With
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1)
        With p1
            .Text1 = "交付者署名欄"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .NoFrame = False : .height = 60 : .width = 350
            .FontName = "ＭＳ ゴシック"
        End With
        '余白設定
        TopOf同意欄の開始 = p1.top + p1.height
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1)
        With p1
            .BackColor = Color.Transparent : .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .width = 540
            .Text1 = Space(26) & "印"
            .FontName = "ＭＳ ゴシック"

        End With

    End Sub

#End Region


#Region "aftereffect"
    ''' <summary>
    ''' Draws the evaluation text as one framed box from left 720, 1070 wide so it ends at 1790 like
    ''' the rows above, with one frameless cell per wrapped line, and moves RefTop below it.
    ''' </summary>
    Private Sub PrintBody評価(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                            StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim pSep As Integer = 35 : Dim tabMoment As Integer = 0
        Dim i As Integer, ms() As String
        Dim TempRefTop As Integer = RefTop
        Dim p1, p2 As c印刷_Cell

        ms = StrList(0).本文
        If ms.Length <= 1 Then ReDim Preserve ms(1)


        If InStr(ms(1), vbCr) > 0 Then pSep = 10

        '１行目～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～～
        p1 = New c印刷_Cell
        pdList.Add(p1) : With p1

            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10 : .FontBold = False
            .Text1 = ""
            .NoFrame = False           '罫線表記
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = RefTop : .left = 720
            .height = ((ms.Length - 1) * pSep) + 10
            .width = 1070
        End With
        RefTop = p1.top + p1.height

        p2 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.上, 1)

        p2.FontBold = False                                                         '■項目
        p2.NoFrame = True
        p2.Text1 = ms(1)
        p2.TextAlignH = en.印刷セル_テキスト印刷位置.左
        p2.top = p2.top + 5 : p2.left = p2.left + 1
        p2.height = pSep

        For i = 2 To UBound(ms)
            p2 = p2.CellCopy(p2, pdList, en.印刷セル_コピー方向.下, 1) : p2.Text1 = ms(i)
        Next
    End Sub

#End Region

#Region "説明日等"
    ''' <summary>
    ''' Prints the explanation date and explainer rows from the left edge after a gap of 10. RefTop
    ''' ends under the explainer label, and the seal mark is placed in the cell to its right.
    ''' </summary>
    Protected Sub PrintParts説明日_説明者(ByRef RefTop As Integer, pdList As List(Of c印刷_Cell))
        RefTop += 10 : Dim p1, p1sub As c印刷_Cell
        p1 = New c印刷_Cell
        pdList.Add(p1)
        With p1
            .top = RefTop : .left = 0 : .NoFrame = False : .Text1 = "説明日"
            .width = 140 : .height = 50 : .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央 : .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
        End With
        p1sub = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.右, 1) : With p1sub
            .Text1 = "　　" & Space(4 * 2) & "年　　月　　日" : .width = 750
            .BackColor = Color.White : .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With
        p1 = p1.CellCopy(p1, pdList, en.印刷セル_コピー方向.下, 1) : With p1
            .Text1 = "説明者"
        End With
        RefTop = p1.top + p1.height
        '捺印枠
        p1sub = p1sub.CellCopy(p1sub, pdList, en.印刷セル_コピー方向.下, 1)
        With p1sub
            .TextAlignH = en.印刷セル_テキスト印刷位置.右
            .Text1 = "印　　"
        End With

    End Sub
#End Region

End Class
