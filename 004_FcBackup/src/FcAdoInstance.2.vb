' Adds to FcAdoInstance a read-only FirstCareVersion that parses "1.000" on every read and so
' always returns version 1.0.
Imports System.Data.SqlClient
Imports FCLib.ProjExt

Partial Class FcAdoInstance
    Inherits FCLib.db.DAO

    ''' <summary>
    ''' FC開始から現在までの大概のバージョン範囲
    ''' </summary>
    Public ReadOnly Property FirstCareVersion() As Version
        Get
            Dim lowerVersion As Version
            Version.TryParse("1.000", lowerVersion)
            Return lowerVersion
        End Get
    End Property

End Class
