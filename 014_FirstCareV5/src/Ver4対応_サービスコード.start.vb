Partial Module Ver4対応_サービスコード

    ' fc_._Init creates it at start. c_____.vb declares the same field but is left out (it needs the
    ' service balloons): when it comes in, drop this file.
    Public m国保連マスタ_V4 As 国保連サービスコード

End Module
