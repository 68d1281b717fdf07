' Written from its one use (the 居住 schedule's charge summary leaves 給食 out) and the charge lists: the meal items of the reduced-tax screen are read with [対象_サービス種類] = '5', and 高齢者住宅 is 1 as in en.E_サービス種類.
''' <summary>
''' The 対象_サービス種類 of a non-insurance charge (cデータ_登録_有料サービスBase), as stored (a number in text).
''' Only the values some file fixes are named.
''' </summary>
Public Enum E_サービス等の種類
    高齢者住宅 = 1
    給食 = 5
End Enum
