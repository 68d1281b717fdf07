' Brings JSON serialization and three other classes' shared and nested members into scope
' unqualified.
Imports System.Runtime.Serialization.Json
Imports FirstCareV5.f実績記録_詳細
Imports FirstCareV5.f実績管理_サービス提供_加減算設定
Imports FirstCareV5.f実績管理_個人別

Public Class f実績管理_サービス提供_V6_加減算設定


End Class
