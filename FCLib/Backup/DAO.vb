' FCLib's: the data-access base class that 004 (FcBackup) derives FcAdoInstance from.
Namespace db
    ''' <summary>
    ''' データアクセスの基底クラス
    ''' </summary>
    Public Class DAO
        Public Sub New()
        End Sub
    End Class
End Namespace
