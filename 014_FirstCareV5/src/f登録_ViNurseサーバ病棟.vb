''' <summary>
''' Form class that declares no members of its own here.
''' </summary>
Public Class f登録_ViNurseサーバ病棟

End Class
