Imports System.Net
Imports System.Threading
Imports System.IO
Imports Amazon
Imports Amazon.Runtime
Imports Amazon.CognitoIdentity
Imports Amazon.S3
Imports Amazon.S3.Model

Public Class S3Upload

	Public Const targetBucketName As String = "example-backup-bucket"

	Shared Sub New()
		' Runs once before the first use of this class and makes all S3 clients sign with
		' Signature Version 4.
		AWSConfigsS3.UseSignatureVersion4 = True
	End Sub

	Public Function createS3Clienet() As AmazonS3Client
		' Credentials come from a Cognito identity pool, so no access keys are stored here.
		Dim credentials = New CognitoAWSCredentials(
		 "ap-northeast-1:YOUR-IDENTITY-POOL-ID",
		  Amazon.RegionEndpoint.APNortheast1)

		Dim s3config = New AmazonS3Config()
		With s3config
			.ServiceURL = "s3.amazonaws.com"
			.RegionEndpoint = Amazon.RegionEndpoint.APNortheast1
		End With

		Return New AmazonS3Client(credentials, s3config)
	End Function

	Public Class S3UploadProgressInfo
		Public value As Long
		Public message As String

		Public Sub New(value As Long, message As String)
			Me.value = value
			Me.message = message
		End Sub
	End Class

	Public Async Function putS3MultPartAsync(ByVal filePath As String, cloudcode As String, progress As IProgress(Of S3UploadProgressInfo), ct As CancellationToken) As Task(Of String)

		Dim objS3 = createS3Clienet()
		' The part size is 1024 × 1024 = 1,048,576 bytes.
		Dim LO64 = Long.Parse("1024") * Long.Parse("1024")

		' マルチパート　アップロードの開始
		Dim objInitiate As New InitiateMultipartUploadRequest() With {
		   .BucketName = targetBucketName, .Key = cloudcode & "/" & Path.GetFileName(filePath)
		}
		Dim objInitiateResponse As InitiateMultipartUploadResponse
		objInitiateResponse = objS3.InitiateMultipartUpload(objInitiate)

		' アップロードパートの設定
		Dim uploadPartNum As Integer = 0
		Dim objUpload As New UploadPartRequest() With {
			.BucketName = targetBucketName,
			.Key = cloudcode & "/" & Path.GetFileName(filePath), .UploadId = objInitiateResponse.UploadId, .FilePath = filePath
		}

		Dim lnFileWans As Long
		' A missing file counts as 0 bytes, which gives zero parts, so no part upload or
		' completion happens.
		Dim lnFileSize As Long = If(File.Exists(filePath), New FileInfo(filePath).Length, 0)
		Dim percent As Integer

		'１パート分のデータにて実行
		lnFileWans = lnFileSize \ LO64 + IIf(lnFileSize Mod LO64 = 0, 0, 1)
		For lnFileCount As Integer = 0 To lnFileWans - 1
			If lnFileWans = 0 Then Exit For
			Try
				objUpload.UploadPartNumber = uploadPartNum + 1
				objUpload.PartSize = LO64
				' Part N starts at byte (N − 1) × 1 MiB, e.g. part 3 starts at 2,097,152.
				objUpload.FilePosition = uploadPartNum * LO64

				objS3.UploadPart(objUpload)
				uploadPartNum += 1
				' 処理済みパーセント

				percent = uploadPartNum * 100 \ lnFileWans
				progress?.Report(New S3UploadProgressInfo(percent, ""))

				' Cancellation is checked only after a part finishes, so a part in progress always
				' completes first.
				If ct.IsCancellationRequested Then
					Throw New OperationCanceledException
				End If

			Catch asex As AmazonS3Exception
				' Any failure aborts the multipart upload so the parts sent so far are discarded.
				objS3.AbortMultipartUpload(New AbortMultipartUploadRequest() With {.BucketName = targetBucketName, .Key = objInitiate.Key, .UploadId = objInitiateResponse.UploadId})
				Throw asex
			Catch ex As Exception
				objS3.AbortMultipartUpload(New AbortMultipartUploadRequest() With {.BucketName = targetBucketName, .Key = objInitiate.Key, .UploadId = objInitiateResponse.UploadId})
				Throw ex
			End Try

		Next

		' アップロードの最終処理
		If lnFileWans > 0 Then CompleteMultipartUpload(objInitiate.Key, objInitiateResponse, objS3, uploadPartNum)
		Return ""
	End Function

	Private Sub completeMultipartUpload(destFilePrefix As String, objInitiateResponse As InitiateMultipartUploadResponse, objS3 As AmazonS3Client, uploadPartNum As Integer)
		Dim completeRequest As New CompleteMultipartUploadRequest() With {.BucketName = targetBucketName, .Key = destFilePrefix, .UploadId = objInitiateResponse.UploadId}
		' ETags are taken from ListParts instead of being collected from each part response.
		completeRequest.AddPartETags(objS3.ListParts(New ListPartsRequest() With {.BucketName = targetBucketName, .Key = destFilePrefix, .UploadId = objInitiateResponse.UploadId}))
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
				.Prefix = cloudcode & "/"
				' The delimiter limits the listing to direct children. Keys ending in "/" are then
				' dropped as folder markers.
				.Delimiter = "/"
			End With

			' ListObjects returns at most 1000 keys per call, and only this first page is
			' considered.
			Dim objList As List(Of S3Object) = client.ListObjects(listReq).S3Objects

			Dim objects = objList.Where(Function(obj)
											Return obj.Key.Last <> "/"
										End Function)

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

			' S3 answers a successful delete with 204 No Content. Any other status is returned as
			' its name.
			If response.HttpStatusCode = HttpStatusCode.NoContent Then
				Return "サーバー上の最も古いファイルを削除：OK"
			Else
				Return response.HttpStatusCode.ToString
			End If

		Catch asex As AmazonS3Exception
			' Only S3 errors become a result string. Other exceptions propagate to the caller.
			Return asex.ErrorCode & "-" & asex.Message & "-" & asex.InnerException?.ToString

		End Try

	End Function

End Class
