''' <summary>The service masters of the V2 period (April 2006 – March 2009), before the month-keyed ones.</summary>
Module m_V2ServiceCode
    ''' <summary>
    ''' Name and units of a 6-character service code from 014's oldest master (介護保険マスタ.txt, the one
    ''' the months before October 2018 read); o単位 gets the units as text. "" and 0 when the code is not found.
    ''' </summary>
    Public Sub GetKaigoMasterNameAndTanniSu_V2(ByVal iCode6Keta As String, ByRef oMeisyo As String, ByRef oTanniSu As Integer, ByRef o単位 As String)
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(#4/1/2006#, iCode6Keta, oMeisyo, oTanniSu)
        o単位 = If(oTanniSu = 0, "", CStr(oTanniSu))
    End Sub
End Module
