' Stand-in FcTmgProvider (see TmgHttp.vb): the JSON messages of the TMS link calls for clients (利用者) and staff
' (職員). Field names are the JSON names; the staff fields are those 014's staff import reads.
Imports Newtonsoft.Json

Namespace FcTmgProvider.RenkeiModels

    ''' <summary>What every link answer carries: "OK" or "NG", and the service's message.</summary>
    Public MustInherit Class RenkeiResponseBase
        Public Property response_code As String
        Public Property response_message As String

        ''' <summary>Fills the answer of a call that did not reach the service, or whose answer could not be read.</summary>
        Friend Sub SetFailure(ex As Exception)
            response_code = "NG"
            response_message = TmgHttp.Describe(ex)
        End Sub
    End Class

    ''' <summary>A person's name parts (kana in full-width).</summary>
    Public Class ShimeiModel
        Public Property sei As String
        Public Property sei_kana As String
        Public Property mei As String
        Public Property mei_kana As String
    End Class

    ''' <summary>Contact data: jusho_1 the prefecture, jusho_2 the city, jusho_sonota_1/2 the rest; zip as 123-4567.</summary>
    Public Class RenrakusakiModel
        Public Property zip As String
        Public Property jusho_1 As String
        Public Property jusho_2 As String
        Public Property jusho_sonota_1 As String
        Public Property jusho_sonota_2 As String
        Public Property tel As String
        Public Property mobile As String
        Public Property fax As String
        Public Property email As String
    End Class

    '----- clients (利用者) -----

    ''' <summary>A client as the service lists it. seinen_gappi is yyyy/MM/dd; seibetsu is 男性 or 女性.</summary>
    Public Class RiyoshaModel
        Public Property tm_riyosha_id As String
        Public Property shimei As New ShimeiModel
        Public Property seinen_gappi As String
        Public Property seibetsu As String
        Public Property renrakusaki As New RenrakusakiModel
    End Class

    ''' <summary>Search request: facility code, kana, birthday (yyyy/MM/dd), sex code, zip; an empty value sets no condition.</summary>
    Public Class CsuSearch_Request
        Public Property shisetsu_cd As String
        Public Property sei_kana As String
        Public Property mei_kana As String
        Public Property seinen_gappi As String
        Public Property seibetsu_cd As String
        Public Property zip As String
    End Class

    Public Class CsuSearch_Response
        Inherits RenkeiResponseBase
        Public Property riyosha_list As List(Of RiyoshaModel)
    End Class

    ''' <summary>Registration request for a new client; seibetsu_cd as in RenkeiCodeConvert.GetSeibetsuCode.</summary>
    Public Class CsuRegist_Request
        Public Property shisetsu_cd As String
        Public Property shimei As New ShimeiModel
        Public Property seinen_gappi As String
        Public Property seibetsu_cd As String
        Public Property renrakusaki As New RenrakusakiModel
    End Class

    ''' <summary>Answer to a registration: the new client's id.</summary>
    Public Class CsuRegist_Response
        Inherits RenkeiResponseBase
        Public Property tm_riyosha_id As String
    End Class

    ''' <summary>Bundles (名寄せ) a service client id with the program's own client key.</summary>
    Public Class CsuBundle_Request
        Public Property shisetsu_cd As String
        Public Property tm_riyosha_id As String
        Public Property fc_riyosha_id As String
    End Class

    Public Class CsuBundle_Response
        Inherits RenkeiResponseBase
    End Class

    '----- staff (職員) -----

    ''' <summary>Staff list request: the facility's cloud code and cloud id.</summary>
    Public Class GetStaffInfo_Request
        Public Property cloud_code As String
        Public Property cloud_id As String
    End Class

    ''' <summary>Staff list answer. status_code "0" is success (status_message otherwise says why).</summary>
    Public Class GetStaffInfo_Response
        Inherits RenkeiResponseBase
        Public Property status_code As String
        Public Property status_message As String
        Public Property staff_list As List(Of GetStaffInfoResultModel)
    End Class

    ''' <summary>One staff member. Dates as yyyy/MM/dd (update_datetime yyyy/MM/dd HH:mm:ss); seibetsu 男性 or 女性.</summary>
    Public Class GetStaffInfoResultModel
        Public Property tm_staff_id As String
        Public Property shimei As New ShimeiModel
        Public Property seinen_gappi As String
        Public Property seibetsu As String
        Public Property saiyonen_gappi As String
        Public Property renrakusaki As New RenrakusakiModel
        Public Property update_datetime As String
        ''' <summary>The member's staff code at each cloud (office) that uses them.</summary>
        Public Property cloud_staff_list As New List(Of CloudStaffModel)
    End Class

    Public Class CloudStaffModel
        Public Property cloud_id As String
        Public Property staff_id As String
    End Class

End Namespace
