''' <summary>
''' Holds one row of the resident tally report for each current resident, and 退所者一覧データ below holds
''' one row for the list of residents who have moved out. Both implement IComparable so a List of
''' rows can be sorted directly. Each rejects comparison with another type and places Nothing before
''' any row.
''' </summary>
Public Class 入居者集計データ
    Implements IComparable
#Region "在所者集計表で表示するコントロール一覧"
    Property 連番 As Integer
    Property FK_利用者 As String
    Property 有効無効印刷 As String
    Property 氏名 As String : Property 氏名カナ As String
    Property 性別 As String
    Property 入居日 As Date
    Property 入居日印刷 As String
    Property 退居日 As Date
    Property 生年月日 As Date
    Property 年齢 As Integer
    Property 保険者番号 As String
    Property 被保険者番号 As String
    Property 申請区分 As String
    Property 申請区分印刷 As String
    Property 認定の有効期間_開始 As Date : Property 認定の有効期間_終了 As Date
    Property 要介護度 As String : Property 要介護度印刷 As String
    Property 保険者名 As String
    Property 入居日数 As Double
    Property is自立_チェック用 As Boolean
#End Region
    Public SortKey As mySort
    Enum mySort
        氏名カナ
        生年月日
        被保険者番号
    End Enum
    ''' <summary>
    ''' Orders rows by kana name alone. SortKey is not read here, so this comparison always uses
    ''' kana order.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        If obj Is Nothing Then Return (1)
        If Me.GetType IsNot obj.GetType Then
            Throw New ArgumentException("別の型とは比較できません。", "obj")
        End If
        Dim other As 入居者集計データ = CType(obj, 入居者集計データ)
        Return Me.氏名カナ.CompareTo(other.氏名カナ)
    End Function
    Property 予約確定フラグ As Boolean
End Class
Public Class 退所者一覧データ
    Implements IComparable

#Region "在所者集計表_退所者一覧部で表示するコントロール一覧"
    Property 連番 As Integer
    Property FK_利用者 As String
    Property 有効無効印刷 As String
    Property 氏名 As String : Property 氏名カナ As String
    Property 性別 As String
    Property 入居日 As Date : Property 入居日印刷 As String
    Property 退居日 As Date : Property 退居日印刷 As String
    Property 生年月日 As Date
    Property 退居時_保険者番号 As String
    Property 退居時_被保険者番号 As String
    Property 退居時_申請区分 As String
    Property 退居時_申請区分印刷 As String
    Property 退居時_認定の有効期間_開始 As Date : Property 退居時_認定の有効期間_終了 As Date
    Property 退居時_要介護度 As String : Property 退居時_要介護度印刷 As String
    Property 退居時_保険者名 As String
    Property 退居時_入居日数 As Double
    Property is自立_チェック用 As Boolean
#End Region

    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        If obj Is Nothing Then Return 1
        If Me.GetType IsNot obj.GetType Then
            Throw New ArgumentException("別の型とは比較できません。", "obj")
        End If
        Dim other As 退所者一覧データ = CType(obj, 退所者一覧データ)
        ' Rows of different users sort by kana name. Rows of the same user, such as two separate
        ' stays, sort by move-in date, with the earlier stay first. Two different users whose kana
        ' names are equal compare as equal.
        If Me.FK_利用者 <> other.FK_利用者 Then Return Me.氏名カナ.CompareTo(other.氏名カナ)
        Return Me.入居日.CompareTo(other.入居日)
    End Function
    Property 予約確定フラグ As Boolean
End Class
