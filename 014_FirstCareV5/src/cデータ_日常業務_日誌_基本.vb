' Loads, saves and prints one daily work journal record: a header row of T_日常業務_業務日誌_基本 plus its
' detail rows. LoadData loads the header through the base class and then fetches the detail rows,
' either by ひな型番号 or by 登録Seq番号, depending on the module-wide template-creation flag.
' SaveData_Lock直後 assigns numbers to a new record, and SaveData_Ado refuses to save without a
' staff code. After the header save succeeds, SaveData runs the queued deletions and copies the
' header keys into each detail row before saving it. PrintKeikakusyoTate splits each detail row's
' 項目 and 内容 text into lines, groups the rows into pages, and builds header, body and footer cells
' for each page.
Imports FCLib

Public Class cデータ_日常業務_日誌_基本
    Inherits cデータ_基本

    Public 職員コード As String
    Public 姓名 As String
    Public 年月日 As Date
    Public 作成年月日 As Date
    Public 作成番号 As Integer
    ''' <summary>
    ''' Links the detail rows to this header outside template mode; SaveData copies it into every
    ''' detail row, and LoadData filters on it.
    ''' </summary>
    Public 登録Seq番号 As Integer
    ''' <summary>
    ''' Links the detail rows in template mode; a non-template new record gets Integer.MinValue
    ''' here.
    ''' </summary>
    Public ひな型番号 As Integer
    ''' <summary>
    ''' The three 認証欄名 values label the approval boxes in the print header; 1 and 3 are cut to 10
    ''' characters there, 2 is not. They are not passed to ModifyList in the constructor.
    ''' </summary>
    Public 認証欄名1 As String
    Public 認証欄名2 As String
    Public 認証欄名3 As String
    ''' <summary>
    ''' Printed as the page title.
    ''' </summary>
    Public ひな型名 As String
    Public 項目 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Private _詳細_日常業務_日誌行データ() As cデータ_日常業務_日誌_詳細
    ''' <summary>
    ''' Replaced wholesale by LoadData and reset to four blank rows by ClearData. SaveData and
    ''' PrintKeikakusyoTate loop over it without a Nothing check, so it must hold an array before
    ''' either is called.
    ''' </summary>
    Public Property 詳細_日常業務_日誌行データ() As cデータ_日常業務_日誌_詳細()
        Get
            Return Me._詳細_日常業務_日誌行データ
        End Get
        Set(ByVal value() As cデータ_日常業務_日誌_詳細)
            Me._詳細_日常業務_日誌行データ = value
        End Set
    End Property
    ''' <summary>
    ''' 削除する行格納リスト
    ''' </summary>
    ''' <remarks></remarks>
    Private _削除行データ As List(Of cデータ_基本)
    ''' <summary>
    ''' Rows queued for deletion. SaveData deletes only those with a non-empty 更新キー and afterwards
    ''' leaves only the rows whose delete failed.
    ''' </summary>
    Public Property 削除行データ() As List(Of cデータ_基本)
        Get
            Return Me._削除行データ
        End Get
        Set(ByVal value As List(Of cデータ_基本))
            Me._削除行データ = value
        End Set
    End Property
    ''' <summary>
    ''' 印刷処理用
    ''' </summary>
    ''' <remarks></remarks>
    Private 項目width As Integer = 500
    ''' <summary>
    ''' Set by the print header to printWidth minus 項目width (500); for example, 2000 gives 1500. The
    ''' body reads it, so the header must be built first on each page.
    ''' </summary>
    Private 内容width As Integer
    '------------
    'テーブルに対応するコンストラクタ
    '   基本的にすべてのフィールドを取得する
    '------------
    Public Sub New()
        Me.New(Nothing, "T_日常業務_業務日誌_基本")
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' The nine columns passed to ModifyList here are the ones set up for this table.
        Me.ModifyList("職員コード")
        Me.ModifyList("姓名")
        Me.ModifyList("年月日")
        Me.ModifyList("作成年月日")
        Me.ModifyList("作成番号")
        Me.ModifyList("登録Seq番号")
        Me.ModifyList("ひな型番号")
        Me.ModifyList("ひな型名")
        Me.ModifyList("項目")
    End Sub

    ''' <summary>
    ''' データのロード
    ''' </summary>
    ''' <param name="defaultTblName"></param>
    ''' <param name="defaultFindStr"></param>
    ''' <param name="defaultOrderStr"></param>
    ''' <remarks></remarks>
    Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean
        Dim w追加SQLステートメント As String
        ' The base load runs first, because the detail filters below read Me.登録Seq番号 and Me.ひな型番号,
        ' which must already hold this record's values.
        Dim ret As Boolean = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)

        w追加SQLステートメント = ""
        ' In view mode 1 with creation mode 0, the non-template query also keeps only the rows
        ' whose 項目 contains 行動予定.
        If mBrivariaModule.m日誌閲覧モード = 1 And mBrivariaModule.m日誌作成モード = 0 Then
            w追加SQLステートメント = " And [項目] Like '%行動予定%'"
        End If

        ' Both queries sort by 詳細番号. For example, 登録Seq番号 12 in that view mode gives the filter
        ' "[登録Seq番号] = '12' And [項目] Like '%行動予定%'".
        If mBrivariaModule.mIs日誌_ひな型作成モード Then
            _詳細_日常業務_日誌行データ = cデータ_基本.MakeList(Of cデータ_日常業務_日誌_詳細)("T_日常業務_業務日誌_詳細", _
                                    String.Format("[ひな型番号] = '{0}'", Me.ひな型番号), "[詳細番号]", "", Nothing)
        Else
            _詳細_日常業務_日誌行データ = cデータ_基本.MakeList(Of cデータ_日常業務_日誌_詳細)("T_日常業務_業務日誌_詳細", _
                                    String.Format("[登録Seq番号] = '{0}'", Me.登録Seq番号) & w追加SQLステートメント, "[詳細番号]", "", Nothing)
        End If

        ' Only the base result is returned; the detail load does not affect it.
        Return ret
    End Function

    Public Overrides Sub ClearData()
        MyBase.ClearData()
        ' Grows the array to indices 0..3 and fills each slot with a new detail object, so a
        ' cleared record shows four empty rows.
        For index As Integer = 0 To 3
            ReDim Preserve _詳細_日常業務_日誌行データ(index)
            _詳細_日常業務_日誌行データ(index) = New cデータ_日常業務_日誌_詳細
        Next
    End Sub

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        ' Runs only for a new record. Template mode takes ひな型番号 from Get最大_計画基準番号_改. Otherwise
        ' 登録Seq番号 comes from the whole table, and 作成番号 comes from rows filtered by the selected
        ' staff key and 年月日.
        If isNew Then
            If mBrivariaModule.mIs日誌_ひな型作成モード Then
                Me.ひな型番号 = Get最大_計画基準番号_改(adoObj, "T_日常業務_業務日誌_基本", "ひな型番号", True, "")
            Else
                Me.ひな型番号 = Integer.MinValue
                Me.登録Seq番号 = Get最大_計画基準番号_改(adoObj, "T_日常業務_業務日誌_基本", "登録Seq番号", True, "")
                ' The filter uses mFirstCare_共通情報.Selected職員Key, not Me.職員コード.
                Me.作成番号 = Get最大_計画基準番号_改(adoObj, "T_日常業務_業務日誌_基本", "作成番号", False, _
                                        String.Format("[職員コード] = '{0}' And [年月日] = '{1}'", mFirstCare_共通情報.Selected職員Key, Me.年月日))
            End If
        End If
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        ' Outside template mode, an empty staff code stops the save before the base save runs. The
        ' message box and log line show the login id, the selected staff key and the mode flag.
        ' Template mode skips this check.
        If mBrivariaModule.mIs日誌_ひな型作成モード = False And String.IsNullOrEmpty(Me.職員コード) Then
            Dim msg1 = New System.Text.StringBuilder
            msg1.AppendLine("【業務日誌】")
            msg1.AppendLine("作成者の「職員コード」が取得できませんでした。")
            msg1.AppendFormat("ログイン中の職員コード：{0}", PropRes.LoginUserId)
            msg1.AppendLine()
            msg1.AppendFormat("選択中の職員コード：{0}", mFirstCare_共通情報.Selected職員Key)
            msg1.AppendLine()
            msg1.AppendFormat("ひな型作成モード：{0}", mBrivariaModule.mIs日誌_ひな型作成モード)
            MsgBox(msg1.ToString)
            PropLog.WriteTextLog(msg1.ToString)
            Return False
        End If

        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        ' Called with the same adoObj, and only after the base save has succeeded.
        mCashManager.Update管理情報_職員情報(adoObj)
        Return True
    End Function

    Public Overrides Function SaveData_Extra(adoObj As cAdo, ByRef isUpdate As Boolean) As Boolean
        ' Always reports success and sets isUpdate to True.
        isUpdate = True
        Return True
    End Function

    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        ' The deletes and detail saves run only when the header save succeeds. A failure in either
        ' sets ret to False, but the loops still go on through the remaining rows.
        Dim ret As Boolean = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
        If ret Then
            '----- 削除行の保存 -----
            If Me._削除行データ IsNot Nothing Then
                Dim failedDeletes As New List(Of cデータ_基本)
                For Each item As cデータ_基本 In Me.削除行データ
                    ' A queued row with an empty 更新キー is not deleted, and the Clear below drops it
                    ' from the list.
                    If item.更新キー <> "" Then
                        If Not item.DeleteData() Then
                            failedDeletes.Add(item)
                            ret = False
                        End If
                    End If
                Next
                ' Deleted rows are removed from the list so a later save does not repeat those deletes.
                Me._削除行データ.Clear()
                ' Only the failed deletes are put back, so the next SaveData tries them again.
                Me._削除行データ.AddRange(failedDeletes)
            End If
            For Each sItem As cデータ_日常業務_日誌_詳細 In Me.詳細_日常業務_日誌行データ
                ' In template mode only ひな型番号 is copied; otherwise staff name, staff code and
                ' 登録Seq番号 are copied from the header.
                If mBrivariaModule.mIs日誌_ひな型作成モード Then
                    sItem.ひな型番号 = Me.ひな型番号
                Else
                    sItem.姓名 = Me.姓名
                    sItem.職員コード = Me.職員コード
                    sItem.登録Seq番号 = Me.登録Seq番号
                End If
                ' For a new header, every detail row loses its 更新キー, so rows that came from a
                ' loaded record are inserted instead of updating their existing records.
                If isNew Then
                    sItem.更新キー = ""
                End If
                ' A non-empty 更新キー means update (SaveData(False)); an empty one means insert.
                If sItem.更新キー <> "" Then
                    If Not sItem.SaveData(False) Then ret = False
                Else
                    If Not sItem.SaveData(True) Then ret = False
                End If
            Next
        End If
        Return ret
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then
            Return False
        End If
        ' As in SaveData_Ado, this is called only after the base delete succeeds. Detail rows are
        ' not deleted here.
        mCashManager.Update管理情報_職員情報(adoObj)
        Return True
    End Function
    Public Sub PrintKeikakusyoTate(ByVal arg印刷事業所名称 As String, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)))
        Dim 個別計画書データ As New List(Of List(Of c複数行))
        Dim 複数行データ As New List(Of c複数行)
        Dim 複数行str As New c複数行
        Dim Lines As Integer
        Dim PageCount As Integer
        Dim pageData As List(Of List(Of List(Of c複数行)))
        Dim pdList As List(Of c印刷_Cell)
        Dim printWidth As Short
        Dim i As Integer
        Dim LineCount As Integer
        Dim 文字数 As Integer()

        LineCount = 0
        ' Each detail row becomes a pair of c複数行: 項目 is split by MakeSentence with argument 11 and
        ' a leading vbCrLf, and 内容 with argument 40. The body prints from index 1 onward, so index
        ' 0 is never shown.
        For Each item As cデータ_日常業務_日誌_詳細 In Me.詳細_日常業務_日誌行データ
            ReDim 文字数(1)
            LineCount = 0

            複数行データ = New List(Of c複数行)
            '-------------------------------------
            '項目
            複数行str = New c複数行
            With 複数行str
                ' 文字数(0) takes the element count of MakeSentence's result before the arrays are
                ' resized, so it counts the split lines.
                .本文 = MakeSentence(vbCrLf + item.項目, 11, vbCrLf, False)

                文字数(0) = .本文.Length


                ReDim Preserve .見出し(.行数)
                ReDim Preserve .本文(.行数)

                複数行データ.Add(複数行str)
            End With
            '-------------------------------------
            '内容
            複数行str = New c複数行
            With 複数行str
                .本文 = MakeSentence(item.内容, 40, vbCrLf, False)

                文字数(1) = .本文.Length


                ReDim Preserve .見出し(.行数)
                ReDim Preserve .本文(.行数)

                複数行データ.Add(複数行str)
            End With

            'Lines行を取得する
            '（一番文字数が多い場合にその行）
            For Each moji As Integer In 文字数
                ' LineCount becomes the larger of the two counts. For example, 3 for 項目 and 5 for
                ' 内容 give LineCount 5, and both columns get 行数 4.
                If moji > LineCount Then
                    LineCount = moji
                End If
            Next

            For Each str As c複数行 In 複数行データ
                ' Both columns share the same 行数, so the longer text sets the row height.
                str.行数 = LineCount - 1
            Next

            '2018/06再変更
            For Each str As c複数行 In 複数行データ
                ' The arrays are padded to at least index 6, but 行数 is not changed. For example,
                ' LineCount 5 resizes the arrays to index 6 while 行数 stays 4, so the padding does
                ' not add printed lines.
                If LineCount - 1 < 6 Then
                    ReDim Preserve str.見出し(6)
                    ReDim Preserve str.本文(6)
                Else
                    ReDim Preserve str.見出し(LineCount - 1)
                    ReDim Preserve str.本文(LineCount - 1)
                End If
            Next

            個別計画書データ.Add(複数行データ)
        Next


        'b個別計画データを、ページ単位で表示できるものに整形する
        pageData = ChangePageList(個別計画書データ, 52, 52, True)

        ' pageData is the row list grouped into pages by ChangePageList with 52, 52, True.
        ' printWidth is narrowed to Short here and passed on as Integer.
        printWidth = PrintableSize.Width
        '---------
        'Create pdList
        '---------
        pdList = New List(Of c印刷_Cell)
        i = 0
        PageCount = 0
        ' Each page gets a new pdList. i serves as the running top: the header sets it below the
        ' column headings, and each body call moves it down by that row's height.
        For Each PageList As List(Of List(Of c複数行)) In pageData

            PageCount += 1
            i = 0
            Lines = 0


            pdList = New List(Of c印刷_Cell)

            '-- ヘッダー部(ページの上部分) --
            PrintKeikakusyoTateHeader(PageCount, pdList, i, printWidth)

            '-- ボディー部( ) --
            For Each StrList As List(Of c複数行) In PageList
                Lines += 1
                PrintKeikakusyoTateBody(pdList, i, StrList, Lines, PageCount, printWidth)

            Next

            '-- フッター部 --
            PrintKeikakusyoTateFooter(arg印刷事業所名称, pdList, PrintDataListOfList.Count, printWidth)

            ' The footer received PrintDataListOfList.Count before this Add, so page numbers
            ' continue after any pages already in the list.
            PrintDataListOfList.Add(pdList)
        Next

    End Sub
    Private Sub PrintKeikakusyoTateHeader(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), _
                                       ByRef RefTop As Integer, ByVal printWidth As Integer)
        Dim stdLeft As Integer = 10
        Dim basePrintDateLeft As Integer
        Dim basePrintDateWidth As Integer
        Dim basePrintDateTop As Integer = 30
        Dim Lines(0) As String
        Dim LineColor As Long = RGB(212, 212, 212)

        Dim Sei As String
        '-- ヘッダー部(ページの上部分) --
        内容width = printWidth - 項目width

        '表題
        Dim workCell As New c印刷_Cell
        pdList.Add(workCell)
        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .Text1 = ひな型名
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Middle
            .NoFrame = True
            .left = 0
            .top = 70
            .height = 0
            .width = printWidth
        End With

        '作成(報告)者名
        workCell = New c印刷_Cell
        pdList.Add(workCell)
        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "報告者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Middle
            .left = 40
            .top = 150
            .width = 670
            basePrintDateLeft = .left
            basePrintDateWidth = .width
            basePrintDateTop = .top
        End With
        ' Kept so that the underline below copies the label cell and its width of 670, not the
        ' narrower name cell.
        Dim reporterCell As c印刷_Cell = workCell
        '姓名
        Sei = mCashManager.Get職員情報(Me.職員コード).Sei & " " & mCashManager.Get職員情報(Me.職員コード).Mei
        workCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Same, 1)
        With workCell
            '若干狭いセルの場合には自動的に小さなフォントにする
            If Len(Sei) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
            Else
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
            End If
            .Text1 = Sei
            Dim spaceIndex As Integer
            If Len(Sei) > 8 Then
                spaceIndex = 8
                If InStr(Sei, " ") > 0 Then
                    spaceIndex = InStr(Sei, " ")
                End If
                .Text1 = Mid(Sei, 1, spaceIndex)
                .Text2 = Mid(Sei, spaceIndex + 1)
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            ' Offset 240 to the right of the copied label cell.
            .left += 240
            .width = 0
        End With

        workCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Same, 1)
        With workCell
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left += 330
        End With

        'ヘッダー下部の線
        workCell = workCell.CellCopy(reporterCell, pdList, en.印刷セル_コピー方向.Same, 1)
        With workCell
            .AttrLine = True
            .FrameBold = 4
            ' basePrintDateTop is 150 here (the label's top), so the line sits at 156.
            .top = basePrintDateTop + 6
            .height = 0
        End With

        ' Each call moves basePrintDateTop down by 70 through ByRef: 対象年月日 goes to 220 and 作成年月日
        ' to 290.
        Call printPartsCreationDate(pdList, basePrintDateTop, basePrintDateLeft, "対象年月日", Me.年月日)
        Call printPartsCreationDate(pdList, basePrintDateTop, basePrintDateLeft, "作成年月日", Me.作成年月日)

        '認証欄
        workCell = New c印刷_Cell
        pdList.Add(workCell)

        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = False
            .Text1 = Mid(認証欄名1, 1, 10)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .width = 350
            .left = 740
            .top = 100
            .height = 60
        End With
        ' celld1 is the first box heading, 350 by 60 at (740, 100). A Vertical copy makes a
        ' 130-high cell beneath it, and two Horizon copies of that cell follow. Two Horizon copies
        ' of celld1 then become the second and third headings.
        Dim celld1 As c印刷_Cell = workCell
        workCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Vertical, 1)
        With workCell
            .height = 130
        End With
        workCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Horizon, 1)
        workCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Horizon, 1)

        Dim celld2 As c印刷_Cell = celld1.CellCopy(celld1, pdList, en.印刷セル_コピー方向.Horizon, 1)
        With celld2
            .Text1 = 認証欄名2
        End With
        '認証3
        celld2 = celld2.CellCopy(celld2, pdList, en.印刷セル_コピー方向.Horizon, 1)
        With celld2
            .Text1 = Mid(認証欄名3, 1, 10)
        End With

        '項目用ヘッダー
        workCell = New c印刷_Cell
        pdList.Add(workCell)
        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "項　目"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .width = 項目width
            .left = 0
            .top = 330
            .height = 50
        End With
        '項目用欄（下方向）
        Dim columnCell As c印刷_Cell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Vertical, 1)
        With columnCell
            ' The two column frames run 2340 high, whatever the number of rows.
            .height = 2340
        End With


        '内容用ヘッダー
        workCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Horizon, 1)
        With workCell
            .Text1 = "内　容"
            .width = 内容width
        End With
        '欄（下方向）
        columnCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Vertical, 1)
        With columnCell
            .height = 2340
        End With

        ' The first body row starts at the bottom of the 内容 heading cell.
        RefTop = workCell.top + workCell.height


    End Sub
    Private Sub PrintKeikakusyoTateBody(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal GyoKaisu As Integer, ByVal PageNo As Integer, ByVal printWidth As Integer)
        ' stdLeft is never assigned, so every row frame starts at left 0.
        Dim stdLeft As Integer
        Dim str_項目 As c複数行 = StrList(0)
        Dim str_内容 As c複数行 = StrList(1)
        Dim 診療内容上段Top As Integer
        Dim nextCell As c印刷_Cell
        Dim i As Integer
        診療内容上段Top = RefTop

        'まず１セル目をつくる
        Dim workCell As New c印刷_Cell
        pdList.Add(workCell)
        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = RefTop
            .left = stdLeft
            ' Frame height is 45 per line, while each text line is 40. For example, 行数 6 gives a
            ' 270-high frame holding six 40-high lines.
            .height = str_項目.行数 * 45
            .width = 項目width
            If str_項目.強調表示 = True Then
                .FontBold = True
                .FrameBold = 5
            End If
        End With

        ' Moves RefTop past this frame so that the next row starts directly below it.
        RefTop = workCell.top + workCell.height


        '-- 項目部 --
        'まず１行目をつくる
        nextCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Same, 1)
        With nextCell
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .NoFrame = True
            .height = 40
            .Text1 = str_項目.本文(1)
        End With

        '以降の行をつくる
        For i = 2 To str_項目.行数
            nextCell = nextCell.CellCopy(nextCell, pdList, en.印刷セル_コピー方向.Vertical, 1)
            With nextCell
                .Text1 = str_項目.本文(i)
            End With
        Next

        '-- 内容部 --
        nextCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Horizon, 1)
        With nextCell
            .width = 内容width
        End With

        'まず１行目をつくる
        nextCell = nextCell.CellCopy(nextCell, pdList, en.印刷セル_コピー方向.Same, 1)
        With nextCell
            .Fontsize = 9
            .NoFrame = True
            .height = 40
            .Text1 = str_内容.本文(1)
        End With

        '以降の行をつくる
        For i = 2 To str_内容.行数
            nextCell = nextCell.CellCopy(nextCell, pdList, en.印刷セル_コピー方向.Vertical, 1)
            With nextCell
                .Text1 = str_内容.本文(i)
            End With
        Next


    End Sub
    Private Sub PrintKeikakusyoTateFooter(ByVal arg印刷事業所名称 As String, ByRef pdList As List(Of c印刷_Cell), ByVal PageCount As Integer, ByVal printWidth As Integer)
        Dim workCell As c印刷_Cell
        '事業者名称
        workCell = New c印刷_Cell
        pdList.Add(workCell)
        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = arg印刷事業所名称
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Middle
            .left = 0
            .top = 2800
            .width = printWidth
        End With
        'ページ番号
        workCell = New c印刷_Cell
        pdList.Add(workCell)
        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            ' PageCount here is the number of pages already in the output list, so adding 1 gives
            ' this page's number.
            .Text1 = CStr(PageCount + 1)
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Middle
            .left = 0
            .top = 2850
            .width = printWidth
        End With

    End Sub
    Private Sub printPartsCreationDate(ByRef pdList As List(Of c印刷_Cell), ByRef defaultTop As Integer, ByVal defaultLeft As Integer, ByVal title As String, ByVal value As Date)
        Dim workCell As New c印刷_Cell
        Dim workCell2 As c印刷_Cell
        pdList.Add(workCell)
        With workCell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = title
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Middle
            .left = defaultLeft
            .width = 1200
            ' Places the title 70 below defaultTop and writes the new top back through ByRef, so
            ' consecutive calls stack downward.
            .top = defaultTop + 70
            defaultTop = .top
        End With

        '対象年月日(or作成年月日)
        workCell2 = workCell
        workCell = workCell.CellCopy(workCell, pdList, en.印刷セル_コピー方向.Same, 1)
        With workCell
            .Fontsize = 11
            ' A null date prints a blank 年月日 template; otherwise it prints the 和暦 date with the
            ' weekday in parentheses, 200 to the right of the title.
            If mAdo.isNullDate(value) Then
                .Text1 = "　　　年　　月　　日"
            Else
                .Text1 = fc.d日付関係.和暦YMD(value, False) & "(" & fc.d日付関係.曜日_String(value) & ")"
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = .left + 200
            .width = 0
        End With
        '対象年月日(or作成年月日)下
        workCell = workCell.CellCopy(workCell2, pdList, en.印刷セル_コピー方向.Same, 1)
        With workCell
            .AttrLine = True
            .FrameBold = 4
            .width = 670
            .top = defaultTop + 2
            .height = 0
        End With

    End Sub
End Class
