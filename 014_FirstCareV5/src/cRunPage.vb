''' <summary>
''' One entry of the back/forward history of RunNew_タブボタン_タブシート: the tab button, tab sheet and
''' page a screen was shown with, so Run.DispatchPage can show it again.
''' </summary>
Public Class cRunPage
    Public ReadOnly MajorNo As en.タブボタン_番号
    Public ReadOnly MinorNo As en.タブシート_番号
    Public ReadOnly PageNo As Integer

    Public Sub New(ByVal iMajorNo As en.タブボタン_番号, ByVal iMinorNo As en.タブシート_番号, ByVal iPageNo As Integer)
        MajorNo = iMajorNo
        MinorNo = iMinorNo
        PageNo = iPageNo
    End Sub
End Class
