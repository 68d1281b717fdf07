' Holds one vital-signs record for one user on one screen and date-time, and moves lists of such
' records between memory and the T_日常業務_バイタル table. The Load methods fill public fields row by row
' through MyPublicFieldList. Add利用者 and Find利用者 merge screen input into a list keyed by user,
' record date-time and screen ID. The Save methods write each item back, updating rows that
' already carry a key and appending the rest under a new GUID 更新キー. A save clears Is更新あり and
' 支援経過など_報告者 on every item it writes, which is the state Reset更新あり also restores.
Imports System.Reflection
Imports FCLib

Public Class cデータ_バイタル
    Inherits cデータ_基本

    ''' <summary>
    ''' 利用者PK
    ''' </summary>
    ''' <remarks></remarks>
    Public FK_利用者 As String

    ''' <summary>
    ''' 利用者氏名
    ''' </summary>
    ''' <remarks></remarks>
    Public 氏名 As String

    ''' <summary>
    ''' 画面ID
    ''' </summary>
    ''' <remarks></remarks>
    Public 設定画面ID As String

    ''' <summary>
    ''' 記録日時
    ''' </summary>
    ''' <remarks></remarks>
    Public 記録日時 As DateTime

    ''' <summary>
    ''' 脈拍
    ''' </summary>
    ''' <remarks></remarks>
    Public 脈拍 As String

    ''' <summary>
    ''' 呼吸
    ''' </summary>
    ''' <remarks></remarks>
    Public 呼吸 As String

    ''' <summary>
    ''' 血圧_高
    ''' </summary>
    ''' <remarks></remarks>
    Public 血圧_高 As String

    ''' <summary>
    ''' 血圧_低
    ''' </summary>
    ''' <remarks></remarks>
    Public 血圧_低 As String

    ''' <summary>
    ''' 体温
    ''' </summary>
    ''' <remarks></remarks>
    Public 体温 As String

    ''' <summary>
    ''' 酸素
    ''' </summary>
    ''' <remarks></remarks>
    Public 酸素 As String

    ''' <summary>
    ''' 体重
    ''' </summary>
    ''' <remarks></remarks>
    Public 体重 As String

    ''' <summary>
    ''' コメント
    ''' </summary>
    ''' <remarks></remarks>
    Public コメント As String

    ''' <summary>
    ''' 職員コード
    ''' </summary>
    ''' <remarks></remarks>
    Public 職員コード As String

    ''' <summary>
    ''' 職員名
    ''' </summary>
    ''' <remarks></remarks>
    Public 職員名 As String

    ''' <summary>
    ''' 連絡メール_グループ名
    ''' </summary>
    Public 連絡メール_グループ名 As String

    ''' <summary>
    ''' おたより掲載期限日
    ''' </summary>
    ''' <remarks></remarks>
    Public 掲載期限日 As DateTime

    ''' <summary>
    ''' 対象となる記録を探す時の期間
    ''' </summary>
    ''' <remarks></remarks>
    Public 期間_選択項目 As Integer

    ''' <summary>
    ''' サービス種類
    ''' </summary>
    Public サービス種類 As String

    ''' <summary>
    ''' 記録書Ⅱキー
    ''' </summary>
    Public 訪問看護記録書Ⅱキー As String

    ''' <summary>
    ''' Uses the runtime type rather than a fixed one, so an instance of a derived class reports its
    ''' own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

#Region " if(同時登録) 追加項目 "
    Private m本人_フリガナ As String
    ''' <summary>
    ''' Fills 氏名 from the cached user data the first time it is read empty and keeps it, so later
    ''' reads skip the cache.
    ''' </summary>
    Public ReadOnly Property 本人_氏名() As String
        Get
            ' In VB a Nothing string equals "", so a freshly created object with no name also
            ' triggers the cache lookup.
            If "" = 氏名 Then
                Dim msN As cCashRiyosya
                msN = mCashManager.Get利用者情報(FK_利用者)
                氏名 = msN.simei
            End If
            Return 氏名
        End Get
    End Property
    Public ReadOnly Property 本人_フリガナ() As String
        Get
            ' m本人_フリガナ starts as Nothing, which compares equal to "", so the first read always
            ' asks the cache and later reads reuse the stored reading.
            If "" = m本人_フリガナ Then
                Dim msN As cCashRiyosya
                msN = mCashManager.Get利用者情報(FK_利用者)
                m本人_フリガナ = msN.simeiKana
            End If
            Return m本人_フリガナ
        End Get
    End Property
