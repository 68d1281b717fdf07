''' <summary>
''' Base form giving subclasses a protected Fc_Accessor field, not assigned here.
''' </summary>
Public Class FrmBase
    Inherits FCLib.ProjExt.FormEx

    Protected Accessor As Fc_Accessor
End Class
