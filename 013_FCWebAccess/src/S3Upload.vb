' Builds S3 clients that authenticate through a Cognito identity pool and uses them to finish
' multipart uploads and to prune the oldest backup object under a per-customer prefix in one fixed
' bucket. Each operation gets a new client from createS3Clienet, so the endpoint settings are read
' again on every call. The shared constructor switches S3 signing to Signature Version 4 before
' any client exists.
Imports System.Net
Imports System.Threading
Imports System.IO
Imports Amazon
Imports Amazon.Runtime
Imports Amazon.CognitoIdentity
Imports Amazon.S3
Imports Amazon.S3.Model

Partial Public Class S3Upload

	Public Const targetBucketName As String = "example-backup-bucket"

	Shared Sub New()
		AWSConfigsS3.UseSignatureVersion4 = True
	End Sub

	Public Function createS3Clienet() As AmazonS3Client
		Dim credentials = New CognitoAWSCredentials(
		 "ap-northeast-1:YOUR-IDENTITY-POOL-ID",
		  Amazon.RegionEndpoint.APNortheast1)

		Dim s3config = New AmazonS3Config()
		With s3config
			.ServiceURL = "https://s3.amazonaws.com"
			.RegionEndpoint = Amazon.RegionEndpoint.APNortheast1
		End With
		' The setting S3ServiceURL (with S3ForcePathStyle) points the client at another S3 endpoint.
		If My.Settings.S3ServiceURL <> "" Then
			' Setting AuthenticationRegion keeps requests signed for the configured region once
			' ServiceURL no longer names an AWS regional endpoint.
			s3config.AuthenticationRegion = s3config.RegionEndpoint.SystemName
			s3config.ServiceURL = My.Settings.S3ServiceURL
			s3config.ForcePathStyle = My.Settings.S3ForcePathStyle
		End If

		Return New AmazonS3Client(credentials, s3config)
	End Function

	Private Sub completeMultipartUpload(destFilePrefix As String, objInitiateResponse As InitiateMultipartUploadResponse, objS3 As AmazonS3Client, uploadPartNum As Integer)
		Dim completeRequest As New CompleteMultipartUploadRequest() With {.BucketName = targetBucketName, .Key = destFilePrefix, .UploadId = objInitiateResponse.UploadId}
		' The part ETags are read back from the server with ListParts, so the caller does not have
		' to pass the per-part upload responses in.
		completeRequest.AddPartETags(objS3.ListParts(New ListPartsRequest() With {.BucketName = targetBucketName, .Key = destFilePrefix, .UploadId = objInitiateResponse.UploadId}).Parts)
		objS3.CompleteMultipartUpload(completeRequest)
	End Sub

	''' <summary>
	''' s3上の一番古いファイルを削除する
	''' </summary>
	Public Function deleteOldestFileOnS3(cloudcode As String) As String
		Dim request As DeleteObjectRequest
		Dim oldestObj As S3Object
		Try

			Dim client = createS3Clienet()

			Dim listReq As New Amazon.S3.Model.ListObjectsRequest()
			With listReq
				.BucketName = targetBucketName
				' Prefix plus the "/" delimiter limit the listing to keys directly under
				' cloudcode/, and keys ending in "/" are then dropped as folder markers.
				.Prefix = cloudcode & "/"
				.Delimiter = "/"
			End With

			Dim objList As List(Of S3Object) = client.ListObjects(listReq).S3Objects

			Dim objects = objList.Where(Function(obj)
											Return obj.Key.Last <> "/"
										End Function)

			' At least three objects are kept. With five objects the oldest by LastModified is
			' deleted and four remain. With three or fewer, nothing is deleted and the count is
			' returned.
			If objects.Count <= 3 Then
				Return $"サーバー上のファイル数：{objects.Count}"
			End If

			oldestObj = objects.OrderBy(Function(obj) obj.LastModified).FirstOrDefault

			request = New DeleteObjectRequest()
			With request
				.BucketName = targetBucketName
				.Key = oldestObj.Key
			End With

			Dim response As DeleteObjectResponse = client.DeleteObject(request)

			' S3 answers a successful delete with 204 No Content, and any other status is returned
			' as its name.
			If response.HttpStatusCode = HttpStatusCode.NoContent Then
				Return "サーバー上の最も古いファイルを削除：OK"
			Else
				Return response.HttpStatusCode.ToString
			End If

		Catch asex As AmazonS3Exception
			' Only AmazonS3Exception is turned into a message string; other exceptions reach the
			' caller.
			Return asex.ErrorCode & "-" & asex.Message & "-" & asex.InnerException?.ToString

		End Try

	End Function

End Class
