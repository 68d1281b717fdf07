''' <summary>減算指定のパターン（名前を 対象_XX_減算指定 の値として使う）。</summary>
Public Enum enum減算指定_パターン
    なし = 0
    定員超過 = 1
    職員欠員 = 2
End Enum
