''' <summary>
''' Holds one preventive-care service evaluation sheet: a header record with the plan key, user,
''' overall policy, support-centre opinion and a set of check flags, plus an array of detail rows
''' and a list of rows queued for deletion. LoadData reads the header through the base class and
''' then fetches the detail rows whose FK_計画_基準 matches. SaveData writes the header first, then
''' stamps the header's keys onto every row and inserts or updates each one, then deletes the queued
''' rows. PrintKeikakusyo wraps each row's seven text fields into lines and splits the rows into
''' pages. It then draws a header, the table body and a footer of policy, opinion and check boxes as
''' c印刷_Cell lists, one list per page.
''' </summary>
Public Class cデータ_予防計画書_サービス評価表
    Inherits cデータ_基本
    ''' <summary>
    ''' Links the detail rows to this header: LoadData filters the detail table on it, and SaveData
    ''' copies it into every row before saving.
    ''' </summary>
    Public FK_計画_基準 As Integer
    Public 計画書番号 As Integer
    Public 計画変更日 As Date
    Public FK_利用者 As String
    Public 姓名 As String
    Public 総合的な方針 As String
    Public 支援センター意見 As String
    Public プラン継続 As Boolean
    Public プラン変更 As Boolean
    Public その他1 As Boolean
    Public その他2 As Boolean
    Public その他1_項目 As String
    Public その他2_項目 As String
    Public 終了1 As Boolean
    Public 介護給付 As Boolean
    Public 予防給付 As Boolean
    Public 特定高齢者 As Boolean
    Public 一般高齢者 As Boolean
    Public 生活支援サービス事業 As Boolean
    Public 一般介護予防事業 As Boolean
    Public 終了2 As Boolean
    Public 評価日 As Date

    ''' <summary>
    ''' Evaluation table rows. ClearData resets them to three blank rows, LoadData replaces them
    ''' with the stored rows, and printing walks them in order, one table row each.
    ''' </summary>
    Private _詳細行データ() As cデータ_予防サービス評価表_行
    ''' <summary>
    ''' Rows removed from the table. SaveData deletes the ones that already have an update key, then
    ''' empties the list.
    ''' </summary>
    Private _削除行データ As List(Of cデータ_基本)

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

#Region "行データ"
    Public Property 詳細行データ() As cデータ_予防サービス評価表_行()
        Get
            Return _詳細行データ
        End Get
        Set(ByVal value As cデータ_予防サービス評価表_行())
            _詳細行データ = value
        End Set
    End Property
    Public Property 削除行データ() As List(Of cデータ_基本)
        Get
            Return _削除行データ
        End Get
        Set(ByVal value As List(Of cデータ_基本))
            _削除行データ = value
        End Set
    End Property
