Partial Public Class c保険者別単価
	''' <summary>
	''' One insurer row: number, region category and name.
	''' </summary>
	Public 保険者番号 As String
	Public 地域区分 As String
	Public 保険者名 As String

	Private Shared aList As List(Of c保険者別単価)
       ' The table of insurers (number, name, 地域区分) ships with no rows: an insurer it does not hold gets no default 総合事業 unit row.
       Private Shared 保険者単価(,) As String = New String(-1, 2) {}

       Private Shared Sub setList()

           aList = New List(Of c保険者別単価)
           ' UBound without a dimension argument gives the last row index, so each row i is one
           ' insurer with columns 0 number, 1 name, 2 region.
           For i As Integer = 0 To UBound(保険者単価)
               Dim a As New c保険者別単価
               a.保険者番号 = 保険者単価(i, 0)
               a.保険者名 = 保険者単価(i, 1)
               a.地域区分 = 保険者単価(i, 2)
               aList.Add(a)
           Next

       End Sub

       Public Shared Function get保険者単価List(ByVal i保険者番号 As String) As c保険者別単価

           ' The list is built on the first lookup and then shared by every later call.
           If aList Is Nothing Then
               Call setList()
           End If

           Dim kan = From x As c保険者別単価 In aList
                Where x.保険者番号 = i保険者番号

           ' Zero matches and duplicate insurer numbers both return Nothing. The returned copy
           ' carries number and region only; its name stays unset.
           If kan.Count = 1 Then
               Dim a As New c保険者別単価
               a.保険者番号 = kan(0).保険者番号
               a.地域区分 = kan(0).地域区分
               Return a
           Else
               Return Nothing
           End If

       End Function
End Class
