' Base class for record-type data: LoadInf reads a named table into 詳細行リスト and also publishes that
' list in a shared field, and SaveInf writes changes back. Rows are identified by 更新キー. Saving
' first deletes the rows whose keys sit in 削除行リスト, then appends or overwrites only the rows
' flagged IsUpdate. Derived classes supply the column mapping by overriding InvokeLoadInf and
' InvokeSaveInf, both called once per row. c記録系_基本 is the row type; its sort order depends on a
' module flag, the current tab and an ini setting. SaveInf holds a database lock from its start
' until its last call.
Imports FCLib

Public Class cデータ_記録系クラス_基本
    Inherits cデータ_基本
    ''' <summary>
    ''' SaveInf iterates this list, so it must already be assigned, normally by LoadInf, before
    ''' saving.
    ''' </summary>
    Public 詳細行リスト As List(Of c記録系_基本)
    ''' <summary>
    ''' メモリキャッシュの参照用
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Share詳細行リスト As List(Of c記録系_基本)
    ''' <summary>
    ''' Holds the 更新キー values of rows to delete; SaveInf reads it and must find it assigned, then
    ''' replaces it with an empty list.
    ''' </summary>
    Public 削除行リスト As List(Of String)
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    Public Overridable Sub LoadInf(Optional defaultTblName As String = "",
                                   Optional defaultFindStr As String = "",
                                   Optional defaultOrderStr As String = "")
        ' A missing table name only stops execution when the _IsDebug flag is set; otherwise the
        ' query runs with an empty table name.
        If defaultTblName = "" Then
            If fc._IsDebug Then
                MsgBox("LoadInf():テーブル名指定なし！")
                Stop
            End If
        End If
        Dim SWhere As String = ""
        If defaultFindStr <> "" Then
            ' With a caller filter, AdoMakeSqlWhere is called with False and the filter text is
            ' appended directly after its result, so the caller's text must fit after that prefix.
            SWhere = mAdo.AdoMakeSqlWhere("", False) & defaultFindStr
        Else
            SWhere = mAdo.AdoMakeSqlWhere("", True)
        End If
        If defaultOrderStr = "" Then
            ' The default order is newest Seq番号 first, which decides the 行番号 values handed out by
            ' GetDataList.
            defaultOrderStr = "Order by [Seq番号] desc"
        End If
        Dim reader As cAdo = fc.AdoObj_Seq
        reader.GetRs($"Select * From [{defaultTblName}]  {SWhere} {defaultOrderStr}")
        詳細行リスト = New List(Of c記録系_基本)
        詳細行リスト = GetDataList(reader)
        ' Publishes the freshly loaded list for shared reference.
        Share詳細行リスト = 詳細行リスト
    End Sub
    Public Overridable Function GetDataList(ByRef adoobj As cAdo) As List(Of c記録系_基本)
        Dim ii As Integer = 1
        Dim listdata As New List(Of c記録系_基本)
        ' Reads up to EOF and numbers rows in query order; for example, with the default order,
        ' Seq番号 9, 7 and 4 get 行番号 1, 2 and 3.
        While adoobj.EOF = False
            listdata.Add(InvokeLoadInf(adoobj, ii))
            ii = ii + 1
            adoobj.MoveNext()
        End While
        Return listdata
    End Function
    ''' <summary>
    ''' 派生クラス用
    ''' </summary>
    ''' <param name="adoobj"></param>
    ''' <param name="n"></param>
    ''' <remarks></remarks>
    Public Overridable Function InvokeLoadInf(ByRef adoobj As cAdo, n As Integer) As c記録系_基本
        Dim data As c記録系_基本
        data = New c記録系_基本
        data.行番号 = n
        data.FK_利用者 = adoobj.GetString("FK_利用者")
        data.姓名 = adoobj.GetString("姓名")
        data.Seq番号 = adoobj.GetInt("Seq番号")
        data.更新キー = adoobj.GetString("更新キー")
        data.年月日 = adoobj.GetDate("年月日")
        data.分類 = adoobj.GetString("分類")
        data.報告者 = adoobj.GetString("報告者")
        Return data
    End Function

    Public Sub SaveInf(Optional defaultTblName As String = "")
        If defaultTblName = "" Then
            If fc._IsDebug Then
                MsgBox("LoadInf():テーブル名指定なし！")
                Stop
            End If
        End If
        ' Every read and write below goes through this locked cAdo, and the lock is released by
        ' UnLockDB at the end of the method.
        Dim Updater As cAdo = mLock.LockDB(en.LOCK_TYPE.UPDATE)
        Dim SDelete As cSqlString = Nothing
        Dim SWhere As String = ""
        Dim SDataList As List(Of String)
        Dim S旧サービス名称 As String = ""
        ' Single quotes are doubled so the key can sit inside a quoted SQL literal.
        Dim S利用者Key As String = Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")
        ' Builds the row filter according to the table and, for the care-progress table, the
        ' current tab sheet.
        Select Case defaultTblName
            Case "T_日常業務_報告連絡"
                SWhere = mAdo.AdoMakeSqlWhere("", True)
            Case mAdo.TBL_KAIGOSHIENKEIKA
                Select Case Run.MinorNo
                    Case en.タブシート_番号.居宅サービス計画書_介護経過
                        If PropIni.IsDebug_DB共有あり Then
                            ' Under this ini setting, the shared search condition is overwritten
                            ' with a fixed [サービス名称] = '施設' test before it is appended.
                            c介護支援経過記録.Str支援経過記録DB検索 = "[サービス名称] = '施設'"
                        End If
                        SWhere = String.Format("{0} [FK_利用者] = '{1}' And " & c介護支援経過記録.Str支援経過記録DB検索, mAdo.AdoMakeSqlWhere("", False), S利用者Key)
                        SWhere = SWhere & S旧サービス名称
                    Case en.タブシート_番号.提供サービス計画書_経過記録
                        SWhere = $"{mAdo.AdoMakeSqlWhere("", False)} [FK_利用者] = '{S利用者Key}' And [サービス名称] = '提供'"
                    Case en.タブシート_番号.健康管理_経過記録
                        SWhere = $"{mAdo.AdoMakeSqlWhere("", False)} [FK_利用者] = '{S利用者Key}' And [サービス名称] = '居住'"
                End Select

            Case "T_日常業務_FAX連絡票"
                ' The admin login gets the unfiltered condition; any other user is limited to rows
                ' whose 作成者 is that user's id, with quotes doubled.
                If PropRes.LoginUserId = "admin" Then
                    SWhere = mAdo.AdoMakeSqlWhere("", True)
                Else
                    SWhere = $"{mAdo.AdoMakeSqlWhere("", False)} [作成者] = '{Replace(PropRes.LoginUserId, "'", "''")}'"
                End If
            Case Else
                'デフォルト
                SWhere = $"{mAdo.AdoMakeSqlWhere("", False)} [FK_利用者] = '{S利用者Key}'"
        End Select

        SDataList = New List(Of String)

        Dim DeleteCaseSql As String
        DeleteCaseSql = $"Select * From [{defaultTblName}]" & SWhere

        '削除の処理
        SDelete = New cSqlString
        ' Collects every key marked for deletion; the text built from them for column 更新キー becomes
        ' the condition used to open the rows for deletion.
        For Each ItemDelete As String In 削除行リスト
            SDelete.Add(ItemDelete, "'", ",", "")
        Next
        Dim sdel_img_binary As cSqlString
        sdel_img_binary = New cSqlString
        If SDelete.IsEmpty = False Then
            Updater.GetRs_Update(defaultTblName, SDelete.Text("更新キー", False, False))
            Dim ii As Integer = 1
            While Updater.EOF = False
                ' Only for the care-progress table is the photo key of each deleted row collected,
                ' so its stored binary can be removed afterwards.
                If defaultTblName = mAdo.TBL_KAIGOSHIENKEIKA Then
                    Debug.Print($"経過記録セーブ行：【削除】:{Updater.GetString("姓名")}:{fc.d日付関係.和暦YMD(Updater.GetDate("年月日"), False)}")
                    sdel_img_binary.Add(Updater.GetString("写真バイナリキー"), True, "'", ",", "")
                End If
                ' Each row is deleted and committed before moving to the next one.
                Updater.Delete()
                Updater.Update()
                Updater.MoveNext()
                ii = ii + 1
            End While
        End If
        ' Photo binaries are removed only after all row deletions have finished.
        If 0 < sdel_img_binary.List.Length Then
            For Each del_image_key As String In sdel_img_binary.List
                cデータ_バイナリ管理._SharedDeleteバイナリ(Updater, del_image_key, True)
            Next
        End If
        削除行リスト = New List(Of String)

        Dim store_images As New List(Of String)
        For Each DataS As c記録系_基本 In 詳細行リスト
            Dim sLOG As String = GetLogText(DataS)
            ' Unflagged rows are skipped. IsUpdate is not reset here, so a saved row stays flagged
            ' and is written again on the next save.
            If DataS.IsUpdate = False Then
                Debug.Print("【保持】" & sLOG)
                Continue For
            End If
            ' Opens the stored row with this key; when none exists a new row is appended,
            ' otherwise the existing row is overwritten in place.
            Updater.GetRs_Update(defaultTblName, $"[更新キー] = '{Replace(DataS.更新キー, "'", "''")}'")
            If Updater.EOF Then
                Updater.Append()
                Debug.Print("【登録】" & sLOG)
            Else
                Debug.Print("【更新】" & sLOG)
            End If
            ' A row that still has a photo key but no binary data has the binary stored under that
            ' key deleted, after all rows have been saved.
            If DataS.写真バイナリデータ Is Nothing Then
                If "" <> DataS.写真バイナリキー Then
                    store_images.Add(DataS.写真バイナリキー)
                End If
            End If
            InvokeSaveInf(Updater, DataS)
            Debug.Print("【保存前】" & GetLogText(DataS))
            ' The key is written after the derived-class columns, so an appended row always
            ' receives its 更新キー even if InvokeSaveInf leaves it out.
            Updater.SetString("更新キー", DataS.更新キー)
            Updater.Update()
            Debug.Print("【保存後】" & GetLogText(DataS))
        Next
        For Each strImageKey As String In store_images
            cデータ_バイナリ管理._SharedDeleteバイナリ(Updater, strImageKey, True)
        Next
        ' Once all rows are written, the selected user's management information is updated through
        ' the same locked object, before the lock is released.
        Call Update管理情報_利用者基本(Updater, mFirstCare_共通情報.Selected利用者Key, False)
        mLock.UnLockDB(Updater, "", Date.MinValue)
    End Sub
    Private Function GetLogText(DataS As c記録系_基本) As String
        Dim LOG As String = "経過記録【{0}】:{1}:{2}：{3}：{4}"
        ' Used only for debug output; it looks up the user's 氏名 once for every row it logs.
        Dim S As String = String.Format(LOG,
                                        DataS.更新キー,
                                        DataS.IsUpdate,
                                        Get利用者情報(DataS.FK_利用者).simei,
                                        fc.d日付関係.和暦YMD(DataS.年月日, False),
                                        DataS.内容)
        Return S
    End Function

    ''' <summary>
    ''' Empty in the base class, so without an override only 更新キー is written for appended or updated
    ''' rows.
    ''' </summary>
    Public Overridable Sub InvokeSaveInf(ByRef adoobj As cAdo, DataS As c記録系_基本)
    End Sub
End Class
''' <summary>
''' One record row of any record type; the fields that are used depend on the table it was loaded
''' from.
''' </summary>
Public Class c記録系_基本
    Implements IComparable
    Public 行番号 As Integer
    Public _表示用番号 As Integer

    Public レコード作成情報 As Date
    Public レコード更新情報 As Date
    Public レコード削除情報 As Date
    Public 更新ユーザー情報 As String

    Public データ種類 As String
    Public サービス名称 As String
    Public Seq番号 As Integer
    Public FK_利用者 As String
    Public 姓名 As String
    Public 更新キー As String
    Public 年月日 As Date
    Public 分類 As String
    Public 報告者 As String
    Public 内容 As String
    Public 時刻 As Date

    Public 強調印字オプション As String
    Public 印刷オプション As String
    Public 場所 As String
    Public 写真バイナリキー As String
    Public 写真バイナリデータ As Byte()
    Public 写真あり As String
    Public 情報公開 As String
    Public サービス種類 As String
    '経過記録
    Public 表示区分 As String
    Public 表示色 As String
    '目標関連性
    Public 区分 As String
    ' 連絡票
    Public 宛先_種類 As String
    Public 作成者 As String
    Public 表題 As String
    Public 送信先 As String
    Public 担当者1 As String
    Public 担当者2 As String
    Public TEL As String
    Public FAX As String
    Public 送信枚数 As String
    ''' <summary>
    ''' データベースに反映が必要なオブジェクトの場合True
    ''' </summary>
    ''' <remarks></remarks>
    Public IsUpdate As Boolean = False

    Function CompareTo(ByVal o As Object) As Integer _
                               Implements IComparable.CompareTo
        If TypeOf o IsNot c記録系_基本 Then
            Throw New ArgumentException("o must be of type 'MyType'")
        End If
        Dim data2 As c記録系_基本 = DirectCast(o, c記録系_基本)
        ' When the flag is False, rows are compared by time; when it is True, they are compared by
        ' Seq番号 alone.
        If mBrivariaModule.m記録系_番号ソートフラグ = False Then
            Dim Data1 As Date
            Dim Data3 As Date
            ' On the 連絡票 and FAX tabs with the 更新日降順 setting, rows are compared by their last
            ' update time; the comparison itself still returns ascending order.
            If (Run.MajorNo = en.タブボタン_番号.日常業務 Or Run.MajorNo = en.タブボタン_番号.フロント業務) And
                    (Run.MinorNo = en.タブシート_番号.日常業務_連絡票 Or
                     Run.MinorNo = en.タブシート_番号.日常業務_提供_連絡票 Or
                     Run.MinorNo = en.タブシート_番号.フロント業務_FAX連絡票) And
                    PropIni.FAX連絡票_表示順 = "更新日降順" Then
                '連絡票
                Data1 = Me.レコード更新情報
                Data3 = data2.レコード更新情報
            Else
                ' In every other case, the moment is built from 年月日 and 時刻 through text, as in
                ' cShienKeikaGyoData.
                Data1 = DateJp.CDate(fc.d日付関係.西暦YMD(Me.年月日) & " " & fc.d日付関係.時間HM(Me.時刻, False))
                Data3 = DateJp.CDate(fc.d日付関係.西暦YMD(data2.年月日) & " " & fc.d日付関係.時間HM(data2.時刻, False))
            End If
            ' Rows with the same moment are ordered by creation time, so the earlier-created row
            ' comes first.
            If Data1 = Data3 Then
                '記録日時が同じならば、データ作成時刻で比較する。
                Data1 = Me.レコード作成情報
                Data3 = data2.レコード作成情報
            End If
            If Data1 < Data3 Then
                Return -1    'この構造体のデータ1がobjよりも小さい場合 
            ElseIf Data1 > Data3 Then
                Return 1     'この構造体の日付がobjよりも大きい場合 
            End If
            Return 0    'この構造体の日付がobjと等しい場合 
        Else
            Dim seq1 As Integer
            Dim seq2 As Integer
            seq1 = Me.Seq番号
            seq2 = data2.Seq番号
            ' For example, Seq番号 5 against 12 returns -1, so lower sequence numbers sort first.
            If seq1 < seq2 Then
                Return -1    'この構造体のデータ1がobjよりも小さい場合 
            ElseIf seq1 > seq2 Then
                Return 1     'この構造体の日付がobjよりも大きい場合 
            End If
            Return 0    'この構造体の日付がobjと等しい場合 

        End If
    End Function
End Class
