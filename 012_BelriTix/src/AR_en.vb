''' <summary>
''' Enums of the report layer. 印刷_方向 carries every name its callers use: the landscape names share one
''' value and the portrait names the other, so d印刷プレビュー_base's test against よこ holds for 横 and L alike.
''' </summary>
Public Module AR_en
    Public Enum 印刷_方向
        縦 = 0
        Portrait = 0
        Vertical = 0
        Normal = 0
        横 = 1
        よこ = 1
        ヨコ = 1
        横向き = 1
        L = 1
        LandScape = 1
    End Enum
End Module
