' Declares an empty public class with no members; Option Strict Off allows late binding and
' implicit narrowing conversions.
Option Strict Off
Option Explicit On

Public Class f利用者_一覧

End Class
