''' <summary>PropIni.計画書_居宅_署名欄: which signature boxes the care plan prints.</summary>
Public Enum PrintTypeOfISyomeiRan As Integer
    交付欄と同意欄 = 0
    交付欄のみ = 1
    同意欄のみ = 2
    印刷しない = 3
End Enum
