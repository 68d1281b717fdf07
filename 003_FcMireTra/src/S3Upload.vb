' Uploads a backup file to an Amazon S3 bucket and prunes older objects under the same folder
' prefix. Credentials come from a Cognito identity pool. Each public method builds its own client
' through CreateS3Clienet, where the S3ServiceURL setting can redirect the endpoint. Progress goes
' out as S3UploadProgressInfo objects.
Imports Amazon
Imports Amazon.S3
Imports Amazon.S3.Model
Imports System.Threading
Imports System.Threading.Tasks
Imports Amazon.CognitoIdentity

Public Class S3Upload

    Private Shared ReadOnly ServiceUrl As String = "https://s3.amazonaws.com"
    Private Shared ReadOnly IdentityPoolId As String = "YOUR_IDENTITY_POOL_ID"
    ''' <summary>
    ''' Both the credential and the client region are AP Northeast 1.
    ''' </summary>
    Private Shared ReadOnly CredentialRegion As RegionEndpoint = RegionEndpoint.APNortheast1
    Private Shared ReadOnly ConfigRegion As RegionEndpoint = RegionEndpoint.APNortheast1
    Private Shared ReadOnly AzuketeBucketName As String = "miretra-v7-example"
    ''' <summary>
    ''' Number of newest objects kept under one folder prefix; older ones are deleted.
    ''' </summary>
    Private Const MaxBackupCount As Integer = 3

    ''' <summary>
    ''' Runs once before the class is first used, and switches the AWS SDK to Signature Version 4
    ''' for S3 process-wide.
    ''' </summary>
    Shared Sub New()
        'POSTの場合必須
        AWSConfigsS3.UseSignatureVersion4 = True
    End Sub

    ''' <summary>
    ''' A new client and credentials object are built on every call. A non-empty S3ServiceURL
    ''' setting replaces ServiceURL and also applies S3ForcePathStyle.
    ''' </summary>
    Public Overridable Function CreateS3Clienet() As AmazonS3Client
        Dim credentials = New CognitoAWSCredentials(IdentityPoolId, CredentialRegion)

        Dim config = New AmazonS3Config With {
            .ServiceURL = ServiceUrl,
            .RegionEndpoint = ConfigRegion
        }
        ' The setting S3ServiceURL (with S3ForcePathStyle) points the client at another S3 endpoint.
        If My.Settings.S3ServiceURL <> "" Then
            config.ServiceURL = My.Settings.S3ServiceURL
            config.ForcePathStyle = My.Settings.S3ForcePathStyle
        End If

        Return New AmazonS3Client(credentials, config)
    End Function

    Public Overridable Async Function UploadMultipartAsync(filePath As String, s3folder As String, progress As IProgress(Of S3UploadProgressInfo), cancellationToken As Threading.CancellationToken) As Task
        Dim client As AmazonS3Client = CreateS3Clienet()
        Dim fileName = System.IO.Path.GetFileName(filePath)

        ' The whole file is read into memory and uploaded with a single PutObjectAsync call.
        Dim bytes = System.IO.File.ReadAllBytes(filePath)
        Dim stream = New System.IO.MemoryStream(bytes)
        ' "/" divides as Double and the result is rounded when stored as Integer, with halves
        ' going to even. For example, 1536 bytes gives 2 KB and 2560 bytes also gives 2 KB.
        Dim requestSizeByKb As Integer = bytes.Length / 1024


        Dim key As String = String.Format("{0}/{1}", s3folder, fileName)

        Dim putRequest1 = New PutObjectRequest() With {
            .BucketName = AzuketeBucketName,
            .Key = key,
            .InputStream = stream
        }
        putRequest1.StreamTransferProgress =
            Sub(s, e)
                Dim args = New S3UploadProgressInfo() With {
                    .TotalBytes = e.TotalBytes,
                    .ProcessedBytes = e.TransferredBytes,
                    .MaximumKb = requestSizeByKb,
                    .ProcessedKb = CInt(e.TransferredBytes / 1024),
                    .Message = "バックアップファイルをアップロード中"
                }

                If progress IsNot Nothing Then
                    progress.Report(args)
                End If
            End Sub


        Await client.PutObjectAsync(putRequest1, cancellationToken)

    End Function

    Public Overridable Async Function DeleteOldBackupFileAsync(s3folder As String, progress As IProgress(Of S3UploadProgressInfo)) As Task


        Dim client As AmazonS3Client = CreateS3Clienet()
        Dim listRequest = New ListObjectsRequest With {
            .BucketName = AzuketeBucketName,
            .Prefix = s3folder
        }

        Dim response = Await client.ListObjectsAsync(listRequest)

        Dim backupFiles = response.S3Objects.Where(Function(obj) obj.Key.Last() <> "/").
                                                           OrderByDescending(Function(s) s.LastModified).ToArray()


        ' For example, 5 objects ranked newest first keeps indices 0 to 2 and deletes indices 3
        ' and 4.
        If backupFiles.Count <= MaxBackupCount Then

            Return
        End If

        For i As Integer = MaxBackupCount To backupFiles.Count - 1

            If backupFiles.Length - 1 < i Then
                Exit For
            End If

            Dim backupFile = backupFiles(i)

            Dim deleteRequest1 = New DeleteObjectRequest With {
                .BucketName = AzuketeBucketName,
                .Key = backupFile.Key
            }

            ' Deletion reports carry only a message. UploadAsync therefore logs them with 0 KB of
            ' 0 KB.
            Dim args = New S3UploadProgressInfo With {
                .Message = "古いバックアップファイルを削除中。"
            }

            If progress IsNot Nothing Then
                progress.Report(args)
            End If

            Await client.DeleteObjectAsync(deleteRequest1)
        Next

    End Function

End Class
