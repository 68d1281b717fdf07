' Registered paid residence-service items for the M_登録情報_居住サービス_201910 table, with a class-wide
' cache and price helpers. CreateCash pulls only rows changed since the newest update date already
' cached into the shared mCashList, dropping deleted codes and adding the rest. Find, SortedList,
' SortedArray and GetMax_SEQ番号 read that cache, not the database. SaveData_Ado and DeleteData_Ado
' write through the base, update mCashManager's paid-service information and then refresh the
' cache. The price members pick a body price by the length of the target month when per-month
' prices are set.
Imports FCLib

Public Class cデータ_登録_有料サービス_201910
    Inherits cデータ_登録_有料サービスBase

    Public 課金単位名称 As String
    Public 税区分 As String
    Public 税区分_軽減税率_食事関連項目 As Boolean
    ''' <summary>
    ''' Per-month-length body prices start at Integer.MinValue rather than 0. The price lookups skip
    ''' one when mAdo.isNullInt reports it null and fall back to 金額_本体.
    ''' </summary>
    Public 月単位_月末が28日のときの金額_本体 As Integer = Integer.MinValue
    Public 月単位_月末が29日のときの金額_本体 As Integer = Integer.MinValue
    Public 月単位_月末が30日のときの金額_本体 As Integer = Integer.MinValue
    Public 月単位_月末が31日のときの金額_本体 As Integer = Integer.MinValue

    Public 金額_本体 As Integer

    Public デフォルト金額_本体 As Integer

    ''' <summary>
    ''' Table name used by CreateCash's query; the parameterless constructor spells out the same
    ''' name.
    ''' </summary>
    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "M_登録情報_居住サービス_201910"
        End Get
    End Property

    ''' <summary> M_登録情報_有料サービス_201910に、「家賃」として登録されていなくても定義しちゃう </summary>
    Public Shared Function Create家賃データ() As cデータ_登録_有料サービス_201910
        ' Builds the item in memory with the shared 家賃コード and a 0 price. Enum ToString gives the
        ' unit strings "1.月単位" and "2.指定".
        Create家賃データ = New cデータ_登録_有料サービス_201910
        With Create家賃データ
            .有効フラグ = True
            .課金コード = cデータ_登録_有料サービスBase.家賃コード
            .課金名称 = "家賃"
            .課金単位 = 1 & "." & en課金単位.月単位.ToString
            .料金計算単位 = 2 & "." & en料金計算単位.指定.ToString
            .初期値あり = False
            .金額 = 0
            .金額_本体 = 0
            .税区分 = "非課税"
        End With
    End Function


    Public Sub New()
        Me.New(Nothing, "M_登録情報_居住サービス_201910")
    End Sub

    ''' <summary>最終更新日時を保持したい場合：itemList = Nothing、tblNameを指定する。</summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        ' After the base setup, 課金単位名称 and 回数を印刷しない are each passed to ModifyList.
        MyBase.New(itemList, tblName)
        Call ModifyList("課金単位名称")
        Call ModifyList("回数を印刷しない")
    End Sub

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        ' A new record is placed after every cached item. With cached numbers 0 to 4 it gets 5,
        ' and with an empty cache GetMax_SEQ番号 returns -1, so the first record gets 0.
        If isNew Then
            Me.表示順SEQ番号 = GetMax_SEQ番号() + 1
        End If
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        Call mCashManager.Update管理情報_有料サービス情報(adoObj)
        ' True makes the refresh also re-read rows stamped at the same time as the newest cached
        ' entry.
        Call CreateCash(True)

        Return True
    End Function
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False

        Call mCashManager.Update管理情報_有料サービス情報(adoObj)
        Call CreateCash(True)

        Return True
    End Function
    ''' <summary>
    ''' Scans every cached item regardless of service-type filter or validity, and returns -1 when
    ''' the cache is empty.
    ''' </summary>
    Public Shared Function GetMax_SEQ番号() As Integer
        Dim wRtn As Integer = -1
        For Each wCash As cCashData In mCashList.Sort_固有(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象)
            wRtn = Math.Max(wRtn, DirectCast(wCash.mData, cデータ_登録_有料サービス_201910).表示順SEQ番号)
        Next
        Return wRtn
    End Function
    ''' <summary>
    ''' The same newest update date that CreateCash uses as its cut-off.
    ''' </summary>
    Public Shared Function Get最終更新日() As Date
        Return mCashList.Get最新更新日()
    End Function


    Public Shared Sub ReNumbering()
    End Sub

    Private Shared mCashList As New cCashList
    ''' <summary>
    ''' Incremental refresh: nothing is cleared, and only rows newer than the cache's newest update
    ''' date are fetched.
    ''' </summary>
    Public Shared Sub CreateCash(Optional is最終更新日時も読み込む As Boolean = False)
        Dim wAdo As cAdo = fc.AdoObj_Seq
        ' The residence registration screen reads through the update connection and proceeds even
        ' while locked. Any other caller uses the sequential connection and skips the refresh
        ' entirely when cAdo.Isロック中 is set.
        If TypeOf Run.クライアントClass Is c登録_保険外サービス画面_居住 Then
            wAdo = fc.AdoObj_Upd
        ElseIf cAdo.Isロック中 Then
            Exit Sub
        End If

        Dim wSql As String
        Dim wAppendStr As String
        wAppendStr = ">"
        ' Example: if the newest cached stamp is T, the default ">" fetches only rows after T,
        ' while ">=" also re-fetches rows stamped exactly T.
        If is最終更新日時も読み込む Then
            wAppendStr = ">="
        End If

        Dim wKey As String
        Dim wCheckKey As String
        With wAdo
            Dim w最新更新日 As Date = mCashList.Get最新更新日()
            wSql = String.Format("Select * From [{0}] Where [レコード更新情報] {1} '{2}'", _TBL名, wAppendStr, fc.d日付関係.__西暦YYYY_MM_DD_HH_MM_SS_内部用(w最新更新日))
            Call .GetRs(wSql)
            Dim wCashData As cCashData
            Dim wRecCache As cデータ_登録_有料サービスBase.cCashData_有料サービス
            While .EOF = False
                ' A non-empty deletion marker removes the cached item with that 課金コード. The loop
                ' stops at the first match, and a code not in the cache is ignored.
                If "" <> .GetString("レコード削除情報") Then
                    wKey = .GetString("課金コード")
                    For Each wCashData In mCashList.Sort_固有(cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象)
                        wCheckKey = DirectCast(wCashData.mData, cデータ_登録_有料サービス_201910).課金コード
                        If wKey = wCheckKey Then
                            Call mCashList.Del(wKey)
                            Exit For
                        End If
                    Next
                Else
                    ' Each live row becomes a new cache entry, filled from the current record
                    ' before it is added.
                    wRecCache = New cデータ_登録_有料サービスBase.cCashData_有料サービス

                    'キャッシュを作る
                    wRecCache.mData = New cデータ_登録_有料サービス_201910
                    'レコードデータを取得
                    Call wRecCache.mData.LoadData_Ado(wAdo)

                    Call mCashList.Add(wRecCache, True)
                End If
                Call .MoveNext()
            End While
        End With
    End Sub
    ''' <summary>
    ''' Never returns Nothing: an unknown key gives a fresh instance, so callers cannot detect a
    ''' miss with a Nothing check.
    ''' </summary>
    Public Shared Function Find(iKey As String) As cデータ_登録_有料サービス_201910
        Dim wCash As cCashData = mCashList.Find(iKey)

        If wCash Is Nothing Then Return New cデータ_登録_有料サービス_201910
        Return wCash.mData
    End Function

    ''' <summary>
    ''' Ordering and service-type filtering come from Sort_固有; invalid items are dropped unless
    ''' is無効も対象とする is True.
    ''' </summary>
    Public Shared Function SortedList(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, Optional is無効も対象とする As Boolean = False) As List(Of cデータ_登録_有料サービス_201910)
        Dim wRtn As New List(Of cデータ_登録_有料サービス_201910)
        For Each wCash As cCashData In mCashList.Sort_固有(iサービス種類による絞り込み条件)
            If DirectCast(wCash.mData, cデータ_登録_有料サービス_201910).有効フラグ OrElse is無効も対象とする Then
                wRtn.Add(DirectCast(wCash.mData, cデータ_登録_有料サービス_201910))
            End If
        Next
        Return wRtn
    End Function
    Public Shared Function SortedArray(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, Optional is無効も対象とする As Boolean = False) As cデータ_登録_有料サービス_201910()
        Dim wRtn() As cデータ_登録_有料サービス_201910

        Dim wList As List(Of cCashData) = mCashList.Sort_固有(iサービス種類による絞り込み条件)
        ' The array is sized for every candidate first, then trimmed. With 5 cached and 3 valid,
        ' indexes 0 to 2 are filled and ReDim Preserve cuts it to 3 elements. With none kept,
        ' wCount stays -1 and the result is an empty array.
        ReDim wRtn(wList.Count - 1)
        Dim wCount As Integer = -1
        For ii As Integer = 0 To wList.Count - 1
            If DirectCast(wList.Item(ii).mData, cデータ_登録_有料サービス_201910).有効フラグ OrElse is無効も対象とする Then
                wCount += 1
                wRtn(wCount) = DirectCast(wList.Item(ii).mData, cデータ_登録_有料サービス_201910)
            End If
        Next
        ReDim Preserve wRtn(wCount)
        Return wRtn
    End Function

    Private Shared mPublicFieldList() As Reflection.FieldInfo = New Reflection.FieldInfo() {}
    Public Shared ReadOnly Property MyPublicFieldList As Reflection.FieldInfo()
        Get
            ' The list starts empty (UBound -1) and is filled once from GetFields, which returns
            ' the public fields, inherited ones included.
            If UBound(mPublicFieldList) < 0 Then
                mPublicFieldList = New cデータ_登録_有料サービス_201910().GetType().GetFields()
            End If
            Return mPublicFieldList
        End Get
    End Property

    ''' <summary>.Netの既定のCloneはFieldInfo.SetValueできないため、保持している関数です。</summary>
    Public Sub Clone(iOrgデータ As cデータ_登録_有料サービス_201910)
        ' Only public fields are copied, so 回数, an auto-property whose backing field is private,
        ' is not; 更新キー is assigned separately below.
        For Each wField As Reflection.FieldInfo In MyPublicFieldList
            wField.SetValue(Me, wField.GetValue(iOrgデータ))
        Next

        Me.更新キー = iOrgデータ.更新キー
    End Sub

    ''' <summary>
    ''' Proration applies only to a monthly item with per-month prices set and a positive day count;
    ''' Is日割り単価_本体_未設定 allows this only for the 固定 unit. The month's last day picks the price. For a
    ''' month ending on the 30th with a 30-day price of 1000 and 12 days, the result is 12000. If
    ''' that price is null, the code falls through and returns 金額_本体 unmultiplied.
    ''' </summary>
    Public Function _金額_本体_日数調整後(i対象年月日 As Date, i日割り日数 As Integer) As Integer
        If Me._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 AndAlso Me.Is日割り単価_本体_未設定 = False AndAlso 0 < i日割り日数 Then
            Dim wMonthNissu As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(i対象年月日))
            Dim w日割り単価 As Integer
            w日割り単価 = Me.月単位_月末が28日のときの金額_本体
            If 28 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                Return w日割り単価 * i日割り日数
            End If
            w日割り単価 = Me.月単位_月末が29日のときの金額_本体
            If 29 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                Return w日割り単価 * i日割り日数
            End If
            w日割り単価 = Me.月単位_月末が30日のときの金額_本体
            If 30 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                Return w日割り単価 * i日割り日数
            End If
            w日割り単価 = Me.月単位_月末が31日のときの金額_本体
            If 31 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                Return w日割り単価 * i日割り日数
            End If
        ElseIf Me._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 AndAlso Me._p料金計算単位 = cデータ_登録_有料サービスBase.en料金計算単位.指定 AndAlso Me.初期値あり = False Then
            Return 0
        Else
            '通常はこっち
        End If
        Return 金額_本体
    End Function

    Public ReadOnly Property _p日割り単価のための月別本体単価(i対象年月日 As Date) As Integer
        Get
            ' Same lookup as _金額_本体_日数調整後, but this returns the unit price without multiplying it
            ' by days. The fallback here is 金額_本体.
            If Me._p課金単位 = cデータ_登録_有料サービスBase.en課金単位.月単位 AndAlso Me.Is日割り単価_本体_未設定 = False Then
                ' Unlike _金額_本体_日数調整後, there is no day-count condition and no zero case for 指定
                ' items without an initial value; those fall back to 金額_本体.
                Dim wMonthNissu As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.月末(i対象年月日))
                Dim w日割り単価 As Integer
                w日割り単価 = Me.月単位_月末が28日のときの金額_本体
                If 28 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                    Return w日割り単価
                End If
                w日割り単価 = Me.月単位_月末が29日のときの金額_本体
                If 29 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                    Return w日割り単価
                End If
                w日割り単価 = Me.月単位_月末が30日のときの金額_本体
                If 30 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                    Return w日割り単価
                End If
                w日割り単価 = Me.月単位_月末が31日のときの金額_本体
                If 31 = wMonthNissu AndAlso mAdo.isNullInt(w日割り単価) = False Then
                    Return w日割り単価
                End If
            End If
            Return Me.金額_本体
        End Get
    End Property
    Public Function Is日割り単価_本体_未設定() As Boolean
        '月額で日割り対象で、月単位指定単価が未設定(全部0)であればデフォルトの月額本体を使うため、ここではTrue
        If Me._p課金単位 <> cデータ_登録_有料サービスBase.en課金単位.月単位 OrElse Me._p料金計算単位 <> cデータ_登録_有料サービスBase.en料金計算単位.固定 Then Return True

        ' A single nonzero per-month price counts as set, so the prices 0, 0, 0 and 3000 return
        ' False.
        If 0 = mAdo.Null2Int(Me.月単位_月末が28日のときの金額_本体) _
            AndAlso 0 = mAdo.Null2Int(Me.月単位_月末が29日のときの金額_本体) _
            AndAlso 0 = mAdo.Null2Int(Me.月単位_月末が30日のときの金額_本体) _
            AndAlso 0 = mAdo.Null2Int(Me.月単位_月末が31日のときの金額_本体) Then Return True

        Return False
    End Function


    ''' <summary>
    ''' 税込金額計算
    ''' </summary>
    ''' <param name="i税区分"></param>
    ''' <param name="i本体単価"></param>
    ''' <returns></returns>
    Public Shared Function calc税込み金額計算_税区分指定(i税区分 As String, i本体単価 As Integer) As Integer
        Dim wRtn As Integer
        wRtn = 0

        ' Same rule as the 保険外サービス version: only "課税" and "軽減税率" add tax, and any other value
        ' returns i本体単価 unchanged.
        If i税区分 = "課税" Then
            wRtn = mCashManager.m初期値情報.Calc税込金額(i本体単価)

        ElseIf i税区分 = "軽減税率" Then
            wRtn = mCashManager.m初期値情報.Calc軽減税込金額(i本体単価)
        Else
            wRtn = i本体単価
        End If
        Return wRtn
    End Function

End Class
