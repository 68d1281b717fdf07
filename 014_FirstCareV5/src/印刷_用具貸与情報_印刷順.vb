''' <summary>
''' Sort order for this print: product name, product code, or kind.
''' </summary>
Public Enum 印刷_用具貸与情報_印刷順
    商品名順 = 0
    商品コード順 = 1
    種類順 = 2
End Enum
