' Implements one record of the sheet printed as "サービス担当者に対する照会（依頼）内容". The header row lives in
' TBL_KEIKAKUSYO_5_KIHON and its detail rows in TBL_KEIKAKUSYO_5_SYOSAI. LoadData reads the header
' through the base class and then the detail rows keyed by user, plan and 基本seq番号. SaveData saves
' the header first, then deletes removed rows, renumbers the rest and saves them. For a new
' record, 新規_データ_計画書_計画書1 must be set before saving, because SaveData_Lock直後 copies its keys.
' PrintKeikakusyo turns the detail rows into pages of c印刷_Cell lists, with a header on every page
' and a footer on the first page.
Imports FCLib


Public Class cデータ_照会内容
    Inherits Abstractデータ_サービス計画_居宅サービス計画_4_5_6

    ''' <summary>
    ''' Plan key shared by the header and its detail rows. It is used in every load, number and
    ''' delete filter, and is returned as FK計画Keyフィールド.
    ''' </summary>
    Public FK_計画_基準 As Integer
    Public FK_利用者 As String
    Public 計画書番号 As Integer

    Public 作成年月日 As Date
    ''' <summary>
    ''' Number of this header within one user and plan. It is assigned at first save, and every
    ''' detail row copies it so LoadData and DeleteData_Ado can find them.
    ''' </summary>
    Public 基本seq番号 As Integer
    Public 姓名 As String
    Public 計画書4回数 As Integer
    Public 計画書4開催日 As Date
    Public 計画書4場所 As String
    Public 計画書4開始時間 As Date
    Public 計画書4終了時間 As Date
    Public 理由 As String
    ''' <summary>
    ''' Source record for a new save. SaveData_Lock直後 reads it whenever isNew is True, so it must
    ''' not be Nothing then.
    ''' </summary>
    Private m新規_データ_計画書_計画書1 As cデータ_計画書_計画書1
    ''' <summary>
    ''' Detail rows in print and save order. ClearData makes exactly three blank rows, LoadData
    ''' replaces the array, and SaveData walks it with For Each, so it is expected to be non-Nothing
    ''' when saving.
    ''' </summary>
    Private _詳細行データ() As cデータ_照会内容_詳細
    ''' <summary>
    ''' Rows taken out of an existing record. SaveData deletes each one after a successful header
    ''' save and then empties the list. Nothing is allowed and skipped.
    ''' </summary>
    Private _削除行データ As List(Of cデータ_基本)
    ''' <summary>
    ''' Returns a blank instance built by the parameterless constructor, so it is bound to
    ''' TBL_KEIKAKUSYO_5_KIHON.
    ''' </summary>
    Public Overrides Function Createインスタンス() As Abstractデータ_サービス計画_居宅サービス計画_4_5_6
        Return New cデータ_照会内容
    End Function

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    Public Property 新規_データ_計画書_計画書1 As cデータ_計画書_計画書1
        Get
            ' Both branches return the field, so the getter yields Nothing until a value has been
            ' assigned.
            If m新規_データ_計画書_計画書1 Is Nothing Then
                Return Nothing
            Else
                Return m新規_データ_計画書_計画書1
            End If
        End Get
        Set(value As cデータ_計画書_計画書1)
            m新規_データ_計画書_計画書1 = value
        End Set
    End Property

    Public Property 詳細行データ() As cデータ_照会内容_詳細()
        Get
            Return _詳細行データ
        End Get
        Set(ByVal value As cデータ_照会内容_詳細())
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

    Sub New()
        ' A record made this way has no preset item list and targets the header table.
        Me.New(Nothing, mAdo.TBL_KEIKAKUSYO_5_KIHON)
    End Sub

    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' Each name here matches a public field above. 作成年月日 and 理由 are not passed to ModifyList.
        ModifyList("FK_利用者")
        ModifyList("FK_計画_基準")
        ModifyList("計画書番号")
        ModifyList("基本seq番号")
        ModifyList("姓名")
        ModifyList("計画書4回数")
        ModifyList("計画書4開催日")
        ModifyList("計画書4場所")
        ModifyList("計画書4開始時間")
        ModifyList("計画書4終了時間")
    End Sub
    Overrides ReadOnly Property FK計画Keyフィールド As Integer
        Get
            Return FK_計画_基準
        End Get
    End Property

    ''' <summary>
    ''' Builds the list text for this record, paired with 更新キー. Example: 計画書番号 3, 計画書4回数 2, start
    ''' 10:00 and end 11:00 give the prefix from Get小規模多機能で作成, then "03-02", the era date, and
    ''' "10:00～11:00".
    ''' </summary>
    Overrides Function InvokeComboDataBy計画書毎() As cComboData

        Dim s As String
        Dim s開催日 As String = ""

        ' A null meeting date prints as a fixed blank era-date template, so the list text keeps
        ' its shape.
        If mAdo.isNullDate(計画書4開催日) Then
            s開催日 = "　　  年  月  日"
        Else
            s開催日 = fc.d日付関係.和暦YMD(計画書4開催日)
        End If
        s = ""
        ' "0#" pads to two digits, for example 3 becomes "03" and 12 stays "12". When the number
        ' is 0 the else branch gives "00-※担当者会議未選択" after the prefix.
        If mAdo.Null2Int(Me.関連計画書1_計画書番号) <> 0 Then


            s = Get小規模多機能で作成() & Format(mAdo.Null2Int(Me.関連計画書1_計画書番号), "0#") & "-" &
                Format(mAdo.Null2Int(Me.計画書4回数), "0#") & " " & s開催日 & " " & Format(DateJp.CDate(Me.計画書4開始時間), "HH:mm") & "～" &
            Format(DateJp.CDate(Me.計画書4終了時間), "HH:mm")

        Else

            s = Get小規模多機能で作成() & Format(mAdo.Null2Int(Me.関連計画書1_計画書番号), "0#") & "-※担当者会議未選択"

        End If


        Return New cComboData(s, Me.更新キー)
    End Function
    ''' <summary>
    ''' Maps the base class's related-plan number onto this record's own 計画書番号.
    ''' </summary>
    Overrides ReadOnly Property 関連計画書1_計画書番号 As Integer
        Get
            Return Me.計画書番号
        End Get
    End Property

    Overrides Sub ClearData()
        MyBase.ClearData()

        ' ReDim Preserve to index 0 and then up to 2 leaves exactly three fresh rows, whatever
        ' length the array had before. An existing longer array is cut down on the first pass.
        For i As Integer = 0 To 2
            ReDim Preserve _詳細行データ(i)
            _詳細行データ(i) = New cデータ_照会内容_詳細
        Next
    End Sub

    ''' <summary>
    ''' データをロード
    ''' </summary>
    Public Overrides Function LoadData(Optional defaultTblName As String = "",
                                       Optional defaultFindStr As String = "",
                                       Optional defaultOrderStr As String = "") As Boolean

        ' The base load must run first: it fills FK_計画_基準 and 基本seq番号, which the detail filter
        ' below depends on. Details are read even when flg is False.
        Dim flg = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)

        ' The selected user key has single quotes doubled before going into the filter. Rows come
        ' back ordered by 詳細seq番号, which SaveData renumbers 1..n.
        _詳細行データ = MakeList(Of cデータ_照会内容_詳細)(mAdo.TBL_KEIKAKUSYO_5_SYOSAI, String.Format("[FK_利用者] = '{0}' And [FK_計画_基準]='{1}' And [基本seq番号]='{2}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me.FK_計画_基準, 基本seq番号), "[詳細seq番号]")
        Return flg

    End Function

    ''' <summary>
    ''' Lock直後にデータセット 
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        ' Runs inside the lock before the row is written. Plan key, plan number and name come from
        ' the 計画書1 record. 基本seq番号 comes from Get最大_計画基準番号_改 over rows matching the selected user
        ' and this plan.
        If isNew Then
            Me.FK_計画_基準 = Me.m新規_データ_計画書_計画書1.FK_計画_基準
            Me.計画書番号 = Me.m新規_データ_計画書_計画書1.計画書番号
            Me.姓名 = m新規_データ_計画書_計画書1.利用者_氏名
            Me.基本seq番号 = Get最大_計画基準番号_改(adoObj, mAdo.TBL_KEIKAKUSYO_5_KIHON, "基本seq番号",
                                            True,
                                            String.Format("[FK_利用者] = '{0}' And [FK_計画_基準] ='{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me.FK_計画_基準))
        End If

        ' Existing records pass through unchanged, and this step never reports failure.
        Return True
    End Function

    ''' <summary>
    ''' ADOデータ更新
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean

        ' Only a new record takes the currently selected user. An existing record keeps the user
        ' key it was loaded with.
        If isNew Then
            Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        End If

        ' A failed base save returns False before the management data is touched.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            Return False
        End If

        ' The user's management info is refreshed in the same adoObj, after the header row is
        ' written.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return True      'データ登録後、キーセットされる 

    End Function

    ''' <summary>
    ''' Header first, then details. The row deletes and detail saves run only when the base save
    ''' returned True, and their own results do not change the return value.
    ''' </summary>
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Dim flg = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)

        If flg = True Then
            '既存行で、削除したデータを削除
            If Me.削除行データ IsNot Nothing Then
                ' Each removed row deletes itself with empty table and key arguments. The list is
                ' then cleared, so a second SaveData does not repeat the deletes.
                For Each d As cデータ_基本 In Me.削除行データ
                    d.DeleteData(defaultTblName:="", defaultUniqueKey:="")
                Next
                Me.削除行データ.Clear()
            End If


            '行データを全件更新
            Dim seq = 0
            ' Every row takes the header's name and keys and is renumbered from its array
            ' position. For example, rows left at positions 1, 2 and 3 after one was removed get
            ' 1, 2 and 3, so gaps disappear.
            For Each d As cデータ_照会内容_詳細 In 詳細行データ
                d.姓名 = Me.姓名
                d.FK_計画_基準 = Me.FK_計画_基準
                d.FK_利用者 = Me.FK_利用者
                d.基本seq番号 = Me.基本seq番号
                seq += 1 : d.詳細seq番号 = seq
                ' A new header clears each row's 更新キー, so every detail is inserted as new even if
                ' it came from elsewhere.
                If isNew Then
                    d.更新キー = ""
                End If

                ' A row that still has an update key is updated in place. One with an empty key is
                ' inserted.
                If (d.更新キー <> "") Then
                    d.SaveData(False)
                Else
                    d.SaveData(True)
                End If

            Next

        End If


        Return flg


    End Function
    ''' <summary>
    ''' ADOデータ削除
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        ' The header is deleted through the base class first. Management info and the detail rows
        ' follow only when that succeeds.
        If Not MyBase.DeleteData_Ado(adoObj) Then
            Return False
        End If
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        ' Detail rows are removed by the plan key and 基本seq番号 filter, and the result of that
        ' delete is what the method returns.
        Return adoObj.ReflectDeleteToDB(mAdo.TBL_KEIKAKUSYO_5_SYOSAI, String.Format("[FK_計画_基準] ='{0}' And [基本seq番号] = '{1}'", Me.FK_計画_基準, 基本seq番号))

    End Function

    ''' <summary>
    ''' Each detail row becomes six wrapped text columns of equal line count. ChangePageList splits
    ''' the rows into pages, and each page becomes one c印刷_Cell list appended to
    ''' PrintDataListOfList.
    ''' </summary>
    Sub PrintKeikakusyo(ByVal printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), K1Data As cデータ_計画書_計画書1)

        Dim StrList As New List(Of List(Of m印刷処理.c複数行))
        Dim JD As New List(Of m印刷処理.c複数行)
        Dim C As New m印刷処理.c複数行
        Dim w() As Integer
        Dim GColCount As Integer = 0


        For Each KD As cデータ_照会内容_詳細 In Me._詳細行データ
            JD = New List(Of m印刷処理.c複数行)
            ' w has eight slots but only 0 to 5 are filled. The unused zeros never win the maximum
            ' below.
            ReDim w(7)
            GColCount = 0

            C = New m印刷処理.c複数行
            ' Wrap widths per column are 10, 8, 17, 8, 8 and 19. Index 0 of each result is not
            ' printed, so lines start at index 1.
            C.本文 = m印刷処理.MakeSentence(KD.照会先, 10, vbNewLine)
            ' The 照会先 column counts two more than its line array. For example, a 2-element result
            ' gives 4, which beats the other columns at 2, so the row gets four slots.
            w(0) = C.本文.Length + 2
            JD.Add(C)

            C = New m印刷処理.c複数行
            C.本文 = m印刷処理.MakeSentence(KD.照会年月日ver3, 8, vbNewLine)
            w(1) = C.本文.Length
            JD.Add(C)

            C = New m印刷処理.c複数行
            C.本文 = m印刷処理.MakeSentence(KD.照会内容, 17, vbNewLine)
            w(2) = C.本文.Length
            JD.Add(C)


            C = New m印刷処理.c複数行
            C.本文 = m印刷処理.MakeSentence(KD.回答者氏名, 8, vbNewLine)
            w(3) = C.本文.Length
            JD.Add(C)

            C = New m印刷処理.c複数行
            C.本文 = m印刷処理.MakeSentence(KD.回答年月日ver3, 8, vbNewLine)
            w(4) = C.本文.Length
            JD.Add(C)

            C = New m印刷処理.c複数行
            C.本文 = m印刷処理.MakeSentence(KD.回答内容, 19, vbNewLine)
            w(5) = C.本文.Length
            JD.Add(C)


            For Each W1 In w
                If W1 > GColCount Then GColCount = W1
            Next

            ' All six columns are resized to GColCount elements, indices 0 to GColCount-1. Shorter
            ' ones are padded with empty entries, so every column in the row draws the same number
            ' of lines.
            For Each Cell In JD
                Cell.行数 = GColCount - 1
            Next
            For Each Cell In JD
                ReDim Preserve Cell.見出し(GColCount - 1)
                ReDim Preserve Cell.本文(GColCount - 1)
            Next


            StrList.Add(JD)

        Next

        ' Splits the row list into pages. Each page is a list of rows, and each row is the
        ' six-column list built above.
        Dim PDL複数行 = m印刷処理.ChangePageList(StrList, 24, 30, True)

        Dim LeftPoint = CShort(m印刷処理.PrintableSize.Width)
        Dim PD As New List(Of c印刷_Cell)
        Dim TopPointC As Integer = 0

        ' This width is passed to header, body and footer, and all horizontal positions are
        ' computed from it.
        LeftPoint = 2770
        Dim i As Integer = 0
        For Each PL In PDL複数行
            i += 1
            PD = New List(Of c印刷_Cell)
            ' The header resets TopPointC to its bottom, so each page's body starts fresh below
            ' it.
            PrintKeikakusyo5Header(printType, K1Data, PD, TopPointC, LeftPoint)

            Dim j As Integer = 0
            For Each PL1 In PL
                j = j + 1

                ' j is the row number within the page and i is the page number. The body draws its
                ' reason box only for j = 1 on page 1, and its column headings for j = 1 on every
                ' page.
                PrintKeikakusyo5Body(printType, PD, TopPointC, PL1, j, i, LeftPoint)
            Next

            ' Signature and company lines are drawn only on the first page.
            If i = 1 Then
                printKeikakusyo5Footer(printType, PD, K1Data, TopPointC, LeftPoint)
            End If
            PrintDataListOfList.Add(PD)

        Next


    End Sub

    ''' <summary>
    ''' Lays out the page title, creation date, user name, planner name, meeting date and meeting
    ''' count, each with an underline. RefTop returns the bottom of the last underline.
    ''' </summary>
    Private Sub PrintKeikakusyo5Header(printType As Integer,
                                            kd1 As cデータ_計画書_計画書1,
                                            ByRef pdList As List(Of c印刷_Cell),
                                            ByRef RefTop As Integer,
                                            printWidth As Integer)

        Dim lng日付の表示開始位置左 As Integer = 10
        Dim lng計画書Noの表示開始位置左 As Integer

        Dim TopPoint As Integer 'セルの上の位置
        Dim TopPointMoto As Integer 'セルの上の位置
        Dim CELL As c印刷_Cell
        Dim CELLMoto As c印刷_Cell
        Dim mS() As String

        Dim st As String

        TopPoint = 30
        ReDim mS(0)
        Dim lngGreen As Long

        lngGreen = RGB(212, 212, 212)

        ' Whatever width the caller passed, the header always uses 2770.
        printWidth = 2770
        '-------------------------------------
        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "第５表"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = 30
            .height = 60
            .width = 190
        End With

        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .Text1 = "サービス担当者に対する照会（依頼）内容"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .NoFrame = True
            .left = 0
            .top = 50
            .height = 0
            ' A zero-height, frameless cell spanning the full width, with text aligned to the
            ' bottom.
            .width = printWidth
        End With

        サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, CELL, 0, printWidth - 570, 570, 50)

        '-----------------------------

        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = 50
            .top = 150
            .width = 630
            ' Records the label's left (50) and width. Later cells are placed from these: the
            ' planner label at 50 + 740 and the meeting-date label at 50.
            lng日付の表示開始位置左 = .left
            lng計画書Noの表示開始位置左 = .width
            TopPointMoto = .top
        End With
        CELLMoto = CELL


        Dim s利用者名 As String
        ' ConvertSecretString decides, from the personal-information print option, what form of
        ' the name is printed.
        s利用者名 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等,
                                                       mCashManager.Get利用者情報(Me.FK_利用者).simei)
        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 11
            .Text1 = s利用者名
            Dim pos As Integer
            ' Names over eight characters are split over Text1 and Text2. The split is after the
            ' first space, which stays on line one, or else after the eighth character, so a
            ' 10-character name without a space prints as 8 plus 2.
            If Len(s利用者名) > 8 Then
                If InStr(s利用者名, " ") > 0 Then
                    pos = InStr(s利用者名, " ")
                Else
                    pos = 8
                End If
                .Text1 = Mid(s利用者名, 1, pos)
                .Text2 = Mid(s利用者名, pos + 1)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = .left + 240
            .width = 0
        End With

        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 11
            .FontBold = False
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左

            .left = .left + 330
        End With


        st = "居宅サービス計画作成者（担当者）氏名"

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .AttrLine = True
            .FrameBold = 4
            .top = TopPointMoto + 6
            .height = 0
        End With


        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .Text1 = st
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = lng日付の表示開始位置左 + 740
            .width = 1200
            .top = TopPointMoto
        End With
        CELLMoto = CELL

        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 11
            ' Uses the first non-Nothing staff entry that is IsYuko and whose code equals
            ' 計画作成者コード.
            For Each sv In mCashManager.mSyokuinJoho
                If sv IsNot Nothing Then
                    If sv.IsYuko Then
                        If kd1.計画作成者コード = sv.SyokuinCode Then
                            .Text1 = sv.Sei & "  " & sv.Mei
                            Exit For
                        End If
                    End If
                End If
            Next

            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = .left + 700
            .width = 0

        End With

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .AttrLine = True
            .FrameBold = 4
            .top = TopPointMoto + 6
            .height = 0
        End With

        '「開催日」テキスト
        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "開催日"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = lng日付の表示開始位置左
            ' The meeting row sits 70 units below the user-name row and reuses the same left edge.
            .top = TopPointMoto + 70
            .width = 630
            TopPoint = .top
        End With
        CELLMoto = CELL


        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 10
            ' A null meeting date leaves the value cell without a date.
            If mAdo.isNullDate(Me.計画書4開催日) = False Then
                .Text1 = fc.d日付関係.和暦YMD(Me.計画書4開催日)
            End If

            .left = .left + 240
            .width = 0

        End With

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .AttrLine = True
            .FrameBold = 4
            .top = TopPoint + 6
            .height = 0
        End With


        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "開催回数"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = lng日付の表示開始位置左 + 740
            .width = 350
            .top = TopPoint
        End With

        CELLMoto = CELL


        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' Only a positive count is printed, for example 2 prints "2 回目".
            If Me.計画書4回数 > 0 Then
                .Text1 = Me.計画書4回数 & " 回目"
            End If
            .left = .left + 200
            .width = 0

        End With

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .AttrLine = True
            .FrameBold = 4
            .top = TopPoint + 6
            .height = 0
        End With

        ' The caller's running top becomes the bottom of the last underline cell.
        RefTop = CELL.top + CELL.height

    End Sub

    ''' <summary>
    ''' Draws one detail row from its six text columns. On the first row it adds column headings,
    ''' and on page 1 also the reason box. RefTop moves to the bottom of the drawn row.
    ''' </summary>
    Private Sub PrintKeikakusyo5Body(printType As Integer,
                                                   ByRef pdList As List(Of c印刷_Cell),
                                                   ByRef RefTop As Integer,
                                                   StrList As List(Of m印刷処理.c複数行),
                                                   GyoKaisu As Integer,
                                                   PNo As Integer,
                                                   printWidth As Integer)

        Dim TopPointBase As Integer
        Dim TopPoint As Integer 'セルの上の位置
        Dim TopPointMoto As Integer 'セルの上の位置
        Dim lng日付の表示開始位置左 As Integer

        Dim CELL As c印刷_Cell
        Dim CELLMoto As c印刷_Cell
        Dim mS() As String
        Dim i As Integer

        Dim clL As Integer
        Dim clM As Integer
        Dim clR As Integer
        Dim cl1 As Integer
        Dim cl2 As Integer
        Dim cl3 As Integer

        Dim lngGreen As Long

        TopPointBase = 30


        lngGreen = RGB(212, 212, 212)

        clM = 440
        clR = 380

        clL = 620
        cl1 = 300
        cl2 = 300
        ' With printWidth 2770 the last column gets 2770 - 30 - (440 + 380 + 620 + 300 + 300) =
        ' 700.
        cl3 = printWidth - TopPointBase - (clM + clR + clL + cl1 + cl2)
        TopPoint = 35

        If GyoKaisu = 1 And PNo = 1 Then
            '------------
            CELL = New c印刷_Cell
            pdList.Add(CELL)

            With CELL
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "　　サービス担当者会議を開催しない理由"
                .Text2 = "　ないし会議に出席できない理由"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左
                .FrameBold = 4
                .left = 30
                .width = 750
                .top = 260
                .height = 150
                TopPointMoto = .height
                TopPointBase = .top
                lng日付の表示開始位置左 = .left
            End With
            CELLMoto = CELL
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
            With CELL
                .width = printWidth - CELL.left
            End With
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)


            mS = m印刷処理.MakeSentence(Me.理由, 45, vbNewLine)
            ReDim Preserve mS(3)
            With CELL
                .top = .top + 10
                .NoFrame = True
                .height = 45
                .Text1 = mS(1)
            End With
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(2)

            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(3)

        End If


        ' Column headings are redrawn at a fixed top of 410 on every page. Their widths are the
        ' same clM to cl3 values used for the data cells below.
        If GyoKaisu = 1 Then
            CELLMoto = New c印刷_Cell
            pdList.Add(CELLMoto)

            With CELLMoto
                .FontName = "ＭＳ ゴシック"
                .NoFrame = True
                .Fontsize = 10
                .FrameBold = 4
                .left = 30
                .width = 750
                .top = 410
                .height = 150
                TopPointMoto = .height
                TopPointBase = .top
                lng日付の表示開始位置左 = .left
            End With

            CELL = CELLMoto.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.下, 1)
            With CELL
                .NoFrame = False
                .top = CELLMoto.top
                .height = 50
                .width = clM
                .Text1 = "照会（依頼）先"
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                .TextAlignV = en.印刷セル_テキスト印刷位置.中央
                .NoTextalignV = False
                .FrameBold = 1
            End With

            CELLMoto = CELL
            CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.右, 1)
            With CELL
                .width = clR
                .Text1 = "照会（依頼）年月日"
            End With

            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
            With CELL
                .width = clL
                .Text1 = "照会（依頼）内容"
            End With
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
            With CELL
                .width = cl1
                .Text1 = "回答者氏名"
            End With
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
            With CELL
                .width = cl2
                .Text1 = "回答年月日"
            End With
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
            With CELL
                .width = cl3

                .Text1 = "回答内容"

            End With


            ' A last copy is reset to the first heading's left and stretched to the page edge with
            ' a thick frame, outlining the whole heading row.
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
            With CELL
                .left = CELLMoto.left
                .width = printWidth - .left
                .FrameBold = 4

            End With
            ' Data rows start right under the headings.
            RefTop = CELL.top + CELL.height
        End If

        ' A column with fewer than two elements is padded to indices 0 to 5, so it shows five
        ' empty lines instead of none.
        mS = StrList(0).本文
        If mS.Length <= 1 Then
            ReDim Preserve mS(5)
        End If

        CELL = New c印刷_Cell
        pdList.Add(CELL)

        With CELL
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10

            .FontBold = False
            .Text1 = ""
            .NoFrame = False

            .TextAlignH = en.印刷セル_テキスト印刷位置.左

            If printType = 1 Then
                .top = RefTop
            Else
                .top = RefTop
            End If
            .left = 30
            ' Frame height is 40 per printed line plus 10. For example, a 4-element array has 3
            ' lines and gives 130.
            .height = (mS.Length - 1) * 40 + 10
            .width = clM
        End With
        CELLMoto = CELL


        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)

        With CELL
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = mS(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' Text cells start 10 below the frame top and are 40 high, stacked downward one per
            ' line from index 1.
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        For i = 2 To mS.Length - 1
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(i)
        Next

        mS = StrList(1).本文
        If mS.Length <= 1 Then
            ReDim Preserve mS(5)
        End If

        ' Each next column's frame is copied rightward from the previous frame cell (CELLMoto),
        ' not from the last text cell, so all frames share one top.
        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.右, 1)
        With CELL
            .width = clR
        End With
        CELLMoto = CELL
        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = mS(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With

        For i = 2 To mS.Length - 1
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(i)
        Next

        mS = StrList(2).本文
        If mS.Length <= 1 Then
            ReDim Preserve mS(5)
        End If

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.右, 1)
        With CELL
            .width = clL
        End With
        CELLMoto = CELL
        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = mS(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With

        For i = 2 To mS.Length - 1
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(i)
        Next

        mS = StrList(3).本文
        If mS.Length <= 1 Then
            ReDim Preserve mS(5)
        End If

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.右, 1)
        With CELL
            .width = cl1
        End With
        CELLMoto = CELL
        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = mS(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With

        For i = 2 To mS.Length - 1
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(i)
        Next


        mS = StrList(4).本文
        If mS.Length <= 1 Then
            ReDim Preserve mS(5)
        End If

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.右, 1)
        With CELL
            .width = cl2
        End With
        CELLMoto = CELL
        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = mS(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With

        For i = 2 To mS.Length - 1
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(i)
        Next

        mS = StrList(5).本文
        If mS.Length <= 1 Then
            ReDim Preserve mS(5)
        End If

        CELL = CELL.CellCopy(CELLMoto, pdList, en.印刷セル_コピー方向.右, 1)
        With CELL
            .width = cl3
        End With
        CELLMoto = CELL
        CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
        With CELL
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = mS(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With

        For i = 2 To mS.Length - 1
            CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.下, 1)
            CELL.Text1 = mS(i)
        Next


        ' The next row starts at the bottom of the last column's last text line. Columns padded to
        ' the same length in PrintKeikakusyo all end at that height.
        RefTop = CELL.top + CELL.height

    End Sub

    ''' <summary>
    ''' Draws the consent text, the company name and, depending on the signature-field setting, the
    ''' user consent and delivery signature blocks at fixed positions near the page bottom.
    ''' </summary>
    Private Sub printKeikakusyo5Footer(printType As Integer,
                                       pdList As List(Of c印刷_Cell),
                                       kd1 As cデータ_計画書_計画書1,
                                       ByRef RefTop As Integer,
                                       printWidth As Integer)

        Dim lngGreen As Long
        Dim mS() As String

        ReDim mS(0)
        ' This left offset is never assigned here, so it stays 0 and the positions below resolve
        ' to 20 and 200.
        Dim lng日付の表示開始位置左 As Integer

        Dim CELL As c印刷_Cell
        Dim CELLMoto As c印刷_Cell



        lngGreen = RGB(212, 212, 212)

        '居宅介護支援事業者（事業所名）---------------------------
        mS = m印刷処理.MakeSentence(FCLib.PropRes.Dlg計画書_利用者同意欄の文章, 18, vbNewLine)
        ReDim Preserve mS(2)
        ' An empty, zero-size cell at top 1620 is added to the list without any text.
        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = lng日付の表示開始位置左 + 20
            .width = 0
            .top = 1620
            .height = 0
        End With

        CELL = New c印刷_Cell
        pdList.Add(CELL)
        With CELL
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "居宅介護支援事業者："

            Dim sJ As cCashJigyosyo
            ' Appends the name for the first non-Nothing entry with a nonblank PK whose
            ' GetTantoService(43) is True and whose 事業所番号 matches the plan's 支援事業所_番号. With no
            ' match, only the label prints.
            For Each sJ In mCashManager.mJigyosyoJoho_V2
                If sJ IsNot Nothing Then
                    If sJ.PK_サービス事業者 <> "" Then
                        '自分の事業所名を出力
                        If sJ.GetTantoService(43) = True Then
                            If kd1.支援事業所_番号 = sJ.事業所番号 Then
                                .Text1 = .Text1 & sJ.GetKobetuMeisyo(43)
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = lng日付の表示開始位置左 + 20
            .width = 0
            .top = 1790
            .height = 0
        End With


        ' Setting 3 draws no signature blocks. 0 draws both, 2 only the user consent block, and 1
        ' only the delivery block.
        If PropIni.計画書_居宅_署名欄 <> 3 Then
            If PropIni.計画書_居宅_署名欄 = 2 Or PropIni.計画書_居宅_署名欄 = 0 Then
                CELL = New c印刷_Cell
                pdList.Add(CELL)
                With CELL
                    .left = lng日付の表示開始位置左 + 200
                    .width = printWidth - .left
                    .top = 1635
                    .height = 110
                End With

                ' An inner frame inset 10 units on every side of the outer box.
                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
                With CELL
                    .left = .left + 10
                    .width = .width - 20
                    .top = .top + 10
                    .height = .height - 20
                End With
                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.なし, 1)
                With CELL
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    .Text1 = mS(1)
                    .Text2 = mS(2)
                    ' The consent text cell reuses the inner frame's position but is narrowed to
                    ' 860, leaving room for the cells copied to its right.
                    .width = 860
                End With

                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
                With CELL
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    .Text1 = "説明・同意日"
                    .width = 250
                End With
                CELLMoto = CELL

                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
                With CELL
                    .Text1 = "　　　　　　年　　月　　日"
                    .width = 440
                End With

                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
                With CELL
                    .Text1 = "利用者署名・捺印"
                    .width = 320
                End With
                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
                With CELL
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = "印 "
                    ' The seal cell takes whatever width is left up to 10 units before the page
                    ' edge.
                    .width = printWidth - 10 - .left
                End With
            End If

            If PropIni.計画書_居宅_署名欄 = 1 Or PropIni.計画書_居宅_署名欄 = 0 Then
                Dim CELL事業者 As c印刷_Cell
                ' A template cell that is never added to pdList. Copies of it carry its position
                ' into the list.
                CELL事業者 = New c印刷_Cell
                With CELL事業者
                    .left = 1220
                    .top = 1645
                    .width = 250
                End With

                CELL = CELL.CellCopy(CELL事業者, pdList, en.印刷セル_コピー方向.なし, 1)
                With CELL
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央
                    .Text1 = "交付日"
                    ' Moves the delivery row 90 above the template, to 1555, just above the user
                    ' block at 1635.
                    .top = .top - 90
                    .height = 65
                End With
                CELLMoto = CELL

                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
                With CELL
                    .Text1 = "　　　　　　年　　月　　日"
                    .width = 440
                End With


                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
                With CELL
                    .Text1 = "交付者署名・捺印"
                    .width = 320
                End With
                CELL = CELL.CellCopy(CELL, pdList, en.印刷セル_コピー方向.右, 1)
                With CELL
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右
                    .Text1 = "印 "
                    .width = printWidth - 10 - .left
                End With
            End If
        End If

    End Sub


End Class
