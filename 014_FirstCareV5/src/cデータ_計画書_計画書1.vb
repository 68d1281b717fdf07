' Holds one care plan sheet 1 record for a user, loads and saves it through the cデータ_基本 base
' class, and builds its printed pages as c印刷_Cell lists. LoadData reads the base row and then the
' sheet 2 details. It uses the newer 課題 tree when any 課題 has a 長期目標, and otherwise the older flat
' detail rows. ClearData resets both formats to four blank entries. New records get FK_利用者,
' FK_計画_基準 and 計画書番号 during the save, and deleting also removes the dependent plan table rows that
' share FK_計画_基準. PrintKeikakusyo1 draws the header, the text blocks page by page, the 算定理由 row
' and the signature area, passing RefTop between the helper methods as the running vertical
' position.
Imports FirstCareV5.mBrivariaModule
Imports FCLib
Imports FCLib.fc.d日付関係
Imports FirstCareV5.mFirstCare_共通情報
Imports FirstCareV5.modPrint
Imports FirstCareV5.m印刷処理
Imports FCLib.mAdo


Public Class cデータ_計画書_計画書1
    Inherits cデータ_基本

    ''' <summary>
    ''' User key of the record. It is set from Selected利用者Key only when a new record is saved, and
    ''' it is passed to the blank 課題 constructors and to the user management update.
    ''' </summary>
    Public FK_利用者 As String
    ''' <summary>
    ''' Plan key shared with the sheet 2 and other plan tables. DeleteData_Ado removes dependent
    ''' rows by this key alone, and new records get it inside SaveData_Lock直後.
    ''' </summary>
    Public FK_計画_基準 As Integer

    ''' <summary>
    ''' Per-user sheet number, assigned on insert from rows of the selected user only.
    ''' </summary>
    Public 計画書番号 As Integer
    Public 計画基準日 As Date
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public 利用者_氏名 As String
    Public 利用者_性別 As String
    Public 利用者_生年月日 As Date
    Public 利用者_住所 As String
    Public 計画作成者コード As String
    Public 計画作成者_職種 As String
    Public 支援事業所_番号 As String
    Public 支援事業所_住所 As String
    Public 支援事業所_電話番号 As String
    Public 支援事業所_FAX As String
    Public 有効アセスメント方式 As String

    Public アセスメント作成更新日 As Date
    'パッチ当たっていない現場を考慮
    Public MDSアセスメント作成更新日 As Date
    Public 全社協アセスメント作成更新日 As Date
    Public 標準アセスメント作成更新日 As Date

    Public 姓名 As String

    ''' <summary>
    ''' The three usage flags print as independent checkboxes, so any combination, including none or
    ''' all three, is drawn exactly as stored.
    ''' </summary>
    Public 介護利用状況_初回 As Boolean
    Public 介護利用状況_紹介 As Boolean
    Public 介護利用状況_継続 As Boolean

    ''' <summary>
    ''' Printing only tests whether this text contains 認定: if it does, 認定済 is marked; anything else,
    ''' including an empty value, marks 申請中.
    ''' </summary>
    Public 区分認定状況 As String
    Public 認定日 As Date
    Public 有効FROM As Date
    Public 有効TO As Date
    Public 初回計画作成日 As Date
    Public S計画変更日 As Date

    ''' <summary>
    ''' Matched by exact text against the care level choices on the printout. Any value containing
    ''' 要支援 also adds the 介護予防 prefix to the 小規模多機能 title.
    ''' </summary>
    Public 介護区分 As String


    Public 意向 As String
    Public 意見 As String
    Public 方針 As String
    Public ケアマネ特記 As String

    ''' <summary>
    ''' Read through Val when printing: 1, 2 or 3 selects a checkbox, and only 3 prints 生活援助中心その他 in
    ''' brackets.
    ''' </summary>
    Public 生活援助中心 As String
    Public 生活援助中心その他 As String

    Public Property 複写フラグ As Boolean '自己を複写して新しい計画期間で使うときに使用
    ''' <summary>
    ''' Switches the printed title and the care level row to the 小規模多機能 layout, which offers eight
    ''' level choices instead of six.
    ''' </summary>
    Public Is小規模多機能計画 As Boolean

    ''' <summary>
    ''' Postal code, prefecture and city are joined in front of 利用者_住所 when the address is printed;
    ''' the 支援事業所 parts below are joined the same way.
    ''' </summary>
    Public 利用者_郵便番号 As String
    Public 利用者住所_都道府県 As String
    Public 利用者住所_市区町村 As String
    Public 支援事業所_郵便番号 As String
    Public 支援事業所_都道府県 As String
    Public 支援事業所_市区町村 As String

    Public 原案作成日 As Date

    ''' <summary>
    ''' Old-format sheet 2 rows. After a load this is an empty array whenever the new 課題 list has
    ''' entries, so only one format holds data.
    ''' </summary>
    Private _計画書2_詳細行データ As cデータ_計画書2_詳細()

    Public Property 計画書2_詳細行データ As cデータ_計画書2_詳細()
        Get
            Return _計画書2_詳細行データ
        End Get
        Set(value As cデータ_計画書2_詳細())
            _計画書2_詳細行データ = value
        End Set
    End Property

    ''' <summary>
    ''' New-format sheet 2 tree, in which each 課題 holds 長期目標, 短期目標, 援助内容 and サービス種別 lists. It must
    ''' be set, by LoadData or ClearData, before 計画書2Is旧形式, Include評価表詳細 or EnumerateBrothers is
    ''' used.
    ''' </summary>
    Public Property 計画書2_課題List As List(Of cデータ_計画書2_詳細01_課題)

    ''' <summary>
    ''' True when the 課題 list is empty, which after a load means the old flat rows were read
    ''' instead.
    ''' </summary>
    Public ReadOnly Property 計画書2Is旧形式 As Boolean
        Get
            Return Not 計画書2_課題List.Any
        End Get
    End Property


    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Loads the sheet 1 row through the base class and then reloads the sheet 2 details whatever
    ''' the base load returned; the method's result is the base result.
    ''' </summary>
    Public Overrides Function LoadData(Optional defaultTblName As String = "", Optional defaultFindStr As String = "", Optional defaultOrderStr As String = "") As Boolean
        LoadData = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)

        Call Me.Load計画書2_詳細行データ()
    End Function

    ''' <summary>
    ''' Chooses between the two sheet 2 formats. 課題 rows are read in 表示順 order, and any 課題 without a
    ''' 長期目標 is dropped. If at least one remains, the new format is used; otherwise the old rows are
    ''' read in 計画書2番号 order. Example: of three 課題 where only the second has a 長期目標, a one-item list
    ''' remains and the old array is emptied.
    ''' </summary>
    Sub Load計画書2_詳細行データ()
        Dim FindStr As String

        ' The user part of the filter uses Selected利用者Key, with each single quote doubled for the
        ' SQL literal, so O'X becomes O''X.
        FindStr = String.Format("[FK_利用者] = '{0}' AND [FK_計画_基準] = {1}", Replace(Selected利用者Key, "'", "''"), FK_計画_基準)

        計画書2_課題List = cデータ_基本.MakeList(Of cデータ_計画書2_詳細01_課題)("T_サービス計画_居宅_計画書2_詳細01_課題", FindStr, "[表示順]", "", Nothing).ToList
        ' Walks backward so that RemoveAt does not shift items still to be checked; a forward loop
        ' would skip the item after each removal.
        For ix = Me.計画書2_課題List.Count - 1 To 0 Step -1
            If 計画書2_課題List(ix).長期目標List.Any = False Then 計画書2_課題List.RemoveAt(ix)
        Next
        If 計画書2_課題List.Any Then
            _計画書2_詳細行データ = New cデータ_計画書2_詳細() {} 'めんどくさいので新形式の時は旧方式データは常に空データとしておく
            ' The assertions run only in debug builds, and they confirm that 計画書2Is旧形式 agrees with
            ' the branch taken.
            Debug.Assert(計画書2Is旧形式 = False)
        Else
            _計画書2_詳細行データ = cデータ_基本.MakeList(Of cデータ_計画書2_詳細)(TBL_KEIKAKUSYO_2, FindStr, "[計画書2番号]", "", Nothing)
            Debug.Assert(計画書2Is旧形式)
        End If
    End Sub

    ''' <summary>
    ''' Default construction binds the instance to TBL_KEIKAKUSYO_1 with no item list.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, TBL_KEIKAKUSYO_1)
    End Sub

    ''' <summary>
    ''' Base construction runs first, and the listed column names are then passed one by one to
    ''' ModifyList.
    ''' </summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)

        MyBase.New(itemList, tblName)


        '事業所番号は計画作成初回時に不定である場合があるので
        ModifyList("FK_計画_基準")
        ModifyList("FK_利用者")
        ModifyList("姓名")
        ModifyList("計画基準日")
        ModifyList("計画書番号")
        ModifyList("保険者番号")
        ModifyList("計画作成者コード")
        ModifyList("支援事業所_番号")
        ModifyList("支援事業所_住所")
        ModifyList("支援事業所_電話番号")
        ModifyList("支援事業所_FAX")

    End Sub


    ''' <summary>
    ''' Resets the base fields and then gives each sheet 2 format four blank entries. The new-format
    ''' list becomes non-empty, so 計画書2Is旧形式 turns False.
    ''' </summary>
    Public Overrides Sub ClearData()
        Call MyBase.ClearData()
        Call Clear計画書2List()
    End Sub

    Sub Clear計画書2List()
        Call Clear計画書2List_旧形式()
        Call Clear計画書2List_新形式()
    End Sub
    ''' <summary>
    ''' Each ReDim Preserve resizes to ix1, so the first pass cuts a longer array down to one
    ''' element. The loop always ends with exactly four fresh rows at indices 0 to 3, and it also
    ''' works when the array is Nothing.
    ''' </summary>
    Sub Clear計画書2List_旧形式()
        For ix1 = 0 To 3
            ReDim Preserve _計画書2_詳細行データ(ix1)
            _計画書2_詳細行データ(ix1) = New cデータ_計画書2_詳細
        Next
    End Sub

    ''' <summary>
    ''' Builds four blank 課題 with their descendants for the current FK_計画_基準 and FK_利用者. The blanks
    ''' therefore carry whatever keys are set at the moment of the call.
    ''' </summary>
    Sub Clear計画書2List_新形式()
        計画書2_課題List = New List(Of cデータ_計画書2_詳細01_課題)
        Dim Obj As cデータ_計画書2_詳細01_課題
        For ix = 0 To 3
            Obj = cデータ_計画書2_詳細01_課題.CreateWithDescendants(FK_計画_基準, FK_利用者)
            Obj.姓名 = 姓名
            ' Display numbers run from 1 to 4, and SetDetailソート番号 is called only after this number
            ' has been assigned.
            Obj.表示用ソート番号 = ix + 1
            Obj.SetDetailソート番号()

            計画書2_課題List.Add(Obj)
        Next
    End Sub

    ''' <summary>
    ''' On insert, both numbers come from Get最大_計画基準番号_改 while the lock is held. FK_計画_基準 is looked
    ''' up over the whole table with no filter, and 計画書番号 only over the selected user's rows.
    ''' Updates keep the existing values.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            'ロックしてから追加データを生成すること
            FK_計画_基準 = Get最大_計画基準番号_改(adoObj, TBL_KEIKAKUSYO_1, "FK_計画_基準", True, "")
            計画書番号 = Get最大_計画基準番号_改(adoObj, TBL_KEIKAKUSYO_1, "計画書番号", False, $"[FK_利用者] = '{Replace(Selected利用者Key, "'", "''")}'")

        End If
        Return True
    End Function

    ''' <summary>
    ''' For a new record, FK_利用者 is taken from Selected利用者Key before the base write, so the row is
    ''' stored with it. A failed base write returns False without refreshing the user management
    ''' info.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            FK_利用者 = Selected利用者Key
        End If
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False

        Call mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)

        Return True

    End Function

    ''' <summary>
    ''' Always reports an update and success, without doing any extra database work.
    ''' </summary>
    Public Overrides Function SaveData_Extra(adoObj As cAdo, ByRef isUpdate As Boolean) As Boolean
        isUpdate = True
        Return True
    End Function

    ''' <summary>
    ''' Gives the same result as SaveDataCore, which is the base class save called with the same
    ''' arguments.
    ''' </summary>
    Public Overrides Function SaveData(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Dim ret As Boolean
        ret = SaveDataCore(isNew, defaultTblName, defaultUniqueKey)

        Return ret
    End Function

    Public Function SaveDataCore(isNew As Boolean, Optional defaultTblName As String = "", Optional defaultUniqueKey As String = "") As Boolean
        Return MyBase.SaveData(isNew, defaultTblName, defaultUniqueKey)

    End Function

    ''' <summary>
    ''' The base row is deleted first, and if that fails nothing else is touched. The user info is
    ''' then refreshed, and each listed table is cleared in list order. The first failing table ends
    ''' the method with False, so the tables after it are not reached.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False

        Call mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)

        For Each TableName As String In New String() {
            TBL_KEIKAKUSYO_2,
            TBL_KEIKAKUSYO_3,
            TBL_KEIKAKUSYO_WEEK,
            TBL_KEIKAKUSYO_4,
            TBL_KEIKAKUSYO_5_KIHON,
            TBL_KEIKAKUSYO_5_SYOSAI,
            "T_サービス計画_居宅_モニタリング評価_01基本",
            "T_サービス計画_居宅_モニタリング評価_02サービス詳細",
            "T_サービス計画_居宅_モニタリング評価_03評価詳細",
            "T_サービス計画_居宅_計画書2_詳細01_課題",
            "T_サービス計画_居宅_計画書2_詳細02_長期目標",
            "T_サービス計画_居宅_計画書2_詳細03_短期目標",
            "T_サービス計画_居宅_計画書2_詳細04_援助内容",
            "T_サービス計画_居宅_計画書2_詳細05_サービス種別",
            "T_サービス計画_居宅_課題整理総括表01_基本",
            "T_サービス計画_居宅_課題整理総括表02_詳細_状況事実",
            "T_サービス計画_居宅_課題整理総括表02_詳細_状況事実_備考",
            "T_サービス計画_居宅_課題整理総括表03_詳細_見通し",
            "T_サービス計画_居宅_課題整理総括表04_詳細_課題",
            "T_サービス計画_居宅_評価表01_基本",
            "T_サービス計画_居宅_評価表02_詳細"
        }
            ' The filter matches the plan key alone, not the user.
            If adoObj.ReflectDeleteToDB(TableName, $"FK_計画_基準 = {FK_計画_基準}") = False Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' One printed block: a heading and its body lines. PrintKeikakusyo1Body reads the line text
    ''' starting at index 1.
    ''' </summary>
    Private Class c計画書1_印刷用データ
        Public 本文() As String
        Public 見出し As String
    End Class

    ''' <summary>
    ''' Appends the sheet 1 pages to PrintDataListOfList, one c印刷_Cell list per page, so the
    ''' caller's list must exist. Only printType 1 and 2 fill the block list. Type 2 sets the header
    ''' rows higher and adds the ケアマネ特記 block.
    ''' </summary>
    Sub PrintKeikakusyo1(printType As Integer, ByRef PrintDataListOfList As List(Of List(Of c印刷_Cell)))

        Dim cr As c複数行
        Dim PrintDataList As New List(Of List(Of c複数行))
        Dim StrList As New List(Of c複数行)
        Dim r As c複数行
        Dim pageNo As Integer
        Dim puraCtrlListOfPage As List(Of List(Of c複数行))
        Dim PrintDataListAllPage As List(Of List(Of List(Of c複数行)))
        Dim left As Integer
        Dim RefTop As Integer
        Dim pdList As List(Of c印刷_Cell)
        Dim ix As Integer
        Dim Col_bs各行幅_Line() As Integer
        Dim GyoKaisu As Integer = 0
        ' This local 意見 hides the field of the same name inside this method, so the field is
        ' reached only as Me.意見. The local is the body shared by every spacer block.
        Dim 意見 = MakeSentence(vbCr, 63, vbCrLf, False) '行番号nullの時全角空白
        ' Starts with one empty slot; a printType other than 1 or 2 leaves that slot Nothing.
        Dim 印刷データList(0) As c計画書1_印刷用データ
        Dim rdata As c計画書1_印刷用データ
        Dim k As Integer
        Dim Line As Integer

        ' Text blocks alternate with spacer blocks. Each text body is padded to a minimum element
        ' count, and since printing starts at index 1, 意向 shows at least four lines, 意見 at least
        ' three and 方針 at least seven.
        If printType = 1 Then
            ReDim 印刷データList(5)
            印刷データList(0) = New c計画書1_印刷用データ
            印刷データList(0).見出し = "利用者及び家族の生活に対する意向"
            印刷データList(0).本文 = MakeSentence(Me.意向, 63, vbCrLf, False)
            ' ReDim Preserve keeps the wrapped lines and adds Nothing entries: a 3-element result
            ' grows to 5 elements, and the two new entries are Nothing.
            If 印刷データList(0).本文.Length < 5 Then ReDim Preserve 印刷データList(0).本文(4)

            印刷データList(1) = New c計画書1_印刷用データ
            印刷データList(1).見出し = ""
            印刷データList(1).本文 = 意見

            印刷データList(2) = New c計画書1_印刷用データ
            印刷データList(2).見出し = "介護認定審査会の意見及びサービスの種類"
            印刷データList(2).本文 = MakeSentence(Me.意見, 63, vbCrLf, False)
            If 印刷データList(2).本文.Length < 4 Then ReDim Preserve 印刷データList(2).本文(3)

            印刷データList(3) = New c計画書1_印刷用データ
            印刷データList(3).見出し = ""
            印刷データList(3).本文 = 意見

            印刷データList(4) = New c計画書1_印刷用データ
            印刷データList(4).見出し = "総合的な援助の　方針"
            印刷データList(4).本文 = MakeSentence(Me.方針, 63, vbCrLf, False)
            If 印刷データList(4).本文.Length < 8 Then ReDim Preserve 印刷データList(4).本文(7)

            印刷データList(5) = New c計画書1_印刷用データ
            印刷データList(5).見出し = ""
            印刷データList(5).本文 = 意見

        ElseIf printType = 2 Then '２回目
            ' Holds the same blocks as type 1 plus ケアマネ特記 and its spacer, eight blocks in all.
            ' Spacer headings are vbCr here rather than empty, and PrintKeikakusyo1Body tests the
            ' first heading line for vbCr when it chooses the line pitch.
            ReDim 印刷データList(7)
            印刷データList(0) = New c計画書1_印刷用データ
            印刷データList(0).見出し = "利用者及び家族の生活に対する意向"
            印刷データList(0).本文 = MakeSentence(Me.意向, 63, vbCrLf, False)
            If 印刷データList(0).本文.Length < 5 Then ReDim Preserve 印刷データList(0).本文(4)

            印刷データList(1) = New c計画書1_印刷用データ
            印刷データList(1).見出し = vbCr
            印刷データList(1).本文 = 意見

            印刷データList(2) = New c計画書1_印刷用データ
            印刷データList(2).見出し = "介護認定審査会の意見及びサービスの種類"
            印刷データList(2).本文 = MakeSentence(Me.意見, 63, vbCrLf, False)
            If 印刷データList(2).本文.Length < 4 Then ReDim Preserve 印刷データList(2).本文(3)

            印刷データList(3) = New c計画書1_印刷用データ
            印刷データList(3).見出し = vbCr
            印刷データList(3).本文 = 意見

            印刷データList(4) = New c計画書1_印刷用データ
            印刷データList(4).見出し = "総合的な援助の　方針"
            印刷データList(4).本文 = MakeSentence(Me.方針, 63, vbCrLf, False)
            If 印刷データList(4).本文.Length < 8 Then ReDim Preserve 印刷データList(4).本文(7)

            印刷データList(5) = New c計画書1_印刷用データ
            印刷データList(5).見出し = vbCr
            印刷データList(5).本文 = 意見

            印刷データList(6) = New c計画書1_印刷用データ
            印刷データList(6).見出し = "ケアマネ特記事項"
            印刷データList(6).本文 = MakeSentence(Me.ケアマネ特記, 63, vbCrLf, False)
            ' ケアマネ特記 shows at least five lines.
            If 印刷データList(6).本文.Length < 6 Then ReDim Preserve 印刷データList(6).本文(5)

            印刷データList(7) = New c計画書1_印刷用データ
            印刷データList(7).見出し = vbCr
            印刷データList(7).本文 = 意見

        End If

        ' Each block becomes a one-item c複数行 list. The heading is wrapped at 8, and then both
        ' heading and body are resized to the body's element count. The body alone therefore sets
        ' the block height, and any extra heading lines are cut off.
        For Each rdata In 印刷データList
            StrList = New List(Of c複数行)
            ReDim Col_bs各行幅_Line(0)
            GyoKaisu = 0
            k = 0
            cr = New c複数行
            cr.見出し = MakeSentence(rdata.見出し, 8, vbCrLf, False)
            cr.本文 = rdata.本文
            ' Only one column is measured, so GyoKaisu ends up equal to the body length.
            Col_bs各行幅_Line(k) = cr.本文.Length

            StrList.Add(cr)

            For Each Line In Col_bs各行幅_Line '2003/04/21追加、各列毎の最大行数算出
                If Line > GyoKaisu Then
                    GyoKaisu = Line
                End If
            Next
            For Each r In StrList
                ' Example: a 5-element body gives GyoKaisu 5 and 行数 4.
                r.行数 = GyoKaisu - 1 '行数調整、0インデックスなので-1する
            Next

            For Each r In StrList
                ReDim Preserve r.見出し(GyoKaisu - 1)
                ReDim Preserve r.本文(GyoKaisu - 1)
            Next

            PrintDataList.Add(StrList)
        Next

        'ページコントロールリストを作成
        PrintDataListAllPage = ChangePageList(PrintDataList, 25, 40, True)

        ' Every helper uses this value as the right edge, printWidth, in the units the header code
        ' notes as 0.1 mm.
        left = 2640

        pdList = New List(Of c印刷_Cell)
        pageNo = 0
        For Each puraCtrlListOfPage In PrintDataListAllPage
            pageNo += 1
            ' Pages after the first start the body at 200, while the first page starts below the
            ' header and the top detail area.
            If pageNo <> 1 Then RefTop = 200 'Qsが最初のページにない時は上と付加情報を印刷しない


            pdList = New List(Of c印刷_Cell)

            ' On page 1, RefTop starts at 0. The header moves it to the bottom of the title,
            ' PrintKeikakusyo1rd moves it to the bottom of the care level row, and then 40 is
            ' added as a gap.
            If pageNo = 1 Then Call PrintKeikakusyo1Header(left, printType, pdList, RefTop)
            If pageNo = 1 Then Call PrintKeikakusyo1rd(left, printType, pdList, RefTop)

            If pageNo = 1 Then RefTop = RefTop + 40

            ix = 0
            For Each StrList In puraCtrlListOfPage

                ix += 1
                ' Each call draws one block at RefTop and moves RefTop down by the height of the
                ' block's heading column.
                Call PrintKeikakusyo1Body(printType, pageNo, pdList, RefTop, StrList, ix, left)
            Next

            ' The page is added while pdList still refers to it, so cells added to pdList
            ' afterwards still appear on this page.
            PrintDataListOfList.Add(pdList)
        Next

        '算定理由
        If RefTop < 1580 Then
            Call PrintKeikakusyo1SanteiRiyu(left, printType, pdList, RefTop)
        Else
            'ページを追加
            pdList = New List(Of c印刷_Cell)
            RefTop = 200 'Qsが最初のページにない時は上と付加情報を印刷しない

            Call PrintKeikakusyo1SanteiRiyu(left, printType, pdList, RefTop)

            PrintDataListOfList.Add(pdList)
        End If

        '署名交付欄
        If RefTop < 1660 Then
            Call PrintKeikakusyo1SyomeiKofu(left, printType, pdList, RefTop)
        Else
            'ページを追加
            pdList = New List(Of c印刷_Cell)
            RefTop = 200 'Qsが最初のページにない時は上と付加情報を印刷しない

            Call PrintKeikakusyo1SyomeiKofu(left, printType, pdList, RefTop)

            PrintDataListOfList.Add(pdList)

        End If

    End Sub

    ''' <summary>
    ''' Draws one block: a frameless heading column 360 wide at left 200, and a framed body cell to
    ''' its right that reaches printWidth. Each text line is its own cell, copied below the previous
    ''' one, and RefTop ends at the bottom of the heading column.
    ''' </summary>
    Private Sub PrintKeikakusyo1Body(printType As Integer, PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of c複数行), GyoKaisu As Integer, printWidth As Integer)
        '----------------------------------------------------------------------------
        '(Page type1)
        '1行目の計算式："↓y + 5 + 見出し行数 * 行の高さ + (本文行数 * 行の高さ)"
        '3行目の計算式："↓y + 5 + (句切り際までの見出し行数 * 行の高さ) + 本文行数 * 行の高さ"
        '----------------------------------------------------------------------------
        Dim gyoNo As Integer = 0
        Dim base_top As Integer
        Dim ix As Integer
        Dim CellForTitle As c印刷_Cell
        Dim CellForText As c印刷_Cell
        Dim str() As String
        Dim GyouHaba As Integer = 35
        base_top = RefTop

        '罫線
        str = StrList.First.見出し
        ' Makes sure index 1 exists, because printing starts there; index 0 is never printed.
        If str.Length <= 1 Then ReDim Preserve str(1)
        ' A heading whose first line contains vbCr is treated as a spacer, and its line pitch
        ' drops from 35 to 10.
        If InStr(str(1), vbCr) > 0 Then
            GyouHaba = 10
        End If

        CellForTitle = New c印刷_Cell
        pdList.Add(CellForTitle)
        With CellForTitle
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            If printType = 1 Then
                .top = RefTop
            Else
                .top = RefTop
            End If

            .left = 200
            ' Height is the line count from index 1 times the pitch, plus a margin of 10. A
            ' 5-element heading at pitch 35 gives 4 * 35 + 10 = 150, and a 2-element spacer at
            ' pitch 10 gives 20.
            .height = (str.Length - 1) * GyouHaba + 10
            .width = 360
        End With
        RefTop = CellForTitle.top + CellForTitle.height '次の行のテーブルにまたがってくる方の罫線描画用

        '項目名
        CellForText = CellForTitle.CellCopy(CellForTitle, pdList, en.印刷セル_コピー方向.同位置, 1)
        With CellForText
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .top = .top + 10
            .left = .left + 1
            .height = GyouHaba
        End With

        For ix = 2 To str.Length - 1
            CellForText = CellForText.CellCopy(CellForText, pdList, en.印刷セル_コピー方向.下, 1)
            CellForText.Text1 = str(ix)
        Next

        str = StrList.First.本文
        If str.Length <= 1 Then ReDim Preserve str(1)

        ' The body frame is copied to the right of the heading column and stretched to printWidth.
        ' A body whose first line contains vbCr draws no frame.
        CellForTitle = CellForTitle.CellCopy(CellForTitle, pdList, en.印刷セル_コピー方向.右, 1)
        With CellForTitle
            If InStr(str(1), vbCr) > 0 Then
                .NoFrame = True
            Else
                .NoFrame = False
            End If
            .width = printWidth - .left
        End With
        CellForText = CellForTitle.CellCopy(CellForTitle, pdList, en.印刷セル_コピー方向.同位置, 1)
        With CellForText
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            ' Body text sits 5 below the frame top, compared with 10 for heading text, and uses
            ' the pitch chosen from the heading.
            .top = .top + 5
            .height = GyouHaba
        End With

        For ix = 2 To str.Length - 1
            CellForText = CellForText.CellCopy(CellForText, pdList, en.印刷セル_コピー方向.下, 1)
            CellForText.Text1 = str(ix)
        Next

    End Sub

    ''' <summary>
    ''' Draws the 第１表 tag, the optional copy label, the centred title and the created-date cell.
    ''' RefTop then becomes the title's top plus its zero height, which is 100.
    ''' </summary>
    Private Sub PrintKeikakusyo1Header(printWidth As Integer, printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim ValueArry(0) As String

        Dim baseTop As Integer = 30
        Dim BackgroundColor As Long
        Dim Label As c印刷_Cell

        '200ポイントとcreateRectangleのWidth,Heightは0.1mm単位

        BackgroundColor = RGB(212, 212, 212)

        '-------------見出し----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "第１表"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .left = 0
            .top = 30
            .height = 60
            .width = 190
        End With

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = False
            ' The copy label appears only when the 事業所用 option is on: printType 1 prints 利用者控, and
            ' any other type prints 事業所控.
            If PropIni.計画書_居宅_事業所用 Then
                If printType = 1 Then
                    .Text1 = "利用者控"
                Else
                    .Text1 = "事業所控"
                End If
            Else
                .Text1 = ""
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .NoFrame = True
            .left = 240
            .top = 90
            .height = 0
            .width = 0
        End With

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 15
            .FontBold = True

            ' The 看護 prefix is added before the 介護予防 check, so when both apply the title becomes
            ' 介護予防看護小規模多機能型居宅介護サービス計画書（１）.
            If Is小規模多機能計画 Then
                .Text1 = "小規模多機能型居宅介護サービス計画書（１）"
                If Is複合型サービス版_認証済み Then
                    .Text1 = "看護" & .Text1
                End If
                If InStr(Me.介護区分, "要支援") > 0 Then
                    .Text1 = "介護予防" & .Text1
                End If
            Else
                .Text1 = "居宅サービス計画書（１）"
            End If

            .TextAlignH = en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom

            .NoFrame = True
            .left = 0
            .top = 100
            .height = 0
            .width = printWidth
        End With
        ' Receives the title label, printWidth - 570 (2070 for the 2640 that PrintKeikakusyo1
        ' passes) and 570 for the 枠外作成年月日 cell.
        Call サービス計画_共通_印刷Cell.Create印刷Cell_枠外作成年月日(pdList, Label, 0, printWidth - 570, 570, 50)

        RefTop = Label.top + Label.height

    End Sub

    ''' <summary>
    ''' Draws the top detail area: usage and certification marks, user name, birth date, address,
    ''' planner, insured number, office, dates, validity period and care level row. Row tops are
    ''' fixed values that depend on printType, and each row is underlined from left 200 to
    ''' printWidth. RefTop ends at the bottom of the care level row.
    ''' </summary>
    Private Sub PrintKeikakusyo1rd(printWidth As Integer, printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)

        Dim nameText As String
        Dim y_top As Integer = 30
        Dim left As Integer = 0
        Dim itemLeft As Integer
        Dim BackgroundColor As Long
        Dim Label As c印刷_Cell
        Dim yokoWariImariHani As Integer
        Dim RefCell As c印刷_Cell

        BackgroundColor = RGB(212, 212, 212)

        '上段rd-------------------------------------------------------------------------

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' Each flag becomes ■ or □ on its own; with only 継続 set, the text reads □ 初回  □ 紹介  ■
            ' 継続.
            If 介護利用状況_初回 Then
                .Text1 &= "■"
            Else
                .Text1 &= "□"
            End If
            .Text1 &= " 初回  "
            If 介護利用状況_紹介 Then
                .Text1 &= "■"
            Else
                .Text1 &= "□"
            End If
            .Text1 &= " 紹介  "
            If 介護利用状況_継続 Then
                .Text1 &= "■"
            Else
                .Text1 &= "□"
            End If

            .Text1 &= " 継続"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 1700
            .top = 170
            .height = 40
            .width = 490
        End With

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.右, 1)
        With Label
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' Substring test: 認定済 contains 認定 and is marked as certified, while 申請中 or an empty
            ' value marks 申請中.
            If InStr(区分認定状況, "認定") > 0 Then
                .Text1 &= "● 認定済  ○ 申請中"
            Else
                .Text1 &= "○ 認定済  ● 申請中"
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 2250
            .width = 400
        End With

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "利用者名　　　　　　　　　　　　　　様"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = 200
            .width = 580
            .top = 280
            left = .left
            yokoWariImariHani = .width
            y_top = .top
        End With
        ' The name comes from the cached user info for FK_利用者 and is passed through
        ' ConvertSecretString under the personal-info print option; the address and insured number
        ' below are passed through it the same way.
        nameText = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Get利用者情報(FK_利用者).simei, 0)

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            .Text1 = nameText
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 400
            .width = 0
            ' Names longer than 8 characters move down one cell height and split into two lines.
            ' The split is at the first half-width space, which stays on line one, or after
            ' character 8 when there is no such space. Example: ABCD EFGHIJ splits into ABCD plus
            ' the space and EFGHIJ, and ABCDEFGHIJ into ABCDEFGH and IJ. A full-width space is not
            ' used as a split point.
            If Len(nameText) > 8 Then
                .top = .top + .height
                .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
                Dim sIdx As Integer
                If InStr(nameText, " ") > 0 Then
                    sIdx = InStr(nameText, " ")
                Else
                    sIdx = 8
                End If
                .Text1 = Mid(nameText, 1, sIdx)
                .Text2 = Mid(nameText, sIdx + 1)
            End If
        End With


        '線-------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .AttrLine = True
            ' This line is drawn at weight 5, heavier than the weight 1 used under the later rows.
            .FrameBold = 5
            .left = left
            .top = y_top + 6
            .height = 0
            .width = printWidth - left
        End With

        '生年月日見出し-----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "生年月日"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = 860
            itemLeft = .left
            .width = 500
            yokoWariImariHani = .width
            .top = y_top
        End With

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            ' A date prints in Japanese era form only when isNullDate reports it as set; otherwise
            ' the cell stays empty. Every later date cell follows the same rule.
            If mAdo.isNullDate(Me.利用者_生年月日) = False Then
                .Text1 = fc.d日付関係.和暦YMD(Me.利用者_生年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 1040
            .width = 0
        End With

        '住所見出し-----------------
        '↓右に作ってからコピーする
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "住所"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = 1400
            itemLeft = .left
            .width = printWidth - itemLeft
            yokoWariImariHani = .width
            .top = y_top
        End With

        Dim adresso As String
        Dim adresso2(0) As String

        ' 〒 is put in front only when the stored address text has none. The postal code,
        ' prefecture, city and address are joined and masked after that prefix.
        adresso = IIf(InStr(利用者_住所, "〒") > 0, "", "〒 ")
        adresso &= ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 利用者_郵便番号 & " " & 利用者住所_都道府県 & 利用者住所_市区町村 & 利用者_住所, 0)

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)

        With Label
            .FontName = "ＭＳ ゴシック"
            If Len(adresso) > 28 Then
                .Fontsize = 8
                adresso2 = MakeSentence(adresso, 39, vbCrLf, False)
                ReDim Preserve adresso2(2)
                .Text1 = adresso2(1)
                .Text2 = adresso2(2)
            Else
                .Fontsize = 11
                .Text1 = adresso
            End If
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 1510
            .width = 0
        End With

        '居宅サービス計画作成者氏名-----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "居宅サービス計画作成者氏名"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = left
            .width = printWidth - left
            yokoWariImariHani = .width
            ' Row tops depend on printType. For type 1 and type 2 respectively they are 365/350
            ' here, then 440/410, 510/470, 580/540, and 620/585 for the care level row.
            If printType = 1 Then
                .top = 365
            Else
                .top = 350
            End If
            y_top = .top
        End With

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            ' The planner name is read from the cached staff info for 計画作成者コード.
            .Text1 = mCashManager.Get職員情報(計画作成者コード).氏名
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 700
            .width = 0
        End With

        '線-------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .AttrLine = True
            .FrameBold = 1
            .left = left
            .top = y_top + 6
            .height = 0
            .width = printWidth - left
        End With

        '被保険者番号-----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "被保険者番号："
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = 1280
            .width = 0
            .top = y_top
        End With

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 13
            .FontBold = False
            .Text1 = ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 被保険者番号, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 1550
            .width = 0
        End With

        '居宅介護支援事業者・事業所及び所在地-----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "居宅介護支援事業者・事業所及び所在地"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = left
            .width = printWidth - left
            yokoWariImariHani = .width
            If printType = 1 Then
                .top = 440
            Else
                .top = 410
            End If
            y_top = .top
        End With

        Dim 事業所Key As String
        Dim 事業所Info As String
        Dim 事業所 As cCashJigyosyo
        Dim 事業所名 As String
        Dim 事業所名Lines() As String
        Dim 事業所住所 As String
        Dim 事業所住所Lines() As String
        Dim rowTop As Integer
        Dim 事業所住所Cell As c印刷_Cell

        事業所Key = ""
        事業所Info = ""
        ' The office is found by 支援事業所_番号 with code 43, which fills 事業所Key, and is then fetched by
        ' that key. Its name for code 43 is used, falling back to 名称 and then to an empty string.
        Call mCashManager.Get_サービス事業所情報_JigyosyoNo(43, 支援事業所_番号, 事業所Key, 事業所Info, False, "", "", True)
        事業所 = mCashManager.Get_サービス事業所情報_PK_Key(事業所Key)
        事業所名 = 事業所.KobetuMeisyo(43)
        If 事業所名 = "" Then 事業所名 = 事業所.名称
        If 事業所名 Is Nothing Then 事業所名 = ""
        If 事業所名.Length > 20 Then
            事業所名Lines = MakeSentence(事業所名, 25, vbCrLf, False)
        Else
            事業所名Lines = MakeSentence(事業所名, 20, vbCrLf, False)
        End If
        ReDim Preserve 事業所名Lines(2)

        事業所住所 = CStr(IIf(InStr(支援事業所_住所, "〒") > 0, "", "〒 ")) & 支援事業所_郵便番号 & " " & 支援事業所_都道府県 & 支援事業所_市区町村 & 支援事業所_住所
        If 事業所住所.Length > 20 Then
            事業所住所Lines = MakeSentence(事業所住所, 25, vbCrLf, False)
        Else
            事業所住所Lines = MakeSentence(事業所住所, 20, vbCrLf, False)
        End If
        ReDim Preserve 事業所住所Lines(2)

        rowTop = Label.top
        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .FontName = "ＭＳ ゴシック"
            ' Font size and offset follow the length. Up to 20 characters print at size 12 at the
            ' row top, 21 to 25 at size 9 at the row top, and over 25 at size 9 and 10 lower.
            ' Example: a 30-character name wraps into 25 plus 5 and is drawn 10 below the row top.
            If 事業所名.Length > 20 Then
                .Fontsize = 9
                If 事業所名.Length > 25 Then
                    .top = rowTop + 10
                Else
                    .top = rowTop
                End If
            Else
                .Fontsize = 12
                .top = rowTop
            End If
            .FontBold = False
            .Text1 = 事業所名Lines(1)
            .Text2 = 事業所名Lines(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 860
            .width = 0
        End With

        事業所住所Cell = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With 事業所住所Cell
            .FontName = "ＭＳ ゴシック"
            If 事業所住所.Length > 20 Then
                .Fontsize = 9
                If 事業所住所.Length > 25 Then
                    .top = rowTop + 10
                Else
                    .top = rowTop
                End If
            Else
                .Fontsize = 12
                .top = rowTop
            End If
            .Text1 = 事業所住所Lines(1)
            .Text2 = 事業所住所Lines(2)
            ' The address cell is a copy of the name cell shifted 880 to the right, from 860 to
            ' 1740.
            .left += 880
        End With

        '線-------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .AttrLine = True
            .FrameBold = 1
            .left = left
            .top = y_top + 6
            .height = 0
            .width = printWidth - left
        End With


        '居宅サービス計画作成（変更）日-----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "居宅サービス計画作成（変更）日"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = left
            .width = 970
            yokoWariImariHani = .width
            If printType = 1 Then
                .top = 510
            Else
                .top = 470
            End If
            y_top = .top
        End With

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            If mAdo.isNullDate(Me.S計画変更日) = False Then
                .Text1 = fc.d日付関係.和暦YMD(Me.S計画変更日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 800
            .width = 0
        End With

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .AttrLine = True
            .FrameBold = 1
            .left = left
            .top = y_top + 6
            .height = 0
            .width = printWidth - left
        End With

        '初回居宅サービス計画作成日-----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "初回居宅サービス計画作成日"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = 1230
            itemLeft = .left
            ' Reuses the 970 width of the 計画作成（変更）日 label, held in yokoWariImariHani.
            .width = yokoWariImariHani
            .top = y_top
        End With


        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            If mAdo.isNullDate(Me.初回計画作成日) = False Then
                .Text1 = fc.d日付関係.和暦YMD(Me.初回計画作成日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 1750
            .width = 0
        End With

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "認定日"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = left
            .width = 600
            yokoWariImariHani = .width
            If printType = 1 Then
                .top = 580
            Else
                .top = 540
            End If
            y_top = .top
        End With
        '認定日本体
        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            If mAdo.isNullDate(Me.認定日) = False Then
                .Text1 = fc.d日付関係.和暦YMD(Me.認定日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 380
            .width = 0
        End With

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .AttrLine = True
            .FrameBold = 1
            .left = left
            .top = y_top + 6
            .height = 0
            .width = printWidth - left
        End With

        '認定の有効期間-----------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "認定の有効期間"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .TextAlignV = en.印刷セル_テキスト印刷位置.Bottom
            .left = 870
            itemLeft = .left
            .width = 1100
            yokoWariImariHani = .width
            .top = y_top
        End With

        '認定日(From日)(To日)
        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            If mAdo.isNullDate(Me.有効FROM) = False Then
                .Text1 = fc.d日付関係.和暦YMD(Me.有効FROM, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 1200
            .width = 0
        End With

        '認定(To日)
        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = False
            .Text1 = ""
            If mAdo.isNullDate(Me.有効TO) = False Then
                .Text1 = fc.d日付関係.和暦YMD(Me.有効TO, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            ' The To date sits at 1650, with ～ at 1530 between it and the From date at 1200.
            .left = 1650
            .width = 0 '出力オプションにてセル高さを狭める際にこの幅で計算するため0にしておく
        End With

        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
        With Label
            .Fontsize = 11
            .FontBold = True
            .Text1 = "～"
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = 1530
            .width = 0
        End With

        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "要介護状態区分"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .left = left
            .width = 360
            ' For type 1 this row spans 620 to 730, and for type 2 it spans 585 to 650.
            If printType = 1 Then
                .top = 620
                .height = 110
            Else
                .top = 585
                .height = 65
            End If
        End With

        RefCell = Label
        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.右, 1)


        With Label
            .FontBold = False
            .NoFrame = False
            .Text1 = ""

            ' Levels are matched by exact text, so a level not offered for this plan type, such as
            ' 要支援１ on a plan that is not 小規模多機能, prints with every choice hollow.
            If Is小規模多機能計画 Then
                .Fontsize = 12
                If 介護区分 = "要支援１" Then
                    .Text1 = "● 要支援１　○ 要支援２　○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要支援２" Then
                    .Text1 = "○ 要支援１　● 要支援２　○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "経過介護" Then
                    .Text1 = "○ 要支援１　○ 要支援２　● 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護１" Then
                    .Text1 = "○ 要支援１　○ 要支援２　○ 経過介護　● 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護２" Then
                    .Text1 = "○ 要支援１　○ 要支援２　○ 経過介護　○ 要介護１　● 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護３" Then
                    .Text1 = "○ 要支援１　○ 要支援２　○ 経過介護　○ 要介護１　○ 要介護２　● 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護４" Then
                    .Text1 = "○ 要支援１　○ 要支援２　○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　● 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護５" Then
                    .Text1 = "○ 要支援１　○ 要支援２　○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　● 要介護５"
                Else
                    .Text1 = "○ 要支援１　○ 要支援２　○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"

                End If
            Else
                .Fontsize = 13
                If 介護区分 = "経過介護" Then
                    .Text1 = "● 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護１" Then
                    .Text1 = "○ 経過介護　● 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護２" Then
                    .Text1 = "○ 経過介護　○ 要介護１　● 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護３" Then
                    .Text1 = "○ 経過介護　○ 要介護１　○ 要介護２　● 要介護３　○ 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護４" Then
                    .Text1 = "○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　● 要介護４　○ 要介護５"
                ElseIf 介護区分 = "要介護５" Then
                    .Text1 = "○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　● 要介護５"
                Else
                    .Text1 = "○ 経過介護　○ 要介護１　○ 要介護２　○ 要介護３　○ 要介護４　○ 要介護５"

                End If
            End If
            ' Two full-width spaces indent the choices from the frame edge.
            .Text1 = "　　" & .Text1
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .width = printWidth - .left
        End With


        ' RefTop ends at the bottom of the care level cell, and PrintKeikakusyo1 then pushes it
        ' down by 40.
        RefTop = Label.top + Label.height
    End Sub

    ''' <summary>
    ''' Draws the 生活援助中心型 reason row below RefTop: 20 down with height 110 for printType 1, or 10
    ''' down with height 90 otherwise. RefTop then moves to the bottom of the framed choice cell.
    ''' </summary>
    Private Sub PrintKeikakusyo1SanteiRiyu(printWidth As Integer, printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim cell的なる As c印刷_Cell
        Dim BackgroundColor As Long
        Dim Label As c印刷_Cell

        BackgroundColor = RGB(212, 212, 212)

        '★Cell1のラベル印刷開始---------------------------------------------------
        Label = New c印刷_Cell
        pdList.Add(Label)
        With Label
            .FontName = "ＭＳ Ｐゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "生活援助中心型"
            .Text2 = "の算定理由"
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            If printType = 1 Then
                .top = RefTop + 20
                .height = 110
            Else
                .top = RefTop + 10
                .height = 90
            End If
            .left = 200
            .width = 360
        End With

        cell的なる = Label
        Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.右, 1)
        With Label
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .NoFrame = False
            .Text1 = "　"
            ' Val parses the stored text, so 3 ticks the その他 box and adds the bracketed detail.
            ' Text that is not a number reads as 0 and leaves all three boxes empty.
            If Val(Me.生活援助中心) = 1 Then
                .Text1 &= "■"
            Else
                .Text1 &= "□"
            End If
            .Text1 &= " １．一人暮らし　"
            If Val(Me.生活援助中心) = 2 Then
                .Text1 &= "■"
            Else
                .Text1 &= "□"
            End If
            .Text1 &= " ２．家族等の障害、疾病　"
            If Val(Me.生活援助中心) = 3 Then
                .Text1 &= "■"
            Else
                .Text1 &= "□"
            End If
            .Text1 &= " ３．その他　"
            If Val(Me.生活援助中心) = 3 Then
                .Text1 &= "（" & Me.生活援助中心その他 & "）"
            End If

            .width = printWidth - .left

        End With
        RefTop = Label.top + Label.height

    End Sub
    ''' <summary>
    ''' Draws the signature area chosen by the 署名欄 option, starting 30 below RefTop. It has an outer
    ''' box 160 high from left 200 to printWidth and an inner box inset by 10 on every side. The
    ''' inner box holds the consent text and the delivery and/or consent date and seal cells. RefTop
    ''' advances only by the 30 gap, and 印刷しない draws nothing.
    ''' </summary>
    Private Sub PrintKeikakusyo1SyomeiKofu(printWidth As Integer, printType As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        Dim cell的なる As c印刷_Cell
        Dim 交付日Cell As c印刷_Cell
        Dim rdtextStr(0) As String
        Dim BackgroundColor As Long
        Dim Label As c印刷_Cell

        BackgroundColor = RGB(212, 212, 212)

        '---------
        ' 署名欄
        '---------

        Const left署名交付_総合的な援助の方針 = 200

        RefTop += 30
        rdtextStr = MakeSentence(PropRes.Dlg計画書_利用者同意欄の文章, 18, vbCrLf, False)
        ReDim Preserve rdtextStr(2)

        Select Case PropIni.計画書_居宅_署名欄

            Case PrintTypeOfISyomeiRan.交付欄と同意欄

                Label = New c印刷_Cell
                pdList.Add(Label)
                With Label
                    .left = left署名交付_総合的な援助の方針
                    .width = printWidth - left署名交付_総合的な援助の方針
                    .top = RefTop
                    .height = 160
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
                With Label
                    .left += 10
                    .width -= 20
                    .top = RefTop + 10
                    .height -= 20
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
                cell的なる = Label
                With Label
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .Text1 = rdtextStr(1)
                    .Text2 = rdtextStr(2)
                    .width = 700
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.右, 1)
                With Label
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .Text1 = "交付日"
                    .width = 310
                    ' This is half the inner height: 160 - 20 = 140, so each of the two stacked
                    ' cells is 70 high.
                    .height = CInt(.height / 2)
                End With
                交付日Cell = Label

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .Text1 = "交付者署名・捺印"
                End With

                ' Copying from 交付日Cell, not from the latest cell, puts the date cell to the right
                ' of the top half; the seal cell then goes below it.
                Label = Label.CellCopy(交付日Cell, pdList, en.印刷セル_コピー方向.右, 1)
                With Label
                    .Text1 = "　　　　　　年　　月　　日"
                    .width = 500
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右下
                    .Text1 = "印 "
                End With

                Label = Label.CellCopy(cell的なる, pdList, en.印刷セル_コピー方向.同位置, 1)
                With Label
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .Text1 = "説明・同意日"
                    ' The consent date column starts 1520 to the right of the text cell's left
                    ' edge, past the delivery cells.
                    .left = .left + 1520
                    .width = 310
                    .height = CInt(.height / 2)
                End With

                cell的なる = Label

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .Text1 = "利用者署名・捺印"
                End With

                Label = Label.CellCopy(cell的なる, pdList, en.印刷セル_コピー方向.右, 1)
                With Label
                    .Text1 = "　　　　　　年　　月　　日"
                    ' Stretches to printWidth - 10 so the right edge meets the inner box: 200 + 10
                    ' + (2640 - 200 - 20) = 2630.
                    .width = printWidth - 10 - .left
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .NoFrame = True
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右下
                    .Text1 = "印 "
                End With

            Case PrintTypeOfISyomeiRan.交付欄のみ

                Label = New c印刷_Cell
                pdList.Add(Label)
                With Label
                    .left = left署名交付_総合的な援助の方針
                    .width = printWidth - left署名交付_総合的な援助の方針
                    .top = RefTop
                    .height = 160
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
                With Label
                    .left += 10
                    .width -= 20
                    .top = RefTop + 10
                    .height -= 20
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
                cell的なる = Label
                With Label
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .Text1 = rdtextStr(1)
                    .Text2 = rdtextStr(2)
                    ' Without consent columns, the text cell widens to 1620 before the delivery
                    ' cells.
                    .width = 1620
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.右, 1)
                With Label
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .Text1 = "交付日"
                    .width = 300
                    .height = CInt(.height / 2)
                End With
                交付日Cell = Label

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .Text1 = "交付者署名・捺印"
                End With

                Label = Label.CellCopy(交付日Cell, pdList, en.印刷セル_コピー方向.右, 1)
                With Label
                    .Text1 = "　　　　　　年　　月　　日"
                    .width = 500
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右下
                    .Text1 = "印 "
                End With

            Case PrintTypeOfISyomeiRan.同意欄のみ

                Label = New c印刷_Cell
                pdList.Add(Label)
                With Label
                    .left = left署名交付_総合的な援助の方針
                    .width = printWidth - left署名交付_総合的な援助の方針
                    .top = RefTop
                    .height = 160
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
                With Label
                    .left += 10
                    .width -= 20
                    .top = RefTop + 10
                    .height -= 20
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.同位置, 1)
                cell的なる = Label
                With Label
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .Text1 = rdtextStr(1)
                    .Text2 = rdtextStr(2)
                    ' Here the text cell is 1530 wide, and the consent column starts exactly at
                    ' its right edge.
                    .width = 1530
                End With

                Label = Label.CellCopy(cell的なる, pdList, en.印刷セル_コピー方向.同位置, 1)
                With Label
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .Text1 = "説明・同意日"
                    .left = .left + 1530
                    .width = 310
                    .height = CInt(.height / 2)
                End With

                cell的なる = Label

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .Text1 = "利用者署名・捺印"
                End With

                Label = Label.CellCopy(cell的なる, pdList, en.印刷セル_コピー方向.右, 1)
                With Label
                    .Text1 = "　　　　　　年　　月　　日"
                    .width = printWidth - 10 - .left
                End With

                Label = Label.CellCopy(Label, pdList, en.印刷セル_コピー方向.下, 1)
                With Label
                    .NoFrame = True
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右下
                    .Text1 = "印 "
                End With

            Case PrintTypeOfISyomeiRan.印刷しない

        End Select

    End Sub


    ''' <summary>
    ''' 評価表の詳細を収集してきて計画書3に格納する
    ''' </summary>
    ''' <param name="c評価表"></param>
    Public Sub Include評価表詳細(c評価表 As cデータ_計画書_評価表)
        Dim c評価表_詳細 As cデータ_計画書_評価表_詳細
        ' Visits every サービス種別 in the new-format tree, going from 課題 to 長期目標 to 短期目標 to 援助内容 to
        ' サービス種別. Old-format rows are not involved, and an empty 課題 list does nothing. Each entry
        ' receives whatever Find詳細 returns for it.
        For Each c詳細 In 計画書2_課題List.SelectMany(Function(d) d.長期目標List).SelectMany(Function(d) d.短期目標List).SelectMany(Function(d) d.援助内容List).SelectMany(Function(d) d.サービス種別List)
            c評価表_詳細 = c評価表.Find詳細(c詳細)
            c詳細.Include評価表詳細(c評価表_詳細)
        Next

    End Sub

#Region "メニューから操作"

    ''' <summary>
    ''' Returns the siblings of a sheet 2 item. For a 課題 this is the 課題 list itself; otherwise it is
    ''' the children of the parent found by asking each 課題 through FindParent. It returns Nothing
    ''' when no 課題 claims the item, so callers must check for that.
    ''' </summary>
    Function EnumerateBrothers(item As cデータ_計画書2Base) As IEnumerable(Of cデータ_計画書2Base)
        If TypeOf item Is cデータ_計画書2_詳細01_課題 Then
            Return 計画書2_課題List
        Else
            Dim parent As cデータ_計画書2Base
            For Each 詳細01 In 計画書2_課題List
                parent = 詳細01.FindParent(item)
                If parent IsNot Nothing Then
                    Return parent.EnumerateChildren
                End If
            Next
            Return Nothing
        End If

    End Function

#End Region

End Class
