' The form class of fV4_日常生活_食事摂取_利用者 (its controls are in the designer part).
Public Class fV4_日常生活_食事摂取_利用者
End Class