#End Region

    Sub New()
        ' The parameterless form, used by the Load and Add methods, always binds to T_日常業務_バイタル.
        Call Me.New(Nothing, "T_日常業務_バイタル")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' Only these names are passed to ModifyList; 掲載期限日, 期間_選択項目 and 訪問看護記録書Ⅱキー are public
        ' fields that are not passed.
        Me.ModifyList("サービス種類")

        Me.ModifyList("FK_利用者")
        Me.ModifyList("氏名")
        Me.ModifyList("設定画面ID")
        Me.ModifyList("記録日時")
        Me.ModifyList("脈拍")
        Me.ModifyList("呼吸")
        Me.ModifyList("血圧_高")
        Me.ModifyList("血圧_低")
        Me.ModifyList("体温")
        Me.ModifyList("酸素")
        Me.ModifyList("コメント")
        Me.ModifyList("職員コード")
        Me.ModifyList("職員名")
        Me.ModifyList("連絡メール_グループ名")
        Me.ModifyList("体重")
        Me.ModifyList("PK_バイタル")
    End Sub

#Region " if(チームケア) "

    ''' <summary>
    ''' 登録状況欄への反映を行っているか
    ''' </summary>
    ''' <remarks></remarks>
    Private mIs登録状況反映済み As Boolean
    ''' <summary>
    ''' Like the other flags and values in this region, this is backed by a private field, so
    ''' GetFields() does not return it and the reflection-based load, save and Clone leave it alone.
    ''' </summary>
    Public Property Is登録状況反映済み() As Boolean
        Get
            Return Me.mIs登録状況反映済み
        End Get
        Set(ByVal Value As Boolean)
            Me.mIs登録状況反映済み = Value
        End Set
    End Property

    ''' <summary>
    ''' 支援経過にも登録したか
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private mIs支援経過にも登録 As Boolean
    Public Property Is支援経過にも登録() As Boolean
        Get
            Return Me.mIs支援経過にも登録
        End Get
        Set(ByVal Value As Boolean)
            Me.mIs支援経過にも登録 = Value
        End Set
    End Property


    ''' <summary>
    ''' 注意事項にも登録したか
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Private mIs注意事項にも登録 As Boolean
    Public Property Is注意事項にも登録() As Boolean
        Get
            Return Me.mIs注意事項にも登録
        End Get
        Set(ByVal Value As Boolean)
            Me.mIs注意事項にも登録 = Value
        End Set
    End Property

    ''' <summary>
    ''' 支援経過とか行動表 分類
    ''' </summary>
    ''' <remarks></remarks>
    Private m支援経過など_分類 As String
    ''' <summary>
    ''' Reset更新あり does not clear this value or 支援経過など_報告連絡内容, so they carry over from one save round
    ''' to the next.
    ''' </summary>
    Public Property 支援経過など_分類() As String
        Get
            Return m支援経過など_分類
        End Get
        Set(ByVal Value As String)
            m支援経過など_分類 = Value
        End Set
    End Property

    ''' <summary>
    ''' 報告者
    ''' </summary>
    ''' <remarks></remarks>
    Private m支援経過など_報告者 As String
    Public Property 支援経過など_報告者() As String
        Get
            Return m支援経過など_報告者
        End Get
        Set(ByVal Value As String)
            m支援経過など_報告者 = Value
        End Set
    End Property

    ''' <summary>
    ''' 報告連絡内容
    ''' </summary>
    ''' <remarks></remarks>
    Private m支援経過など_報告連絡内容 As String
    Public Property 支援経過など_報告連絡内容() As String
        Get
            Return m支援経過など_報告連絡内容
        End Get
        Set(ByVal Value As String)
            m支援経過など_報告連絡内容 = Value
        End Set
    End Property

    ''' <summary>
    ''' 連絡メールにも通知したか
    ''' </summary>
    ''' <remarks></remarks>
    Private mIs連絡メールにも通知 As Boolean
    Public Property Is連絡メールにも通知() As Boolean
        Get
            Return Me.mIs連絡メールにも通知
        End Get
        Set(ByVal Value As Boolean)
            Me.mIs連絡メールにも通知 = Value
        End Set
    End Property

    ''' <summary>
    ''' 連絡メールにも通知した場合、ここにグループが記載される
    ''' </summary>
    ''' <remarks></remarks>
    Private m連絡メール_グループ As String
    ''' <summary>
    ''' Separate from the public field 連絡メール_グループ名; only that field is part of MyPublicFieldList and
    ''' is stored with the record.
    ''' </summary>
    Public Property 連絡メール_グループ() As String
        Get
            Return Me.m連絡メール_グループ
        End Get
        Set(ByVal Value As String)
            Me.m連絡メール_グループ = Value
        End Set
    End Property

