' Holds one resident's outing, overnight stay, hospital visit or visitor record and moves it to
' and from the T_日常業務_外出外泊 table. Its public fields are the stored columns: MyPublicFieldList
' collects them once by reflection, and Loadデータ, Saveデータ and Clone all copy values through that
' list. The properties are not fields, so flags such as Is更新あり, Is支援経過にも登録 and Is連絡メールで通知 are
' never loaded or saved, and Saveデータ resets several of them after each row is written. Derived
' properties classify the entry, widen short same-day entries for the schedule view, and read
' resident details from mCashManager.
Imports System.Reflection
Imports FCLib

Public Class cデータ_外出外泊
    Inherits cデータ_基本

#Region "保存項目"
    Public FK_利用者 As String
    Public 利用者名 As String ' 訪問回数がゼロの場合、利用者の情報を画面で表示できるようにするため、本人情報も保持しておく。
    ''' <summary>
    ''' Besides 外出 and 外泊, the checks below also recognise 受診 and 面会; an empty value is classed by
    ''' whether start and end fall on the same date.
    ''' </summary>
    Public 外出外泊_種別 As String '外出、外泊
    Public 開始日時 As DateTime
    Public 終了日時 As DateTime
    Public 開始_確認済み As Boolean
    Public 終了_確認済み As Boolean
    Public 外出外泊先 As String
    Public コメント As String
    ''' <summary>
    ''' Kept as text; ToString turns it into a number with fc.ToInt before formatting it as
    ''' currency.
    ''' </summary>
    Public 受診料 As String  '2014追加
    Public 受診料_払い済みフラグ As Boolean '2014追加
    Public 職員コード As String
    Public 職員名 As String
    Public 報告日時 As DateTime
    Public 連絡メール_グループ名 As String
