''' <summary>The program's list grid (header colour, fixed column width and row height, footer row colour): the same grid as MyDataGridViewADL一覧.</summary>
Public Class MyDataGridView
    Inherits MyDataGridViewADL一覧

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>As the designer creates it: the grid also joins the form's components.</summary>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        Me.New()
        If container IsNot Nothing Then container.Add(Me)
    End Sub
End Class
