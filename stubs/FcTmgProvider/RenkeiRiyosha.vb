' Stand-in FcTmgProvider (see TmgHttp.vb): the client (利用者) link calls, each one JSON POST to the link service.
Imports FcTmgProvider.RenkeiModels
Imports FcTmgModel.DataModel.TMSModel.V1000000.Renkei
Imports https.apis.RenkeiRiyoshaRegister

Namespace FcTmgProvider

    ''' <summary>
    ''' Searches, registers and bundles clients at the link service. The Csu* calls never throw: a call that fails
    ''' on the way answers response_code "NG" with the reason in response_message. The older lget_* calls answer
    ''' Nothing when the call fails.
    ''' </summary>
    Public Class RenkeiRiyosha

        Private Const PathSearch As String = "riyosha/search"
        Private Const PathRegist As String = "riyosha/regist"
        Private Const PathBundle As String = "riyosha/bundle"
        Private Const PathListGet As String = "riyosha/list/get"
        Private Const PathListRegister As String = "riyosha/list/register"

        ''' <summary>Clients of the facility matching the given values; an empty value sets no condition.</summary>
        Public Async Function CsuSearch(shisetsu_cd As String, sei_kana As String, mei_kana As String, birthday As String,
                                        gender As String, zipCode As String) As Task(Of CsuSearch_Response)
            Dim req As New CsuSearch_Request With {
                .shisetsu_cd = shisetsu_cd, .sei_kana = sei_kana, .mei_kana = mei_kana,
                .seinen_gappi = birthday, .seibetsu_cd = gender, .zip = zipCode}
            Try
                Return Await TmgHttp.PostJsonAsync(Of CsuSearch_Response)(PathSearch, req).ConfigureAwait(False)
            Catch ex As Exception
                Dim r As New CsuSearch_Response
                r.SetFailure(ex)
                Return r
            End Try
        End Function

        ''' <summary>Registers a new client of the facility; the answer holds its id.</summary>
        Public Async Function CsuRegist(shisetsu_cd As String, sei As String, sei_kana As String, mei As String, mei_kana As String,
                                        birthday As String, gender As String, zipCode As String, pref As String, city As String,
                                        address1 As String, address2 As String, tel As String, mobile As String, fax As String,
                                        email As String) As Task(Of CsuRegist_Response)
            Dim req As New CsuRegist_Request With {
                .shisetsu_cd = shisetsu_cd,
                .shimei = New ShimeiModel With {.sei = sei, .sei_kana = sei_kana, .mei = mei, .mei_kana = mei_kana},
                .seinen_gappi = birthday, .seibetsu_cd = gender,
                .renrakusaki = New RenrakusakiModel With {
                    .zip = zipCode, .jusho_1 = pref, .jusho_2 = city, .jusho_sonota_1 = address1, .jusho_sonota_2 = address2,
                    .tel = tel, .mobile = mobile, .fax = fax, .email = email}}
            Try
                Return Await TmgHttp.PostJsonAsync(Of CsuRegist_Response)(PathRegist, req).ConfigureAwait(False)
            Catch ex As Exception
                Dim r As New CsuRegist_Response
                r.SetFailure(ex)
                Return r
            End Try
        End Function

        ''' <summary>Bundles (名寄せ) the service's client tmRiyoshaId with the program's client key fcRiyoshaId.</summary>
        Public Async Function CsuBundle(shisetsu_cd As String, tmRiyoshaId As String, fcRiyoshaId As String) As Task(Of CsuBundle_Response)
            Dim req As New CsuBundle_Request With {.shisetsu_cd = shisetsu_cd, .tm_riyosha_id = tmRiyoshaId, .fc_riyosha_id = fcRiyoshaId}
            Try
                Return Await TmgHttp.PostJsonAsync(Of CsuBundle_Response)(PathBundle, req).ConfigureAwait(False)
            Catch ex As Exception
                Dim r As New CsuBundle_Response
                r.SetFailure(ex)
                Return r
            End Try
        End Function

        ''' <summary>Older list search by name, birthday as typed, sex code ("" none, 1, 2) and zip without hyphen;
        ''' Nothing when the call fails.</summary>
        Public Async Function lget_利用者一覧_検索(name_l As String, name_f As String, birthday As String, sex_cd As String,
                                                 zip As String) As Task(Of OutRange_Get)
            Dim req As New CsuRegister_Param With {
                .name_l = name_l, .name_f = name_f, .birthday = birthday, .sex_cd = sex_cd, .zip = zip}
            Try
                Return Await TmgHttp.PostJsonAsync(Of OutRange_Get)(PathListGet, req).ConfigureAwait(False)
            Catch ex As Exception
                Trace.WriteLine("FcTmgProvider: " & PathListGet & ": " & TmgHttp.Describe(ex))
                Return Nothing
            End Try
        End Function

        ''' <summary>Older registration of a new client; Nothing when the call fails.</summary>
        Public Async Function lget_利用者一覧_新規追加(param As CsuRegister_Param) As Task(Of OutRange_Register)
            Try
                Return Await TmgHttp.PostJsonAsync(Of OutRange_Register)(PathListRegister, param).ConfigureAwait(False)
            Catch ex As Exception
                Trace.WriteLine("FcTmgProvider: " & PathListRegister & ": " & TmgHttp.Describe(ex))
                Return Nothing
            End Try
        End Function

    End Class

End Namespace
