Namespace ProjExt
    ''' <summary>The base of the parts' forms (004's FrmBase).</summary>
    Public Class FormEx
        Inherits Form
    End Class
End Namespace

Namespace db
    ''' <summary>The base of the parts' data-access objects (004's FcAdoInstance).</summary>
    Public Class DAO
    End Class
End Namespace
