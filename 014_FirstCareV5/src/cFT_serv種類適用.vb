' Written from its caller (mRun_Welnolio.f_Get医療訪問看護_事業所情報 picks the own office of medical visiting nursing by these service numbers) and the program's service numbers (13 訪問看護, 31 居宅療養管理指導, 03 medical-insurance visiting nursing).
''' <summary>
''' The service numbers under which the own office of visiting nursing is looked up in the licensed
''' own-office list (mCashManager.認証適用後のサービス種類別自社FK_事業所List, indexed by service number).
''' </summary>
Public Class cFT_serv種類適用
    ''' <summary>Visiting nursing under care insurance.</summary>
    Public Const c訪問看護 As Integer = 13
    ''' <summary>Visiting nursing under medical insurance, as the electronic claims take it (service 03).</summary>
    Public Const cあはれる電子請求用_訪問看護 As Integer = 3
    ''' <summary>Home medical management guidance, the fallback office.</summary>
    Public Const c居宅療養管理指導 As Integer = 31
End Class
