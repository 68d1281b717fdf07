''' <summary>
''' A print class of the plan screens: DoPrint opens its dialog, Loaded印刷ダイアログ is raised once
''' the dialog is loaded so the screen can preset it.
''' </summary>
Public Interface I印刷_計画書系_基本
    Sub DoPrint()
    Event Loaded印刷ダイアログ(ByVal sender As Object, ByVal e As EventArgs)
End Interface
