' The form class of fV4_日常業務吹き出し_メール_新規作成 (its controls are in the designer part).
Public Class fV4_日常業務吹き出し_メール_新規作成
End Class
