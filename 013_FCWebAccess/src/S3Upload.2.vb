' Uploads one local file to S3 as a multipart upload and returns a status text to the caller.
' putS3MultPartAsync starts the upload, sends the file in 5 MiB parts read straight from disk,
' then completes it with the collected part ETags. Progress goes out as S3UploadProgressInfo
' values holding kilobytes sent and a message. Any failure after the start aborts the upload and
' comes back as an exception text, not as an exception.
Option Strict On

Imports Amazon
Imports Amazon.S3
Imports Amazon.S3.Model
Imports Amazon.S3.Transfer
Imports Amazon.Runtime

Imports System
Imports System.IO
Imports System.Collections.Generic
Imports FCLib.fc.server
Imports ICSharpCode.SharpZipLib.Core


Partial Public Class S3Upload

    Const keyaccess As String = ""
    Const keysecurit As String = ""

    Const bucket As String = ""          '全Webssで共通のバケット名にする


    ''' <summary>
    ''' Returns the completion status name, "OK" for HTTP 200, or "Exception occurred: ..." on
    ''' failure; an error in the initiate call is thrown before the Try and reaches the caller as an
    ''' exception.
    ''' </summary>
    Public Async Function putS3MultPartAsync(filepath As String, s3filepath As String, progress As IProgress(Of S3UploadProgressInfo), cancelToken As Threading.CancellationToken) As Task(Of String)
        ' The object sits in the folder s3filepath of the bucket, for example key "C01-1234/<file name>" in
        ' "example-backup-bucket" (the SDK takes no folder in the bucket name).
        Dim fileName As String = s3filepath & "/" & Path.GetFileName(filepath)
        Dim bucketName As String = targetBucketName
        Dim s3Client As AmazonS3Client = createS3Clienet()
        Dim uploadResponses As New List(Of UploadPartResponse)()

        'List To track the responses 
        'Step 1: Initiate upload
        Dim initiateRequest = New InitiateMultipartUploadRequest With {
            .BucketName = bucketName,
            .Key = fileName
        }
        ' The UploadId returned here ties together every part, the completion and the abort.
        Dim initResponse = Await s3Client.InitiateMultipartUploadAsync(initiateRequest, cancelToken).ConfigureAwait(False)

        Dim contentLength As Long = New FileInfo(filepath).Length
        ' 5 × 2^20 = 5,242,880 bytes per part.
        Dim partSize As Long = 5 * CType((Math.Pow(2, 20)), Long) ' Part size is 5 MB.

        progress.Report(New S3Upload.S3UploadProgressInfo(0, "アップロード開始"))

        Try
            'Step 2: Upload parts
            Dim filePosition As Long = 0
            Dim partNumber As Integer = 1

            ' A zero-byte file still goes up as one empty part, since completion needs a part.
            Do While filePosition < contentLength OrElse partNumber = 1

                ' The SDK reads PartSize bytes from FilePosition, so the last part is shorter; a
                ' 12,582,912-byte file goes as three parts, the third being 2,097,152 bytes.
                Dim uploadRequest = New UploadPartRequest With {
                    .BucketName = bucketName,
                    .Key = fileName,
                    .UploadId = initResponse.UploadId,
                    .PartNumber = partNumber,
                    .PartSize = partSize,
                    .FilePosition = filePosition,
                    .FilePath = filepath
                }


                uploadResponses.Add(Await s3Client.UploadPartAsync(uploadRequest, cancelToken).ConfigureAwait(False))
                filePosition += partSize
                partNumber += 1
                ' Because filePosition grows by a whole part, the value reported after the last
                ' part can exceed the file size.
                progress.Report(New S3Upload.S3UploadProgressInfo(cバックアップアップロード状況.BytesToKilobytes(filePosition), "アップロード中"))


            Loop

            ' Step 3: complete.
            Dim completeRequest = New CompleteMultipartUploadRequest With {
                .BucketName = bucketName,
                .Key = fileName,
                .UploadId = initResponse.UploadId
            }

            ' The ETags from every UploadPartResponse, in part order, are needed for S3 to join
            ' the parts.
            completeRequest.AddPartETags(uploadResponses)
            Dim completeResponse As CompleteMultipartUploadResponse = Await s3Client.CompleteMultipartUploadAsync(completeRequest, cancelToken).ConfigureAwait(False)

            progress.Report(New S3Upload.S3UploadProgressInfo(0, completeResponse.HttpStatusCode.ToString()))
            Return completeResponse.HttpStatusCode.ToString()

        Catch ex As Exception

            Dim abortMPURequest = New AbortMultipartUploadRequest With {
                .BucketName = bucketName,
                .Key = fileName,
                .UploadId = initResponse.UploadId
            }
            ' Called synchronously with the same UploadId so the parts already sent are dropped;
            ' cancellation through the token also lands here.
            s3Client.AbortMultipartUpload(abortMPURequest)
            progress.Report(New S3Upload.S3UploadProgressInfo(0, $"Exception occurred: {ex.Message}"))
            Return $"Exception occurred: {ex.Message}"

        End Try

    End Function

    ''' <summary>
    ''' Value sent to IProgress: ProgressStatus is a kilobyte count (0 for start, finish and
    ''' failure) and ProgressMessage is the text to display.
    ''' </summary>
    Public Structure S3UploadProgressInfo
        Public ProgressStatus As Long
        Public ProgressMessage As String

        Public Sub New(status As Long, message As String)
            Me.ProgressStatus = status
            Me.ProgressMessage = message
        End Sub
    End Structure

End Class
