' Written from its readers (the detail-row dialogs and TableLayoutPanelExtensions register it as an input and listen to _MyChanged).
''' <summary>
''' A row of toggle buttons (check boxes drawn as buttons). Switching any of them raises _MyChanged.
''' </summary>
Public Class MyToggleList
    Inherits System.Windows.Forms.FlowLayoutPanel

    ''' <summary>Raised when a button of the list is switched on or off.</summary>
    Public Event _MyChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>Adds a toggle button with the text and returns it.</summary>
    Public Function AddItem(ByVal text As String) As CheckBox
        Dim b As New CheckBox With {.Appearance = Appearance.Button, .AutoSize = True, .Text = text}
        AddHandler b.CheckedChanged, Sub(s, e) RaiseEvent _MyChanged(Me, e)
        Me.Controls.Add(b)
        Return b
    End Function

End Class
