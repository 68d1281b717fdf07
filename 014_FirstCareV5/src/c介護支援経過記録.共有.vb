' The support-progress record screen's shared search condition, which the record data base
' (cデータ_記録系クラス_基本) also sets and reads; the screen itself is c介護支援経過記録.vb.
Partial Public Class c介護支援経過記録
    Public Shared Str支援経過記録DB検索 As String = "(([サービス名称] <> '提供' And [サービス名称] <> '居住') Or [サービス名称] Is Null) "
End Class