#End Region
    ''' <summary>
    ''' この外出外泊データによって、朝、昼、晩の登録状況が反映されたかのフラグ　by2014.04.28
    ''' </summary>
    Private mIs登録状況反映済み As Boolean
    Public Property Is登録状況反映済み() As Boolean
        Get
            Return mIs登録状況反映済み
        End Get
        Set(ByVal Value As Boolean)
            mIs登録状況反映済み = Value
        End Set
    End Property
    ''' <summary>
    ''' 支援経過にも同じ内容を登録するか どうか by2014.04.28
    ''' </summary>
    Private mIs支援経過にも登録 As Boolean
    Public Property Is支援経過にも登録() As Boolean
        Get
            Return mIs支援経過にも登録
        End Get
        Set(ByVal Value As Boolean)
            mIs支援経過にも登録 = Value
        End Set
    End Property
    Private m支援経過など_分類 As String
    Public Property 支援経過など_分類() As String
        Get
            Return m支援経過など_分類
        End Get
        Set(ByVal Value As String)
            m支援経過など_分類 = Value
        End Set
    End Property
    Private m支援経過など_報告者 As String
    Public Property 支援経過など_報告者() As String
        Get
            Return m支援経過など_報告者
        End Get
        Set(ByVal Value As String)
            m支援経過など_報告者 = Value
        End Set
    End Property
    Private m支援経過など_報告連絡内容 As String
    Public Property 支援経過など_報告連絡内容() As String
        Get
            Return m支援経過など_報告連絡内容
        End Get
        Set(ByVal Value As String)
            m支援経過など_報告連絡内容 = Value
        End Set
    End Property
    Private mIs連絡メールで通知 As Boolean
    Public Property Is連絡メールで通知() As Boolean
        Get
            Return mIs連絡メールで通知
        End Get
        Set(ByVal Value As Boolean)
            mIs連絡メールで通知 = Value
        End Set
    End Property
    Private mIs更新あり As Boolean
    ''' <summary>
    ''' Saveデータ updates only existing rows whose flag is set, and Deleteデータ deletes only flagged
    ''' rows; both save paths set it back to False.
    ''' </summary>
    Public Property Is更新あり() As Boolean
        Get
            Return mIs更新あり
        End Get
        Set(ByVal Value As Boolean)
            mIs更新あり = Value
        End Set
    End Property
    Public Shared Sub Reset更新あり(ByVal iリスト As List(Of cデータ_外出外泊))
        Dim t外出外泊 As cデータ_外出外泊
        For Each t外出外泊 In iリスト
            t外出外泊.Is更新あり = False
        Next
    End Sub
    ''' <summary>
    ''' 選択枠を表示したい場合に設定する。
    ''' ドラッグ移動、幅調整対象なのか判定するときに利用する。
    ''' </summary>
    Private mIs選択枠表示 As Boolean
    Public Property Is選択枠表示() As Boolean
        Get
            Return mIs選択枠表示
        End Get
        Set(ByVal Value As Boolean)
            mIs選択枠表示 = Value
        End Set
    End Property
    ''' <summary>
    ''' Gives short same-day entries a block of at least six hours that stays inside the end date.
    ''' Entries over several dates, or counted as more than six hours, keep their real start.
    ''' </summary>
    Public ReadOnly Property 外出外泊_スケジュール表示用_開始日時() As DateTime
        Get
            If fc.d日付関係.西暦YMD(開始日時) <> fc.d日付関係.西暦YMD(終了日時) Then
                '終了日時が、翌日以降の場合は、そのまま開始日時を返す。
                Return 開始日時
            End If


            Dim h As Integer = 6
            ' DateDiff counts hour boundaries crossed, so a span counted as exactly 6 still takes
            ' the widening path below.
            If DateDiff(DateInterval.Hour, 開始日時, 終了日時) > h Then
                'この外出外泊は、６時間以上経過しているので、そのまま開始日時を返す。
                Return 開始日時
            End If

            'この時点で６時間未満なので、終了日時の翌日の０時を求める。

            Dim t前日の６時 As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.翌日または前日(終了日時, 1)))
            Dim t開始6時間としての終了時刻 As DateTime = DateAdd(DateInterval.Hour, h, 終了日時)

            ' True when the end plus six hours passes that midnight, i.e. the end is later than
            ' 18:00. Example: 20:00–21:00 gives 03:00 next day > midnight, so the start shown is
            ' 18:00.
            If t前日の６時 < t開始6時間としての終了時刻 Then
                '翌日０時の６時間前を返す。
                Return DateAdd(DateInterval.Hour, h * -1, t前日の６時)
            End If
            Return 開始日時
        End Get
    End Property
    Public ReadOnly Property 外出外泊_スケジュール表示用_終了日時() As DateTime
        Get
            If fc.d日付関係.西暦YMD(開始日時) <> fc.d日付関係.西暦YMD(終了日時) Then
                '終了日時が、翌日以降の場合は、そのまま終了日時を返す。
                Return 終了日時
            End If

            Dim h As Integer = 6
            If DateDiff(DateInterval.Hour, 開始日時, 終了日時) > h Then
                'この外出外泊は、６時間以上経過しているので、そのまま終了日時を返す。
                Return 終了日時
            End If

            'この時点で６時間未満なので、開始時刻の6時間後を求める。
            Dim t終了6時間後 As DateTime = DateAdd(DateInterval.Hour, h, 外出外泊_スケジュール表示用_開始日時)
            ' A real end later than start plus six hours is kept as it is.
            If 終了日時 < t終了6時間後 Then
                Return t終了6時間後
            End If

            Return 終了日時
        End Get
    End Property
