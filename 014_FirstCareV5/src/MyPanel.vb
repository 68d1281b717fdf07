''' <summary>
''' A scrolling panel. With _IsマウスクリックによるAutoScroll不可 a control clicked (focused) inside it
''' does not scroll the panel to bring that control into view: the panel stays where the user put it.
''' </summary>
Public Class MyPanel
    Inherits System.Windows.Forms.Panel

    Public Property _IsマウスクリックによるAutoScroll不可 As Boolean

    Protected Overrides Function ScrollToControl(ByVal activeControl As Control) As Point
        If _IsマウスクリックによるAutoScroll不可 Then Return Me.DisplayRectangle.Location
        Return MyBase.ScrollToControl(activeControl)
    End Function

End Class
