' Loads, saves and prints the weekly service schedule sheet, titled 週間サービス計画表, for the selected
' care recipient, building on cデータ_基本. LoadData first reads the main record through the base class
' and writes a new keyed row at once when none exists. It then normalises the two free-text fields
' and fills the Shared lists 計画書_週間リスト (this sheet's weekly entries) and プラン_週間リスト (rows of the
' newest plan in T_予定管理_居宅週間). SaveData_Lock直後 makes the weekly table match 計画書_週間リスト by deleting,
' updating and appending rows, using the query strings that LoadData built through makeWeekSql, so
' LoadData must run first. Print週間計画書 builds one page of c印刷_Cell through the header, grid and
' footer builders in that order and adds it to the caller's page list. Because both lists are
' Shared, saving and printing see whatever the latest load by any instance left in them.
Imports System.Collections.Generic
Imports System.Text
Imports FCLib
Imports FcMireTra.Types
Imports FirstCareV5.cデータ_計画書_計画書3
Imports BelriTix.[Class]

Partial Public Class cデータ_計画書_計画書3
    Inherits cデータ_基本

    ''' <summary>
    ''' Plan-base key of this sheet; for a new record LoadData takes it from the find string it was
    ''' given.
    ''' </summary>
    Public FK_計画_基準 As Integer
    ''' <summary>
    ''' Sheet number; LoadData restores the value held before the base load, so the caller's number
    ''' survives loading.
    ''' </summary>
    Public 計画書番号 As Integer
    ''' <summary>
    ''' Recipient key; set from the selected recipient when a new record is created, and used by the
    ''' print methods to fetch name and gender from the cache.
    ''' </summary>
    Public FK_利用者 As String
    Public 姓名 As String
    ''' <summary>
    ''' Daily-activities text kept as lines joined by vbCr; LoadData pads it to 48 lines and the
    ''' grid prints two of them per hour row.
    ''' </summary>
    Public 主な日常生活上の活動 As String
    ''' <summary>
    ''' Text for services outside the weekly grid; LoadData decodes it with DecodeChar, and the grid
    ''' prints up to two wrapped lines of it below the timetable.
    ''' </summary>
    Public 週単位以外のサービス As String

    ''' <summary>
    ''' Shared, so one list serves every instance: LoadData_週間 replaces it, SaveData_Lock直後 writes
    ''' it back to the weekly table and print週間_明細 draws it.
    ''' </summary>
    Public Shared 計画書_週間リスト As List(Of c週間DB_計画書)
    ''' <summary>
    ''' Shared list holding only the rows of the highest FK_プラン_メイン for the selected recipient;
    ''' rebuilt on each load and left empty when no recipient is selected.
    ''' </summary>
    Public Shared プラン_週間リスト As List(Of c週間DB_データ)
    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports its own class rather
    ''' than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Main sheet table; its name alone decides Is予防.
    ''' </summary>
    Private mTBL_計画書3 As String = ""
    ''' <summary>
    ''' Table of weekly entries; every weekly read, delete and write in this class targets it.
    ''' </summary>
    Private mTBL_計画書_週間 As String = ""
    ''' <summary>
    ''' Delegates with no item list and empty table names.
    ''' </summary>
    Sub New()
        Me.New(Nothing, "", "")
    End Sub
    Sub New(ByVal tblName As String, ByVal tblNameWeek As String)
        Me.New(Nothing, tblName, tblNameWeek)
    End Sub
    ''' <summary>
    ''' Passes the item list and main table to the base, keeps both table names for the later
    ''' queries, and registers five key fields with the base through ModifyList.
    ''' </summary>
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String, ByVal tblNameWeek As String)
        MyBase.New(itemList, tblName)
        mTBL_計画書3 = tblName
        mTBL_計画書_週間 = tblNameWeek
        ModifyList("FK_計画_基準")
        ModifyList("計画書番号")
        ModifyList("FK_利用者")
        ModifyList("姓名")
        ModifyList("主な日常生活上の活動")
    End Sub
    ''' <summary>
    ''' Prevention mode is an exact match of the main table name; the title, the header blocks and
    ''' the footer all branch on it.
    ''' </summary>
    Public ReadOnly Property Is予防() As Boolean
        Get
            Return (mTBL_計画書3 = "T_サービス計画_予防_週間計画表01_基本")
        End Get
    End Property
    ''' <summary>
    ''' Steps run in a fixed order: base load, creation of the row when the key is empty, text
    ''' normalisation, then the weekly lists; the weekly query strings built here are reused later
    ''' by SaveData_Lock直後.
    ''' </summary>
    Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean

        ' The base load may overwrite 計画書番号, so the caller's value is saved here and put back
        ' right after a successful load.
        Dim save計画書番号 As Integer = 計画書番号
        Call PropLog.Debugログ出力("Enter cデータ_計画書_計画書3.LoadData()")
        Dim result As Boolean = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)
        ' On failure nothing below runs, so the Shared weekly lists keep whatever an earlier load
        ' left in them.
        If Not result Then Return result
        計画書番号 = save計画書番号

        Call PropLog.Debugログ出力("Exit cデータ_計画書_計画書3.MyBase.LoadData() 更新キー：" & Me.更新キー & " FK_計画基準：" & Me.FK_計画_基準 & " FK_利用者：" & Me.FK_利用者 & " 週単位：" & 週単位以外のサービス)


        ' An empty 更新キー after loading means no sheet row exists yet, so one is created and written
        ' immediately.
        If "" = Me.更新キー Then
            Call PropLog.Debugログ出力("【追加】 cデータ_計画書_計画書3.LoadData() （条件） "" = 更新キー")
            ' A new GUID key and the selected recipient are assigned; FK_計画_基準 is then the text
            ' after the first apostrophe of defaultFindStr converted by fc.ToInt (with no
            ' apostrophe, InStr gives 0 and Mid starts at the first character).
            Me.更新キー = Guid.NewGuid.ToString
            Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            ' DBに UPDATE 実行。

            Me.FK_計画_基準 = FCLib.fc.ToInt(Mid(defaultFindStr, InStr(defaultFindStr, "'") + 1), False)

            ' The recipient's name is copied from the cache so the new row carries it.
            Dim f利用者 As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
            Me.姓名 = f利用者.simei

            ' The filter only serves to open an updatable recordset on the main table; Append adds
            ' the new row and Update writes the key, base, number, recipient and name.
            Dim wAdo As FCLib.cAdo = FCLib.fc.AdoObj_Upd
            With wAdo
                .GetRs_Update(mTBL_計画書3, "[更新キー] Is Null")
                .Append()
                .SetString("更新キー", Me.更新キー)
                .SetInt("FK_計画_基準", Me.FK_計画_基準)
                .SetInt("計画書番号", Me.計画書番号)
                .SetString("FK_利用者", Me.FK_利用者)
                .SetString("姓名", Me.姓名)
                .Update()
            End With

        End If

        ' DBの値を複合化。
        Call PropLog.Debugログ出力("Enter cデータ_計画書_計画書3.LoadData() Decode週単位：" & 週単位以外のサービス)
        週単位以外のサービス = fc.s文字関係.DecodeChar(週単位以外のサービス, True)
        Call PropLog.Debugログ出力("Exit cデータ_計画書_計画書3.LoadData() Decode週単位：" & 週単位以外のサービス)

        ' Splits the activities text on vbCr and pads the array so indexes 0 to 47 exist; e.g. a
        ' stored "a", vbCr, "b" becomes 48 entries, and the loop rejoins them as "a", "b" and 46
        ' empty lines.
        Dim tempStr() As String = Split(主な日常生活上の活動, vbCr)
        tempStr = fc.s文字関係.RedimPreserve(tempStr, 47)
        主な日常生活上の活動 = ""

        ' A vbCr goes before every element but the first, so 48 elements always give 47 separators
        ' and the 48-line shape the grid reads.
        For i As Integer = 0 To 47
            If 0 < i Then 主な日常生活上の活動 = 主な日常生活上の活動 & vbCr
            主な日常生活上の活動 = 主な日常生活上の活動 & tempStr(i)
        Next
        ' The weekly query extends this sheet's own find string, so it selects only this sheet's
        ' entries that have a 居宅週間 key.
        makeWeekSql(defaultFindStr & " And [PK_計画_居宅週間] Is Not Null")
        ' The result of the two weekly loads becomes the result of LoadData.
        Dim wResult As Boolean = LoadData_週間()

        Call PropLog.Debugログ出力("Return 直前 cデータ_計画書_計画書3.LoadData() 週単位：" & 週単位以外のサービス)
        Return wResult
    End Function

    ''' <summary>
    ''' Find string for the updatable weekly recordset in SaveData_Lock直後; set by makeWeekSql.
    ''' </summary>
    Private mWeekFindStr As String = ""
    ''' <summary>
    ''' Full SELECT on the weekly table, used by LoadData_週間 and again by SaveData_Lock直後 to reread
    ''' the stored rows.
    ''' </summary>
    Private mWeekSqlStr As String = ""
    ''' <summary>
    ''' Appends a lower bound on [サービス開始日時] to the find string and builds the SELECT from the weekly
    ''' table name, the AdoMakeSqlWhere text and that find string; both are kept in fields for the
    ''' later reads and writes.
    ''' </summary>
    Private Overloads Sub makeWeekSql(ByVal findStr As String)
        mWeekFindStr = findStr & " And [サービス開始日時] >= '2099-01-01'"
        mWeekSqlStr = String.Format("Select * From [{0}] {1} {2}", mTBL_計画書_週間, FCLib.mAdo.AdoMakeSqlWhere("", False), mWeekFindStr)
    End Sub
    ''' <summary>
    ''' Replaces the Shared weekly list with one c週間DB_計画書 per row of the weekly query, then hands
    ''' the same cAdo on to the plan load, whose result it returns.
    ''' </summary>
    Private Function LoadData_週間() As Boolean

        計画書_週間リスト = New System.Collections.Generic.List(Of c週間DB_計画書)

        Dim wAdo As FCLib.cAdo = FCLib.fc.AdoObj_Seq
        wAdo.GetRs(mWeekSqlStr)
        While Not wAdo.EOF
            Dim w計画書_週間 As New c週間DB_計画書
            w計画書_週間.LoadData_Ado(wAdo)
            計画書_週間リスト.Add(w計画書_週間)
            wAdo.MoveNext()
        End While

        Return LoadData_プラン週間(wAdo)
    End Function
    ''' <summary>
    ''' Runs on the cAdo left by LoadData_週間; with no selected recipient it returns True and leaves
    ''' the list empty.
    ''' </summary>
    Private Function LoadData_プラン週間(ByVal adoObj As FCLib.cAdo) As Boolean

        プラン_週間リスト = New System.Collections.Generic.List(Of c週間DB_データ)
        ' 本来はSQL発行を行わないとリストを作成できないが、現在のProviderは選択行を取得することができないので、
        ' loadDataが呼ばれた時に
        If "" = mFirstCare_共通情報.Selected利用者Key Then Return True
        ' lastKey stays empty until a row is read, so the first row is always taken.
        Dim lastKey As String = ""
        With adoObj
            ' Rows for the selected recipient, highest FK_プラン_メイン first; apostrophes in the key
            ' are doubled so the SQL literal stays intact.
            .GetRs_SelectAll("T_" & "予定管理_居宅週間", String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), "[FK_プラン_メイン] Desc")
            While Not .EOF
                ' Stops at the first row whose plan key differs from the previous one, so only
                ' rows sharing the top key are kept; e.g. keys B, B, A give two rows.
                If "" <> lastKey AndAlso .GetString("FK_プラン_メイン") <> lastKey Then Exit While

                Dim w居宅_週間 As New c週間DB_データ()
                w居宅_週間.LoadData_Ado(adoObj)
                プラン_週間リスト.Add(w居宅_週間)
                lastKey = .GetString("FK_プラン_メイン")

                .MoveNext()
            End While
        End With

        Return True
    End Function


    ''' <summary>
    ''' Runs while the sheet is locked and makes the weekly table match 計画書_週間リスト in three passes:
    ''' delete stored rows missing from the list, update rows whose key matches, append the rest.
    ''' Needs mWeekSqlStr and mWeekFindStr from an earlier LoadData, and returns True at the end.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        ' リストから削除された項目を検出して削除。
        Dim wList As New List(Of c週間DB_計画書)
        ' Rereads the rows now stored for this sheet so they can be compared with the edited list.
        adoObj.GetRs(mWeekSqlStr)
        While Not adoObj.EOF
            Dim w計画書_週間 As New c週間DB_計画書
            w計画書_週間.LoadData_Ado(adoObj)
            wList.Add(w計画書_週間)
            adoObj.MoveNext()
        End While
        Dim delSql As New FCLib.cSqlString
        ' A stored row survives only if some list entry has the same 更新キー; each stored row is
        ' checked by a linear search of the list.
        For Each l1項目 As c週間DB_計画書 In wList
            Dim bExist As Boolean = False
            For Each l2項目 As c週間DB_計画書 In 計画書_週間リスト
                If l1項目.更新キー = l2項目.更新キー Then
                    bExist = True
                    Exit For
                End If
            Next
            If Not bExist Then
                ' Each missing key is collected as a quoted item, comma-separated.
                delSql.Add(l1項目.更新キー, "'", ",", "")
            End If
        Next
        If Not delSql.IsEmpty Then
            ' Opens exactly the rows named by the collected keys and deletes them one by one; the
            ' pass is skipped when nothing is missing.
            adoObj.GetRs_Update(mTBL_計画書_週間, delSql.Text("更新キー", False, False))
            While Not adoObj.EOF
                adoObj.Delete()
                adoObj.Update()
                adoObj.MoveNext()
            End While
        End If

        ' Insert candidates are the list entries with a non-empty FK_利用者; an entry without it is
        ' never appended, though a stored row with its key is still updated in the next pass.
        Dim w追加_計画書_週間_別紙 As New List(Of c週間DB_計画書)
        For Each l3項目 As c週間DB_計画書 In 計画書_週間リスト
            If "" = l3項目.FK_利用者 Then
                ' 追加・更新できない
            Else
                w追加_計画書_週間_別紙.Add(l3項目)
            End If
        Next

        ' Second pass over this sheet's stored rows: a row whose 更新キー matches a list entry is
        ' overwritten from that entry, with FK_利用者 reset to the selected recipient.
        adoObj.GetRs_Update(mTBL_計画書_週間, mWeekFindStr)
        While Not adoObj.EOF
            For Each w計画書_週間 As c週間DB_計画書 In 計画書_週間リスト
                If w計画書_週間.更新キー = adoObj.GetString("更新キー") Then
                    w計画書_週間.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
                    w計画書_週間.SaveData_Ado(adoObj)
                    adoObj.Update()
                    ' Removing the entry marks it as already stored, so it is not appended again
                    ' below.
                    w追加_計画書_週間_別紙.Remove(w計画書_週間)
                End If
            Next
            adoObj.MoveNext()
        End While

        ' Entries still left have no stored row and are appended, again given the selected
        ' recipient's key.
        For Each l2項目 As c週間DB_計画書 In w追加_計画書_週間_別紙
            adoObj.Append()
            l2項目.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            l2項目.SaveData_Ado(adoObj)
            adoObj.Update()
        Next


        Return True
    End Function
    ''' <summary>
    ''' Prevention overload that also takes the center name; the name and gender arguments are
    ''' always replaced by cache values for FK_利用者. It builds one page from header, grid and footer,
    ''' logs each cell and adds the page to pAllDataList; if any step throws, it reports the error,
    ''' returns False and adds nothing.
    ''' </summary>
    Public Function Print週間計画書(ByVal i利用者_氏名 As String, ByVal i利用者_性別 As String _
                                     , ByVal i予防_計画書作成年月日 As Date, ByVal i予防_計画書No As Integer, ByVal i予防_包括支援センター_名称 As String _
                                     , ByVal pAllDataList As List(Of List(Of c印刷_Cell))) As Boolean
        Dim result As Boolean = False
        Try
            Dim f利用者 As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
            i利用者_氏名 = f利用者.simei
            i利用者_性別 = f利用者.seibetu

            ' One list per printed page; the header, grid and footer builders all append to it.
            Dim para As New List(Of c印刷_Cell)
            ' Page width in print units; every full-width span and right-anchored position comes
            ' from it, e.g. the creation-date box left = 2770 - 570 = 2200.
            Dim printWidth As Integer = 2770
            print週間_ヘッダ(para, i利用者_氏名, i利用者_性別, i予防_計画書作成年月日, i予防_計画書No, i予防_包括支援センター_名称, printWidth)
            print週間_明細(para, printWidth)
            print週間_フッタ(para, printWidth)
            ' Debug trace only: each non-null cell is logged as comma-separated key=value pairs of
            ' its position, size, texts, font and colors; the page itself is not changed.
            For i As Integer = 0 To para.Count - 1
                If Not para(i) Is Nothing Then

                    With para(i)

                        Dim w印字 As New cSqlString
                        w印字.Add("L=" & .Left, "", ",", "")
                        w印字.Add("T=" & .Top, "", ",", "")
                        w印字.Add("W=" & .Width, "", ",", "")
                        w印字.Add("H=" & .Height, "", ",", "")
                        w印字.Add("T1=" & .Text1, "", ",", "")
                        w印字.Add("T2=" & .Text2, "", ",", "")
                        w印字.Add("T3=" & .Text3, "", ",", "")
                        w印字.Add("FN=" & .FontName, "", ",", "")
                        w印字.Add("FS=" & .Fontsize, "", ",", "")
                        w印字.Add("FB=" & .FontBold, "", ",", "")
                        w印字.Add("FC=" & .FontColor.ToString, "", ",", "")
                        w印字.Add("BC=" & .BackColor.ToString, "", ",", "")
                        w印字.Add("Ns=" & .NoShow, "", ",", "")
                        Call FCLib.PropLog.Debugログ出力(i & " ----- " & w印字.Text("", False, True))
                    End With
                End If
            Next
            ' Added only after all builders succeed, so a failed page never reaches the caller's
            ' list.
            pAllDataList.Add(para)
        Catch ex As Exception

            ' fc._Exception reports the failure, and False is returned.
            fc._Exception("計画書（週間）の印刷でエラーが発生")
            Return result
        End Try

        result = True
        Return result
    End Function
    ''' <summary>
    ''' Overload without the center name; name and gender are fetched from the cache only when the
    ''' passed name is empty, so a caller-supplied name is printed as given. The rest follows the
    ''' same flow as the overload above.
    ''' </summary>
    Public Function Print週間計画書(ByVal i利用者_氏名 As String, ByVal i利用者_性別 As String _
                                     , ByVal i予防_計画書作成年月日 As Date, ByVal i予防_計画書No As Integer, ByVal pAllDataList As List(Of List(Of c印刷_Cell))) As Boolean
        Dim result As Boolean = False
        Try
            If "" = i利用者_氏名 Then
                Dim f利用者 As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)
                i利用者_氏名 = f利用者.simei
                i利用者_性別 = f利用者.seibetu
            End If
            Dim para As New List(Of c印刷_Cell)
            Dim printWidth As Integer = 2770
            ' This header overload reads the center and provider names from the cache itself and
            ' prints the recipient name unmasked.
            print週間_ヘッダ(para, i利用者_氏名, i利用者_性別, i予防_計画書作成年月日, i予防_計画書No, printWidth)
            print週間_明細(para, printWidth)
            print週間_フッタ(para, printWidth)
            For i As Integer = 0 To para.Count - 1
                If Not para(i) Is Nothing Then

                    With para(i)

                        Dim w印字 As New cSqlString
                        w印字.Add("L=" & .Left, "", ",", "")
                        w印字.Add("T=" & .Top, "", ",", "")
                        w印字.Add("W=" & .Width, "", ",", "")
                        w印字.Add("H=" & .Height, "", ",", "")
                        w印字.Add("T1=" & .Text1, "", ",", "")
                        w印字.Add("T2=" & .Text2, "", ",", "")
                        w印字.Add("T3=" & .Text3, "", ",", "")
                        w印字.Add("FN=" & .FontName, "", ",", "")
                        w印字.Add("FS=" & .Fontsize, "", ",", "")
                        w印字.Add("FB=" & .FontBold, "", ",", "")
                        w印字.Add("FC=" & .FontColor.ToString, "", ",", "")
                        w印字.Add("BC=" & .BackColor.ToString, "", ",", "")
                        w印字.Add("Ns=" & .NoShow, "", ",", "")
                        Call FCLib.PropLog.Debugログ出力(i & " ----- " & w印字.Text("", False, True))
                    End With
                End If
            Next
            pAllDataList.Add(para)
        Catch ex As Exception

            fc._Exception("計画書（週間）の印刷でエラーが発生")
            Return result
        End Try

        result = True
        Return result
    End Function

    ''' <summary>
    ''' Header for the overload with a center name: form label, title, creation date, recipient row,
    ''' a prevention-only block and a bold rule under the recipient row. All positions are fixed
    ''' print units, and several text cells are given Width 0.
    ''' </summary>
    Private Sub print週間_ヘッダ(ByVal pdList As List(Of c印刷_Cell), ByVal i利用者_氏名 As String, ByVal i利用者_性別 As String _
                                     , ByVal i予防_計画書作成年月日 As Date, ByVal i予防_計画書No As Integer, ByVal i予防_包括支援センター_名称 As String _
                                     , ByVal printWidth As Integer)
        Dim txt辞書() As String = New String(0) {}
        Dim BCcolor As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim w印刷_Cell As New c印刷_Cell
        pdList.Add(w印刷_Cell)
        With w印刷_Cell

            ' Form label at the top left: 190 wide, top 30, height 60.
            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            .Text1 = "第３表"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Left = 0 : .Top = 30 * 1 : .Height = 30 * 2 : .Width = 190
        End With
        w印刷_Cell = New c印刷_Cell
        pdList.Add(w印刷_Cell)
        With w印刷_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 15 : .FontBold = True
            .Text1 = "週間サービス計画表"
            ' The title gains a prevention prefix, and a draft suffix when the ini option for
            ' draft printing is on.
            If Is予防 Then
                .Text1 = "介護予防 " & .Text1
                If PropIni_.Is予防サービス計画印刷_原案印刷 Then
                    .Text1 = .Text1 & "（原案）"
                End If
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
            .NoFrame = True
            .Left = 0 : .Top = 50 : .Height = 0 : .Width = printWidth
        End With

        ' Non-prevention sheets get the creation date from the shared helper at the top right:
        ' width 570, left 2770 - 570 = 2200, height 50.
        If Is予防 Then
        Else
            サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, w印刷_Cell, 0, printWidth - 57 * 10, 57 * 10, 50)
        End If

        w印刷_Cell = New c印刷_Cell ' フォントサイズが確定しているセルはここで作成。
        pdList.Add(w印刷_Cell)
        ' The recipient label's top is kept in cTop利用者 so the gender row and the rule line align
        ' with it.
        Dim cTop利用者 As Integer
        Dim cWidth利用者 As Integer
        Dim cLeft利用者 As Integer
        With w印刷_Cell
            .FontName = "ＭＳ Ｐゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
            .Left = 60 : .Top = 70 * 2 ' Heightは自動拡張
            cLeft利用者 = .Left
            cWidth利用者 = .Width
            cTop利用者 = .Top
        End With
        ' A CellCopy with 同位置 starts from the previous cell's settings, so only the changed
        ' properties are set below.
        w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w印刷_Cell
            ' Names longer than 8 characters drop to font size 8.
            If Len(i利用者_氏名) > 8 Then
                .Fontsize = 8
                .FontBold = False
            Else
                .Fontsize = 10
                .FontBold = False
            End If
            ' The printed name passes through ConvertSecretString with the ini option for
            ' suppressing personal information on plans.
            .Text1 = m印刷処理.ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, i利用者_氏名, 0)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            ' X positions of the recipient row: label 60, name 280, 様 650, gender label 730,
            ' gender 830.
            .Left = 140 * 2
            .Width = 0
        End With
        w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w印刷_Cell
            .Fontsize = 9 : .FontBold = False
            .Text1 = "様"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Left = 65 * 10
        End With
        w印刷_Cell = New c印刷_Cell ' フォントサイズが確定しているセルはここで作成。
        pdList.Add(w印刷_Cell)
        With w印刷_Cell
            .FontName = "ＭＳ Ｐゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "性別："
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
            .Left = 73 * 10
            ' Same top as the recipient label, so both sit on one line.
            .Top = cTop利用者
        End With
        w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w印刷_Cell
            .Fontsize = 10 : .FontBold = False
            .Text1 = i利用者_性別
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Left = 83 * 10
            .Width = 0
        End With

        ' Prevention-only block: creation date, sheet number, center name and consigned provider.
        If Is予防 Then
            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
                ' With this ini option on, today's date replaces the passed date; the parameter is
                ' ByVal, so only this printout changes.
                If PropIni.計画書_予防_週間計画表の作成日は当日 Then i予防_計画書作成年月日 = Now()
                .Text1 = "作成年月日　" & fc.d日付関係.__和暦YMD_MyDate内部用(i予防_計画書作成年月日, "")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
                .Width = 0
                ' Date at 950, number at 1600.
                .Left = 95 * 10
            End With
            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .Fontsize = 10 : .FontBold = False
                .Text1 = "No. " & i予防_計画書No
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Left = 160 * 10
                .Width = 0
            End With
            '  --------------------------------------
            '   利用者基本情報  &  サービス利用票 を参照する。
            '  --------------------------------------
            Dim f利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            ' Insurance data for the selected recipient, read with the resource date used for the
            ' out-of-frame creation date.
            Dim f保険 As cCashHokensyo = f利用者.GetHokensyoInf(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, True, "")
            Dim cs包括支援センタ1 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(f保険.HokatuJigyosyoNo)

            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .Fontsize = 9 : .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Text1 = "担当地域包括支援センター："
                ' Center label at 1750; the name cell goes 420 further right, at 2170.
                .Left = 1750 : .Width = 0
            End With
            Dim w印刷_Cell_包括支援センター名 As c印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell_包括支援センター名
                .Left = .Left + 42 * 10
                ' A Nothing name becomes empty text so Length can be read.
                If i予防_包括支援センター_名称 Is Nothing Then i予防_包括支援センター_名称 = String.Empty
                ' Over 18 characters: font 6 and wrapped at 27 by MakeSentence; ReDim Preserve
                ' makes indexes 1 and 2 exist even for a short result, and those two lines are
                ' printed. Otherwise at most the first 18 characters print on one line.
                If i予防_包括支援センター_名称.Length > 18 Then
                    .Fontsize = 6

                    Dim sentence() As String = m印刷処理.MakeSentence(i予防_包括支援センター_名称, 27, vbCrLf, False)
                    ReDim Preserve sentence(2)

                    .Text1 = sentence(1)
                    .Text2 = sentence(2)
                Else
                    .Text1 = Mid(i予防_包括支援センター_名称, 1, 18)
                End If

            End With

            Dim strJigyosyoName As String
            Dim strJigyosyoNo As String
            Dim str加算届出者名 As String
            strJigyosyoName = ""
            strJigyosyoNo = ""
            str加算届出者名 = ""

            Dim wCashSvkc As String = "46"
            Dim str加算届出都道府県 As String = ""
            Dim str加算届出年月日 As String = ""
            ' Reads the company's provider number for the code in wCashSvkc; that number is then
            ' the key for the provider cache lookup below.
            mCashManager.Get自社情報_JigyosyoNo(wCashSvkc, strJigyosyoNo, strJigyosyoName, str加算届出者名, False, False, str加算届出都道府県, str加算届出年月日)
            Dim csその他1 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(strJigyosyoNo)
            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .Fontsize = 9 : .FontBold = False
                .Text1 = "委託先居宅介護支援事業者："
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                ' Copied from the center label, not from its name cell, so it shares left 1750 and
                ' sits 45 units higher.
                .Top = .Top - 45
                .Width = 0
            End With
            Dim w印刷_Cell_居宅支援 As c印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell_居宅支援
                .Left = .Left + 42 * 10
                ' Same 18/27 rule as the center name; a wrapped name also moves up 5 so its two
                ' lines stay in the row.
                Dim str居宅名 As String = csその他1.GetKobetuMeisyo(46)
                If str居宅名.Length > 18 Then
                    .Fontsize = 6

                    Dim sentence() As String = m印刷処理.MakeSentence(str居宅名, 27, vbCrLf, False)
                    ReDim Preserve sentence(2)

                    .Text1 = sentence(1)
                    .Text2 = sentence(2)
                    .Top = .Top - 5
                Else
                    .Text1 = Mid(str居宅名, 1, 18)
                End If
            End With
        End If

        ' 罫線
        w印刷_Cell = New c印刷_Cell
        ' Bold horizontal rule under the recipient row: top 140 + 6 = 146, running from 60 to the
        ' right edge (width 2710).
        pdList.Add(w印刷_Cell)
        With w印刷_Cell

            .AttrLine = True : .FrameBold = 4 : .Left = 60 : .Top = cTop利用者 + 6 : .Height = 0
            .Width = printWidth - .Left
        End With
    End Sub

    ''' <summary>
    ''' Header without the center-name argument. It differs from the overload above in four ways: no
    ''' draft suffix, a creation date built inline from the resource setting on non-prevention
    ''' sheets, the name printed unmasked, and center and provider names read from the cache and cut
    ''' to 14 characters.
    ''' </summary>
    Private Sub print週間_ヘッダ(ByVal pdList As List(Of c印刷_Cell), ByVal i利用者_氏名 As String, ByVal i利用者_性別 As String _
                                     , ByVal i予防_計画書作成年月日 As Date, ByVal i予防_計画書No As Integer _
                                     , ByVal printWidth As Integer)
        Dim txt辞書() As String = New String(0) {}
        Dim BCcolor As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim w印刷_Cell As New c印刷_Cell
        pdList.Add(w印刷_Cell)
        With w印刷_Cell

            .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
            .Text1 = "第３表"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .Left = 0 : .Top = 30 * 1 : .Height = 30 * 2 : .Width = 190
        End With
        w印刷_Cell = New c印刷_Cell
        pdList.Add(w印刷_Cell)
        With w印刷_Cell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 15 : .FontBold = True
            .Text1 = "週間サービス計画表"
            If Is予防 Then
                .Text1 = "介護予防 " & .Text1
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
            .NoFrame = True
            .Left = 0 : .Top = 50 : .Height = 0 : .Width = printWidth
        End With

        If Is予防 Then
        Else
            w印刷_Cell = New c印刷_Cell
            pdList.Add(w印刷_Cell)
            With w印刷_Cell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
                ' Same box as the helper gives the other overload: width 570, left 2200, top 0,
                ' height 50.
                .Text1 = "作成年月日　" & fc.d日付関係.__和暦YMD_MyDate内部用(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, "")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
                .Width = 57 * 10
                .Left = printWidth - .Width
                .Top = 0
                .Height = 50
            End With
        End If

        w印刷_Cell = New c印刷_Cell ' フォントサイズが確定しているセルはここで作成。
        pdList.Add(w印刷_Cell)
        Dim cTop利用者 As Integer
        Dim cWidth利用者 As Integer
        Dim cLeft利用者 As Integer
        With w印刷_Cell
            .FontName = "ＭＳ Ｐゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "利用者名"
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
            .Left = 60 : .Top = 70 * 2 ' Heightは自動拡張
            cLeft利用者 = .Left
            cWidth利用者 = .Width
            cTop利用者 = .Top
        End With
        w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w印刷_Cell
            If Len(i利用者_氏名) > 8 Then
                .Fontsize = 8
                .FontBold = False
            Else
                .Fontsize = 10
                .FontBold = False
            End If
            .Text1 = i利用者_氏名
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Left = 140 * 2
            .Width = 0
        End With
        w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w印刷_Cell
            .Fontsize = 9 : .FontBold = False
            .Text1 = "様"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Left = 65 * 10
        End With
        w印刷_Cell = New c印刷_Cell ' フォントサイズが確定しているセルはここで作成。
        pdList.Add(w印刷_Cell)
        With w印刷_Cell
            .FontName = "ＭＳ Ｐゴシック" : .Fontsize = 9 : .FontBold = False
            .Text1 = "性別："
            .NoFrame = True
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
            .Left = 73 * 10
            .Top = cTop利用者
        End With
        w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With w印刷_Cell
            .Fontsize = 10 : .FontBold = False
            .Text1 = i利用者_性別
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Left = 83 * 10
            .Width = 0
        End With

        If Is予防 Then
            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False
                If PropIni.計画書_予防_週間計画表の作成日は当日 Then i予防_計画書作成年月日 = Now()
                .Text1 = "作成年月日　" & fc.d日付関係.__和暦YMD_MyDate内部用(i予防_計画書作成年月日, "")
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
                .Width = 0
                .Left = 95 * 10
            End With
            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .Fontsize = 10 : .FontBold = False
                .Text1 = "No. " & i予防_計画書No
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .Left = 160 * 10
                .Width = 0
            End With
            '  --------------------------------------
            '   利用者基本情報  &  サービス利用票 を参照する。
            '  --------------------------------------

            Dim f利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
            Dim f保険 As cCashHokensyo = f利用者.GetHokensyoInf(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, True, "")
            Dim cs包括支援センタ1 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(f保険.HokatuJigyosyoNo)

            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .Fontsize = 10 : .FontBold = False
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                ' Label and name share one cell at 1800.
                .Text1 = "担当地域包括支援センター：" & Mid(cs包括支援センタ1.GetKobetuMeisyo(46), 1, 14) : .Left = 180 * 10 : .Width = 0
            End With

            Dim strJigyosyoName As String
            Dim strJigyosyoNo As String
            Dim str加算届出者名 As String
            strJigyosyoName = ""
            strJigyosyoNo = ""
            str加算届出者名 = ""

            Dim wCashSvkc As String = "46"
            Dim str加算届出都道府県 As String = ""
            Dim str加算届出年月日 As String = ""
            mCashManager.Get自社情報_JigyosyoNo(wCashSvkc, strJigyosyoNo, strJigyosyoName, str加算届出者名, False, False, str加算届出都道府県, str加算届出年月日)
            Dim csその他1 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(strJigyosyoNo)
            w印刷_Cell = w印刷_Cell.CellCopy(w印刷_Cell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With w印刷_Cell
                .Fontsize = 10 : .FontBold = False
                .Text1 = "委託先居宅介護支援事業者：" & Mid(csその他1.GetKobetuMeisyo(46), 1, 14)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                ' Placed 40 units above the center line.
                .Top = .Top - 4 * 10
                .Width = 0
            End With
        End If

        ' 罫線
        w印刷_Cell = New c印刷_Cell
        pdList.Add(w印刷_Cell)
        With w印刷_Cell

            ' Same rule as in the other overload: top 146, from 60 to the page edge.
            .AttrLine = True : .FrameBold = 4 : .Left = 60 : .Top = cTop利用者 + 6 : .Height = 0
            .Width = printWidth - .Left
        End With
    End Sub
    ''' <summary>
    ''' Builds the timetable. Columns: left margin 60, band column 75, time column 110, seven day
    ''' columns of 280, then the activities column to the page edge. Rows: a 40-high header, then 24
    ''' rows of 57, one per hour from 4:00. Entries are placed by start time of day and sized by
    ''' duration.
    ''' </summary>
    Private Sub print週間_明細(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        Dim txt辞書() As String = New String(0) {}
        Dim BCcolor As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        Dim 第1列幅 As Integer = 75
        Dim 時間列幅 As Integer = 110
        Dim 曜列幅 As Integer = 280
        Dim 第1行目高さ As Integer = 40 ' 曜日表示行
        ' Height of one hour; every vertical position below is a multiple or fraction of it.
        Dim 行高さ As Integer = 57
        Dim 左余白 As Integer = 60
        Dim wCell As c印刷_Cell, cellFrame As c印刷_Cell
        wCell = New c印刷_Cell
        pdList.Add(wCell)

        ' ﾟﾟﾟ-----------------------------------------------
        ' 罫線の枠設定          ※デフォルトでは 2 が設定されている。
        wCell.FrameBold = 4 : wCell.Left = 左余白 : wCell.Width = 第1列幅 : wCell.Top = 160
        wCell.Height = 第1行目高さ
        ' Bottom of the header row (160 + 40 = 200); the top of the 4:00 row and the origin for
        ' entry positions.
        Dim 罫線の終端 As Integer = wCell.Top + wCell.Height
        ' cellFrame holds a column's header cell so the next column can be copied to its right.
        cellFrame = wCell
        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With wCell
            ' Band labels stack downward with heights in hours of 2, 2, 4, 6, 4 and 6, i.e. 4–6,
            ' 6–8, 8–12, 12–18, 18–22 and 22–4, together the 24 rows.
            .Text1 = "深" : .Text2 = "夜" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央 : .Height = 行高さ * 2
        End With
        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With wCell
            .Text1 = "早" : .Text2 = "朝" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央 : .Height = 行高さ * 2
        End With
        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With wCell
            .Text1 = "午" : .Text2 = "前" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央 : .Height = 行高さ * 4
        End With
        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With wCell
            .Text1 = "午" : .Text2 = "後" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央 : .Height = 行高さ * 6
        End With

        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With wCell
            .Text1 = "夜" : .Text2 = "間" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央 : .Height = 行高さ * 4
        End With
        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With wCell
            .Text1 = "深" : .Text2 = "夜" : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央 : .Height = 行高さ * 6
        End With

        wCell = New c印刷_Cell
        pdList.Add(wCell)
        With wCell

            .FontName = "ＭＳ ゴシック" : .Fontsize = 9
            .Text1 = "　　週単位以外の"
            .Text2 = "　　　サービス"
            ' Non-weekly box below the grid: top 200 + 57×24 + 20 = 1588, height 70, width 400.
            .Left = 左余白 : .FrameBold = 4 : .Top = 罫線の終端 + 行高さ * 24 + 10 + 10
            .Height = 30 * 2 + 10
            .Width = 400
        End With
        Call PropLog.Debugログ出力("印刷直前 cデータ_計画書_計画書3.Print週間_明細() MakeSentence前：" & 週単位以外のサービス)

        txt辞書 = m印刷処理.MakeSentence(週単位以外のサービス, 23 * 3, vbCrLf, False)
        ReDim Preserve txt辞書(2)
        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With wCell

            .Text1 = txt辞書(1)
            .Text2 = txt辞書(2)

            ' The text cell spans from the label box's right edge to the page edge.
            .Width = printWidth - .Left

            Dim wC As String = "黒文字"
            If .FontColor <> Color.Black Then wC = "黒文字以外"
            Dim wSize As Integer = .Fontsize
            Dim wName As String = .FontName
            Call PropLog.Debugログ出力("印刷直前 cデータ_計画書_計画書3.Print週間_明細() MakeSentence後：" & txt辞書(1) & "/" & txt辞書(2) & " left,top=" & .Left & "," & .Top & "<" & wC & "> Font=" & wName & "," & wSize)

        End With
        ' Time column, right of the band column's header cell, at full height 40 + 1368 = 1408; it
        ' becomes the start point for the day columns.
        wCell = wCell.CellCopy(cellFrame, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With wCell

            .Width = 時間列幅
            .Height = 第1行目高さ + 行高さ * 24
        End With
        cellFrame = wCell

        '  --------------------------
        '   曜日・時間  出力
        '  --------------------------
        Dim 時間最初 As Date = FCLib.DateJp.CDate("4:00")
        ' 時間   4:00
        wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        With wCell
            .Text1 = " 4:00 " : .NoFrame = True
            ' The 4:00 label is right-aligned at the top of the first hour row (160 + 40 = 200).
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右 : .Top = .Top + 第1行目高さ : .Height = 0
        End With
        ' Eleven more labels two hours apart, each 114 lower: 6:00 through 22:00, then midnight
        ' and 2:00; a midnight value that isNullDate recognises prints as " 0:00 ".
        For i時間 As Integer = 1 To ((24 - 4) \ 2) + 1
            時間最初 = TimeSerial(Hour(時間最初) + 2, 0, 0)
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With wCell
                If isNullDate(時間最初) Then
                    .Text1 = " 0:00 "
                Else
                    .Text1 = fc.d日付関係.時間HM(時間最初, False) & " "
                End If
                ' When the formatted time starts with 0, that digit becomes a space so labels line
                ' up with " 4:00 ".
                If Mid(.Text1, 1, 1) = "0" Then
                    .Text1 = " " & Mid(.Text1, 2)
                End If
                .NoFrame = True : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右 : .Top = .Top + 行高さ * 2 : .Height = 0
            End With
        Next

        Dim c主な活動 As c印刷_Cell = Nothing
        Dim c曜日起点 As c印刷_Cell = cellFrame
        ' Columns 1–7 are Monday to Sunday, 280 wide (Saturday blue, Sunday red); column 8 is the
        ' activities column to the page edge. Each header is 40 high and gets a full-height frame
        ' copy at the same place, and the next header is copied right of this one.
        For i曜日 As Integer = 1 To 8
            wCell = wCell.CellCopy(c曜日起点, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With wCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .FontColor = Color.Black
                Select Case i曜日
                    Case 8
                        .Text1 = "主な日常生活上の活動" : .Width = printWidth - .Left
                        c主な活動 = wCell
                    Case Else
                        .Text1 = Mid("月火水木金土日", i曜日, 1) : .Width = 曜列幅
                        Select Case i曜日
                            Case 6 : .FontColor = Color.Blue
                            Case 7 : .FontColor = Color.Red
                        End Select
                End Select
                .Height = 第1行目高さ
            End With
            c曜日起点 = wCell
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With wCell
                .Height = 第1行目高さ + 行高さ * 24
            End With
        Next

        ' 曜日毎の罫線を作成する。
        wCell = wCell.CellCopy(cellFrame, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        ' Hour lines start at the left edge of Monday (the copy sits right of the time column);
        ' each pass moves down 57 first, so line n is at 200 + 57n for n = 1 to 23.
        wCell.Top = wCell.Top + 第1行目高さ
        For i1 As Integer = 1 To 23
            ' 背景色の設定
            With wCell
                .FontColor = BCcolor
                Select Case i1
                    Case 2, 4, 8, 14, 18
                        .FontColor = Color.Black
                End Select

                ' 罫線の設定
                .AttrLine = True
                .FrameBold = 1 : .Height = 0 : .Top = .Top + 行高さ : .Width = printWidth - .Left
            End With
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
        Next
        ' 60 + 75 + 110 = 245, the left edge of Monday.
        Dim cLeft左限界 As Integer = 左余白 + 第1列幅 + 時間列幅
        Dim cTop上限 As Integer = 罫線の終端
        ' Kind-3 小規模多機能 entries come first in the cell list, and every other entry after them.
        Dim 週間サービス_計画書明細 As New List(Of c週間DB_計画書)
        For Each wD As c週間DB_計画書 In 計画書_週間リスト
            If fc.ToInt(wD.対象_7X_小規模多機能_サービス種別, False) = 3 Then 週間サービス_計画書明細.Add(wD)
        Next
        For Each wD As c週間DB_計画書 In 計画書_週間リスト
            If fc.ToInt(wD.対象_7X_小規模多機能_サービス種別, False) = 3 Then
            Else
                週間サービス_計画書明細.Add(wD)
            End If
        Next
        For Each wdata As c週間DB_計画書 In 週間サービス_計画書明細
            ' InStr on 日月火水木金土 maps Sunday to 1 and Monday to Saturday to 2–7; a first character
            ' outside this set gives 0.
            Dim i As Integer = InStr("日月火水木金土", Mid(wdata.対象_曜日, 1, 1))
            ' サービス開始時間
            Dim wTime対象_サービス開始時刻 As Date = wdata.サービス開始日時
            Dim wTime対象_サービス終了時刻 As Date = wdata.サービス終了日時
            ' In the licensed 小規模多機能 edition, a kind-3 entry is forced to span from 4:00 to 4:00
            ' the next day, so it fills its whole day column (top 200, height 1368).
            If fc.Is小規模多機能版_認証済み Then
                If 3 = fc.ToInt(wdata.対象_7X_小規模多機能_サービス種別, False) Then
                    wTime対象_サービス開始時刻 = FCLib.DateJp.CDate("2099-01-01 4:00")
                    wTime対象_サービス終了時刻 = FCLib.DateJp.CDate(FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.翌日または前日(wTime対象_サービス開始時刻, 1)) & " 4:00")
                End If
            End If
            wCell = New c印刷_Cell
            pdList.Add(wCell)
            With wCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                .Width = 曜列幅
                ' Monday (2) gives 245 and Saturday (7) gives 245 + 280×5 = 1645; Sunday and an
                ' unmatched day (0) both go to 245 + 280×6 = 1925.
                If 1 < i Then
                    .Left = cLeft左限界 + 曜列幅 * (i - 2)
                Else
                    .Left = cLeft左限界 + 曜列幅 * 6
                End If

                ' サービス開始時間
                If FCLib.DateJp.CDate("4:00") <= FCLib.DateJp.CDate(fc.d日付関係.時間HM(wTime対象_サービス開始時刻, False)) Then
                    ' From 4:00 on, top = 200 + minutes after 4:00 / 60 × 57; e.g. 9:30 is 330
                    ' minutes, 313.5, which CInt rounds to 314, so top 514.
                    .Top = 罫線の終端 + CInt(DateDiff("n", FCLib.DateJp.CDate("4:00"), FCLib.DateJp.CDate(fc.d日付関係.時間HM(wTime対象_サービス開始時刻, False))) / 60 * 行高さ)
                Else
                    ' Before 4:00 the entry lands in the last four rows: 200 + 57×20 + minutes
                    ' after 0:00 / 60 × 57; e.g. 2:00 gives 200 + 1140 + 114 = 1454.
                    .Top = 罫線の終端 + 行高さ * 20 + CInt(DateDiff("n", FCLib.DateJp.CDate("0:00"), FCLib.DateJp.CDate(fc.d日付関係.時間HM(wTime対象_サービス開始時刻, False))) / 60 * 行高さ)
                End If

                ' サービス終了時間
                .Height = Math.Max(CInt(行高さ / 2), CInt(DateDiff("n", wTime対象_サービス開始時刻, wTime対象_サービス終了時刻) / 60 * 行高さ))
                ' Height is the full-datetime duration / 60 × 57 but at least CInt(28.5) = 28;
                ' e.g. 90 minutes gives 85.5, rounded to 86. A block reaching past 1580 is cut to
                ' end there: a 3-hour entry from 2:00 would be 171 high and becomes 1580 − 1454 =
                ' 126.
                If (.Top + .Height) > 1580 Then .Height = Math.Max(0, 1580 - .Top)
                .BackColor = Color.FromArgb(&HE8, &HE8, &HE8)
                .FrameBold = 10 : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                ' Provider and time texts depend on two ini options; after the swap below the
                ' printed order is type, time, provider when both are on; type and time when only
                ' the time is on; type and provider when only the provider is on.
                Dim s0サービス事業所 As String = "" : Dim s0サービス提供時間 As String = ""
                If FCLib.PropIni.Is印刷_週間計画書_サービス事業所名なし = False Then
                    If "" <> wdata.対象_サービス事業所名 Then s0サービス事業所 = "　" & wdata.対象_サービス事業所名
                End If
                If FCLib.PropIni.Is印刷_週間計画書_サービス提供時間あり Then
                    s0サービス提供時間 = "　" & fc.d日付関係.時間HM(wdata.サービス開始日時, False) & "～" & fc.d日付関係.時間HM(wdata.サービス終了日時, False)
                End If

                If FCLib.PropIni.Is印刷_週間計画書_サービス事業所名なし AndAlso FCLib.PropIni.Is印刷_週間計画書_サービス提供時間あり Then
                    s0サービス事業所 = s0サービス提供時間
                    s0サービス提供時間 = ""
                ElseIf Not FCLib.PropIni.Is印刷_週間計画書_サービス事業所名なし AndAlso FCLib.PropIni.Is印刷_週間計画書_サービス提供時間あり Then
                    Dim w入れ替え As String = s0サービス事業所
                    s0サービス事業所 = s0サービス提供時間
                    s0サービス提供時間 = w入れ替え
                End If

                ' Blocks no taller than one hour row get three 30-high lines in size 7 from the
                ' block's top; taller blocks get three 40-high lines.
                If .Height <= 行高さ Then
                    ' 行高さより小さい場合は、サービス提供時間を連結する。
                    Dim cellHaba As New c印刷_Cell(pdList)
                    With cellHaba
                        .Left = wCell.Left : .Top = wCell.Top : .Width = wCell.Width : .Height = 30 : .NoFrame = True : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                        .Fontsize = 7
                        ' サービス種類
                        If wdata.Is通院乗降 Then
                            .Text1 = "　通院乗降"
                        Else
                            ' Code 99 prints the type text from its 4th character on; other codes
                            ' print up to 8 characters of the registered name, or the short name
                            ' for 総合事業 types.
                            If 99 <> fc.ToInt(wdata.対象_サービス種類, False) Then
                                .Text1 = "　" & Mid(c請求_基本.Getサービス種類名称(wdata.対象_サービス種類, en.Getサービス種類名称_オプション.番号なし, False), 1, 8)
                                If c請求_基本.Is総合事業サービス種類(wdata.対象_サービス種類) Then
                                    .Text1 = "　" & c請求_基本.Getサービス種類名称(wdata.対象_サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                                End If
                            Else
                                .Text1 = "　" & Mid(wdata.対象_サービス種類, 4)
                            End If
                        End If
                        ' The first two characters of the type code decide the 小規模多機能-related
                        ' overrides; for 77 the abbreviations are expanded by the Replace calls.
                        Dim w72or75種類 As String = Mid(wdata.対象_サービス種類, 1, 2)
                        If "73" = w72or75種類 OrElse "75" = w72or75種類 Then
                            If fc.Is小規模多機能版_認証済み Then
                                If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(wdata.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                    .Text1 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(fc.ToInt(w72or75種類, False), wdata.対象_7X_小規模多機能_サービス種別, False)
                                End If
                            End If
                        End If
                        If "77" = w72or75種類 Then
                            If fc.Is小規模多機能版_認証済み Then
                                If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(wdata.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                    .Text1 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(fc.ToInt(w72or75種類, False), wdata.対象_7X_小規模多機能_サービス種別, False)
                                    .Text1 = Replace(.Text1, "複", "看小")
                                    .Text1 = Replace(.Text1, "訪介", "訪問介護")
                                    .Text1 = Replace(.Text1, "訪看", "訪問看護")
                                End If
                            End If

                            .Text1 = Replace(.Text1, "複合型サービス", "看護小規模多機能")
                        End If
                        If "76" = w72or75種類 Then
                            .Text1 = "　定期巡回・随時"
                        End If
                    End With
                    ' Each following line sits directly below and holds the provider or time text
                    ' chosen above.
                    cellHaba = cellHaba.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                    With cellHaba
                        .Text1 = s0サービス事業所
                    End With
                    cellHaba = cellHaba.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                    With cellHaba
                        .Text1 = s0サービス提供時間
                    End With
                Else


                    Dim s0サービス種類 As String = "　" & Mid(c請求_基本.Getサービス種類名称(wdata.対象_サービス種類, en.Getサービス種類名称_オプション.番号なし, False), 1, 8)
                    If c請求_基本.Is総合事業サービス種類(wdata.対象_サービス種類) Then
                        s0サービス種類 = "　" & c請求_基本.Getサービス種類名称(wdata.対象_サービス種類, en.Getサービス種類名称_オプション.短縮名, False)
                    End If
                    ' Type text for tall blocks: 73 and 75 default to 小規模多機能 and, in the licensed
                    ' edition with a defined kind, use that kind's short name; 76 and 78 get fixed
                    ' text.
                    Dim wサービス種類 As Integer = fc.ToInt(wdata.対象_サービス種類, False)
                    If 73 = wサービス種類 OrElse 75 = wサービス種類 Then
                        s0サービス種類 = "小規模多機能"
                        If fc.Is小規模多機能版_認証済み Then
                            If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(wdata.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                s0サービス種類 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(wサービス種類, wdata.対象_7X_小規模多機能_サービス種別, False)

                            End If
                        End If
                    End If
                    If 77 = wサービス種類 Then ' 複合型サービス(訪問介護，訪問看護，通い，泊り，)
                        If fc.Is小規模多機能版_認証済み Then
                            If c共通_各サービス.小規模多機能.Cast小規模多機能サービス種別(wdata.対象_7X_小規模多機能_サービス種別) <> en.小規模多機能サービス種別.未定義 Then
                                s0サービス種類 = c共通_各サービス.小規模多機能.Get小規模多機能サービス名_略称(wサービス種類, wdata.対象_7X_小規模多機能_サービス種別, False)
                                s0サービス種類 = Replace(s0サービス種類, "複", "看小")
                                s0サービス種類 = Replace(s0サービス種類, "訪介", "訪問介護")
                                s0サービス種類 = Replace(s0サービス種類, "訪看", "訪問看護")
                            End If
                        End If
                        s0サービス種類 = Replace(s0サービス種類, "複合型サービス", "看護小規模多機能")
                    End If
                    If 76 = wサービス種類 Then ' 定期巡回サービス
                        s0サービス種類 = "　定期巡回・随時"
                    End If
                    If 78 = wサービス種類 Then
                        s0サービス種類 = "　地域通所"
                    End If
                    ' Code 99 uses the type text from its 4th character; otherwise a label of 8 or
                    ' more characters sets size 8 on the block cell.
                    If 99 <> fc.ToInt(wdata.対象_サービス種類, False) Then
                        If 8 <= Len(s0サービス種類) Then .Fontsize = 8
                    Else
                        s0サービス種類 = "　" & Mid(wdata.対象_サービス種類, 4)
                    End If

                    Dim wCell短時間 As New c印刷_Cell(pdList)
                    With wCell短時間
                        .NoFrame = True : .Left = wCell.Left : .Top = wCell.Top : .Width = wCell.Width : .Height = 40
                        ' For entries longer than 90 minutes with one of the two extra lines
                        ' empty, the first text line moves down 20 and grows by 10.
                        If CInt(DateDiff("n", wdata.サービス開始日時, wdata.サービス終了日時)) > 90 Then
                            If "" = s0サービス事業所 OrElse "" = s0サービス提供時間 Then
                                .Top += 20 : .Height += 10
                            End If
                        End If

                        .Text1 = s0サービス種類
                    End With
                    wCell短時間 = wCell短時間.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                    With wCell短時間
                        .Text1 = s0サービス事業所
                    End With
                    wCell短時間 = wCell短時間.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.下)
                    With wCell短時間
                        .Text1 = s0サービス提供時間
                    End With
                End If
            End With
        Next ' wData

        '  --------------------------------
        ' （2F以降）  主な日常生活上の活動
        '  --------------------------------
        txt辞書 = Split(主な日常生活上の活動, vbCr)
        ' Padded so indexes 0 to 47 read below exist even when the stored text has fewer lines.
        txt辞書 = fc.s文字関係.RedimPreserve(txt辞書, 48)
        wCell = wCell.CellCopy(c主な活動, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        For i As Integer = 0 To 46 Step 2
            With wCell
                .BackColor = Color.White
                .NoFrame = True : .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .FontName = "ＭＳ ゴシック" : .Fontsize = 8

                .Text1 = txt辞書(i) & " " : .Text2 = txt辞書(i + 1) & " "
                .Height = 行高さ
            End With
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        Next
    End Sub
    ''' <summary>
    ''' Footer: a provider-name line on non-prevention sheets and an optional consent and signature
    ''' strip.
    ''' </summary>
    Private Sub print週間_フッタ(ByVal pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)
        Dim BCcolor As Color = Color.FromArgb(&HD4, &HD4, &HD4)
        '  --------------------------------------
        '   事業所名の表示
        '  --------------------------------------
        Dim GrX As Integer
        ' GrX keeps its default 0, so the offsets below give absolute lefts of 20 and 400.
        Dim wCell As c印刷_Cell
        ' Prevention sheets print no provider line.
        If Is予防 Then
        Else
            Dim strJigyosyoName As String
            Dim strJigyosyoNo As String
            Dim str加算届出者名 As String
            strJigyosyoName = ""
            strJigyosyoNo = "" : str加算届出者名 = ""
            Dim str加算届出都道府県 As String = ""
            Dim str加算届出年月日 As String = ""
            '  --------------------------------------
            '   サービス項目設定マスタより、情報を取得。
            '  --------------------------------------
            Dim wCashSvkc As String = en.rei事業種別.居宅介護支援
            mCashManager.Get自社情報_JigyosyoNo(wCashSvkc, strJigyosyoNo, strJigyosyoName, str加算届出者名, False, False, str加算届出都道府県, str加算届出年月日)
            Dim csその他1 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(strJigyosyoNo)
            '  --------------------------------------
            '   サービス項目 の表示
            '  --------------------------------------
            wCell = New c印刷_Cell ' 事業所の設定
            pdList.Add(wCell)
            With wCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = True ' ﾃｷｽﾄ事前設定
                ' Facility editions print the facility name; the others print the 居宅介護支援 provider
                ' name read from the cache.
                If fc.Is施設系 Then
                    .Text1 = "介護保険施設名："
                    .Text1 &= mCashManager.Get自社情報().Get施設系_事業所名称(0)
                Else
                    .Text1 = "居宅介護支援事業者："
                    .Text1 &= csその他1.GetKobetuMeisyo(en.rei事業種別.居宅介護支援)
                End If

                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.縦中央
                .Left = GrX + 20
                .Width = 0
                ' Top 1815, below the signature strip, which spans 1670 to 1770.
                .Top = 1815
                .Height = 0
            End With
        End If

        '  --------------------------------------
        '   担当者署名欄について
        ' 選択 0 印刷する 1 印刷しない 2 自動
        '  --------------------------------------
        Dim is署名欄_印刷する As Boolean = False
        If Is予防 Then
            If FCLib.PropIni.計画書_予防_利用者同意欄印刷 Then is署名欄_印刷する = True
        Else
            ' Settings 0 and 2 both print the strip and any other value leaves it out; prevention
            ' sheets follow their own ini flag instead.
            If PropIni.計画書_居宅_署名欄 = 0 Or PropIni.計画書_居宅_署名欄 = 2 Then
                is署名欄_印刷する = True
            End If
        End If
        If is署名欄_印刷する Then
            wCell = New c印刷_Cell
            pdList.Add(wCell)
            With wCell
                ' Outer box from 400 to the page edge (2370 wide), 1670 to 1770; the copy below is
                ' inset by 10 on each side: left 410, 2350 wide, 1680 to 1760.
                .Left = GrX + 400 : .Width = printWidth - .Left
                .Top = 1670 : .Height = 100
            End With

            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)
            With wCell
                .Left = .Left + 10 : .Width = .Width - 20 : .Top = .Top + 10 : .Height = .Height - 20
            End With
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.同位置, 1)

            With wCell
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9 : .FontBold = False
                If Is予防 Then
                    .Text1 = "上記の内容について説明を受け同意いたします。"
                Else
                    Dim sentence() As String = m印刷処理.MakeSentence(PropRes.Dlg計画書_利用者同意欄の文章, 2 * 9, vbCrLf, False)
                    ReDim Preserve sentence(2)
                    .Text1 = sentence(1)
                    .Text2 = sentence(2)
                End If
                .Width = 430 * 2
            End With
            ' The remaining cells are chained to the right: date label 250 wide, blank date 440,
            ' signature label 320, and the seal mark filling up to 10 short of the page edge.
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With wCell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
                .Text1 = "説明・同意日" : .Width = 125 * 2
            End With
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With wCell
                .Text1 = "　　　　　　年　　月　　日"
                .Width = 220 * 2
            End With
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With wCell
                .Text1 = "利用者署名・捺印" : .Width = 160 * 2
            End With
            wCell = wCell.CellCopy(wCell, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With wCell
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右

                .Text1 = "印 "
                .Width = printWidth - 10 - .Left
            End With
        End If
    End Sub
    ''' <summary>
    ''' Has no body, so it returns False, the Boolean default; weekly pages come from Print週間計画書.
    ''' </summary>
    Public Overrides Function PrintData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean

    End Function
End Class
