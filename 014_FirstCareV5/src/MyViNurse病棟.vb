' The ward panel of the ViNurse server registration form f登録_ViNurseサーバ病棟, in its plainest form: written from that form's designer, the only code that names it (its place, size and IsUpdate); the screen that fills it is written nowhere yet.
Public Class MyViNurse病棟
    Inherits System.Windows.Forms.UserControl

    ''' <summary>True once the wards shown were changed and not yet saved.</summary>
    <System.ComponentModel.DefaultValue(False)>
    Public Property IsUpdate As Boolean

End Class