#End Region
    Public Sub New()
        ' The parameterless form binds the record to the header table with no item list.
        Me.New(Nothing, "T_サービス計画_予防_サービス評価表01_基本")
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        MyBase.ModifyList("FK_計画_基準")
        MyBase.ModifyList("FK_利用者")
        MyBase.ModifyList("姓名")
        MyBase.ModifyList("計画書番号")
        MyBase.ModifyList("計画変更日")

    End Sub
    Public Overrides Sub ClearData()
        MyBase.ClearData()
        ' Leaves exactly three fresh rows (indexes 0 to 2). Each ReDim Preserve sizes the array to
        ' ii + 1, so a longer array is cut back and an array that is Nothing is created, and every
        ' slot is then overwritten with a new blank row.
        For ii = 0 To 2
            ReDim Preserve _詳細行データ(ii)
            _詳細行データ(ii) = New cデータ_予防サービス評価表_行
        Next
    End Sub
    Public Overrides Function LoadData(Optional defaultTblName As String = "", Optional defaultFindStr As String = "", Optional defaultOrderStr As String = "") As Boolean
        ' The header load result becomes the return value, but the detail rows below are fetched
        ' whether or not it succeeded.
        LoadData = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)
        ' Selects detail rows whose FK_計画_基準 equals this header's key, ordered by 計画書番号. The
        ' integer key is placed inside quotes in the filter string.
        _詳細行データ = MakeList(Of cデータ_予防サービス評価表_行)("T_サービス計画_予防_サービス評価表02_詳細", String.Format("[FK_計画_基準]='{0}'", Me.FK_計画_基準), "[計画書番号]", "", Nothing)
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
        End If

        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
        End If

        '基本情報
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        ' After the header row is written through the same ado object, the user's cached
        ' management information is refreshed for FK_利用者.
        Call mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return True
    End Function

    Public Overrides Function SaveData_Extra(adoObj As FCLib.cAdo, ByRef isUpdate As Boolean) As Boolean

        ' Always reports an update, so the caller treats every save as having changed extra data.
        isUpdate = True

        Return True
    End Function
    ''' <summary>
    ''' Returns the header save's result. The detail row saves and deletions below run only after
    ''' that save succeeds, and their own results do not change the returned value.
    ''' </summary>
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        SaveData = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
        If SaveData = False Then Return False
        If 詳細行データ IsNot Nothing Then
            For Each item In 詳細行データ
                If item IsNot Nothing Then
                    ' Each row carries the header's name, plan key and user key, so the rows stay
                    ' tied to the header even when it was just inserted.
                    item.姓名 = Me.姓名
                    item.FK_計画_基準 = Me.FK_計画_基準
                    item.FK_利用者 = Me.FK_利用者
                    ' On a new header every row is forced to insert, even if it carries a key from
                    ' an earlier record (for example a copied sheet). Otherwise a row with a key
                    ' is updated and one without a key is inserted.
                    If isNew Then item.更新キー = ""
                    If item.更新キー <> "" Then
                        item.SaveData(False, "", "")
                    Else
                        item.SaveData(True, "", "")
                    End If
                End If
            Next
            ' Deletions are processed only inside the row block, so they run only when 詳細行データ is
            ' not Nothing. A queued row without an update key was never stored and is simply
            ' dropped when the list is cleared.
            If _削除行データ IsNot Nothing Then
                For Each item In _削除行データ
                    If item.更新キー <> "" Then item.DeleteData("", "")
                Next
                _削除行データ.Clear()
            End If
        End If

    End Function
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        ' Deleting the header also refreshes the user's cached management information, as saving
        ' does.
        Call mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function

