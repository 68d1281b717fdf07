''' <summary>
''' Treats two cデータ_基本 records as matching when their 更新キー values are equal, so ArrayDeleter removes
''' records by key.
''' </summary>
Public Class ListToArrayClassデータ_基本
    Implements InterfaceListToArray(Of cデータ_基本)
    Public Function Is削除条件(ByVal TargetData As cデータ_基本, ByVal deletedData As cデータ_基本) As Boolean Implements InterfaceListToArray(Of cデータ_基本).Is削除条件
        If TargetData.更新キー = deletedData.更新キー Then
            Return True
        End If
        Return False
    End Function
End Class
