' Holds one support-plan sheet of a preventive care plan together with three arrays of child rows
' (assessment, goal and point rows), and prints its assessment section. LoadData reads the parent
' row through the base class and then loads each child table filtered by the parent's FK_計画_基準.
' SaveData writes the parent first, then copies the parent keys onto every child row, inserts or
' updates each child, and finally deletes the rows queued in the three deletion lists. For
' printing, PrintAssessment wraps each assessment row into three equal-height columns and splits
' the rows into pages. For each page it calls PrintAssessHeader, then PrintAssessBody per row,
' then PrintAssessFooter. These calls share one page cell list and a ByRef RefTop, so each call
' places its cells below the previous ones.
Option Strict Off
Option Explicit On

Imports FirstCareV5
Imports FCLib

Partial Public Class cデータ_予防計画書_支援計画表
    Inherits cデータ_基本
    '---------------- Table Fields -------------

    Public 計画変更日 As Date

    ''' <summary>
    ''' SaveData copies this value onto every child row, so children carry the same detail number as
    ''' the parent.
    ''' </summary>
    Public 基本_詳細番号 As Int32  '基本は０から始まる。

    ''' <summary>
    ''' SaveData copies this name onto every assessment, goal and point row before writing it.
    ''' </summary>
    Public 姓名 As String

    Public 文字サイズ As String

    Public 予防給付または地域支援事業 As String



    ''' <summary>
    ''' On page 1 of the assessment print, this text is wrapped at width 41. Only elements 1 and 2
    ''' of the wrapped array are printed, so any text wrapped beyond that does not appear.
    ''' </summary>
    Public 目標生活_1日 As String


    Public Property isA3印刷 As Boolean

    ''' <summary>
    ''' LoadData fills this array ordered by アセスメント_詳細番号, and SaveData writes it back.
    ''' PrintAssessment reads it without a Nothing check, so it must be loaded before printing.
    ''' </summary>
    Public Property 詳細_アセスメント行データ() As cデータ_予防支援計画_アセスメント行()
        Get
            Return _詳細_アセスメント行データ
        End Get
        Set(value As cデータ_予防支援計画_アセスメント行())
            _詳細_アセスメント行データ = value
        End Set
    End Property

    ''' <summary>
    ''' LoadData fills this array ordered by 目標_詳細番号. SaveData skips it when it is Nothing.
    ''' </summary>
    Public Property 詳細_目標行データ() As cデータ_予防支援計画_目標行()
        Get
            Return _詳細_目標行データ
        End Get
        Set(value As cデータ_予防支援計画_目標行())
            _詳細_目標行データ = value
        End Set
    End Property

    ''' <summary>
    ''' LoadData fills this array ordered by ポイント_詳細番号. SaveData skips it when it is Nothing.
    ''' </summary>
    Public Property 詳細_ポイント行データ() As cデータ_予防支援計画_ポイント行()
        Get
            Return _詳細_ポイント行データ
        End Get
        Set(value As cデータ_予防支援計画_ポイント行())
            _詳細_ポイント行データ = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the assessment rows queued for deletion, exposed through 削除_アセスメント評価行行データ. SaveData
    ''' deletes them after the child saves and clears the list only when every delete succeeds.
    ''' </summary>
    Private _削除_アセスメント評価行データ As List(Of cデータ_基本)
    Public Property 削除_アセスメント評価行行データ() As List(Of cデータ_基本)
        Get
            Return _削除_アセスメント評価行データ
        End Get
        Set(value As List(Of cデータ_基本))
            _削除_アセスメント評価行データ = value
        End Set
    End Property

    ''' <summary>
    ''' Holds goal rows queued for deletion. It is processed and cleared by SaveData in the same way
    ''' as the assessment deletion list.
    ''' </summary>
    Private _削除_目標行データ As List(Of cデータ_基本)
    Public Property 削除_目標行データ() As List(Of cデータ_基本)
        Get
            Return _削除_目標行データ
        End Get
        Set(value As List(Of cデータ_基本))
            _削除_目標行データ = value
        End Set
    End Property

    ''' <summary>
    ''' Holds point rows queued for deletion. It is processed and cleared by SaveData in the same
    ''' way as the other two deletion lists.
    ''' </summary>
    Private _削除_ポイント行データ As List(Of cデータ_基本)

    Public Property 削除_ポイント行データ() As List(Of cデータ_基本)
        Get
            Return _削除_ポイント行データ
        End Get
        Set(value As List(Of cデータ_基本))
            _削除_ポイント行データ = value
        End Set
    End Property


#Region " 初期化関連 "
    ''' <summary>
    ''' Binds the object to the basic support-plan table with no item list.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_予防_支援計画表01_基本")
    End Sub
    ''' <summary>
    ''' The six ModifyList calls name columns of the basic table and run only after MyBase.New has
    ''' set up the item list and table.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        '個人情報_グループの設定
        Me.ModifyList("FK_計画_基準")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("姓名")
        Me.ModifyList("計画書番号")
        Me.ModifyList("計画変更日")
        Me.ModifyList("基本_詳細番号")
    End Sub

    ''' <summary>
    ''' Only the base data is cleared. The child arrays and the deletion lists keep their contents.
    ''' </summary>
    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

#End Region

#Region " 抽出関連 "
    '抽出関連
    Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean
        ' The base load runs first so that Me.FK_計画_基準 is filled before it is used in the child
        ' filters. For a key value k, each child query gets the filter "[FK_計画_基準]='k'". The
        ' children are loaded whatever the base load returned.
        Dim rtn As Boolean
        rtn = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)

        'ここで関連のデータを読み込む。 
        _詳細_アセスメント行データ = cデータ_基本.MakeList(Of cデータ_予防支援計画_アセスメント行)("T_サービス計画_予防_支援計画表02_詳細_アセスメント", String.Format("[FK_計画_基準]='{0}'", Me.FK_計画_基準), "[アセスメント_詳細番号]", "", Nothing)
        _詳細_目標行データ = cデータ_基本.MakeList(Of cデータ_予防支援計画_目標行)("T_サービス計画_予防_支援計画表04_詳細_目標", String.Format("[FK_計画_基準]='{0}'", Me.FK_計画_基準), "[目標_詳細番号]", "", Nothing)
        _詳細_ポイント行データ = cデータ_基本.MakeList(Of cデータ_予防支援計画_ポイント行)("T_サービス計画_予防_支援計画表03_詳細_ポイント", String.Format("[FK_計画_基準]='{0}'", Me.FK_計画_基準), "[ポイント_詳細番号]", "", Nothing)

        Return rtn

    End Function
#End Region

#Region " 書き込み関連 "


    ''' <summary>
    ''' Returns True for both new and existing rows, so this step never stops a save.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        '行番号の割り当て 主キーはロックした後でロックした情報を元に振る。
        If isNew = True Then
        End If
        Return True
    End Function


    ''' <summary>
    ''' The parent row is written through the base class before anything else happens here.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        Dim rtn As Boolean

        '行番号の割り当て 主キーはロックした後でロックした情報を元に振る。
        If isNew = True Then
        End If

        '通常の書き込み
        rtn = MyBase.SaveData_Ado(adoObj, isNew)
        If rtn = False Then Return False

        ' Runs only after the base write succeeded, with the same adoObj and this plan's FK_利用者.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return True

    End Function

    ''' <summary>
    ''' Reports an update in every case, so every save through this path counts as having changed
    ''' data.
    ''' </summary>
    Public Overrides Function SaveData_Extra(ByVal adoObj As cAdo, ByRef isUpdate As Boolean) As Boolean
        '保存する条件が無いので一度でも保存した場合はtrue
        '条件がある場合、isUpdate = Trueの条件を変更する。
        isUpdate = True
        Return True
    End Function

    ''' <summary>
    ''' The base save runs first, and the child work runs only when it returns True.
    ''' </summary>
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Dim rtn As Boolean = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)

        ' Child rows and deletions are written only after the plan row itself saved; the result
        ' returned is False if the plan row or any child row save or delete fails.
        If rtn = True Then
            Dim rowData As cデータ_予防支援計画_アセスメント行
            Dim rowData2 As cデータ_予防支援計画_目標行
            Dim rowData3 As cデータ_予防支援計画_ポイント行
            Dim delData As cデータ_基本
            Dim delData2 As cデータ_基本
            Dim delData3 As cデータ_基本
            Dim delOk As Boolean

            ' Each child gets the parent's name and keys, so it stays linked even when the parent
            ' key was only just assigned. When isNew is set, every child's 更新キー is blanked so the
            ' child is inserted rather than updated. A row with a non-empty 更新キー is saved with
            ' isNew False and one with an empty key is saved with isNew True. A failure sets rtn
            ' False but the loop still saves the remaining rows.
            If 詳細_アセスメント行データ IsNot Nothing Then
                For Each rowData In 詳細_アセスメント行データ
                    rowData.姓名 = 姓名
                    rowData.FK_計画_基準 = Me.FK_計画_基準
                    rowData.FK_利用者 = Me.FK_利用者
                    rowData.基本_詳細番号 = Me.基本_詳細番号
                    If isNew Then rowData.更新キー = ""

                    If rowData.更新キー <> "" Then
                        If Not rowData.SaveData(False, "", "") Then rtn = False
                    Else
                        If Not rowData.SaveData(True, "", "") Then rtn = False
                    End If
                Next rowData
            End If

            ' Goal rows follow the same key-copy and insert-or-update rule as the assessment rows.
            If 詳細_目標行データ IsNot Nothing Then
                For Each rowData2 In 詳細_目標行データ
                    rowData2.姓名 = 姓名
                    rowData2.FK_計画_基準 = Me.FK_計画_基準
                    rowData2.FK_利用者 = Me.FK_利用者
                    rowData2.基本_詳細番号 = Me.基本_詳細番号
                    If isNew Then rowData2.更新キー = ""

                    If rowData2.更新キー <> "" Then
                        If Not rowData2.SaveData(False, "", "") Then rtn = False
                    Else
                        If Not rowData2.SaveData(True, "", "") Then rtn = False
                    End If
                Next rowData2
            End If

            ' Point rows follow the same key-copy and insert-or-update rule as the assessment
            ' rows.
            If 詳細_ポイント行データ IsNot Nothing Then
                For Each rowData3 In 詳細_ポイント行データ
                    rowData3.姓名 = 姓名
                    rowData3.FK_計画_基準 = Me.FK_計画_基準
                    rowData3.FK_利用者 = Me.FK_利用者
                    rowData3.基本_詳細番号 = Me.基本_詳細番号
                    If isNew Then rowData3.更新キー = ""

                    If rowData3.更新キー <> "" Then
                        If Not rowData3.SaveData(False, "", "") Then rtn = False
                    Else
                        If Not rowData3.SaveData(True, "", "") Then rtn = False
                    End If
                Next rowData3
            End If

            ' Rows with an empty 更新キー are skipped, since they were never stored. If any delete
            ' fails, the whole list is kept, so its rows are passed to DeleteData again on the
            ' next save.
            If _削除_アセスメント評価行データ IsNot Nothing Then
                delOk = True
                For Each delData In _削除_アセスメント評価行データ
                    If delData.更新キー <> "" Then
                        If Not delData.DeleteData("", "") Then delOk = False
                    End If
                Next delData
                ' Cleared after all deletes succeed so a later save does not delete the same rows again.
                If delOk Then _削除_アセスメント評価行データ.Clear() Else rtn = False
            End If

            ' Goal deletions follow the same skip-empty-key and clear-only-on-success rule.
            If _削除_目標行データ IsNot Nothing Then
                delOk = True
                For Each delData2 In _削除_目標行データ
                    If delData2.更新キー <> "" Then
                        If Not delData2.DeleteData("", "") Then delOk = False
                    End If
                Next delData2
                ' Cleared after all deletes succeed so a later save does not repeat these deletes.
                If delOk Then _削除_目標行データ.Clear() Else rtn = False
            End If

            ' Point deletions follow the same skip-empty-key and clear-only-on-success rule.
            If _削除_ポイント行データ IsNot Nothing Then
                delOk = True
                For Each delData3 In _削除_ポイント行データ
                    If delData3.更新キー <> "" Then
                        If Not delData3.DeleteData("", "") Then delOk = False
                    End If
                Next delData3
                ' Cleared after all deletes succeed so a later save does not repeat these deletes.
                If delOk Then _削除_ポイント行データ.Clear() Else rtn = False
            End If
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' After the base delete succeeds, the user's management information is updated through the
    ''' same adoObj. Nothing here deletes child rows.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        Dim rtn As Boolean
        rtn = MyBase.DeleteData_Ado(adoObj)
        If rtn = False Then Return False

        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function

#Region "印刷 セル"

    ''' <summary>
    ''' Calls the three section printers in this fixed order, and each appends its own pages to the
    ''' same PrintDataListOfList.
    ''' </summary>
    Public Sub PrintA4_三枚分割(
        printType As Integer,
        ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)),
            K1Data As cデータ_予防計画書_基本情報1)

        PrintAssessment(printType, PrintDataListOfList, K1Data)
        PrintMokuhyoGyo(printType, PrintDataListOfList, K1Data)
        PrintPointGyo(printType, PrintDataListOfList, K1Data)

    End Sub

    ''' <summary>
    ''' Builds one entry per assessment row, each holding three column blocks of wrapped lines.
    ''' These entries are paged by ChangePageList, and every page becomes one c印刷_Cell list in
    ''' PrintDataListOfList.
    ''' </summary>
    Public Sub PrintAssessment(
        printType As Integer,
        ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)),
        K1Data As cデータ_予防計画書_基本情報1)

        Dim PCellListList2 As List(Of List(Of List(Of m印刷処理.c複数行)))


        'レコードのページ追加　ページ追加はレコードで1ページ目から設定している。
        Dim PCList As New List(Of m印刷処理.c複数行)
        Dim PC As New m印刷処理.c複数行

        Dim ii As Integer

        Dim MaxGyoKaisu As Integer = 0

        Dim PCB1List As New List(Of List(Of m印刷処理.c複数行))

        ' Each column is wrapped to its own width: 20 for the situation column, 16 for intention
        ' and 18 for the issue column.
        For ii = 0 To Me.詳細_アセスメント行データ.Length - 1
            PCList = New List(Of m印刷処理.c複数行)
            Dim PrintItemGyoSu(2) As Integer
            MaxGyoKaisu = 0
            PC = New m印刷処理.c複数行

            ' When the title is longer than 38 bytes, one line break separates it from the text.
            ' Otherwise an extra blank line is inserted. The leading vbCr marks the title line,
            ' and PrintAssessBody tests for it to draw a grey band.
            If fc.s文字関係.ByteLengthFromString(Me.詳細_アセスメント行データ(ii).アセスメント題名) > 38 Then
                PC.本文 = m印刷処理.MakeSentence(vbCr & Me.詳細_アセスメント行データ(ii).アセスメント題名 & vbCrLf & Me.詳細_アセスメント行データ(ii).アセスメント, 20, vbCrLf, False)
            Else
                PC.本文 = m印刷処理.MakeSentence(vbCr & Me.詳細_アセスメント行データ(ii).アセスメント題名 & vbCrLf & vbCrLf & Me.詳細_アセスメント行データ(ii).アセスメント, 20, vbCrLf, False)
            End If
            ' The wrapped array length of each column is recorded so the tallest column can be
            ' found afterwards.
            PrintItemGyoSu(0) = PC.本文.Length
            PCList.Add(PC)

            PC = New m印刷処理.c複数行
            PC.本文 = m印刷処理.MakeSentence(Me.詳細_アセスメント行データ(ii).意欲意向, 16, vbCrLf, False)
            PrintItemGyoSu(1) = PC.本文.Length
            PCList.Add(PC)

            Dim yu As String
            Dim mu As String
            ' A value of "有" prints ■有 □無 and "無" prints □有 ■無. Any other value, including empty,
            ' prints both boxes unchecked.
            If Me.詳細_アセスメント行データ(ii).課題_有無 = "有" Then
                yu = "■有"
            Else
                yu = "□有"
            End If

            If Me.詳細_アセスメント行データ(ii).課題_有無 = "無" Then
                mu = "■無"
            Else
                mu = "□無"
            End If


            PC = New m印刷処理.c複数行
            PC.本文 = m印刷処理.MakeSentence(Space(2) & yu & Space(4) & mu & vbCrLf & Me.詳細_アセスメント行データ(ii).課題, 18, vbCrLf, False)
            PrintItemGyoSu(2) = PC.本文.Length
            PCList.Add(PC)

            ' For example, array lengths 5, 3 and 7 give MaxGyoKaisu 7.
            For Each item As Integer In PrintItemGyoSu
                If item > MaxGyoKaisu Then
                    MaxGyoKaisu = item
                End If
            Next

            '行数をあわせる
            For Each PItem As m印刷処理.c複数行 In PCList
                ' 行数 becomes 6 in that example, which equals the number of lines PrintAssessBody
                ' prints, starting from index 1.
                PItem.行数 = (MaxGyoKaisu - 1)
            Next

            '第一次元の配列にカラムの値をセットする。
            For Each pItem As m印刷処理.c複数行 In PCList
                ' Every column of the row is resized to MaxGyoKaisu elements, with shorter ones
                ' padded by Nothing, so all three columns of a row have the same height.
                ReDim Preserve pItem.見出し(MaxGyoKaisu - 1)
                ReDim Preserve pItem.本文(MaxGyoKaisu - 1)
            Next

            PCB1List.Add(PCList)
        Next

        ' Splits the row list into pages, and each page holds whole rows as lists of three column
        ' blocks.
        PCellListList2 = m印刷処理.ChangePageList(PCB1List, 30, 56, True) 'tmpPrintDataList, BlankGyoSuuOfPage, gyosuu, canJust)

        Dim printHaba As Int16 = m印刷処理.PrintableSize.Width

        Dim pdList As New List(Of c印刷_Cell)
        Dim PageNo As Integer = 0
        ' Each page gets a fresh cell list. The header sets refTop and FooterTop, each body row
        ' pushes refTop down, and the footer is placed at FooterTop.
        For Each PageBefore As List(Of List(Of m印刷処理.c複数行)) In PCellListList2
            PageNo += 1

            pdList = New List(Of c印刷_Cell)
            Dim refTop As Integer
            Dim FooterTop As Integer
            ' Passing PageNo lets the header draw the plan information block only on page 1.
            PrintAssessHeader(printType, PageNo, K1Data, pdList, refTop, FooterTop, printHaba) 'refTopはセット

            Dim GyoKaisu As Integer = 0
            For Each StrList As List(Of m印刷処理.c複数行) In PageBefore
                GyoKaisu += 1
                PrintAssessBody(printType, PageNo, pdList, refTop, StrList, GyoKaisu, printHaba)
                'refTopはセット
            Next

            PrintAssessFooter(printType, PageNo, pdList, K1Data, FooterTop, printHaba)
            PrintDataListOfList.Add(pdList)
        Next
    End Sub

    ''' <summary>
    ''' Page 1 draws the plan number, user, certification date, planner, plan dates and the one-day
    ''' goal, and then starts the column headings at 570. Later pages start the headings at 50. With
    ''' headings at 570 and height 100, RefTop becomes 670 and FooterTop 2070. With headings at 50,
    ''' they become 150 and 1550.
    ''' </summary>
    Private Sub PrintAssessHeader(printType As Integer, PageNo As Integer, kd1 As cデータ_予防計画書_基本情報1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByRef FooterTop As Integer, printWidth As Integer)
        Dim HokanSize As Integer = 0

        Dim pdCell As c印刷_Cell
        Dim pdCell2 As c印刷_Cell
        Dim lastTop As Integer = 50

        If PageNo = 1 Then

            '1行目 No.
            pdCell = New c印刷_Cell
            pdList.Add(pdCell)

            With pdCell
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .WithUnderLine = 1
                .NoFrame = True
                .Text1 = "No." & Space(15)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = HokanSize
                .top = lastTop
                .height = 80
                .width = 650
            End With


            pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)
            With pdCell2
                .Fontsize = 11
                .FontBold = False
                ' The plan number is printed through Null2Int.
                .Text1 = Null2Int(kd1.計画書番号)
                .left += 200
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .WithUnderLine = 1
                .Text1 = "利用者名" & Space(25) & "様" & Space(3)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = printWidth / 2
            End With

            'また左に戻って同じ高さに姓名を入力
            pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)
            With pdCell2
                .Fontsize = 11
                .FontBold = False
                .Text1 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者)
                .left += 250
            End With

            '2行目
            pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右から左, 1)
            With pdCell2
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = True
                .WithUnderLine = 1
                .NoFrame = True
                .Text1 = "認定年月日" & Space(25)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            End With

            pdCell2 = pdCell2.CellCopy(pdCell2, pdList, en.印刷セル_コピー方向.左から右, 1)
            With pdCell2
                .Fontsize = 11
                .FontBold = False
                ' An empty certification date prints a blank date template instead of a formatted
                ' date.
                If isNullDate(kd1.認定日) Then
                    .Text1 = "　　　年　月　日"
                Else
                    .Text1 = fc.d日付関係.和暦YMD(kd1.認定日, False)
                End If
                .left += 250
            End With

            'また上に戻る
            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)

            With pdCell
                .WithUnderLine = 1
                .Text1 = "計画作成者氏名" & Space(30)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = (printWidth / 2) + 100 '半分より大きくする
            End With


            'また左に戻って同じ高さに姓名を入力
            pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)
            With pdCell2
                .Fontsize = 11
                .FontBold = False
                .Text1 = mCashManager.Get職員情報(kd1.計画作成者コード).氏名
                .left += 350
            End With

            ' Both plan dates fall back to the same blank template when they are empty. Otherwise
            ' they are formatted by 和暦YMD.
            Dim Draftdate As String
            If isNullDate(kd1.計画基準日) Then
                Draftdate = "　　　年　月　日"
            Else
                Draftdate = fc.d日付関係.和暦YMD(kd1.計画基準日, False)
            End If

            Dim CreateDate As String
            If isNullDate(kd1.初回作成日) Then
                CreateDate = "　　　年　月　日"
            Else
                CreateDate = fc.d日付関係.和暦YMD(kd1.初回作成日, False)
            End If

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)

            With pdCell
                .WithUnderLine = 1
                .Text1 = "計画作成（変更日）" & Space(55)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .width = (printWidth / 2) + 100
            End With


            pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)
            With pdCell2
                .Fontsize = 11
                .FontBold = False
                .Text1 = Draftdate & "　（初回作成日" & CreateDate & "）"
                .left += 370
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)
            With pdCell
                .Text1 = "目標とする生活"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .height = 50
                .width = printWidth / 2 + 100
            End With

            pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.下, 1)

            With pdCell
                .NoFrame = False
                .Text1 = "１日"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .height = 100
                .width = 300
            End With

            pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右から左, 1)
            With pdCell2
                .Text1 = ""
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .width = printWidth - 300
            End With


            Dim Lines() As String
            pdCell2 = pdCell2.CellCopy(pdCell2, pdList, en.印刷セル_コピー方向.左から右, 1)
            Lines = m印刷処理.MakeSentence(Me.目標生活_1日, 41, vbCrLf, False)
            ' Forces indices 1 and 2 to exist, so a short text prints Nothing in the missing line,
            ' and anything past index 2 is dropped.
            ReDim Preserve Lines(2)

            With pdCell2
                .Fontsize = 10
                .FontBold = False
                .NoFrame = True
                .Text1 = Lines(1)
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .top += 0
                .left += 5
                .height = 50
                .width = printWidth - 300
            End With

            pdCell2 = pdCell2.CellCopy(pdCell2, pdList, en.印刷セル_コピー方向.下, 1)
            pdCell2.Text1 = Lines(2)

            ' The page 1 headings always start at this fixed position, whatever the length of the
            ' information block above.
            RefTop = 570

        Else
            RefTop = 50
        End If

        ' The column widths 670, 540 and 610 total 1820. They must match the widths in
        ' PrintAssessBody so the body columns line up under these headings.
        Dim itemWidth1 As Integer = 670
        Dim itemWidth2 As Integer = 540
        Dim itemWidth3 As Integer = 610


        pdCell = New c印刷_Cell
        pdList.Add(pdCell)

        With pdCell
            .NoFrame = False
            .Text1 = "アセスメント領域と"
            .Text2 = "現在の状況"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .height = 100
            .width = itemWidth1
            .top = RefTop
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右から左, 1)
        With pdCell
            .Text1 = "本人・家族の"
            .Text2 = "意欲・意向"
            .width = itemWidth2
        End With

        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右から左, 1)
        With pdCell
            .Text1 = "領域における課題"
            .Text2 = "（背景・原因）"
            .width = itemWidth3
        End With


        RefTop = pdCell.top + pdCell.height

        FooterTop = pdCell.top + pdCell.height + 1400


    End Sub

    ''' <summary>
    ''' Draws one assessment row. For each of the three columns, a framed cell is sized to the line
    ''' count, and unframed text cells 40 high are stacked inside it starting from element 1. RefTop
    ''' is advanced to the bottom of the first column's frame.
    ''' </summary>
    Private Sub PrintAssessBody(printType As Integer,
                                PageNo As Integer,
                                ByRef pdList As List(Of c印刷_Cell),
                                ByRef RefTop As Integer,
                                StrList As List(Of m印刷処理.c複数行),
                                GyoKaisu As Integer, printWidth As Integer)

        Dim HokanSize As Integer = 0

        Dim lastTop As Integer = RefTop

        Dim itemWidth1 As Integer = 670
        Dim itemWidth2 As Integer = 540
        Dim itemWidth3 As Integer = 610

        Dim ii As Integer
        Dim pdCell As c印刷_Cell
        Dim pdCell2 As c印刷_Cell
        Dim pdCell3 As c印刷_Cell



        Dim StrList1() As String
        Dim StrList2() As String
        Dim StrList3() As String

        StrList1 = StrList(0).本文

        ' Guarantees that element 1 exists. A column with zero or one element becomes two
        ' elements, giving one empty printed line and a frame height of 50.
        If StrList1.Length <= 1 Then
            ReDim Preserve StrList1(1)
        End If

        pdCell = New c印刷_Cell
        pdList.Add(pdCell)

        With pdCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If printType = 1 Then
                .top = RefTop
            Else
                .top = RefTop '最初のページより高さ分上に印刷する
            End If
            .left = 0
            ' For example, 7 elements give 6 lines, so the height is 6 × 40 + 10 = 250.
            .height = ((StrList1.Length - 1) * 40) + 10
            .width = itemWidth1
        End With

        RefTop = pdCell.top + pdCell.height

        ' The vbCr that PrintAssessment placed before the title marks this row's heading, which
        ' gets a grey band 90 high behind it.
        If Left(StrList1(1), 1) = vbCr Then
            pdCell2 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)
            With pdCell2
                .height = 90
                .BackColor = gグラフィック関係_Data.印刷グレー
            End With
        End If

        pdCell3 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)

        With pdCell3
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = StrList1(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            ' Text is inset 10 down and 1 across, and each line cell is 40 high, matching the 40
            ' per line used in the frame height.
            .top += 10
            .left += 1
            .height = 40
        End With

        For ii = 2 To StrList1.Length - 1
            pdCell3 = pdCell3.CellCopy(pdCell3, pdList, en.印刷セル_コピー方向.下, 1)
            pdCell3.Text1 = StrList1(ii)
        Next


        StrList2 = StrList(1).本文

        If StrList2.Length <= 1 Then
            ReDim Preserve StrList2(1)
        End If

        ' The second and third columns copy the previous frame and change only its width. Their
        ' height therefore follows the first column, which works because PrintAssessment already
        ' equalized the line counts.
        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右から左, 1)
        With pdCell
            .width = itemWidth2
        End With

        pdCell3 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)

        With pdCell3
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = StrList2(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top += 10
            .left += 1
            .height = 40
        End With

        For ii = 2 To StrList2.Length - 1
            pdCell3 = pdCell3.CellCopy(pdCell3, pdList, en.印刷セル_コピー方向.下, 1)
            pdCell3.Text1 = StrList2(ii)
        Next

        StrList3 = StrList(2).本文

        If StrList3.Length <= 1 Then
            ReDim Preserve StrList3(1)
        End If

        pdCell = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.右から左, 1)
        With pdCell
            .width = itemWidth3
        End With

        pdCell3 = pdCell.CellCopy(pdCell, pdList, en.印刷セル_コピー方向.左から右, 1)

        With pdCell3
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = StrList3(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top += 10
            .left += 1
            .height = 40
        End With

        For ii = 2 To StrList3.Length - 1
            pdCell3 = pdCell3.CellCopy(pdCell3, pdList, en.印刷セル_コピー方向.下, 1)
            pdCell3.Text1 = StrList3(ii)
        Next

    End Sub
#End Region


#End Region

End Class
