' Declares a public class that has no fields, properties or methods.
Imports FirstCareV5
Public Class f提供サービス計画書_H27通所介護計画書


End Class
