' Stores backup files in an S3 bucket under a per-office key prefix and keeps the number of stored
' backups bounded. UploadAsync starts a multipart upload, sends the file in 5 MiB parts in order,
' collects each part's response and completes the upload with their ETags. On any failure it
' aborts the upload and rethrows. DeleteOldDataAsync lists the same office prefix and, when the
' count of .sql objects exceeds MaxBackupCount, deletes only the single oldest one, so each call
' removes at most one file. Both methods report their progress through the given IProgress.
Imports System.IO
Imports Amazon.CognitoIdentity
Imports Amazon.S3
Imports Amazon.S3.Model
Imports FCLib
Imports System.Web

Partial Public Class S3Upload

    ''' <summary>
    ''' S3にファイルをアップロードする
    ''' </summary>
    ''' <param name="filePath">アップロードするファイルのパス</param>
    ''' <param name="JigyoshoNumber">アップロードする事業所の番号</param>
    ''' <param name="progress">進捗通知先</param>
    ''' <param name="cancelToken">非同期処理キャンセルトークン</param>
    ''' <returns>アップロード完了を通知するタスク</returns>
    Public Async Function UploadAsync(filePath As String,
                                      jigyoshoNumber As String,
                                      progress As IProgress(Of S3UploadProgressInfo),
                                      Optional cancelToken As Threading.CancellationToken = Nothing) As Task

        Dim fileBytes As Long = New FileInfo(filePath).Length

        Dim keyName As String = jigyoshoNumber & "/" & Path.GetFileName(filePath)
        ' The office number is put before the file name in the key, so the object lands in that
        ' office's folder, the same prefix DeleteOldDataAsync lists.
        Dim destination As String = AzuketeBucketName

        Dim s3Client = CreateS3Clienet()
        Dim uploadId As InitiateMultipartUploadResponse
        Dim objectResponses As New List(Of UploadPartResponse)

        Dim initiateRequest As New InitiateMultipartUploadRequest
        With initiateRequest
            .BucketName = destination
            .Key = keyName
        End With
        ' This call is outside the Try, so if initiating fails there is no upload ID and no abort
        ' is attempted.
        uploadId = Await s3Client.InitiateMultipartUploadAsync(initiateRequest, cancelToken).ConfigureAwait(False)

        Dim totalBytes As Long = New FileInfo(filePath).Length
        ' The part size is 5 × 2^20 = 5,242,880 bytes. For a 12 MiB file (12,582,912 bytes), parts
        ' start at 0, 5,242,880 and 10,485,760, and the third part carries the remaining 2 MiB.
        Dim filePartSize As Long = 5 * CLng(Math.Pow(2, 20))

        progress.Report(New S3UploadProgressInfo() With {.Message = "アップロード開始", .MaximumBytes = fileBytes, .ProcessedBytes = 0})

        Dim res As CompleteMultipartUploadResponse

        Try
            Dim bytePosition As Long = 0
            Dim partNumber As Integer = 1

            ' A zero-byte file still passes through the loop once, so completion is requested
            ' with one empty part.
            While bytePosition < totalBytes OrElse partNumber = 1
                Dim uploadPartRequest As New UploadPartRequest
                With uploadPartRequest
                    .BucketName = destination
                    .Key = keyName
                    .UploadId = uploadId.UploadId
                    .PartNumber = partNumber
                    .PartSize = filePartSize
                    .FilePosition = bytePosition
                    .FilePath = filePath
                End With

                objectResponses.Add(Await s3Client.UploadPartAsync(uploadPartRequest, cancelToken).ConfigureAwait(False))

                ' The position advances by a full part even after the last, shorter part, so it
                ' can run past the file length. That overshoot is what ends the loop.
                bytePosition = bytePosition + filePartSize
                partNumber = partNumber + 1

                ' Math.Min caps the reported count at the file size. For the 12 MiB example, the
                ' last report shows 12,582,912 rather than 15,728,640.
                progress.Report(New S3UploadProgressInfo() With {.Message = "アップロード中", .MaximumBytes = fileBytes, .ProcessedBytes = Math.Min(bytePosition, fileBytes)})
            End While

            Dim completeRequest As New CompleteMultipartUploadRequest
            With completeRequest
                .BucketName = destination
                .Key = keyName
                .UploadId = uploadId.UploadId
            End With
            ' The completion request is built from the part numbers and ETags in the collected
            ' responses, which were added in upload order.
            completeRequest.AddPartETags(objectResponses)

            res = Await s3Client.CompleteMultipartUploadAsync(completeRequest, cancelToken).ConfigureAwait(False)
        Catch exception As Exception
            Dim abortMpuRequest As New AbortMultipartUploadRequest
            With abortMpuRequest
                .BucketName = destination
                .Key = keyName
                .UploadId = uploadId.UploadId
            End With
            ' Aborting releases the parts already stored under this upload ID. The exception is
            ' then reported and rethrown unchanged by the bare Throw.
            s3Client.AbortMultipartUpload(abortMpuRequest)

            progress.Report(New S3UploadProgressInfo() With {.Message = $"例外発生: {exception.Message}"})

            Throw
        End Try

        ' A completion that returns without an exception but not with 200 OK is turned into an
        ' HttpException that carries the status code.
        If Not res.HttpStatusCode = Net.HttpStatusCode.OK Then
            Throw New HttpException(CInt(res.HttpStatusCode),
                                    "アップロード処理でHTTPエラーが発生しました。")
        End If

        progress.Report(New S3UploadProgressInfo() With {.Message = res.HttpStatusCode.ToString(), .MaximumBytes = fileBytes, .ProcessedBytes = Math.Min(fileBytes, fileBytes)})

    End Function

    ''' <summary>
    ''' サーバー上の古いバックアップデータを削除する
    ''' </summary>
    ''' <param name="JigyoshoNumber">対象事業所の番号</param>
    ''' <param name="progress">進捗通知先</param>
    Public Async Function DeleteOldDataAsync(jigyoshoNumber As String, progress As IProgress(Of S3UploadProgressInfo)) As Task
        progress.Report(New S3UploadProgressInfo() With {.Message = "古いバックアップファイルを削除します。"})

        'サーバー上のファイル一覧を取得
        Dim client As IAmazonS3 = CreateS3Clienet()
        Dim objectRequest As New ListObjectsRequest
        With objectRequest
            .BucketName = AzuketeBucketName
            .Prefix = jigyoshoNumber & "/"  '事業所のディレクトリが対象
            ' With "/" as the delimiter, only objects directly under the office prefix are
            ' returned. Keys in deeper subfolders are not counted.
            .Delimiter = "/"
        End With
        ' Only this single listing response is read, and no continuation is requested.
        Dim S3Objects = client.ListObjects(objectRequest).S3Objects

        'ファイル一覧から、削除対象数以下なら処理を終了
        Dim targetObjects As IEnumerable(Of S3Object) =
            S3Objects.Where(Function(x) (x.Key.EndsWith(".sql")))

        ' Only keys ending in ".sql" are counted. When the count is equal to or below the limit,
        ' nothing is deleted and the counts are reported.
        If targetObjects.Count() <= MaxBackupCount Then
            progress.Report(New S3UploadProgressInfo() With {.Message = String.Format("サーバー上のバックアップファイル数は制限内です。（{0} 個 / {1} 個）", targetObjects.Count(), MaxBackupCount)})
            Exit Function
        End If

        'ファイル一覧の中で、最も古いファイルを削除
        Dim lastModifiedOldFile As S3Object =
            targetObjects.OrderBy(Function(x) (x.LastModified)).FirstOrDefault()

        Dim deleteRequest As New DeleteObjectRequest
        With deleteRequest
            .BucketName = AzuketeBucketName
            .Key = lastModifiedOldFile.Key
        End With

        Dim res As DeleteObjectResponse = Await client.DeleteObjectAsync(deleteRequest).ConfigureAwait(False)

        ' Both 200 and 204 count as success, since S3 answers a delete with either status.
        If res.HttpStatusCode <> Net.HttpStatusCode.OK AndAlso res.HttpStatusCode <> Net.HttpStatusCode.NoContent Then
            Throw New HttpException(CInt(res.HttpStatusCode),
                                    "削除処理でHTTPエラーが発生しました。")
        End If

        progress.Report(New S3UploadProgressInfo() With {.Message = "サーバー上の最も古いファイルを削除しました。"})

    End Function

End Class
