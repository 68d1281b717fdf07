''' <summary>The program's list grid (header colour, fixed column width and row height, footer row colour): the same grid as MyDataGridViewADL一覧.</summary>
Public Class MyDataGridView
    Inherits MyDataGridViewADL一覧
End Class
