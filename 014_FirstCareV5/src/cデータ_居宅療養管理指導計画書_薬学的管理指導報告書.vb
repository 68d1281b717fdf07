' Holds the fields of a pharmacist's home-care management report, links them to a parent plan
' record through the plan-document interfaces, and lays the report out as print cells, page by
' page. PrintKeikakusyo is the entry point. It wraps each text field into a pair of heading and
' body line arrays and lets m印刷処理.ChangePageList group them into pages. For each page it calls
' PrintHeader, then PrintGyoMidashi where a section group starts, then PrintKeikakusyoBody for the
' rows. LoopCount, called RefTop in the helpers, is the running vertical position passed ByRef
' through these calls, so each helper draws where the previous one stopped. Finished pages go both
' to the module-level m印刷処理.PrintDataListOfList and to a local list, and page footers are added
' only once every page exists.
Imports FCLib

Public Class cデータ_居宅療養管理指導計画書_薬学的管理指導報告書
    Inherits cデータ_基本
    Implements Iデータ_居宅療養管理指導計画書
    Implements Iデータ_計画書系_新規_複写_関連データ有


    ''' <summary>
    ''' SetParamaterTo関連データAt新規作成時 fills these from the parent record, together with 利用者氏名.
    ''' </summary>
    Public FK_利用者 As String
    Public PK_計画基準 As Integer
    Public 対象年月 As String

    Public 作成年月日 As DateTime

    Public 利用者氏名 As String

    ''' <summary>
    ''' 訪問日 goes with 対象年月 to PrintKeikakusyoCalender. 訪問回数 prints as 月 n 回, with four spaces when
    ''' it is empty. 訪問備考 prints as at most eight lines of 34 characters.
    ''' </summary>
    Public 訪問日 As String
    Public 訪問回数 As String
    Public 訪問備考 As String

    Public 傷病名 As String
    Public 経過状況 As String
    Public 服薬状況 As String
    ''' <summary>
    ''' cデータ_居宅療養管理指導計画書_指導記録簿.Set服薬状況Str combines the four medication and storage values into one
    ''' printed block.
    ''' </summary>
    Public 服薬状況_管理者 As String
    Public 保管状況 As String
    Public 保管状況_管理者 As String
    ''' <summary>
    ''' These two print only on the separate last page, through Print処方内容Page.
    ''' </summary>
    Public 栄養薬有無 As String
    Public 処方内容 As String
    Public 訪問時状況 As String
    Public 問題点と対策 As String
    Public 医師への連絡 As String

    ''' <summary>
    ''' Returns a new empty report, so the plan framework can create or copy this related record.
    ''' </summary>
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_居宅療養管理指導計画書_薬学的管理指導報告書()
    End Function
    ''' <summary>
    ''' The cast throws InvalidCastException when ParentData is not a cデータ_居宅療養管理指導計画書_基本. Only the
    ''' key, user and target month are inherited; the report text starts empty.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, cデータ_居宅療養管理指導計画書_基本)
            Me.PK_計画基準 = .PK_計画基準
            Me.FK_利用者 = .FK_利用者
            Me.利用者氏名 = .利用者氏名
            Me.対象年月 = .対象年月
        End With
    End Sub

    ''' <summary>
    ''' The report is keyed by the plan-standard number it shares with its parent record.
    ''' </summary>
    Public ReadOnly Property GetPK_Key As Integer Implements Iデータ_居宅療養管理指導計画書.GetPK_Key
        Get
            Return PK_計画基準
        End Get
    End Property


    Public ReadOnly Property Get作成年月日 As Date Implements Iデータ_居宅療養管理指導計画書.Get作成年月日
        Get
            Return 作成年月日
        End Get
    End Property


    Public ReadOnly Property Get対象年月 As String Implements Iデータ_居宅療養管理指導計画書.Get対象年月
        Get
            Return 対象年月
        End Get
    End Property

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' The parameterless constructor passes a Nothing item list and binds the object to its own
    ''' table.
    ''' </summary>
    Sub New()
        Me.New(Nothing, "T_サービス計画_療養管理_薬剤師_薬学的管理指導報告書")
    End Sub
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("FK_利用者")
        Me.ModifyList("PK_計画基準")
        Me.ModifyList("対象年月")
        Me.ModifyList("作成年月日")
        Me.ModifyList("利用者氏名")
    End Sub


    ''' <summary>
    ''' Builds every page of the report as lists of c印刷_Cell. kd supplies the hospital, doctor and
    ''' user address data. The order is body pages, then the pharmacy name, a forced page break, the
    ''' prescription page, and finally the footers on all pages.
    ''' </summary>
    Public Sub PrintKeikakusyo(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, Is事業所控え As Boolean)
        Dim PrintDataList As New List(Of c印刷_Cell)
        Dim PrintList As New List(Of List(Of m印刷処理.c複数行))
        Dim PrintItem As New List(Of m印刷処理.c複数行)
        Dim PrintCell As New m印刷処理.c複数行

        Dim LoopCount As Integer
        Dim GyoCount As Integer
        Dim PageNo As Integer
        Dim PrintDataListOfList As List(Of List(Of c印刷_Cell))
        Dim PageList As List(Of List(Of List(Of m印刷処理.c複数行)))
        Dim PrintItemList As List(Of List(Of m印刷処理.c複数行))
        Dim LoopEnd As Integer
        Dim PrintDataListMain As List(Of m印刷処理.c複数行)

        Dim PageNoCount As Integer

        PrintItem = New List(Of m印刷処理.c複数行)
        PrintCell = New m印刷処理.c複数行

        ' 傷病名
        ' 経過状況
        ' 服薬状況

        PrintCell.見出し = m印刷処理.MakeSentence("傷病名", 10, vbCrLf, False)
        ' Each section is one c複数行 whose 見出し and 本文 are line arrays used from index 1. Body text
        ' wraps at 36 characters.
        PrintCell.本文 = mBrivariaModule.行指定MakeSentence(Me.傷病名, 36, 5)
        ' A leading vbCr on the first body line marks a section that gets a group heading.
        ' Sections 1, 3, 4, 5 and 6 carry it, so GyoCount runs from 1 to 5, and 経過状況 prints inside
        ' group 1 (処方医からの情報) without a heading row of its own.
        PrintCell.本文(1) = vbCr & PrintCell.本文(1)
        ' Both arrays are resized to 行数, giving them the same upper bound. This matters because
        ' PrintKeikakusyoBody sizes the body frame from the heading array alone.
        ReDim Preserve PrintCell.見出し(PrintCell.行数)
        ReDim Preserve PrintCell.本文(PrintCell.行数)
        PrintItem.Add(PrintCell)
        PrintList.Add(PrintItem)

        PrintItem = New List(Of m印刷処理.c複数行)
        PrintCell = New m印刷処理.c複数行
        PrintCell.見出し = m印刷処理.MakeSentence("症状・治療の経過状況", 6, vbCrLf, False)
        PrintCell.本文 = mBrivariaModule.行指定MakeSentence(Me.経過状況, 36, 3)
        ReDim Preserve PrintCell.見出し(PrintCell.行数)
        ReDim Preserve PrintCell.本文(PrintCell.行数)
        PrintItem.Add(PrintCell)
        PrintList.Add(PrintItem)

        PrintItem = New List(Of m印刷処理.c複数行)
        PrintCell = New m印刷処理.c複数行
        ' This section has no heading. Its body is the combined medication and storage text.
        PrintCell.本文 = mBrivariaModule.行指定MakeSentence(cデータ_居宅療養管理指導計画書_指導記録簿.Set服薬状況Str(Me.服薬状況, Me.服薬状況_管理者, Me.保管状況, Me.保管状況_管理者), 36, 0)
        PrintCell.本文(1) = vbCr & PrintCell.本文(1)
        ReDim Preserve PrintCell.見出し(PrintCell.行数)
        ReDim Preserve PrintCell.本文(PrintCell.行数)
        PrintItem.Add(PrintCell)
        PrintList.Add(PrintItem)

        PrintItem = New List(Of m印刷処理.c複数行)
        PrintCell = New m印刷処理.c複数行
        PrintCell.本文 = mBrivariaModule.行指定MakeSentence(Me.訪問時状況, 36, 3)
        PrintCell.本文(1) = vbCr & PrintCell.本文(1)
        ReDim Preserve PrintCell.見出し(PrintCell.行数)
        ReDim Preserve PrintCell.本文(PrintCell.行数)
        PrintItem.Add(PrintCell)
        PrintList.Add(PrintItem)

        PrintItem = New List(Of m印刷処理.c複数行)
        PrintCell = New m印刷処理.c複数行
        PrintCell.本文 = mBrivariaModule.行指定MakeSentence(Me.問題点と対策, 36, 3)
        PrintCell.本文(1) = vbCr & PrintCell.本文(1)
        ReDim Preserve PrintCell.見出し(PrintCell.行数)
        ReDim Preserve PrintCell.本文(PrintCell.行数)
        PrintItem.Add(PrintCell)
        PrintList.Add(PrintItem)

        PrintItem = New List(Of m印刷処理.c複数行)
        PrintCell = New m印刷処理.c複数行
        PrintCell.見出し = m印刷処理.MakeSentence("医師への連絡", 10, vbCrLf, False)
        PrintCell.本文 = mBrivariaModule.行指定MakeSentence(Me.医師への連絡, 36, 3)
        PrintCell.本文(1) = vbCr & PrintCell.本文(1)
        ReDim Preserve PrintCell.見出し(PrintCell.行数)
        ReDim Preserve PrintCell.本文(PrintCell.行数)
        PrintItem.Add(PrintCell)
        PrintList.Add(PrintItem)

        LoopEnd = 0
        LoopCount = 0


        ' Groups the six sections into pages; each page is a list of sections.
        PageList = m印刷処理.ChangePageList(PrintList, 40, 80, True)
        PrintDataListOfList = New List(Of List(Of c印刷_Cell))

        GyoCount = 1
        PageNo = 0
        ' 印刷内容の改ページ処理
        For Each PrintItemList In PageList
            PageNo = PageNo + 1
            ' Closes the previous page and starts a new cell list. The same List object goes into
            ' both collections, so cells added later, such as footers, appear in both.
            If PageNo <> 1 Then
                LoopCount = 150
                m印刷処理.PrintDataListOfList.Add(PrintDataList)
                PrintDataListOfList.Add(PrintDataList)
                PrintDataList = New List(Of c印刷_Cell)
            End If

            ' PrintHeader always resets LoopCount. On page 1 it points below the visit calendar
            ' frame; on later pages it points below the title and date.
            PrintHeader(kd, printWidth, PrintDataList, LoopCount, PageNo, Is事業所控え)

            LoopEnd = 0
            For Each PrintDataListMain In PrintItemList
                LoopEnd = LoopEnd + 1
                ' Only the first body line of a section is checked, so GyoCount advances once per
                ' marked section.
                If InStr(PrintDataListMain(0).本文(1), vbCr) > 0 Then
                    ' 本文の１行目に見出しがあるタイプはここで見出しを出力
                    PrintGyoMidashi(GyoCount, printWidth, PrintDataList, LoopCount)
                    GyoCount = GyoCount + 1
                End If
                PrintKeikakusyoBody(PageNo, PrintDataList, LoopCount, PrintDataListMain, LoopEnd, printWidth)

            Next
        Next

        ' Past 2300 the pharmacy name moves to a new page. That page's number is the page count so
        ' far plus one.
        If LoopCount > 2300 Then
            m印刷処理.PrintDataListOfList.Add(PrintDataList)
            PrintDataListOfList.Add(PrintDataList)
            PrintDataList = New List(Of c印刷_Cell)
            PrintHeader(kd, printWidth, PrintDataList, LoopCount, PrintDataListOfList.Count + 1, Is事業所控え)
        End If

        ' The pharmacy name prints at the current LoopCount, which is passed ByRef.
        cデータ_居宅療養管理指導計画書_指導記録簿.Print作成薬局名(kd, printWidth, PrintDataList, LoopCount)


        ' 備考出力用に改ページ挿入
        m印刷処理.PrintDataListOfList.Add(PrintDataList)
        PrintDataListOfList.Add(PrintDataList)
        PrintDataList = New List(Of c印刷_Cell)
        PrintHeader(kd, printWidth, PrintDataList, LoopCount, PrintDataListOfList.Count + 1, Is事業所控え)

        ' 処方内容
        cデータ_居宅療養管理指導計画書_薬学的管理指導計画書.Print処方内容Page(printWidth, PrintDataList, LoopCount, 処方内容, 栄養薬有無)

        ' Closes the last page. Footers must come after this step because MaxNo has to be the
        ' final page count; for example, three pages get 1 / 3, 2 / 3 and 3 / 3.
        m印刷処理.PrintDataListOfList.Add(PrintDataList)
        PrintDataListOfList.Add(PrintDataList)
        For PageNoCount = 0 To PrintDataListOfList.Count - 1
            PrintFooter(kd, printWidth, PrintDataListOfList(PageNoCount), PageNoCount + 1, PrintDataListOfList.Count)

        Next

    End Sub

    ''' <summary>
    ''' Draws the page head into pdList and sets RefTop, passed ByRef, to where section rows may
    ''' start. Page 1 gets the addressee block, the user block, the visit calendar and the notes.
    ''' Every page gets the title and the creation date.
    ''' </summary>
    Private Sub PrintHeader(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, PageNo As Integer, Is事業所控 As Boolean)
        Dim pd As c印刷_Cell
        Dim pdFuri As c印刷_Cell
        Dim GyoStr() As String
        Dim Birth As String
        Dim 期数 As String
        Dim Riyosya As cCashRiyosya
        Dim i As Integer


        ' On page 1 the addressee lines step down 50 each from top 80: postal code, two address
        ' lines, hospital name, then doctor.
        If PageNo = 1 Then
            ' First Pageのみ処理
            Call mBrivariaModule.Print三つ折り線ガイド(printWidth, pdList)

            ' 住所系（郵便番号、FAX&TEL、届け先）
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .NoFrame = True
                If kd.病院住所_郵便番号 <> "" Then
                    .Text1 = "〒" & kd.病院住所_郵便番号
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .width = printWidth
                .left = 20
                .top = 80
                .height = 50
            End With

            GyoStr = m印刷処理.MakeSentence(kd.病院住所_都道府県 & kd.病院住所_市区町村 & kd.病院住所_その他, 19, vbCrLf, False)
            ReDim Preserve GyoStr(2)
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .FontBold = False

                .top = .top + 50
                .Text1 = GyoStr(1)
            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pd
                .top = .top + 50
                .Text1 = GyoStr(2)
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .FontBold = False

                .top = .top + 50
                .Text1 = kd.病院名
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pd
                .top = .top + 50
                If kd.主治医師名 <> "" Then
                    .Text1 = "　　　" & kd.主治医師名 & " 様"
                End If
            End With
            ' With five 50-high lines from 80, the doctor line sits at 280, so the title starts at
            ' 280 + 50 + 60 = 390.
            RefTop = pd.top + pd.height + 60

        Else
            ' Later pages start the title at 50.
            RefTop = 50
        End If


        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = False
            .NoFrame = True
            .Text1 = "居宅療養管理報告書"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央上
            .width = printWidth
            .left = 0
            .top = RefTop
            .height = 50
        End With


        ' 作成日
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
        With pd
            .Fontsize = 9
            ' An unset date prints empty era fields to be filled in by hand.
            If FCLib.mAdo.isNullDate(Me.作成年月日) Then
                .Text1 = "作成年月日" & "　　　年　　月　　日"
            Else
                .Text1 = "作成年月日" & "　" & FCLib.fc.d日付関係.和暦YMD(Me.作成年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右上
            .height = 40
        End With
        ' 枠線用
        RefTop = pd.top + pd.height + 50

        If PageNo = 1 Then
            ' First Pageのみ処理
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
            ' A framed box, 50 wide and 150 high, holds the vertical label 氏/名 as two cells 75
            ' high each.
            With pd
                .top = .top + 20
                .NoFrame = False
                .height = 150
                .width = 50

            End With
            pdFuri = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pdFuri
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央上
                .height = 75
                .Text1 = "氏"
            End With


            pdFuri = pdFuri.CellCopy(pdFuri, pdList, en.印刷セル_コピー方向.Down, 1)
            With pdFuri
                .Text1 = "名"
            End With


            ' The birth row is copied down from the 名 cell, so it begins under the 150-high label
            ' box.
            pdFuri = pdFuri.CellCopy(pdFuri, pdList, en.印刷セル_コピー方向.Down, 1)
            With pdFuri
                .height = 50
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .NoFrame = False
                .Text1 = "生年月日"
                .width = 200
            End With

            '生年月日
            Riyosya = mCashManager.Get利用者情報(kd.FK_利用者)

            ' This placeholder stays when the birth date is unset. The age is computed as of
            ' 作成年月日, not the current date.
            Birth = "　　　年　月　日 （　）歳"
            If FCLib.mAdo.isNullDate(Riyosya.birth) = False Then
                Birth = FCLib.fc.d日付関係.和暦YMD(Riyosya.birth, False) + String.Format("（ {0} ）歳", FCLib.fc.d日付関係.年齢(Riyosya.birth, Me.作成年月日))
            End If



            pdFuri = pdFuri.CellCopy(pdFuri, pdList, en.印刷セル_コピー方向.Right, 1)
            With pdFuri
                .Text1 = Birth
                .width = 450
            End With

            pdFuri = pdFuri.CellCopy(pdFuri, pdList, en.印刷セル_コピー方向.Right, 1)
            With pdFuri
                .Text1 = "性別"
                .width = 100
            End With

            pdFuri = pdFuri.CellCopy(pdFuri, pdList, en.印刷セル_コピー方向.Right, 1)
            With pdFuri
                .Text1 = Riyosya.seibetu
                ' Ends the gender cell at the middle of the page.
                .width = printWidth / 2 - .left
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Right, 1)
            With pd
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .height = 50
                .width = (printWidth / 2) - 50
                ' Personal data in this block goes through ConvertSecretString under the ini
                ' option PrintOption個人情報印刷抑止_計画書_アセスメント等.
                .Text1 = "(フリガナ)  " & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Riyosya.KanaSei & " " & Riyosya.KanaMei, 0)
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)

            With pd
                .Fontsize = 14
                .height = 100
                .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0)
            End With

            ' 住所
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Right, 1)
            With pd
                .Fontsize = 9
                ' The address block is copied to the right of the 100-high name cell, then raised
                ' 50 so its top lines up with the furigana row.
                .top = .top - 50
                .NoFrame = False
                .height = 150
                .width = 50

            End With
            pdFuri = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pdFuri
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央上
                .height = 75
                .Text1 = "住"
            End With

            pdFuri = pdFuri.CellCopy(pdFuri, pdList, en.印刷セル_コピー方向.Down, 1)
            With pdFuri
                .Text1 = "所"
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Right, 1)
            With pd
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .height = 50
                .width = (printWidth / 2) - 50

                .Text1 = "〒" & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.利用者住所_郵便番号, 0)
            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
            With pd
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .height = 100
            End With

            GyoStr = m印刷処理.MakeSentence(kd.利用者住所_都道府県 & kd.利用者住所_市区町村 & kd.利用者住所_その他 & kd.利用者住所_その他2, 20, vbCrLf, False)

            ' Pads or truncates the address to three 20-character lines, for Text1 to Text3.
            ReDim Preserve GyoStr(3)
            pdFuri = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pdFuri
                .NoFrame = True
                .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, GyoStr(1), 0)
                .Text2 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, GyoStr(2), 0)
                .Text3 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, GyoStr(3), 0)
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
            With pd

                ' Moved 50 left and widened 50, so the phone row also spans the address label
                ' column.
                .left = .left - 50
                .Text1 = "電話番号  " & m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.利用者TEL, 0)
                .width = .width + 50
                .height = 50
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
            With pd
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央上
                .left = 0
                .height = 5
                .width = printWidth
            End With

            ' 訪問日
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)

            With pd
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .Text1 = "訪問日"
                .height = 50
            End With
            ' The calendar for 対象年月 is drawn directly under the 訪問日 label. The 700 by 500 frame
            ' below encloses it.
            cデータ_居宅療養管理指導計画書_薬学的管理指導計画書.PrintKeikakusyoCalender(pdList, pd.top + pd.height, printWidth, Me.対象年月, Me.訪問日)


            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
            With pd
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .Text1 = ""
                .height = 500

                .width = 700
            End With

            ' On page 1 the section rows start under this frame.
            RefTop = pd.top + pd.height

            '訪問回数
            If Me.訪問回数 = "" Then
                期数 = Space(4)
            Else
                期数 = Me.訪問回数
            End If
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Right, 1)
            With pd
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央上
                .Text1 = String.Format("月 {0} 回", 期数)
                .height = 50
                ' Fills the rest of the row to the right of the 700-wide frame.
                .width = printWidth - .width
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
            ' 450 is the 特記事項 title row plus eight note lines, each 50 high.
            pd.height = 450

            ' 訪問備考
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
            With pd
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .Text1 = "特記事項"
                .height = 50
            End With
            GyoStr = m印刷処理.MakeSentence(Me.訪問備考, 34, vbCrLf, False)
            ' Fixed at eight lines: shorter notes print blank lines, and longer notes are cut off.
            ReDim Preserve GyoStr(8)
            For i = 1 To UBound(GyoStr)

                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Down, 1)
                With pd
                    .NoFrame = True
                    .Text1 = GyoStr(i)
                End With
            Next

        End If


    End Sub

    ''' <summary>
    ''' Draws one section as a framed heading column 420 wide and a framed body column reaching the
    ''' page edge. Both have the same height, and RefTop then moves below them.
    ''' </summary>
    Private Sub PrintKeikakusyoBody(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim PageIkou As Integer = 35
        Dim GyomaxCount As Integer = 0

        Dim pd As c印刷_Cell
        Dim pdNaiyo As c印刷_Cell
        Dim StrData() As String
        Dim 行Top As Integer = RefTop

        Dim iCount As Integer

        StrData = StrList(0).見出し

        ' Makes sure index 1 exists when the array is empty or holds only index 0.
        If StrData.Length <= 1 Then
            ReDim Preserve StrData(1)
        End If
        ' The line pitch is 35, or 10 when the first heading line contains a CR.
        If InStr(StrData(1), vbCr) > 0 Then
            PageIkou = 10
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
            ' The height comes from the heading line count. For example, upper bound 5 at pitch 35
            ' gives 5 * 35 + 10 = 185.
            .height = ((StrData.Length - 1) * PageIkou) + 10
            .width = 420
        End With

        RefTop = pd.top + pd.height

        pdNaiyo = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)

        With pdNaiyo
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = StrData(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .top = .top + 10
            .left = .left + 1
            .height = PageIkou
        End With

        ' The remaining heading lines stack downward, one cell per index.
        For iCount = 2 To StrData.Length - 1

            pdNaiyo = pdNaiyo.CellCopy(pdNaiyo, pdList, en.印刷セル_コピー方向.Down, 1)

            pdNaiyo.Text1 = StrData(iCount)

        Next

        StrData = StrList(0).本文

        If StrData.Length <= 1 Then
            ReDim Preserve StrData(1)
        End If

        ' The body frame is copied to the right of the heading frame, keeping its height, and
        ' stretched to printWidth.
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Right, 1)
        With pd
            .NoFrame = False

            .width = printWidth - .left
            .BackColor = Drawing.Color.White

        End With

        pdNaiyo = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Yoko, 1)
        With pdNaiyo
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True

            .Text1 = StrData(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            ' Body lines start 5 below the frame top; heading lines start 10 below.
            .top = .top + 5
            .height = PageIkou
        End With

        For iCount = 2 To StrData.Length - 1

            pdNaiyo = pdNaiyo.CellCopy(pdNaiyo, pdList, en.印刷セル_コピー方向.Down, 1)

            pdNaiyo.Text1 = StrData(iCount)

        Next

    End Sub

    ''' <summary>
    ''' Adds a right-aligned footer with the user's name and page n / MaxNo, placed 150 above the
    ''' bottom of the printable area.
    ''' </summary>
    Private Sub PrintFooter(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer, MaxNo As Integer)

        Dim pdFooter As New c印刷_Cell

        pdList.Add(pdFooter)
        With pdFooter
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.右上

            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0) & String.Format(" 様  {0} / {1}", PageNo, MaxNo)

            .top = m印刷処理.PrintableSize.Top + m印刷処理.PrintableSize.Height - 150

            .width = printWidth

            .left = 0
            .height = 40
        End With
    End Sub

    ''' <summary>
    ''' Draws a 5-high spacer at RefTop. For MidashiInt 1 to 4 it adds a bold group title 50 high
    ''' below it; 5 gets only the spacer, and higher values get a blank bold row. RefTop ends below
    ''' the last cell, for example moving from 1000 to 1055 when a title is drawn.
    ''' </summary>
    Private Sub PrintGyoMidashi(MidashiInt As Integer, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)

        Dim pdMidashi As New c印刷_Cell

        pdList.Add(pdMidashi)
        With pdMidashi
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False

            .top = RefTop
            .width = printWidth
            .left = 0
            .height = 5
        End With


        If MidashiInt <> 5 Then

            pdMidashi = pdMidashi.CellCopy(pdMidashi, pdList, en.印刷セル_コピー方向.Down, 1)
            With pdMidashi
                .FontBold = True

                Select Case MidashiInt
                    Case 1
                        .Text1 = "処方医からの情報"
                    Case 2
                        .Text1 = "服薬状況・保管に関する情報"
                    Case 3
                        .Text1 = "訪問時の状況・状態"
                    Case 4
                        .Text1 = "薬剤から考えられる問題点と対策（副作用・相互作用・その他）"

                End Select


                .height = 50
            End With

        End If
        RefTop = pdMidashi.top + pdMidashi.height

    End Sub

End Class
