' c事業所種別: the provider kinds by service-type number, written from its use in the 医療訪問看護 balloon (the own care-management office).
''' <summary>Provider kinds by their service-type number (居宅介護支援 is 43).</summary>
Public Enum c事業所種別
    ケアマネ = 43
End Enum