#Region "部屋予約と紐づいた外出外泊"
    ''' <summary>
    ''' 部屋予約情報と矛盾していると記録する
    ''' </summary>
    Private mIs部屋予約情報と矛盾 As Boolean
    Public Property Is部屋予約情報と矛盾() As Boolean
        Get
            Return mIs部屋予約情報と矛盾
        End Get
        Set(ByVal Value As Boolean)
            mIs部屋予約情報と矛盾 = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' In VB a Nothing string compares equal to "", so a record with no type and same-day dates
    ''' also counts as an outing.
    ''' </summary>
    Public ReadOnly Property Is外出() As Boolean
        Get
            If 外出外泊_種別 = "外出" OrElse _
                (外出外泊_種別 = "" AndAlso fc.d日付関係.西暦YMD(開始日時) = fc.d日付関係.西暦YMD(終了日時)) Then

                Return True
            Else
                Return False
            End If

        End Get
    End Property
    ''' <summary>
    ''' Any record whose start and end dates differ counts as 外泊 whatever its type, so a multi-day
    ''' 受診 is both 受診 and 外泊.
    ''' </summary>
    Public ReadOnly Property Is外泊() As Boolean
        Get
            If 外出外泊_種別 = "外泊" OrElse _
                fc.d日付関係.西暦YMD(開始日時) <> fc.d日付関係.西暦YMD(終了日時) Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property
    Public ReadOnly Property Is受診() As Boolean
        Get
            If 外出外泊_種別 = "受診" Then
                Return True
            End If
            Return False
        End Get
    End Property
    Public ReadOnly Property Is面会() As Boolean
        Get
            If 外出外泊_種別 = "面会" Then
                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Checks the type with InStr containment, so a type holding several words appends one segment
    ''' per word. 面会 uses a colon before the place instead of an arrow, and 受診 adds the fee in the
    ''' current culture's currency format plus ● when paid or × when not.
    ''' </summary>
    Public Function ToString() As String
        Dim s As String = ""
        Dim riyosya As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
        s = s & riyosya.simei & "(" & riyosya.PK_Key & ")"

        If 0 < InStr(外出外泊_種別, "外泊") Then
            s = s & " 《外泊》" & fc.d日付関係.和暦YMDHM(開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(終了日時) & "→" & 外出外泊先
        End If
        If 0 < InStr(外出外泊_種別, "外出") Then
            s = s & " 《外出》" & fc.d日付関係.和暦YMDHM(開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(終了日時) & "→" & 外出外泊先
        End If
        If 0 < InStr(外出外泊_種別, "面会") Then
            s = s & " 《面会》" & fc.d日付関係.和暦YMDHM(開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(終了日時) & "：" & 外出外泊先
        End If
        If 0 < InStr(外出外泊_種別, "受診") Then
            s = s & " 《受診》" & fc.d日付関係.和暦YMDHM(開始日時) & " ～ " & fc.d日付関係.和暦YMDHM(終了日時) & "→" & 外出外泊先 & _
            " 料金：" & (String.Format("{0:C}", fc.ToInt(受診料, True))) & _
            " 済：" & IIf(受診料_払い済みフラグ, "●", "×")
        End If

        Return s
    End Function
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    Public Sub New()
        Me.New(Nothing, "T_日常業務_外出外泊")

    End Sub
    ''' <summary>
    ''' Passes each stored column name to ModifyList after the base class is set up with the item
    ''' list and table name.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者名")
        Me.ModifyList("開始日時")
        Me.ModifyList("終了日時")
        Me.ModifyList("開始_確認済み")
        Me.ModifyList("終了_確認済み")
        Me.ModifyList("外出外泊先")
        Me.ModifyList("コメント")
        Me.ModifyList("報告日時")
        Me.ModifyList("職員コード")
        Me.ModifyList("職員名")
        Me.ModifyList("連絡メール_グループ名")

        Me.ModifyList("外出外泊_種別")
        Me.ModifyList("受診料")
        Me.ModifyList("受診料_払い済みフラグ")

    End Sub
    Public Sub New(ByVal iFK_利用者 As String)
        Me.New()
        Me.FK_利用者 = iFK_利用者
        ' The current time from 当日(False) is formatted to minutes and parsed back, which drops the
        ' seconds.
        Me.報告日時 = DateJp.CDate(fc.d日付関係.西暦YMDHM(fc.d日付関係.当日(False)))
    End Sub
    ''' <summary>
    ''' オブジェクトの識別子
    ''' </summary>
    Public ReadOnly Property Key() As String
        Get
            ' Two records for the same resident with the same start and end, to the minute, get
            ' the same Key.
            Return FK_利用者 & "_" & fc.d日付関係.西暦YMDHM(開始日時) & "_" & fc.d日付関係.西暦YMDHM(終了日時)
        End Get
    End Property

    ''' <summary>
    ''' すでに指定日付の外泊が登録されていないかどうか検索
    ''' </summary>
    ''' <param name="iリスト">すでに登録されている外出外泊リスト</param>
    ''' <param name="i外出外泊日時">検索したい外出外泊期間</param>
    ''' <param name="o面会_受信_外出_外泊_検索済みリスト">この方法で検索したデータを格納する。</param>

    Public Shared Function Find利用者(ByVal iリスト As List(Of cデータ_外出外泊), _
                       ByVal iFK_利用者 As String, _
                       ByVal i外出外泊日時 As DateTime, _
                       Optional ByVal o面会_受信_外出_外泊_検索済みリスト As List(Of cデータ_外出外泊) = Nothing _
                       ) As cデータ_外出外泊
        ' Scans every record for iFK_利用者. Without an output list the first overlapping record is
        ' returned at once; with one, all overlaps are appended and the scan runs to the end.
        Dim t外出外泊 As cデータ_外出外泊
        For Each t外出外泊 In iリスト
            With t外出外泊
                If iFK_利用者 = .FK_利用者 Then
                    '2014⇒2013に騙されて、すでに登録されたデータ以降の参照をしてしまい、一日目のデータが次の日に混ざって保存されてしまった by2014.05.12
                    If "00:00:01" = fc.d日付関係.時間HMS(i外出外泊日時) Then
                        ' 次の外出外泊と被っていないか調査
                        Dim t開始が過去日付 As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(.開始日時))
                        Dim t終了が過去日付 As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(.終了日時))
                        Dim t現在の日付 As DateTime = DateJp.CDate(fc.d日付関係.西暦YMD(i外出外泊日時))
                        ' A query time of exactly 00:00:01 compares dates only. Example:
                        ' 2014-05-12 00:00:01 matches a record running 05-11 20:00 to 05-12 08:00
                        ' because 05-12 lies between the two dates.
                        If t開始が過去日付 <= t現在の日付 AndAlso t現在の日付 <= t終了が過去日付 Then
                            ' 被っている。
                            If o面会_受信_外出_外泊_検索済みリスト Is Nothing Then
                                Return t外出外泊
                            Else
                                o面会_受信_外出_外泊_検索済みリスト.Add(t外出外泊)
                            End If
                        End If
                    Else
                        ' Otherwise the query time must fall inside the record's own period, both
                        ' ends included.
                        If .開始日時 <= i外出外泊日時 AndAlso i外出外泊日時 <= .終了日時 Then
                            ' 被っている。
                            If o面会_受信_外出_外泊_検索済みリスト Is Nothing Then
                                Return t外出外泊
                            Else
                                o面会_受信_外出_外泊_検索済みリスト.Add(t外出外泊)
                            End If
                        End If
                    End If
                End If
            End With
        Next
        ' Returns the list's first element, which can be one that was already in the list before
        ' this call.
        If o面会_受信_外出_外泊_検索済みリスト Is Nothing OrElse _
            0 = o面会_受信_外出_外泊_検索済みリスト.Count Then
            ' 重複データは存在しない
            Return Nothing
        End If
        Return o面会_受信_外出_外泊_検索済みリスト(0)

    End Function

    ''' <summary>
    ''' Fills ioリスト in place: a Nothing argument gets a new list and an existing one is emptied
    ''' first, so earlier contents never remain.
    ''' </summary>
    Public Shared Sub Loadデータ(ByRef ioリスト As List(Of cデータ_外出外泊), _
                              ByVal i開始日時 As DateTime, ByVal i終了日時 As DateTime)
        Dim t外出外泊 As cデータ_外出外泊
        Dim adoObj As cAdo

        If ioリスト Is Nothing Then
            ioリスト = New List(Of cデータ_外出外泊)
        Else
            ioリスト.Clear()
        End If


        Dim t開始日時 As DateTime = i開始日時
        Dim t終了日時 As DateTime = i終了日時
        '2016．07．29追加＝終了日時が00：00の場合は23:59とみなす。
        '指定日付のみで検索している場合を想定
        If "00:00" = fc.d日付関係.時間HM(t終了日時) Then
            ' Example: an end of 2016-07-29 00:00 becomes 2016-07-29 23:59, so the whole end date
            ' is searched; a genuine midnight end is widened the same way.
            t終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(t終了日時) & " 23:59")
        End If

        ' Rows come newest start first, ties broken by later end first.
        For Each adoObj In New SelectAll("T_日常業務_外出外泊", _
                                       mV4_Ado.SQL_検索_任意のキー_両方の範囲内("開始日時", "終了日時", t開始日時, t終了日時), _
                                       "[開始日時] desc, [終了日時] desc")
            t外出外泊 = New cデータ_外出外泊
            adoObj.Load_1レコード(t外出外泊, MyPublicFieldList)
            ioリスト.Add(t外出外泊)
        Next adoObj
    End Sub
    ''' <summary>
    ''' Writes flagged existing rows, then inserts every record that has no 更新キー. Both groups get
    ''' the mail, support-record and reporter values cleared afterwards so they are not acted on
    ''' again.
    ''' </summary>
    Public Shared Sub Saveデータ(ByVal adoObj As cAdo, ByVal i追加または変更データ_リスト As List(Of cデータ_外出外泊))
        Dim t更新キーList As cSqlString = New cSqlString
        Dim t外出外泊 As cデータ_外出外泊
        Dim tAdo As cAdo
        Dim t_tblName = ""

        For Each t外出外泊 In i追加または変更データ_リスト
            If t外出外泊.Is更新あり Then
                ' The table name comes from the last flagged record; if none is flagged it stays
                ' empty and the method writes nothing, not even new records.
                t_tblName = t外出外泊.SQL_TblName
                If "" <> t外出外泊.更新キー Then
                    t更新キーList.Add(t外出外泊.更新キー, True, "'", ",")
                End If
            End If
        Next
        If "" <> t_tblName Then
            If 0 < t更新キーList.List.Length Then
                For Each tAdo In New SelectUpdate(t_tblName, t更新キーList.Text("更新キー"), adoObj)
                    For Each t外出外泊 In i追加または変更データ_リスト
                        ' Each row is matched to its object by 更新キー; Exit For stops at the first
                        ' object with that key.
                        If t外出外泊.更新キー = tAdo.GetString("[更新キー]") Then
                            tAdo.Save_1レコード(t外出外泊, MyPublicFieldList)
                            t外出外泊.Is支援経過にも登録 = False
                            t外出外泊.Is連絡メールで通知 = False
                            t外出外泊.支援経過など_報告者 = ""
                            t外出外泊.Is更新あり = False
                            Exit For
                        End If
                    Next t外出外泊
                Next tAdo
            End If

            '変更でないデータを追加する。
            adoObj.GetRs_Update(t_tblName, "[更新キー] Is Null")
            For Each t外出外泊 In i追加または変更データ_リスト
                ' New records are inserted whether or not Is更新あり is set.
                If t外出外泊.更新キー = "" Then
                    ' The key is given to the object before its fields are written, so a later
                    ' Saveデータ call takes the update path for it.
                    t外出外泊.更新キー = System.Guid.NewGuid.ToString
                    adoObj.Append()
                    adoObj.Save_1レコード(t外出外泊, MyPublicFieldList)
                    t外出外泊.Is支援経過にも登録 = False
                    t外出外泊.Is連絡メールで通知 = False
                    t外出外泊.支援経過など_報告者 = ""

                    t外出外泊.Is更新あり = False

                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Deletes only records that have a 更新キー and are flagged, while the table name is taken from
    ''' the last record whatever its flag. Each matching row gets Delete followed by Update.
    ''' </summary>
    Public Shared Sub Deleteデータ(ByVal adoObj As cAdo, ByVal i削除データ_リスト As List(Of cデータ_外出外泊))
        Dim t更新キーList As cSqlString = New cSqlString
        Dim t外出外泊 As cデータ_外出外泊
        Dim tAdo As cAdo
        Dim t_tblName = ""

        For Each t外出外泊 In i削除データ_リスト
            If "" <> t外出外泊.更新キー AndAlso t外出外泊.Is更新あり Then
                t更新キーList.Add(t外出外泊.更新キー, True, "'", ",")
            End If
            t_tblName = t外出外泊.SQL_TblName
        Next
        If "" <> t_tblName Then
            If 0 < t更新キーList.List.Length Then
                For Each tAdo In New SelectUpdate(t_tblName, t更新キーList.Text("更新キー"), adoObj)
                    For Each t外出外泊 In i削除データ_リスト
                        If t外出外泊.更新キー = tAdo.GetString("[更新キー]") Then
                            tAdo.Delete()
                            tAdo.Update()
                            Exit For
                        End If
                    Next t外出外泊
                Next tAdo
            End If
        End If
    End Sub

    ''' <summary>
    ''' 外出外泊フィールドリスト
    ''' </summary>
    Private Shared mPublicFieldList() As System.Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList() As System.Reflection.FieldInfo()
        Get
            ' UBound of the empty starting array is -1, so the reflection runs on the first call
            ' only.
            If UBound(mPublicFieldList) < 0 Then
                ' GetFields returns public fields, inherited public ones included; properties and
                ' private backing fields such as m本人_フリガナ are left out.
                mPublicFieldList = (New cデータ_外出外泊).GetType().GetFields()
            End If
            Return mPublicFieldList
        End Get
    End Property

    Public Sub Clone(ByVal iOrgデータ As cデータ_外出外泊)
        Dim t外出外泊フィールドリスト As System.Reflection.FieldInfo
        ' Copies every public field by reflection, so property flags and the cached furigana are
        ' not copied.
        For Each t外出外泊フィールドリスト In MyPublicFieldList
            t外出外泊フィールドリスト.SetValue(Me, t外出外泊フィールドリスト.GetValue(iOrgデータ))
        Next

        ' 更新キー is also assigned directly, so the copy points at the same database row.
        Me.更新キー = iOrgデータ.更新キー

    End Sub

