Imports FCLib

''' <summary>
''' The data object of the 付帯サービス list screens: the rows are saved through their own data
''' classes, so this one only carries the screen's 更新キー (as cデータ_施設系_空床管理_ダミー does).
''' </summary>
Public Class cデータ_付帯サービス_ダミー
    Inherits cデータ_基本

    ''' <summary>
    ''' Returns the runtime type, so a class derived from this one reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

End Class
