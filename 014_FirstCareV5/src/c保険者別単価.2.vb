Option Strict Off
Option Explicit On

Partial Public Class c保険者別単価

End Class