#Region "プロフィール枠と同じ項目References"
    Public ReadOnly Property 本人_氏名() As String
        Get
            ' A Nothing or empty name is filled from the cache into the 利用者名 field itself, so a
            ' later Saveデータ stores it too.
            If "" = 利用者名 Then
                利用者名 = mCashManager.Get利用者情報(FK_利用者).simei
            End If
            Return 利用者名
        End Get
    End Property

    Private m本人_フリガナ As String
    Public ReadOnly Property 本人_フリガナ() As String
        Get
            ' m本人_フリガナ starts as Nothing, which equals "", so the first read fills it and later
            ' reads reuse it.
            If "" = m本人_フリガナ Then
                m本人_フリガナ = mCashManager.Get利用者情報(FK_利用者).simeiKana
            End If
            Return m本人_フリガナ
        End Get
    End Property
    Public ReadOnly Property 本人_性別() As String
        Get
            ' Unlike name and furigana, sex and age are looked up again on every read.
            Return mCashManager.Get利用者情報(FK_利用者).seibetu
        End Get
    End Property
    Public ReadOnly Property 本人_年齢() As Integer
        Get
            Return fc.d日付関係.年齢(mCashManager.Get利用者情報(FK_利用者).birth)
        End Get
    End Property
#End Region

End Class
