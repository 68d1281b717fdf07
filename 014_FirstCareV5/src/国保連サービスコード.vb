''' <summary>
''' The 国保連 (national health insurance federation) service-code master: fc_._Init creates the one
''' Ver4対応_サービスコード.m国保連マスタ_V4 at start. Its tables and look-ups are added by the parts that
''' read them (Partial).
''' </summary>
Partial Public Class 国保連サービスコード

End Class
