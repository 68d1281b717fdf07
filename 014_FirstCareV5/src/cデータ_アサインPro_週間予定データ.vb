''' <summary>
''' Holds one weekly schedule record on top of cデータ_アサインPro_基本 and adds no behavior. Every field is
''' a public String, including dates, weekday and codes, and is stored as given. The one exception
''' is FK_サテライト, a nullable Integer, so a missing satellite link stays Nothing instead of becoming
''' zero.
''' </summary>
Public Class cデータ_アサインPro_週間予定データ
    Inherits cデータ_アサインPro_基本

    Public 対象年月 As String
    Public FK_サービス事業所 As String
    Public FK_利用者 As String
    Public サービス開始日時 As String
    Public サービス終了日時 As String
    Public 対象_曜日 As String
    Public 資格者区分 As String
    Public 対象_サービス種類 As String
    Public 対象_サービスコード As String
    Public 対象_サービスコード名称 As String
    Public 保険外単独専用_サービス種類 As String
    Public 対象_個別項目01 As String
    Public 対象_個別項目02 As String
    Public 対象_個別項目03 As String
    Public 対象_個別項目04 As String
    Public 対象_個別項目05 As String
    Public 対象_個別項目06 As String
    Public 対象_個別項目07 As String
    Public 対象_個別項目08 As String
    Public 対象_個別項目09 As String
    Public 対象_個別項目10 As String
    Public 対象_個別項目11 As String
    Public 対象_個別項目12 As String
    Public 対象_個別項目13 As String
    Public 対象_個別項目14 As String
    Public 対象_個別項目15 As String
    Public 対象_個別項目16 As String
    Public 対象_個別項目17 As String
    Public 対象_個別項目18 As String
    Public 対象_個別項目19 As String
    Public 対象_個別項目20 As String
    Public FK_サテライト As Integer?
End Class
