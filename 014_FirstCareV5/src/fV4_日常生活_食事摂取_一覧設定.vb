' The form class of fV4_日常生活_食事摂取_一覧設定 (its controls are in the designer part).
Public Class fV4_日常生活_食事摂取_一覧設定
End Class
