' The parent service-type codes the 保険外サービス (居住) screen offers and checks, written from that screen's uses: constants rather than an Enum, since the screen stores and compares them as text (Convert.ToString) and pads them with Format(..., "00").
Public NotInheritable Class en_サービス種類_親
    ''' <summary>訪問看護 (介護保険 code 13): its office decides whether "03:医療保険" is offered.</summary>
    Public Const サービス種類_訪問看護 As Integer = 13
    ''' <summary>保険外サービス: the own office's 種類99 entry (自己_PK_事業所_99, _SS key "99").</summary>
    Public Const サービス種類_保険外サービス As Integer = 99
    ''' <summary>
    ''' 高齢者住宅: no file fixes this code; a one-digit value is chosen because the screen pads it to
    ''' two digits for display ("01.高齢者住宅"), as en.E_サービス種類.高齢者住宅.
    ''' </summary>
    Public Const サービス種類_高齢者住宅 As Integer = 1

    Private Sub New()
    End Sub
End Class
