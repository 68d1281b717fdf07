' Written from c医療_月単位情報_入力値Checker, which indents its error lines with cDefine.FULL_SPACE.
Option Strict Off
Option Explicit On

''' <summary>Fixed values shared by the message and print code.</summary>
Public NotInheritable Class cDefine
    ''' <summary>One full-width space (U+3000), used to indent message lines.</summary>
    Public Const FULL_SPACE As String = "　"

    Private Sub New()
    End Sub
End Class
