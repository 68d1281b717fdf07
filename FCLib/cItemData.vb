''' <summary>
''' One bound item of a data class: the screen control (and its kind), the DB column named in the
''' control's Tag as "項目名,タイプ,長さ,値" and the data class's field it maps to. The fourth part is a
''' radio button's value, or 反 for a check box whose value is stored inverted.
''' </summary>
Public Class cItemData
    Public 画面_コントロール As Control
    Public 画面_項目タイプ As String = ""
    Public DB_項目名 As String = ""
    Public DB_タイプ As String = ""
    Public DB_長さ As Integer = 0
    Public ラジオボタン値 As String = ""
    Public Is値反転 As Boolean = False
    Public FI_項目 As Reflection.FieldInfo
    ''' <summary>The order of the item in a detail list (its place in the list, from SetDetailソート番号).</summary>
    Public Detailソート番号 As Integer = 0

    ''' <summary>Fills the DB part from a tag "項目名,タイプ,長さ,値".</summary>
    Public Sub SetTag(ByVal tag As String)
        Dim p() As String = If(tag, "").Split(","c)
        DB_項目名 = p(0).Trim()
        DB_タイプ = If(p.Length > 1, p(1).Trim(), "")
        DB_長さ = If(p.Length > 2, Global.FCLib.fc.fc.ToInt(p(2)), 0)
        Dim v As String = If(p.Length > 3, p(3).Trim(), "")
        If v = "反" Then
            Is値反転 = True
        Else
            ラジオボタン値 = v
        End If
    End Sub

    ''' <summary>Adds an item for a control (or, with no control, for a field alone) to the list.</summary>
    Public Shared Sub Add(ByVal list As List(Of cItemData), ByVal ctl As Control, ByVal type As String, ByVal tag As String, ByVal field As Reflection.FieldInfo)
        Dim item As New cItemData With {.画面_コントロール = ctl, .画面_項目タイプ = If(type, ""), .FI_項目 = field}
        item.SetTag(tag)
        list.Add(item)
    End Sub

    ''' <summary>The field's value in the given data object.</summary>
    Public Function GetValue(ByVal data As Object) As Object
        If FI_項目 Is Nothing OrElse data Is Nothing Then Return Nothing
        Return FI_項目.GetValue(data)
    End Function
    Public Sub SetValue(ByVal data As Object, ByVal value As Object)
        If FI_項目 Is Nothing OrElse data Is Nothing Then Exit Sub
        FI_項目.SetValue(data, value)
    End Sub
End Class
