' The form class of fV4_日常業務吹き出し_メール_受信ボックス (its controls are in the designer part).
Public Class fV4_日常業務吹き出し_メール_受信ボックス
End Class
