''' <summary>
''' The program's own enums beside FCLib's en.
''' </summary>
Public Module en_Brivaria
    ''' <summary>
    ''' Who a 訪問看護 plan or report copy is printed for; the sheet's 印刷種別 picks the envelope
    ''' block by this number: 0 the office's own copy (none), 1 the user's address, 2 the doctor's,
    ''' 3 the care manager's office.
    ''' </summary>
    Public Enum 訪問看護計画書_印刷種別
        事業所 = 0
        利用者 = 1
        医師 = 2
        ケアマネ = 3
    End Enum
End Module
