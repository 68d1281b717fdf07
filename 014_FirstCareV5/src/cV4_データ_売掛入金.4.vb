' Keeps receivable and payment records for each user and month. It recalculates their carry-overs
' and totals, loads and saves them through reflection over public fields, keeps lists of them
' ordered by month then user, and reads an account-transfer reconciliation file. Loading reads
' every row, sorts the list and then saves it. Saving first runs the per-user recalculation, which
' chains each record to the one before it in list order, so lists must be sorted by month. Changed
' records are written inside a locked DB update whose callback gets the list through a shared
' field. The 更新あり and 新規作成 flags are cleared only after that update succeeds.
Imports System.Reflection
Imports FCLib

Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

    ''' <summary>
    ''' Moves the carry-over of the current payment method from its working value into its stored
    ''' field, then sets the stored total to the sum of all four working values. Other methods'
    ''' stored fields stay as they were. Example: working auto-debit 1000 with the others 0 and a
    ''' stored total of 500 gives a total of 1000 and raises the update flag.
    ''' </summary>
    Public Sub Set支払い方法_次月繰越し分()
        Dim old_金額 As Integer
        Dim new_金額 As Integer = 0
        old_金額 = 0
        Select Case _p支払い方法
            Case en支払い方法.口座自動引落
                old_金額 = 自動引落し_次月繰越し分
                new_金額 = _p自動引落し_次月繰越し分
                自動引落し_次月繰越し分 = new_金額
            Case en支払い方法.指定口座振込
                old_金額 = 口座振込み_次月繰越し分
                new_金額 = _p口座振込み_次月繰越し分
                口座振込み_次月繰越し分 = new_金額
            Case en支払い方法.現金集金
                old_金額 = 現金集金_次月繰越し分
                new_金額 = _p現金集金_次月繰越し分
                現金集金_次月繰越し分 = new_金額
            Case Else
                old_金額 = その他_次月繰越し分
                new_金額 = _pその他_次月繰越し分
                その他_次月繰越し分 = new_金額
        End Select
        ' The update flag is only ever raised here, never cleared, so an earlier pending change
        ' survives a call that changes nothing.
        If old_金額 <> new_金額 Then Is更新あり = True

        old_金額 = 合計_次月繰越し分
        new_金額 = _p自動引落し_次月繰越し分 + _p口座振込み_次月繰越し分 + _p現金集金_次月繰越し分 + _pその他_次月繰越し分
        If old_金額 <> new_金額 Then
            合計_次月繰越し分 = new_金額
            Is更新あり = True
        End If
    End Sub

    ''' <summary>
    ''' Billed total = shared billed part + previous-month carry-over. For example 3000 + 500 gives
    ''' 3500. It is written and flagged only when it differs, so repeated calls raise nothing.
    ''' </summary>
    Public Sub Set合計_当月請求金額()
        Dim old_金額 As Integer = 合計_当月請求金額
        Dim new_金額 As Integer = _p当月請求金額_共通部分
        new_金額 = new_金額 + 合計_前月繰越し分
        If old_金額 <> new_金額 Then
            合計_当月請求金額 = new_金額
            Is更新あり = True
        End If
    End Sub

