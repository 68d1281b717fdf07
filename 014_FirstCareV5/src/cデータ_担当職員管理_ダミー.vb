Imports FCLib

''' <summary>
''' The 担当職員管理 screen saves its assignments itself; this record only gives the screen its
''' update key (as the other list screens' ダミー data classes do).
''' </summary>
Public Class cデータ_担当職員管理_ダミー
    Inherits cデータ_基本

    ''' <summary>
    ''' Returns the runtime type, so a class derived from this one reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

End Class
