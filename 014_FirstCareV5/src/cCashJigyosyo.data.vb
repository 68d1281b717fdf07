Imports FCLib

Partial Public Class cCashJigyosyo

    ''' <summary>the service types callers name to ask whether the office serves them</summary>
    Public Enum EnmTantoService
        介護予防支援 = 46
    End Enum

    ''' <summary>whether the office serves the service type (see TantoService)</summary>
    Public Function GetTantoService(ByVal iサービス種類 As Integer) As Boolean
        Return TantoService(iサービス種類)
    End Function
    Public Function GetTantoService(ByVal iサービス種類 As String) As Boolean
        Return TantoService(iサービス種類)
    End Function

    ''' <summary>the 通所介護 施設区分 of a day when it is a 大規模 one (6.大規模型事業所（Ⅰ）, 7.（Ⅱ）), else ""</summary>
    Public ReadOnly Property 詳細_通所介護_大規模事業所(ByVal i対象年月日 As Date) As String
        Get
            Dim s As String = 詳細_通所介護_施設区分(i対象年月日, False)
            Select Case CInt(Fix(Val(StrConv(If(s, ""), VbStrConv.Narrow))))
                Case 6, 7 : Return s
                Case Else : Return ""
            End Select
        End Get
    End Property

End Class
