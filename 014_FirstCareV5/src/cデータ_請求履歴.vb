' One row of the billing history (T_請求管理_請求履歴一覧), written from its caller c画面_利用者請求.make請求履歴 (who was billed for which month, and that the list was printed); the other history writers set their 出力済み flags on the row directly.

Public Class cデータ_請求履歴
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_請求管理_請求履歴一覧"

    Public 該当者数 As Integer
    Public 請求対象年月 As Date
    ''' <summary>"利用者", or the insurer side the bill went to</summary>
    Public 請求先 As String
    ''' <summary>what was output, e.g. "利用者請求書"</summary>
    Public 内容 As String
    Public 事業所番号 As String
    Public 帳票出力済み As Boolean
    Public メモ As String
    ''' <summary>the users billed, one "FK_利用者 氏名" per line (SetToコメント)</summary>
    Public コメント As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' Records the users of the bill in コメント, one "FK_利用者 氏名" per line in the list's order
    ''' (the history list names them from it). The line form is chosen here; no file fixes it.
    ''' </summary>
    Public Sub SetToコメント(ByVal i利用者List() As cデータ_請求手順_利用者別)
        Dim sb As New System.Text.StringBuilder
        If i利用者List IsNot Nothing Then
            For Each r As cデータ_請求手順_利用者別 In i利用者List
                If r Is Nothing Then Continue For
                If sb.Length > 0 Then sb.Append(vbCrLf)
                sb.Append(r.FK_利用者).Append(" ").Append(r.氏名)
            Next
        End If
        コメント = sb.ToString()
    End Sub

End Class