#End Region

    Private mIs更新あり As Boolean
    Public Property Is更新あり() As Boolean
        Get
            ' A false flag always wins. With the flag set and an empty 更新キー (a record not yet
            ' saved), the result depends on the vitals. Otherwise the stored flag, here true, is
            ' returned.
            If mIs更新あり = False Then
                Return False
            ElseIf "" = 更新キー Then
                ' 新規のとき
                If "" = 脈拍 AndAlso "" = 呼吸 AndAlso "" = 血圧_高 AndAlso "" = 血圧_低 AndAlso "" = 体温 AndAlso "" = 酸素 AndAlso "" = コメント Then
                    ' A new record whose pulse, respiration, both blood pressures, temperature,
                    ' oxygen and comment are all empty counts as unchanged; 体重 is not part of this
                    ' check.
                    Return False
                End If
                Return True
            Else
            End If
            ' Reached only for a record with a 更新キー whose flag is set, so this returns true.
            Return mIs更新あり
        End Get
        Set(ByVal Value As Boolean)
            mIs更新あり = Value
        End Set
    End Property


    ''' <summary>
    ''' 施設在所中でないか
    ''' </summary>
    ''' <remarks></remarks>
    Private mIs施設在所中でない As Boolean
    Public Property Is施設在所中でない() As Boolean
        Get
            Return mIs施設在所中でない
        End Get
        Set(ByVal Value As Boolean)
            mIs施設在所中でない = Value
        End Set
    End Property


    ''' <summary>
    ''' 入所区分
    ''' </summary>
    ''' <remarks></remarks>
    Private m入所区分 As String
    Public Property 入所区分() As String
        Get
            Return m入所区分
        End Get
        Set(ByVal Value As String)
            m入所区分 = Value
        End Set
    End Property


    '' <summary>
    '' 建物区分
    '' </summary>
    '' <remarks></remarks>
    Private m建物区分 As String
    Public Property 建物区分() As String
        Get
            Return m建物区分
        End Get
        Set(ByVal Value As String)
            m建物区分 = Value
        End Set
    End Property


#Region " if(subモジュール) "

    '' =========================================================================================
    '' ====================================== Static ===========================================
    '' =========================================================================================

#Region " if(チームケア) "

    '' <summary>
    '' 指定データの更新フラグをOFFにする
    '' </summary>
    '' <remarks></remarks>
    Public Shared Sub Reset更新あり(ByVal iリスト As List(Of cデータ_バイタル))
        ' Clears the three notification flags along with the change flag, so a list reloaded onto
        ' a screen starts with no pending work.
        For Each temp As cデータ_バイタル In iリスト
            With temp
                .Is更新あり = False
                .Is支援経過にも登録 = False
                .Is注意事項にも登録 = False
                .Is連絡メールにも通知 = False
                ' Matches what both Save methods do to each item after writing it.
                .支援経過など_報告者 = ""
            End With
        Next
    End Sub

