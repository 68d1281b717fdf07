' Keeps cCashData entries in a dictionary keyed by each entry's own Key, created lazily, so every
' public member first calls createDic and no setup call is required. Find matches one exact key.
' IsExist and GetCashデータ_リスト scan all keys with an upper-cased Like pattern, which the year-month
' extractors build from a user FK and YYYYMM. The two Sort_ methods filter residential assignment
' records and both master types by service type through shared helpers. They then order the
' survivors with private comparers on the abstract sort keys of cCashData.
Option Strict On
Imports FCLib

''' <summary>
''' SingletonのListに保持するデータの基本構造。利用者のデータにしているが、システムデータにも使える。
''' </summary>
''' <remarks>
''' 端末に保存してリストアップするならDicをSingletonで作成？、でKeyのListも保持する？クリア命令は有りか？
''' 削除の可能性は？　その時の情報の削除は、End時にCacheは削除するので、クリアで良い。
''' 
''' 他にデータも入る場合、共通のbaseとなるクラスがある？　ある一件の中で担当の職員が変わったり、NULLになった場合でも保持する？　データは不変。Key固定。
''' Keyは、Get時点でそのデータのMajor，検索対象のMinor。
''' </remarks>
Public Class cCashList

#Region "Singleton - cリンクデータを保持するクラス"

    ''' <summary>
    ''' キーには、検索Keyを使用。キーに一貫性があれば、Dicで重複しない。
    ''' </summary>
    ''' <remarks></remarks>
    Private mDicList As Dictionary(Of String, cCashData)

    ''' <summary>
    ''' Idempotent: once the dictionary exists, later calls return at once and keep its contents.
    ''' </summary>
    Private Sub createDic()
        If (mDicList Is Nothing = False) Then Return

        mDicList = New Dictionary(Of String, cCashData)
    End Sub

    ''' <summary>
    ''' Empties the existing dictionary rather than replacing it.
    ''' </summary>
    Public Sub Clear()
        createDic()
        mDicList.Clear()
    End Sub

    ''' <summary>
    ''' アクセス保護。
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property Count As Integer
        Get
            ' Creating the dictionary here makes Count return 0 before the first Add instead of
            ' failing.
            createDic()
            Return mDicList.Count
        End Get
    End Property

    ''' <summary>
    ''' 内容を確認し、日付が同じだったら、終了。【同じものはDICが管理するので、破棄の必要なし。】
    ''' From_XlsImport 一括登録の場合は、日付は関係なく、上書き。
    ''' </summary>
    ''' <param name="iData"></param>
    Public Sub Add(iData As cCashData, Optional is置き換え As Boolean = True)
        createDic()
        Dim mCashData As cCashData = Nothing
        ' A new key is added. An existing key is overwritten when is置き換え is True (the default);
        ' otherwise the stored entry stays and the new one is dropped.
        If (mDicList.TryGetValue(iData.Key, mCashData) = False) Then
            mDicList.Add(iData.Key, iData)
        Else
            If (is置き換え) Then
                mDicList(iData.Key) = iData
            Else
                If (fc._IsDebug) Then
                    fc._Assert(True, "2重登録？")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keyの指定がNothingでないなら、指定されたKeyを削除。
    ''' </summary>
    ''' <param name="iKey"></param>
    Public Sub Del(iKey As String)
        ' Matches on each stored value's Key but removes by dictionary key. The two agree because
        ' Add files every entry under its own Key, and a key that is absent leaves the dictionary
        ' unchanged.
        createDic()
        Dim mCashData As cCashData = Nothing
        For Each m In mDicList
            mCashData = m.Value
            If (iKey = mCashData.Key) Then
                mDicList.Remove(iKey)
                ' Leaving the loop right after Remove matters, because moving on through a
                ' Dictionary enumeration after changing it throws InvalidOperationException.
                Exit For
            End If
        Next
    End Sub


#Region "    Keyを探す。"

    ''' <summary>
    ''' 発見したかどうか。
    ''' </summary>
    ''' <param name="iKeyのワイルドカード"></param>
    ''' <returns></returns>
    Public Function IsExist(iKeyのワイルドカード As String) As Boolean
        ' Linear scan that stops at the first matching key; an empty cache returns False.
        createDic()
        For Each m In mDicList
            ' Both the key and the pattern are upper-cased before the Like match. The
            ' characters ?, #, * and [ in the pattern act as wildcards.
            If (UCase(m.Key) Like UCase(iKeyのワイルドカード)) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' 指定利用者の指定年月を取得。
    ''' </summary>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i年月YYYYMM_Int"></param>
    ''' <returns></returns>
    Public Function f_DoFK_利用者と年月でデータを抽出する(iFK_利用者 As String, i年月YYYYMM_Int As Integer) As List(Of cデータ_基本)

        ' The pattern is FK_year-month-*, with the month padded by D2. For example, FK A1 with
        ' year 2024 and month 3 from the helpers gives A1_2024-03-*.
        Dim mDate As DateTime = fc.d日付関係.西暦YM_Int2Date月初(i年月YYYYMM_Int)
        Dim mKeyword As String

        mKeyword = String.Format("{0}_{1}-{2:D2}-*", iFK_利用者,
                                                    fc.d日付関係.西暦Y_Int(mDate),
                                                    fc.d日付関係.西暦M_Int(mDate))

        Return GetCashデータ_リスト(mKeyword)
    End Function

    ''' <summary>
    ''' 指定利用者の指定年月の指定サービス種類のデータを取得。
    ''' </summary>
    ''' <param name="iFK_利用者"></param>
    ''' <param name="i年月YYYYMM_Int"></param>
    ''' <param name="iサービス種類による絞り込み条件"></param>
    ''' <returns></returns>
    Public Function f_DoFK_利用者と年月かつ指定サービス種類でデータを抽出する(iFK_利用者 As String, i年月YYYYMM_Int As Integer, iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み) As List(Of cデータ_基本)

        ' Only cデータ_居住利用 records that pass the service-type filter are kept; records of any other
        ' type are dropped.
        Dim mAllList As List(Of cデータ_基本) = Me.f_DoFK_利用者と年月でデータを抽出する(iFK_利用者, i年月YYYYMM_Int)
        Dim mNewList As List(Of cデータ_基本) = New List(Of cデータ_基本)
        For Each m In mAllList
            Dim m居住サービスのデータ As cデータ_居住利用 = TryCast(m, cデータ_居住利用)
            If (m居住サービスのデータ Is Nothing = False) Then
                If (is居住割当てデータのサービス種類指定による絞込み(iサービス種類による絞り込み条件, m居住サービスのデータ)) Then
                    mNewList.Add(m)
                End If
            End If
        Next

        Return mNewList
    End Function

    ''' <summary>
    ''' 条件一致する全てを取得、※ワイルドカード使用のLike文で検索。
    ''' </summary>
    ''' <param name="iKeyのワイルドカード"></param>
    ''' <returns></returns>
    Public Function GetCashデータ_リスト(iKeyのワイルドカード As String) As List(Of cデータ_基本)

        ' Returns the mData of each match in dictionary enumeration order; no match gives an empty
        ' list, never Nothing.
        createDic()

        Dim mCashData As cCashData = Nothing
        Dim mNewList As List(Of cデータ_基本) = New List(Of cデータ_基本)
        For Each m In mDicList
            If (UCase(m.Key) Like UCase(iKeyのワイルドカード)) Then
                mNewList.Add(m.Value.mData)
            End If
        Next

        Return mNewList
    End Function

    ''' <summary>
    ''' 指定されたKeyのデータを取得。
    ''' </summary>
    ''' <param name="iKey"></param>
    ''' <returns></returns>
    Public Function Find(iKey As String) As cCashData

        ' An exact lookup with the dictionary's default ordinal, case-sensitive comparer, unlike
        ' the upper-cased pattern searches; a missing key returns Nothing.
        createDic()

        Dim mCashData As cCashData = Nothing

        If (mDicList.TryGetValue(iKey, mCashData)) Then
            Return mCashData
        End If

        Return Nothing
    End Function
#End Region

    ''' <summary>
    ''' 最新の日付を取得。初期起動を除き、基本的に最新は月末のデータ。
    ''' </summary>
    ''' <returns></returns>
    Public Function Get最新更新日() As DateTime
        createDic()

        ' Starts at DateTime.MinValue, so an empty cache returns that value and any real update
        ' date replaces it.
        Get最新更新日 = New Date
        Dim mData As cデータ_基本 = Nothing
        For Each m In mDicList
            mData = m.Value.mData
            If (Get最新更新日 < mData.最終更新日) Then
                Get最新更新日 = mData.最終更新日
            End If
        Next
    End Function


#Region "    Change3 - 実行時の選択による。"

    ''' <summary>
    ''' サービス種類による絞り込み条件の対象かどうか。
    ''' 2019.08.22関数を切り出し
    ''' </summary>
    ''' <param name="iサービス種類による絞り込み条件"></param>
    ''' <param name="i対象_サービス種類"></param>
    ''' <returns></returns>
    Private Shared Function isサービス種類による絞込みの対象(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, i対象_サービス種類 As String) As Boolean

        ' Only the first two characters count; Mid turns Nothing or an empty code into "", which
        ' falls in the unspecified group.
        i対象_サービス種類 = Mid(i対象_サービス種類, 1, 2)

        ' 全てが対象 accepts every code before the code is examined.
        If (iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.全てが対象) Then Return True

        ' Codes fall into three groups: unspecified, 高齢者住宅, and every other code treated as a
        ' care-insurance type. For example, "00" with filter 無指定と高齢者住宅 is included, but with
        ' 高齢者住宅のみ it is not.
        Select Case i対象_サービス種類
            Case "00", ""
                If (iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定のみ OrElse iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅) Then Return True

                If (iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類) Then Return True
            ' Both the two-digit padded text and the plain text of the enum value match, so the
            ' code is found whether or not it was stored with a leading zero.
            Case Format(CInt(cデータ_登録_有料サービスBase.enサービス種類.高齢者住宅), "00"), CStr(cデータ_登録_有料サービスBase.enサービス種類.高齢者住宅)
                If (iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅のみ OrElse iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と高齢者住宅) Then Return True
                If (iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅と介護保険サービス種類) Then Return True
            Case Else
                If (iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.介護保険サービス種類のみ OrElse iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.無指定と介護保険サービス種類) Then Return True
                If (iサービス種類による絞り込み条件 = cデータ_登録_有料サービスBase.enサービス種類による絞込み.高齢者住宅と介護保険サービス種類) Then Return True
        End Select

        ' A code whose group is not named by the filter is excluded.
        Return False
    End Function

    ''' <summary>
    ''' trueなら対象に含める。
    ''' ＜内容の記述＞
    ''' 2019.08.22関数をisサービス種類による絞込みの対象に切り出し
    ''' </summary>
    Private Shared Function is居住マスターのサービス種類指定による絞込み(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, i居住マスター As cデータ_登録_有料サービス) As Boolean

        ' Passes the first two characters; trimming again inside the helper changes nothing.
        Dim mマスター_サービス種類 As String = Mid(i居住マスター.対象_サービス種類, 1, 2)
        '2019.08.22関数を切り出し
        Return isサービス種類による絞込みの対象(iサービス種類による絞り込み条件, mマスター_サービス種類)

    End Function

    ''' <summary>
    ''' trueなら対象に含める。
    ''' ＜内容の記述＞
    ''' 2019.08.22関数をisサービス種類による絞込みの対象に切り出し
    ''' </summary>
    Private Shared Function is居住マスターのサービス種類指定による絞込み(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, i居住マスター As cデータ_登録_有料サービス_201910) As Boolean
        ' Same rule for the 201910 master type, so both master generations filter alike.
        Dim mマスター_サービス種類 As String = Mid(i居住マスター.対象_サービス種類, 1, 2)
        '2019.08.22関数を切り出し
        Return isサービス種類による絞込みの対象(iサービス種類による絞り込み条件, mマスター_サービス種類)

    End Function

    ''' <summary>
    ''' trueなら対象に含める。
    ''' ＜内容の記述＞
    ''' 2019.08.22関数をisサービス種類による絞込みの対象に切り出し
    ''' </summary>
    Private Shared Function is居住割当てデータのサービス種類指定による絞込み(iサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み, i居住データ As cデータ_居住利用) As Boolean
        ' Assignment records are filtered by the service type recorded from the master at
        ' registration, not by a current master lookup.
        Dim mマスター_サービス種類 As String = Mid(i居住データ._最新_マスター登録時のサービス種類, 1, 2)
        '2019.08.22関数を切り出し
        Return isサービス種類による絞込みの対象(iサービス種類による絞り込み条件, mマスター_サービス種類)
    End Function

    ''' <summary>
    ''' 運用状態にて表示させる項目に差異がある場合の対応。
    ''' </summary>
    ''' <param name="i居住サービスの場合はサービス種類による絞り込み条件"></param>
    ''' <returns></returns>
    Public Function Sort_固有(i居住サービスの場合はサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み) As List(Of cCashData)
        ' Tries the entry as an assignment record, then as a master, then as a 201910 master, and
        ' filters whichever cast succeeds.
        createDic()


        Dim mNewList As List(Of cCashData) = New List(Of cCashData)
        For Each m In mDicList
            Dim m居住データ As cデータ_居住利用 = TryCast(m.Value.mData, cデータ_居住利用)
            If (m居住データ Is Nothing = False) Then
                If (is居住割当てデータのサービス種類指定による絞込み(i居住サービスの場合はサービス種類による絞り込み条件, m居住データ)) Then
                    'OK
                Else
                    Continue For
                End If
            Else
                Dim mマスターデータ As cデータ_登録_有料サービス = TryCast(m.Value.mData, cデータ_登録_有料サービス)
                If (mマスターデータ Is Nothing = False) Then
                    If (is居住マスターのサービス種類指定による絞込み(i居住サービスの場合はサービス種類による絞り込み条件, mマスターデータ)) Then
                        'OK
                    Else
                        Continue For
                    End If
                Else
                    Dim mマスターデータ_201910 As cデータ_登録_有料サービス_201910 = TryCast(m.Value.mData, cデータ_登録_有料サービス_201910)
                    If (mマスターデータ_201910 Is Nothing = False) Then
                        If (is居住マスターのサービス種類指定による絞込み(i居住サービスの場合はサービス種類による絞り込み条件, mマスターデータ_201910)) Then
                            'OK
                        Else
                            Continue For
                        End If
                    End If
                End If
            End If
            ' Entries of none of the three types reach this point unfiltered and are always
            ' listed.
            mNewList.Add(m.Value)
        Next

        ' Sorts the filtered copy only; the dictionary itself is left unchanged.
        mNewList.Sort(New cSort_固有)


        Return mNewList
    End Function

    ''' <summary>
    ''' 運用状態にて表示させる項目に差異がある場合の対応。
    ''' </summary>
    ''' <param name="i居住サービスの場合はサービス種類による絞り込み条件"></param>
    ''' <returns></returns>
    Public Function Sort_フリガナ(i居住サービスの場合はサービス種類による絞り込み条件 As cデータ_登録_有料サービスBase.enサービス種類による絞込み) As List(Of cCashData)
        ' Applies the same filter as Sort_固有 but orders by the furigana key.
        createDic()


        Dim mNewList As List(Of cCashData) = New List(Of cCashData)
        For Each m In mDicList
            Dim m居住データ As cデータ_居住利用 = TryCast(m.Value.mData, cデータ_居住利用)
            If (m居住データ Is Nothing = False) Then
                If (is居住割当てデータのサービス種類指定による絞込み(i居住サービスの場合はサービス種類による絞り込み条件, m居住データ)) Then
                    'OK
                Else
                    Continue For
                End If
            Else
                Dim mマスターデータ As cデータ_登録_有料サービス = TryCast(m.Value.mData, cデータ_登録_有料サービス)
                If (mマスターデータ Is Nothing = False) Then
                    If (is居住マスターのサービス種類指定による絞込み(i居住サービスの場合はサービス種類による絞り込み条件, mマスターデータ)) Then
                        'OK
                    Else
                        Continue For
                    End If
                Else
                    Dim mマスターデータ_201910 As cデータ_登録_有料サービス_201910 = TryCast(m.Value.mData, cデータ_登録_有料サービス_201910)
                    If (mマスターデータ_201910 Is Nothing = False) Then
                        If (is居住マスターのサービス種類指定による絞込み(i居住サービスの場合はサービス種類による絞り込み条件, mマスターデータ_201910)) Then
                            'OK
                        Else
                            Continue For
                        End If
                    End If
                End If
            End If

            mNewList.Add(m.Value)
        Next

        ' Same comparer rules as cSort_固有, applied to SortKey_フリガナ.
        mNewList.Sort(New cSort_フリガナ)


        Return mNewList
    End Function

#End Region

#End Region

#Region "    登録・ソート - リストの登録・ソート関係。"

    ''' <summary>
    ''' Nothing entries sort before any entry, and keys are compared with Visual Basic's string
    ''' comparison operators.
    ''' </summary>
    Private Class cSort_固有
        Implements Collections.Generic.IComparer(Of cCashData)

        Public Function Compare(x As cCashData, y As cCashData) As Integer Implements IComparer(Of cCashData).Compare
            If (x Is Nothing AndAlso y Is Nothing) Then
                Return 0
            ElseIf (x Is Nothing = False AndAlso y Is Nothing) Then
                Return 1
            ElseIf (x Is Nothing AndAlso y Is Nothing = False) Then
                Return -1
            ElseIf (x.SortKey_固有 > y.SortKey_固有) Then
                Return 1
            ElseIf (x.SortKey_固有 < y.SortKey_固有) Then
                Return -1
            End If

            ' Equal keys return 0, and List.Sort is unstable, so entries with equal keys can come
            ' out in any order.
            Return 0

        End Function

    End Class

    Private Class cSort_フリガナ
        Implements Collections.Generic.IComparer(Of cCashData)

        Public Function Compare(x As cCashData, y As cCashData) As Integer Implements IComparer(Of cCashData).Compare
            If (x Is Nothing AndAlso y Is Nothing) Then
                Return 0
            ElseIf (x Is Nothing = False AndAlso y Is Nothing) Then
                Return 1
            ElseIf (x Is Nothing AndAlso y Is Nothing = False) Then
                Return -1
            ElseIf (x.SortKey_フリガナ > y.SortKey_フリガナ) Then
                Return 1
            ElseIf (x.SortKey_フリガナ < y.SortKey_フリガナ) Then
                Return -1
            End If

            Return 0

        End Function

    End Class
#End Region
End Class
