Imports FCLib
Imports FirstCareV5

''' <summary>
''' The user cache's row (cCashRiyosya.MakeSqlText and LoadData_Ado) on DataLayerTests' database: every column it
''' reads is in the schema's M_利用者_個人, the sheets' latest numbers and dates (サービス計画書, 基本調査票, ...) among them.
''' </summary>
Partial Public Class DataLayerTests

    ''' <summary>Keeps cAdo's notes of a column the current row lacks.</summary>
    Private Class MissingColumnNotes
        Inherits TraceListener
        Public ReadOnly Notes As New List(Of String)
        Public Overrides Sub Write(message As String)
        End Sub
        Public Overrides Sub WriteLine(message As String)
            If message.StartsWith("cAdo: no value for") Then Notes.Add(message)
        End Sub
    End Class

    <Fact>
    Public Sub UserCache_FindsEveryColumnItReadsInTheUsersRow()
        AddUserWithCard("US000001", "う", "1000000003")
        Dim ado As cAdo = fc.AdoObj_Seq
        ado.GetRs(New cCashRiyosya().MakeSqlText(True, Nothing))
        Dim missing As New MissingColumnNotes
        Debug.Listeners.Add(missing)
        Try
            Call New cCashRiyosya().LoadData_Ado(ado)
        Finally
            Debug.Listeners.Remove(missing)
        End Try
        Assert.Empty(missing.Notes)
    End Sub

End Class
