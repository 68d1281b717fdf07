' Merges reduction rows into a copy of the billing row list, placing each one after the last row
' with the same サービス種類, FK_事業所 and FK_サテライト; reduction rows with no such row are left out.
Option Strict Off
Option Explicit On
Imports FirstCareV5
Public Class c請求_減算型計算
    Public Function insert減算行(i提供票リスト As List(Of c請求_基本), i減算行リスト As List(Of c請求_基本)) As List(Of c請求_基本)
        '後ろから挿入するために反転
        Dim gr比較機能 As New List(Of c請求_基本)
        gr比較機能.AddRange(i提供票リスト.ToList)
        gr比較機能.Reverse()

        Dim tm計算機能 = gr比較機能.Select(Function(item, index) New With _
        {.item = item _
         , .index = index _
         }).ToList()

        Dim ins挿入位置 As New List(Of Integer)
        For Each item In i減算行リスト
            Dim data = tm計算機能 _
              .FirstOrDefault(Function(row) row.item.サービス種類 = item.サービス種類 _
              AndAlso row.item.FK_事業所 = item.FK_事業所 _
              AndAlso row.item.FK_サテライト = item.FK_サテライト _
              )
            If Not data Is Nothing Then
                '反転したリストで一致した行の位置へ挿入する（元の並びではその行の後ろ）
                gr比較機能.Insert(data.index + ins挿入位置.Where(Function(j) j < data.index).Count(), item)
                ins挿入位置.Add(data.index)
            End If
        Next

        gr比較機能.Reverse()
        Return gr比較機能
    End Function
End Class
