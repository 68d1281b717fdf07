' Sorts many kinds of record objects for lists and collections by building comparable keys from
' name readings, dates or primary keys. Compare checks for Nothing first, then looks at the
' runtime type of the first argument and takes the first matching branch. Most branches read
' public fields by reflection or through a cast, pass name readings through f_Adjustソート用_姓名 so
' that names starting with kana sort before all others, and return -1, 0 or 1. Compare1 casts and
' forwards to Compare so one instance serves both generic and non-generic sort APIs. Any case that
' no branch decides ends as 0, meaning equal.
Imports System.Reflection
Imports FCLib.fc.extension



Public Class cCashComparer(Of T)
    Implements System.Collections.Generic.IComparer(Of T)
    Implements System.Collections.IComparer
    '上　タイプセーフのカスタム比較用

    'Implements IComparer 'のみだと、Arrayライもってるsort以外が使えない　collectionのOrderByの時に必要。
    '従来からのSortはobject.collection(objlist.sort(new cClassComparer).  ※　非推奨

    '下　タイプセーフではない、(きっとボックス化とアンボックス化が発生するからだと思う)。
    'IComparer のみを使って、array.sort(aryDAta, new cClassComparer)・・・につかうなら、タイプセーフにしたからと言って高速にはならない。（ボックス化が発生するため）
    'LINQ クを使いたければ implements IEnumerable(of T)タイプセーフにするべき、古いClassIComparerは、LINQ ではボックス化とアンボックス化が発生するため。　CollectionのORDERBY用でOK/
    Private sortType As FCLib.en.ソート順

    Public Sub New(pSortType As FCLib.en.ソート順)
        sortType = pSortType
    End Sub

    ''' <summary>
    ''' Only o1's type picks the branch, so both arguments must be the same kind of record, since o2
    ''' is cast or reflected as that same type. Branches that compare only part of a key fall
    ''' through to the final Return 0 when that part ties.
    ''' </summary>
    Public Function Compare(o1 As T, o2 As T) As Integer Implements System.Collections.Generic.IComparer(Of T).Compare

        ' Nothing sorts before any object, and two Nothing values are equal, so nulls gather at
        ' the front of an ascending sort.
        If o1 Is Nothing Then
            If o2 Is Nothing Then Return 0
            Return -1
        End If

        If o2 Is Nothing Then
            If o1 Is Nothing Then Return 0
            Return 1
        End If

        If GetType(cCashHokensyo).IsInstanceOfType(o1) Then
            ' GetField is called on T rather than on the record's own class, so T must declare a
            ' public field named SortKey. If it does not, GetField returns Nothing and the
            ' GetValue call throws.
            Dim o1val As String = makeSortKey氏名(GetType(T).GetField("SortKey").GetValue(o1).ToString)
            Dim o2val As String = makeSortKey氏名(GetType(T).GetField("SortKey").GetValue(o2).ToString)

            ' This is the only branch that uses Text comparison, so keys that differ only by case
            ' compare equal here. The other branches use Binary comparison.
            Return StrComp(o1val, o2val, CompareMethod.Text)
        ElseIf GetType(cCashRiyosya).IsInstanceOfType(o1) Then
            ' The surname and given name are joined into fixed-width columns, so the whole surname
            ' decides the order before any given-name character is looked at.
            Dim o1val As String = makeSortKey氏名(GetType(cCashRiyosya).GetField("KanaSei").GetValue(o1).ToString, GetType(cCashRiyosya).GetField("KanaMei").GetValue(o1).ToString)
            Dim o2val As String = makeSortKey氏名(GetType(cCashRiyosya).GetField("KanaSei").GetValue(o2).ToString, GetType(cCashRiyosya).GetField("KanaMei").GetValue(o2).ToString)

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(cデータ_請求手順_利用者別).IsInstanceOfType(o1) Then
            ' An empty given name still gives the fixed-width key, so a single reading compares in
            ' the same layout as the two-part keys.
            Dim o1val As String = makeSortKey氏名(GetType(cデータ_請求手順_利用者別).GetField("氏名_フリガナ").GetValue(o1).ToString, "")
            Dim o2val As String = makeSortKey氏名(GetType(cデータ_請求手順_利用者別).GetField("氏名_フリガナ").GetValue(o2).ToString, "")

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(c一覧表示_データクラス).IsInstanceOfType(o1) Then
            ' The auxiliary key is appended after the name key, so records with the same name are
            ' ordered by that extra information.
            Dim o1val As String = makeSortKey氏名((TryCast(CObj(o1), c一覧表示_データクラス)).利用者キャッシュデータ.simeiKana_Trimなし) & (TryCast(CObj(o1), c一覧表示_データクラス)).ソート用_キー_補助情報
            Dim o2val As String = makeSortKey氏名((TryCast(CObj(o2), c一覧表示_データクラス)).利用者キャッシュデータ.simeiKana_Trimなし) & (TryCast(CObj(o2), c一覧表示_データクラス)).ソート用_キー_補助情報

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select


        ElseIf GetType(c付帯サービス設定と表示.c一覧_日常業務_日付別).IsInstanceOfType(o1) Then

            If o1 Is Nothing AndAlso o2 Is Nothing Then Return 0
            If o1 Is Nothing AndAlso o2 IsNot Nothing Then Return -1
            If o1 IsNot Nothing AndAlso o2 Is Nothing Then Return 1
            '利用者　名前ソート
            Dim o1val As String = makeSortKey氏名((TryCast(CObj(o1), c付帯サービス設定と表示.c一覧_日常業務_日付別)).cr.simeiKana_Trimなし)
            Dim o2val As String = makeSortKey氏名((TryCast(CObj(o2), c付帯サービス設定と表示.c一覧_日常業務_日付別)).cr.simeiKana_Trimなし)

            If StrComp(o1val, o2val, CompareMethod.Binary) < 0 Then Return -1
            If StrComp(o1val, o2val, CompareMethod.Binary) > 0 Then Return 1

            '同じ利用者名なら、サービス種類6桁のの先頭2桁が大きい（あとの方の）ものを後へ　例：15（訪問介護）と80（レンタル）ならば排系順序が前者が先
            Dim o1値 As c付帯サービス設定と表示.c一覧_日常業務_日付別 = (TryCast(CObj(o1), c付帯サービス設定と表示.c一覧_日常業務_日付別))
            Dim o2値 As c付帯サービス設定と表示.c一覧_日常業務_日付別 = (TryCast(CObj(o2), c付帯サービス設定と表示.c一覧_日常業務_日付別))

            ' Both branches below overwrite these two digits, so only Is福祉用具 matters. Records
            ' flagged as welfare equipment become "80", all others become "00", and so equipment
            ' sorts after the other services of the same user.
            Dim o1サービス種類 As String = Mid(o1値.サービスコード6桁, 1, 2)
            If o1値.Is福祉用具 Then
                '通常のサービスコードは、15 なのだが、サービスコンボには福祉用具は８０なので特殊な変換をする。
                o1サービス種類 = "80"
            Else
                o1サービス種類 = "00"
            End If
            Dim o2サービス種類 As String = Mid(o2値.サービスコード6桁, 1, 2)
            If o2値.Is福祉用具 Then
                o2サービス種類 = "80"
            Else
                o2サービス種類 = "00"
            End If

            ' This is a plain string comparison of the two-digit codes: "00" < "80".
            If o1サービス種類 < o2サービス種類 Then Return -1
            If o1サービス種類 > o2サービス種類 Then Return 1

            ' Within the same user and service kind, records go by service day and then by start
            ' time, both ascending.
            If o1値.サービス日 < o2値.サービス日 Then Return -1
            If o1値.サービス日 > o2値.サービス日 Then Return 1
            If o1値.開始時間 < o2値.開始時間 Then Return -1
            If o1値.開始時間 > o2値.開始時間 Then Return 1

            Return 0

        ElseIf GetType(cV4_データ_売掛入金).IsInstanceOfType(o1) Then
            ' The raw reading field is used without makeSortKey氏名, so no width or kana conversion
            ' is applied and there is no header digit.
            Dim o1val As String = (TryCast(CObj(o1), cV4_データ_売掛入金))._p氏名フリガナ
            Dim o2val As String = (TryCast(CObj(o2), cV4_データ_売掛入金))._p氏名フリガナ

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select
        ElseIf GetType(cCashJigyosyo).IsInstanceOfType(o1) Then
            Dim o1val As String = makeSortKey氏名(GetType(cCashJigyosyo).GetField("名称_フリガナ").GetValue(o1).ToString, "")
            Dim o2val As String = makeSortKey氏名(GetType(cCashJigyosyo).GetField("名称_フリガナ").GetValue(o2).ToString, "")

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(cデータ_ログイン).IsInstanceOfType(o1) Then
            Dim o1val As String = makeSortKey氏名(GetType(cデータ_ログイン).GetField("SeiFurigana").GetValue(o1).ToString, GetType(cデータ_ログイン).GetField("MeiFurigana").GetValue(o1).ToString)
            Dim o2val As String = makeSortKey氏名(GetType(cデータ_ログイン).GetField("SeiFurigana").GetValue(o2).ToString, GetType(cデータ_ログイン).GetField("MeiFurigana").GetValue(o2).ToString)

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(cデータ_保険者).IsInstanceOfType(o1) Then
            Dim o1val As String = makeSortKey氏名(GetType(cデータ_保険者).GetField("保険者名かな").GetValue(o1).ToString, "")
            Dim o2val As String = makeSortKey氏名(GetType(cデータ_保険者).GetField("保険者名かな").GetValue(o2).ToString, "")

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(cデータ_登録_保険外サービス).IsInstanceOfType(o1) Then
            Dim o1val As String = makeSortKey氏名(GetType(cデータ_登録_保険外サービス).GetField("名称カナ").GetValue(o1).ToString, "")
            Dim o2val As String = makeSortKey氏名(GetType(cデータ_登録_保険外サービス).GetField("名称カナ").GetValue(o2).ToString, "")

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(cデータ_登録_保険外サービス_201910).IsInstanceOfType(o1) Then
            Dim o1val As String = makeSortKey氏名(GetType(cデータ_登録_保険外サービス_201910).GetField("名称カナ").GetValue(o1).ToString, "")
            Dim o2val As String = makeSortKey氏名(GetType(cデータ_登録_保険外サービス_201910).GetField("名称カナ").GetValue(o2).ToString, "")

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(cデータ_登録_用具貸与).IsInstanceOfType(o1) Then
            Dim o1val As String = makeSortKey氏名(GetType(cデータ_登録_用具貸与).GetField("商品名_カナ").GetValue(o1).ToString, "")
            Dim o2val As String = makeSortKey氏名(GetType(cデータ_登録_用具貸与).GetField("商品名_カナ").GetValue(o2).ToString, "")

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf GetType(System.Data.DataRow).IsInstanceOfType(o1) Then
            ' This branch compares only when both rows' tables have the 氏名カナ column. Otherwise
            ' nothing is returned here and the rows count as equal through the final Return 0.
            If (TryCast(CObj(o1), System.Data.DataRow)).Table.Columns.Contains("氏名カナ") AndAlso
                (TryCast(CObj(o2), System.Data.DataRow)).Table.Columns.Contains("氏名カナ") Then

                Dim o1val As String = makeSortKey氏名((TryCast(CObj(o1), System.Data.DataRow)).Item("氏名カナ").ToString)
                Dim o2val As String = makeSortKey氏名((TryCast(CObj(o2), System.Data.DataRow)).Item("氏名カナ").ToString)

                Select Case StrComp(o1val, o2val, CompareMethod.Binary)
                Case 0
                    Return 0
                Case Is < 0
                    Return -1
                Case Is > 0
                    Return 1
                End Select
            End If


        ElseIf GetType(dスケジュールの一括月展開_居住サービスのみ.c月展開用_利用者).IsInstanceOfType(o1) Then
            Dim o1val As String = makeSortKey氏名((TryCast(CObj(o1), dスケジュールの一括月展開_居住サービスのみ.c月展開用_利用者)).cr.simeiKana_Trimなし)
            Dim o2val As String = makeSortKey氏名((TryCast(CObj(o2), dスケジュールの一括月展開_居住サービスのみ.c月展開用_利用者)).cr.simeiKana_Trimなし)

            Select Case StrComp(o1val, o2val, CompareMethod.Binary)
            Case 0
                Return 0
            Case Is < 0
                Return -1
            Case Is > 0
                Return 1
            End Select

        ElseIf TypeOf o1 Is Iデータ_レポート Then
            ' This branch tests for an interface, not a class, so any implementing type lands here
            ' as long as no earlier class branch matched first. The key is the adjusted name
            ' alone, without the 50-column padding.
            Dim o1val As String
            Dim oo1 As Iデータ_レポート = CType(o1, Iデータ_レポート)
            Dim o2val As String
            Dim oo2 As Iデータ_レポート = CType(o2, Iデータ_レポート)
            o1val = f_Adjustソート用_姓名(oo1.GetStringソート用利用者名)
            o2val = f_Adjustソート用_姓名(oo2.GetStringソート用利用者名)
            ' For equal names, the larger 掲載期間 comes first, then the later date comes first. For
            ' example, periods 3 and 1 give the order 3, 1, and on a tie dates 2024-05 and 2024-04
            ' give the order 2024-05, 2024-04.
            If o1val = o2val Then
                Dim o1I As Integer = oo1.GetInteger掲載期間
                Dim o2I As Integer = oo2.GetInteger掲載期間
                If o1I = o2I Then
                    Dim o1D As DateTime = oo1.GetDateソート用日付
                    Dim o2D As DateTime = oo2.GetDateソート用日付
                    If o1D > o2D Then Return -1
                    If o1D < o2D Then Return 1
                    Return 0
                Else
                    If o1I > o2I Then Return -1
                    If o1I < o2I Then Return 1
                    Return 0
                End If
            End If

            ' The < and > operators on strings follow the project's Option Compare setting rather
            ' than an explicit CompareMethod.
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1
            Return 0


        ElseIf GetType(cデータ_医療_保険請求).IsInstanceOfType(o1) Then
            Dim oo1 As cデータ_医療_保険請求 = TryCast(CObj(o1), cデータ_医療_保険請求)
            Dim oo2 As cデータ_医療_保険請求 = TryCast(CObj(o2), cデータ_医療_保険請求)
            ' Records are ordered by target year-month as text, then by the insurer sort number,
            ' then by name key. If all three are equal, the final Return 0 applies.
            Dim o1val As String = oo1.出力対象年月.ToString
            Dim o2val As String = oo2.出力対象年月.ToString
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1
            o1val = oo1._保険者番号_ソート用
            o2val = oo2._保険者番号_ソート用
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1
            o1val = makeSortKey氏名(oo1.氏名_カナ, "")
            o2val = makeSortKey氏名(oo2.氏名_カナ, "")
            If StrComp(o1val, o2val, CompareMethod.Binary) < 0 Then Return -1
            If StrComp(o1val, o2val, CompareMethod.Binary) > 0 Then Return 1

        ElseIf GetType(cデータ_利用者_医療保険_被保).IsInstanceOfType(o1) Then
            Dim oo1 As cデータ_利用者_医療保険_被保 = TryCast(CObj(o1), cデータ_利用者_医療保険_被保)
            Dim oo2 As cデータ_利用者_医療保険_被保 = TryCast(CObj(o2), cデータ_利用者_医療保険_被保)
            ' Records are ordered by validity start date, with the end date as a tiebreak.
            Dim o1val As DateTime = oo1.有効期間_開始
            Dim o2val As DateTime = oo2.有効期間_開始
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1
            '一応、終了をソートキーの昇順とする(本来重複しないのならば、これはない)
            o1val = oo1.有効期間_終了
            o2val = oo2.有効期間_終了
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1

        ElseIf GetType(c医療_月間DB_データ).IsInstanceOfType(o1) Then
            Dim oo1 As c医療_月間DB_データ = TryCast(CObj(o1), c医療_月間DB_データ)
            Dim oo2 As c医療_月間DB_データ = TryCast(CObj(o2), c医療_月間DB_データ)
            ' Records are ordered by service start date and time only; equal times tie as 0.
            Dim o1val As DateTime = oo1.サービス開始日時
            Dim o2val As DateTime = oo2.サービス開始日時
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1

        ElseIf GetType(cデータ_提供サービス計画書_訪問看護指示書_薬剤).IsInstanceOfType(o1) Then
            Dim oo1 As cデータ_提供サービス計画書_訪問看護指示書_薬剤 = TryCast(CObj(o1), cデータ_提供サービス計画書_訪問看護指示書_薬剤)
            Dim oo2 As cデータ_提供サービス計画書_訪問看護指示書_薬剤 = TryCast(CObj(o2), cデータ_提供サービス計画書_訪問看護指示書_薬剤)
            ' Records are ordered by primary key ascending, which follows the order of
            ' registration when keys increase.
            Dim o1val As Integer = oo1.PK_薬剤
            Dim o2val As Integer = oo2.PK_薬剤
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1

        ElseIf GetType(cデータ_提供サービス計画書_訪問看護計画書_問題点解決策).IsInstanceOfType(o1) Then
            Dim oo1 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 = TryCast(CObj(o1), cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
            Dim oo2 As cデータ_提供サービス計画書_訪問看護計画書_問題点解決策 = TryCast(CObj(o2), cデータ_提供サービス計画書_訪問看護計画書_問題点解決策)
            Dim o1val As Integer = oo1.PK_問題点解決策
            Dim o2val As Integer = oo2.PK_問題点解決策
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1


        ElseIf GetType(cデータ_提供サービス計画書_訪問看護計画書_処置の内容).IsInstanceOfType(o1) Then
            Dim oo1 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 = TryCast(CObj(o1), cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
            Dim oo2 As cデータ_提供サービス計画書_訪問看護計画書_処置の内容 = TryCast(CObj(o2), cデータ_提供サービス計画書_訪問看護計画書_処置の内容)
            Dim o1val As Integer = oo1.PK_処置の内容
            Dim o2val As Integer = oo2.PK_処置の内容
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1

        ElseIf GetType(cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費).IsInstanceOfType(o1) Then
            Dim oo1 As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 = TryCast(CObj(o1), cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
            Dim oo2 As cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費 = TryCast(CObj(o2), cデータ_提供サービス計画書_訪問看護記録書Ⅰ_公費)
            Dim o1val As Integer = oo1.PK_記録書Ⅰ_公費
            Dim o2val As Integer = oo2.PK_記録書Ⅰ_公費
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1

        ElseIf GetType(c月間DB_データ).IsInstanceOfType(o1) Then
            ' The monthly and weekly schedule rows below are each ordered only by service start
            ' date and time.
            Dim oo1 As c月間DB_データ = TryCast(CObj(o1), c月間DB_データ)
            Dim oo2 As c月間DB_データ = TryCast(CObj(o2), c月間DB_データ)
            Dim o1val As DateTime = oo1.サービス開始日時
            Dim o2val As DateTime = oo2.サービス開始日時
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1
        ElseIf GetType(c週間DB_データ).IsInstanceOfType(o1) Then
            Dim oo1 As c週間DB_データ = TryCast(CObj(o1), c週間DB_データ)
            Dim oo2 As c週間DB_データ = TryCast(CObj(o2), c週間DB_データ)
            Dim o1val As DateTime = oo1.サービス開始日時
            Dim o2val As DateTime = oo2.サービス開始日時
            If o1val < o2val Then Return -1
            If o1val > o2val Then Return 1
        End If

        ' This is reached when no branch matched, or when a matched branch found all of its keys
        ' equal.
        Return 0
    End Function

    ''' <summary>
    ''' This is the non-generic entry point used by Array.Sort and similar APIs. An argument that is
    ''' not a T fails the CType conversion and throws.
    ''' </summary>
    Public Function Compare1(x As Object, y As Object) As Integer Implements System.Collections.IComparer.Compare
        Return Compare(CType(x, T), CType(y, T))
    End Function

    ''' <summary>
    ''' The single-reading key is only the adjusted reading: a header digit plus wide hiragana, with
    ''' no padding.
    ''' </summary>
    Private Function makeSortKey氏名(o1val As String) As String
        Return cCashComparer(Of T).f_Adjustソート用_姓名(o1val)
    End Function

    Private Function makeSortKey氏名(i姓 As String, i名 As String) As String
        ' The surname is adjusted, padded with spaces and cut to 50 characters, followed by a
        ' space and the given name padded and cut to 50 characters. The given name is not
        ' adjusted. Example: "やま"/"たろう" gives "0やま" plus 47 spaces, a space, then "たろう" plus 47
        ' spaces, 101 characters in all. Surname text beyond 50 characters, header included, is
        ' dropped.
        Return Mid(f_Adjustソート用_姓名(i姓) & FCLib.fc.s文字関係.RepeatString(50, " "), 1, 50) & " " & Mid(i名 & FCLib.fc.s文字関係.RepeatString(50, " "), 1, 50)
    End Function

    ''' <summary>
    ''' The reading is converted to full width and then to hiragana, so half-width katakana "ﾔﾏﾀﾞ"
    ''' becomes "やまだ". Header "0" is prefixed when the first character is in the kana list. Header
    ''' "9" is prefixed for an empty string or any other first character, so "ABC" becomes "9ＡＢＣ"
    ''' and sorts after every kana name.
    ''' </summary>
    Public Shared Function f_Adjustソート用_姓名(i姓 As String) As String
        '分かりにくいので全部ここで作業
        '旧ＷＰで付加していたコードは追加で必要になったら考える　→　対応しました

        Dim oo = StrConv(StrConv(i姓, VbStrConv.Wide), VbStrConv.Hiragana)

        Dim iHeader As String = "0"
        If oo = "" Then
            iHeader = "9"
        ElseIf -1 = "あぁいぃうぅえぇおぉかがきぎくぐけげこごさざしじすずせぜそぞただちぢつづってでとどなにぬねのはばぱひびぴふぶぷへべぺほぼぽまみむめもやゃゆゅよょらりるれろわをん".IndexOf(Mid(oo, 1, 1)) Then
            iHeader = "9"
        End If

        Return iHeader & oo
    End Function

    ''' <summary>
    ''' This shared copy of the private two-part key builder lets code outside a comparer instance
    ''' build identical keys. Both must keep the same layout, or keys from the two will not compare
    ''' consistently.
    ''' </summary>
    Public Shared Function makeSortKey氏名_共通(i姓 As String, i名 As String) As String
        Return Mid(f_Adjustソート用_姓名(i姓) & FCLib.fc.s文字関係.RepeatString(50, " "), 1, 50) & " " & Mid(i名 & FCLib.fc.s文字関係.RepeatString(50, " "), 1, 50)
    End Function
End Class
