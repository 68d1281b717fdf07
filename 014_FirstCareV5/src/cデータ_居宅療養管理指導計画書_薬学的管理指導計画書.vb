' Holds one pharmaceutical management guidance plan for a home-care user and lays it out as print
' cells. The fields are taken from a parent plan when a new plan is made, and are exposed through
' the plan interfaces; the base-class constructor ties the object to its table. PrintKeikakusyo
' drives printing: it wraps the text sections, lets ChangePageList split them over pages, and for
' each page calls PrintHeader, then PrintGyoMidashi and PrintKeikakusyoBody for each section. The
' pharmacy name and the signature block close the body, and a separate prescription page follows.
' PrintFooter runs last over every page, so each page shows its number out of the total, while
' RefTop is passed by reference as the running vertical position.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.fc.d日付関係
Public Class cデータ_居宅療養管理指導計画書_薬学的管理指導計画書
  Inherits cデータ_基本
  Implements Iデータ_居宅療養管理指導計画書
  Implements Iデータ_計画書系_新規_複写_関連データ有
  ' The text positions the print cells take (the printer reads the names: 中央, 左, 右; 均等 is read as middle).
  Private Const fcCOLUMN_SET_TXT_ALN_CENTER As FCLib.en.印刷セル_テキスト印刷位置 = FCLib.en.印刷セル_テキスト印刷位置.中央
  Private Const fcCOLUMN_SET_TXT_ALN_LEFT As FCLib.en.印刷セル_テキスト印刷位置 = FCLib.en.印刷セル_テキスト印刷位置.左
  Private Const fcCOLUMN_SET_TXT_ALN_RIGHT As FCLib.en.印刷セル_テキスト印刷位置 = FCLib.en.印刷セル_テキスト印刷位置.右
  Private Const fcCOLUMN_SET_TXT_ALN_JUSTIFY As FCLib.en.印刷セル_テキスト印刷位置 = FCLib.en.印刷セル_テキスト印刷位置.均等
  ''' <summary>
  ''' Key and header fields; SetParamaterTo関連データAt新規作成時 fills PK_計画基準, FK_利用者, 利用者氏名 and 対象年月 from
  ''' the parent plan, and the rest are filled separately.
  ''' </summary>
  Public FK_利用者 As String
  Public PK_計画基準 As Integer
  ''' <summary>
  ''' Read as yyyyMM by PrintKeikakusyoCalender: the first four characters give the year and the
  ''' next two the month.
  ''' </summary>
  Public 対象年月 As String
  Public 作成年月日 As Date
  Public 利用者氏名 As String
  ''' <summary>
  ''' Slash-separated marks, one per calendar grid cell rather than one per day of the month;
  ''' PrintKeikakusyoCalender matches element i to grid cell i.
  ''' </summary>
  Public 訪問日 As String
  ''' <summary>
  ''' When empty, it prints as four spaces inside "月 {0} 回", which leaves a gap to fill in by hand.
  ''' </summary>
  Public 訪問回数 As String
  Public 訪問備考 As String

  Public 傷病名 As String
  Public 経過状況 As String
  Public 服薬状況 As String
  Public 服薬状況_管理者 As String
  Public 保管状況 As String
  Public 保管状況_管理者 As String
  ''' <summary>
  ''' Only the exact values "有" and "無" tick a box on the prescription page; any other value prints
  ''' both boxes empty.
  ''' </summary>
  Public 栄養薬有無 As String
  Public 処方内容 As String
  Public 問題点と対策 As String

  ''' <summary>
  ''' Returns a fresh object built by the parameterless constructor, so it is bound to the same
  ''' table name as this one.
  ''' </summary>
  Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
    Return New cデータ_居宅療養管理指導計画書_薬学的管理指導計画書

  End Function
  ''' <summary>
  ''' CType throws InvalidCastException unless ParentData is a cデータ_居宅療養管理指導計画書_基本, so the caller
  ''' must pass the parent plan record.
  ''' </summary>
  Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
    With CType(ParentData, cデータ_居宅療養管理指導計画書_基本)
      Me.PK_計画基準 = .PK_計画基準
      Me.FK_利用者 = .FK_利用者
      Me.利用者氏名 = .利用者氏名
      Me.対象年月 = .対象年月
    End With
  End Sub

  Public ReadOnly Property GetPK_Key As Integer Implements Iデータ_居宅療養管理指導計画書.GetPK_Key
    Get
      Return Me.PK_計画基準
    End Get
  End Property
  Public ReadOnly Property Get作成年月日 As Date Implements Iデータ_居宅療養管理指導計画書.Get作成年月日
    Get
      Return Me.作成年月日
    End Get
  End Property
  Public ReadOnly Property Get対象年月 As String Implements Iデータ_居宅療養管理指導計画書.Get対象年月
    Get
      Return Me.対象年月
    End Get
  End Property


  ''' <summary>
  ''' Returns the runtime type, so a derived class reports its own type rather than this one.
  ''' </summary>
  Public Overrides Function GetDataClassType() As Type
    Return Me.GetType()
  End Function

  ''' <summary>
  ''' Chains to the full constructor with no item list and this plan's table name.
  ''' </summary>
  Sub New()

    Call Me.New(Nothing, "T_サービス計画_療養管理_薬剤師_薬学的管理指導計画書")
  End Sub

  Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
    MyBase.New(itemList, tblName)
    '継承先クラスにて、Itemの追加・削除する場合は、以下ModifyListコマンド使って処理してください。
    Call ModifyList("FK_利用者")
    ' Only these five key and header fields go through ModifyList here; the text fields from 傷病名
    ' down do not.
    Call ModifyList("PK_計画基準")
    Call ModifyList("対象年月")
    Call ModifyList("作成年月日")
    Call ModifyList("利用者氏名")


  End Sub

#Region "印刷関連"
  ''' <summary>
  ''' Builds every page in order: the body pages, the page with the pharmacy name and signature,
  ''' then a prescription page. Each finished page is added to PrintDataListOfList and also to
  ''' allDataList; footers need allDataList, because the total page count is known only at the end.
  ''' </summary>
  Public Sub PrintKeikakusyo(ByVal kd As cデータ_居宅療養管理指導計画書_基本, ByVal printWidth As Integer, ByVal Is事業所控え As Boolean)
    Dim pdList As New List(Of c印刷_Cell)
    Dim slo As New List(Of List(Of c複数行))
    Dim sl As List(Of c複数行)

    Dim ss As New c複数行
    Dim GyoKaisu As Integer 'PageNo
    Dim RefTop As Integer
    Dim AryCount As Integer '配列数（偶数）
    Dim GyoNo As Integer
    Dim ary(0) As Integer
    Dim midashi As Integer
    GyoNo = 0

    GyoKaisu = 0
    midashi = 0

    ' Each section is a list holding one c複数行, whose 見出し and 本文 arrays are read from index 1 by
    ' PrintKeikakusyoBody.
    sl = New List(Of c複数行)
    ss = New c複数行

    ss.見出し = MakeSentence("傷病名", 10, vbCrLf, False)
    ss.本文 = 行指定MakeSentence(Me.傷病名, 36, 5)
    ' A leading vbCr in the first body line marks a section that gets a bold sub-heading; the loop
    ' below tests for it.
    ss.本文(1) = vbCr & ss.本文(1)
    ' Resizes both arrays to the same bound. PrintKeikakusyoBody sizes the frame from the heading
    ' array alone, so the frame then grows with the body lines. Where no heading was set, this
    ' creates an array of empty entries.
    ReDim Preserve ss.見出し(ss.行数)
    ReDim Preserve ss.本文(ss.行数)
    sl.Add(ss)
    slo.Add(sl)

    ' This section has no vbCr marker, so it prints under the same sub-heading as 傷病名.
    sl = New List(Of c複数行)
    ss = New c複数行
    ss.見出し = MakeSentence("症状・治療の経過状況", 10, vbCrLf, False)
    ss.本文 = 行指定MakeSentence(Me.経過状況, 36, 5)
    ReDim Preserve ss.見出し(ss.行数)
    ReDim Preserve ss.本文(ss.行数)
    sl.Add(ss)
    slo.Add(sl)


    sl = New List(Of c複数行)
    ss = New c複数行
    ' Combines the four medication-taking and storage fields into one text through the guidance
    ' record class. No heading is set, and the body is marked for a sub-heading.
    ss.本文 = 行指定MakeSentence(cデータ_居宅療養管理指導計画書_指導記録簿.Set服薬状況Str(Me.服薬状況, Me.服薬状況_管理者, Me.保管状況, Me.保管状況_管理者), 36, 0)
    ss.本文(1) = vbCr & ss.本文(1)
    ReDim Preserve ss.見出し(ss.行数)
    ReDim Preserve ss.本文(ss.行数)
    sl.Add(ss)
    slo.Add(sl)

    sl = New List(Of c複数行)
    ss = New c複数行
    ' Problems and measures; the marker gives it the third sub-heading.
    ss.本文 = 行指定MakeSentence(Me.問題点と対策, 36, 7)
    ss.本文(1) = vbCr & ss.本文(1)
    ReDim Preserve ss.見出し(ss.行数)
    ReDim Preserve ss.本文(ss.行数)
    sl.Add(ss)
    slo.Add(sl)

    GyoNo = 0
    midashi = 0
    AryCount = 0
    ' Splits the four sections into pages; each element of the result is one page's list of
    ' sections.
    Dim ChangeListList = ChangePageList(slo, 45, 80, True)

    Dim allDataList As New List(Of List(Of c印刷_Cell))
    Dim midashiIndex As Integer = 1
    Dim ListOfListCount As Integer = 0
    For Each slListList In ChangeListList
      ListOfListCount += 1
      ' Every page after the first closes the current cell list and starts a new one before its
      ' header is drawn.
      If ListOfListCount <> 1 Then
        RefTop = 150  '新規ページ
        midashi = midashi + 1
        PrintDataListOfList.Add(pdList)
        allDataList.Add(pdList)
        pdList = New List(Of c印刷_Cell)
      End If
      ' PrintHeader recomputes RefTop below the date line, and on page 1 it also moves RefTop
      ' below the basic-information area. The value set just above is therefore replaced.
      Call PrintHeader(kd, printWidth, pdList, RefTop, ListOfListCount, Is事業所控え)
      GyoNo = 0
      For Each sl In slListList
        GyoNo += 1
        ' Sub-headings are numbered in the order marked sections appear: the 傷病名 section gets 1,
        ' the medication section 2 and the problems section 3, even across pages.
        If InStr(sl(0).本文(1), vbCr, CompareMethod.Binary) > 0 Then
          PrintGyoMidashi(midashiIndex, printWidth, pdList, RefTop)
          midashiIndex += 1
        End If
        PrintKeikakusyoBody(ListOfListCount, pdList, RefTop, sl, GyoNo, printWidth)
      Next
    Next
    ' If the body has run past 2300, the pharmacy name and signature block start on a fresh page
    ' with its own header.
    If RefTop > 2300 Then
      PrintDataListOfList.Add(pdList)
      allDataList.Add(pdList)
      pdList = New List(Of c印刷_Cell)
      PrintHeader(kd, printWidth, pdList, RefTop, allDataList.Count + 1, Is事業所控え)
    End If
    cデータ_居宅療養管理指導計画書_指導記録簿.Print作成薬局名(kd, printWidth, pdList, RefTop)
    Me.Print署名欄(pdList, RefTop, printWidth)
    PrintDataListOfList.Add(pdList)
    allDataList.Add(pdList)
    pdList = New List(Of c印刷_Cell)
    ' The prescription page uses page number allDataList.Count + 1. That is at least 2, so its
    ' header never repeats the basic-information area.
    PrintHeader(kd, printWidth, pdList, RefTop, allDataList.Count + 1, Is事業所控え)
    Me.Print処方内容Page(printWidth, pdList, RefTop, Me.処方内容, Me.栄養薬有無)
    PrintDataListOfList.Add(pdList)
    allDataList.Add(pdList)
    ' Footers are added only after every page exists, so each gets i + 1 out of allDataList.Count,
    ' e.g. "2 / 3".
    For i As Integer = 0 To allDataList.Count - 1
      PrintFooter(kd, printWidth, allDataList(i), i + 1, allDataList.Count)
    Next


  End Sub

  ''' <summary>
  ''' Draws the copy label, the title and the creation date on every page. On page 1 it also draws
  ''' the user, address, doctor, calendar, visit count and remarks area. It leaves RefTop at the
  ''' first free position for body text.
  ''' </summary>
  Private Sub PrintHeader(ByVal kd As cデータ_居宅療養管理指導計画書_基本, ByVal printWidth As Integer,
                         ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal PageNo As Integer, ByVal Is事業所控 As Boolean)
    Dim pd As c印刷_Cell
    Dim pdCopy As c印刷_Cell
    Dim LeftStrings() As String
    Dim w年月日 As String
    Dim 訪問回数Str As String
    ' The copy label is printed only when the ini setting is non-empty; Is事業所控 then selects which
    ' copy it names.
    If PropIni.計画書_療養管理指導_控印刷 <> "" Then
      pd = New c印刷_Cell
      pdList.Add(pd)
      With pd
        .FontName = "ＭＳ ゴシック"
        .Fontsize = 12
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
        If Is事業所控 = True Then
          .Text1 = "事業所控"
        Else
          .Text1 = "利用者控"
        End If
        .height = 60
        .width = 250
      End With
    End If

    pd = New c印刷_Cell
    pdList.Add(pd)
    With pd
      .FontName = "ＭＳ ゴシック"
      .Fontsize = 14
      .FontBold = False
      .NoFrame = True
      .Text1 = "薬学的管理指導計画書"
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
      .width = printWidth
      .left = 0
      .top = 50
      .height = 50
    End With

    ' CellCopy, given pdList, derives each next cell from the previous one; from here on the
    ' header is built by chaining copies below or beside the last cell.
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    With pd
      .Fontsize = 9
      ' A null creation date prints a blank date template rather than a converted era date.
      If mAdo.IsNullDate(Me.作成年月日) = True Then
        .Text1 = "作成年月日　　　年　　月　　日"
      Else
        .Text1 = "作成年月日　" & 和暦YMD(Me.作成年月日, False)
      End If
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_RIGHT
      .height = 40
    End With
    RefTop = pd.top + pd.height + 50

    ' The basic-information area appears only on the first page.
    If PageNo = 1 Then
      '****************  基本情報エリア
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .top = .top + 20
        .NoFrame = False
        .height = 150
        .width = 50
      End With

      ' The 150-high frame is split into two 75-high label cells, stacked to read 氏 and 名.
      pdCopy = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
      With pdCopy
        .NoFrame = True
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
        .height = 75
        .Text1 = "氏"
      End With
      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pdCopy
        .Text1 = "名"
      End With
      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pdCopy
        .height = 50
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .NoFrame = False
        .Text1 = "生年月日"
        .width = 200
      End With
      ' The user record comes from the cache by FK_利用者. The age is computed at 作成年月日, not at print
      ' time.
      Dim cl As cCashRiyosya = mCashManager.Get利用者情報(kd.FK_利用者)
      w年月日 = "　　　年　月　日 （　）歳"
      If mAdo.IsNullDate(cl.birth) = False Then
        w年月日 = 和暦YMD(cl.birth, False) & String.Format("（ {0} ）歳", FCLib.fc.d日付関係.年齢(cl.birth, Me.作成年月日))
      End If
      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pdCopy
        .Text1 = w年月日
        .width = 450
      End With

      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pdCopy
        .Text1 = "性別"
        .width = 100
      End With

      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pdCopy
        .Text1 = cl.seibetu
        ' Stretches the sex value cell so that its right edge reaches the middle of the page.
        .width = printWidth / 2 - .left
      End With

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .height = 50
        .width = printWidth / 2 - 50
        ' Kana, name, postcode, address lines, doctor and phone all pass through
        ' ConvertSecretString under the personal-information print option, so that setting decides
        ' how they print.
        .Text1 = "(フリガナ)  " & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, cl.KanaSei & " " & cl.KanaMei, 0)
      End With
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .Fontsize = 14
        .height = 100
        .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0)
      End With


      ' The address frame starts 50 above the copy so that it lines up with the top of the name
      ' frame on the right half.
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pd
        .Fontsize = 9
        .top = .top - 50
        .NoFrame = False
        .height = 150
        .width = 50
      End With

      pdCopy = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
      With pdCopy
        .NoFrame = True
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
        .height = 75
        .Text1 = "住"
      End With
      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pdCopy
        .Text1 = "所"
      End With

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .height = 50
        .width = printWidth / 2 - 50
        .Text1 = "〒" & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.利用者住所_郵便番号, 0)
      End With

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .height = 100
      End With
      LeftStrings = (MakeSentence(kd.利用者住所_都道府県 & kd.利用者住所_市区町村 & kd.利用者住所_その他 & kd.利用者住所_その他2, 20, vbCrLf, False))
      ' Keeps three address lines of 20 characters: longer text is cut off, and shorter text
      ' leaves the unused lines empty.
      ReDim Preserve LeftStrings(3)

      pdCopy = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
      With pdCopy
        .NoFrame = True
        .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, LeftStrings(1), 0)
        .Text2 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, LeftStrings(2), 0)
        .Text3 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, LeftStrings(3), 0)

      End With

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .left = .left - 50
        .Text1 = "電話番号  " & ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.利用者TEL, 0)
        .width = .width + 50
        .height = 50
      End With

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
        .left = 0
        .height = 5
        .width = printWidth
      End With

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .Text1 = "医療機関名"
        .height = 50
        .width = 300
      End With
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .Text1 = kd.病院名
        ' Hospital names longer than 18 characters drop to 8 points to fit the cell.
        If .Text1.Length > 18 Then
          .Fontsize = 8
        Else
          .Fontsize = 9
        End If
        ' Subtracts the width the cell held before this line, the label's 300 if carried over.
        ' With printWidth 1800, the name gets 600, and label plus name fill half the page.
        .width = printWidth / 2 - .width
      End With

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
        .Text1 = "処方医名"
        .width = 300
      End With
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, kd.主治医師名, 0)
        .width = printWidth / 2 - .width
      End With


      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
        .left = 0
        .height = 5
        .width = printWidth
      End With
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .Text1 = "訪問予定日"
        .height = 50
      End With
      ' The calendar is drawn from the bottom of the 訪問予定日 line; the 500-high frame below encloses
      ' it.
      Call PrintKeikakusyoCalender(pdList, pd.top + pd.height, printWidth, Me.対象年月, Me.訪問日)
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .Text1 = ""
        .height = 500
        .width = 700
      End With
      RefTop = pd.top + pd.height

      If Me.訪問回数 = "" Then
        訪問回数Str = Space(4)
      Else
        訪問回数Str = Me.訪問回数
      End If
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
      With pd
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
        .Text1 = String.Format("月 {0} 回", 訪問回数Str)
        .height = 50
        ' The visit count takes whatever width is left beside the 700-wide calendar frame.
        .width = printWidth - .width
      End With
      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      pd.height = 450

      pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
      With pd
        .NoFrame = True
        .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
        .Text1 = "特記事項"
        .height = 50
      End With
      ' The remarks are wrapped at 34 and fixed at indices 0 to 8, so exactly eight lines (1 to 8)
      ' print; extra lines are dropped.
      LeftStrings = (MakeSentence(Me.訪問備考, 34, vbCrLf, False))
      ReDim Preserve LeftStrings(8)
      For i As Integer = 1 To LeftStrings.Length - 1
        pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
        With pd
          .NoFrame = True
          .Text1 = LeftStrings(i)
        End With
      Next
    End If


  End Sub


  ''' <summary>
  ''' Draws one section as a 420-wide heading frame and a body frame stretching to the right edge,
  ''' one text cell per line, and then moves RefTop to the frame bottom. PageNo and GyoKaisu are not
  ''' read.
  ''' </summary>
  Private Sub PrintKeikakusyoBody(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)

    Dim PrintSpace As Integer = 35
    Dim LeftStrings() As String
    Dim i As Integer
    Dim Topflg As Integer = 0
    Dim BaseTop As Integer = RefTop
    Dim pd As c印刷_Cell
    Dim pdCopy As c印刷_Cell

    LeftStrings = StrList(0).見出し
    ' Pads an empty or one-element array, so index 1 can always be read.
    If LeftStrings.Length <= 1 Then
      ReDim Preserve LeftStrings(1)
    End If
    ' A vbCr in the first heading line shrinks the line pitch from 35 to 10.
    If InStr(LeftStrings(1), vbCr, CompareMethod.Binary) > 0 Then
      PrintSpace = 10
    End If
    pd = New c印刷_Cell
    pdList.Add(pd)
    With pd
      .FontName = "ＭＳ ゴシック"
      .Fontsize = 9
      .FontBold = False
      .Text1 = ""
      .NoFrame = False
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .top = RefTop
      .left = 0
      ' The frame height comes from the heading line count: a heading array of six entries at
      ' pitch 35 gives 5 × 35 + 10 = 185.
      .height = (LeftStrings.Length - 1) * PrintSpace + 10
      .width = 420
    End With
    RefTop = pd.top + pd.height
    pdCopy = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
    With pdCopy
      .Fontsize = 9
      .FontBold = False
      .NoFrame = True
      .Text1 = LeftStrings(1)
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .top = .top + 10
      .left = .left + 1
      .height = PrintSpace
    End With
    For i = 2 To LeftStrings.Length - 1
      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pdCopy
        .Text1 = LeftStrings(i)
      End With
    Next

    LeftStrings = StrList(0).本文


    If LeftStrings.Length <= 1 Then
      ReDim Preserve LeftStrings(1)
    End If
    ' The body frame sits right of the heading frame, and its width printWidth − left carries it
    ' to the right edge of the page.
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    With pd
      .NoFrame = False
      .width = printWidth - .left
      .BackColor = Color.White
    End With
    pdCopy = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
    With pdCopy
      .Fontsize = 9
      .FontBold = False
      .NoFrame = True
      .Text1 = LeftStrings(1)
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .top = .top + 5
      .height = PrintSpace
    End With
    For i = 2 To LeftStrings.Length - 1
      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pdCopy
        .Text1 = LeftStrings(i)
      End With
    Next


  End Sub


  ''' <summary>
  ''' Prints the user's name (passed through ConvertSecretString), 様 and "page / total",
  ''' right-aligned 150 above the bottom of the printable area.
  ''' </summary>
  Private Sub PrintFooter(ByVal kd As cデータ_居宅療養管理指導計画書_基本, ByVal printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByVal PageNo As Integer, ByVal MaxNo As Integer)
    Dim pd As New c印刷_Cell
    pdList.Add(pd)
    With pd
      .FontName = "ＭＳ ゴシック"
      .Fontsize = 9
      .FontBold = False
      .NoFrame = True
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_RIGHT
      .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(kd.FK_利用者).simei, 0) & String.Format(" 様  {0} / {1}", PageNo, MaxNo)
      .top = PrintableSize.Top + PrintableSize.Height - 150
      .width = printWidth
      .left = 0
      .height = 40
    End With
  End Sub

  ''' <summary>
  ''' Adds a 5-high full-width spacer, then a bold 50-high heading line, and moves RefTop below
  ''' both.
  ''' </summary>
  Private Sub PrintGyoMidashi(ByVal MidashiInt As Integer, ByVal printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)

    Dim pd As New c印刷_Cell
    pdList.Add(pd)
    With pd
      .FontName = "ＭＳ ゴシック"
      .Fontsize = 9
      .FontBold = False
      .top = RefTop
      .width = printWidth
      .left = 0
      .height = 5
    End With
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    With pd
      .FontBold = True
      ' Numbers 1 to 3 select the heading text; 4 or any other number leaves the text as copied
      ' from the spacer, which sets none.
      Select Case MidashiInt
        Case 1
          .Text1 = "処方医からの情報"
        Case 2
          .Text1 = "服薬状況・保管に関する情報"
        Case 3
          .Text1 = "薬剤から考えられる実施すべき指導内容、及び問題点と対策（副作用・相互作用・その他）"
        Case 4
      End Select
      .height = 50
    End With
    RefTop = pd.top + pd.height
  End Sub

  ''' <summary>
  ''' Draws a month calendar: a title, a weekday row from 日 (red) to 土 (blue), and a 6 × 7 grid.
  ''' Each grid position gets a day-number cell and an overlaid 16-point cell for the visit mark.
  ''' </summary>
  Public Shared Sub PrintKeikakusyoCalender(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer, ByVal 対象年月Str As String, ByVal 訪問日Str As String)
    Dim pd As c印刷_Cell
    Dim pdCopy As c印刷_Cell
    Dim pdr As c印刷_Cell
    Dim pdDay As c印刷_Cell
    Dim LeftStrings() As String
    Dim w対象月 As Date
    Dim a As Integer
    Dim StartWeek As Integer
    Dim row As Integer
    Dim linetop As Integer
    Dim GyoNo As Integer
    Dim i As Integer
    Dim lastday As Integer
    Dim firstBaseLeft As Integer

    ' An empty month falls back to January 1901, so the date parse below still succeeds.
    If 対象年月Str = "" Then 対象年月Str = "190101"

    ' Builds "yyyy/MM/01 00:00:00" from the first six characters of the yyyyMM string.
    w対象月 = DateJp.[CDate]("" & Microsoft.VisualBasic.Left(対象年月Str, 4) & "/" & Mid(対象年月Str, 5, 2) & "/01 00:00:00")
    pd = New c印刷_Cell

    pdList.Add(pd)

    With pd
      .Text1 = "　　" & 和暦YM(w対象月, False)
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .top = RefTop + 30
      .left = 50
      .width = 735
      .height = 50
      .NoFrame = True
      .FontName = "ＭＳ ゴシック"
      .Fontsize = 10
    End With
    pdr = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    pdr = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    pdr.left = pdr.left
    firstBaseLeft = pdr.left
    '最初だけひだり
    pdr.width = 80

    pdr.Text1 = "日"
    pdr.height = 80
    pdr.FontColor = Color.Red
    pdr.TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER

    pd = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    pd.top = pd.top - 80
    pdr = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    pdr.FontColor = Color.Black
    pdr.Text1 = "月"
    pdCopy = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    pdr = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    pdr.Text1 = "火"
    pdr = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    pdr.Text1 = "水"
    pdr = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    pdr.Text1 = "木"
    pdr = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    pdr.Text1 = "金"
    pdr = pdr.CellCopy(pdr, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    pdr.Text1 = "土"
    pdr.FontColor = Color.Blue

    ' Indices 1 to 42 cover the six-week grid; index 0 is not used.
    Dim WeekDayStr(42) As String
    ' StartWeek is the grid column of the first day as 曜日_Index returns it, and column 1 is 日. If
    ' it returns 4 for a 31-day month, indices 4 to 34 get 1 to 31.
    StartWeek = 曜日_Index(月初(w対象月), True)
    lastday = 日付D_Int(月末(w対象月))
    For i = 1 To StartWeek - 1
      WeekDayStr(i) = ""
    Next
    a = 1
    For i = StartWeek To StartWeek + lastday - 1
      WeekDayStr(i) = a
      a = a + 1
    Next
    For i = StartWeek + 1 + lastday To 42
      WeekDayStr(i) = ""
    Next

    ' Split puts the first mark at index 0, which the grid never reads, so mark i lands on grid
    ' cell i. The array is resized to 42 so every grid index can be read.
    Dim 訪問日StringList() As String = fc.s文字関係.RedimPreserve(Split(訪問日Str, "/"), 42)

    linetop = pdCopy.top
    GyoNo = 1
    For row = 1 To 6
      ' StartWeek is reused here as the column counter, 1 to 7.
      For StartWeek = 1 To 7
        ' At each row start, left is set one width before firstBaseLeft, so the += width below
        ' places column 1 at firstBaseLeft.
        If StartWeek = 1 Then
          pdCopy.left = firstBaseLeft - pdCopy.width
        End If
        With pdCopy
          .Text1 = WeekDayStr(GyoNo)
          .left = .left + .width
          .top = linetop
          .height = 50
          .Fontsize = 10
          .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
          .TextAlignV = fcCOLUMN_SET_TXT_ALN_CENTER
        End With
        ' Creates the cell for the next grid position, then a copy for the visit mark, shifted 2
        ' left at 16 points.
        pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
        pdDay = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
        With pdDay
          .Text1 = 訪問日StringList(GyoNo)
          .left = .left - 2
          .Fontsize = 16
        End With
        GyoNo = GyoNo + 1
      Next
      linetop = linetop + pdCopy.height
    Next

  End Sub


  ''' <summary>
  ''' Draws the prescription page: a bold title, a frame reaching 250 above the bottom of the
  ''' printable area with the text at a line pitch of 45, then the supplement row with a tick box.
  ''' </summary>
  Public Shared Sub Print処方内容Page(ByVal printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer,
                                      ByVal 処方内容Str As String, ByVal 栄養薬Str As String)

    Dim pd As c印刷_Cell
    Dim pdCopy As c印刷_Cell
    Dim LeftStrings() As String
    Dim i As Integer
    Dim 栄養薬 As String

    pd = New c印刷_Cell
    pdList.Add(pd)
    With pd
      .FontName = "ＭＳ ゴシック"
      .Fontsize = 9
      .FontBold = True
      .top = RefTop
      .width = printWidth
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
      .TextAlignV = fcCOLUMN_SET_TXT_ALN_CENTER
      .Text1 = "定時処方内容（処方ラベル貼付欄）"
      .left = 0
      .height = 50
    End With
    LeftStrings = (MakeSentence(処方内容Str, 36, vbCrLf, False))
    ' Adds one slot beyond the wrap result, so LeftStrings(1) exists even when the wrapped text
    ' has no lines.
    ReDim Preserve LeftStrings(UBound(LeftStrings) + 1)
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    With pd
      .left = 0
      ' The frame fills the page from the title down to 250 above the bottom of the printable
      ' area, which leaves room for the supplement row.
      .height = PrintableSize.Height - .top - 250
    End With

    pdCopy = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_LEFT, 1)
    With pdCopy
      .height = 45
      .Text1 = LeftStrings(1)
      .FontBold = False
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .NoFrame = True
    End With
    For i = 2 To LeftStrings.Length - 1
      pdCopy = pdCopy.CellCopy(pdCopy, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
      With pdCopy
        .Text1 = LeftStrings(i)
      End With
    Next

    栄養薬 = "□有　□無"
    ' "有" fills the first box and "無" fills the second; any other value leaves both boxes empty.
    If 栄養薬Str = "有" Then
      栄養薬 = "■有　□無"
    ElseIf 栄養薬Str = "無" Then
      栄養薬 = "□有　■無"
    End If
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    With pd
      .FontBold = False
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
      .Text1 = "栄養薬（OTC・サプリメント・健康食品等）"
      .width = 800
      .height = 50
    End With
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    With pd
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .Text1 = 栄養薬
      .width = printWidth - .width
    End With


  End Sub

  ''' <summary>
  ''' Prints the consent text, a blank date line, and a signature row of label (330), blank space
  ''' (350) and seal (100).
  ''' </summary>
  Private Sub Print署名欄(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)
    Dim pd As New c印刷_Cell
    pdList.Add(pd)
    With pd
      .FontName = "ＭＳ ゴシック"
      .Fontsize = 9
      ' The consent wording comes from the initial settings, indented by two full spaces; the
      ' justify constant is used here as the vertical alignment.
      .Text1 = Space(2) & mCashManager.m初期値情報.薬学的管理指導計画書_利用者同意欄文章
      .NoFrame = True
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .TextAlignV = fcCOLUMN_SET_TXT_ALN_JUSTIFY
      .width = 890
      .top = RefTop
      .height = 100
      .left = 0
    End With

    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    With pd
      .Text1 = "　　　　  年　　 月　　 日"
      .NoFrame = True
      .height = 60
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_LEFT
      .TextAlignV = fcCOLUMN_SET_TXT_ALN_CENTER
    End With

    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_BOTTOM, 1)
    With pd
      .NoFrame = False
      .height = 100
      .width = 330
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
      .Text1 = "利用者同意署名欄"
    End With
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    With pd
      .Text1 = ""
      .NoFrame = False
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
      .width = 350
    End With
    pd = pd.CellCopy(pd, pdList, c印刷_Cell.fCOPY_DIREC_RIGHT, 1)
    With pd
      .Text1 = "印"
      .NoFrame = False
      .TextAlignH = fcCOLUMN_SET_TXT_ALN_CENTER
      .width = 100
    End With

  End Sub
#End Region


End Class