#End Region

    '' -----------------------------------------------------------------------------------------
    '' ------------------------------------------ Add ------------------------------------------
    '' -----------------------------------------------------------------------------------------

    ''' <summary>
    ''' リストに利用者を加える
    ''' </summary>
    ''' <param name="ioリスト">加えるリスト</param>
    ''' <param name="i更新キー">更新キー</param>
    ''' <param name="iFK_利用者">選択された利用者のID</param>
    ''' <param name="i記録日時">システム日付</param>
    ''' <param name="i設定画面ID">画面ID</param>
    ''' <param name="i脈拍">初期値:「」</param>
    ''' <param name="i呼吸">初期値:「」</param>
    ''' <param name="i血圧_高">初期値:「」</param>
    ''' <param name="i血圧_低">初期値:「」</param>
    ''' <param name="i体温">初期値:「」</param>
    ''' <param name="i酸素">初期値:「」</param>
    ''' <param name="iコメント">初期値:「」</param>
    ''' <remarks></remarks>
    Public Overloads Shared Sub Add利用者(ByVal ioリスト As List(Of cデータ_バイタル), ByVal i更新キー As String, ByVal iFK_利用者 As String, ByVal i記録日時 As DateTime, ByVal i設定画面ID As String, ByVal i体重 As String, ByVal i脈拍 As String, ByVal i呼吸 As String, ByVal i血圧_高 As String, ByVal i血圧_低 As String, ByVal i体温 As String, ByVal i酸素 As String, ByVal iコメント As String)
        Dim target As cデータ_バイタル

        ' An existing entry is one with the same user key, the same exact DateTime and the same
        ' screen ID; a difference in any of the three adds a new entry.
        target = Find利用者(ioリスト, iFK_利用者, i記録日時, i設定画面ID)
        If Not target Is Nothing Then
            ' 既存データの更新
            With target
                ' An empty key never overwrites a key the entry already has, so re-adding saved
                ' input keeps its link to the stored row.
                If "" <> i更新キー Then .更新キー = i更新キー
                .脈拍 = i脈拍
                .呼吸 = i呼吸
                .血圧_高 = i血圧_高
                .血圧_低 = i血圧_低
                .体温 = i体温
                .酸素 = i酸素
                .コメント = iコメント
                .体重 = i体重
                ' Only a merge into an existing entry marks it changed; every value passed in,
                ' empty ones included, replaces what was there.
                .Is更新あり = True
            End With
        Else
            ' 新規作成
            target = New cデータ_バイタル
            With target
                .FK_利用者 = iFK_利用者
                ' Must come after FK_利用者 is set, because 本人_氏名 looks the name up by that key.
                .氏名 = .本人_氏名
                .記録日時 = i記録日時
                .設定画面ID = i設定画面ID
                .更新キー = i更新キー
                .脈拍 = i脈拍
                .呼吸 = i呼吸
                .血圧_高 = i血圧_高
                .血圧_低 = i血圧_低
                .体温 = i体温
                .酸素 = i酸素
                .コメント = iコメント
                .体重 = i体重
                ' A new entry starts unchanged, so Is更新あり reports false until something sets the
                ' flag.
                .Is更新あり = False
            End With
            ' Appended at the end, so Find利用者 sees it on the next call.
            ioリスト.Add(target)
        End If
    End Sub

    '' -----------------------------------------------------------------------------------------
    '' ------------------------------------------- Find ----------------------------------------
    '' -----------------------------------------------------------------------------------------


    ''' <summary>
    ''' リストから利用者キー と 記録日時 が同じものを検索し
    ''' あればそのポインターを返す、なければnothingを返す
    ''' </summary>
    ''' <param name="iリスト"></param>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i記録日時"></param>
    ''' <remarks></remarks>
    Public Overloads Shared Function Find利用者(ByVal iリスト As List(Of cデータ_バイタル), ByVal iFK_利用者 As String, ByVal i記録日時 As DateTime, ByVal i設定画面ID As String) As cデータ_バイタル
        ' Linear scan in list order; with duplicate keys the first match is returned.
        For Each target As cデータ_バイタル In iリスト
            With target
                If iFK_利用者 = .FK_利用者 AndAlso i記録日時 = .記録日時 AndAlso i設定画面ID = .設定画面ID Then
                    Return target
                End If
            End With
        Next
        Return Nothing
    End Function

    '' -----------------------------------------------------------------------------------------
    '' ------------------------------------------ Database -------------------------------------
    '' -----------------------------------------------------------------------------------------

