' Stand-in FcTmgProvider (see TmgHttp.vb): the staff (職員) link call, one JSON POST to the link service.
Imports FcTmgProvider.RenkeiModels

Namespace FcTmgProvider

    ''' <summary>Reads the facility's staff from the link service.</summary>
    Public Class RenkeiStaff

        Private Const PathStaffInfo As String = "staff/info"

        ''' <summary>The staff of the facility (cloud code) with their codes at the cloud id. Never throws: a call
        ''' that fails on the way answers response_code "NG" with the reason in response_message.</summary>
        Public Async Function GetStaffInfo(cloudCode As String, cloudId As String) As Task(Of GetStaffInfo_Response)
            Dim req As New GetStaffInfo_Request With {.cloud_code = cloudCode, .cloud_id = cloudId}
            Try
                Return Await TmgHttp.PostJsonAsync(Of GetStaffInfo_Response)(PathStaffInfo, req).ConfigureAwait(False)
            Catch ex As Exception
                Dim r As New GetStaffInfo_Response
                r.SetFailure(ex)
                Return r
            End Try
        End Function

    End Class

End Namespace