#Region "印刷"
    ''' <summary>
    ''' Builds one c印刷_Cell list per page and appends it to PrintDataListOfList. The footer is added
    ''' afterwards, either onto the last page or onto an extra page.
    ''' </summary>
    Public Sub PrintKeikakusyo(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), K1Data As cデータ_予防計画書_基本情報1)
        Dim Rows As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintDataList As New List(Of m印刷処理.c複数行)
        Dim StrList As New m印刷処理.c複数行
        Dim lineSu As Integer = 0
        Dim len As Integer

        ' Each detail row becomes one table row of seven columns, wrapped at widths 10, 6, 16, 3,
        ' 13, 13 and 22 in column order.
        For Each d In 詳細行データ
            PrintDataList = New List(Of m印刷処理.c複数行)

            Dim Lengths(6) As Integer

            lineSu = 0

            StrList = New m印刷処理.c複数行
            StrList.本文 = m印刷処理.MakeSentence(d.目標, 10, vbNewLine, False)
            Lengths(0) = StrList.本文.Length
            PrintDataList.Add(StrList)

            StrList = New m印刷処理.c複数行
            StrList.本文 = m印刷処理.MakeSentence(d.評価期間, 6, vbNewLine, False)
            Lengths(1) = StrList.本文.Length
            PrintDataList.Add(StrList)

            StrList = New m印刷処理.c複数行
            StrList.本文 = m印刷処理.MakeSentence(d.達成状況, 16, vbNewLine, False)
            Lengths(2) = StrList.本文.Length
            PrintDataList.Add(StrList)

            StrList = New m印刷処理.c複数行
            Dim 達成表示 As String = d.達成
            ' Full-width spaces are inserted into 一部達成 before the 3-wide wrap, so the text is
            ' split at those spaces.
            If 達成表示 = "一部達成" Then
                達成表示 = "一部　達成　"
            End If
            StrList.本文 = m印刷処理.MakeSentence(達成表示, 3, vbNewLine, False)
            Lengths(3) = StrList.本文.Length
            PrintDataList.Add(StrList)

            StrList = New m印刷処理.c複数行
            StrList.本文 = m印刷処理.MakeSentence(d.本人家族の意見, 13, vbNewLine, False)
            Lengths(4) = StrList.本文.Length
            PrintDataList.Add(StrList)

            StrList = New m印刷処理.c複数行
            StrList.本文 = m印刷処理.MakeSentence(d.計画作成者の評価, 13, vbNewLine, False)
            Lengths(5) = StrList.本文.Length
            PrintDataList.Add(StrList)

            StrList = New m印刷処理.c複数行
            StrList.本文 = m印刷処理.MakeSentence(d.今後の方針, 22, vbNewLine, False)
            Lengths(6) = StrList.本文.Length
            PrintDataList.Add(StrList)
            ' lineSu is the largest array length among the seven columns, so every column in the
            ' row gets the same height.
            For Each len In Lengths
                If len > lineSu Then lineSu = len
            Next
            For Each p In PrintDataList
                ' 行数 is one less than the array length because the body reads lines from index 1.
                ' For example, if the longest column has length 4, 行数 is 3.
                p.行数 = lineSu - 1
            Next
            ' Pads 見出し and 本文 of every column to lineSu elements, so shorter columns get empty
            ' trailing lines and all seven columns line up in PrintKeikakusyoBody.
            For Each p In PrintDataList
                ReDim Preserve p.見出し(lineSu - 1)
                ReDim Preserve p.本文(lineSu - 1)
            Next
            Rows.Add(PrintDataList)
        Next

        ' Splits the rows into pages. Each page is a list of rows that is drawn below its own
        ' header.
        Dim PageList = m印刷処理.ChangePageList(Rows, 30, 34, True)

        Dim printWidth As Short = m印刷処理.PrintableSize.Width
        Dim PrintData As New List(Of c印刷_Cell)
        Dim rTop As Integer = 0
        Dim pageCount As Integer = 0    'ページ数

        ' pageCount starts at 1, so only the first page gets the title, date and name block.
        For Each PageRows In PageList
            pageCount += 1
            rTop = 0
            PrintData = New List(Of c印刷_Cell)

            'ヘッダー
            PrintKeikakusyoHeader(printType, pageCount, K1Data, PrintData, rTop, printWidth)

            ' Each row is drawn at rTop, and PrintKeikakusyoBody moves rTop to the bottom of that
            ' row.
            Dim ColCount As Integer = 0
            For Each row In PageRows
                ColCount += 1
                PrintKeikakusyoBody(printType, PrintData, rTop, row, ColCount, pageCount, printWidth)
            Next
            ' The page list is added by reference, so cells the footer later adds to PrintData
            ' still appear on the last page.
            PrintDataListOfList.Add(PrintData)
        Next
        ' When the last page's body ends below 1500, the footer goes onto a new empty page and is
        ' drawn from the top.
        If rTop > 1500 Then
            PrintData = New List(Of c印刷_Cell)
            PrintDataListOfList.Add(PrintData)
            rTop = 0
        End If

        ' Draws the footer at rTop + 100 on the current page list.
        printKeikakusyoFooter(printType, PrintData, K1Data, rTop, printWidth)

    End Sub

    ''' <summary>
    ''' Page 1 draws the title, the evaluation date, the user name and the planner name, then sets
    ''' the table start to 200; later pages start at 50. On every page a seven-cell column heading
    ''' row is then drawn, and RefTop is left at its bottom.
    ''' </summary>
    Private Sub PrintKeikakusyoHeader(printType As Integer, PageNo As Integer, kd1 As cデータ_予防計画書_基本情報1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim LabelHeight As Integer = 10
        Dim _top As Integer
        Dim _left As Integer
        Dim _width As Integer
        Dim _height As Integer
        Dim hd As c印刷_Cell
        Dim hd2 As c印刷_Cell
        Dim Height2 As Integer = 50

        If PageNo = 1 Then
            hd = New c印刷_Cell
            pdList.Add(hd)
            With hd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
                .FontBold = True
                .Text1 = "介護予防支援・介護予防ケアマネジメント（第1号介護予防支援事業）　サービス評価表"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
                .NoFrame = True
                .left = 0
                .top = Height2
                .height = 50
                .width = printWidth
            End With
            ' Each label and its value are separate cells copied to the same position. The value
            ' is pushed past the label by leading spaces (10, 12 or 14) rather than by its own
            ' left edge.
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With hd
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                .Fontsize = 10
                .WithUnderLine = 1
                .Text1 = "評価日" & Space(20)
            End With
            hd2 = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With hd2
                .Fontsize = 11
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
                ' An unset evaluation date prints as blank year, month and day placeholders;
                ' otherwise it prints as a Japanese-era date.
                If FCLib.mAdo.isNullDate(評価日) Then
                    .Text1 = "　　　　年　月　日"
                Else
                    .Text1 = FCLib.fc.d日付関係.和暦YMD(評価日, False)
                End If
                .Text1 = Space(10) & .Text1
            End With

            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With hd
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .height = 80
                .Fontsize = 10
                .WithUnderLine = 1
                .Text1 = "利用者氏名" & Space(25) & "様"
                ' The user name and planner cells each take half the print width, the planner cell
                ' being copied to the right of the user cell.
                .width = printWidth / 2
            End With
            hd2 = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With hd2
                .Fontsize = 11
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                ' The user name comes from the privacy-aware lookup for the plan's user, not from
                ' this record's 姓名 field.
                .Text1 = Space(12) & サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(kd1.FK_利用者)
            End With

            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With hd
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Fontsize = 10
                .WithUnderLine = 1
                .Text1 = "計画作成者氏名" & Space(40)
                .width = printWidth / 2
            End With
            hd2 = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With hd2
                .Fontsize = 11
                .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Text1 = Space(14) & mCashManager.Get職員情報(kd1.計画作成者コード).氏名
            End With
            RefTop = 200

        Else
            RefTop = 50

        End If

        ' Column widths 335, 200, 540, 110, 435, 435 and 720 add up to 2775. PrintKeikakusyoBody
        ' uses the same values, so both must change together.
        Dim w1 As Integer = 335
        Dim w2 As Integer = 200
        Dim w3 As Integer = 540
        Dim w4 As Integer = 110
        Dim w5 As Integer = 435
        Dim w6 As Integer = 435
        Dim w7 As Integer = 720

        hd = New c印刷_Cell
        pdList.Add(hd)
        With hd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .left = 0
            .top = RefTop
            .height = 100
            .width = w1
            .Text1 = "目標"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.中央
            .FrameBold = 1
        End With

        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w2
            .Text1 = "評価期間"
        End With
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w3
            .Text1 = "目標達成状況"
        End With
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w4
            .Text1 = "目標"
        End With


        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w5
            .Text1 = "目標達成しない原因"
            .Text2 = "（本人・家族の意見）"
        End With
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w6
            .Text1 = "目標達成しない原因"
            .Text2 = "（計画作成者の評価）"
        End With
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w7
            .Text1 = "今後の方針"
        End With

        ' The heading row is 100 high, so the body starts at 300 on page 1 and at 150 on later
        ' pages.
        RefTop = hd.top + hd.height
    End Sub
    ''' <summary>
    ''' Draws one table row at RefTop. For each of the seven columns it draws a framed cell sized to
    ''' the line count, overlays one borderless 40-high text cell per line, and then moves to the
    ''' right of that frame. RefTop is returned at the row's bottom.
    ''' </summary>
    Private Sub PrintKeikakusyoBody(printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, PNo As Integer, printWidth As Integer)
        Dim aTop As Integer = RefTop
        Dim aleft As Integer
        Dim hd As c印刷_Cell
        Dim hd2 As c印刷_Cell

        Dim w1 As Integer = 335
        Dim w2 As Integer = 200
        Dim w3 As Integer = 540
        Dim w4 As Integer = 110
        Dim w5 As Integer = 435
        Dim w6 As Integer = 435
        Dim w7 As Integer = 720

        Dim h0 As Integer = 40
        Dim strArray() As String
        Dim i As Integer

        strArray = StrList(0).本文
        ' A column with at most one element is extended to six, giving five blank lines and a
        ' minimum row height of 210. This is a new local array, so the row's own 本文 is unchanged.
        If strArray.Length <= 1 Then ReDim Preserve strArray(5)


        hd = New c印刷_Cell
        pdList.Add(hd)
        With hd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .top = aTop
            ' aleft is never assigned, so the first column starts at the left margin, 0.
            .left = aleft
            ' Frame height is 40 per text line plus a 10 margin. For example, an array of length 4
            ' holds 3 lines and gives 3 × 40 + 10 = 130.
            .height = (strArray.Length - 1) * 40 + 10
            .width = w1
        End With
        ' hd2 keeps the frame, so the next column is placed to the right of this frame rather than
        ' the last text cell.
        hd2 = hd
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd
            .NoFrame = True
            .Text1 = strArray(1)
            ' The first text line sits 10 below the frame's top and 1 to the right of its edge.
            ' Each later line is copied directly below the previous one.
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        For i = 2 To strArray.Length - 1
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            hd.Text1 = strArray(i)
        Next

        strArray = StrList(1).本文
        If strArray.Length <= 1 Then ReDim Preserve strArray(5)

        hd = hd.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w2
        End With

        hd2 = hd
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd
            .NoFrame = True
            .Text1 = strArray(1)
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        For i = 2 To strArray.Length - 1
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            hd.Text1 = strArray(i)
        Next

        strArray = StrList(2).本文
        If strArray.Length <= 1 Then ReDim Preserve strArray(5)
        hd = hd.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w3
        End With

        hd2 = hd
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd
            .NoFrame = True
            .Text1 = strArray(1)
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        For i = 2 To strArray.Length - 1
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            hd.Text1 = strArray(i)
        Next

        strArray = StrList(3).本文
        If strArray.Length <= 1 Then ReDim Preserve strArray(5)
        hd = hd.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w4
        End With

        hd2 = hd
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd
            .NoFrame = True
            .Text1 = strArray(1)
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        For i = 2 To strArray.Length - 1
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            hd.Text1 = strArray(i)
        Next
        strArray = StrList(4).本文
        If strArray.Length <= 1 Then ReDim Preserve strArray(5)
        hd = hd.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w5
        End With

        hd2 = hd
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd
            .NoFrame = True
            .Text1 = strArray(1)
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        For i = 2 To strArray.Length - 1
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            hd.Text1 = strArray(i)
        Next
        strArray = StrList(5).本文
        If strArray.Length <= 1 Then ReDim Preserve strArray(5)
        hd = hd.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w6
        End With

        hd2 = hd
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd
            .NoFrame = True
            .Text1 = strArray(1)
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        For i = 2 To strArray.Length - 1
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            hd.Text1 = strArray(i)
        Next
        strArray = StrList(6).本文
        If strArray.Length <= 1 Then ReDim Preserve strArray(5)
        hd = hd.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = w7
        End With

        hd2 = hd
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd
            .NoFrame = True
            .Text1 = strArray(1)
            .top = .top + 10
            ' Text in the last column is shifted 4 to the left instead of 1 to the right.
            .left = .left - 4
            .height = 40
        End With
        For i = 2 To strArray.Length - 1
            hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            hd.Text1 = strArray(i)
        Next

        ' The last text cell ends at aTop + 10 + 40 × (lines), which is the frame's bottom edge.
        ' The next row therefore starts flush with it.
        RefTop = hd.top + hd.height
    End Sub
    ''' <summary>
    ''' Draws the footer block 100 below RefTop. A left box one third of the page wide holds the
    ''' overall policy. To its right, the centre-opinion heading spans the remaining width, and
    ''' below it sit the opinion box, a box of plan decision check boxes and a box of service-type
    ''' check boxes. pdList refers to the caller's list, so added cells appear on that page.
    ''' </summary>
    Private Sub printKeikakusyoFooter(printType As Integer, pdList As List(Of c印刷_Cell), kd1 As cデータ_予防計画書_基本情報1, ByRef RefTop As Integer, printWidth As Integer)
        Dim i As Integer
        Dim color1 As Long = RGB(212, 212, 212)
        Dim strArray() As String
        strArray = New String(0) {}
        Dim hd As c印刷_Cell
        Dim hd2 As c印刷_Cell
        Dim hd3 As c印刷_Cell

        hd = New c印刷_Cell
        pdList.Add(hd)
        With hd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = ""
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上
            .left = 0
            .width = printWidth / 3
            .top = RefTop + 100
            .height = 260
        End With

        hd2 = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd2
            .NoFrame = True
            .Text1 = "総合的な方針"
            .height = 50
        End With

        ' The policy is wrapped at 24 and cut or padded to indexes 0 to 5, so exactly five lines
        ' print (indexes 1 to 5) and any text past the fifth line is dropped.
        strArray = m印刷処理.MakeSentence(総合的な方針, 24, vbNewLine, False)
        ReDim Preserve strArray(5)
        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            .Fontsize = 9
            .left = .left + 20
            .Text1 = strArray(1)
            .height = 40
        End With

        For i = 2 To 5
            hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With hd2
                .Text1 = strArray(i)
            End With
        Next
        ' The opinion heading starts at one third of the width and spans the rest; CInt rounds the
        ' third the same way the left box's width does.
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .Fontsize = 10
            .NoFrame = False
            .Text1 = "地域包括支援センター意見"
            .height = 50
            .width = printWidth - CInt(printWidth / 3)
        End With


        ' The box under the heading is 1050 wide and 210 high, enough for five 40-high lines.
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd
            .width = 210 * 5
            .height = 42 * 5
        End With

        ' The opinion is wrapped at 28 and, like the policy, limited to five printed lines.
        strArray = m印刷処理.MakeSentence(支援センター意見, 28, vbNewLine, False)
        ReDim Preserve strArray(5)
        hd2 = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd2
            .NoFrame = True
            .Fontsize = 9
            .left = .left + 5
            .Text1 = strArray(1)
            .height = 40
        End With

        For i = 2 To 5
            hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With hd2
                .Text1 = strArray(i)
            End With
        Next

        ' Copying the box to the right keeps its 210 height, so the check-box boxes line up with
        ' the opinion box.
        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = 260
        End With

        hd2 = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd2
            .height = 40
            .NoFrame = True
            .Fontsize = 9
            ' Each flag prints as a filled square when set and an empty square when not. Five
            ' 40-high lines fill 200 of the box's 210.
            If プラン継続 Then
                .Text1 = "■　プラン継続"
            Else
                .Text1 = "□　プラン継続"
            End If
        End With

        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            If プラン変更 Then
                .Text1 = "■　プラン変更"
            Else
                .Text1 = "□　プラン変更"
            End If
        End With

        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            If 終了1 Then
                .Text1 = "■　終了"
            Else
                .Text1 = "□　終了"
            End If
        End With


        ' The two other options print their free-text labels next to their squares, even when the
        ' label is empty.
        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            If その他1 Then
                .Text1 = "■　" & その他1_項目
            Else
                .Text1 = "□　" & その他1_項目
            End If
        End With
        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            If その他2 Then
                .Text1 = "■　" & その他2_項目
            Else
                .Text1 = "□　" & その他2_項目
            End If
        End With

        hd = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd
            .width = 540
        End With

        hd2 = hd.CellCopy(hd, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd2
            .height = 40
            .NoFrame = True
            .Fontsize = 9
            If 介護給付 Then
                .Text1 = "■　介護給付"
            Else
                .Text1 = "□　介護給付"
            End If
        End With
        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            If 予防給付 Then
                .Text1 = "■　予防給付"
            Else
                .Text1 = "□　予防給付"
            End If
        End With

        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        ' This line is split into a 70-wide square cell and a 470-wide label at font size 8, so
        ' the longer service-type name fits within the 540 box.
        hd3 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With hd3
            .width = 70
            If 生活支援サービス事業 Then
                .Text1 = "■　"
            Else
                .Text1 = "□　"
            End If
        End With

        hd3 = hd3.CellCopy(hd3, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With hd3
            .width = 470
            .Fontsize = 8
            .Text1 = "介護予防・生活支援サービス事業"
        End With
        ' Font size 9 is reset here, but this line is copied from hd2, which was never set to size
        ' 8.
        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            .Fontsize = 9
            If 一般介護予防事業 Then
                .Text1 = "■　一般介護予防事業"
            Else
                .Text1 = "□　一般介護予防事業"
            End If
        End With

        hd2 = hd2.CellCopy(hd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With hd2
            If 終了2 Then
                .Text1 = "■　終了"
            Else
                .Text1 = "□　終了"
            End If
        End With



    End Sub
#End Region

End Class
