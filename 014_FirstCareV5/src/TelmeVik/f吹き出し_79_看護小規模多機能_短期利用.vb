' Declares a public class with no members, fields or methods of its own.
Imports FirstCareV5
Public Class f吹き出し_79_看護小規模多機能_短期利用

End Class
