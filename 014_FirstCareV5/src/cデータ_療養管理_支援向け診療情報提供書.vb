' Builds the printed cell layout for a medical information letter to a home care support provider,
' from the public fields of one record. PrintKeikakusyo is the only public print entry. It calls
' the section printers in a fixed order and threads one current page list and a vertical cursor
' RefTop through all of them by reference. Each section starts a new page when RefTop passes its
' own threshold, and multi-line text blocks are split across pages by 複数行印刷メソッド. Every page list
' is kept in ThisBlockPdList, so footers with "page / total" can only be added after all sections
' have run.
Imports FirstCareV5.mBrivariaModule
Imports BelriTix.Module1
Imports FCLib

Partial Public Class cデータ_療養管理_支援向け診療情報提供書
    Inherits cデータ_基本
    Implements Iデータ_居宅療養管理指導計画書

    ''' <summary>
    ''' Key of the user record; the header and footer look up name, sex and birth date from the user
    ''' cache with this key rather than using the patient fields below.
    ''' </summary>
    Public FK_利用者 As String
    Public PK_計画基準 As Integer
    Public 対象年月 As String
    Public 患者氏名 As String
    ''' <summary>
    ''' Shown in the header's date line and also used as the reference date for the age printed next
    ''' to the birth date.
    ''' </summary>
    Public 作成年月日 As DateTime
    Public 送付先 As String
    Public 送付先名称 As String
    Public 送付先担当者 As String
    Public 送付先住所_郵便番号 As String
    Public 送付先住所_都道府県 As String
    Public 送付先住所_市区町村 As String
    Public 送付先住所_その他 As String
    Public 送付先住所_その他2 As String
    Public 送付先TEL As String
    Public 送付先FAX As String
    Public 患者性別 As String
    Public 患者生年月日 As DateTime
    Public 患者年齢 As String
    Public 傷病名 As String
    ''' <summary>
    ''' Compared by exact string with the options "正常", "J1" through "C2" in Print寝たきり度; any other
    ''' value leaves every option uncircled.
    ''' </summary>
    Public 寝たきり度 As String
    ''' <summary>
    ''' The six ADL fields are compared exactly with "自立", "一部介助" or "全面介助" in PrintSetADL to decide
    ''' which option gets a circle.
    ''' </summary>
    Public ADL_移動 As String
    Public ADL_食事 As String
    Public ADL_排泄 As String
    Public ADL_入浴 As String
    Public ADL_更衣 As String
    Public ADL_整容 As String
    ''' <summary>
    ''' Compared exactly with "正常", "Ⅰ", "Ⅱa", "Ⅱb", "Ⅲa", "Ⅲb", "Ⅳ"; the last option also accepts
    ''' both full-width "Ｍ" and half-width "M".
    ''' </summary>
    Public 日常生活自立度 As String
    Public 変化 As String
    Public 訪問診療_有無 As String
    Public 訪問診療_月回数 As String
    Public 訪問看護_有無 As String
    Public 訪問看護_月回数 As String
    ''' <summary>
    ''' Each 介護サービス flag prints as "■" when True and "□" when False in the checkbox grid of
    ''' Print介護サービス.
    ''' </summary>
    Public 介護サービス_訪問看護 As Boolean
    Public 介護サービス_訪問入浴介護 As Boolean
    Public 介護サービス_通所リハビリ As Boolean
    Public 介護サービス_短期入所 As Boolean
    Public 介護サービス_不要 As Boolean
    Public 介護サービス_訪問介護 As Boolean
    Public 介護サービス_福祉用具貸与 As Boolean
    Public 介護サービス_通所介護 As Boolean
    Public 介護サービス_訪問栄養指導 As Boolean
    Public 介護サービス_訪問服薬指導 As Boolean
    Public 介護サービス_訪問診療 As Boolean
    Public 介護サービス_その他 As Boolean
    Public 介護サービス_その他_内容 As String
    ''' <summary>
    ''' Each 留意事項 有無 value is printed first, and the matching detail text follows after a blank line
    ''' only when the detail is non-empty.
    ''' </summary>
    Public 留意事項_血圧_有無 As String
    Public 留意事項_血圧 As String
    Public 留意事項_嚥下_有無 As String
    Public 留意事項_嚥下 As String
    Public 留意事項_摂食_有無 As String
    Public 留意事項_摂食 As String
    Public 留意事項_移動_有無 As String
    Public 留意事項_移動 As String
    Public 留意事項_その他 As String
    Public 問題点等 As String
    Public 一言アドバイス As String
    Public 病院名 As String
    Public 医師名 As String
    Public 病院住所_郵便番号 As String
    Public 病院住所_都道府県 As String
    Public 病院住所_市区町村 As String
    Public 病院住所_その他 As String
    Public 病院TEL As String
    Public 病院FAX As String

    ''' <summary>
    ''' Interface view of the record key, returning PK_計画基準.
    ''' </summary>
    Public ReadOnly Property GetPK_Key() As Integer Implements Iデータ_居宅療養管理指導計画書.GetPK_Key
        Get
            Return PK_計画基準
        End Get
    End Property

    Public ReadOnly Property Get作成年月日() As DateTime Implements Iデータ_居宅療養管理指導計画書.Get作成年月日
        Get
            Return 作成年月日
        End Get
    End Property

    Public ReadOnly Property Get対象年月() As String Implements Iデータ_居宅療養管理指導計画書.Get対象年月
        Get
            Return 対象年月
        End Get
    End Property

    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports its own type and not
    ''' this base record type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Default construction has no item list and binds to the fixed table name shown here.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_療養管理_病院_支援向け診療情報提供書")
    End Sub

    ''' <summary>
    ''' Passes the item list and table name to the base class, then calls ModifyList for five field
    ''' names that match fields declared above.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("PK_計画基準")
        ModifyList("対象年月")
        ModifyList("患者氏名")
        ModifyList("送付先名称")
    End Sub


#Region "計画書印刷メソッド"

    ''' <summary>
    ''' Lays out the whole document. The order of calls fixes the order on paper: diagnosis,
    ''' bed-ridden level, dementia level, ADL, recent change, services, caution title and caution
    ''' items, problems and advice, then hospital info. RefTop and pdList are passed by reference,
    ''' so a section that opens a new page leaves the later sections drawing on that page. Resetting
    ''' ThisBlockPdList here makes page numbering start at 1 for each run.
    ''' </summary>
    Public Sub PrintKeikakusyo(ByVal printWidth As Integer)
        Dim pdList As New List(Of c印刷_Cell)
        ThisBlockPdList = New List(Of List(Of c印刷_Cell))
        Dim RefTop As Integer = 0
        Dim pdList2 As New List(Of List(Of m印刷処理.c複数行))
        Dim 복수행 As New List(Of m印刷処理.c複数行)
        Dim 複数行 As New m印刷処理.c複数行

        Dim WrittenUpToNo() As Integer = New Integer() {0}
        Dim WrittenUpToNo_index As Integer = 0
        Dim i As Integer = 0

        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("傷病名", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(傷病名, 36, 3)
        ' Trims or pads heading and body arrays to the same upper bound 行数, so PrintKeikakusyoBody
        ' gives both columns the same line count; extra lines past 行数 are dropped.
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        ' One group per inner list; 複数行印刷メソッド paginates the outer list group by group.
        pdList2.Add(복수행)
        複数行印刷メソッド(printWidth, pdList, RefTop, pdList2)

        ' The first 複数行印刷メソッド call has already printed the page 1 header, so this section and the
        ' following ones continue below it.
        Print寝たきり度(printWidth, pdList, RefTop)

        Print日常生活自立度(printWidth, pdList, RefTop)

        Print日常生活活動の状況(printWidth, pdList, RefTop)

        ' Fresh lists for the next text block, so groups already printed are not passed again.
        pdList2 = New List(Of List(Of m印刷処理.c複数行))
        복수행 = New List(Of m印刷処理.c複数行)
        WrittenUpToNo = New Integer() {0}
        WrittenUpToNo_index = 0
        i = 0

        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("最近の寝たきり度、ＡＤＬ状況、認知症度の変化", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(変化, 36, 3)
        ' Same trimming to 行数 as for the diagnosis block.
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        pdList2.Add(복수행)
        複数行印刷メソッド(printWidth, pdList, RefTop, pdList2)

        Print介護サービス(printWidth, pdList, RefTop)

        ' Prints only the caution title row; the caution items are collected next and printed as
        ' one paginated block under it.
        Print留意事項タイトル(printWidth, pdList, RefTop)

        pdList2 = New List(Of List(Of m印刷処理.c複数行))
        복수행 = New List(Of m印刷処理.c複数行)
        WrittenUpToNo = New Integer() {0}
        WrittenUpToNo_index = 0
        i = 0

        '血圧について
        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("血圧について", 12, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(留意事項_血圧_有無 & If(String.IsNullOrEmpty(留意事項_血圧), "", vbCrLf & vbCrLf & 留意事項_血圧), 36, 1)
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        ' The five caution groups go into the same outer list so they are paginated together in a
        ' single call.
        pdList2.Add(복수행)
        '嚥下について
        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("嚥下について", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(留意事項_嚥下_有無 & If(String.IsNullOrEmpty(留意事項_嚥下), "", vbCrLf & vbCrLf & 留意事項_嚥下), 36, 1)
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        pdList2.Add(복수행)
        '摂食について
        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("摂食について", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(留意事項_摂食_有無 & If(String.IsNullOrEmpty(留意事項_摂食), "", vbCrLf & vbCrLf & 留意事項_摂食), 36, 1)
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        pdList2.Add(복수행)
        '移動について
        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("移動について", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(留意事項_移動_有無 & If(String.IsNullOrEmpty(留意事項_移動), "", vbCrLf & vbCrLf & 留意事項_移動), 36, 1)
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        pdList2.Add(복수행)
        'その他
        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("その他", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(留意事項_その他, 36, 1)
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        pdList2.Add(복수행)
        複数行印刷メソッド(printWidth, pdList, RefTop, pdList2)

        ' New lists for the problems and advice block.
        pdList2 = New List(Of List(Of m印刷処理.c複数行))
        복수행 = New List(Of m印刷処理.c複数行)
        WrittenUpToNo = New Integer() {0}
        WrittenUpToNo_index = 0
        i = 0

        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("上記サービス利用上での問題点等", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(問題点等, 36, 3)
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        pdList2.Add(복수행)

        복수행 = New List(Of m印刷処理.c複数行)
        複数行 = New m印刷処理.c複数行
        複数行.見出し = m印刷処理.MakeSentence("担当ケアマネジャーへの一言アドバイス", 10, vbCrLf, False)
        複数行.本文 = 行指定MakeSentence(一言アドバイス, 36, 3)
        ReDim Preserve 複数行.見出し(複数行.行数)
        ReDim Preserve 複数行.本文(複数行.行数)
        복수행.Add(複数行)
        ' Problems and advice are two groups in one block, printed by one pagination call.
        pdList2.Add(복수행)
        複数行印刷メソッド(printWidth, pdList, RefTop, pdList2)

        ' Hospital info is drawn last, at the current RefTop.
        Print病院情報(printWidth, pdList, RefTop)


        ' Footers come after every section because the total page count is known only now; with 3
        ' pages the footers read "1 / 3", "2 / 3", "3 / 3".
        For i = 0 To ThisBlockPdList.Count - 1
            PrintFooter(printWidth, ThisBlockPdList(i), i + 1, ThisBlockPdList.Count)
        Next


    End Sub





#End Region

#Region "PrintMethods"

    ''' <summary>
    ''' Prints a list of heading/body groups starting at RefTop and adds pages as needed.
    ''' ChangePageList receives a first-page line capacity of CInt((2600 - RefTop) / 40), taken from
    ''' RefTop as it is at call time; RefTop 600 gives 50. printDataList is ByRef, so the caller
    ''' ends up holding the last page used.
    ''' </summary>
    Private Sub 複数行印刷メソッド(ByVal printWidth As Integer,
                       ByRef printDataList As List(Of c印刷_Cell),
                       ByRef RefTop As Integer,
                       ByVal GyoList As List(Of List(Of m印刷処理.c複数行)))


        Dim GyoKaisu As Integer = 0 'ページ内の行番号 見出し行と本文行をContinuousでカウント

        Dim NewGyoList As New List(Of List(Of List(Of m印刷処理.c複数行)))
        NewGyoList = m印刷処理.ChangePageList(GyoList, CInt((2600 - RefTop) / 40), 80, True)

        ' On the very first block of a run, no page exists yet: the page 1 header is drawn and the
        ' list is registered both in the global print list and in this document's page list.
        If ThisBlockPdList.Count = 0 Then
            PrintHeader(printWidth, printDataList, RefTop, 1)
            m印刷処理.PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)
        End If

        Dim PageNo As Integer = 0
        For Each Page As List(Of List(Of m印刷処理.c複数行)) In NewGyoList
            PageNo += 1
            ' Every page after the first inside this block gets a new cell list, registered in
            ' both lists. The 150 set here is replaced by PrintHeader, which sets RefTop to 50 for
            ' pages other than 1 and then moves it below the title and date.
            If PageNo <> 1 Then
                RefTop = 150
                printDataList = New List(Of c印刷_Cell)
                m印刷処理.PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                PrintHeader(printWidth, printDataList, RefTop, PageNo)
            End If
            ' GyoKaisu counts groups within the current page only, restarting at each page.
            GyoKaisu = 0
            For Each GyoGroup As List(Of m印刷処理.c複数行) In Page
                GyoKaisu += 1
                PrintKeikakusyoBody(PageNo, printDataList, RefTop, GyoGroup, GyoKaisu, printWidth)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws the page header and leaves RefTop at the first free line below it. Page 1 also gets
    ''' the tri-fold guide, the recipient block, the author block and the patient row. Other pages
    ''' get only the title and the creation date. Callers other than 複数行印刷メソッド pass
    ''' ThisBlockPdList.Count, which is always at least 2 after their new page is added, so they
    ''' never redraw the page 1 parts.
    ''' </summary>
    Private Sub PrintHeader(printWidth As Integer,
                 ByRef pdList As List(Of c印刷_Cell),
                 ByRef RefTop As Integer,
                 PageNo As Integer)




        Dim pc As c印刷_Cell
        Dim pc2 As c印刷_Cell
        Dim strArr() As String
        Dim j As cCashJigyosyo
        Dim 事業所No As String
        Dim 支所名 As String
        Dim riyo As cCashRiyosya
        Dim wkStr As String

        ' Recipient block, positioned near the top left of page 1.
        If PageNo = 1 Then
            '線引き
            mBrivariaModule.Print三つ折り線ガイド(printWidth, pdList)
            pc = New c印刷_Cell
            pdList.Add(pc)

            With pc
                .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False : .NoFrame = True
                .Text1 = "〒" & 送付先住所_郵便番号
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left : .width = printWidth : .left = 60 : .top = 80 : .height = 50
            End With

            ' The TEL and FAX cells share the row of the postal code cell, at a fixed left of 1050
            ' with width 340 each.
            pc2 = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
            With pc2
                .width = 340 : .left = 1050
                .Text1 = "TEL:" & 送付先TEL
            End With
            pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
            With pc2
                .Text1 = "FAX:" & 送付先FAX
            End With
            ' The full address is split with width 15. ReDim Preserve to upper bound 2 keeps
            ' indexes 1 and 2 valid even when the split returns fewer lines, so the two address
            ' lines below never throw; unused slots print as Nothing.
            strArr = m印刷処理.MakeSentence(送付先住所_都道府県 & 送付先住所_市区町村 & 送付先住所_その他 & 送付先住所_その他2, 15, vbCrLf, False)
            ReDim Preserve strArr(2)
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
            With pc
                .FontName = "ＭＳ ゴシック" : .Fontsize = 12 : .FontBold = False
                .top += 50
                .Text1 = strArr(1)
            End With
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
            With pc
                .top += 50
                .Text1 = strArr(2)
            End With

            事業所No = "" : 支所名 = ""
            Call mCashManager.Get_サービス事業所情報_JigyosyoNo(43, 送付先, 事業所No, 支所名, False, "", "", True)
            j = mCashManager.Get_サービス事業所情報_PK_Key(事業所No)
            ' Recipient name is split the same way, with width 14. Both lines go into one cell as
            ' Text1 and Text2, 70 units lower and indented by 30.
            strArr = m印刷処理.MakeSentence(送付先名称, 14, vbCrLf, False)
            ReDim Preserve strArr(2)
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
            With pc
                .FontName = "ＭＳ ゴシック" : .Fontsize = 12 : .FontBold = False
                .top += 70 : .left += 30
                .Text1 = strArr(1) : .Text2 = strArr(2)
            End With
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
            With pc
                .top += 70
                .Text1 = "　　　" & 送付先担当者 & " 様"
            End With

            ' Page 1 content starts 60 units below the contact person line; other pages start at
            ' 50.
            RefTop = pc.top + pc.height + 60
        Else
            RefTop = 50
        End If


        'タイトル
        pc = New c印刷_Cell : pdList.Add(pc)
        With pc
            .FontName = "ＭＳ ゴシック" : .Fontsize = 14 : .FontBold = False : .NoFrame = True : .Text1 = "居宅介護支援事業者向け診療情報提供書"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center : .width = printWidth : .left = 0 : .top = RefTop : .height = 50
        End With

        '作成日印字欄
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            .Fontsize = 9
            ' A null creation date prints blank year/month/day slots for hand writing; otherwise
            ' the date is formatted by 和暦YMD.
            If mAdo.isNullDate(作成年月日) Then
                .Text1 = "　　　年　　月　　日"
            Else
                .Text1 = fc.d日付関係.和暦YMD(作成年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Right : .height = 40
        End With
        ' Sets RefTop for pages other than 1; page 1 overrides it again after the patient row at
        ' 408.
        RefTop = pc.top + pc.height + 50

        'ヘッダ事業所情報
        If PageNo = 1 Then
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
            With pc
                .Fontsize = 9
                ' Own business name at the right half of the page, taken with index 31 from the
                ' company info; the doctor name goes directly below.
                .left = CInt(printWidth / 2) : .Text1 = mCashManager.Get自社情報.自己_事業所名称リスト(31) : .height = 35 : .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            End With


            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
            With pc
                .Text1 = 医師名
            End With


            ' The patient row starts 30 units lower, at the left edge, with frames on and text
            ' centered.
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
            With pc
                .top += 30
                .left = 0 : .NoFrame = False : .TextAlignH = en.印刷セル_テキスト印刷位置.Center : .TextAlignV = en.印刷セル_テキスト印刷位置.Center
                .Text1 = "患者氏名" : .height = 50 : .width = 420
            End With
            ' The body starts directly under the patient row; the cells added to the right share
            ' its top and do not move RefTop.
            RefTop = pc.top + pc.height

            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
            With pc
                .Text1 = "様 "
                .TextAlignH = en.印刷セル_テキスト印刷位置.Right : .width = 600
            End With
            ' The name is overlaid on the "様 " frame as a separate frameless copy. It comes from
            ' the user cache through ConvertSecretString under the personal information print
            ' option, not from 患者氏名.
            pc2 = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
            With pc2
                .Fontsize = 11
                .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            End With
            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
            With pc
                .Text1 = "性別" : .width = 90
                .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            End With

            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
            With pc
                .Text1 = mCashManager.Get利用者情報(FK_利用者).seibetu : .width = 80
            End With

            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
            With pc
                .Text1 = "生年月日" : .width = 180
            End With
            riyo = mCashManager.Get利用者情報(FK_利用者)
            ' Placeholder used when the birth date is null. Otherwise, the birth date is printed
            ' as an era date with the age computed at 作成年月日.
            wkStr = "　　　年　月　日 （　）歳"

            If mAdo.isNullDate(riyo.birth) = False Then
                wkStr = fc.d日付関係.和暦YMD(riyo.birth, False) & String.Format("（ {0} ）歳", fc.d日付関係.年齢(riyo.birth, 作成年月日))
            End If

            pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
            With pc
                .Text1 = wkStr
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                ' The last cell stretches from its left edge to the full print width.
                .width = printWidth - .left
            End With

        End If
    End Sub

    ''' <summary>
    ''' Draws one heading/body group as two framed columns: heading width 420, body the rest of the
    ''' width. Both array sets are read from index 1, so slot 0 is never printed. The frame height
    ''' is (lines) × HonbunKaisu + 10; 3 lines at 35 gives 115. RefTop moves down by that height.
    ''' </summary>
    Private Sub PrintKeikakusyoBody(ByVal PageNo As Integer,
                       ByRef pdList As List(Of c印刷_Cell),
                                 ByRef RefTop As Integer,
                       ByVal StrList As List(Of m印刷処理.c複数行),
                        ByVal GyoKaisu As Integer,
                        ByVal printWidth As Integer)

        Dim HonbunKaisu As Integer = 35
        Dim KaisuLevel As Integer = 0 '行数に対する段階
        Dim i As Integer
        Dim pc As c印刷_Cell
        Dim pc2 As c印刷_Cell
        Dim RefTopOld As Integer = RefTop

        Dim wkArray() As String = StrList(0).見出し
        ' Ensures index 1 exists when the heading array is empty or holds only slot 0, so
        ' wkArray(1) below does not throw.
        If wkArray.Length <= 1 Then
            ReDim Preserve wkArray(1)
        End If
        ' If the first heading line still holds a carriage return, the line pitch drops from 35 to
        ' 10, which shrinks both the frame and the text lines.
        If InStr(wkArray(1), vbCr) > 0 Then
            HonbunKaisu = 10
        End If
        pc = New c印刷_Cell : pdList.Add(pc)
        With pc
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False : .Text1 = ""
            .NoFrame = False : .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .top = RefTop : .left = 0
            .height = (wkArray.Length - 1) * HonbunKaisu + 10
            .width = 420
        End With
        RefTop = pc.top + pc.height
        ' Frameless text cells are placed 10 below the frame top, one per line, each a copy of the
        ' previous one moved down.
        pc2 = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc2
            .Fontsize = 9 : .FontBold = False : .NoFrame = True
            .Text1 = wkArray(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .top = .top + 10 : .left += 1
            .height = HonbunKaisu
        End With
        For i = 2 To wkArray.Length - 1
            pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
            pc2.Text1 = wkArray(i)
        Next
        ' Same index-1 guard for the body lines.
        wkArray = StrList(0).本文
        If wkArray.Length <= 1 Then
            ReDim Preserve wkArray(1)
        End If

        ' The body frame is a copy of the heading frame; only its width, which fills to
        ' printWidth, and its white background are changed here.
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .NoFrame = False : .width = printWidth - pc.left : .BackColor = Color.White
        End With
        pc2 = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc2
            .Fontsize = 9 : .FontBold = False : .NoFrame = True
            .Text1 = wkArray(1) : .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            ' Body lines start 5 below the frame top and use the same pitch as the heading.
            .top += 5 : .height = HonbunKaisu : .BackColor = Color.White
        End With

        For i = 2 To wkArray.Length - 1
            pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
            pc2.Text1 = wkArray(i)
        Next

    End Sub

    ''' <summary>
    ''' Adds the page footer: the name string from the user cache with "様  page / total",
    ''' right-aligned 150 units above the bottom of the printable area.
    ''' </summary>
    Private Sub PrintFooter(printWidth As Integer,
                 ByRef pdList As List(Of c印刷_Cell),
                       PageNo As Integer,
                       MaxNo As Integer)

        'フッタ
        Dim PageFooter As New c印刷_Cell : pdList.Add(PageFooter)
        With PageFooter
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False : .NoFrame = True : .TextAlignH = en.印刷セル_テキスト印刷位置.Right
            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0) & String.Format(" 様  {0} / {1}", PageNo, MaxNo)
            .top = m印刷処理.PrintableSize.Top + m印刷処理.PrintableSize.Height - 150 : .width = printWidth : .left = 0 : .height = 40
        End With


    End Sub


    ''' <summary>
    ''' Bed-ridden level row: a framed 800-wide label and a framed cell for the rest of the width,
    ''' with nine 80-wide options drawn in that cell. The page break threshold is RefTop over 2080;
    ''' on a break, RefTop restarts at 0 and the new page header positions it.
    ''' </summary>
    Private Sub Print寝たきり度(ByVal printWidth As Integer,
              ByRef pdList As List(Of c印刷_Cell),
              ByRef RefTop As Integer)

        If RefTop > 2080 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim pc As New c印刷_Cell : pdList.Add(pc)
        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "寝たきり度（該当するものに○）"
            .top = RefTop
            .width = 800
            .height = 40
            .NoFrame = False
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        ' Subtracts the width this copied cell holds at this point from printWidth to fill the
        ' rest of the row.
        pc.width = printWidth - pc.width      '残りのセル幅
        ' The options below share this row's top, so RefTop already points below the row.
        RefTop = pc.top + pc.height

        ' The first option is a frameless copy placed over the right frame; each later option is
        ' copied to the right of the previous one.
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc
            .NoFrame = True : .width = 80 : .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "正常"
            If 寝たきり度 = "正常" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "J1"
            If 寝たきり度 = "J1" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "J2"
            If 寝たきり度 = "J2" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "A1"
            If 寝たきり度 = "A1" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "A2"
            If 寝たきり度 = "A2" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "B1"
            If 寝たきり度 = "B1" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "B2"
            If 寝たきり度 = "B2" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "C1"
            If 寝たきり度 = "C1" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "C2"
            If 寝たきり度 = "C2" Then
                .WithCircle = 20
            End If
        End With
    End Sub


    ''' <summary>
    ''' ADL block: a full-width title row, then three rows with two label/option pairs each. Left
    ''' pairs are 移動, 排泄 and 更衣; right pairs are 食事, 入浴 and 整容. The page break threshold is RefTop
    ''' over 2440.
    ''' </summary>
    Private Sub Print日常生活活動の状況(ByVal printWidth As Integer,
              ByRef pdList As List(Of c印刷_Cell),
              ByRef RefTop As Integer)

        If RefTop > 2440 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim pc As New c印刷_Cell : pdList.Add(pc)
        Dim pc2 As c印刷_Cell
        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "日常生活活動（ＡＤＬ）の状況（該当するものに○）"
            .top = RefTop
            .width = printWidth
            .height = 40
            .NoFrame = False
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "移　　動"
            .width = 300
        End With
        ' pc2 remembers the top-left label, so the option frames can be started to its right after
        ' the labels are stacked downward.
        pc2 = pc
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        pc.Text1 = "排　　泄"

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        pc.Text1 = "更　　衣"

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        ' After this, pc points at the first option frame of the top row, so the RIGHT copy at 691
        ' puts the 食事 label after that frame.
        pc = pc2 ' pc（内容)は pc2（一番左のセル）にする
        ' The two 300-wide labels take 600, and each option frame gets half of the rest;
        ' printWidth 2000 gives 700.
        pc2.width = CInt((printWidth - 600) / 2)

        ' PrintSetADL takes the frame ByVal, so its internal reassignments leave pc2 on the frame,
        ' and the next DOWN copy starts from the frame itself.
        PrintSetADL(pc2, pdList, ADL_移動)
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        PrintSetADL(pc2, pdList, ADL_排泄)
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        PrintSetADL(pc2, pdList, ADL_更衣)

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "食　　事"
            .width = 300
        End With
        pc2 = pc
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        pc.Text1 = "入　　浴"

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        pc.Text1 = "整　　容"

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        pc2.width = CInt((printWidth - 600) / 2)

        PrintSetADL(pc2, pdList, ADL_食事)
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        PrintSetADL(pc2, pdList, ADL_入浴)
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        PrintSetADL(pc2, pdList, ADL_整容)

        ' pc is the bottom 整容 label here, so RefTop moves below the third row.
        RefTop = pc.top + pc.height
    End Sub

    ''' <summary>
    ''' Draws 自立 ・ 一部介助 ・ 全面介助 inside the given frame with widths 150, 40, 150, 40 and 150, a total
    ''' of 530. The option equal to str is circled; a value matching none leaves all three plain.
    ''' </summary>
    Private Sub PrintSetADL(ByVal pCell As c印刷_Cell,
              ByRef pdList As List(Of c印刷_Cell),
              ByVal str As String)

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pCell
            .NoFrame = True : .width = 150
            .Text1 = "自立"
            If str = .Text1 Then
                .WithCircle = 20
            End If
        End With


        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pCell
            .width = 40 : .Text1 = "・"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pCell
            .width = 150 : .Text1 = "一部介助"
            If str = .Text1 Then
                .WithCircle = 20
            End If
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pCell
            .width = 40 : .Text1 = "・"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pCell
            .width = 150 : .Text1 = "全面介助"
            If str = .Text1 Then
                .WithCircle = 20
            End If
        End With
    End Sub


    ''' <summary>
    ''' Dementia daily life level row, laid out like Print寝たきり度 with eight options; the page break
    ''' threshold is RefTop over 2320.
    ''' </summary>
    Private Sub Print日常生活自立度(ByVal printWidth As Integer,
              ByRef pdList As List(Of c印刷_Cell),
              ByRef RefTop As Integer)

        If RefTop > 2320 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim pc As New c印刷_Cell : pdList.Add(pc)
        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "認知症老人の日常生活自立度（該当するものに○）"
            .top = RefTop
            .width = 800
            .height = 40
            .NoFrame = False
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        pc.width = printWidth - pc.width      '残りのセル幅
        RefTop = pc.top + pc.height

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc
            .NoFrame = True : .width = 80 : .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "正常"
            If 日常生活自立度 = "正常" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "Ⅰ"
            If 日常生活自立度 = "Ⅰ" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "Ⅱa"
            If 日常生活自立度 = "Ⅱa" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "Ⅱb"
            If 日常生活自立度 = "Ⅱb" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "Ⅲa"
            If 日常生活自立度 = "Ⅲa" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "Ⅲb"
            If 日常生活自立度 = "Ⅲb" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "Ⅳ"
            If 日常生活自立度 = "Ⅳ" Then
                .WithCircle = 20
            End If
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "Ｍ"
            ' Both full-width and half-width M select this option; every other option needs an
            ' exact match.
            If 日常生活自立度 = "Ｍ" OrElse 日常生活自立度 = "M" Then
                .WithCircle = 20
            End If
        End With
    End Sub


    ''' <summary>
    ''' Services block: a 420-wide, 160-high label frame covering four 40-unit rows. The right frame
    ''' holds a row with 有/無 circles and monthly counts for 訪問診療 and 訪問看護. Below it is a checkbox
    ''' grid of three rows and five columns. The page break threshold is RefTop over 2440.
    ''' </summary>
    Private Sub Print介護サービス(ByVal printWidth As Integer,
              ByRef pdList As List(Of c印刷_Cell),
              ByRef RefTop As Integer)

        If RefTop > 2440 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim pc As New c印刷_Cell : pdList.Add(pc)
        Dim pc2 As c印刷_Cell
        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "必要な福祉、保険、介" : .Text2 = "護サービスについて"
            .top = RefTop
            .width = 420
            .height = 40 * 4
            .NoFrame = False
        End With
        ' RefTop moves below the whole 160-high block at once; every cell after this is placed
        ' relative to the frames, not to RefTop.
        RefTop = pc.top + pc.height    '新しい行Topを設定
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        pc.width = printWidth - 420      '残りのセル幅

        pc2 = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc2
            .left += 50
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True : .Text1 = "訪問診療"
            .width = 150 : .height = 40
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .Text1 = "有"
            .width = 40
            If 訪問診療_有無 = .Text1 Then
                .WithCircle = 20
            End If
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .width = 240
            .Text1 = "（月　　回程度）"
        End With

        ' The monthly count is overlaid inside the bracket text, 60 units in from its left edge.
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc2
            .left += 60
            .width = 40 : .Text1 = 訪問診療_月回数
        End With

        ' The 180 extra offset moves 無 past the bracket text before it.
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .left += 180
            .Text1 = "無" : .width = 40
            If 訪問診療_有無 = .Text1 Then
                .WithCircle = 20
            End If
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .left += 100
            .Text1 = "訪問看護" : .width = 150
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .Text1 = "有" : .width = 40
            If 訪問看護_有無 = .Text1 Then
                .WithCircle = 20
            End If
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .width = 240
            .Text1 = "（月　　回程度）"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc2
            .left += 60
            .width = 40 : .Text1 = 訪問看護_月回数
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .left += 180
            .Text1 = "無" : .width = 40
            If 訪問看護_有無 = .Text1 Then
                .WithCircle = 20
            End If
        End With

        ' Grid start: the first checkbox sits one row (40) below the frame top and 50 in from its
        ' left. In each column, pc2 keeps the top checkbox while pc walks down the column.
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc
            .top += 40
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True : .height = 40 : .width = 40 : .left += 50
            If 介護サービス_訪問看護 Then .Text1 = "■" Else .Text1 = "□"
        End With
        pc2 = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            If 介護サービス_訪問介護 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            If 介護サービス_訪問服薬指導 Then .Text1 = "■" Else .Text1 = "□"
        End With

        ' The label column starts right of the top checkbox. pc is set to the top label, so the
        ' next column's checkbox is copied right of the labels.
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        pc = pc2
        With pc2
            .width = 240 : .Text1 = "訪問看護"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "訪問介護"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "訪問服薬指導"
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .width = 40
            If 介護サービス_訪問入浴介護 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc2 = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            If 介護サービス_福祉用具貸与 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            If 介護サービス_訪問診療 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        pc = pc2
        With pc2
            .width = 240 : .Text1 = "訪問入浴介護"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "福祉用具貸与"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "訪問診療"
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .width = 40
            If 介護サービス_通所リハビリ Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc2 = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            If 介護サービス_通所介護 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            If 介護サービス_その他 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        pc = pc2
        With pc2
            .width = 240 : .Text1 = "通所リハビリ"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "通所介護"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        ' The "その他" label is narrower, at 100, so the bracket and free text fit on the same row.
        With pc2
            .Text1 = "その他" : .width = 100

        End With
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .Text1 = "（" & Space(36) & "）"

        End With

        ' The free text is overlaid inside the bracket of 36 spaces, 60 units from its left edge.
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc2
            .left += 60
            .Text1 = 介護サービス_その他_内容
        End With

        ' The fourth column has only two rows, 短期入所 and 訪問栄養指導.
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .width = 40
            If 介護サービス_短期入所 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc2 = pc

        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc
            If 介護サービス_訪問栄養指導 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        pc = pc2
        With pc2
            .width = 240 : .Text1 = "短期入所"
        End With

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "訪問栄養指導"
        End With

        ' The fifth column holds the single 不要 checkbox and label on the top grid row.
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .width = 40
            If 介護サービス_不要 Then .Text1 = "■" Else .Text1 = "□"
        End With

        pc2 = pc

        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .width = 240 : .Text1 = "不要"
        End With

    End Sub

    ''' <summary>
    ''' Full-width framed title row for the caution section, 40 high; the page break threshold is
    ''' RefTop over 2560.
    ''' </summary>
    Private Sub Print留意事項タイトル(ByVal printWidth As Integer,
               ByRef pdList As List(Of c印刷_Cell),
               ByRef RefTop As Integer)

        If RefTop > 2560 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim pc As New c印刷_Cell : pdList.Add(pc)
        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Center
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .Text1 = "介護サービス（入浴サービス、訪問介護等）における医学的観点からの留意事項"
            .top = RefTop
            .width = printWidth
            .height = 40
            .NoFrame = False
        End With

        RefTop = pc.top + pc.height    '新しい行Topを設定


    End Sub

    ''' <summary>
    ''' Consent section: a 200-high frame containing the consent sentence, underlined blank fields
    ''' for the patient and family representative signatures, and a note below them. The page break
    ''' threshold is RefTop over 2400.
    ''' </summary>
    Private Sub Print同意欄(ByVal printWidth As Integer,
               ByRef pdList As List(Of c印刷_Cell),
               ByRef RefTop As Integer)

        If RefTop > 2400 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim pc As New c印刷_Cell : pdList.Add(pc)
        Dim pc2 As c印刷_Cell

        With pc
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .top = RefTop
            .width = printWidth
            .height = 200
            .NoFrame = False
        End With

        ' RefTop moves below the whole 200-high frame, while the text cells are placed inside it.
        RefTop = pc.top + pc.height    '新しい行Topを設定
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.NONE, 1)
        With pc
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .NoFrame = True : .height = 40 : .width = printWidth
            .Text1 = "上記、訪問診療計画の内容について説明受け、居宅での療養を行っていただくことに同意いたします。"
        End With
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)

        With pc
            .top += 40
            .Text1 = "患者氏名"
            .width = 160
        End With
        ' pc2 keeps the "患者氏名" label, so the note can be placed under the signature row.
        pc2 = pc
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .WithUnderLine = 1
            .Text1 = Space(36)
            .width = 640
        End With
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .Text1 = "家族氏名（代表者）"
            .width = 300
        End With
        pc = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc
            .WithUnderLine = 1
            .Text1 = Space(34)
            .width = 600
        End With
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .top += 40
            .Text1 = "※患者ご本人がサインできない場合は、家族氏名欄に記載してください。"
            .width = 300
        End With

    End Sub

    ''' <summary>
    ''' Prints the own business name, postal code, address, TEL and FAX, taken from the business
    ''' cache by the own business key. RefTop is not advanced here; nothing after it in
    ''' PrintKeikakusyo positions cells by RefTop.
    ''' </summary>
    Private Sub Print病院情報(ByVal printWidth As Integer,
               ByRef pdList As List(Of c印刷_Cell),
               ByRef RefTop As Integer)

        If RefTop > 2440 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If
        Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_31)

        Dim pc As New c印刷_Cell : pdList.Add(pc)
        With pc
            .NoFrame = True : .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False : .Text1 = c.GetKobetuMeisyo(31)
            .top = RefTop + 40 : .left = 50 : .width = printWidth : .height = 45
        End With
        Dim pc2 As c印刷_Cell
        pc2 = pc.CellCopy(pc, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "〒" & c.住所_郵便番号 : .width = 200
        End With

        Dim pc3 As c印刷_Cell
        pc3 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc3
            ' The joined address is cut to its first 40 characters with Left, so it stays on one
            ' line.
            .Text1 = Left(c.住所_都道府県 & c.住所_市区町村 & c.住所_その他 & c.住所_その他2, 40)
        End With
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.DOWN, 1)
        With pc2
            .Text1 = "TEL:" & c.TEL : .width = 350
        End With
        pc2 = pc2.CellCopy(pc2, pdList, en.印刷セル_コピー方向.RIGHT, 1)
        With pc2
            .Text1 = "FAX:" & c.FAX
        End With
    End Sub


#End Region

#Region "PrintSub"
    ''' <summary>
    ''' Pages created by the current PrintKeikakusyo run, in order. Each entry is the same list
    ''' object also added to m印刷処理.PrintDataListOfList, and its count gives both page numbers for
    ''' new headers and the footer total.
    ''' </summary>
    Private ThisBlockPdList As List(Of List(Of c印刷_Cell))


#End Region

End Class
