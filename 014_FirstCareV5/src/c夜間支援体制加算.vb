''' <summary>
''' Holds the default fetched for a type and year-month; has夜間看護体制加算 is True whenever its first
''' character is not "1", including when the value is empty.
''' </summary>
Public Class c夜間支援体制加算
    Public Property デフォルト値 As String
    Public Sub get事業所選択後のデフォルト値(jjV2 As cCashJigyosyo, syurui As Integer, wYYYYMM_Int As Integer)

        Me.デフォルト値 = jjV2.f_Get事象優先_事業所体制_短期GH_夜間支援体制加算(syurui, wYYYYMM_Int)

    End Sub

    Public ReadOnly Property has夜間看護体制加算 As Boolean
        Get
            Dim result As Boolean = False
            If Left(Me.デフォルト値, 1) <> "1" Then
                result = True
            End If

            Return result
        End Get
    End Property
End Class
