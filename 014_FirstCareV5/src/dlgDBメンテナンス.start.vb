Partial Public Class dlgDBメンテナンス

    ''' <summary>The login dialog's database, listed first and chosen again when the dialog opens once more.</summary>
    Public ログイン_データベース名 As String = ""

    ''' <summary>The kind of SQL statement fDB_MakeSQL文 builds from the chosen table and conditions.</summary>
    Private Enum enSQL文_タイプ
        Select文
        SelectCount文
        SelectMax文
        SelectMin文
        Delete文
        Update文
    End Enum

    ''' <summary>The form's and the grids' sizes at the first Resize (Form_Resize keeps the margin).</summary>
    Private mStartWidth As Integer
    Private mStartViewWidth As Integer
    Private mStartHeight As Integer
    Private mStartViewHieght As Integer

    ''' <summary>The dummy one-row query has been shown (tblComboClick, once per dialog).</summary>
    Private mIs最初のダミーView初期化済み As Boolean
    Private dummyBitmap As Bitmap

    ''' <summary>The DB column a search-condition row stands for (its first cell).</summary>
    Private Function f_convertDBカラム名(cellValue As Object) As String
        If cellValue Is Nothing OrElse IsDBNull(cellValue) Then Return ""
        Return CStr(cellValue)
    End Function

End Class