#Region " Load "

    ''' <summary>
    ''' ByRef lets a caller pass Nothing and get a new list back; a list that is passed in is
    ''' emptied and reused instead.
    ''' </summary>
    Public Overloads Shared Sub Loadデータ(ByRef ioリスト As List(Of cデータ_バイタル), ByVal iKey As String)
        Dim msAdo As cAdo
        Dim msDataRow As cデータ_バイタル

        If ioリスト Is Nothing Then
            ioリスト = New List(Of cデータ_バイタル)
        Else
            ioリスト.Clear()
        End If

        ' Selects every row whose 訪問看護記録書Ⅱキー equals iKey, building a fresh object for each.
        For Each msAdo In New SelectAll("T_日常業務_バイタル", mV4_Ado.SQL_検索_任意のキー("訪問看護記録書Ⅱキー", iKey, False) _
            , "", Nothing _
          )
            msDataRow = New cデータ_バイタル
            ' Copies the row's columns into the public fields listed by MyPublicFieldList.
            msAdo.Load_1レコード(msDataRow, MyPublicFieldList)
            ' Val turns the stored text into a number, and assigning it back to the string drops
            ' the padding: "065.0" becomes "65" and an empty value becomes "0".
            msDataRow.体重 = Val(msDataRow.体重)
            ioリスト.Add(msDataRow)
        Next
    End Sub
    ''' <summary>
    ''' Same query as the list overload above, but returns only the first row found.
    ''' </summary>
    Public Overloads Shared Function f_Load1Data(ByVal iKey As String) As cデータ_バイタル
        Dim msAdo As cAdo
        Dim msDataRow As cデータ_バイタル

        For Each msAdo In New SelectAll("T_日常業務_バイタル", mV4_Ado.SQL_検索_任意のキー("訪問看護記録書Ⅱキー", iKey, False) _
            , "", Nothing _
          )
            msDataRow = New cデータ_バイタル
            msAdo.Load_1レコード(msDataRow, MyPublicFieldList)
            msDataRow.体重 = Val(msDataRow.体重)
            Return msDataRow
        Next

        ' With no matching row the caller gets an empty new object, never Nothing.
        Return New cデータ_バイタル

    End Function

    ''' <summary>
    ''' Emptying the list or creating it works as in the other Loadデータ overload.
    ''' </summary>
    Public Overloads Shared Sub Loadデータ(ByRef ioリスト As List(Of cデータ_バイタル), ByVal i設定画面ID As String, ByVal i記録日時 As DateTime)
        Dim msAdo As cAdo
        Dim msDataRow As cデータ_バイタル

        If ioリスト Is Nothing Then
            ioリスト = New List(Of cデータ_バイタル)
        Else
            ioリスト.Clear()
        End If

        ' 記録日時 is turned into text with 西暦YMDHM before the comparison, the same form the Save
        ' methods round-trip new dates through. The third argument is "[FK_利用者]" here, where the
        ' other queries pass "".
        For Each msAdo In New SelectAll("T_日常業務_バイタル", mV4_Ado.SQL_検索_任意のキー("設定画面ID", i設定画面ID, False) _
            & " And " & mV4_Ado.SQL_検索_任意のキー("記録日時", fc.d日付関係.西暦YMDHM(i記録日時), False) _
            , "[FK_利用者]", Nothing _
          )
            msDataRow = New cデータ_バイタル
            msAdo.Load_1レコード(msDataRow, MyPublicFieldList)
            msDataRow.体重 = Val(msDataRow.体重)
            ioリスト.Add(msDataRow)
        Next
    End Sub

#End Region

