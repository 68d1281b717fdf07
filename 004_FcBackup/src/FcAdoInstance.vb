' Builds FcAdoInstance either bare, leaving m_p as Nothing, or holding a caller's dictionary of
' existing connection parameters in m_p.
Partial Class FcAdoInstance
    Inherits FCLib.db.DAO

    Private m_p As Dictionary(Of String, Object)
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="p">既存の接続パラメータを持つ</param>
    Public Sub New(p As Dictionary(Of String, Object))
        MyBase.New()
        m_p = p
    End Sub
End Class
