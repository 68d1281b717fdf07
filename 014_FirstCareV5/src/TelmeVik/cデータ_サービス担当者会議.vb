' Holds one サービス担当者会議 (service staff meeting) record stored in TBL_KEIKAKUSYO_4 and lays it out as
' print cells for the 第４表 form. Saving goes through the base class, and the overrides hook into
' it. For a new record, SaveData_Ado copies the keys, plan number and user name from
' 新規_データ_計画書_計画書1, and SaveData_Lock直後 fills in a zero meeting count. A successful save or delete
' refreshes the cached user management info, and a successful save also adds the attendees to the
' input history. PrintKeikakusyo wraps the four discussion texts into rows and pages them; per
' page it calls the header, the attendee grid and footer (first page only) and one body block per
' section, passing a running top position by reference.
Imports FirstCareV5
Imports FCLib
Imports mAdo = FCLib.mAdo
''' <summary>
''' The overrides below plug this record into the base class's instance creation, key, combo-list,
''' save and delete calls.
''' </summary>
Public Class cデータ_サービス担当者会議
    Inherits Abstractデータ_サービス計画_居宅サービス計画_4_5_6

    ''' <summary>
    ''' Plan base key. FK計画Keyフィールド returns it, SaveData_Ado copies it from the plan-1 record for a
    ''' new meeting, and the meeting-count filter in SaveData_Lock直後 matches on it.
    ''' </summary>
    Public FK_計画_基準 As Integer

    Public 計画書番号 As Integer '1_計画書_計画書()にリンクしていないこともある。それは、基本情報自体を１回も登録していない場合

    ''' <summary>
    ''' Meeting date. A null date (per mAdo.isNullDate) prints blank and shows a blank era-date
    ''' template in the combo text.
    ''' </summary>
    Public 開催日 As DateTime
    ''' <summary>
    ''' Meeting count within the plan. 0 means not yet numbered, which SaveData_Lock直後 fills in. It
    ''' is printed as "N 回目" and shown as two digits in the combo text.
    ''' </summary>
    Public 回数 As Integer
    ''' <summary>
    ''' User key. It is set from mFirstCare_共通情報.Selected利用者Key when a new record is saved, and is
    ''' used to look up the printed name and to refresh the cached user management info.
    ''' </summary>
    Public FK_利用者 As String
    ''' <summary>
    ''' Copied from the plan-1 record's user name on a new save. The printed header uses the cached
    ''' user name instead.
    ''' </summary>
    Public 姓名 As String
    Public 場所 As String
    ''' <summary>
    ''' Only the time part of the start and end fields is used, in the combo text (HH:mm) and the
    ''' printed 開催時間.
    ''' </summary>
    Public 開始時間 As DateTime
    Public 終了時間 As DateTime
    Public 所属 As String
    Public 氏名 As String
    ''' <summary>
    ''' The four discussion texts each print as a separate body section, wrapped at 60 per line by
    ''' MakeSentence.
    ''' </summary>
    Public 検討した項目 As String
    Public 検討内容 As String
    Public 残された課題 As String
    Public 結論 As String
    ''' <summary>
    ''' Attendee text split on vbCr for the print grid; only entries 0 to 8 are printed.
    ''' </summary>
    Public 出席者 As String

    ''' <summary>
    ''' Factory the base class can call to get a new empty record of this type.
    ''' </summary>
    Public Overrides Function Createインスタンス() As Abstractデータ_サービス計画_居宅サービス計画_4_5_6
        Return New cデータ_サービス担当者会議
    End Function

    ''' <summary>
    ''' Returns the runtime type, so a derived class reports its own type rather than this class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Private m新規_データ_計画書_計画書1 As cデータ_計画書_計画書1
    ''' <summary>
    ''' Plan-1 record that supplies the user name, plan number and plan base key for a new meeting.
    ''' SaveData_Lock直後 and SaveData_Ado read it when isNew is True, so it must be set before a new
    ''' record is saved. The getter returns the field as is, Nothing included.
    ''' </summary>
    Public Property 新規_データ_計画書_計画書1 As cデータ_計画書_計画書1
        Get
            If m新規_データ_計画書_計画書1 Is Nothing Then
                Return Nothing
            Else
                Return m新規_データ_計画書_計画書1
            End If
        End Get
        Set(ByVal value As cデータ_計画書_計画書1)
            m新規_データ_計画書_計画書1 = value
        End Set
    End Property


    Private _出席者Str As List(Of String)

    ''' <summary>
    ''' Attendee strings that SaveData adds to the input history after a successful save. It must
    ''' not be Nothing at that point, because For Each over Nothing throws.
    ''' </summary>
    Public Property 出席者Str As List(Of String)
        Get
            Return _出席者Str
        End Get
        Set(value As List(Of String))
            _出席者Str = value
        End Set
    End Property

    ''' <summary>
    ''' Binds the record to the TBL_KEIKAKUSYO_4 table with no preset item list.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, mAdo.TBL_KEIKAKUSYO_4)
    End Sub

    ''' <summary>
    ''' Hands the item list and table name to the base class, then calls ModifyList for the key
    ''' columns, the user name and the meeting count.
    ''' </summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        ModifyList("FK_利用者")
        ModifyList("FK_計画_基準")
        ModifyList("計画書番号")
        ModifyList("姓名")
        ' The meeting number SaveData_Lock直後 gives a new record is saved with it (the screen shows it in its list).
        ModifyList("回数")

    End Sub

    ''' <summary>
    ''' Gives the plan base key to the base class as the key field.
    ''' </summary>
    Public Overrides ReadOnly Property FK計画Keyフィールド As Integer
        Get
            Return Me.FK_計画_基準
        End Get
    End Property

    ''' <summary>
    ''' Builds the combo entry for this meeting, keyed by 更新キー. Example: plan number 3, meeting 5,
    ''' 10:00 to 11:00 gives the Get小規模多機能で作成 prefix followed by "03-05 &lt;era date&gt;
    ''' 10:00～11:00". The "0#" format pads to two digits but does not cut longer numbers, so 123
    ''' stays 123.
    ''' </summary>
    Public Overrides Function InvokeComboDataBy計画書毎() As cComboData
        Dim sDate As String = ""

        ' A null date shows the blank year, month and day template in its place.
        If mAdo.isNullDate(開催日) Then
            sDate = "　　  年  月  日"
        Else
            sDate = fc.d日付関係.和暦YMD(Me.開催日)
        End If

        Return New cComboData(Get小規模多機能で作成() & Format(mAdo.Null2Int(関連計画書1_計画書番号), "0#") & "-" & Format(mAdo.Null2Int(回数), "0#") _
                              & " " & sDate & " " & Format(DateJp.CDate(開始時間), "HH:mm") & "～" & Format(DateJp.CDate(終了時間), "HH:mm") _
                              , 更新キー)
    End Function

    ''' <summary>
    ''' Plan-1 number this meeting belongs to, taken from 計画書番号.
    ''' </summary>
    Public Overrides ReadOnly Property 関連計画書1_計画書番号 As Integer
        Get
            Return Me.計画書番号
        End Get
    End Property
    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub
    ''' <summary>
    ''' Runs right after the record lock and fills the meeting count only when it is 0; a nonzero
    ''' count is left alone. The filter limits rows of TBL_KEIKAKUSYO_4 to the selected user and
    ''' plan base. For an existing record it also excludes the record's own 更新キー, so its own stored
    ''' row is not counted. Always returns True.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        'レコードのロック直後
        If Me.回数 = 0 Then
            ' Single quotes in the user key are doubled so the value stays inside the SQL string
            ' literal.
            Dim saiki1 As String = String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"))
            If isNew Then
                ' A new record has no plan base key yet, so the plan-1 record's key is used.
                ' 新規_データ_計画書_計画書1 must not be Nothing here.
                saiki1 &= String.Format(" And [FK_計画_基準] = {0}", 新規_データ_計画書_計画書1.FK_計画_基準)
            Else
                ' An existing record without 更新キー cannot be excluded from the filter, so numbering
                ' is skipped and 回数 stays 0.
                If String.IsNullOrEmpty(更新キー) Then Return True
                saiki1 &= String.Format(" And [FK_計画_基準] = {0} And [更新キー] <> '{1}'", Me.FK_計画_基準, Replace(更新キー, "'", "''"))
            End If
            ' The helper's result over the 回数 column of the filtered rows becomes this record's
            ' count.
            Me.回数 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, mAdo.TBL_KEIKAKUSYO_4, "回数", False, saiki1)
        End If
        Return True
    End Function

    ''' <summary>
    ''' For a new record, copies the selected user key and the plan-1 record's key, number and user
    ''' name into the fields before the base class writes the row, so they are saved with it. The
    ''' user management cache is refreshed only after the base save succeeds; a failed save returns
    ''' False without a refresh.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean


        If isNew Then
            Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            Me.FK_計画_基準 = Me.新規_データ_計画書_計画書1.FK_計画_基準
            Me.計画書番号 = 新規_データ_計画書_計画書1.計画書番号
            Me.姓名 = 新規_データ_計画書_計画書1.利用者_氏名
        End If
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            Return False
        End If

        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者)
        Return True

    End Function


    ''' <summary>
    ''' Runs the base save, then on success records each attendee string in the history combo under
    ''' "担当者会議（出席者）". The base result is returned unchanged.
    ''' </summary>
    Public Overrides Function SaveData(isNew As Boolean, Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
        Dim rtn As Boolean = MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)
        If rtn Then
            Dim mh As New MyHistoryCombo

            mh._Myヒストリ項目名 = "担当者会議（出席者）"
            For Each s As String In Me.出席者Str
                mh._Myデータ保存(s)
            Next

        End If
        Return rtn
    End Function

    ''' <summary>
    ''' Deletes through the base class and refreshes the cached user management info for FK_利用者 only
    ''' when the delete succeeds.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then
            Return False
        End If
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者)
        Return True
    End Function


    ''' <summary>
    ''' Adds one list of print cells per page to PrintDataListOfList. Sections are built in the
    ''' order 検討した項目, 検討内容, 結論, 残された課題, each as a one-item list, and ChangePageList then pages them.
    ''' tmpTop passes by reference through the header, detail and body builders so each starts below
    ''' the previous one.
    ''' </summary>
    Public Sub PrintKeikakusyo(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)), K1Data As cデータ_計画書_計画書1)
        Debug.Print("<<<<印刷テスト>>>>>")

        Dim k2TanniList As New List(Of List(Of c複数行))
        Dim k2list As List(Of c複数行)
        Dim cv2 As c複数行

        k2list = New List(Of c複数行)
        cv2 = New c複数行
        ' MakeSentence wraps the heading at 10 and the body at 60 per line. The body printer reads
        ' from index 1, so index 0 is never printed.
        cv2.見出し = MakeSentence("検討した項目", 10, vbCrLf)
        cv2.本文 = MakeSentence(検討した項目, 60, vbCrLf)
        ' 行数 is the upper bound both arrays are resized to. Example: a body of length 7 with a
        ' shorter heading gives 行数 7, so both arrays become length 8 and rows 1 to 7 print. When
        ' 行数 is 4 or less, both are padded to upper bound 5, so at least five rows print.
        If cv2.見出し.Length <= cv2.本文.Length Then
            cv2.行数 = cv2.本文.Length
        Else
            cv2.行数 = cv2.見出し.Length - 1
        End If
        ' Giving both arrays the same upper bound keeps the heading frame height and the body line
        ' count in step in PrintKeikakusyo4Body.
        If cv2.行数 > 4 Then
            ReDim Preserve cv2.見出し(cv2.行数)
            ReDim Preserve cv2.本文(cv2.行数)
        Else
            ReDim Preserve cv2.見出し(5)
            ReDim Preserve cv2.本文(5)
        End If
        k2list.Add(cv2)
        k2TanniList.Add(k2list)


        k2list = New List(Of c複数行)
        cv2 = New c複数行
        ' Same wrapping and sizing as the first section.
        cv2.見出し = MakeSentence("検討内容", 10, vbCrLf)
        cv2.本文 = MakeSentence(検討内容, 60, vbCrLf)
        If cv2.見出し.Length <= cv2.本文.Length Then
            cv2.行数 = cv2.本文.Length
        Else
            cv2.行数 = cv2.見出し.Length - 1
        End If
        If cv2.行数 > 4 Then
            ReDim Preserve cv2.見出し(cv2.行数)
            ReDim Preserve cv2.本文(cv2.行数)
        Else
            ReDim Preserve cv2.見出し(5)
            ReDim Preserve cv2.本文(5)
        End If
        k2list.Add(cv2)
        k2TanniList.Add(k2list)

        k2list = New List(Of c複数行)
        cv2 = New c複数行
        ' 結論 is built before 残された課題, so it prints above it.
        cv2.見出し = MakeSentence("結論", 10, vbCrLf)
        cv2.本文 = MakeSentence(結論, 60, vbCrLf)
        If cv2.見出し.Length <= cv2.本文.Length Then
            cv2.行数 = cv2.本文.Length
        Else
            cv2.行数 = cv2.見出し.Length - 1
        End If
        If cv2.行数 > 4 Then
            ReDim Preserve cv2.見出し(cv2.行数)
            ReDim Preserve cv2.本文(cv2.行数)
        Else
            ReDim Preserve cv2.見出し(5)
            ReDim Preserve cv2.本文(5)
        End If
        k2list.Add(cv2)
        k2TanniList.Add(k2list)

        k2list = New List(Of c複数行)
        cv2 = New c複数行
        cv2.見出し = MakeSentence("残された課題", 10, vbCrLf)
        cv2.本文 = MakeSentence(残された課題, 60, vbCrLf)
        If cv2.見出し.Length <= cv2.本文.Length Then
            cv2.行数 = cv2.本文.Length
        Else
            cv2.行数 = cv2.見出し.Length - 1
        End If
        If cv2.行数 > 4 Then
            ReDim Preserve cv2.見出し(cv2.行数)
            ReDim Preserve cv2.本文(cv2.行数)
        Else
            ReDim Preserve cv2.見出し(5)
            ReDim Preserve cv2.本文(5)
        End If
        k2list.Add(cv2)
        k2TanniList.Add(k2list)

        '********************************************************
        '　第４表

        Dim k2PageList As List(Of List(Of List(Of c複数行)))

        ' Pages the sections. Each page is a list of section lists, and the number of pages drives
        ' the loop below.
        k2PageList = ChangePageList(k2TanniList, 22, 32, True)

        Dim pageCnt As Integer
        Dim pdList As List(Of c印刷_Cell)
        Dim printWidth As Int16 = PrintableSize.Width

        pdList = New List(Of c印刷_Cell)
        pageCnt = 0

        ' Layout width is fixed at 2770, replacing the printable width. Every x position and width
        ' in the builders below is laid out against this value.
        printWidth = 2770

        Dim tmpTop As Integer
        For Each k2Page As List(Of List(Of c複数行)) In k2PageList

            pageCnt += 1
            pdList = New List(Of c印刷_Cell)
            ' The header sets tmpTop to the bottom of its second row of underlines.
            PrintKeikakusyo4Header(printType, K1Data, pdList, tmpTop, printWidth)
            If pageCnt = 1 Then
                '第4表の1枚目のみ
                PrintKeikakusyo4Detail(printType, K1Data, pdList, tmpTop, printWidth)
            Else
                ' Later pages have no attendee grid, so the first body block starts 70 below the
                ' header instead.
                tmpTop = tmpTop + 70
            End If

            For Each k2s As List(Of c複数行) In k2Page
                ' Each section list holds the single c複数行 built above, so only k2s(0) is printed.
                PrintKeikakusyo4Body(printType, pdList, tmpTop, k2s(0), printWidth)
            Next

            '最後に
            If pageCnt = 1 Then
                ' The footer uses fixed positions rather than tmpTop and is added to the first
                ' page only.
                PrintKeikakusyo4Footer(printType, K1Data, pdList, tmpTop, printWidth)  '押印 4/1
            End If
            PrintDataListOfList.Add(pdList)
        Next


    End Sub
    ''' <summary>
    ''' Builds two header rows. The first holds the form number, title, created date, user name and
    ''' planner name; the second holds the date, place, time and count, each value with a thick
    ''' underline under its label. Label x positions are offsets from tw, which becomes the
    ''' user-name label's left of 40. RefTop ends at the second row's underline: 220 + 6 = 226.
    ''' </summary>
    Private Sub PrintKeikakusyo4Header(printType As Integer, kd1 As cデータ_計画書_計画書1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        'ヘッダー部分を作成する
        Dim tw As Integer = 10
        Dim cMargin As Integer = 30 '2021/04/11 時点修正
        Dim pCell1 As c印刷_Cell
        Dim pCell2 As c印刷_Cell
        Dim wStr As String

        Dim caption(0) As String
        Dim bcolor As Long = RGB(212, 212, 212)

        '２号様式
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "第４表"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中心寄せ
            .left = 0
            .top = 30
            .height = 60
            .width = 190
        End With

        '表題　
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True
            .Text1 = "サービス担当者会議の要点"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中心寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .NoFrame = True
            .left = 0
            .top = 50
            .height = 0
            ' Spans the full layout width so that centring places the title mid-page.
            .width = printWidth

        End With

        サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, pCell1, 0, printWidth - 570, 570, 50)

        '利用者氏名 
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = 40
            .top = 150
            .width = 630
            ' The label's left and top become the base x (tw) and row top (cMargin) for the rest
            ' of the header.
            tw = .left
            Dim tw2 As Integer = .width
            cMargin = .top

        End With

        ' Kept so each underline can be copied from the label cell's position and width.
        pCell2 = pCell1


        ' The printed name comes from the cached user info for FK_利用者, passed through
        ' ConvertSecretString with the personal-information print option; 姓名 is not used.
        wStr = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(Me.FK_利用者).simei)

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            ' Names over 8 characters get font 8 and two lines. They are split after the first
            ' space, which stays on line one, or after character 8. Example: a 10-character name
            ' with no space prints 8 characters, then 2.
            If Len(wStr) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
            Else
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 11
            End If

            .Text1 = wStr
            If Len(wStr) > 8 Then
                Dim intSpacePos As Integer
                If InStr(wStr, " ") > 0 Then
                    intSpacePos = InStr(wStr, " ")
                Else
                    intSpacePos = 8
                End If
                .Text1 = Mid(wStr, 1, intSpacePos)
                .Text2 = Mid(wStr, intSpacePos + 1)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .left = .left + 240
            .width = 0
        End With

        '様
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 11
            .FontBold = False
            .Text1 = "様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            ' 様 sits 330 right of the name cell, which is 240 right of the label: 40 + 240 + 330 =
            ' 610.
            .left = .left + 330
        End With

        'アンダーライン
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .AttrLine = True
            .FrameBold = en.印刷セル_線の太さ.かなり太い
            ' The underline is drawn 6 below the row top across the label cell's width; each
            ' header value below follows the same pattern.
            .top = cMargin + 6
            .height = 0
        End With


        '居宅サービス計画作成者
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .Text1 = "居宅サービス計画作成者（担当者）氏名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            ' The planner block starts at 40 + 740 = 780 on the same row.
            .left = tw + 740
            .width = 1200
            .top = cMargin
        End With
        pCell2 = pCell1

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 11
            Dim k1 As cデータ_ログイン
            ' Takes the first valid staff entry whose code matches the plan-1 record's 計画作成者コード;
            ' Nothing entries are skipped.
            For Each k1 In mCashManager.mSyokuinJoho
                If k1 Is Nothing = False Then
                    If k1.IsYuko = True Then
                        If kd1.計画作成者コード = k1.SyokuinCode Then
                            .Text1 = k1.Sei & "  " & k1.Mei
                            Exit For
                        End If
                    End If
                End If
            Next
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .left = .left + 700
            .width = 0
        End With

        'アンダーライン
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .AttrLine = True
            .FrameBold = en.印刷セル_線の太さ.かなり太い
            .top = cMargin + 6
            .height = 0
        End With

        '計画作成日
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "開催日"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = tw
            ' The second row is 70 below the first, at 220. cMargin moves with it so the following
            ' cells share this row.
            .top = cMargin + 70
            .width = 630
            cMargin = .top
        End With
        pCell2 = pCell1

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 10
            ' Printed in the Japanese era format only when the date is set.
            If mAdo.isNullDate(開催日) = False Then
                .Text1 = fc.d日付関係.和暦YMD(開催日)
            End If
            .left = .left + 240
            .width = 0
        End With

        'アンダーライン
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .AttrLine = True
            .FrameBold = en.印刷セル_線の太さ.かなり太い
            .top = cMargin + 6
            .height = 0
        End With
        '****
        '場所
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "開催場所"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = tw + 730
            .width = 1070
            .top = cMargin
        End With
        pCell2 = pCell1

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 10
            .Text1 = 場所
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .left = .left + 200
            .width = 0
        End With

        'アンダーライン
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .AttrLine = True
            .FrameBold = en.印刷セル_線の太さ.かなり太い
            .top = cMargin + 6
            .height = 0
        End With

        '時間
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "開催時間"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = tw + 1530 + 300
            .width = 500
            .top = cMargin
        End With
        pCell2 = pCell1

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 10
            Dim s開始時間 As String = ""
            If mAdo.isNullDate(開始時間) = False Then
                s開始時間 = fc.d日付関係.時間HM(開始時間)
            End If
            Dim s終了時間 As String = ""
            If mAdo.isNullDate(終了時間) = False Then
                s終了時間 = fc.d日付関係.時間HM(終了時間)
            End If
            ' The end time shows only after a start time. A missing start leaves both out, even
            ' when an end exists.
            If s開始時間 <> "" Then

                .Text1 = s開始時間 & " ～ "
                If s終了時間 <> "" Then
                    .Text1 = .Text1 & s終了時間
                End If
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .left = .left + 200
            .width = 0
        End With

        'アンダーライン
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .AttrLine = True
            .FrameBold = en.印刷セル_線の太さ.かなり太い
            .top = cMargin + 6
            .height = 0
        End With

        '回数
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "開催回数"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = tw + 2110 + 250
            .width = 350
            .top = cMargin
        End With
        pCell2 = pCell1

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            ' An unnumbered meeting prints as 0 回目.
            .Text1 = Me.回数 & " 回目"
            .left = .left + 200
            .width = 0
        End With

        'アンダーライン
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .AttrLine = True
            .FrameBold = en.印刷セル_線の太さ.かなり太い
            .top = cMargin + 6
            .height = 0
        End With

        ' Underlines have height 0, so RefTop is the row top plus 6.
        RefTop = pCell1.top + pCell1.height


    End Sub
    ''' <summary>
    ''' Draws the attendee block at a fixed top of 300, ignoring the incoming RefTop. On the left is
    ''' a 490-wide caption cell (2770 − (410 + 350) × 3) spanning four 70-high rows; to its right
    ''' are three column captions over a 3 × 3 grid. A thick outer frame drawn last encloses the
    ''' block, and RefTop ends at 300 + 280 = 580.
    ''' </summary>
    Private Sub PrintKeikakusyo4Detail(printType As Integer, kd1 As cデータ_計画書_計画書1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)

        Dim tw As Integer = 10
        Dim cMargin As Integer = 30
        Dim pCell1 As c印刷_Cell
        Dim pCell2 As c印刷_Cell

        Dim i As Integer
        Dim caption(0) As String
        Dim bcolor As Long = RGB(212, 212, 212)
        Dim arrStr() As String
        ' Indices 0 to 8 are read below, row by row: 0–2 on the first grid row, 3–5 on the second,
        ' 6–8 on the third.
        arrStr = Split(Me.出席者, vbCr)
        arrStr = fc.s文字関係.RedimPreserve(arrStr, 8)

        Dim tw3 As Integer, tw4 As Integer
        Dim th As Integer


        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = " "
            .Text2 = "  会議出席者"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoTextalignV = True
            .FrameBold = en.印刷セル_線の太さ.細い
            .left = 0
            tw3 = 410
            tw4 = 350
            .width = printWidth - .left - (tw3 + tw4) * 3
            .top = 300
            th = 70
            .height = th * 4

            cMargin = .top
            tw = .left
        End With

        pCell2 = pCell1
        Dim pCell3 As c印刷_Cell

        pCell3 = pCell1
        pCell3 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
        ' Caption cells are a quarter of the block height (70) and a third of the remaining width:
        ' (2770 − 490) / 3 = 760.
        pCell3.height = pCell1.height / 4
        pCell3.width = (printWidth - pCell1.width) / 3
        pCell3.Text1 = "所属（職種） 氏名"
        pCell3.TextAlignH = en.印刷セル_テキスト印刷位置.中心寄せ
        pCell3.TextAlignV = en.印刷セル_テキスト印刷位置.中心寄せ

        pCell1 = pCell3
        For i = 0 To 1
            pCell3 = pCell1.CellCopy(pCell3, pdList, en.印刷セル_コピー方向.右へ)
            pCell3.Text1 = "所属（職種） 氏名"
        Next


        ' The first data row is copied down from the first caption cell. pCell3 or pCell1 holds
        ' each row's first cell so the next row can be copied down from it.
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下へ)
        pCell1.Text1 = arrStr(0)
        pCell1.TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
        SyusekiSyaCell(pCell1, arrStr(0))
        If PropIni.計画書_居宅_担当者会議出席者捺印 = True Then
            ' With the stamp option on, StampCell turns a copy to the right into an 80-wide 印 box
            ' that ends where the copy began, inside the right end of the attendee cell.
            StampCell(pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ))
        End If



        pCell3 = pCell1
        For i = 0 To 1
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            SyusekiSyaCell(pCell1, arrStr(i + 1))
            If PropIni.計画書_居宅_担当者会議出席者捺印 = True Then
                StampCell(pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ))
            End If
        Next

        pCell3 = pCell3.CellCopy(pCell3, pdList, en.印刷セル_コピー方向.下へ)
        SyusekiSyaCell(pCell3, arrStr(3))
        If PropIni.計画書_居宅_担当者会議出席者捺印 = True Then
            StampCell(pCell3.CellCopy(pCell3, pdList, en.印刷セル_コピー方向.右へ))
        End If
        pCell1 = pCell3
        For i = 0 To 1
            pCell3 = pCell3.CellCopy(pCell3, pdList, en.印刷セル_コピー方向.右へ)
            SyusekiSyaCell(pCell3, arrStr(i + 4))
            If PropIni.計画書_居宅_担当者会議出席者捺印 = True Then
                StampCell(pCell3.CellCopy(pCell3, pdList, en.印刷セル_コピー方向.右へ))
            End If

        Next

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下へ)
        SyusekiSyaCell(pCell1, arrStr(6))
        If PropIni.計画書_居宅_担当者会議出席者捺印 = True Then
            StampCell(pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ))
        End If

        pCell3 = pCell1
        For i = 0 To 1
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            SyusekiSyaCell(pCell1, arrStr(i + 7))
            If PropIni.計画書_居宅_担当者会議出席者捺印 = True Then
                StampCell(pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ))
            End If

        Next


        ' Thick outer frame copied from the caption cell and widened to the right edge, so it
        ' encloses both the caption and the grid.
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .width = printWidth - .left
            .FrameBold = en.印刷セル_線の太さ.かなり太い
        End With
        '****
        RefTop = pCell1.top + pCell1.height
        Return
    End Sub

    ''' <summary>
    ''' Changes and returns the given cell. It sets width 80, then moves the cell left by that
    ''' width. Example: a copy at left 1250 ends up spanning 1170 to 1250.
    ''' </summary>
    Private Function StampCell(pCell As c印刷_Cell) As c印刷_Cell

        With pCell
            .NoFrame = False
            .width = 80
            .left = .left - .width
            .NoTextalignV = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中心寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中心寄せ
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .Text1 = "印"
        End With

        Return pCell
    End Function

    ''' <summary>
    ''' Prints one section as a framed heading cell 490 wide (2770 − 2280) with a framed body cell
    ''' 2280 wide beside it, one 40-high line per body row from index 1. Example: arrays of length 6
    ''' give a frame height of 5 × 40 + 10 = 210 and lines at +10 to +170. The last line ends at
    ''' +210, which becomes RefTop.
    ''' </summary>
    Private Sub PrintKeikakusyo4Body(printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, s As c複数行, printWidth As Integer)
        Dim cMargin As Integer = 30
        Dim i As Integer
        Dim bcolor As Long = RGB(212, 212, 212)

        Dim pCell1 As c印刷_Cell
        Dim pCell2 As c印刷_Cell

        Dim 目標no1 As Integer = 240, 目標no2 As Integer
        目標no2 = 目標no1 / 4
        Dim 見出width As Integer = printWidth - 2280
        Dim 備考width As Integer = printWidth - 見出width
        Dim n As Integer

        n = 0

        ' Arrays shorter than 2 are extended so that index 1, read below, exists.
        If s.見出し.Length <= 1 Then
            ReDim Preserve s.見出し(1)
        End If
        If s.本文.Length <= 1 Then
            ReDim Preserve s.本文(1)
        End If


        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            If printType = 1 Then
                .top = RefTop
            Else
                .top = RefTop
            End If
            .left = 0
            ' Frame height follows the heading array. It matches the body lines only because
            ' PrintKeikakusyo gives both arrays the same length.
            .height = (s.見出し.Length - 1) * 40 + 10
            .width = 見出width

        End With

        pCell2 = pCell1

        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            ' Only the first heading line is printed.
            .Text1 = s.見出し(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        ' The body frame is copied to the right of the heading frame and keeps its top and height.
        pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.右へ)
        pCell1.width = 備考width

        pCell2 = pCell1
        pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
        With pCell1
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = s.本文(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .top = .top + 10
            .left = .left + 1
            .height = 40
        End With
        ' Each further body line is copied down from the previous one.
        For i = 2 To s.本文.Length - 1
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.下へ)
            pCell1.Text1 = s.本文(i)
        Next

        RefTop = pCell1.top + pCell1.height

    End Sub

    ''' <summary>
    ''' Builds an office-name line at top 1770. When PropRes.DlgKeikakusyoPrtSyomei is set, it adds
    ''' a consent box with explanation-date, user-signature and 印 cells. A 署名欄 value above 0 changes
    ''' the wording and adds a 交付日 row 90 above the date label.
    ''' </summary>
    Private Sub printKeikakusyoFooter(printType As Integer, pdList As List(Of c印刷_Cell), kd1 As cデータ_計画書_計画書1, ByRef RefTop As Integer, printWidth As Integer)
        Dim tw As Integer
        Dim pCell1 As c印刷_Cell
        Dim pCell2 As c印刷_Cell

        Dim caption(0) As String
        Dim bcolor As Long = RGB(212, 212, 212)
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = tw + 20

            .width = 0
            .top = 1200 + 420
            .height = 0
        End With
        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            .Text1 = "居宅介護支援事業者："
            Dim cj As cCashJigyosyo
            For Each cj In mCashManager.mJigyosyoJoho_V2
                If cj Is Nothing = False Then
                    If cj.PK_サービス事業者 <> "" Then
                        ' Picks the first cached office that has a key, passes GetTantoService(43)
                        ' and has a 事業所番号 matching the plan-1 record; GetKobetuMeisyo(43) supplies
                        ' the appended name.
                        If cj.GetTantoService(43) = True Then
                            If kd1.支援事業所_番号 = cj.事業所番号 Then
                                .Text1 = .Text1 & cj.GetKobetuMeisyo(43)
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next

            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = tw + 20

            .width = 0
            .top = 1550 + 220
            .height = 0
        End With


        '２006/10/26 小規模多機能
        If PropRes.DlgKeikakusyoPrtSyomei = True Then
            '利用者署名欄 
            '明示する
            '小規模多機能

            pCell1 = New c印刷_Cell
            pdList.Add(pCell1)
            With pCell1
                .left = tw + 400
                .width = printWidth - .left
                ' The outer box runs from 1635 to 1745, above the office line at 1770.
                .top = 1425 + 200 + 10
                .height = 110
            End With

            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
            With pCell1
                .left = .left + 10
                .width = .width - 20
                .top = .top + 10
                .height = .height - 20
            End With

            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
            With pCell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                If PropIni.計画書_居宅_署名欄 > 0 Then
                    .Text1 = "上記の内容について交付及び説明を受け同意いたします。"
                Else
                    .Text1 = "上記の内容について説明を受け同意いたします。"
                End If

                .width = 860
            End With
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .TextAlignH = en.印刷セル_テキスト印刷位置.中心寄せ
                .Text1 = "説明・同意日"
                .width = 250
            End With
            pCell2 = pCell1
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .Text1 = "　　　　　　年　　月　　日"
                .width = 440
            End With
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .Text1 = "利用者署名・捺印"
                .width = 320
            End With
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = "印 "
                .width = printWidth - 10 - .left
            End With

            If PropIni.計画書_居宅_署名欄 > 0 Then
                '交付日, 交付者署名・捺印
                pCell1 = pCell1.CellCopy(pCell2, pdList, en.印刷セル_コピー方向.同位置)
                ' Copied from the date label cell and moved up 90, so the 交付日 row lines up with
                ' the date label's column.
                With pCell1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中心寄せ
                    .Text1 = "交付日"
                    .top = .top - 90
                    .height = 65
                End With
                pCell2 = pCell1
                pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
                With pCell1
                    .Text1 = "　　　　　　年　　月　　日"
                    .width = 440
                End With
                pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
                With pCell1
                    .Text1 = "交付者署名・捺印"
                    .width = 320
                End With
                pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
                With pCell1
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                    .Text1 = "印 "
                    .width = printWidth - 10 - .left
                End With

            End If

        End If
        '2006/10/26 ここまで
    End Sub

    ''' <summary>
    ''' First-page footer. It prints the office name at top 1770 and, when 計画書_居宅_署名欄 is 0 or 2, a
    ''' consent box whose left text is the configured agreement sentence. Positions are fixed, so
    ''' RefTop is neither read nor updated.
    ''' </summary>
    Private Sub PrintKeikakusyo4Footer(printType As Integer, kd1 As cデータ_計画書_計画書1, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, printWidth As Integer)
        Dim tw As Integer = 10
        Dim pCell1 As c印刷_Cell

        Dim cMargin As Integer = 30
        Dim caption(0) As String
        Dim bcolor As Long = RGB(212, 212, 212)
        Dim tmpStr(0) As String
        tmpStr = MakeSentence(PropRes.Dlg計画書_利用者同意欄の文章, 18, vbCrLf)
        ReDim Preserve tmpStr(2)


        pCell1 = New c印刷_Cell
        pdList.Add(pCell1)
        With pCell1
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = True
            Dim cj As cCashJigyosyo
            ' The office name is found first and the label is prepended after the loop, so the
            ' label still prints when no office matches.
            For Each cj In mCashManager.mJigyosyoJoho_V2
                If cj Is Nothing = False Then
                    If cj.PK_サービス事業者 <> "" Then
                        If cj.GetTantoService(43) = True Then
                            If kd1.支援事業所_番号 = cj.事業所番号 Then
                                .Text1 = .Text1 & cj.GetKobetuMeisyo(43)
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next
            .Text1 = "居宅介護支援事業者：" & .Text1
            .TextAlignV = en.印刷セル_テキスト印刷位置.上下中心寄せ
            .left = tw + 20
            .width = 0
            .top = 1550 + 220
            .height = 0
        End With
        ' The consent box appears only for 署名欄 values 0 or 2; other values print the office line
        ' alone.
        If PropIni.計画書_居宅_署名欄 = 2 Or PropIni.計画書_居宅_署名欄 = 0 Then


            '明示する
            pCell1 = New c印刷_Cell
            pdList.Add(pCell1)
            With pCell1
                ' The outer box spans x 410 to the right edge and top 1635 to 1745. The next copy
                ' is a second box inset 10 on every side.
                .left = tw + 400 + 0
                .width = printWidth - .left
                .top = 1425 + 200 + 10
                .height = 110
            End With

            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
            With pCell1
                .left = .left + 10
                .width = .width - 20
                .top = .top + 10
                .height = .height - 20
            End With

            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.同位置)
            With pCell1
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = tmpStr(1)
                .Text2 = tmpStr(2)
                .width = 860
            End With
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .TextAlignH = en.印刷セル_テキスト印刷位置.中心寄せ
                .Text1 = "説明・同意日"
                .width = 250
            End With
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .Text1 = "　　　　　　年　　月　　日"
                .width = 440
            End With
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .Text1 = "利用者署名・捺印"
                .width = 320
            End With
            pCell1 = pCell1.CellCopy(pCell1, pdList, en.印刷セル_コピー方向.右へ)
            With pCell1
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .Text1 = "印 "
                ' The 印 cell stretches to 10 short of the right edge.
                .width = printWidth - 10 - .left
            End With
        End If

    End Sub

    Private Sub SyusekiSyaCell(ByRef pCell As c印刷_Cell, Str As String)
        Str = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Str)
        If Len(Str) > 18 Then
            pCell.Fontsize = 9
            Dim wStr() As String

            wStr = MakeSentence(Str, 20)
            ReDim Preserve wStr(2)
            pCell.Text1 = wStr(1)
            pCell.Text2 = wStr(2)
        Else
            pCell.Fontsize = 10
            pCell.Text1 = Str
            pCell.Text2 = ""

        End If

    End Sub
End Class


