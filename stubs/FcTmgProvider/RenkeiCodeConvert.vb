' Stand-in FcTmgProvider (see TmgHttp.vb): codes between the program and the link service: the facility's cloud
' code (asked of the service), the sex code, and the search answer as a grid table.
Imports FcTmgProvider.RenkeiModels

Namespace FcTmgProvider

    Public Class RenkeiCodeConvert

        Private Const PathSystemId As String = "system/id"

        ''' <summary>The facility's cloud code and sub-code at the service; set by Initialize, empty until then
        ''' or when the service could not be asked.</summary>
        Public Property cloudcode As String = String.Empty
        Public Property cloud_subcode As String = String.Empty

        Private Class SystemId_Response
            Inherits RenkeiResponseBase
            Public Property cloud_code As String
            Public Property cloud_subcode As String
        End Class

        ''' <summary>Asks the service for this environment's current system id (cloud code and sub-code). Blocks
        ''' until answered; a failed call or an "NG" answer leaves both empty.</summary>
        Public Sub Initialize()
            cloudcode = String.Empty
            cloud_subcode = String.Empty
            Try
                Dim r = TmgHttp.RunSync(Function() TmgHttp.GetJsonAsync(Of SystemId_Response)(PathSystemId))
                If r.response_code = "NG" Then
                    Trace.WriteLine("FcTmgProvider: " & PathSystemId & ": " & r.response_message)
                    Return
                End If
                cloudcode = If(r.cloud_code, String.Empty)
                cloud_subcode = If(r.cloud_subcode, String.Empty)
            Catch ex As Exception
                Trace.WriteLine("FcTmgProvider: " & PathSystemId & ": " & TmgHttp.Describe(ex))
            End Try
        End Sub

        ''' <summary>Sex code sent to the service, after ISO/IEC 5218: "1" male, "2" female, "0" not known
        ''' (neither chosen), which a search takes as no condition.</summary>
        Public Function GetSeibetsuCode(isMale As Boolean, isFemale As Boolean) As String
            If isMale Then Return "1"
            If isFemale Then Return "2"
            Return "0"
        End Function

        ''' <summary>
        ''' The search answer as a table for the result grid, one row per client. TMID (the service's client id) and
        ''' the name parts are read back by the caller; 氏名 and ﾌﾘｶﾞﾅ are the joined name parts for display (the
        ''' plainest display, as the caller hides the parts).
        ''' </summary>
        Public Function GetConvertDatatable(list As List(Of RiyoshaModel)) As DataTable
            Dim t As New DataTable("利用者")
            For Each c In {"TMID", "氏名", "ﾌﾘｶﾞﾅ", "姓", "姓_ﾌﾘｶﾞﾅ", "名", "名_ﾌﾘｶﾞﾅ", "生年月日", "性別", "郵便番号", "都道府県",
                           "市区町村", "住所その他1", "住所その他2", "電話番号", "携帯番号", "FAX番号", "Email"}
                t.Columns.Add(c, GetType(String))
            Next
            If list Is Nothing Then Return t
            For Each r In list
                If r Is Nothing Then Continue For
                Dim n = If(r.shimei, New ShimeiModel)
                Dim a = If(r.renrakusaki, New RenrakusakiModel)
                t.Rows.Add(r.tm_riyosha_id,
                           JoinName(n.sei, n.mei), JoinName(n.sei_kana, n.mei_kana),
                           n.sei, n.sei_kana, n.mei, n.mei_kana,
                           r.seinen_gappi, r.seibetsu,
                           a.zip, a.jusho_1, a.jusho_2, a.jusho_sonota_1, a.jusho_sonota_2,
                           a.tel, a.mobile, a.fax, a.email)
            Next
            Return t
        End Function

        Private Shared Function JoinName(sei As String, mei As String) As String
            If String.IsNullOrEmpty(sei) Then Return If(mei, String.Empty)
            If String.IsNullOrEmpty(mei) Then Return sei
            Return sei & "　" & mei
        End Function

    End Class

End Namespace
