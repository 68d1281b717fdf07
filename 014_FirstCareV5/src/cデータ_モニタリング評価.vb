' Holds one monitoring-and-evaluation record of a home care plan, with two child row arrays
' (service rows and goal rows), and lays the record out as print cells. LoadData reads the main
' row through the base class and then fills both arrays from their own tables by user, plan base
' key and detail number. SaveData writes the main row, runs queued deletions, then stamps every
' child row with the parent's keys and saves it; DeleteData_Ado removes the children by plan base
' key and detail number. PrintKeikakusyo builds pages of c印刷_Cell in a fixed order (header and
' footer, service rows, satisfaction, changes, goal evaluation, summary), moving a running RefTop
' down the page and starting a new page when too little space remains above 2700. Each section
' helper appends to the page list it receives and reports its new bottom through RefTop; the
' footer leaves RefTop alone.
Imports FCLib
Imports FcLib.fc.d日付関係
''' <summary>
''' Derives from Abstractデータ_サービス計画_居宅サービス計画_4_5_6 and overrides its factory, key, load, save and
''' delete hooks; the public fields below hold the main record's values and the print helpers read
''' them directly.
''' </summary>
Public Class cデータ_モニタリング評価
    Inherits Abstractデータ_サービス計画_居宅サービス計画_4_5_6

    ''' <summary>
    ''' Plan base key tying this record and its child rows together; copied from the plan on first
    ''' save and part of every child load, save and delete filter.
    ''' </summary>
    Public FK_計画_基準 As Integer
    Public 作成年月日 As Date
    Public 計画書番号 As Integer
    ''' <summary>
    ''' Detail number of this evaluation under one plan base; assigned once on first save and used
    ''' with FK_計画_基準 to find and delete child rows.
    ''' </summary>
    Public 基本_詳細番号 As Integer
    ''' <summary>
    ''' Filled from the selected user when a new record is saved; also used to look up the printed
    ''' name and to update the user's management info.
    ''' </summary>
    Public FK_利用者 As String

    Public 姓名 As String   'モニタリング評価（印刷用）

    '2.サービスの満足度
    Public サービスの満足度 As String
    Public サービスの満足度_考察 As String
    '3.本人・家族・環境の変化
    Public 本人_身体状況の変化 As String
    ''' <summary>
    ''' Compared exactly with なし, 良い or 悪い; 良い and 悪い both circle 2.有り and also circle one side of
    ''' (良・悪). 本人_身体状況の変化 above is matched for なし by containment instead.
    ''' </summary>
    Public 本人_精神状況の変化 As String
    ''' <summary>
    ''' Printed as at most two 35-character lines beside the 本人 row; longer text is cut off.
    ''' </summary>
    Public 本人_変化内容 As String
    Public 家族_介護環境の変化 As String
    Public 家族_介護負担の変化 As String
    Public 家族_変化内容 As String
    ''' <summary>
    ''' Follows the same なし/良い/悪い scheme as the 本人 and 家族 fields; its text field gets only one
    ''' printed line because its row is half height.
    ''' </summary>
    Public 生活環境の変化 As String
    Public 生活環境の変化_内容 As String
    ''' <summary>
    ''' Compared exactly with なし and 有り; any other value leaves both options unmarked.
    ''' </summary>
    Public 新しいニーズ As String
    Public 新しいニーズ_内容 As String
    '4.モニタリング評価総括
    Public プラン変更の必要性 As String
    ''' <summary>
    ''' プラン変更の必要性 and 再アセスメントの必要性 each mark an option only for the exact values なし or 有り.
    ''' </summary>
    Public 再アセスメントの必要性 As String
    ''' <summary>
    ''' Printed under 連絡・調整の必要性 in the summary and compared exactly with なし and 有り.
    ''' </summary>
    Public vi As String
    ''' <summary>
    ''' Printed in the summary's 考察 cell as up to four 52-character lines.
    ''' </summary>
    Public 評価_考察 As String

    ''' <summary>
    ''' モデルとして使用するデータクラス
    ''' </summary>
    Private m新規_データ_計画書_計画書1 As cデータ_計画書_計画書1

    ''' <summary>
    ''' Service child rows: ClearData sizes this to four blank rows, LoadData replaces it with rows
    ''' from the 02 table, and SaveData and PrintKeikakusyo loop over every element, so it must not
    ''' be Nothing when saving or printing.
    ''' </summary>
    Private _詳細_サービス評価行データ As cデータ_モニタリング_サービス評価行()
    ''' <summary>
    ''' Goal child rows; PrintKeikakusyo6HyokaDetail indexes this by データ通しNo minus one, so the order
    ''' must stay the same between building the print rows and drawing them.
    ''' </summary>
    Private _詳細_目標別評価行データ As cデータ_モニタリング_目標別評価行()

    ''' <summary>
    ''' サービス評価行データのうち、表示されなくなったデータを保存する為の領域
    ''' </summary>
    Private _削除_サービス評価行データ As List(Of cデータ_基本)

    ''' <summary>
    ''' 目標別評価行データのうち、表示されなくなったデータを保存する為の領域
    ''' </summary>
    Private _削除_目標別評価行データ As List(Of cデータ_基本)

    Private AllGyoKaisu As Integer = 0

    ''' <summary>
    ''' Returns a fresh instance built through the parameterless constructor, so it targets the main
    ''' table.
    ''' </summary>
    Public Overrides Function Createインスタンス() As Abstractデータ_サービス計画_居宅サービス計画_4_5_6
        Return New cデータ_モニタリング評価
    End Function

    ''' <summary>
    ''' Returns the runtime type of the instance, so a subclass would report its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Plan data used only on the first save: SaveData_Lock直後 copies its plan base key, plan number
    ''' and user name, so it must be assigned before a new record is saved.
    ''' </summary>
    Public Property 新規_データ_計画書_計画書1 As cデータ_計画書_計画書1
        Get
            If m新規_データ_計画書_計画書1 Is Nothing Then
                Return Nothing
            End If
            Return m新規_データ_計画書_計画書1
        End Get
        Set(value As cデータ_計画書_計画書1)
            m新規_データ_計画書_計画書1 = value
        End Set
    End Property

    ''' <summary>
    ''' サービス評価行の格納場所
    ''' </summary>
    Public Property 詳細_サービス評価行データ As cデータ_モニタリング_サービス評価行()
        Get
            Return _詳細_サービス評価行データ
        End Get
        Set(value As cデータ_モニタリング_サービス評価行())
            _詳細_サービス評価行データ = value
        End Set
    End Property

    ''' <summary>
    ''' 目標別評価行の格納場所
    ''' </summary>
    Public Property 詳細_目標別評価行データ As cデータ_モニタリング_目標別評価行()
        Get
            Return _詳細_目標別評価行データ
        End Get
        Set(value As cデータ_モニタリング_目標別評価行())
            _詳細_目標別評価行データ = value
        End Set
    End Property

    ''' <summary>
    ''' Rows queued here are deleted by SaveData only after the main record saves, and then the list
    ''' is cleared; the class never creates the list, so a caller assigns it and Nothing means
    ''' nothing to delete.
    ''' </summary>
    Public Property 削除_サービス評価行行データ As List(Of cデータ_基本)
        Get
            Return _削除_サービス評価行データ
        End Get
        Set(value As List(Of cデータ_基本))
            _削除_サービス評価行データ = value
        End Set
    End Property

    ''' <summary>
    ''' Removed goal rows get the same queue-then-delete-then-clear handling as removed service
    ''' rows.
    ''' </summary>
    Public Property 削除_目標別評価行行データ As List(Of cデータ_基本)
        Get
            Return _削除_目標別評価行データ
        End Get
        Set(value As List(Of cデータ_基本))
            _削除_目標別評価行データ = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the main table name and no item list; the two child tables are handled separately in
    ''' LoadData, SaveData and DeleteData_Ado.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_モニタリング評価_01基本")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' Six key and header field names are passed to the base class's ModifyList after the base
        ' constructor has run.
        ModifyList("FK_計画_基準")
        ModifyList("FK_利用者")
        ModifyList("姓名")
        ModifyList("計画書番号")
        ModifyList("作成年月日")
        ModifyList("基本_詳細番号")
    End Sub

    Public Overrides ReadOnly Property FK計画Keyフィールド() As Integer
        Get
            ' Supplies the plan base key wherever the base class asks for the plan key.
            Return Me.FK_計画_基準
        End Get
    End Property

    Public Overrides Function InvokeComboDataBy計画書毎() As FCLib.cComboData
        ' Label is the base prefix, the plan number and detail number each formatted with "0#",
        ' and the creation date in Japanese era form, keyed by 更新キー. Example: plan 3 and detail 12
        ' give "03 - 12"; "0#" only pads, so 123 stays "123".
        Return New FCLib.cComboData(Mybase.Get小規模多機能で作成 & Format(FCLib.mAdo.Null2Int(Me.関連計画書1_計画書番号), "0#") & " - " & Format(FCLib.mAdo.Null2Int(Me.基本_詳細番号), "0#") & "　" & 和暦YMD(作成年月日, False), Me.更新キー)
    End Function

    Public Overrides ReadOnly Property 関連計画書1_計画書番号() As Integer
        Get
            ' Reports 計画書番号 as the related plan-1 number, which the combo label above also uses.
            Return Me.計画書番号
        End Get
    End Property

    Public Overrides Sub ClearData()
        MyBase.ClearData()
        ' ReDim Preserve to index i resizes the array to i+1 elements each pass, so an array of
        ' any earlier length (or Nothing) ends as exactly four new rows at indices 0 to 3, each
        ' replaced even if it existed.
        For i As Integer = 0 To 3
            ReDim Preserve Me._詳細_サービス評価行データ(i)
            Me._詳細_サービス評価行データ(i) = New cデータ_モニタリング_サービス評価行
        Next
        ' Goal rows get the same four blank entries.
        For i As Integer = 0 To 3
            ReDim Preserve Me._詳細_目標別評価行データ(i)
            Me._詳細_目標別評価行データ(i) = New cデータ_モニタリング_目標別評価行
        Next
    End Sub

    Public Overrides Function LoadData(Optional defaultTblName As String = "", Optional defaultFindStr As String = "", Optional defaultOrderStr As String = "") As Boolean
        ' The result is the base load's result, but both child arrays are reloaded regardless,
        ' filtered by the selected user, FK_計画_基準 and 基本_詳細番号 as quoted text and ordered by their
        ' own detail-number columns.
        LoadData = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)
        詳細_サービス評価行データ = cデータ_基本.MakeList(Of cデータ_モニタリング_サービス評価行)("T_サービス計画_居宅_モニタリング評価_02サービス詳細", String.Format("[FK_利用者] = '{0}' And [FK_計画_基準]='{1}' And [基本_詳細番号]='{2}'", mFirstCare_共通情報.Selected利用者Key, Me.FK_計画_基準, Me.基本_詳細番号), "[サービス_詳細番号]", "", Nothing)
        詳細_目標別評価行データ = cデータ_基本.MakeList(Of cデータ_モニタリング_目標別評価行)("T_サービス計画_居宅_モニタリング評価_03評価詳細", String.Format("[FK_利用者] = '{0}' And [FK_計画_基準]='{1}' And [基本_詳細番号]='{2}'", mFirstCare_共通情報.Selected利用者Key, Me.FK_計画_基準, Me.基本_詳細番号), "[評価_詳細番号]", "", Nothing)
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' Runs only for a new record: copies plan base key, plan number and name from
        ' 新規_データ_計画書_計画書1, which must be set, then takes the detail number from Get最大_計画基準番号_改
        ' over main-table rows of the same user and plan base, using the same adoObj.
        If isNew Then
            Me.FK_計画_基準 = Me.m新規_データ_計画書_計画書1.FK_計画_基準
            Me.計画書番号 = Me.m新規_データ_計画書_計画書1.計画書番号
            Me.姓名 = Me.m新規_データ_計画書_計画書1.利用者_氏名
            ' FK_計画_基準 is assigned first because the filter built here reads it.
            Me.基本_詳細番号 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_居宅_モニタリング評価_01基本", "基本_詳細番号", True, String.Format("[FK_利用者] = '{0}' And [FK_計画_基準] ='{1}'", mFirstCare_共通情報.Selected利用者Key, Me.FK_計画_基準))
        End If
        ' Always reports success; for an existing record nothing is changed.
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            ' Only new records take the user key from the selected user; an existing record keeps
            ' the one it loaded.
            Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        End If
        ' A failed base save returns at once, so management info is updated only after the main
        ' row is written.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return True
    End Function

    Public Overrides Function SaveData_Extra(adoObj As FCLib.cAdo, ByRef isUpdate As Boolean) As Boolean
        ' Always reports an update and success; no extra work happens here.
        isUpdate = True
        Return True
    End Function

    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        ' Child rows and deletions are handled only when the base save succeeded; the function's
        ' result stays the base result, since the child save results are not checked.
        SaveData = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)

        If SaveData Then
            If _削除_サービス評価行データ IsNot Nothing Then
                ' Queued rows are deleted one by one and the list is then emptied, so a later save
                ' does not delete them again.
                For Each da As cデータ_基本 In Me._削除_サービス評価行データ
                    da.DeleteData()
                Next
                Me._削除_サービス評価行データ.Clear()
            End If
            If _削除_目標別評価行データ IsNot Nothing Then
                For Each da As cデータ_基本 In Me._削除_目標別評価行データ
                    da.DeleteData()
                Next
                Me._削除_目標別評価行データ.Clear()
            End If
            ' Every service row receives the parent's name and keys before saving, so a row
            ' created by ClearData or copied from another record ends up under this record.
            For Each d As cデータ_モニタリング_サービス評価行 In Me.詳細_サービス評価行データ
                d.姓名 = Me.姓名
                d.FK_計画_基準 = Me.FK_計画_基準
                d.FK_利用者 = Me.FK_利用者
                d.基本_詳細番号 = Me.基本_詳細番号
                'コピーにより新規に追加した時キーに重複が・・・キーを再初期化します
                If isNew Then d.更新キー = ""
                ' A row with a key is updated and one without is inserted; on a new parent every
                ' key was just cleared, so every row is inserted.
                If d.更新キー <> "" Then
                    d.SaveData(False)
                Else
                    d.SaveData(True)
                End If
            Next
            ' Goal rows follow the same stamp-then-save rule as service rows.
            For Each d As cデータ_モニタリング_目標別評価行 In Me.詳細_目標別評価行データ
                d.姓名 = Me.姓名
                d.FK_計画_基準 = Me.FK_計画_基準
                d.FK_利用者 = Me.FK_利用者
                d.基本_詳細番号 = Me.基本_詳細番号
                'コピーにより新規に追加した時キーに重複が・・・キーを再初期化します
                If isNew Then d.更新キー = ""
                If d.更新キー <> "" Then
                    d.SaveData(False)
                Else
                    d.SaveData(True)
                End If
            Next
        End If

    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        ' If the base delete fails, the child tables are left untouched and False is returned.
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Dim where As String
        ' Child rows are matched by plan base key and detail number only, without the user key
        ' used when loading them.
        where = String.Format("[FK_計画_基準] ='{0}' And [基本_詳細番号] = '{1}'", Me.FK_計画_基準, Me.基本_詳細番号)
        ' VB's And does not short-circuit, so both child tables are deleted even when the first
        ' call fails; the result is True only if both succeed.
        Return adoObj.ReflectDeleteToDB("T_サービス計画_居宅_モニタリング評価_02サービス詳細", where) _
            And adoObj.ReflectDeleteToDB("T_サービス計画_居宅_モニタリング評価_03評価詳細", where)

    End Function

