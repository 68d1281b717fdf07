' Written from its callers (the user-bill run: Make医療_利用者請求書_明細行リスト after Calc医療_請求計算_利用者請求書など; the
' plan screen: _医療保険切替日 beside the care-level change day), the statements Calc医療_請求計算_利用者請求書など builds, and the
' readers of the medical bill lines (c利用者請求書Converter, the bill print, the TMS and CSV exports).
Partial Public Class c医療_請求_利用者情報

    ''' <summary>
    ''' The medical lines of the user bill, from the statements the last Calc医療_請求計算_利用者請求書など made, laid out
    ''' like the bill's other sections: a blank heading line first (the caller moves it to the end as the spacer before
    ''' the next section, or drops it when the bill has nothing else), the "■" section title, the column heading, then per
    ''' statement a detail line for each fee item with an amount and the statement's total line. The amounts are the same
    ''' fields, and the same selection of them, that the calculation adds into the billed amount.
    ''' </summary>
    Public Function Make医療_利用者請求書_明細行リスト() As List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
        Dim oリスト As New List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
        Dim m保険請求リスト As List(Of cデータ_医療_保険請求) = m一利用者の中の開始日別_医療データ_リスト(0)
        If m保険請求リスト Is Nothing Then m保険請求リスト = New List(Of cデータ_医療_保険請求)

        Dim 見出し行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
        With 見出し行
            .明細または合計 = en.利用者請求書_行区分.明細行
            .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
            .サービス名称 = ""
        End With
        oリスト.Add(見出し行)

        見出し行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
        With 見出し行
            .明細または合計 = en.利用者請求書_行区分.明細行
            .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_ヘッダ
            .サービス名称 = "■医療保険サービス（訪問看護）"
            ' The copay share (10 less the benefit rate in tenths) is shown only when every statement has the same one.
            Dim 給付割合リスト As List(Of Integer) = m保険請求リスト.Select(Function(r) r.給付割合).Distinct.ToList
            If 1 = 給付割合リスト.Count AndAlso 0 < 給付割合リスト(0) AndAlso 給付割合リスト(0) <= 10 Then
                .サービス名称 &= "　(利用者負担割合：" & (10 - 給付割合リスト(0)).ToString() & "割)"
            End If
        End With
        oリスト.Add(見出し行)

        見出し行 = New cデータ_請求_利用者請求書.c請求_1行分_データ
        見出し行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.見出し_医療訪問看護サービス
        oリスト.Add(見出し行)

        For Each m保険請求 As cデータ_医療_保険請求 In m保険請求リスト
            oリスト.AddRange(make医療_明細行(m保険請求))
            oリスト.Add(make医療_合計行(m保険請求))
        Next
        Return oリスト
    End Function

    ''' <summary>
    ''' One line per fee item of the statement: an Int32 field named "..._合計" or "..._金額" with an amount (the fields the
    ''' calculation totals). The item name is the field name without that ending; the count and price are its "_日数" (or
    ''' "_時間") and "_単価" fields when it has them. The management fee is split into its first day and the later days.
    ''' </summary>
    Private Function make医療_明細行(ByVal i保険請求 As cデータ_医療_保険請求) As List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
        Dim oリスト As New List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
        Dim t As Type = GetType(cデータ_医療_保険請求)

        For Each f As System.Reflection.FieldInfo In cデータ_医療_保険請求.MyPublicFields
            If f.FieldType IsNot GetType(Integer) Then Continue For
            If Len(f.Name) <= Len("_公費金額１") Then Continue For
            Dim 項目名 As String
            If f.Name.EndsWith("_合計") Then
                項目名 = f.Name.Substring(0, f.Name.Length - Len("_合計"))
            ElseIf f.Name.EndsWith("_金額") Then
                項目名 = f.Name.Substring(0, f.Name.Length - Len("_金額"))
            Else
                Continue For
            End If
            Dim 金額 As Integer = CInt(f.GetValue(i保険請求))
            If 0 = 金額 Then Continue For

            If "管理療養費" = 項目名 Then
                oリスト.AddRange(make医療_明細行_管理療養費(i保険請求, 金額))
                Continue For
            End If

            Dim 単価 As Integer = get整数フィールド(t, i保険請求, 項目名 & "_単価")
            Dim 日数 As Integer? = get整数フィールド_有無(t, i保険請求, 項目名 & "_日数")
            If Not 日数.HasValue Then 日数 = get整数フィールド_有無(t, i保険請求, 項目名 & "_時間")

            Dim o行 As cデータ_請求_利用者請求書.c請求_1行分_データ = new医療_明細行(i保険請求, 項目名, 金額)
            With o行
                If 日数.HasValue AndAlso 0 < 日数.Value Then
                    .回数 = 日数.Value
                    .単位数単価 = 単価
                Else
                    ' A monthly item ("_金額") has no count: it prints its amount alone.
                    .回数 = 1
                    .単位数単価 = 金額
                    .Is回数を印刷しない = True
                End If
            End With
            oリスト.Add(o行)
        Next
        Return oリスト
    End Function

    ''' <summary>The management fee: the first day at its own price, the later days at theirs (the rest of the amount).</summary>
    Private Function make医療_明細行_管理療養費(ByVal i保険請求 As cデータ_医療_保険請求, ByVal i金額 As Integer) As List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
        Dim oリスト As New List(Of cデータ_請求_利用者請求書.c請求_1行分_データ)
        With i保険請求
            Dim 初日金額 As Integer = If(0 < .管理療養費初日_単価 AndAlso .管理療養費初日_単価 <= i金額, .管理療養費初日_単価, 0)
            If 0 < 初日金額 Then
                Dim o初日 As cデータ_請求_利用者請求書.c請求_1行分_データ = new医療_明細行(i保険請求, "管理療養費初日", 初日金額)
                o初日.回数 = 1
                o初日.単位数単価 = 初日金額
                o初日.is医療_管理療養費_初日 = True
                oリスト.Add(o初日)
            End If
            Dim 残り As Integer = i金額 - 初日金額
            If 0 < 残り Then
                Dim o以降 As cデータ_請求_利用者請求書.c請求_1行分_データ = new医療_明細行(i保険請求, If(0 < 初日金額, "管理療養費２日以降", "管理療養費"), 残り)
                If 0 < .管理療養費２日以降_日数 Then
                    o以降.回数 = .管理療養費２日以降_日数
                    o以降.単位数単価 = .管理療養費２日以降_単価
                Else
                    o以降.回数 = 1
                    o以降.単位数単価 = 残り
                    o以降.Is回数を印刷しない = True
                End If
                oリスト.Add(o以降)
            End If
        End With
        Return oリスト
    End Function

    ''' <summary>
    ''' A detail line of one fee item. Its insurance share is the item amount at the statement's benefit rate (in tenths);
    ''' what the user pays is carried only by the total line, which the bill rounds once.
    ''' </summary>
    Private Function new医療_明細行(ByVal i保険請求 As cデータ_医療_保険請求, ByVal i項目名 As String, ByVal i金額 As Integer) As cデータ_請求_利用者請求書.c請求_1行分_データ
        Dim o行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
        With o行
            .見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス
            .明細または合計 = en.利用者請求書_行区分.明細行
            .サービス名称 = i項目名
            .補足情報 = ""
            .保険外サービス用_課金単位 = FCLib.en.保険外サービス_課金単位.日
            .医療_請求額 = i金額
            .保険請求額 = Fix(i金額 * i保険請求.給付割合 / 10)
            set医療_保険情報(o行, i保険請求)
        End With
        Return o行
    End Function

    ''' <summary>The total line of one statement, from the bill amounts Calc医療_請求計算_利用者請求書など stored on it.</summary>
    Private Function make医療_合計行(ByVal i保険請求 As cデータ_医療_保険請求) As cデータ_請求_利用者請求書.c請求_1行分_データ
        Dim o行 As New cデータ_請求_利用者請求書.c請求_1行分_データ
        With i保険請求
            Dim 利用者負担額 As Integer = ._利用者請求書用_利用者負担額
            o行.見出し明細情報区分 = en.利用者請求書_見出し明細情報区分.明細_医療訪問看護サービス
            o行.明細または合計 = en.利用者請求書_行区分.合計行
            ' The bill's subtotal lines replace "合計" in this name with their own amount name.
            o行.サービス名称 = "医療訪問看護サービス 合計"
            o行.補足情報 = ""
            o行.回数 = .実日数_保険
            o行.医療_請求額 = ._利用者請求書用_請求金額
            o行.保険請求額 = ._利用者請求書用_保険請求金額
            o行.医療_公費請求額 = ._利用者請求書用_公費請求金額
            o行.医療_公費本人負担額 = ._利用者請求書用_公費本人負担額_計算後
            o行.医療_負担額減額 = ._利用者請求書用_負担額減額_計算後
            o行.医療_減額方法 = ._利用者請求書用_負担額減額方法
            o行.医療_減額単位 = ._利用者請求書用_負担額減額単位
            o行.医療_減額割合 = CStr(._利用者請求書用_負担額減額割合)
            o行.利用者負担額 = 利用者負担額
            o行.利用者負担額_保険対象分 = 利用者負担額
            o行.医療_利用者負担額_保険対象分 = 利用者負担額
            o行.医療_利用者請求額_公費本人負担加算前 = 利用者負担額 - ._利用者請求書用_公費本人負担額_計算後
            o行.医療_公費有無確認用_公費給付率１ = .給付率_公費１
            o行.医療_公費有無確認用_公費請求額１ = .請求金額_公費１
            o行.医療_公費有無確認用_公費給付率２ = .給付率_公費２
            o行.医療_公費有無確認用_公費請求額２ = .請求金額_公費２
            set医療_保険情報(o行, i保険請求)
        End With
        Return o行
    End Function

    ''' <summary>The insurer, card and public-expense numbers and the copay rate (10 less the benefit rate in tenths).</summary>
    Private Sub set医療_保険情報(ByVal o行 As cデータ_請求_利用者請求書.c請求_1行分_データ, ByVal i保険請求 As cデータ_医療_保険請求)
        With i保険請求
            o行.医療_保険者番号 = If(.保険者番号, "")
            o行.医療_記号_番号 = If(.記号_番号, "")
            o行.医療_保険種類 = If(.保険種類, "")
            o行.医療_公費負担者番号 = If(.公費負担者番号 Is Nothing, "", If(.公費負担者番号(0), ""))
            o行.医療_公費受給者番号 = If(.公費負担医療の受給者番号 Is Nothing, "", If(.公費負担医療の受給者番号(0), ""))
            o行.医療_利用者負担率 = If(0 < .給付割合, 10 - .給付割合, 0)
        End With
    End Sub

    Private Shared Function get整数フィールド(ByVal t As Type, ByVal o As Object, ByVal i名前 As String) As Integer
        Dim v As Integer? = get整数フィールド_有無(t, o, i名前)
        Return If(v.HasValue, v.Value, 0)
    End Function

    ''' <summary>The value of a public Int32 field of that name, or Nothing when there is none.</summary>
    Private Shared Function get整数フィールド_有無(ByVal t As Type, ByVal o As Object, ByVal i名前 As String) As Integer?
        Dim f As System.Reflection.FieldInfo = t.GetField(i名前)
        If f Is Nothing OrElse f.FieldType IsNot GetType(Integer) Then Return Nothing
        Return CInt(f.GetValue(o))
    End Function

    ''' <summary>
    ''' The day of the billing month on which the medical insurance card in force changes (another card, or a card starting
    ''' or ending within the month), for marking it on the plan screen; 0 when the same card (or none) holds all month.
    ''' Read from 保険証情報, which InitLoad fills per day. A month with several changes gives the first.
    ''' </summary>
    Public ReadOnly Property _医療保険切替日 As Integer
        Get
            If Me.請求年月_月末 = New Date Then Return 0
            Dim 月末日 As Integer = fc.d日付関係.日付D_Int(Me.請求年月_月末)
            For i日付 As Integer = 2 To Math.Min(月末日, UBound(保険証情報))
                If get保険証キー(保険証情報(i日付)) <> get保険証キー(保険証情報(i日付 - 1)) Then Return i日付
            Next
            Return 0
        End Get
    End Property

    Private Shared Function get保険証キー(ByVal i保険証 As cデータ_利用者_医療保険_被保) As String
        If i保険証 Is Nothing OrElse "" = If(i保険証.記号_番号, "") Then Return ""
        Return If(i保険証.保険者番号, "") & "|" & i保険証.記号_番号 & "|" & If(i保険証.枝番, "")
    End Function

End Class
