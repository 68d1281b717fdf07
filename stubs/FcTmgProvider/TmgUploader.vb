' Stand-in FcTmgProvider (see TmgHttp.vb): upload of the claim (VALDERIA) CSV files to the link service, as one
' JSON POST holding each file's bytes in base64 with its office and months.
Imports Newtonsoft.Json

Namespace FcTmgProvider

    ''' <summary>One claim file to upload: its path, office number and name, the review (審査) month and the
    ''' service (提供) months it holds.</summary>
    Public Class TmgUploaderValderiaFileInfo
        Public Property FilePath As String
        Public Property JigyoshoNumber As String
        Public Property JigyoshoName As String
        Public Property ShinsaMonth As Date
        Public Property TeikyoMonths As Date()
    End Class

    ''' <summary>Outcome of an upload.</summary>
    Public Class TmgUploadResult
        Private ReadOnly mMessage As String
        Public ReadOnly Property IsSuccess As Boolean

        Friend Sub New(isSuccess As Boolean, message As String)
            Me.IsSuccess = isSuccess
            mMessage = message
        End Sub

        ''' <summary>The message to show the user.</summary>
        Public Function GetMessage() As String
            Return mMessage
        End Function
    End Class

    ''' <summary>Uploads claim files to the link service.</summary>
    Public Class TmgUploader

        Private Const PathUpload As String = "valderia/upload"

        Private Class UploadFile
            Public Property file_name As String
            Public Property jigyosho_number As String
            Public Property jigyosho_name As String
            Public Property shinsa_month As String
            Public Property teikyo_months As List(Of String)
            Public Property data As String
        End Class

        Private Class Upload_Request
            Public Property files As New List(Of UploadFile)
        End Class

        Private Class Upload_Response
            Inherits RenkeiModels.RenkeiResponseBase
        End Class

        ''' <summary>Sends the files in one request and waits for the answer. Never throws: an unreadable file or a
        ''' failed call is a failed result with the reason as its message.</summary>
        Public Function UploadValderiaFiles(infos As IEnumerable(Of TmgUploaderValderiaFileInfo)) As TmgUploadResult
            Dim req As New Upload_Request
            Try
                For Each i In If(infos, Enumerable.Empty(Of TmgUploaderValderiaFileInfo)())
                    req.files.Add(New UploadFile With {
                        .file_name = IO.Path.GetFileName(i.FilePath),
                        .jigyosho_number = i.JigyoshoNumber,
                        .jigyosho_name = i.JigyoshoName,
                        .shinsa_month = i.ShinsaMonth.ToString("yyyy/MM"),
                        .teikyo_months = If(i.TeikyoMonths, New Date() {}).Select(Function(m) m.ToString("yyyy/MM")).ToList(),
                        .data = Convert.ToBase64String(IO.File.ReadAllBytes(i.FilePath))})
                Next
            Catch ex As Exception
                Return New TmgUploadResult(False, "アップロードするファイルを読み込めませんでした。" & vbCrLf & TmgHttp.Describe(ex))
            End Try
            If req.files.Count = 0 Then Return New TmgUploadResult(False, "アップロードするファイルがありません。")

            Try
                Dim r = TmgHttp.RunSync(Function() TmgHttp.PostJsonAsync(Of Upload_Response)(PathUpload, req))
                If r.response_code = "NG" Then
                    Return New TmgUploadResult(False, "アップロードに失敗しました。" & vbCrLf & r.response_message)
                End If
                Dim msg = req.files.Count & "件のファイルをアップロードしました。"
                If Not String.IsNullOrEmpty(r.response_message) Then msg &= vbCrLf & r.response_message
                Return New TmgUploadResult(True, msg)
            Catch ex As Exception
                Return New TmgUploadResult(False, "アップロードに失敗しました。" & vbCrLf & TmgHttp.Describe(ex))
            End Try
        End Function

    End Class

End Namespace
