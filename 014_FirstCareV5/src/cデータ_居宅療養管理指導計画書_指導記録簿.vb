Imports FCLib

''' <summary>
''' The pharmacist's guidance record (管理指導記録簿) of a home medical management plan: the prescriber's
''' information, the medication and storage state, the patient's state and the guidance given. Its
''' medication-state text and pharmacy name block are shared with the plan and report prints.
''' </summary>
Public Class cデータ_居宅療養管理指導計画書_指導記録簿
    Inherits cデータ_基本
    Implements Iデータ_居宅療養管理指導計画書
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public Const TBL_NAME As String = "T_サービス計画_療養管理_薬剤師_管理指導記録簿"

    Public FK_利用者 As String
    Public PK_計画基準 As Integer
    Public 対象年月 As String

    Public 作成年月日 As DateTime

    Public 利用者氏名 As String

    Public 傷病名 As String
    Public 処方内容 As String
    Public 体質_副作用歴 As String
    Public 服薬状況 As String
    Public 服薬状況_管理者 As String
    Public 保管状況 As String
    Public 保管状況_管理者 As String
    Public 併用薬 As String
    Public 相談事項 As String
    Public 既往歴及び家族歴 As String
    Public 指導上の注意 As String
    Public 調剤上の注意 As String
    Public その他 As String

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_居宅療養管理指導計画書_指導記録簿()
    End Function

    ''' <summary>
    ''' A new record takes its key, user, name and target month from the parent plan.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, cデータ_居宅療養管理指導計画書_基本)
            Me.PK_計画基準 = .PK_計画基準
            Me.FK_利用者 = .FK_利用者
            Me.利用者氏名 = .利用者氏名
            Me.対象年月 = .対象年月
        End With
    End Sub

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

    Sub New()
        Me.New(Nothing, TBL_NAME)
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
    ''' The medication and storage state as two lines, each with its manager when one is given, e.g.
    ''' "服薬状況：良好（管理者：本人）".
    ''' </summary>
    Public Shared Function Set服薬状況Str(服薬状況 As String, 服薬状況_管理者 As String, 保管状況 As String, 保管状況_管理者 As String) As String
        Dim s As String = "服薬状況：" & 服薬状況
        If 服薬状況_管理者 <> "" Then s &= "（管理者：" & 服薬状況_管理者 & "）"
        s &= vbCrLf & "保管状況：" & 保管状況
        If 保管状況_管理者 <> "" Then s &= "（管理者：" & 保管状況_管理者 & "）"
        Return s
    End Function

    ''' <summary>
    ''' The pharmacy block (name, address, telephone and pharmacist) from RefTop down; RefTop ends below it.
    ''' </summary>
    Public Shared Sub Print作成薬局名(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim lines As New List(Of String)
        lines.Add("薬局名：" & kd.自社_事業所名称)
        Dim zip As String = If(kd.自社住所_郵便番号 <> "", "〒" & kd.自社住所_郵便番号 & " ", "")
        lines.Add("所在地：" & zip & kd.自社住所_都道府県 & kd.自社住所_市区町村 & kd.自社住所_その他 & kd.自社住所_その他2)
        lines.Add("TEL：" & kd.自社_TEL & "　FAX：" & kd.自社_FAX)
        lines.Add("薬剤師：" & kd.自社_担当者)

        Dim top As Integer = RefTop + 30
        For Each s As String In lines
            Dim pd As New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .Text1 = s
                .left = printWidth \ 2
                .width = printWidth - printWidth \ 2
                .top = top
                .height = 40
            End With
            top += 40
        Next
        RefTop = top
    End Sub

    ''' <summary>
    ''' Builds the record's pages into m印刷処理.PrintDataListOfList: a header, one framed row per item
    ''' (heading on the left, text on the right), the pharmacy block and a numbered footer on every page.
    ''' </summary>
    Public Sub PrintKeikakusyo(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer)
        Dim items As New List(Of KeyValuePair(Of String, String)) From {
            New KeyValuePair(Of String, String)("傷病名", 傷病名),
            New KeyValuePair(Of String, String)("処方内容", 処方内容),
            New KeyValuePair(Of String, String)("既往歴及び家族歴", 既往歴及び家族歴),
            New KeyValuePair(Of String, String)("体質・副作用歴", 体質_副作用歴),
            New KeyValuePair(Of String, String)("服薬状況・保管状況", Set服薬状況Str(服薬状況, 服薬状況_管理者, 保管状況, 保管状況_管理者)),
            New KeyValuePair(Of String, String)("併用薬", 併用薬),
            New KeyValuePair(Of String, String)("相談事項", 相談事項),
            New KeyValuePair(Of String, String)("指導上の注意", 指導上の注意),
            New KeyValuePair(Of String, String)("調剤上の注意", 調剤上の注意),
            New KeyValuePair(Of String, String)("その他", その他)}

        Const 行高 As Integer = 35
        Dim 最下端 As Integer = m印刷処理.PrintableSize.Top + m印刷処理.PrintableSize.Height - 250
        Dim pages As New List(Of List(Of c印刷_Cell))
        Dim pdList As New List(Of c印刷_Cell)
        Dim RefTop As Integer = 0
        PrintHeader(kd, printWidth, pdList, RefTop)

        For Each item In items
            Dim body() As String = m印刷処理.MakeSentence(If(item.Value, ""), 36, vbCrLf, False)
            Dim rows As Integer = Math.Max(1, body.Length - 1)
            ' A row that does not fit goes to a new page (a row longer than a page is printed as it is).
            If RefTop + rows * 行高 + 10 > 最下端 AndAlso pdList.Count > 0 Then
                pages.Add(pdList)
                pdList = New List(Of c印刷_Cell)
                RefTop = 0
                PrintHeader(kd, printWidth, pdList, RefTop)
            End If
            PrintRow(item.Key, body, rows, 行高, printWidth, pdList, RefTop)
        Next

        If RefTop > 最下端 - 200 Then
            pages.Add(pdList)
            pdList = New List(Of c印刷_Cell)
            RefTop = 0
            PrintHeader(kd, printWidth, pdList, RefTop)
        End If
        Print作成薬局名(kd, printWidth, pdList, RefTop)
        pages.Add(pdList)

        For i As Integer = 0 To pages.Count - 1
            PrintFooter(kd, printWidth, pages(i), i + 1, pages.Count)
            m印刷処理.PrintDataListOfList.Add(pages(i))
        Next
    End Sub

    Private Sub PrintHeader(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim pd As New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = True
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央上
            .Text1 = "居宅療養管理指導　管理指導記録簿"
            .left = 0
            .width = printWidth
            .top = RefTop
            .height = 70
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0) & " 様"
            .left = 0
            .width = printWidth \ 2
            .top = RefTop + 80
            .height = 45
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Right, 1)
        With pd
            .TextAlignH = en.印刷セル_テキスト印刷位置.右上
            .Text1 = "記録日：" & If(FCLib.mAdo.isNullDate(作成年月日), "", FCLib.fc.d日付関係.和暦YMD(作成年月日, False))
        End With

        RefTop = RefTop + 140
    End Sub

    ''' <summary>
    ''' One framed row: the heading cell (420 wide) and the text cell to its right, one line per 行高.
    ''' </summary>
    Private Shared Sub PrintRow(heading As String, body() As String, rows As Integer, 行高 As Integer, printWidth As Integer, pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim pd As New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左上
            .Text1 = heading
            .left = 0
            .width = 420
            .top = RefTop
            .height = rows * 行高 + 10
        End With

        Dim frame As c印刷_Cell = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.Right, 1)
        With frame
            .FontBold = False
            .Text1 = ""
            .width = printWidth - .left
        End With

        Dim top As Integer = RefTop + 5
        For i As Integer = 1 To body.Length - 1
            Dim line As New c印刷_Cell
            pdList.Add(line)
            With line
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .TextAlignH = en.印刷セル_テキスト印刷位置.左上
                .Text1 = body(i)
                .left = frame.left + 5
                .width = frame.width - 10
                .top = top
                .height = 行高
            End With
            top += 行高
        Next
        RefTop = RefTop + rows * 行高 + 10
    End Sub

    Private Sub PrintFooter(kd As cデータ_居宅療養管理指導計画書_基本, printWidth As Integer, pdList As List(Of c印刷_Cell), PageNo As Integer, MaxNo As Integer)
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

End Class
