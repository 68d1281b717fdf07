''' <summary>
''' The result code of an アサインPro call (cデータ_アサインPro_レスポンス.errorCode): the server's code, or the
''' one SetResponse records (-1 nothing to upload, 4 request failed, 5 I/O, 6 timeout, 7 API path,
''' 8 internal error, 9 not subscribed). No file fixes the server's own numbers for WebApiErr and
''' NoDownloadData; 1 and 2 are chosen here.
''' </summary>
Public Enum resultEnum
    NoUploadData = -1
    OK = 0
    WebApiErr = 1
    NoDownloadData = 2
    ServerConnectErr = 4
    InternalErr = 8
End Enum
