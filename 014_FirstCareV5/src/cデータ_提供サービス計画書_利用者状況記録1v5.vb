' Holds one user status record (part 1) of a provided-service plan, plus two child records (part 2
' and part 3) that are loaded, saved and printed with it. A new record takes its keys, name and
' creation date from a parent basic-information record. Loading reads this record through the base
' class, then opens each child table filtered on user, plan base and service category and lets the
' child read it. Saving runs the base save, copies the five shared keys into each child and saves
' each child into an update recordset opened on its table. PrintKeikakusyo turns all three records
' into print cells, splits them over pages using a running row count and vertical position, and
' finally stamps a header and page number on every page.
Imports FCLib

Partial Public Class cデータ_提供サービス計画書_利用者状況記録1v5
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有


    ''' <summary>
    ''' Plan-base key. It is copied from the parent's PK_計画基準 on creation, pushed into both child
    ''' records before they are saved, and used in every child filter.
    ''' </summary>
    Public FK_計画基準 As Integer
    Public 計画書番号 As Integer

    ''' <summary>
    ''' Service category. The value 13 makes Is訪問看護_利用者状況記録 true, which switches the print column
    ''' widths in Body1, Body3 and Body4.
    ''' </summary>
    Public サービス区分 As Integer             '20120214
    ''' <summary>
    ''' User key, which is a string. Single quotes are doubled before it is put into the child load
    ''' filter.
    ''' </summary>
    Public FK_利用者 As String


    ''' <summary>
    ''' After each load this is overwritten with the name from the user cache, so any stored value
    ''' is replaced.
    ''' </summary>
    Public 利用者_氏名 As String

    ''' <summary>
    ''' Set from the parent's 計画基準日 on creation. The header prints it as a Japanese-era date, or
    ''' prints only the label when it is a null date.
    ''' </summary>
    Public 作成日 As Date
    ''' <summary>
    ''' Prefilled only for the 通所介護 tab, from the login name. A login of "admin" in any letter case
    ''' leaves it empty.
    ''' </summary>
    Public 作成者 As String

    '生活状態-----------------------------------------------
    Public 生活状態_歩行 As String
    ''' <summary>
    ''' There are seven daily-living areas, and each has three parallel strings: state, necessity
    ''' (必要性) and assistance (介助). PrintKeikakusyo packs the three strings of one area into one
    ''' c必要性Str, which prints as one table row.
    ''' </summary>
    Public 生活状態_食事 As String
    Public 生活状態_排泄 As String
    Public 生活状態_入浴 As String
    Public 生活状態_整容 As String
    Public 生活状態_意思疎通 As String
    Public 生活状態_その他 As String


    '必要性
    Public 生活状態_歩行_必要性 As String
    Public 生活状態_食事_必要性 As String
    Public 生活状態_排泄_必要性 As String
    Public 生活状態_入浴_必要性 As String
    Public 生活状態_整容_必要性 As String
    Public 生活状態_意思疎通_必要性 As String
    Public 生活状態_その他_必要性 As String

    '介助
    Public 生活状態_歩行_介助 As String
    Public 生活状態_食事_介助 As String
    Public 生活状態_排泄_介助 As String
    Public 生活状態_入浴_介助 As String
    Public 生活状態_整容_介助 As String
    Public 生活状態_意思疎通_介助 As String
    Public 生活状態_その他_介助 As String


    ''' <summary>
    ''' Part-2 child record, created in the constructor. Printing takes the care plan summary, the
    ''' desired service day/time and content, and the service notes from it.
    ''' </summary>
    Private _記録2データ As cデータ_提供サービス計画書_利用者状況記録2
    ''' <summary>
    ''' Part-3 child record, created in the constructor. Printing takes the health state, the
    ''' hospital visit state and the family care method from it.
    ''' </summary>
    Private _記録3データ As cデータ_提供サービス計画書_利用者状況記録3

    ''' <summary>
    ''' Rows already used on the current page. It is reset at the start of PrintKeikakusyo and on
    ''' each page break, and Int書き込み可能行数 subtracts it from the page capacity.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ''' <summary>
    ''' Row capacity of each page after the first. It is passed to ChangePageList and used by
    ''' Int書き込み可能行数 once Page数 is above 0.
    ''' </summary>
    Private Int2ページ目以降行数 As Integer = 65

    ''' <summary>
    ''' Factory for the interface. It returns a fresh instance built with the parameterless
    ''' constructor, which is bound to the part-1 table.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画書_利用者状況記録1v5
    End Function
    ''' <summary>
    ''' CType throws if ParentData is not an Abstractデータ_提供サービス計画書_基本情報v5. Service category,
    ''' plan-base key, plan number, user key, name and creation date are copied from the parent.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, Abstractデータ_提供サービス計画書_基本情報v5)
            サービス区分 = .サービス区分
            FK_計画基準 = .PK_計画基準
            計画書番号 = .計画書番号
            FK_利用者 = .FK_利用者
            利用者_氏名 = .利用者_氏名
            作成日 = .計画基準日
            ' The author is prefilled only when the running tab is the 通所介護 plan. For other tabs
            ' 作成者 stays as it was.
            If Run.MinorNo = en.タブシート_番号.提供サービス計画書_通所介護 Then
                作成者 = PropRes.LoginUserName
                If "admin" = LCase(作成者) Then 作成者 = ""
            End If

        End With
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Chains to the main constructor with no item list and the part-1 table name.
    ''' </summary>
    Sub New()
        MyClass.New(Nothing, "T_サービス計画_提供_利用者状況記録1")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' The five key fields shared with the parent and the children are each passed to
        ' ModifyList by name.
        Me.ModifyList("FK_計画基準")
        Me.ModifyList("計画書番号")
        Me.ModifyList("サービス区分")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")

        ' Both children exist from construction on. Load, Save and Print dereference them without
        ' checking.
        _記録2データ = New cデータ_提供サービス計画書_利用者状況記録2
        _記録3データ = New cデータ_提供サービス計画書_利用者状況記録3
    End Sub

    ''' <summary>
    ''' The setter stores the given object as it is. Loading, saving and printing all go through the
    ''' stored child.
    ''' </summary>
    Public Property 記録2データ As cデータ_提供サービス計画書_利用者状況記録2
        Set(value As cデータ_提供サービス計画書_利用者状況記録2)
            _記録2データ = value
        End Set
        Get
            Return _記録2データ
        End Get
    End Property
    Public Property 記録3データ As cデータ_提供サービス計画書_利用者状況記録3
        Set(value As cデータ_提供サービス計画書_利用者状況記録3)
            _記録3データ = value
        End Set
        Get
            Return _記録3データ
        End Get
    End Property

    ''' <summary>
    ''' True only when サービス区分 is exactly 13. It is distinct from the kd type test and the iIs訪問看護
    ''' flag used elsewhere in printing.
    ''' </summary>
    Public ReadOnly Property Is訪問看護_利用者状況記録 As Boolean
        Get
            Return Me.サービス区分 = 13
        End Get
    End Property

    ''' <summary>
    ''' Filter shared by both child loads. Example: FK_利用者 "O'A", FK_計画基準 5, サービス区分 13 gives
    ''' [FK_利用者] = 'O''A' And [FK_計画基準] ='5' And [サービス区分] = '13'. The numeric keys are quoted as
    ''' well.
    ''' </summary>
    Private Function SqlIs関連利用者状況記録レコード() As String
        Return String.Format("[FK_利用者] = '{0}' And [FK_計画基準] ='{1}' And [サービス区分] = '{2}'", Replace(FK_利用者, "'", "''"), FK_計画基準, サービス区分)
    End Function

    Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean

        ' The child filters below read FK_利用者, FK_計画基準 and サービス区分 after this base load, so they
        ' use whatever values it left in them.
        Dim b As Boolean = MyBase.LoadData_Ado(adoObj)

        ' The display name comes from the user cache, not from the stored column.
        Me.利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei

        '記録2
        adoObj.GetRs_SelectAll("T_サービス計画_提供_利用者状況記録2", Me.SqlIs関連利用者状況記録レコード, "")
        ' The child takes no recordset argument; it reads from adoObj, whose recordset was just
        ' opened on its table. Each select must stay directly before its load.
        Dim b2 As Boolean = Me._記録2データ.LoadData_Ado(adoObj)

        '記録3
        adoObj.GetRs_SelectAll("T_サービス計画_提供_利用者状況記録3", Me.SqlIs関連利用者状況記録レコード, "")
        Dim b3 As Boolean = Me._記録3データ.LoadData_Ado(adoObj)

        ' And does not short-circuit. Both child loads always run, and the result is True only if
        ' all three loads succeed.
        Return b And b2 And b3

    End Function
    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' The base record is saved first. Then each child gets the five shared keys and is saved
        ' into a recordset opened on its own table.
        Dim b As Boolean = MyBase.SaveData_Ado(adoObj, isNew)

        '記録2
        _記録2データ.サービス区分 = Me.サービス区分
        _記録2データ.FK_計画基準 = Me.FK_計画基準
        _記録2データ.計画書番号 = Me.計画書番号
        _記録2データ.FK_利用者 = Me.FK_利用者
        _記録2データ.利用者_氏名 = Me.利用者_氏名

        'データ検索。dbDataObj用のSQLを発行する・・・
        adoObj.GetRs_Update("T_サービス計画_提供_利用者状況記録2", String.Format("[FK_計画基準] = {0}", Me.FK_計画基準))

        ' The update recordset opened above is filtered on FK_計画基準 alone, inserted unquoted.
        ' Loading, by contrast, also filters on user and service category.
        Dim b2 As Boolean = Me._記録2データ.SaveData_Ado(adoObj, isNew)


        '記録3
        _記録3データ.サービス区分 = Me.サービス区分
        _記録3データ.FK_計画基準 = Me.FK_計画基準
        _記録3データ.計画書番号 = Me.計画書番号
        _記録3データ.FK_利用者 = Me.FK_利用者
        _記録3データ.利用者_氏名 = Me.利用者_氏名
        'データ検索。dbDataObj用のSQLを発行する・・・
        adoObj.GetRs_Update("T_サービス計画_提供_利用者状況記録3", String.Format("[FK_計画基準] = {0}", Me.FK_計画基準))

        ' As for part 2, the keys are copied first so the saved row carries the same values that
        ' the load filter matches on.
        Dim b3 As Boolean = Me._記録3データ.SaveData_Ado(adoObj, isNew)


        ' All three saves run, and the method reports success only if every one of them returned
        ' True.
        Return b And b2 And b3

    End Function

    ''' <summary>
    ''' Appends cells to printDataList, starting at vertical position RefTop. On a page break the
    ''' current list is moved to PrintDataListOfList and to a local list of finished pages, and
    ''' printDataList is replaced with a new list. The sections print in this order: three text
    ''' blocks, the daily-living table, the care plan summary, the desired service, and the notes.
    ''' Headers and page numbers are added last to every page.
    ''' </summary>
    Public Sub PrintKeikakusyo(ByVal kd As Abstractデータ_提供サービス計画書_基本情報v5, ByVal printWidth As Integer,
                               ByRef printDataList As List(Of c印刷_Cell),
                               ByRef RefTop As Integer,
                               Optional iIsヘッダー印刷なし As Boolean = False,
                               Optional ByVal iIs訪問看護 As Boolean = False)


        Dim printDataListMulti As New List(Of List(Of c印刷_Cell))
        ' This flag comes from the runtime type of kd. It only widens two block headings to 20,
        ' while the iIs訪問看護 parameter is passed to PrintHeader.
        Dim i訪問看護 As Boolean = TypeOf kd Is cデータ_提供サービス計画書_基本情報_訪問看護

        ' The row count starts from zero on every print call, so a second call on the same object
        ' starts a fresh first page.
        Int1ページ目書き込み行 = 0

        Dim ListOfList As New List(Of List(Of c複数行))

        Dim ListStr As New List(Of c複数行)
        Dim ListS As New c複数行

        '    ヘッダー
        '    生活状態   / 援助の必要性
        '            四段項目 
        Dim MaxGyoSuu As Integer = 0
        ' Line counts per column of one row. The larger count decides the height of the whole row.
        Dim lines(0) As Integer

        MaxGyoSuu = 0

        '項目1 健　康　状　態
        ListStr = New List(Of c複数行)
        ListS = New c複数行

        ListS.見出し = MakeSentence("【健康状態】", 8, vbCrLf, False)
        ListS.本文 = MakeSentence(記録3データ.健康状態, 36, vbCrLf, False)
        ' Both arrays are resized to upper bound 行数 so that heading and body have equal length.
        ' The Body routines print from index 1 to Length-1, and they size the frame from the
        ' heading array's length.
        ReDim Preserve ListS.見出し(ListS.行数)
        ReDim Preserve ListS.本文(ListS.行数)
        ListStr.Add(ListS)
        ListOfList.Add(ListStr)

        '項目2 通　院　状　況
        ListStr = New List(Of c複数行)
        ListS = New c複数行

        ListS.見出し = MakeSentence("【通院状況】", 8, vbCrLf, False)
        ListS.本文 = MakeSentence(記録3データ.通院状況, 36, vbCrLf, False)
        ReDim Preserve ListS.見出し(ListS.行数)
        ReDim Preserve ListS.本文(ListS.行数)
        ListStr.Add(ListS)
        ListOfList.Add(ListStr)

        '項目3 ご家族の個別的・習慣的な介護方法等
        Dim 見出し幅 As Integer = 9
        ' The family care heading wraps at 9 characters, or at 20 when kd is a visiting-nursing
        ' plan.
        If i訪問看護 Then 見出し幅 = 20
        ListStr = New List(Of c複数行)
        ListS = New c複数行
        ListS.見出し = MakeSentence("【ご家族の習慣的・個別的な介護方法】", 見出し幅, vbCrLf, False)
        ListS.本文 = MakeSentence(記録3データ.家族の介護方法, 36, vbCrLf, False)
        ReDim Preserve ListS.見出し(ListS.行数)
        ReDim Preserve ListS.本文(ListS.行数)
        ListStr.Add(ListS)
        ListOfList.Add(ListStr)

        Dim Page数 As Integer = 0
        ' The first page gets the rows still free (25 minus rows used while Page数 is 0). Later
        ' pages get 65. Each element of the result is one page's list of rows.
        Dim LinesList As List(Of List(Of List(Of c複数行))) =
            ChangePageList(ListOfList, Int書き込み可能行数(Page数), Int2ページ目以降行数, True)

        'ListOfLists
        Dim CurrentPageCount As Integer = 0
        For Each ListOfLists In LinesList
            CurrentPageCount = CurrentPageCount + 1
            ' The first chunk continues the current page. Every later chunk closes it: RefTop goes
            ' back to 200, the row count is cleared, Page数 is incremented, and the full list is
            ' stored before a new one is started.
            If CurrentPageCount = 1 Then
            Else
                'プリント終了
                RefTop = 200
                Int1ページ目書き込み行 = 0
                Page数 = Page数 + 1
                PrintDataListOfList.Add(printDataList)
                printDataListMulti.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            '印刷

            '改行位置を算出
            Dim GyoKaisu As Integer = 0
            For Each ListStr In ListOfLists
                GyoKaisu = GyoKaisu + 1
                ' The row count keeps growing across sections. Example: three blocks of 2, 3 and 4
                ' rows leave 25-9=16 rows for the daily-living table on page 1.
                Int1ページ目書き込み行 = Int1ページ目書き込み行 + ListStr(0).行数

                '出力
                PrintKeikakusyoBody1(CurrentPageCount, printDataList, RefTop, ListStr, GyoKaisu, printWidth)
            Next
        Next

        ' The daily-living title goes to a new page once the position has reached 2200, so the
        ' title is not left alone at the bottom.
        If RefTop >= 2200 Then
            RefTop = 200
            Int1ページ目書き込み行 = 0
            Page数 = Page数 + 1

            PrintDataListOfList.Add(printDataList)

            printDataListMulti.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
        End If
        PrintKeikakusyoBody2Tytle(printDataList, RefTop, printWidth)


        ' The array order fixes the print order of the seven rows. Each row carries its label and
        ' the three parallel fields.
        Dim Strings(6) As c必要性Str
        Strings(0) = New c必要性Str
        Strings(0).見出し = "歩　　行"
        Strings(0).本文 = 生活状態_歩行
        Strings(0).介助 = 生活状態_歩行_介助
        Strings(0).必要性 = 生活状態_歩行_必要性

        Strings(1) = New c必要性Str
        Strings(1).見出し = "食　　事"
        Strings(1).本文 = 生活状態_食事
        Strings(1).介助 = 生活状態_食事_介助
        Strings(1).必要性 = 生活状態_食事_必要性

        Strings(2) = New c必要性Str
        Strings(2).見出し = "排　　泄"
        Strings(2).本文 = 生活状態_排泄
        Strings(2).介助 = 生活状態_排泄_介助
        Strings(2).必要性 = 生活状態_排泄_必要性

        Strings(3) = New c必要性Str
        Strings(3).見出し = "入　　浴"
        Strings(3).本文 = 生活状態_入浴
        Strings(3).介助 = 生活状態_入浴_介助
        Strings(3).必要性 = 生活状態_入浴_必要性

        Strings(4) = New c必要性Str
        Strings(4).見出し = "整　　容"
        Strings(4).本文 = 生活状態_整容
        Strings(4).介助 = 生活状態_整容_介助
        Strings(4).必要性 = 生活状態_整容_必要性

        Strings(5) = New c必要性Str
        Strings(5).見出し = "意思疎通"
        Strings(5).本文 = 生活状態_意思疎通
        Strings(5).介助 = 生活状態_意思疎通_介助
        Strings(5).必要性 = 生活状態_意思疎通_必要性

        Strings(6) = New c必要性Str
        Strings(6).見出し = "その他"
        Strings(6).本文 = 生活状態_その他
        Strings(6).介助 = 生活状態_その他_介助
        Strings(6).必要性 = 生活状態_その他_必要性

        ListOfList = New List(Of List(Of c複数行))

        ' Each row has two columns. Column one is the label (wrapped at 8) with the state (wrapped
        ' at 14). Column two is necessity and assistance, each wrapped at 5.
        For Each S In Strings
            '    生活状態   / 援助の必要性
            '            四段項目 
            ReDim lines(1)
            MaxGyoSuu = 0
            ListStr = New List(Of c複数行)
            ListS = New c複数行
            '項目1
            ListS.見出し = MakeSentence(S.見出し, 8, vbCrLf, False)
            ListS.本文 = MakeSentence(S.本文, 14, vbCrLf, False)
            lines(0) = ListS.行数
            ListStr.Add(ListS)

            '項目2
            ListS = New c複数行
            ListS.見出し = MakeSentence(S.必要性, 5, vbCrLf, False)
            ListS.本文 = MakeSentence(S.介助, 5, vbCrLf, False)
            lines(1) = ListS.行数
            ListStr.Add(ListS)


            ' Example: the state wraps to 3 lines and the necessity to 1. MaxGyoSuu becomes 3,
            ' both columns get 行数 3 and arrays with upper bound 3, and Body3 draws a frame
            ' 3*35+10=115 high.
            For Each ls In lines
                If ls > MaxGyoSuu Then
                    MaxGyoSuu = ls
                End If
            Next

            '行調整
            For Each cs As c複数行 In ListStr
                cs.行数 = MaxGyoSuu
            Next
            For Each cs As c複数行 In ListStr
                ReDim Preserve cs.見出し(MaxGyoSuu)
                ReDim Preserve cs.本文(MaxGyoSuu)
            Next


            ListOfList.Add(ListStr)
        Next

        LinesList = New List(Of List(Of List(Of c複数行)))
        ' If a page break has already happened, Page数 is above 0 and the first chunk gets 65 minus
        ' the rows already used.
        LinesList = ChangePageList(ListOfList, Int書き込み可能行数(Page数), Int2ページ目以降行数, True)

        'ListOfLists
        CurrentPageCount = 0
        For Each ListOfLists In LinesList
            CurrentPageCount = CurrentPageCount + 1
            If CurrentPageCount = 1 Then
            Else
                'プリント終了
                RefTop = 200
                Int1ページ目書き込み行 = 0
                Page数 = Page数 + 1

                PrintDataListOfList.Add(printDataList)

                printDataListMulti.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            '印刷

            '改行位置を算出
            Dim GyoKaisu As Integer = 0
            For Each ListStr In ListOfLists
                GyoKaisu = GyoKaisu + 1
                ' Only column 0's 行数 is counted. After the equalising step it equals the tallest
                ' column of the row.
                Int1ページ目書き込み行 = Int1ページ目書き込み行 + ListStr(0).行数


                '出力
                PrintKeikakusyoBody3(CurrentPageCount, printDataList, RefTop, ListStr, GyoKaisu, printWidth)
            Next
        Next

        '    ケアプランの概要
        '----------------------------------------------------------

        ListOfList = New List(Of List(Of c複数行))

        ListStr = New List(Of c複数行)
        ListS = New c複数行

        ListS.見出し = MakeSentence("【ケアプランの概要】", 10, vbCrLf, False)
        ListS.本文 = MakeSentence(記録2データ.ケアプランの概要, 36, vbCrLf, False)
        ReDim Preserve ListS.見出し(ListS.行数)
        ReDim Preserve ListS.本文(ListS.行数)
        ListStr.Add(ListS)
        ListOfList.Add(ListStr)

        LinesList = New List(Of List(Of List(Of c複数行)))
        LinesList = ChangePageList(ListOfList, Int書き込み可能行数(Page数), Int2ページ目以降行数, True)

        'ListOfLists
        CurrentPageCount = 0
        For Each ListOfLists In LinesList
            CurrentPageCount = CurrentPageCount + 1
            If CurrentPageCount = 1 Then
            Else
                'プリント終了
                RefTop = 200
                Int1ページ目書き込み行 = 0
                Page数 = Page数 + 1

                PrintDataListOfList.Add(printDataList)

                printDataListMulti.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            '印刷

            '改行位置を算出
            Dim GyoKaisu As Integer = 0
            For Each ListStr In ListOfLists
                GyoKaisu = GyoKaisu + 1
                Int1ページ目書き込み行 = Int1ページ目書き込み行 + ListStr(0).行数

                '出力
                PrintKeikakusyoBody1(CurrentPageCount, printDataList, RefTop, ListStr, GyoKaisu, printWidth)
            Next
        Next


        ' The desired-service title starts a new page once the position has reached 2400.
        If RefTop >= 2400 Then
            RefTop = 200
            Int1ページ目書き込み行 = 0
            Page数 = Page数 + 1

            PrintDataListOfList.Add(printDataList)

            printDataListMulti.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
        End If

        PrintKeikakusyoBody4Tytle(printDataList, RefTop, printWidth)


        ListOfList = New List(Of List(Of c複数行))

        '    希望するサービス内容
        '            二段項目 
        '----------------------------------------------------------
        ReDim lines(1)
        ' The single desired-service row is equalised the same way: day/time wraps at 10 with an
        ' 8-wide label, and content wraps at 23 with a 5-wide label.
        MaxGyoSuu = 0
        ListStr = New List(Of c複数行)
        ListS = New c複数行
        '項目1
        ListS.見出し = MakeSentence("曜日・時間", 8, vbCrLf, False)
        ListS.本文 = MakeSentence(記録2データ.希望サービス曜日時間, 10, vbCrLf, False)
        lines(0) = ListS.行数
        ListStr.Add(ListS)

        '項目2
        ListS = New c複数行
        ListS.見出し = MakeSentence("内　容", 5, vbCrLf, False)
        ListS.本文 = MakeSentence(記録2データ.希望サービス内容, 23, vbCrLf, False)
        lines(1) = ListS.行数
        ListStr.Add(ListS)


        For Each ls In lines
            If ls > MaxGyoSuu Then
                MaxGyoSuu = ls
            End If
        Next

        '行調整
        For Each s As c複数行 In ListStr
            s.行数 = MaxGyoSuu
        Next
        For Each s As c複数行 In ListStr
            ReDim Preserve s.見出し(MaxGyoSuu)
            ReDim Preserve s.本文(MaxGyoSuu)
        Next

        ListOfList.Add(ListStr)


        LinesList = New List(Of List(Of List(Of c複数行)))
        LinesList = ChangePageList(ListOfList, Int書き込み可能行数(Page数), Int2ページ目以降行数, True)

        'ListOfLists
        CurrentPageCount = 0
        For Each ListOfLists In LinesList
            CurrentPageCount = CurrentPageCount + 1
            If CurrentPageCount = 1 Then
            Else
                'プリント終了
                RefTop = 200
                Int1ページ目書き込み行 = 0
                Page数 = Page数 + 1

                PrintDataListOfList.Add(printDataList)

                printDataListMulti.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            '印刷

            '改行位置を算出
            Dim GyoKaisu As Integer = 0
            For Each ListStr In ListOfLists
                GyoKaisu = GyoKaisu + 1
                Int1ページ目書き込み行 = Int1ページ目書き込み行 + ListStr(0).行数


                '出力
                PrintKeikakusyoBody4(CurrentPageCount, printDataList, RefTop, ListStr, GyoKaisu, printWidth)
            Next
        Next ''''''''-----------------------------

        '                サービス提供上の留意点
        '           １段項目 
        '----------------------------------------------------------

        ListOfList = New List(Of List(Of c複数行))

        '見出し幅
        見出し幅 = 7
        ' The notes heading wraps at 7, or at 20 for a visiting-nursing kd.
        If i訪問看護 Then 見出し幅 = 20
        ListStr = New List(Of c複数行)
        ListS = New c複数行
        ListS.見出し = MakeSentence("【サービス提供上の留意点】", 見出し幅, vbCrLf, False)
        ListS.本文 = MakeSentence(記録2データ.サービス提供上の留意点, 36, vbCrLf, False)
        ReDim Preserve ListS.見出し(ListS.行数)
        ReDim Preserve ListS.本文(ListS.行数)
        ListStr.Add(ListS)
        ListOfList.Add(ListStr)

        LinesList = New List(Of List(Of List(Of c複数行)))
        LinesList = ChangePageList(ListOfList, Int書き込み可能行数(Page数), Int2ページ目以降行数, True)
        'ListOfLists
        CurrentPageCount = 0
        For Each ListOfLists In LinesList
            CurrentPageCount = CurrentPageCount + 1
            If CurrentPageCount = 1 Then
            Else
                'プリント終了
                RefTop = 200
                Int1ページ目書き込み行 = 0
                PrintDataListOfList.Add(printDataList)

                printDataListMulti.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            '印刷
            '改行位置を算出
            Dim GyoKaisu As Integer = 0
            For Each ListStr In ListOfLists
                GyoKaisu = GyoKaisu + 1

                '出力
                PrintKeikakusyoBody1(CurrentPageCount, printDataList, RefTop, ListStr, GyoKaisu, printWidth)
            Next
        Next

        ' Finished pages are numbered from 1 in the order they were closed, and the open list gets
        ' the next number. Example: two page breaks give pages 1 and 2 plus page 3.
        Dim PageNo As Integer = 1
        For Each pdl As List(Of c印刷_Cell) In printDataListMulti
            PrintHeader(kd, printWidth, pdl, PageNo, iIsヘッダー印刷なし, iIs訪問看護)
            PageNo = PageNo + 1
        Next
        PrintHeader(kd, printWidth, printDataList, PageNo, iIsヘッダー印刷なし, iIs訪問看護)


    End Sub

    ''' <summary>
    ''' The top-right user, number, date and author block is added only when iIsヘッダー印刷なし is False.
    ''' The centred page number at the bottom is added in every case.
    ''' </summary>
    Private Sub PrintHeader(ByVal kd As Abstractデータ_提供サービス計画書_基本情報v5, ByVal printWidth As Integer,
                       ByRef pdList As List(Of c印刷_Cell),
                        PageNo As Integer,
                        Optional iIsヘッダー印刷なし As Boolean = False,
                        Optional ByVal iIs訪問看護 As Boolean = False)

        Dim Cel As c印刷_Cell
        Dim Re_Dim_Top As Integer
        Dim Re_Dim_Left As Integer

        Dim WK_利用者 As String
        Dim 氏名Cel As c印刷_Cell

        '---------------------------------------------------------------
        '------------ヘッダー
        '---------------------------------------------------------------
        If Not iIsヘッダー印刷なし Then
            'cr ヘッダー 作成年月日
            Dim i敬称付き As Boolean = Abstractデータ_提供サービス計画書_基本情報v5.Get_Is敬称付与(kd)

            ' The top-left out-of-frame date cell exists only when the print setting holds a
            ' non-null date. That date is printed as a Japanese-era date.
            If Not mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                Cel = New c印刷_Cell
                pdList.Add(Cel)
                With Cel
                    '－－－－－－－－－－共通属性－－－－－－－－－－－－－－－－
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    '－－－－－－－－－－属性－－－－－－－－－－－－－－－－
                    If (mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日)) Then
                        .Text1 = " 作成年月日　　　年　　月　　日"
                    Else
                        .Text1 = " 作成年月日　" & fc.d日付関係.和暦YMD(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                    End If

                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 500
                    .left = 0
                    .top = 0
                    .height = 50

                End With
            End If

            'cr ヘッダー 利用者
            Cel = New c印刷_Cell
            pdList.Add(Cel)
            With Cel
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

                ' Re_Dim_Top is never assigned, so it is 0 and this cell sits at top 20. The
                ' following cells are copied downward from it.
                .left = 1300
                Re_Dim_Left = .left
                .top = Re_Dim_Top + 20
                .height = 30
                .width = 50
                .Text1 = "利用者:"

                '名前
                WK_利用者 = append敬称_様など(
                    ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0),
                    "様", True)

                ' With an honorific, the name goes in a separate one-line cell starting 120 to the
                ' right of the label and reaching the print width. Without one, the name is
                ' appended to the label text. Both paths pass the name through ConvertSecretString
                ' with the privacy print option.
                If i敬称付き Then
                    氏名Cel = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, Cel, WK_利用者, 0, 0, 0, .left + 120, printWidth - .left - 120)
                Else
                    .Text1 = "利用者:" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0)
                End If
            End With

            'cr ヘッダー　番号
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            ' Each later header line copies the previous cell one step down, so the number, date
            ' and author stack under the user line.
            Cel.Text1 = "No." & Space(2) & kd.計画書番号 & Space(2)

            'cr ヘッダー　作成年月日
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            If Not mAdo.isNullDate(作成日) Then
                ' iIs訪問看護 selects the shorter label 作成日. A null creation date prints the label
                ' alone.
                If iIs訪問看護 Then
                    Cel.Text1 = "作成日:" & fc.d日付関係.和暦YMD(作成日, False)
                Else
                    Cel.Text1 = "作成年月日:" & fc.d日付関係.和暦YMD(作成日, False)
                End If
            Else
                If iIs訪問看護 Then
                    Cel.Text1 = "作成日:"
                Else
                    Cel.Text1 = "作成年月日:"
                End If
            End If


            'cr ヘッダー　作成者
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

            Cel.Text1 = "作成者:"
            ' The author value itself is placed by the shared visiting-nursing header helper.
            Abstract提供サービス計画書_印刷_訪問看護.s_Print右上のヘッダー情報_作成者(Cel, pdList, 作成者)
        End If

        'P番号
        Cel = New c印刷_Cell
        Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        With Cel
            ' The page number sits at fixed top 2750, centred across the full print width and
            ' without a frame.
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Text1 = PageNo
            .NoFrame = True
        End With

    End Sub

    ''' <summary>
    ''' Draws one full-width block: a grey heading frame (420 wide, or 630 when サービス区分 is 13)
    ''' holding one text cell per heading line, and a white body frame filling the rest of the
    ''' width. RefTop moves down by the frame height.
    ''' </summary>
    Private Sub PrintKeikakusyoBody1(ByVal pageno As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal gyoKaisu As Integer, ByVal printWidth As Integer)

        Dim Honbun_Gyou_Offset As Integer = 35
        Dim DefaultOfset As Integer = 0
        Dim TopPoint As Integer
        Dim 見出し配列() As String
        Dim FirstCell As c印刷_Cell
        Dim Cel As c印刷_Cell

        TopPoint = RefTop
        見出し配列 = StrList(0).見出し
        ' An array with fewer than two elements is grown so 見出し配列(1) exists. The frame then gets
        ' one text row of height 45 (1 × 35 + 10).
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)

        ' A carriage return inside the first heading line cuts the step per line from 35 to 10,
        ' which also shrinks the frame.
        If InStr(見出し配列(1), vbCr) > 0 Then
            Honbun_Gyou_Offset = 10
        End If

        FirstCell = New c印刷_Cell
        pdList.Add(FirstCell)
        With FirstCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 0
            ' Example: a heading array of length 3 gives (3-1)*35+10=80. Index 0 does not count as
            ' a printed line.
            .height = (見出し配列.Length - 1) * Honbun_Gyou_Offset + 10
            If Is訪問看護_利用者状況記録() Then
                .width = 630
            Else
                .width = 420
            End If
            .BackColor = mBrivariaModule.mPrintBackColor_Gray

        End With

        ' Only the frame height moves RefTop. The text cells never extend the row.
        RefTop = FirstCell.top + FirstCell.height

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        With Cel
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            ' Heading text starts 10 below the frame top and 1 to the right. Body text starts 5
            ' below.
            .left = .left + 1
            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)

        Next

        見出し配列 = StrList(0).本文
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)
        ' The body frame is copied from the heading frame, so it keeps that height. Callers
        ' therefore size the heading and body arrays to the same length.
        FirstCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With FirstCell
            .NoFrame = False
            ' After the copy to the right, left is the heading frame's right edge, so this width
            ' makes the frame end exactly at printWidth.
            .width = printWidth - .left
            .BackColor = Color.White
        End With

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = .top + 5

            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)
        Next
    End Sub

    ''' <summary>
    ''' Title row 50 high. "生活状態" spans 1050 and "援助の必要性" fills the rest of the width, lining up
    ''' with the Body3 columns below. RefTop moves down by 50.
    ''' </summary>
    Private Sub PrintKeikakusyoBody2Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)

        Dim FirstCell As c印刷_Cell
        Dim RightCell As c印刷_Cell

        FirstCell = New c印刷_Cell
        pdList.Add(FirstCell)
        With FirstCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "生活状態"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = RefTop
            .left = 0
            .height = 50
            .width = 1050
            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = FirstCell.top + FirstCell.height

        RightCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With RightCell
            .Text1 = "援助の必要性"
            .width = printWidth - 1050
        End With

    End Sub

    ''' <summary>
    ''' Draws one daily-living row as four framed cells from left to right: label, state, necessity
    ''' and assistance. The frame height comes from the label array's length, so the caller
    ''' equalises all four arrays first.
    ''' </summary>
    Private Sub PrintKeikakusyoBody3(ByVal pageno As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal gyoKaisu As Integer, ByVal printWidth As Integer)

        Dim 項目_幅 As Integer = 420
        Dim ヘッダー_Page1_幅 As Integer = 630
        ' The first two columns total 1050 in both cases (420+630 or 580+470), matching the "生活状態"
        ' title cell.
        If Is訪問看護_利用者状況記録() Then
            項目_幅 = 580
            ヘッダー_Page1_幅 = 470
        End If
        Dim Honbun_Gyou_Offset As Integer = 35
        Dim DefaultOfset As Integer = 0
        Dim TopPoint As Integer
        Dim 見出し配列() As String
        Dim FirstCell As c印刷_Cell
        Dim Cel As c印刷_Cell

        TopPoint = RefTop
        見出し配列 = StrList(0).見出し
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)

        If InStr(見出し配列(1), vbCr) > 0 Then
            Honbun_Gyou_Offset = 10
        End If

        FirstCell = New c印刷_Cell
        pdList.Add(FirstCell)
        With FirstCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .BackColor = mPrintBackColor_Gray
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 0
            .height = (見出し配列.Length - 1) * Honbun_Gyou_Offset + 10
            .width = 項目_幅
        End With

        RefTop = FirstCell.top + FirstCell.height

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .BackColor = Color.White
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央

            .top = .top + 10
            .left = .left + 1
            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)

        Next

        見出し配列 = StrList(0).本文
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)
        FirstCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With FirstCell
            .NoFrame = False
            .width = ヘッダー_Page1_幅
            .BackColor = Color.White
        End With

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = .top + 5

            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)
        Next

        ''''''''''''
        見出し配列 = StrList(1).見出し
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)


        FirstCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With FirstCell
            .NoFrame = False
            ' Necessity column, 260 wide, with centred text. The assistance column after it is 510
            ' wide.
            .width = 260
        End With

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央

            .top = .top + 5

            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)
        Next
        '_-----------
        見出し配列 = StrList(1).本文
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)


        FirstCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With FirstCell
            .NoFrame = False
            .width = 510
        End With

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央

            .top = .top + 5

            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)
        Next
    End Sub

    ''' <summary>
    ''' Full-width grey title row 50 high. RefTop moves down by 50.
    ''' </summary>
    Private Sub PrintKeikakusyoBody4Tytle(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)

        Dim FirstCell As c印刷_Cell

        FirstCell = New c印刷_Cell
        pdList.Add(FirstCell)
        With FirstCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = "希望するサービス内容"
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .top = RefTop
            .left = 0
            .height = 50
            .width = printWidth
            .BackColor = mPrintBackColor_Gray
        End With
        RefTop = FirstCell.top + FirstCell.height

    End Sub

    ''' <summary>
    ''' Draws the desired-service row as four cells: day/time label, day/time text, content label
    ''' and content text. The frame height comes from the first label's array.
    ''' </summary>
    Private Sub PrintKeikakusyoBody4(ByVal pageno As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal gyoKaisu As Integer, ByVal printWidth As Integer)

        Dim サブヘッダー_Page1_幅 As Integer = 260
        Dim 項目_Page1_幅 As Integer = 260
        Dim サービス内容_Page1_幅 As Integer = 420
        Dim ヘッダー_Page1_幅 As Integer = 880
        ' The four widths total 1820 either way: 260+420+260+880, or 340+340+380+760 when サービス区分
        ' is 13.
        If Is訪問看護_利用者状況記録() Then
            サブヘッダー_Page1_幅 = サブヘッダー_Page1_幅 + 80
            サービス内容_Page1_幅 = サービス内容_Page1_幅 - 80
            項目_Page1_幅 = 項目_Page1_幅 + 120
            ヘッダー_Page1_幅 = ヘッダー_Page1_幅 - 120
        End If

        Dim Honbun_Gyou_Offset As Integer = 35
        Dim DefaultOfset As Integer = 0
        Dim TopPoint As Integer
        Dim 見出し配列() As String
        Dim FirstCell As c印刷_Cell
        Dim Cel As c印刷_Cell

        TopPoint = RefTop
        見出し配列 = StrList(0).見出し
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)

        If InStr(見出し配列(1), vbCr) > 0 Then
            Honbun_Gyou_Offset = 10
        End If

        FirstCell = New c印刷_Cell
        pdList.Add(FirstCell)
        With FirstCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = RefTop
            .left = 0
            .height = (見出し配列.Length - 1) * Honbun_Gyou_Offset + 10
            .width = サブヘッダー_Page1_幅
            .BackColor = mBrivariaModule.mPrintBackColor_Gray

        End With

        RefTop = FirstCell.top + FirstCell.height

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = .top + 10
            .left = .left + 1
            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)

        Next

        見出し配列 = StrList(0).本文
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)
        FirstCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With FirstCell
            .NoFrame = False
            .width = サービス内容_Page1_幅
            .BackColor = Color.White
        End With

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = .top + 5

            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)
        Next

        ''''''''''''
        見出し配列 = StrList(1).見出し
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)


        FirstCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With FirstCell
            .NoFrame = False
            .width = 項目_Page1_幅
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = .top + 5
            ' The content label is indented 2 and sits on a grey frame, like the first label.
            .left = .left + 2
            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)
        Next
        '_-----------
        見出し配列 = StrList(1).本文
        If 見出し配列.Length <= 1 Then ReDim Preserve 見出し配列(1)


        FirstCell = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With FirstCell
            .NoFrame = False
            .width = ヘッダー_Page1_幅
            .BackColor = Color.White
        End With

        Cel = FirstCell.CellCopy(FirstCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With Cel
            .Fontsize = 9
            .FontBold = False

            .NoFrame = True
            .Text1 = 見出し配列(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .top = .top + 5

            .height = Honbun_Gyou_Offset
        End With

        For y = 2 To 見出し配列.Length - 1
            Cel = Cel.CellCopy(Cel, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            Cel.Text1 = 見出し配列(y)
        Next
    End Sub

    ''' <summary>
    ''' Rows still free on the current page. Examples: Page数 0 with 10 rows used gives 25-10=15;
    ''' Page数 1 with 5 rows used gives 65-5=60.
    ''' </summary>
    Private Function Int書き込み可能行数(Page数 As Integer) As Integer
        If Page数 = 0 Then
            Return 25 - Int1ページ目書き込み行
        Else
            Return (Int2ページ目以降行数 - Int1ページ目書き込み行)
        End If

    End Function

    ''' <summary>
    ''' One daily-living row before wrapping: 見出し is the label, 本文 the state, and 介助 and 必要性 the two
    ''' assistance columns.
    ''' </summary>
    Private Class c必要性Str
        Public 見出し As String
        Public 本文 As String
        Public 介助 As String
        Public 必要性 As String
    End Class


End Class
