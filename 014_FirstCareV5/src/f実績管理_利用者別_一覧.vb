' The form class of f実績管理_利用者別_一覧 (its controls are in the designer part).
Public Class f実績管理_利用者別_一覧
End Class
