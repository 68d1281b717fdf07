Imports FCLib

Partial Public Class cCashJigyosyo

    ''' <summary>What an office does for one service type: the office FK when it provides the type ("" when not),
    ''' its office number, the name used for the type and the type's discount rate.</summary>
    Public Class cサービス種類別_事業所情報
        Public PK_事業所 As String
        Public 事業所番号 As String
        Public 個別名称 As String
        Public 割引率 As Double
        Public サービス種類 As String

        Public Sub New(ByVal iPK_事業所 As String, ByVal i事業所番号 As String, ByVal i個別名称 As String, ByVal i割引率 As Double, ByVal iサービス種類 As String)
            PK_事業所 = iPK_事業所
            事業所番号 = i事業所番号
            個別名称 = i個別名称
            割引率 = i割引率
            サービス種類 = iサービス種類
        End Sub

        ''' <summary>the entry of a type no office provides</summary>
        Public Shared Function Get初期データ() As cサービス種類別_事業所情報
            Return New cサービス種類別_事業所情報("", "", "", 0, "")
        End Function

        Public ReadOnly Property サービス種類_予防To居宅 As String
            Get
                Return c請求_基本.Get予防To居宅_サービス種類(サービス種類)
            End Get
        End Property

        Public ReadOnly Property サービス種類_予防To居宅_総合事業To介護 As String
            Get
                Dim s As String = c請求_基本.Get予防To居宅_サービス種類_総合事業To介護(サービス種類)
                Return If(s = "00", "", s)
            End Get
        End Property

        ''' <summary>the same office for the same service type</summary>
        Public Overloads Function Equals(ByVal i事業所 As cCashJigyosyo, ByVal iサービス種類 As String) As Boolean
            Return i事業所 IsNot Nothing AndAlso PK_事業所 = i事業所.PK_サービス事業者 AndAlso サービス種類 = iサービス種類
        End Function

        Public Overrides Function ToString() As String
            Return 個別名称
        End Function
    End Class

    Public ReadOnly Property Dicサービス種類別_事業所情報 As _SS(Of cサービス種類別_事業所情報)
        Get
            If mDicサービス種類別_事業所情報 Is Nothing Then mDicサービス種類別_事業所情報 = New _SS(Of cサービス種類別_事業所情報)(False)
            Return mDicサービス種類別_事業所情報
        End Get
    End Property

    ''' <summary>The entry of the service type (first two characters); Get初期データ when the office has none; for no
    ''' type ("" or the office list's 全サービス) the office under its own name.</summary>
    Public Function get__Find事業所情報(ByVal iサービス種類 As String) As cサービス種類別_事業所情報
        If "" = iサービス種類 OrElse m事業所リスト.m全サービス種類指定時のID = iサービス種類 Then Return New cサービス種類別_事業所情報("", 事業所番号, 名称, 0, "")
        Dim w As cサービス種類別_事業所情報 = Dicサービス種類別_事業所情報(Mid(iサービス種類, 1, 2))
        If w Is Nothing Then w = cサービス種類別_事業所情報.Get初期データ()
        Return w
    End Function

    Public ReadOnly Property _事業所_個別名称(ByVal iサービス種類 As String) As String
        Get
            Return get__Find事業所情報(iサービス種類).個別名称
        End Get
    End Property

    Public ReadOnly Property _事業所_個別割引率(ByVal iサービス種類 As String) As Double
        Get
            Return get__Find事業所情報(iサービス種類).割引率
        End Get
    End Property

    ''' <summary>
    ''' One row of M_登録情報_サービス事業者: each field (public or not, as the fiscal-year 施設区分 fields) takes the column of its name (as cデータ_基本 names it:
    ''' _中黒_ for 「・」 and the like); for each service type
    ''' NN the flag column 種類NN_(type name) ("1" = provided), 種類NN_名称 (the type's own name, else 名称) and
    ''' 種類NN_割引_(type name) give the per-type entry. A field written in full-width kana or letters takes the column
    ''' that writes the same in half-width (名称_フリガナ is 名称_ﾌﾘｶﾞﾅ, 詳細_サービス計画_* 詳細_ｻｰﾋﾞｽ計画_*, ＡＤＬ ADL).
    ''' </summary>
    Public Sub LoadData_Ado(ByVal adoObj As cAdo, ByVal iColumns As IList(Of String))
        Dim widthFree As List(Of String) = iColumns.Select(Function(c) c.Normalize(Text.NormalizationForm.FormKC)).ToList()
        For Each f In GetType(cCashJigyosyo).GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim col As String = cデータ_基本.Convertフィールド名(en.フィールド名_変換モード.To_DBフィールド名, f.Name)
            If Not iColumns.Contains(col) AndAlso widthFree.Contains(col.Normalize(Text.NormalizationForm.FormKC)) Then col = iColumns(widthFree.IndexOf(col.Normalize(Text.NormalizationForm.FormKC)))
            If Not iColumns.Contains(col) Then Continue For
            If f.FieldType Is GetType(String) Then
                f.SetValue(Me, adoObj.GetString(col))
            ElseIf f.FieldType Is GetType(Boolean) Then
                f.SetValue(Me, adoObj.GetBoolean(col))
            ElseIf f.FieldType Is GetType(Integer) Then
                f.SetValue(Me, adoObj.GetInt(col))
            ElseIf f.FieldType Is GetType(Date) Then
                f.SetValue(Me, adoObj.GetDate(col))
            End If
        Next

        mDicサービス種類別_事業所情報 = New _SS(Of cサービス種類別_事業所情報)(False)
        Dim done As New HashSet(Of String)
        For Each col As String In iColumns
            If Not col.StartsWith("種類") OrElse col.Length < 6 OrElse col.Substring(4, 1) <> "_" Then Continue For
            Dim nn As String = col.Substring(2, 2)
            Dim rest As String = col.Substring(5)
            If rest.StartsWith("コメント") OrElse rest.StartsWith("割引") OrElse rest = "名称" OrElse rest.EndsWith("_名称") Then Continue For
            If Not done.Add(nn) Then Continue For

            Dim w名称 As String = 名称
            If iColumns.Contains("種類" & nn & "_名称") AndAlso "" <> adoObj.GetString("種類" & nn & "_名称") Then w名称 = adoObj.GetString("種類" & nn & "_名称")
            Dim w割引率 As Double = 0
            If iColumns.Contains("種類" & nn & "_割引_" & rest) Then w割引率 = Val(adoObj.GetString("種類" & nn & "_割引_" & rest))
            Dim wPK As String = If("1" = adoObj.GetString(col), PK_サービス事業者, "")
            mDicサービス種類別_事業所情報(nn) = New cサービス種類別_事業所情報(wPK, 事業所番号, w名称, w割引率, nn)
        Next
    End Sub

End Class
