' Declares a public class that defines no members of its own.
Imports FirstCareV5
Public Class f提供サービス計画書_訪問看護報告書

End Class