#Region " MasterSave "

    Public Shared Sub Saveデータ_SpeciFyTBL(ByVal adoObj As cAdo, ByRef iリスト As List(Of cデータ_バイタル), ByRef iTBLName As String)
        Dim msKouho As String = ""
        For Each move As cデータ_バイタル In iリスト
            With move
                ' A non-empty 訪問看護記録書Ⅱキー selects the update path; the 更新キー is not looked at here.
                If "" <> .訪問看護記録書Ⅱキー Then
                    ' 既存データ更新
                    msKouho = $"[訪問看護記録書Ⅱキー] = '{ .訪問看護記録書Ⅱキー.Replace("'", "''")}'"

                    ' Writes to every row that has this key, in the table named by the caller
                    ' rather than SQL_TblName.
                    For Each moAdo As cAdo In New SelectUpdate(iTBLName, msKouho, adoObj _
                              )
                        ' Pads the weight for storage, for example "65" becomes "065.0"; the Load
                        ' methods undo the padding with Val.
                        .体重 = Format(Val(.体重), "000.0")
                        moAdo.Save_1レコード(move, MyPublicFieldList)
                        .支援経過など_報告者 = ""
                        .Is更新あり = False
                    Next

                Else
                    ' 新規作成
                    .更新キー = System.Guid.NewGuid.ToString

                    ' Round-trips the date through its 西暦YMDHM text so the saved value carries
                    ' only what that text holds.
                    .記録日時 = DateJp.CDate(fc.d日付関係.西暦YMDHM(.記録日時))

                    ' The new key joins the user key and the new GUID with "_", so it is unique
                    ' even for the same user.
                    .訪問看護記録書Ⅱキー = .FK_利用者 & "_" & .更新キー
                    .体重 = Format(Val(.体重), "000.0")

                    ' Opens the update recordset again for each new item before Append adds the
                    ' row that Save_1レコード fills.
                    adoObj.GetRs_Update(iTBLName, "[更新キー] Is Null")
                    adoObj.Append()
                    adoObj.Save_1レコード(move, MyPublicFieldList)
                    .支援経過など_報告者 = ""
                    .Is更新あり = False

                End If
            End With
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Writes to the table given by each item's SQL_TblName. Items are matched to stored rows by
    ''' 更新キー, and Is更新あり is not checked, so every keyed item is written.
    ''' </summary>
    Public Shared Sub Saveデータ(ByVal adoObj As cAdo, ByVal iリスト As List(Of cデータ_バイタル))
        Dim mcKouho As New cSqlString
        Dim moTBL As String = ""
        For Each move As cデータ_バイタル In iリスト
            With move
                ' Collects the keys of already-saved items into one quoted, comma-separated
                ' condition for a single update query.
                If "" <> .更新キー Then
                    ' 更新
                    mcKouho.Add(.更新キー, True, "'", ",", "")
                    ' The last keyed item's table name is used for the whole batch.
                    moTBL = .SQL_TblName
                End If
            End With
        Next

        If "" <> moTBL Then

            ' One pass over the matching rows; each row is paired with its list item by comparing
            ' keys.
            For Each moAdo As cAdo In New SelectUpdate(moTBL, mcKouho.Text("更新キー", True, False) _
                        , adoObj _
            )
                For Each move As cデータ_バイタル In iリスト
                    If move.更新キー = moAdo.GetString("[更新キー]") Then
                        With move
                            .体重 = Format(Val(.体重), "000.0")
                            moAdo.Save_1レコード(move, MyPublicFieldList)
                            .支援経過など_報告者 = ""
                            .Is更新あり = False
                        End With
                        ' Stops at the first item with this key, so a second list item with the
                        ' same key is not written for that row.
                        Exit For
                    End If
                Next
            Next
        ElseIf 0 < iリスト.Count Then
            ' Used only when no item has a key yet; it opens the recordset that the Append calls
            ' below add rows to.
            adoObj.GetRs_Update(iリスト(0).SQL_TblName, "[更新キー] Is Null")
        End If

            ' Runs after the update pass, so items given a key here are never matched against
            ' existing rows.
            For Each move As cデータ_バイタル In iリスト
                If "" = move.更新キー Then
                    ' 新規
                    With move
                        ' A fresh GUID becomes the row's key, so this item takes the update path
                        ' on the next save.
                        .更新キー = System.Guid.NewGuid.ToString

                        ' Trims the date through its 西暦YMDHM text, as Saveデータ_SpeciFyTBL does for
                        ' new rows.
                        .記録日時 = DateJp.CDate(fc.d日付関係.西暦YMDHM(.記録日時))

                        adoObj.Append()
                        .体重 = Format(Val(.体重), "000.0")
                        adoObj.Save_1レコード(move, MyPublicFieldList)
                        .支援経過など_報告者 = ""
                        .Is更新あり = False

                    End With
                End If
            Next

    End Sub

#End Region

#Region " if(モニタリング) "

    '' <summary>
    '' データクラスなら自動で作ってくれる
    '' </summary>
    '' <value></value>
    '' <remarks></remarks>
    Private Shared mPublicFieldList() As FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList() As FieldInfo()
        Get
            ' The array starts empty, so UBound gives -1 and the first read fills it with the
            ' public fields of this type; later reads reuse the cached array.
            If 0 > UBound(mPublicFieldList) Then mPublicFieldList = New cデータ_バイタル().GetType.GetFields()
            Return mPublicFieldList
        End Get
    End Property

#End Region


#Region " if(クローン) "

    '' クラスの全てのフィールド及びプロパティの値を引数のクラスのフィールド及びプロパティ値で上書きする
    '' 追加にはMyPublicFieldListを連動させること
    Public Sub Clone(ByVal iOrgデータ As cデータ_バイタル)
        Dim nowF As FieldInfo
        ' Copies each public field by reflection. The values behind private-backed properties,
        ' such as Is更新あり or 入所区分, are not copied.
        For Each nowF In MyPublicFieldList
            nowF.SetValue(Me, nowF.GetValue(iOrgデータ))
        Next

        ' Copies 更新キー explicitly as well, so the clone keeps the source's key whether or not the
        ' loop above covered it.
        Me.更新キー = iOrgデータ.更新キー

    End Sub

#End Region

End Class
