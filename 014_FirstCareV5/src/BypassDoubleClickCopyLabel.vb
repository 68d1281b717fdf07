' Written from its caller (TableLayoutPanelExtensions.AddLabel puts one in every bound label cell).
''' <summary>
''' A label whose double-click does not copy its text to the clipboard (what a plain label does):
''' the double-click still raises DoubleClick and MouseDoubleClick for the screens.
''' </summary>
Public Class BypassDoubleClickCopyLabel
    Inherits Label

    Private Const WM_LBUTTONDBLCLK As Integer = &H203

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_LBUTTONDBLCLK Then
            Dim p As Point = PointToClient(Cursor.Position)
            OnDoubleClick(EventArgs.Empty)
            OnMouseDoubleClick(New MouseEventArgs(MouseButtons.Left, 2, p.X, p.Y, 0))
            Return
        End If
        MyBase.WndProc(m)
    End Sub

End Class
