''' <summary>
''' A schedule row (weekly or monthly) as the 初回加算 check reads it: service type, office, and the
''' 初回加算 setting of 訪問介護/訪問看護 or of a given service number.
''' </summary>
Public Interface I介護スケジュール_初回加算
    ReadOnly Property I初回加算用_対象_サービス種類 As String
    ReadOnly Property I初回加算用_FK_サービス事業所 As String
    ReadOnly Property I初回加算用_訪問介護_初回加算 As String
    ReadOnly Property I初回加算用_訪問看護_初回加算 As String
    Function I初回加算用_get初回加算_値_byサービス番号(ByVal serviceNo As String) As String
End Interface