#Region "印刷"

    ''' <summary>
    ''' Lays the whole form out into pages of cells and appends each finished page to
    ''' PrintDataListOfList; K1Data supplies the header and footer values. Goal rows are first
    ''' turned into wrapped text of equal line counts, because they are paginated by lines through
    ''' ChangePageList, while the other sections are placed by fixed heights.
    ''' </summary>
    Public Sub PrintKeikakusyo(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal K1Data As cデータ_計画書_計画書1)
        Dim GyoData As cデータ_モニタリング_サービス評価行
        Dim GyoCount As Integer
        Dim GyoStyle As List(Of List(Of List(Of c複数行)))
        Dim tmpDataList As New List(Of List(Of c複数行))
        Dim tmpData As New List(Of c複数行)
        Dim CellData As New c複数行
        Dim PrintDataList As List(Of c印刷_Cell)
        Dim TextHeightWidth As Short
        Dim pNo As Integer
        Dim YosiPageRows As Integer
        Dim RefTop As Integer
        Dim PageRows As Integer
        Dim PNo2 As Integer

        'ChangePageListに渡す為の行のリスト（本文）を作成
        Dim tmpGyoKaisu As Integer = 0
        ' gnoCount numbers goal rows from 1 in array order; PrintKeikakusyo6HyokaDetail subtracts
        ' 1 from it to find the source row again.
        Dim gnoCount As Integer = 1

        ' Each goal row becomes three wrapped text columns (issue, goal/service, evaluation) that
        ' are then padded to one shared line count.
        For Each Data As cデータ_モニタリング_目標別評価行 In Me.詳細_目標別評価行データ
            tmpData = New List(Of c複数行)
            '行数を求める
            Dim MidasiCellList(2) As Integer
            tmpGyoKaisu = 0

            '項目の見出しを作る
            CellData = New c複数行
            CellData.データ通しNo = gnoCount
            ' Heading and issue text wrapped at 14 characters per line; the length of the returned
            ' array is taken as that column's line count.
            CellData.本文 = MakeSentence((Data.課題_見出し & vbCrLf & Data.課題), 14, vbCrLf, False)
            MidasiCellList(0) = CellData.本文.Length
            tmpData.Add(CellData)

            '項目名を作る
            CellData = New c複数行
            CellData.データ通しNo = gnoCount
            ' Evaluation content wrapped at 16 characters per line.
            CellData.本文 = MakeSentence((Data.評価内容), 16, vbCrLf, False)
            MidasiCellList(1) = CellData.本文.Length
            tmpData.Add(CellData)

            CellData = New c複数行
            CellData.データ通しNo = gnoCount
            ' The third column starts with the fixed label lines 達成状況 and 今後の対応, followed by the
            ' wrapped 所見 text at 22 characters; PrintKeikakusyo6HyokaDetail recognises those
            ' labels and draws option rows in their place.
            CellData.本文 = MakeSentence(("達成状況" & vbCrLf & "今後の対応" & vbCrLf & Data.所見), 22, vbCrLf, False)
            MidasiCellList(2) = CellData.本文.Length
            tmpData.Add(CellData)

            '最長の項目行数
            For Each NKensu As Integer In MidasiCellList
                ' Takes the largest of the three counts. Example: lengths 3, 6 and 4 give 6.
                If tmpGyoKaisu < NKensu Then tmpGyoKaisu = NKensu
            Next
            ' A maximum below 4 is raised to 5, while a maximum of exactly 4 stays 4. Example: 3
            ' becomes 5.
            If tmpGyoKaisu < 4 Then tmpGyoKaisu = 5

            For Each gda As c複数行 In tmpData
                ' 行数 is stored as the last index, one less than the count.
                gda.行数 = tmpGyoKaisu - 1
            Next

            For Each gda As c複数行 In tmpData
                ' All three columns are resized to the same length so they can be split into pages
                ' together; ReDim Preserve keeps their text and pads shorter ones with Nothing.
                ' Example: a count of 6 gives each array indices 0 to 5.
                ReDim Preserve gda.見出し(tmpGyoKaisu - 1)
                ReDim Preserve gda.本文(tmpGyoKaisu - 1)
            Next
            ' The row's three columns are queued for ChangePageList further down.
            tmpDataList.Add(tmpData)
            gnoCount += 1

        Next

        TextHeightWidth = PrintableSize.Width
        PrintDataList = New List(Of c印刷_Cell)

        ' All column widths and right-edge positions below are computed against this fixed width
        ' of 1780.
        TextHeightWidth = 1780
        pNo = 0

        ' 2700 is the lowest top position used for content; the footer is drawn at 2800, below it.
        YosiPageRows = 2700
        PrintDataList = New List(Of c印刷_Cell)
        ' The header sets RefTop to the bottom of its last cell; the footer is placed at a fixed
        ' position and does not move RefTop.
        PrintKeikakusyo6Header(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
        PrintKeikakusyo6Footer(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
        'サービスの実施状況
        '-----------------
        GyoCount = 1
        ' Before each service row a new page is started when 90 or less remains below 2700; a row
        ' itself is 80 high. GyoCount restarts at 1 on the new page, so PrintKeikakusyo6Service
        ' repeats the section heading there.
        For Each GyoData In Me.詳細_サービス評価行データ
            If YosiPageRows - RefTop <= 90 Then
                PrintDataListOfList.Add(PrintDataList)
                PrintDataList = New List(Of c印刷_Cell)
                GyoCount = 1
                RefTop = 0
                PrintKeikakusyo6Header(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
                PrintKeikakusyo6Footer(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
            End If
            PrintKeikakusyo6Service(printType, PrintDataList, GyoData, GyoCount, RefTop, TextHeightWidth)
            GyoCount += 1
        Next
        ' The satisfaction block ends 144 below RefTop (10 gap, 40-high option row, then three
        ' 28-high memo lines starting 10 lower), so it moves to a new page when 150 or less
        ' remains.
        If YosiPageRows - RefTop <= 150 Then
            PrintDataListOfList.Add(PrintDataList)
            PrintDataList = New List(Of c印刷_Cell)
            RefTop = 0
            PrintKeikakusyo6Header(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
            PrintKeikakusyo6Footer(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
        End If


        'サービスの満足度
        '----------------
        PrintKeikakusyo6Manzokudo(printType, PrintDataList, RefTop, TextHeightWidth)

        'モニタリング目標別評価(改行がある為、改行を反映しながらのページ替えになる)
        '-----------------

        If YosiPageRows - RefTop <= 380 Then
            ' A break is taken when 380 or less remains; the change section drawn next runs about
            ' 385 below RefTop (15 gap, two 35-high title rows, two 76-high rows, a 38-high row, a
            ' 10 gap and a 100-high row).
            PrintDataListOfList.Add(PrintDataList)
            PrintDataList = New List(Of c印刷_Cell)
            RefTop = 0
            PrintKeikakusyo6Header(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
            PrintKeikakusyo6Footer(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
        End If

        'ニーズ欄
        '---------

        PrintKeikakusyo6Henka(printType, PrintDataList, RefTop, TextHeightWidth)

        ' Lines that fit in the space left at 37 units per line, rounded by CInt. Example: RefTop
        ' 1500 gives (2700 − 1500) / 37 ≈ 32.4, so 32.
        PageRows = CInt((YosiPageRows - RefTop) / 37)


        ' Passes the prepared goal rows with PageRows, 50 and True; the result is a list of pages,
        ' each a list of row chunks, each a list of the three c複数行 columns.
        GyoStyle = ChangePageList(tmpDataList, PageRows, 50, True)

        PNo2 = 0
        ' Another break is taken when 150 or less remains below 2700 before the goal section
        ' starts.
        If YosiPageRows - RefTop <= 150 Then
            PrintDataListOfList.Add(PrintDataList)
            PrintDataList = New List(Of c印刷_Cell)
            RefTop = 0
            PrintKeikakusyo6Header(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
            PrintKeikakusyo6Footer(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
        End If

        'GyoStylesを展開欄リストに渡す
        For Each StrListPage As List(Of List(Of c複数行)) In GyoStyle
            ' From the second chunk page on, the current page is closed and a fresh one started,
            ' so each ChangePageList page lands on its own printed page with the section title
            ' repeated.
            pNo += 1
            If pNo >= 2 Then
                PrintDataListOfList.Add(PrintDataList)
                PrintDataList = New List(Of c印刷_Cell)
                RefTop = 0
                PrintKeikakusyo6Header(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
                PrintKeikakusyo6Footer(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
            End If
            PrintKeikakusyo6HyokaTytle(printType, PrintDataList, RefTop, PNo2, pNo, TextHeightWidth)
            PNo2 = 0
            For Each StrList As List(Of c複数行) In StrListPage
                ' Each chunk is drawn at RefTop and leaves RefTop at the bottom of its
                ' goal/service column.
                PrintKeikakusyo6HyokaDetail(printType, PrintDataList, RefTop, StrList, PNo2, pNo, TextHeightWidth)
                PNo2 += 1
            Next
        Next

        '総括
        '------
        If YosiPageRows - RefTop <= 230 Then
            ' The summary ends exactly 230 below RefTop (10 gap, 40 title, 40 option row, 140
            ' memo), which is this threshold.
            PrintDataListOfList.Add(PrintDataList)
            PrintDataList = New List(Of c印刷_Cell)
            RefTop = 0
            PrintKeikakusyo6Header(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
            PrintKeikakusyo6Footer(printType, K1Data, PrintDataList, RefTop, TextHeightWidth)
        End If

        PrintKeikakusyo6Soukatsu(printType, PrintDataList, RefTop, TextHeightWidth)

        ' The page holding the summary is always added last.
        PrintDataListOfList.Add(PrintDataList)

    End Sub

    ''' <summary>
    ''' Places the title, date, insured number and user name at fixed positions from the page top,
    ''' ignoring the incoming RefTop, and leaves RefTop at the bottom of the 様 cell.
    ''' </summary>
    Private Sub PrintKeikakusyo6Header(ByVal printType As Integer, ByVal kd1 As cデータ_計画書_計画書1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        Dim Xreduce As Integer = 10 '種別データカラムの範囲
        Dim dataCell As c印刷_Cell
        Dim dataCell2 As c印刷_Cell
        Dim textROW As Integer = 30
        Dim textdata As String()
        ReDim textdata(0)
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .Text1 = "　モニタリング＆評価　"
            .WithUnderLine = 4
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = 0
            .top = 150
            .height = 0
            .width = printWidth
        End With
        Create印刷Cell_枠外作成年月日(pdList, dataCell, 0, printWidth - 570, 570, 50)

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' When mAdo.isNullDate reports the date as empty the date line is left blank rather
            ' than printing the 実施日 prefix.
            If mAdo.isNullDate(作成年月日) Then
                .Text1 = ""
            Else
                .Text1 = "実施日:" & 和暦YMD(Me.作成年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右詰め
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .width = 0
            .left = printWidth
            .top = 218
        End With

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 8
            .FontBold = False
            ' The insured number passes through ConvertSecretString with the
            ' PrintOption個人情報印刷抑止_計画書_アセスメント等 setting before it is printed.
            .Text1 = "被保険者番号：" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd1.被保険者番号, 0)
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = 20
            .top = 170
        End With


        ' The 利用者名 caption is a copy of the insured-number cell moved 40 down and given width 180.
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 8
            .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .top = .top + 40
            .width = 180
        End With

        ' The name comes from the cached user info for FK_利用者 and goes through the same
        ' ConvertSecretString setting.
        Dim name As String = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).simei, 0)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Fontsize = 10
        End With
        ' dataCell2 is copied before the shrink below, so the 様 cell is positioned from the
        ' unshifted name position.
        dataCell2 = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        ' Names longer than 8 characters get font size 8 and start 70 further left.
        If Len(name) > 8 Then
            dataCell.Fontsize = 8
            dataCell.left = dataCell.left - 70
        End If
        dataCell.Text1 = name

        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .Fontsize = 10
            .FontBold = False
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            ' 様 sits 270 right of the name cell's normal left, whether or not a long name was
            ' shifted.
            .left = .left + 270
        End With

        ' RefTop ends at the bottom of the 様 cell, where the first section starts.
        RefTop = dataCell.top + dataCell.height

    End Sub

    ''' <summary>
    ''' サービスの実施状況
    ''' </summary>

    Private Sub PrintKeikakusyo6Service(ByVal printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByVal GyoData As cデータ_モニタリング_サービス評価行, ByVal GyoCount As Integer, ByRef RefTop As Integer, ByVal printWidth As Integer)
        ' Draws one service row at RefTop and leaves RefTop at its bottom; when GyoCount is 1 it
        ' first draws the gray banner and a caption row. A row is 80 high: item text, two 実施状況
        ' options, a 本人/家族 satisfaction grid with three choices each, and 備考.
        Dim dataCell As c印刷_Cell
        Dim dataCell2 As c印刷_Cell
        Dim dataCell3 As c印刷_Cell
        Dim dataCell4 As c印刷_Cell
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー
        Dim textdata As String()
        ReDim textdata(0)
        Dim textRow As Integer = 330

        ' The banner is 40 high and 10 below RefTop; its copy one step down becomes the caption
        ' row, and RefTop moves to that row's bottom so the data row starts after it.
        If GyoCount = 1 Then

            '見出し
            dataCell = New c印刷_Cell
            pdList.Add(dataCell)
            With dataCell
                .BackColor = linecolor
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .left = 0
                .top = RefTop + 10
                .height = 40
                .width = printWidth
                .Text1 = "サービスの実施状況と満足度"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .TextAlignV = en.印刷セル_テキスト印刷位置.中央
                .FrameBold = 4
            End With

            dataCell3 = dataCell
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
            RefTop = dataCell.top + dataCell.height
            dataCell3 = dataCell
            ' Captions are frameless cells laid over the caption row at offsets 50, 410, 820 and
            ' 1320 from its left.
            dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .left = .left + 50
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .Text1 = "サービス評価項目"
                .NoFrame = True
            End With
            dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .left = .left + 410
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .Text1 = "実施状況"
                .NoFrame = True
            End With
            dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .left = .left + 820
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .Text1 = "満足度"
                .NoFrame = True
            End With
            dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .left = .left + 1320
                .width = 0
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .Text1 = "備考（改善要望など）"
                .NoFrame = True
            End With

        End If

        'サービス評価項目
        dataCell = New c印刷_Cell
        dataCell2 = New c印刷_Cell
        dataCell3 = New c印刷_Cell
        dataCell4 = New c印刷_Cell

        ' dataCell4 is a template only: it is never added to pdList directly, and the visible
        ' cells are copies of it.
        With dataCell4
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .left = 0
            .width = 310
            .height = 80
            .top = RefTop
            .FrameBold = 4
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
        End With


        'サービス評価項目
        dataCell = dataCell4.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)

        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            textdata = MakeSentence(GyoData.サービス評価項目, 10, vbCrLf, False)
            ReDim Preserve textdata(2)
            .Text1 = textdata(1)
            .Text2 = textdata(2)
        End With

        '行内罫線
        dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.右, 1)
        dataCell.width = 310

        dataCell3 = dataCell
        '1.計画通り
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .Text1 = " 1.計画通り"
            ' Each 実施状況 option takes half of the 80-high cell.
            .height = .height / 2
            .top = .top + 2
        End With

        ' 実施状況 is compared exactly; any other text leaves both options unmarked.
        If GyoData.実施状況 = "計画通り" Then drawCircle(dataCell, pdList)

        '2.計画通りでない

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .Text1 = " 2.計画通りでない"
            .top = .top - 4
        End With
        If GyoData.実施状況 = "計画通りでない" Then drawCircle(dataCell, pdList)

        '満足度　本人
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .BackColor = linecolor
            .FrameBold = 4
            .width = 110
        End With

        dataCell3 = dataCell
        ' The 110-wide gray label cell is split into 本人 and 家族 halves; 家族 moves down by its new
        ' height minus 2.
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .BackColor = Color.White
            .NoFrame = True
            .Text1 = "本人"
            .height = .height / 2
        End With

        '満足度　家族
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .BackColor = Color.White
            .Text1 = "家族"
            .height = .height / 2
            .top = .top + .height - 2
        End With


        '満足度　空セル(3行）
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .BackColor = Color.White
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FrameBold = 4
            .width = 420
        End With
        ' x2 and x3 are offsets of the second and third choices from the first; x3 is applied
        ' minus 30, so 不満 starts 290 right of 満足.
        Const x1 As Integer = 30
        Const x2 As Integer = 120
        Const x3 As Integer = 320

        '満足度　本人1
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .BackColor = Color.White
            .NoFrame = True
            .Text1 = " 1.満足"
            .height = .height / 2
        End With
        dataCell2 = dataCell
        ' Satisfaction values are tested by containment of the digit, so "2" circles 2.やや不満, and a
        ' value containing both 1 and 3 circles both.
        If InStr(GyoData.満足度_本人, "1") > 0 Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 2.やや不満"
            .left = dataCell2.left + x2
        End With

        If InStr(GyoData.満足度_本人, "2") > 0 Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 3.不満"
            .left = dataCell2.left + x3 - 30
        End With
        If InStr(GyoData.満足度_本人, "3") > 0 Then drawCircle(dataCell, pdList)

        '満足度　家族1
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)

        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .BackColor = Color.White
            .NoFrame = True
            .Text1 = " 1.満足"
            .height = .height / 2
            ' The 家族 choices use the lower half: top moves down by the halved height.
            .top = .top + .height
        End With
        dataCell2 = dataCell
        If InStr(GyoData.満足度_家族, "1") > 0 Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 2.やや不満"
            .left = dataCell2.left + x2
        End With
        If InStr(GyoData.満足度_家族, "2") > 0 Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 3.不満"
            .left = dataCell2.left + x3 - 30
        End With
        If InStr(GyoData.満足度_家族, "3") > 0 Then drawCircle(dataCell, pdList)

        ' A line across the label and choice areas (110 + 420 wide) at mid height separates the 本人
        ' and 家族 rows.
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .AttrLine = True
            .left = dataCell3.left
            .width = dataCell3.width + 420
            .top = dataCell3.top + (dataCell3.height / 2)
            .height = 0
        End With
        '備考
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            ' 備考 starts 420 right of where a plain right copy of the label cell lands, past the
            ' choice area, and fills to printWidth; its text is wrapped at 21 characters and cut
            ' to two lines.
            .left = .left + 420
            .width = printWidth - .left
            textdata = MakeSentence(GyoData.備考, 21, vbCrLf, False)
            ReDim Preserve textdata(2)
            .Text1 = textdata(1)
            .Text2 = textdata(2)
        End With

        ' RefTop moves to the bottom of the 備考 cell, one row height lower.
        RefTop = dataCell.top + dataCell.height
    End Sub

    'モニタリング目標別評価
    Private Sub PrintKeikakusyo6HyokaTytle(ByVal printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal GyoKaisu As Integer, ByVal PNo As Integer, ByVal printWidth As Integer)
        ' Draws the 目標別評価 banner 10 below RefTop and a caption row under it whose widths 415 and
        ' 485 match the first two columns of PrintKeikakusyo6HyokaDetail, the third filling to
        ' printWidth; RefTop ends under the captions.
        Dim dataCell As c印刷_Cell
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー
        Dim textdata As String()
        ReDim textdata(0)
        Dim textRow As Integer = 330

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .BackColor = linecolor
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .left = 0
            .top = RefTop + 10
            .height = 40
            .width = printWidth
            .Text1 = "目標別評価"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .FrameBold = 4
        End With

        '見出し
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .Text1 = "生活全般の解決すべき課題"
            .width = 415
        End With

        '項目
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "長期・短期目標／ｻｰﾋﾞｽ内容"
            .width = 485
        End With

        '達成　今後の対応　所見
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "達成状況・評価"
            .width = printWidth - dataCell.left
        End With


        RefTop = dataCell.top + dataCell.height

    End Sub

    Private Sub PrintKeikakusyo6Manzokudo(ByVal printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)
        ' Draws a 480-wide, 140-high gray label and, to its right, a 40-high row with three
        ' options at offsets 80, 300 and 700, then a 考察 label and memo area in the remaining
        ' height.
        Dim dataCell As c印刷_Cell
        Dim dataCell2 As c印刷_Cell
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー
        Dim textdata As String()
        ReDim textdata(0)
        Dim textRow As Integer = 330
        Const x2 As Integer = 80
        Const x3 As Integer = 300
        Const x4 As Integer = 700
        'サービスの満足度
        '----------------
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FrameBold = 4
            .BackColor = linecolor
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " サービスの満足度"
            .Text2 = " （種類・回数・内容）"
            .top = RefTop + 10
            .left = 0
            .width = 480
            .height = 140
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .width = printWidth - .left
            .height = 40
        End With
        dataCell2 = dataCell
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .left = .left + x2
            .Text1 = " 1.ほぼ満足"
        End With
        ' An option is circled when サービスの満足度 contains its text, so the spelling must match but
        ' surrounding text does not matter.
        If InStr(サービスの満足度, "ほぼ満足") > 0 Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .left = .left + x3
            .Text1 = " 2.一部変更・改善希望"
        End With
        If InStr(サービスの満足度, "一部変更・改善希望") > 0 Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .left = .left + x4
            .Text1 = " 3.どちらでもない・無関心"
        End With
        If InStr(サービスの満足度, "どちらでもない・無関心") > 0 Then drawCircle(dataCell, pdList)


        '考察
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .BackColor = linecolor
            ' 140 − 40 leaves 100, so the 考察 row ends level with the 140-high label on the left.
            .height = 140 - dataCell2.height
            .width = 70
            .Text1 = " 考"
            .Text2 = " 察"
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .width = printWidth - .left
        End With
        dataCell2 = dataCell

        Dim Memo As String() = MakeSentence(サービスの満足度_考察, 41, vbCrLf, False)
        ReDim Preserve Memo(3)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .NoFrame = True
            .height = 28
            ' Memo lines are 28 high starting 10 below the memo cell, so three lines end 94 into
            ' its 100 height.
            .top = .top + 10
            .Text1 = Memo(1)
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .Text1 = Memo(2)
        End With
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .Text1 = Memo(3)
        End With
        ' RefTop ends at the bottom of the third memo line, 144 below the incoming RefTop.
        RefTop = dataCell.top + dataCell.height

    End Sub

    Private Sub PrintKeikakusyo6Henka(ByVal printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        ' Draws a banner, a caption row, then rows for 本人 and 家族 (each with two sub-items),
        ' 生活環境の変化 and 新しいニーズ; each sub-item offers 1.なし and 2.有り, most with (良・悪), and the
        ' explanatory text fills to printWidth.
        Dim dataCell As c印刷_Cell
        Dim dataCell1 As c印刷_Cell
        Dim dataCell2 As c印刷_Cell
        Dim dataCell3 As c印刷_Cell
        Dim dataCell4 As c印刷_Cell
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー
        Dim textdata As String()
        ReDim textdata(0)
        Dim textRow As Integer = 330


        '3.本人・家族・環境の変化
        '-------------------

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .FrameBold = 4
            .BackColor = linecolor
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "本人・家族・環境の変化"
            ' This banner sits 15 below RefTop, not the 10 used by the other sections.
            .top = RefTop + 15
            .width = printWidth
            .height = 35
        End With


        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .Text1 = "変化項目"
            .width = 480
        End With


        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "変化状況・内容"
            .width = printWidth - .left
        End With


        'データ


        '本人
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .BackColor = Color.White
            .Text1 = "本人"
            .left = 0
            .width = 120
            .height = 76
        End With
        ' dataCell1 keeps the left label cell of the current group so the next group can be placed
        ' below it.
        dataCell1 = dataCell

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = 240
        End With
        dataCell2 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .Text1 = "身体状況の変化"
            .height = .height / 2
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .Text1 = "精神状況の変化"
        End With

        ' dataCell3 is the 400-wide option area; the free-text cell is later placed to its right.
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = 400
        End With
        dataCell3 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 1.なし"
            .width = 140
            .height = .height / 2
        End With
        ' 身体状況 uses containment for なし but exact values for 良い and 悪い.
        If InStr(本人_身体状況の変化, "なし") > 0 Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
            .width = 85
        End With

        dataCell4 = dataCell
        ' 2.有り is circled for either 良い or 悪い; the direction is then marked on (良・悪).
        If 本人_身体状況の変化 = "良い" Or 本人_身体状況の変化 = "悪い" Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "(良・悪)"
        End With

        dataCell4 = dataCell
        ' A 16-wide circle goes 38 right and 20 down inside the (良・悪) cell for 良い, or 87 right for
        ' 悪い.
        If 本人_身体状況の変化 = "良い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 38
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If

        If 本人_身体状況の変化 = "悪い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 87
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If
        ' A 640-wide line (240 label plus 400 options) at mid height separates the two sub-items.
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .AttrLine = True
            .width = 640
            .top = dataCell2.top + (dataCell2.height / 2)
            .left = dataCell2.left
        End With

        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .width = 400
        End With
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 1.なし"
            .width = 140
            .height = .height / 2
            ' The second sub-item uses the lower half: its top moves down by its halved height.
            .top = .top + .height
        End With
        ' 精神状況 compares なし exactly, unlike 身体状況.
        If 本人_精神状況の変化 = "なし" Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
            .width = 85
        End With


        dataCell4 = dataCell
        If 本人_精神状況の変化 = "良い" Or 本人_精神状況の変化 = "悪い" Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "(良・悪)"
        End With

        dataCell4 = dataCell
        If 本人_精神状況の変化 = "良い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 38
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If

        If 本人_精神状況の変化 = "悪い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 87
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If


        '本人　下段空セル
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        ' Explanatory text is wrapped at 35 characters and cut to two lines; ReDim Preserve pads
        ' shorter results with Nothing.
        textdata = MakeSentence(本人_変化内容, 35, vbCrLf, False)
        ReDim Preserve textdata(2)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = textdata(1)
            .Text2 = textdata(2)
            .width = printWidth - dataCell.left
        End With

        '家族
        dataCell = dataCell.CellCopy(dataCell1, pdList, en.印刷セル_コピー方向.下, 1)
        ' 家族 is placed below the 本人 label cell and repeats the same layout with 介護環境 and 介護負担.
        With dataCell
            .Text1 = "家族"
        End With
        dataCell1 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = 240
        End With
        dataCell2 = dataCell
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .Text1 = "介護環境の変化"
            .height = .height / 2
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .Text1 = "介護負担の変化"
        End With
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = 400
        End With
        dataCell3 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 1.なし"
            .width = 140
            .height = .height / 2
        End With
        If InStr(家族_介護環境の変化, "なし") > 0 Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
            .width = 85
        End With

        dataCell4 = dataCell
        If 家族_介護環境の変化 = "良い" Or 家族_介護環境の変化 = "悪い" Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "(良・悪)"
        End With

        dataCell4 = dataCell
        If 家族_介護環境の変化 = "良い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 38
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If


        If 家族_介護環境の変化 = "悪い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 87
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .AttrLine = True
            .width = 640
            .top = dataCell2.top + (dataCell2.height / 2)
            .left = dataCell2.left
        End With

        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .width = 400
        End With
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 1.なし"
            .width = 140
            .height = .height / 2
            .top = .top + .height
        End With
        ' 介護負担 compares なし exactly, while 介護環境 above uses containment.
        If 家族_介護負担の変化 = "なし" Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
            .width = 85
        End With
        dataCell4 = dataCell
        If 家族_介護負担の変化 = "良い" Or 家族_介護負担の変化 = "悪い" Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "(良・悪)"
        End With
        dataCell4 = dataCell
        If 家族_介護負担の変化 = "良い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 38
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If
        If 家族_介護負担の変化 = "悪い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 87
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If

        '家族　下段空セル
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        textdata = MakeSentence(家族_変化内容, 35, vbCrLf, False)
        ReDim Preserve textdata(2)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = textdata(1)
            .Text2 = textdata(2)
            .width = printWidth - dataCell.left
        End With

        '生活環境の変化
        dataCell = dataCell.CellCopy(dataCell1, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 生活環境の変化"
            .width = 360
            ' 生活環境の変化 is a single half-height (38) row, so it has one option line and one printed
            ' text line.
            .height = .height / 2
        End With

        dataCell1 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = 400
        End With
        dataCell2 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 1.なし"
            .width = 140
        End With
        If InStr(生活環境の変化, "なし") > 0 Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
            .width = 85
        End With

        dataCell4 = dataCell
        If 生活環境の変化 = "良い" Or 生活環境の変化 = "悪い" Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = "(良・悪)"
        End With

        dataCell4 = dataCell
        If 生活環境の変化 = "良い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 38
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If


        If 生活環境の変化 = "悪い" Then
            dataCell = dataCell.CellCopy(dataCell4, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .AttrCircle = True
                .left = .left + 87
                .top = .top + 20
                .width = 16
                .height = .width
            End With
        End If

        '生活環境の変化下段空セル
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)

        textdata = MakeSentence(生活環境の変化_内容, 35, vbCrLf, False)
        ReDim Preserve textdata(2)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = textdata(1)
            .width = printWidth - dataCell.left
        End With

        '新しいニーズ
        dataCell = dataCell.CellCopy(dataCell1, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 新しいニーズ"
            .width = 360
            ' The 新しいニーズ row starts 10 lower and is 100 high.
            .top = .top + 10
            .height = 100
        End With

        RefTop = dataCell.top + dataCell.height
        dataCell1 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = 300
        End With
        dataCell2 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            ' The option strip is centred vertically: 40 high, starting height/2 − 20 down.
            ' Example: height 100 gives an offset of 30.
            .top = .top + (.height / 2) - 20
            .height = 40
        End With

        '新しいニーズ　あり、なし　セル
        dataCell4 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = " 1.なし"
            .width = 140
        End With
        ' Only exact なし or 有り mark an option; 新しいニーズ has no (良・悪) part.
        If 新しいニーズ = "なし" Then drawCircle(dataCell, pdList)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
            .width = 85
        End With
        If 新しいニーズ = "有り" Then drawCircle(dataCell, pdList)

        '新しいニーズ　下段空セル
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)
        ' Wrapped at 38 characters, wider than the 35 of the other rows, and cut to two lines.
        textdata = MakeSentence(新しいニーズ_内容, 38, vbCrLf, False)
        ReDim Preserve textdata(2)
        With dataCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .Text1 = textdata(1)
            .Text2 = textdata(2)
            .width = printWidth - dataCell.left
        End With

        ' RefTop ends at the bottom of the 100-high text cell, replacing the value set from the
        ' label cell above.
        RefTop = dataCell.top + dataCell.height

    End Sub

    Private Sub PrintKeikakusyo6HyokaDetail(ByVal printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal GyoKaisu As Integer, ByVal PNo As Integer, ByVal printWidth As Integer)
        ' Draws one chunk of a goal row: StrList holds the issue column (415 wide), the
        ' goal/service column (485) and the evaluation column filling to printWidth. Heights come
        ' from line counts at 30 per line plus 10; the evaluation column turns its 達成状況 and 今後の対応
        ' label lines into option rows and prints the rest under a 所見 label.
        Dim dataCell As c印刷_Cell
        Dim dataCell1 As c印刷_Cell
        Dim dataCell2 As c印刷_Cell
        Dim dataCell3 As c印刷_Cell
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー
        Dim textdata As String()
        ReDim textdata(0)
        Dim textRow As Integer = 330
        Dim ZDai As Integer
        Dim ZHeight As Integer
        Dim ZLine As Integer
        Dim HDai As String
        Dim s今後の対応 As String

        ' データ通しNo was assigned from 1 in PrintKeikakusyo, so minus 1 recovers the source row whose
        ' 達成状況 and 今後の対応 values decide which options are circled.
        HDai = Me.詳細_目標別評価行データ(StrList(0).データ通しNo - 1).達成状況
        s今後の対応 = Me.詳細_目標別評価行データ(StrList(0).データ通しNo - 1).今後の対応

        AllGyoKaisu += 1

        '各行の前の行の罫線底辺を設定
        dataCell = New c印刷_Cell
        ' A zero-height frameless cell at RefTop serves as the anchor; the columns are copies of
        ' it moved down.
        pdList.Add(dataCell)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .left = 0
            .top = RefTop
            .height = 0
            .width = printWidth
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央
            .FrameBold = 2
            .NoFrame = True
        End With

        '見出し
        textdata = StrList(0).本文
        ' A column with at most one entry is padded to six entries (indices 0 to 5), so it still
        ' gets room for five lines.
        If textdata.Length <= 1 Then
            ReDim Preserve textdata(5)
        End If
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .width = 415
            ' Height is 30 per line from index 1 plus 10. Example: 6 entries give 5 × 30 + 10 =
            ' 160.
            .height = ((textdata.Length - 1) * 30) + 10
            .NoFrame = False
        End With
        dataCell1 = dataCell
        dataCell3 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True
            .Text1 = textdata(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            ' Text lines are 30 high, 10 below the column top and 1 right of its edge; each
            ' following line is a copy one step down.
            .top = .top + 10
            .left = .left + 1
            .height = 30
        End With
        For i As Integer = 2 To textdata.Length - 1
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
            dataCell.Text1 = textdata(i)
        Next

        '長期・短期目標項目
        textdata = StrList(1).本文
        If textdata.Length <= 1 Then
            ReDim Preserve textdata(5)
        End If
        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .width = 485
            .height = ((textdata.Length - 1) * 30) + 10
            .NoFrame = False
        End With
        dataCell3 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True
            .Text1 = textdata(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .top = .top + 10
            .left = .left + 1
            .height = 30
        End With
        For i As Integer = 2 To textdata.Length - 1
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
            dataCell.Text1 = textdata(i)
        Next

        ' RefTop comes from the bottom of the goal/service column's last line, and the evaluation
        ' column does not move it; the three columns were padded to one line count in
        ' PrintKeikakusyo.
        RefTop = dataCell.top + dataCell.height
        textdata = StrList(2).本文
        If textdata.Length <= 1 Then
            ReDim Preserve textdata(5)
        End If

        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        dataCell2 = dataCell
        ' When the first line is the 達成状況 label, an option row is drawn in place of that word.
        If textdata(1) = "達成状況" Then
            With dataCell
                .BackColor = linecolor
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = 210
                ' The 達成状況 label row is 35 high when more entries follow and 40 when it is the
                ' last one.
                If textdata.Length > 2 Then
                    .height = 35
                Else
                    .height = 40
                End If
                .Text1 = "達成状況"
                .NoFrame = False
            End With

            ' dataCell2 is the cell below the label, reused as the next label (今後の対応 or 所見).
            dataCell2 = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .BackColor = Color.White
                .width = printWidth - .left
            End With

            'ラジオボタン(達成～他)
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .NoFrame = True
                .Text1 = " 1.達成"
                .width = 100
                .Fontsize = 7
            End With
            ' 達成状況 is read with Val, so "3" circles 3.現状維持, and text not starting with a digit
            ' gives 0 and circles nothing.
            If Val(HDai) = 1 Then drawCircle(dataCell, pdList)

            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .Text1 = "  2.達成に向け前進"
                .width = 210
            End With
            If Val(HDai) = 2 Then drawCircle(dataCell, pdList)

            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .Text1 = "  3.現状維持"
                .width = 135
            End With
            If Val(HDai) = 3 Then drawCircle(dataCell, pdList)

            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .Text1 = "  4.後退"
                .width = 90
            End With
            If Val(HDai) = 4 Then drawCircle(dataCell, pdList)

            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .Text1 = " 5.その他"
                .width = 120
            End With
            If Val(HDai) = 5 Then drawCircle(dataCell, pdList)


            If textdata.Length >= 3 Then
                ' 今後の対応 options follow only when the second line is that label; its label reuses
                ' dataCell2 below 達成状況.
                If textdata(2) = "今後の対応" Then

                    dataCell = dataCell2
                    With dataCell
                        .BackColor = linecolor
                        .FontName = "ＭＳ ゴシック"
                        .Fontsize = 8
                        .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                        .width = 210
                        .height = 35
                        .Text1 = "今後の対応"
                        .NoFrame = False
                    End With

                    dataCell2 = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
                    dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
                    With dataCell
                        .BackColor = Color.White
                        .width = printWidth - .left
                    End With

                    'ラジオボタン(今後の対応　プラン維持～その他)
                    dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
                    With dataCell
                        .NoFrame = True
                        .Text1 = " 1.プラン維持"
                        .width = 175
                        .Fontsize = 7
                    End With
                    ' 今後の対応 uses the same Val rule with options 1 to 4.
                    If Val(s今後の対応) = 1 Then drawCircle(dataCell, pdList)

                    dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
                    With dataCell
                        .Text1 = " 2.プラン変更"
                        .width = 175
                    End With
                    If Val(s今後の対応) = 2 Then drawCircle(dataCell, pdList)

                    dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
                    With dataCell
                        .Text1 = " 3.プラン終結"
                        .width = 175
                    End With
                    If Val(s今後の対応) = 3 Then drawCircle(dataCell, pdList)

                    dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
                    With dataCell
                        .Text1 = " 4.その他"
                        .width = 120
                    End With
                    If Val(s今後の対応) = 4 Then drawCircle(dataCell, pdList)

                    GyoKaisu += 1

                End If
            End If
        ElseIf textdata(1) = "今後の対応" Then

            ' Reached when the chunk begins with the 今後の対応 label instead of 達成状況; the label takes
            ' the current cell directly.
            With dataCell
                .BackColor = linecolor
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = 210
                .height = 35
                .Text1 = "今後の対応"
                .NoFrame = False
            End With


            dataCell2 = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .BackColor = Color.White
                .width = printWidth - .left
            End With


            'ラジオボタン(今後の対応　プラン維持～その他）
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .NoFrame = True
                .Text1 = " 1.プラン維持"
                .width = 175
                .Fontsize = 7
            End With
            If Val(s今後の対応) = 1 Then drawCircle(dataCell, pdList)

            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .Text1 = " 2.プラン変更"
                .width = 175
            End With
            If Val(s今後の対応) = 2 Then drawCircle(dataCell, pdList)

            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .Text1 = " 3.プラン終結"
                .width = 175
            End With
            If Val(s今後の対応) = 3 Then drawCircle(dataCell, pdList)

            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .Text1 = " 4.その他"
                .width = 120
            End With

            If Val(s今後の対応) = 4 Then drawCircle(dataCell, pdList)
            GyoKaisu += 1
        End If

        '所見
        ZLine = dataCell2.top
        ' ZDai is the index of the first 所見 line and ZHeight the 所見 cell height: no label gives
        ' ZDai 1 and 30 per line from index 1 plus 10; one label gives 2 and 30 per remaining line
        ' plus 5; both labels give 3 and 30 per remaining line.
        ZHeight = ((textdata.Length - 1) * 30) + 10
        ZDai = 1

        If textdata(1) = "達成状況" Or textdata(1) = "今後の対応" Then
            ZLine = dataCell2.top
            ZHeight = ((textdata.Length - 2) * 30) + 5
            ZDai = 2
        End If
        If textdata.Length >= 3 Then
            If textdata(1) = "達成状況" And textdata(2) = "今後の対応" Then
                ZLine = dataCell2.top
                ' Example: 6 entries with both labels give ZDai 3 and (6 − 3) × 30 = 90.
                ZHeight = ((textdata.Length - 3) * 30)
                ZDai = 3
            End If
        End If

        ' When the labels use up every entry (Length equals ZDai) no 所見 is drawn and the reserved
        ' cell is turned white without a frame. Example: 3 entries holding index 0 and both
        ' labels.
        If textdata.Length <> ZDai Then
            With dataCell2
                .top = ZLine
                .BackColor = linecolor
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = 210
                .height = ZHeight
                .Text1 = "所　　見"
                .NoFrame = False
            End With

            dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)
            With dataCell
                .BackColor = Color.White
                .width = printWidth - .left
            End With
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
            With dataCell
                .Fontsize = 8
                .FontBold = False
                .NoFrame = True
                ' 所見 lines start at index ZDai, 5 below and 5 right of the text cell's edge, 30
                ' high each.
                .Text1 = textdata(ZDai)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
                .top = .top + 5
                .left = .left + 5
                .height = 30
            End With
            For i As Integer = ZDai + 1 To textdata.Length - 1
                dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
                dataCell.Text1 = textdata(i)
            Next
        Else
            dataCell2.BackColor = Color.White
            dataCell2.NoFrame = True
        End If


    End Sub

    Private Sub PrintKeikakusyo6Soukatsu(ByVal printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)
        ' Draws a 40-high banner 10 below RefTop, one 40-high row with three なし/有り pairs for
        ' プラン変更の必要性, 再アセスメントの必要性 and vi, then a 140-high 考察 row across the full width.
        Dim dataCell As c印刷_Cell
        Dim dataCell2 As c印刷_Cell
        Dim dataCell3 As c印刷_Cell
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー
        Dim textdata As String()
        ReDim textdata(0)
        Dim textRow As Integer = 330

        'モニタリング総合
        '-----------------------
        dataCell = New c印刷_Cell
        pdList.Add(dataCell)

        With dataCell
            .FrameBold = 4
            .BackColor = linecolor
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "モニタリング評価総括"
            .top = RefTop + 10
            .width = printWidth
            .height = 40
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .BackColor = Color.White
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "プラン変更の必要性"
            .width = 290
        End With


        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 280
        End With
        ' dataCell2 is the first pair's option area; the next caption is placed to its right.
        dataCell2 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .Text1 = " 1.なし"
            .width = 120
        End With
        ' Only exact なし or 有り mark an option here.
        If プラン変更の必要性 = "なし" Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
        End With

        If プラン変更の必要性 = "有り" Then drawCircle(dataCell, pdList)


        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "再アセスメントの必要性"
            .width = 340
        End With
        dataCell3 = dataCell

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = 280
        End With
        ' dataCell3 is reassigned to the option area so the third caption follows it.
        dataCell3 = dataCell

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .Text1 = " 1.なし"
            .width = 120
        End With
        If 再アセスメントの必要性 = "なし" Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
        End With

        If 再アセスメントの必要性 = "有り" Then drawCircle(dataCell, pdList)


        dataCell = dataCell.CellCopy(dataCell3, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "連絡・調整の必要性"
            .width = 290
        End With
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignH = en.印刷セル_テキスト印刷位置.左詰め
            .width = printWidth - .left
        End With
        dataCell2 = dataCell
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .NoFrame = True
            .Text1 = " 1.なし"
            .width = 120
        End With
        If vi = "なし" Then drawCircle(dataCell, pdList)

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " 2.有り"
        End With

        If vi = "有り" Then drawCircle(dataCell, pdList)


        ' The 考察 row is copied down from the last option area and then moved to left 0, so it
        ' spans from the left edge.
        dataCell = dataCell.CellCopy(dataCell2, pdList, en.印刷セル_コピー方向.下, 1)
        With dataCell
            .BackColor = linecolor
            .left = 0
            .height = 140
            .width = 70
            .Text1 = " 考"
            .Text2 = " 察"

        End With
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .BackColor = Color.White
            .width = printWidth - dataCell.left
        End With

        Dim Memo As String() = MakeSentence(評価_考察, 52, vbCrLf, False)
        ReDim Preserve Memo(4)
        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .height = 35
            .top = .top
            .Text1 = Memo(1)
        End With
        For GK As Integer = 2 To UBound(Memo, 1)
            dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.下, 1)
            With dataCell
                .Text1 = Memo(GK)
            End With
        Next
        ' RefTop ends 230 below its incoming value: 10 + 40 + 40 + 4 × 35.
        RefTop = dataCell.top + dataCell.height

    End Sub

    Private Sub PrintKeikakusyo6Footer(ByVal printType As Integer, ByVal kd1 As cデータ_計画書_計画書1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)
        ' Draws the office line and the page number at fixed positions near the bottom (top 2800,
        ' below the 2700 content limit); RefTop is passed but not changed.
        Dim dataCell As c印刷_Cell
        Dim linecolor As Color = gグラフィック関係_Data.印刷グレー
        Dim textdata As String()
        Dim textheight As Integer = 30
        ReDim textdata(0)

        dataCell = New c印刷_Cell
        pdList.Add(dataCell)
        With dataCell
            .WithUnderLine = 4
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True

            ' With the PropIni recorder option on, the line also names the plan author looked up
            ' by 計画作成者コード, family and given name separated by a space.
            If PropIni.計画書_居宅_モニタリング記録者 Then
                .Text1 = Get事業所名称_サービス種別(kd1.支援事業所_番号, 43) & "  記録者　" & mCashManager.Get職員情報(kd1.計画作成者コード).Sei & " " & mCashManager.Get職員情報(kd1.計画作成者コード).Mei

            Else
                .Text1 = Get事業所名称_サービス種別(kd1.支援事業所_番号, 43)
            End If
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中央
            .left = 0
            .width = 0
            .top = 2800
            .height = 0
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .NoFrame = True
            ' The three page-number cells are 20, 30 and 20 wide, 70 in all, and start 35 left of
            ' centre so the group is centred. Example: width 1780 gives left 855.
            .left = printWidth / 2 - 35
            .top = .top + 50
            .Fontsize = 7
            .FontName = "ＭＳ ゴシック"
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .Text1 = "- "
            .width = 20
        End With

        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            ' Prints the number of pages in PrintDataListOfList at the time the footer is drawn,
            ' plus one.
            .Text1 = CStr(PrintDataListOfList.Count + 1)
            .width = 30
        End With


        dataCell = dataCell.CellCopy(dataCell, pdList, en.印刷セル_コピー方向.右, 1)
        With dataCell
            .Text1 = " -"
            .width = 20
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Marks an option by copying its cell in place as a 16 × 16 circle, 30 right and 20 down from
    ''' the cell's corner; it returns the circle cell, which the callers here ignore.
    ''' </summary>
    Private Function drawCircle(ByVal pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell)) As c印刷_Cell
        Dim dataCell As c印刷_Cell
        dataCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With dataCell
            .AttrCircle = True
            .left = .left + 30
            .top = .top + 20
            .width = 16
            .height = .width
        End With
        drawCircle = dataCell
    End Function


End Class
