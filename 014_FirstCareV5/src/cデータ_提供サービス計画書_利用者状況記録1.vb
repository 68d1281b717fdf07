' Holds one row of the user-status table, keyed by FK_利用者, FK_計画基準 and サービス区分, together with two
' companion records (記録2 and 記録3) that share that key. LoadData first loads this row through the
' base class, then uses the key to reload both companions. SaveData_Lock直後 saves the companions:
' on insert it copies the key fields into them, and on update it refreshes their user fields.
' PrintKeikakusyo builds the printed form as lists of c印刷_Cell. It turns texts into c複数行 line
' blocks, splits the blocks across pages with ChangePageList, draws each row with a Body method
' that moves RefTop down the page, and finally adds headers and page numbers to every page. Page
' capacity is shared through Int1ページ目書き込み行, which Int書き込み可能行数 subtracts from the 25 lines of the
' first page or the 65 lines of each later page.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FirstCareV5.m印刷処理
Public Class cデータ_提供サービス計画書_利用者状況記録1
    Inherits cデータ_基本

    '  T_サービス計画_提供_利用者状況記録1エンティティクラス

    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer

    Public サービス区分 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    ''' <summary>
    ''' PrintHeader prints this as a Japanese-era date when it is set; when it is a null date, only
    ''' the label is printed.
    ''' </summary>
    Public 作成日 As Date
    Public 作成者 As String

    ''' <summary>
    ''' There are seven areas. Each has a base string plus _必要性 and _介助 variants, and
    ''' PrintKeikakusyo prints the three strings of one area side by side in a single table row.
    ''' </summary>
    Public 生活状態_歩行 As String
    Public 生活状態_食事 As String
    Public 生活状態_排泄 As String
    Public 生活状態_入浴 As String
    Public 生活状態_整容 As String
    Public 生活状態_意思疎通 As String
    Public 生活状態_その他 As String
    Public 生活状態_歩行_必要性 As String
    Public 生活状態_食事_必要性 As String
    Public 生活状態_排泄_必要性 As String
    Public 生活状態_入浴_必要性 As String
    Public 生活状態_整容_必要性 As String
    Public 生活状態_意思疎通_必要性 As String
    Public 生活状態_その他_必要性 As String
    Public 生活状態_歩行_介助 As String
    Public 生活状態_食事_介助 As String
    Public 生活状態_排泄_介助 As String
    Public 生活状態_入浴_介助 As String
    Public 生活状態_整容_介助 As String
    Public 生活状態_意思疎通_介助 As String
    Public 生活状態_その他_介助 As String

    ''' <summary>
    ''' Companion records. The parameterless constructor creates them and LoadData replaces them
    ''' with fresh, loaded instances. The two-argument constructor does not create them.
    ''' </summary>
    Private _記録2データ As cデータ_提供サービス計画書_利用者状況記録2
    Private _記録3データ As cデータ_提供サービス計画書_利用者状況記録3

    ''' <summary>
    ''' Running count of text lines already placed on the current page. It is reset to 0 whenever a
    ''' new page starts and is subtracted from the page capacity in Int書き込み可能行数.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ''' <summary>
    ''' Line capacity of every page after the first. The first page allows 25 lines, as set in
    ''' Int書き込み可能行数.
    ''' </summary>
    Private Int2ページ目以降行数 As Integer = 65

    ''' <summary>
    ''' The setter replaces the companion object as given; nothing is loaded. A later LoadData
    ''' discards whatever was set here.
    ''' </summary>
    Public Property 記録2データ As cデータ_提供サービス計画書_利用者状況記録2
        Get
            Return _記録2データ
        End Get
        Set(value As cデータ_提供サービス計画書_利用者状況記録2)
            _記録2データ = value
        End Set
    End Property

    Public Property 記録3データ As cデータ_提供サービス計画書_利用者状況記録3
        Get
            Return _記録3データ
        End Get
        Set(value As cデータ_提供サービス計画書_利用者状況記録3)
            _記録3データ = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the runtime type, so a derived instance reports its own class rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Binds to the fixed table name with no item list. It then pre-creates both companions so that
    ''' saving or printing before LoadData does not hit a Nothing companion.
    ''' </summary>
    Public Sub New()
        MyClass.New(Nothing, "T_サービス計画_提供_利用者状況記録1")

        _記録2データ = New cデータ_提供サービス計画書_利用者状況記録2
        _記録3データ = New cデータ_提供サービス計画書_利用者状況記録3
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        ' After the base has been built from itemList and tblName, the two key fields and the
        ' three user fields are passed to ModifyList one by one.
        ModifyList("FK_計画基準")
        ModifyList("計画書番号")

        ModifyList("サービス区分")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")

    End Sub

    ''' <summary>
    ''' Returns False as soon as the base load fails, and in that case the companions are left
    ''' untouched. Otherwise it returns True, whatever the companion loads return.
    ''' </summary>
    Public Overloads Overrides Function LoadData(Optional defaultTblName As String = "", Optional defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean


        If Not MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr) Then Return False

        Dim FindStr As String
        ' Single quotes in the user key are doubled so they cannot end the string literal, while
        ' the numeric keys are quoted as given. Example: user A'01, plan basis 5, category 2 give
        ' [FK_利用者] = 'A''01' And [FK_計画基準] ='5' And [サービス区分] = '2'.
        FindStr = String.Format("[FK_利用者] = '{0}' And [FK_計画基準] ='{1}' And [サービス区分] = '{2}'", Replace(FK_利用者, "'", "''"), FK_計画基準, サービス区分)

        ' New instances are created before loading, so values from a previously loaded record
        ' cannot remain in the companions.
        _記録2データ = New cデータ_提供サービス計画書_利用者状況記録2
        _記録2データ.LoadData("T_サービス計画_提供_利用者状況記録2", FindStr, "")
        _記録3データ = New cデータ_提供サービス計画書_利用者状況記録3
        _記録3データ.LoadData("T_サービス計画_提供_利用者状況記録3", FindStr, "")

        Return True

    End Function

    ''' <summary>
    ''' Always returns True; the results of the companion SaveData calls are not checked. On insert,
    ''' each companion receives this row's category, plan basis, plan number, user key and name, and
    ''' is then saved as new.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean

        If isNew = True Then

            With _記録2データ
                .サービス区分 = サービス区分
                .FK_計画基準 = FK_計画基準
                .計画書番号 = 計画書番号
                .FK_利用者 = FK_利用者
                .利用者_氏名 = 利用者_氏名

                .SaveData(True, "", "")
            End With

            With _記録3データ
                .サービス区分 = サービス区分
                .FK_計画基準 = FK_計画基準
                .計画書番号 = 計画書番号
                .FK_利用者 = FK_利用者
                .利用者_氏名 = 利用者_氏名

                .SaveData(True, "", "")
            End With

        Else
            ' On update, the user key and name come from the currently selected user in
            ' mFirstCare_共通情報 rather than from this object's FK_利用者. Each companion is then saved
            ' against its own 更新キー.
            _記録2データ.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            _記録2データ.利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
            _記録2データ.SaveData(False, "", _記録2データ.更新キー)
            _記録3データ.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            _記録3データ.利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
            _記録3データ.SaveData(False, "", _記録3データ.更新キー)

        End If
        Return True
    End Function

    ''' <summary>
    ''' 利用者状況記録1
    ''' </summary>
    Public Sub PrintKeikakusyo(ByVal kd As cデータ_提供サービス計画書_基本, ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, Optional ByVal iIsヘッダー印刷なし As Boolean = False,
                               Optional iIs訪問看護 As Boolean = False)

        'ヘッダー
        Dim MakeSentenceList As New List(Of List(Of m印刷処理.c複数行))
        ' PrintKeikakusyo prints six sections in order: the three free-text blocks, the 生活状態
        ' table, ケアプランの概要, the 希望するサービス内容 row and the 留意点 block. printDataList is the page being
        ' filled. When a page is full, the list is added to both m印刷処理.PrintDataListOfList and the
        ' local list and is then replaced, so the caller's ByRef variable ends up holding the
        ' last, still-open page. RefTop is the vertical cursor.
        Dim MakeSentence As New m印刷処理.c複数行

        '全ページのリスト
        Dim PrintDataListOfList As New List(Of List(Of c印刷_Cell))
        Dim MaxGyou As Integer
        Dim rowCount As Integer
        Dim IntBun As List(Of List(Of List(Of m印刷処理.c複数行)))
        ' Number of page breaks taken so far. Zero means the output is still on the first page,
        ' which makes Int書き込み可能行数 use the 25-line capacity.
        Dim IntPage数 As Integer

        Dim MakeSentenceList2 As New List(Of m印刷処理.c複数行)

        Dim Page数Set As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim PageList As List(Of List(Of m印刷処理.c複数行))
        Dim PageNo As Integer
        Dim PageCount As Integer

        Dim Int改行 As Integer = 0
        ' Line counts of the cells in one table row, so that the tallest cell sets the height of
        ' the whole row.
        Dim IntMaxGyouSuu(0) As Integer



        MaxGyou = 0

        '利用者状況記録1部分
        rowCount = 0
        MakeSentenceList2 = New List(Of m印刷処理.c複数行)
        MakeSentence = New c複数行

        ' MakeSentence converts the heading and the body into line arrays. The heading and the
        ' body get different numeric limits, and later sections pass other limits to suit their
        ' column.
        MakeSentence.見出し = m印刷処理.MakeSentence("【健康状態】", 8, vbCrLf, False)
        MakeSentence.本文 = m印刷処理.MakeSentence(_記録3データ.健康状態, 36, vbCrLf, False)

        ' Sets both arrays to the upper bound 行数, so the heading and the body have the same line
        ' count. Any added entries are Nothing. The Body methods read lines from index 1 up to the
        ' upper bound.
        ReDim Preserve MakeSentence.見出し(MakeSentence.行数)
        ReDim Preserve MakeSentence.本文(MakeSentence.行数)
        MakeSentenceList2.Add(MakeSentence)
        ' Each block is wrapped in its own one-cell row list, so ChangePageList can put a page
        ' break between any two of the blocks.
        MakeSentenceList.Add(MakeSentenceList2)


        MakeSentenceList2 = New List(Of m印刷処理.c複数行)
        MakeSentence = New c複数行
        MakeSentence.見出し = m印刷処理.MakeSentence("【通院状況】", 8, vbCrLf, False)
        MakeSentence.本文 = m印刷処理.MakeSentence(_記録3データ.通院状況, 36, vbCrLf, False)
        ReDim Preserve MakeSentence.見出し(MakeSentence.行数)
        ReDim Preserve MakeSentence.本文(MakeSentence.行数)
        MakeSentenceList2.Add(MakeSentence)
        MakeSentenceList.Add(MakeSentenceList2)

        MakeSentenceList2 = New List(Of m印刷処理.c複数行)
        MakeSentence = New c複数行

        MakeSentence.見出し = m印刷処理.MakeSentence("【ご家族の習慣的・個別的な介護方法】", 9, vbCrLf, False)
        MakeSentence.本文 = m印刷処理.MakeSentence(_記録3データ.家族の介護方法, 36, vbCrLf, False)
        ReDim Preserve MakeSentence.見出し(MakeSentence.行数)
        ReDim Preserve MakeSentence.本文(MakeSentence.行数)
        MakeSentenceList2.Add(MakeSentence)
        MakeSentenceList.Add(MakeSentenceList2)

        '改行する
        PageCount = 0
        IntPage数 = 0
        ' The line counter starts at zero, so for this first split Int書き込み可能行数(0) returns the full
        ' 25 lines. Later pages receive Int2ページ目以降行数.
        Int1ページ目書き込み行 = 0
        Page数Set = ChangePageList(MakeSentenceList, Int書き込み可能行数(IntPage数), Int2ページ目以降行数, True)
        PageNo = 0

        For Each PageList In Page数Set
            PageNo = PageNo + 1
            ' Every page after the first starts at RefTop 200 with an empty line count. The page
            ' that was just finished is stored in both page lists before a new list is started.
            If PageNo <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0   '2014.09.16
                IntPage数 = IntPage数 + 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                PrintDataListOfList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If

            rowCount = 0
            For Each MakeSentenceList2 In PageList
                rowCount = rowCount + 1

                ' Adds the row's line count, taken from its first cell, to the page counter. This
                ' reduces the capacity given to the next section. Example: blocks of 3, 2 and 4
                ' lines on page 1 leave 25 − 9 = 16 lines.
                Int1ページ目書き込み行 = Int1ページ目書き込み行 + MakeSentenceList2(0).行数
                PrintKeikakusyoBody1(PageNo, printDataList, RefTop, MakeSentenceList2, rowCount, printWidth)
            Next
        Next

        ' When the cursor is at or below 2200, a new page is started before the 50-high 生活状態 title
        ' is drawn, so the title does not sit alone at the foot of the page.
        If RefTop >= 2200 Then
            RefTop = 200
            Int1ページ目書き込み行 = 0    '2014.09.16
            IntPage数 = IntPage数 + 1
            m印刷処理.PrintDataListOfList.Add(printDataList)
            PrintDataListOfList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
        End If

        PrintKeikakusyoBody2Tytle(printDataList, RefTop, printWidth)

        ' One entry per living area, in the fixed order in which the table rows are printed.
        Dim StrList() As c必要性Str
        Dim StrListElement As c必要性Str

        ReDim StrList(6)
        StrList(0) = New c必要性Str
        StrList(0).見出し = "歩　　行"
        StrList(0).本文 = 生活状態_歩行
        StrList(0).介助 = 生活状態_歩行_介助
        StrList(0).必要性 = 生活状態_歩行_必要性

        StrList(1) = New c必要性Str
        StrList(1).見出し = "食　　事"
        StrList(1).本文 = 生活状態_食事
        StrList(1).介助 = 生活状態_食事_介助
        StrList(1).必要性 = 生活状態_食事_必要性

        StrList(2) = New c必要性Str
        StrList(2).見出し = "排　　泄"
        StrList(2).本文 = 生活状態_排泄
        StrList(2).介助 = 生活状態_排泄_介助
        StrList(2).必要性 = 生活状態_排泄_必要性

        StrList(3) = New c必要性Str
        StrList(3).見出し = "入　　浴"
        StrList(3).本文 = 生活状態_入浴
        StrList(3).介助 = 生活状態_入浴_介助
        StrList(3).必要性 = 生活状態_入浴_必要性

        StrList(4) = New c必要性Str
        StrList(4).見出し = "整　　容"
        StrList(4).本文 = 生活状態_整容
        StrList(4).介助 = 生活状態_整容_介助
        StrList(4).必要性 = 生活状態_整容_必要性

        StrList(5) = New c必要性Str
        StrList(5).見出し = "意思疎通"
        StrList(5).本文 = 生活状態_意思疎通
        StrList(5).介助 = 生活状態_意思疎通_介助
        StrList(5).必要性 = 生活状態_意思疎通_必要性

        StrList(6) = New c必要性Str
        StrList(6).見出し = "その他"
        StrList(6).本文 = 生活状態_その他
        StrList(6).介助 = 生活状態_その他_介助
        StrList(6).必要性 = 生活状態_その他_必要性

        MakeSentenceList = New List(Of List(Of m印刷処理.c複数行))

        '段落
        For Each StrListElement In StrList
            ' Both counts are reset for each row. The first cell holds the area name as its
            ' heading and the description as its body. The second cell uses its heading slot for
            ' 必要性 and its body slot for 介助.
            ReDim IntMaxGyouSuu(1)
            MaxGyou = 0

            MakeSentenceList2 = New List(Of m印刷処理.c複数行)
            MakeSentence = New c複数行
            MakeSentence.見出し = m印刷処理.MakeSentence(StrListElement.見出し, 8, vbCrLf, False)
            MakeSentence.本文 = m印刷処理.MakeSentence(StrListElement.本文, 14, vbCrLf, False)
            IntMaxGyouSuu(0) = MakeSentence.行数
            MakeSentenceList2.Add(MakeSentence)

            MakeSentence = New c複数行
            MakeSentence.見出し = m印刷処理.MakeSentence(StrListElement.必要性, 5, vbCrLf, False)
            MakeSentence.本文 = m印刷処理.MakeSentence(StrListElement.介助, 5, vbCrLf, False)
            IntMaxGyouSuu(1) = MakeSentence.行数
            MakeSentenceList2.Add(MakeSentence)

            ' Takes the largest line count in the row. Example: a 3-line description with a 1-line
            ' 介助 gives MaxGyou 3, and both cells are set to 3.
            For Each GyouList As Integer In IntMaxGyouSuu
                If GyouList > MaxGyou Then MaxGyou = GyouList
            Next
            For Each MakeSentence In MakeSentenceList2
                MakeSentence.行数 = MaxGyou
            Next

            ' The Body methods size the whole row from the length of StrList(0).見出し. Padding every
            ' array to MaxGyou therefore makes the row tall enough for its longest column, and all
            ' columns index the same range.
            For Each MakeSentence In MakeSentenceList2
                ReDim Preserve MakeSentence.見出し(MaxGyou)
                ReDim Preserve MakeSentence.本文(MaxGyou)
            Next
            MakeSentenceList.Add(MakeSentenceList2)
        Next

        '改行する
        IntBun = New List(Of List(Of List(Of m印刷処理.c複数行)))
        ' IntPage数 tells whether earlier sections already broke the page. When it is nonzero, the
        ' capacity is 65 minus the lines already used instead of 25 minus those lines.
        IntBun = ChangePageList(MakeSentenceList, Int書き込み可能行数(IntPage数), Int2ページ目以降行数, True)
        PageNo = 0
        For Each PageList In IntBun
            PageNo = PageNo + 1
            If PageNo <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0    '2014.09.16
                IntPage数 = IntPage数 + 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                PrintDataListOfList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If

            rowCount = 0
            For Each RowList As List(Of m印刷処理.c複数行) In PageList
                rowCount = rowCount + 1
                Int1ページ目書き込み行 = Int1ページ目書き込み行 + RowList(0).行数
                ' Draws the four-column life-state row.
                PrintKeikakusyoBody3(PageNo, printDataList, RefTop, RowList, rowCount, printWidth)
            Next
        Next

        MakeSentenceList = New List(Of List(Of m印刷処理.c複数行))
        MakeSentenceList2 = New List(Of m印刷処理.c複数行)
        MakeSentence = New c複数行

        ' Same single-block layout as the first three sections, this time using the care-plan
        ' summary from 記録2.
        MakeSentence.見出し = m印刷処理.MakeSentence("【ケアプランの概要】", 10, vbCrLf, False)
        MakeSentence.本文 = m印刷処理.MakeSentence(_記録2データ.ケアプランの概要, 36, vbCrLf, False)
        ReDim Preserve MakeSentence.見出し(MakeSentence.行数)
        ReDim Preserve MakeSentence.本文(MakeSentence.行数)
        MakeSentenceList2.Add(MakeSentence)
        MakeSentenceList.Add(MakeSentenceList2)

        IntBun = New List(Of List(Of List(Of m印刷処理.c複数行)))
        '改行する
        IntBun = ChangePageList(MakeSentenceList, Int書き込み可能行数(IntPage数), Int2ページ目以降行数, True)
        PageNo = 0
        For Each PageList In IntBun
            PageNo = PageNo + 1
            If PageNo <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0   '2014.09.16
                IntPage数 = IntPage数 + 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                PrintDataListOfList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)

            End If
            rowCount = 0
            For Each RowList As List(Of m印刷処理.c複数行) In PageList
                rowCount = rowCount + 1

                Int1ページ目書き込み行 = Int1ページ目書き込み行 + RowList(0).行数
                PrintKeikakusyoBody1(PageNo, printDataList, RefTop, RowList, rowCount, printWidth)
            Next
        Next


        ' The threshold here is 2400, against 2200 before the 生活状態 title.
        If RefTop >= 2400 Then
            RefTop = 200
            Int1ページ目書き込み行 = 0    '2014.09.16
            IntPage数 = IntPage数 + 1
            m印刷処理.PrintDataListOfList.Add(printDataList)
            PrintDataListOfList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
        End If


        PrintKeikakusyoBody4Tytle(printDataList, RefTop, printWidth)

        MakeSentenceList = New List(Of List(Of m印刷処理.c複数行))

        ' A single two-cell row: the day/time column and the content column. The taller of the two
        ' sets the row height, as in the life-state rows.
        ReDim IntMaxGyouSuu(1)
        MaxGyou = 0

        MakeSentenceList2 = New List(Of m印刷処理.c複数行)
        MakeSentence = New c複数行
        MakeSentence.見出し = m印刷処理.MakeSentence("曜日・時間", 8, vbCrLf, False)
        MakeSentence.本文 = m印刷処理.MakeSentence(_記録2データ.希望サービス曜日時間, 10, vbCrLf, False)
        IntMaxGyouSuu(0) = MakeSentence.行数
        MakeSentenceList2.Add(MakeSentence)

        MakeSentence = New c複数行
        MakeSentence.見出し = m印刷処理.MakeSentence("内　容", 5, vbCrLf, False)
        MakeSentence.本文 = m印刷処理.MakeSentence(_記録2データ.希望サービス内容, 23, vbCrLf, False)
        IntMaxGyouSuu(1) = MakeSentence.行数
        MakeSentenceList2.Add(MakeSentence)

        For Each GyouList As Integer In IntMaxGyouSuu
            If GyouList > MaxGyou Then MaxGyou = GyouList
        Next
        For Each MakeSentence In MakeSentenceList2
            MakeSentence.行数 = MaxGyou
        Next

        For Each MakeSentence In MakeSentenceList2
            ReDim Preserve MakeSentence.見出し(MaxGyou)
            ReDim Preserve MakeSentence.本文(MaxGyou)
        Next
        MakeSentenceList.Add(MakeSentenceList2)

        IntBun = New List(Of List(Of List(Of m印刷処理.c複数行)))
        '改行する
        IntBun = ChangePageList(MakeSentenceList, Int書き込み可能行数(IntPage数), Int2ページ目以降行数, True)
        PageNo = 0
        For Each PageList In IntBun
            PageNo = PageNo + 1
            If PageNo <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0    '2014.09.16
                IntPage数 = IntPage数 + 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                PrintDataListOfList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)

            End If
            rowCount = 0
            For Each RowList As List(Of m印刷処理.c複数行) In PageList
                rowCount = rowCount + 1

                Int1ページ目書き込み行 = Int1ページ目書き込み行 + RowList(0).行数
                PrintKeikakusyoBody4(PageNo, printDataList, RefTop, RowList, rowCount, printWidth)
            Next
        Next

        MakeSentenceList = New List(Of List(Of m印刷処理.c複数行))
        MakeSentenceList2 = New List(Of m印刷処理.c複数行)
        MakeSentence = New c複数行
        MakeSentence.見出し = m印刷処理.MakeSentence("【サービス提供上の留意点】", 7, vbCrLf, False)
        MakeSentence.本文 = m印刷処理.MakeSentence(_記録2データ.サービス提供上の留意点, 36, vbCrLf, False)
        ReDim Preserve MakeSentence.見出し(MakeSentence.行数)
        ReDim Preserve MakeSentence.本文(MakeSentence.行数)
        MakeSentenceList2.Add(MakeSentence)
        MakeSentenceList.Add(MakeSentenceList2)

        IntBun = New List(Of List(Of List(Of m印刷処理.c複数行)))
        '改行する
        IntBun = ChangePageList(MakeSentenceList, Int書き込み可能行数(IntPage数), Int2ページ目以降行数, True)
        PageNo = 0
        For Each PageList In IntBun
            PageNo = PageNo + 1
            If PageNo <> 1 Then
                RefTop = 200
                Int1ページ目書き込み行 = 0   '2014.09.16
                m印刷処理.PrintDataListOfList.Add(printDataList)
                PrintDataListOfList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            rowCount = 0
            For Each RowList As List(Of m印刷処理.c複数行) In PageList
                rowCount = rowCount + 1
                PrintKeikakusyoBody1(PageNo, printDataList, RefTop, RowList, rowCount, printWidth)
            Next
        Next

        ' Finished pages are numbered from 1 in the order they were stored. The still-open
        ' printDataList gets the next number. Example: two finished pages receive 1 and 2, and the
        ' open page receives 3. Because the local list and m印刷処理.PrintDataListOfList hold the same
        ' list objects, the header cells added here appear in both.
        PageNo = 1
        For Each pageDataList As List(Of c印刷_Cell) In PrintDataListOfList
            PrintHeader(kd, printWidth, pageDataList, PageNo, iIsヘッダー印刷なし, iIs訪問看護)
            PageNo = PageNo + 1
        Next

        ' The open last page gets its header here. It is left in the caller's printDataList and is
        ' not added to m印刷処理.PrintDataListOfList by this method.
        PrintHeader(kd, printWidth, printDataList, PageNo, iIsヘッダー印刷なし, iIs訪問看護)

    End Sub

    ''' <summary>
    ''' Unless iIsヘッダー印刷なし is set, adds the optional creation date from the print settings at the
    ''' top-left, then a block starting at left 1300 with the user name, plan number, creation date
    ''' and creator, each copied one step down from the previous cell. The page number cell is added
    ''' in every case.
    ''' </summary>
    Private Sub PrintHeader(ByVal kd As cデータ_提供サービス計画書_基本, ByVal printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByVal PageNo As Integer, Optional ByVal iIsヘッダー印刷なし As Boolean = False, Optional iIs訪問看護 As Boolean = False)

        Dim pd As c印刷_Cell
        Dim Wa3Width As Integer
        Dim PrintTop As Integer

        If Not iIsヘッダー印刷なし Then

            ' The creation date at the top-left of the page comes from the shared print settings
            ' and is printed only when that setting holds a date.
            If mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then
                pd = New c印刷_Cell
                pdList.Add(pd)
                With pd
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    If mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                        .Text1 = " 作成年月日　　　年　　月　　日"
                    Else
                        .Text1 = " 作成年月日　" & fc.d日付関係.和暦YMD(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                    End If
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                    .width = 500
                    .left = 0
                    .top = 0
                    .height = 50
                End With
            End If

            '利用者と計画表№を記入
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                ' The user name is looked up from FK_利用者 through mCashManager. PrintTop is never
                ' assigned, so it is 0 and this block starts at top 20.
                .Text1 = "利用者:" & mCashManager.Get利用者情報(FK_利用者).simei
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .left = 1300
                Wa3Width = .left
                .top = PrintTop + 20
                .height = 30
                .width = 50
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            ' Prints the plan number of the passed-in basic record kd, not this object's own
            ' 計画書番号.
            pd.Text1 = "No." & Space(2) & CStr(kd.計画書番号) & Space(2)
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            If mAdo.isNullDate(作成日) = False Then
                ' The label reads 作成日 for the visiting-nursing variant and 作成年月日 otherwise, with
                ' or without a date after it.
                If iIs訪問看護 Then
                    pd.Text1 = "作成日:" & fc.d日付関係.和暦YMD(作成日, False)
                Else
                    pd.Text1 = "作成年月日:" & fc.d日付関係.和暦YMD(作成日, False)
                End If
            Else
                If iIs訪問看護 Then
                    pd.Text1 = "作成日:"
                Else
                    pd.Text1 = "作成年月日:"
                End If
            End If
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd.Text1 = "作成者:" & 作成者

        End If

        ' The page number is centered across the full print width at top 2750. This is below both
        ' page-break thresholds used while printing.
        pd = New c印刷_Cell
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へ, 1)
        With pd
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = CStr(PageNo)
            .NoFrame = True
        End With

    End Sub

    ''' <summary>
    ''' Draws one free-text row: a grey heading frame 420 wide at the left and a white body frame
    ''' filling the rest of printWidth. Frame height is (number of heading array slots − 1) ×
    ''' Wa3Width + 10. Example: slots 0..3 give 3 × 35 + 10 = 115, and RefTop moves down by 115.
    ''' </summary>
    Private Sub PrintKeikakusyoBody1(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)

        'ヘッダー
        Dim pd As c印刷_Cell
        Dim pd2 As c印刷_Cell
        Dim Wa3Width As Integer = 35
        Dim StartItem As Integer = 0

        Dim stArray() As String
        Dim PrintTop As Integer
        Dim i As Integer

        PrintTop = RefTop

        stArray = StrList(0).見出し
        ' Pads an empty or one-slot array to two slots, so that index 1 exists for the first text
        ' line.
        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        ' When the first heading line contains a carriage return, the line pitch drops from 35 to
        ' 10. This shrinks both the frame height and the text line spacing.
        If InStr(stArray(1), vbCr) > 0 Then
            Wa3Width = 10
        End If


        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = RefTop
            .left = 0
            .height = (stArray.Length - 1) * Wa3Width + 10
            .width = 420
            .BackColor = mPrintBackColor_Gray
        End With

        ' The cursor moves to the bottom of this row before the text cells are added. The text
        ' cells are positioned relative to the frame, not to RefTop.
        RefTop = pd.top + pd.height
        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)

        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)

            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 10
            .left = .left + 1

            .height = Wa3Width

        End With


        ' Each further line is a cell copied one step below the previous one, so the lines stack
        ' at Wa3Width spacing.
        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)

        Next

        stArray = StrList(0).本文

        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        ' The body frame is copied to the right of the heading frame and takes its height from it.
        ' Its width runs to the right edge of printWidth.
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pd
            .NoFrame = False
            .width = printWidth - .left
            .BackColor = Color.White
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            ' Body text starts 5 below the frame top, while heading text starts 10 below it.
            .top = .top + 5

            .height = Wa3Width

        End With

        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)
        Next

    End Sub


    ''' <summary>
    ''' Draws the 50-high title row of the life-state table: 生活状態 over the first 1050 units and
    ''' 援助の必要性 over the rest of printWidth. RefTop moves down by 50.
    ''' </summary>
    Private Sub PrintKeikakusyoBody2Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        'ヘッダー
        Dim pd As c印刷_Cell
        Dim pd2 As c印刷_Cell

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "生活状態"
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .top = RefTop
            .left = 0
            .height = 50
            .width = 1050
            .BackColor = mPrintBackColor_Gray
        End With

        RefTop = pd.top + pd.height
        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)

        With pd2
            .Text1 = "援助の必要性"
            .width = printWidth - 1050

        End With

    End Sub


    ''' <summary>
    ''' Draws one life-state row in four framed columns with fixed widths: name 420 (grey),
    ''' description 630, 必要性 260 and 介助 510, 1820 in total regardless of printWidth. The row height
    ''' comes only from the first cell's heading array. The caller pads every array to the same
    ''' length, so all four columns have the same height.
    ''' </summary>
    Private Sub PrintKeikakusyoBody3(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)

        'ヘッダー
        Dim pd As c印刷_Cell
        Dim pd2 As c印刷_Cell
        Dim Wa3Width As Integer = 35
        Dim StartItem As Integer = 0

        Dim stArray() As String
        Dim PrintTop As Integer
        Dim i As Integer

        PrintTop = RefTop

        stArray = StrList(0).見出し
        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If
        If InStr(stArray(1), vbCr) > 0 Then
            Wa3Width = 10
        End If


        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = RefTop
            .left = 0
            .height = (stArray.Length - 1) * Wa3Width + 10
            .width = 420
        End With

        RefTop = pd.top + pd.height
        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)

        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)

            .BackColor = Color.White
            ' The area name is centered in its column, while the description column is aligned
            ' top-left.
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .top = .top + 10
            .left = .left + 1

            .height = Wa3Width

        End With


        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)

        Next

        stArray = StrList(0).本文

        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pd
            .NoFrame = False
            .width = 630
            .BackColor = Color.White
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 5

            .height = Wa3Width

        End With

        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)
        Next

        'ヘッダー2
        stArray = StrList(1).見出し
        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If


        ' The third and fourth columns are copied rightward from the previous frame, so they keep
        ' its top and height.
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pd
            .NoFrame = False
            .width = 260
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .top = .top + 5

            .height = Wa3Width

        End With


        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)
        Next

        stArray = StrList(1).本文
        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pd
            .NoFrame = False
            .width = 510
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .top = .top + 5

            .height = Wa3Width

        End With


        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)
        Next

    End Sub

    ''' <summary>
    ''' Draws the full-width, grey, 50-high title row for the desired-service section and moves
    ''' RefTop down by 50.
    ''' </summary>
    Private Sub PrintKeikakusyoBody4Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        'ヘッダー
        Dim pd As c印刷_Cell

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "希望するサービス内容"
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .top = RefTop
            .left = 0
            .height = 50
            .width = printWidth
            .BackColor = mPrintBackColor_Gray
        End With

        RefTop = pd.top + pd.height


    End Sub


    ''' <summary>
    ''' Draws the desired-service row in four columns: a grey label 260, a white day/time value 420,
    ''' a grey label 260 and a white content value 880. As in the other Body methods, the row height
    ''' comes from the first cell's heading array and the cursor moves to the bottom of the frame.
    ''' </summary>
    Private Sub PrintKeikakusyoBody4(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)

        'ヘッダー
        Dim pd As c印刷_Cell
        Dim pd2 As c印刷_Cell
        Dim Wa3Width As Integer = 35
        Dim StartItem As Integer = 0

        Dim stArray() As String
        Dim PrintTop As Integer
        Dim i As Integer

        PrintTop = RefTop

        stArray = StrList(0).見出し
        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        If InStr(stArray(1), vbCr) > 0 Then
            Wa3Width = 10
        End If


        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = RefTop
            .left = 0
            .height = (stArray.Length - 1) * Wa3Width + 10
            .width = 260
            .BackColor = mPrintBackColor_Gray
        End With

        RefTop = pd.top + pd.height
        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)

        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 10
            .left = .left + 1

            .height = Wa3Width

        End With


        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)

        Next

        stArray = StrList(0).本文

        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pd
            .NoFrame = False
            .width = 420
            .BackColor = Color.White
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 5

            .height = Wa3Width

        End With

        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)
        Next

        'ヘッダー2
        stArray = StrList(1).見出し
        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pd
            .NoFrame = False
            .width = 260
            .BackColor = mPrintBackColor_Gray
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 5
            ' The text in the second label column is shifted 2 units right, against 1 unit for the
            ' first label.
            .left = .left + 2
            .height = Wa3Width
        End With

        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)
        Next

        stArray = StrList(1).本文
        If stArray.Length <= 1 Then
            ReDim Preserve stArray(1)
        End If

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へ, 1)
        With pd
            .NoFrame = False
            .width = 880
            .BackColor = Color.White
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = stArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 5

            .height = Wa3Width

        End With

        For i = 2 To stArray.Length - 1
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へ, 1)
            pd2.Text1 = stArray(i)
        Next


    End Sub

    ''' <summary>
    ''' Holds one life-state row's four strings before they are converted into line arrays. 必要性 and
    ''' 介助 end up in the second cell's heading and body slots.
    ''' </summary>
    Private Class c必要性Str
        Public 見出し As String
        Public 本文 As String
        Public 介助 As String
        Public 必要性 As String
    End Class

    ''' <summary>
    ''' Returns how many lines are still free on the current page: 25 minus the lines used while
    ''' Page数 is 0, otherwise 65 minus the lines used. Example: 9 lines used on page 1 leave 16, and
    ''' 40 lines used on a later page leave 25.
    ''' </summary>
    Private Function Int書き込み可能行数(ByVal Page数 As Integer) As Integer

        If Page数 = 0 Then
            Return 25 - Int1ページ目書き込み行

        Else
            Return Int2ページ目以降行数 - Int1ページ目書き込み行
        End If

    End Function


End Class