#Region "内部処理用"
    ''' <summary>
    ''' The customer number is fetched from the user cache only while the cached text is empty. It
    ''' is padded with 20 spaces before being cut to 20 half-width characters, so short numbers come
    ''' back with trailing spaces.
    ''' </summary>
    Public ReadOnly Property _p顧客番号 As String
        Get
            If "" = m顧客番号 Then
                Dim cr = mCashManager.Get利用者情報(Me.FK_利用者)
                m顧客番号 = cr.KokyakuNo
            End If
            Return fc.s文字関係.Mid_半角文字数指定(m顧客番号 & fc.s文字関係.RepeatString(20, " "), 20, False)
        End Get
    End Property

    Public Property Is更新あり As Boolean
        Get
            Return mIs更新あり
        End Get
        Set(value As Boolean)
            mIs更新あり = value
        End Set
    End Property

    ''' <summary>
    ''' Setting True also raises Is更新あり; setting False leaves Is更新あり unchanged.
    ''' </summary>
    Public Property Is新規作成 As Boolean
        Get
            Return mIs新規作成
        End Get
        Set(value As Boolean)
            mIs新規作成 = value
            If value Then
                Me.Is更新あり = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' A snapshot of the billed amount taken in Load1レコード right after reading; Clone copies it.
    ''' </summary>
    Public Property 読込み直後の請求金額 As Integer


    ''' <summary>
    ''' 状態 starts as "number.name" of the created-from-invoice state, so a new record never has an
    ''' empty 状態.
    ''' </summary>
    Public Sub New()
        状態 = CInt(en状態.利用者請求書から作成済み) & "." & en状態.利用者請求書から作成済み.ToString()
    End Sub

    ''' <summary>
    ''' GetFields with no arguments returns public fields only. The array is built once, on the
    ''' first access that finds the cache empty, and reused for load, save and clone.
    ''' </summary>
    Public Shared ReadOnly Property _MyPublicFieldList As FieldInfo()
        Get
            If UBound(mPublicFields) < 0 Then
                Dim mi = New cV4_データ_売掛入金()
                mPublicFields = mi.GetType.GetFields()
            End If
            Return mPublicFields
        End Get
    End Property
#End Region

#Region "CLONE関係"
    ''' <summary>
    ''' Reflection copies only public fields, so the properties and private members that load and
    ''' save also rely on are copied by hand afterwards.
    ''' </summary>
    Public Sub Clone(iOrgデータ As cV4_データ_売掛入金)
        For Each Field In _MyPublicFieldList
            Field.SetValue(Me, Field.GetValue(iOrgデータ))
        Next
        Me.更新キー = iOrgデータ.更新キー
        Me.最終更新日 = iOrgデータ.最終更新日

        Me.読込み直後の請求金額 = iOrgデータ.読込み直後の請求金額
        Me._p前月時点_未収分累計 = iOrgデータ._p前月時点_未収分累計
        Me.m顧客番号 = iOrgデータ.m顧客番号
        Me.m保険者番号 = iOrgデータ.m保険者番号
        Me.m被保険者番号 = iOrgデータ.m被保険者番号

        Me.Is更新あり = iOrgデータ.Is更新あり
        ' This runs after Is更新あり is copied, so cloning a record marked new always leaves the clone
        ' flagged as updated.
        Me.Is新規作成 = iOrgデータ.Is新規作成
    End Sub
#End Region

#Region "静的処理"

    ''' <summary>
    ''' 一件読込み
    ''' </summary>
    Public Shared Sub Load1レコード(item As cV4_データ_売掛入金, adoObj As FCLib.cAdo)
        ' Fills the public fields from the current row, decodes the remarks text and records the
        ' billed amount as loaded.
        adoObj.Load_1レコード(item, _MyPublicFieldList)
        item.備考 = fc.s文字関係.DecodeChar(item.備考, True)
        item.読込み直後の請求金額 = item._p当月_請求金額
    End Sub

    ''' <summary>
    ''' 売掛入力データの再計算による更新があったもののみ更新する
    ''' </summary>
    Public Shared Function Load全データ読込みと再計算による更新あり(Optional adoObj As cAdo = Nothing) As List(Of cV4_データ_売掛入金)
        ' With no connection given, the sequential-read connection is used.
        If adoObj Is Nothing Then adoObj = fc.AdoObj_Seq

        Dim rtn_リスト As New List(Of cV4_データ_売掛入金)

        For Each ado In New SelectAll(_TBL名, "", "", adoObj)
            Dim item As New cV4_データ_売掛入金()
            Load1レコード(item, ado)

            With item
                .最終更新日 = ado.GetDate("レコード更新情報")
                ' Null amounts become integers so the recalculation during save can add them.
                .当月請求金額_保険内 = mAdo.Null2Int(.当月請求金額_保険内)
                .当月請求金額_保険外 = mAdo.Null2Int(.当月請求金額_保険外)

                .当月調整金額1 = mAdo.Null2Int(.当月調整金額1)
                Dim 回収済金額_at001 As Integer = mAdo.Null2Int(.自動引落し_回収済み金額)
                ' An auto-debit record whose transfer result is already 振替済み but has no recovered
                ' amount is treated as fully collected for this month's auto-debit bill before
                ' recalculation.
                If ._p支払い方法 = en支払い方法.口座自動引落 Then
                    If item._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.振替済み Then
                        If 0 = 回収済金額_at001 Then
                            .自動引落し_回収済み金額 = ._p自動引落し_当月請求金額
                        End If
                    End If
                End If

            End With

            rtn_リスト.Add(item)
        Next

        ' Sorted before saving, because the recalculation chains each user's records in list
        ' order.
        rtn_リスト = Sort(rtn_リスト)

        ' An empty user key means every user in the list is recalculated. The result is not
        ' checked here.
        Saveリスト内の全売掛入金データ保存_さらに保存直前に再計算あり(rtn_リスト, "")

        Return rtn_リスト
    End Function

    ''' <summary>
    ''' 利用者ごとにソートする
    ''' </summary>
    Public Shared Function s_Sort売掛入金データ(i売掛入金データ_リスト As List(Of cV4_データ_売掛入金)) As List(Of cV4_データ_売掛入金)
        Dim r_リスト As New List(Of cV4_データ_売掛入金)

        '利用者ごとにソートする
        Dim sort_list As New List(Of cV4_データ_売掛入金.cソート用_売掛入金データ_利用者キャッシュを継承)
        For Each itm In i売掛入金データ_リスト
            Dim newSortCls As New cV4_データ_売掛入金.cソート用_売掛入金データ_利用者キャッシュを継承()
            With newSortCls
                Dim cr = mCashManager.Get利用者情報(itm.FK_利用者)
                ' Zero-padding to six digits makes text order match numeric order for the month
                ' part of the key.
                .KanaSei = Format(itm.対象年月, "000000") & "_" & cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(cr.KanaSei)
                .KanaMei = cr.KanaMei
                .売掛入金データ = itm
            End With
            sort_list.Add(newSortCls)
        Next
        sort_list.Sort(New cCashComparer(Of cV4_データ_売掛入金.cソート用_売掛入金データ_利用者キャッシュを継承)(en.ソート順.昇順))

        For Each itm In sort_list
            r_リスト.Add(itm.売掛入金データ)
        Next

        Return r_リスト
    End Function

    ''' <summary>
    ''' Recalculation may raise update flags, and any flagged record forces a save. The function
    ''' returns True whether or not the locked update succeeded.
    ''' </summary>
    Public Shared Function Saveリスト内の全売掛入金データ保存_さらに保存直前に再計算あり(iリスト As List(Of cV4_データ_売掛入金), i指定_利用者 As String) As Boolean
        Dim need保存あり = Calc利用者指定_前月_次月繰越分と保留分(iリスト, i指定_利用者, Nothing)
        For Each iデータ In iリスト
            If iデータ.Is更新あり Then
                need保存あり = True
                Exit For
            End If
        Next

        If need保存あり Then
            ' The callback receives only the connection, so the list travels through this shared
            ' field and is reset to Nothing afterwards.
            dbUpdate用_更新データ_リスト = iリスト
            Dim updAdo = fc.AdoObj_Upd
            ' Flags are cleared only when the locked update reports success, so records that
            ' failed to save stay flagged for the next save.
            If updAdo.LockありのDB更新(AddressOf dbUpdateProc) Then
                '更新済みフラグセット
                For Each itm In iリスト
                    If itm.Is更新あり Then
                        itm.Is更新あり = False
                        itm.Is新規作成 = False
                    End If
                Next
            End If
            dbUpdate用_更新データ_リスト = Nothing
        End If

        Return True
    End Function

    ''' <summary>
    ''' Works in two phases. It collects the keys of every flagged record and the new records to
    ''' insert, then updates existing rows matched by key, then appends the new rows.
    ''' </summary>
    Private Shared Function dbUpdateProc(adoObj As cAdo) As Boolean
        '保存件数のカウント用
        Dim 保存件数 = 0

        Dim sqlstr As New cSqlString
        Dim ins_List As New List(Of cV4_データ_売掛入金)
        For Each iデータ In dbUpdate用_更新データ_リスト
            If iデータ.Is更新あり Then
                保存件数 += 1
                Debug.Print("cV4_データ_売掛入金管理.データ保存()：" & Format(保存件数, "00") & "件目 " & iデータ.氏名 & " さん " & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(iデータ.対象年月), False) & "分 を" & IIf(iデータ.Is新規作成, "追加", "変更"))
                ' Every flagged key is added, new or not. A new record only gets an update here if
                ' a row with its key already exists.
                sqlstr.Add(iデータ.更新キー, "'", ",", "")
                If iデータ.Is新規作成 Then
                    ' A new record is inserted when it has a non-zero billed total or remarks.
                    ' Otherwise it is inserted only while 状態 is non-empty, which New guarantees
                    ' unless 状態 is later cleared.
                    If 0 <> iデータ.合計_当月請求金額 OrElse "" <> iデータ.備考 Then
                        '追加
                    Else
                        If "" = iデータ.状態 Then Continue For '　追加なし
                    End If
                    ins_List.Add(iデータ)
                End If
            End If
        Next

        If 0 < sqlstr.List.Length Then
            '全て更新キーによる更新
            For Each updAdo In New SelectUpdate(_TBL名, sqlstr.Text("更新キー", False, False), adoObj)
                Dim 更新キー As String = updAdo.GetString("更新キー")
                ' Linear search: for each row returned, the first record in the list with the same
                ' key is written.
                For Each iデータ In dbUpdate用_更新データ_リスト
                    If iデータ.更新キー = 更新キー Then
                        updAdo.Save_1レコード(iデータ, _MyPublicFieldList)
                        Exit For
                    End If
                Next
            Next

            If 0 < ins_List.Count Then
                '追加があった場合,insertの場所確定
                For Each appAdo In New SelectAppend(_TBL名, adoObj)
                    For Each iデータ In ins_List
                        appAdo.Append()
                        ' A key is generated at insert time for any new record that still has
                        ' none.
                        If "" = iデータ.更新キー Then
                            iデータ.更新キー = Guid.NewGuid.ToString()
                        End If
                        appAdo.Save_1レコード(iデータ, _MyPublicFieldList)
                    Next
                Next
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' 同じデータが存在しないときだけ入れる
    ''' </summary>
    Public Shared Function Insertデータが存在しないときだけ(iリスト As List(Of cV4_データ_売掛入金), i売掛入金データ As cV4_データ_売掛入金) As cV4_データ_売掛入金
        Dim ins_idx As Integer = -1
        For idx = 0 To iリスト.Count - 1
            Dim データ = iリスト(idx)
            If データ.対象年月 = i売掛入金データ.対象年月 Then
                If データ.FK_利用者 = i売掛入金データ.FK_利用者 Then
                    '既にデータがあれば追加しない
                    Return データ
                Else
                    If i売掛入金データ.FK_利用者 < データ.FK_利用者 Then
                        ins_idx = idx
                        Exit For
                    End If
                End If
            End If

            If i売掛入金データ.対象年月 < データ.対象年月 Then
                ins_idx = idx
                Exit For
            End If
        Next

        ' No later position was found, so the record goes at the end.
        If ins_idx < 0 Then
            iリスト.Add(i売掛入金データ)
        Else
            iリスト.Insert(ins_idx, i売掛入金データ)
        End If

        Return i売掛入金データ
    End Function

    ''' <summary>
    ''' 全体を検索して存在しないときだけ入れる
    ''' </summary>
    ''' <param name="is強制で入れ替える">True:既存のデータがある場合は上書き</param>
    Public Shared Sub Add(iリスト As List(Of cV4_データ_売掛入金), i売掛入金データ As cV4_データ_売掛入金, Optional is強制で入れ替える As Boolean = False)
        For Each data As cV4_データ_売掛入金 In iリスト
            With data
                If .FK_利用者 = i売掛入金データ.FK_利用者 AndAlso .対象年月 = i売掛入金データ.対象年月 Then
                    '既にデータがあれば追加しない
                    If is強制で入れ替える Then
                        .Clone(i売掛入金データ)
                        .Is新規作成 = i売掛入金データ.Is新規作成
                        ' Forced on even when the source record was not flagged, so the replaced
                        ' data will be saved.
                        .Is更新あり = True
                    End If
                    Exit Sub
                End If
            End With
        Next

        iリスト.Add(i売掛入金データ)
    End Sub

    ''' <summary>
    ''' 既に読み込み済みのリストをソートして返す
    ''' </summary>
    Public Shared Function Sort(iリスト As List(Of cV4_データ_売掛入金)) As List(Of cV4_データ_売掛入金)
        Dim str_Ary As New List(Of String)
        For Each itm In iリスト
            With itm
                str_Ary.Add(.対象年月 & "_" & .FK_利用者)
            End With
        Next
        Dim AryItm() As cV4_データ_売掛入金 = iリスト.ToArray
        Dim AryStr() As String = str_Ary.ToArray
        Array.Sort(AryStr, AryItm)
        Return New List(Of cV4_データ_売掛入金)(AryItm)
    End Function

    ''' <summary>
    ''' 利用者に対する最後尾にあたる（直近の）集金データを一件返す
    ''' </summary>
    Public Shared Function Find直近の売掛入金データ(iリスト As List(Of cV4_データ_売掛入金), iFK_利用者 As String, ByVal i対象年月YYYYMM_Int As Integer) As cV4_データ_売掛入金
        Dim r_直近データ As cV4_データ_売掛入金 = Nothing

        For Each cash In iリスト
            If cash.FK_利用者 <> iFK_利用者 Then Continue For
            If i対象年月YYYYMM_Int <= cash.対象年月 Then
                Exit For
            End If
            r_直近データ = cash
        Next

        Return r_直近データ
    End Function

    ''' <summary>
    ''' データリスト内の指定利用者の売掛入金データリストを返す
    ''' </summary>
    Public Shared Function Get利用者指定_売掛入金データ_リスト(iリスト As List(Of cV4_データ_売掛入金), iFK_利用者 As String) As List(Of cV4_データ_売掛入金)
        Dim r_リスト As New List(Of cV4_データ_売掛入金)
        For Each cash In iリスト
            If cash.FK_利用者 = iFK_利用者 Then r_リスト.Add(cash)
        Next
        Return r_リスト
    End Function
    ''' <summary>
    ''' 対象年月分リストに返す
    ''' </summary>
    Public Shared Function Get対象年月分指定_リスト(iリスト As List(Of cV4_データ_売掛入金), i対象年月YYYYMM_Int As Integer) As List(Of cV4_データ_売掛入金)
        Dim r_リスト As New List(Of cV4_データ_売掛入金)
        For Each cash In iリスト
            If cash.対象年月 = i対象年月YYYYMM_Int Then r_リスト.Add(cash)
        Next
        Return r_リスト
    End Function


    ''' <summary>
    ''' 利用者指定で前月の繰越分と保留分を計算
    ''' </summary>
    ''' <param name="iFK_利用者">指定なしは空白</param>
    Public Shared Function Calc利用者指定_前月_次月繰越分と保留分(iリスト As List(Of cV4_データ_売掛入金), iFK_利用者 As String, Optional i前月_売掛入金データ As cV4_データ_売掛入金 = Nothing) As Boolean
        Dim st_利用者 As New cSqlString
        If iFK_利用者 <> "" Then
            st_利用者.Add(iFK_利用者, "", ",", "")
        Else
            For Each itm In iリスト
                st_利用者.Add(itm.FK_利用者, True, "", ",", "")
            Next
        End If

        Dim is_更新あり As Boolean = False
        For Each 利用者キー In st_利用者.List
            Dim それぞれの利用者の全対象年月分_リスト = Get利用者指定_売掛入金データ_リスト(iリスト, 利用者キー)
            Dim 前月の売掛入金データ As cV4_データ_売掛入金 = Nothing
            If "" <> iFK_利用者 Then
                If 利用者キー = iFK_利用者 Then 前月の売掛入金データ = i前月_売掛入金データ '初回だけ指定可能
            End If
            For ix As Integer = 0 To それぞれの利用者の全対象年月分_リスト.Count - 1
                Dim iデータ = それぞれの利用者の全対象年月分_リスト(ix)
                With iデータ
                    If 0 < ix Then 前月の売掛入金データ = それぞれの利用者の全対象年月分_リスト(ix - 1)
                    If .Calc金額計算(前月の売掛入金データ) Then
                        is_更新あり = True
                    End If
                End With
            Next
        Next
        ' Calc金額計算 returns the record's whole update flag, so this is True also for flags set
        ' before the call.
        Return is_更新あり
    End Function

    ''' <summary>
    ''' 金額の再計算を行う
    ''' </summary>
    ''' <returns>更新ありときTrue</returns>
    Public Function Calc金額計算(Optional i前月_未収分データ As cV4_データ_売掛入金 = Nothing) As Boolean
        With Me
            If i前月_未収分データ Is Nothing Then
                ._p支払い方法_前月繰越分 = 0
                ._p前月時点_未収分累計 = 0
            Else
                ._p前月時点_未収分累計 = i前月_未収分データ.当月時点_未収分累計
                ._p支払い方法_前月繰越分 = i前月_未収分データ._p支払い方法_次月繰越分
            End If

            .Set合計_当月請求金額()
            .Set合計_回収済み金額()
            .Set合計_当月のみ未回収分()
            .Set当月時点_未収分累計()
            .Set支払い方法_次月繰越し分()
        End With

        Return Is更新あり
    End Function

#End Region

#Region "作成手順"
    ''' <summary>
    ''' Keeps an existing key. Insurance numbers come from the arguments when given, otherwise from
    ''' the insurance info valid at the end of the target month.
    ''' </summary>
    Private Shared Sub create売掛入金データ_基本部分(ByRef io売掛入金データ As cV4_データ_売掛入金, cr As cCashRiyosya, i対象年月YYYYMM_Int As Integer, Optional i保険者番号 As String = "", Optional i被保険者番号 As String = "")
        Dim cK_日割り = cr.GetHokensyoInf(fc.d日付関係.西暦YM_Int2Date月末(i対象年月YYYYMM_Int), False, "")
        With io売掛入金データ
            If "" = .更新キー Then .更新キー = Guid.NewGuid.ToString()
            .FK_利用者 = cr.PK_Key
            .氏名 = cr.simei
            If "" <> i保険者番号 Then
                ._p保険者番号 = i保険者番号
                ._p被保険者番号 = i被保険者番号
            Else
                ._p保険者番号 = cK_日割り.HokensyaNo
                ._p被保険者番号 = cK_日割り.HihoNo
            End If
            .対象年月 = i対象年月YYYYMM_Int
            .請求データ作成_年月日 = fc.d日付関係.当日(False)
            .振替日 = mCashManager.mJisyaJoho.振替日

            Dim str_作成時点の支払方法 = cr.支払方法
            Dim i今月YYYYMM_Int = fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False))
            If cr.支払方法 = cデータ_利用者_基本.支払い方法_自動引落し() Then
                ' Auto-debit is kept only when the current month, not the target month, lies
                ' within the transfer start month and the end month; an empty end date counts as
                ' open-ended. Otherwise the method becomes blank.
                If fc.d日付関係.西暦YM_Int(cr.口座振替_開始日) <= i今月YYYYMM_Int AndAlso (mAdo.isNullDate(cr.口座振替_終了日) OrElse i今月YYYYMM_Int <= fc.d日付関係.西暦YM_Int(cr.口座振替_終了日)) Then
                Else
                    str_作成時点の支払方法 = ""
                End If
            End If
            ' Any method containing "その他" is replaced by the user's detailed other-method text.
            If 0 < InStr(str_作成時点の支払方法, "その他") Then
                str_作成時点の支払方法 = cr.支払方法_その他
            End If
            .支払い方法 = str_作成時点の支払方法
        End With

    End Sub


    ''' <param name="i保険者番号">保険者が複数存在する場合</param>
    ''' <param name="i被保険者番号">保険者が複数存在する場合</param>
    Public Sub Set初期設定(cr As cCashRiyosya, i保険者番号 As String, i被保険者番号 As String, i対象年月 As Integer, i請求年月日 As Date, Optional i振替日 As Integer = 0, Optional i当月請求分_保険分金額 As Integer = 0, Optional i当月請求分_保険外金額 As Integer = 0)
        With Me
            create売掛入金データ_基本部分(Me, cr, i対象年月, i保険者番号, i被保険者番号)
            .請求年月日 = i請求年月日
            .当月請求金額_保険内 = i当月請求分_保険分金額
            .当月請求金額_保険外 = i当月請求分_保険外金額

            .Set支払い方法_当月請求金額()

            If ._p状態 = en状態.振替依頼情報消し込み済み Then
                'myObjは同じ消し込み済みの状態のまま
            Else
                ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.不明
            End If
        End With

    End Sub

    ''' <summary>
    ''' Builds the next month's record from a previous one. It recalculates against that record,
    ''' marks the new record unpaid when it has a bill, and flags it as new and updated.
    ''' </summary>
    Public Shared Function Set前月からの繰越し分による翌月データ(i前月の売掛入金データ As cV4_データ_売掛入金) As cV4_データ_売掛入金
        Dim r_売掛入金データ As New cV4_データ_売掛入金()
        Dim cr = mCashManager.Get利用者情報(i前月の売掛入金データ.FK_利用者)

        '翌月データ作成
        '年月日の決定
        Dim i対象年月 As Date = fc.d日付関係.月末(fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i前月の売掛入金データ.対象年月), 1))
        create売掛入金データ_基本部分(r_売掛入金データ, cr, fc.d日付関係.西暦YM_Int(i対象年月), "", "")
        With r_売掛入金データ
            .Calc金額計算(i前月の売掛入金データ)

            .Set合計_当月請求金額()

            ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.不明

            If 0 <> ._p当月_請求金額 Then
                ._p支払い方法_未回収フラグ = True
            End If

            .Is新規作成 = True
            .Is更新あり = True
        End With


        Return r_売掛入金データ
    End Function
#End Region

    ''' <summary>
    ''' Reads the Shift_JIS file split on CRLF and checks the header, end and trailer parts in that
    ''' order, stopping at the first failure. It then reconciles the remaining lines per user.
    ''' Results go to a shared list that is reset at the start, and the agency's cancel state is
    ''' passed back.
    ''' </summary>
    Public Shared Function Read口座振替消し込み用テキストデータ(対象月_Int As Integer, io売掛入金データリスト As List(Of cV4_データ_売掛入金), fullPath As String, ByRef o口座振替消込み_結果リスト As List(Of cV4_データ_売掛入金), ByRef oAlertCancel As Boolean) As Boolean
        m口座振替消込み_売掛入金データリスト = New List(Of cV4_データ_売掛入金)
        Dim str_ヘッダ部 As String
        Dim is_OK As Boolean
        Dim lines() As String = Split(My.Computer.FileSystem.ReadAllText(fullPath, System.Text.Encoding.GetEncoding("shift_jis")), vbCrLf)
        ' Stretches the array to at least four entries, so the header, trailer and end indexes
        ' exist even for very short files.
        ReDim Preserve lines(Math.Max(3, UBound(lines)))
        str_ヘッダ部 = lines(0)
        Dim str_トレーラ部 As String = ""
        is_OK = False
        Dim 代行業者 As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 対象月_Int, Date.MinValue, False)
        ' An unknown collection agency aborts with a message and False.
        If 代行業者 Is Nothing Then
            MsgBox("未知の集金代行会社「" & mCashManager.mJisyaJoho.集金代行会社 & "」です。処理を中止します。", MsgBoxStyle.OkOnly)
            Return False
        Else
            Dim str_エンド部 As String
            Dim 明細_リスト As List(Of String)
            With 代行業者
                ' The trailer is third from last and the end part second from last, because the
                ' final element follows the last CRLF.
                str_トレーラ部 = lines(lines.Length - 2 - 1)
                str_エンド部 = lines(lines.Length - 1 - 1)
                .Is消込みTextの処理中 = True
                .AlertCancel = False
                is_OK = .f_Invoke消込み用Text_項目チェック_1ヘッダ部(str_ヘッダ部)
                If is_OK Then
                    is_OK = .f_Invoke消込み用Text_項目チェック_9エンド部(str_エンド部)
                    If is_OK Then
                        is_OK = .f_Invoke消込み用Text_項目チェック_8トレーラ部(str_トレーラ部, Nothing)
                        If is_OK Then
                            明細_リスト = New List(Of String)(lines)
                            明細_リスト.RemoveAt(0)
                            is_OK = set利用者ごとの消込み用テキストによる消込み(明細_リスト, 代行業者, io売掛入金データリスト)
                            o口座振替消込み_結果リスト = m口座振替消込み_売掛入金データリスト
                        End If
                    End If
                End If
                oAlertCancel = .AlertCancel
            End With
            Return is_OK
        End If
    End Function
End Class
