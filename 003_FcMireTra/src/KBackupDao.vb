Imports System.Data.SqlClient

''' <summary>A row of K_バックアップ: IsFailure = 1 when the last server backup failed.</summary>
Public Class KBackup
    Public Property IsFailure As Integer
End Class

''' <summary>Reads K_バックアップ of the program's database (014's server backup reads the failure flag from it).</summary>
Friend Class KBackupDao
    Inherits DaoBase

    Public Sub New()
        MyBase.New(New ConnectionFactory(PropIni.MSEE_ServerName, PropIni.MSEE_InstanceName))
    End Sub

    Public Function GetData() As IEnumerable(Of KBackup)
        Dim list As New List(Of KBackup)
        Using con As SqlConnection = ConnectionFactory.Create(PropIni.MSEE_DbName)
            con.Open()
            Using cmd As New SqlCommand("SELECT [バックアップ失敗フラグ] FROM [K_バックアップ]", con)
                Using dr = cmd.ExecuteReader()
                    While dr.Read()
                        list.Add(New KBackup With {.IsFailure = If(dr.IsDBNull(0), 0, CInt(dr(0)))})
                    End While
                End Using
            End Using
        End Using
        Return list
    End Function
End Class
