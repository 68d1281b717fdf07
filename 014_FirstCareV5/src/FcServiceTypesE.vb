''' <summary>Service types by their 介護保険 service-type number, as the office lookups take them.</summary>
Public Enum FcServiceTypesE
    居宅介護支援 = 43
    介護予防支援 = 46
End Enum
