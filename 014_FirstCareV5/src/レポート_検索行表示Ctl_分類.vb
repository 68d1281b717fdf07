''' <summary>
''' One classification row (すべて / メモあり / 非表示) of the report search dialog: the care-record
''' search row under the name the report conditions store (名称).
''' </summary>
Public Class レポート_検索行表示Ctl_分類
    Inherits ケア記録_検索_分類行表示Ctl

    Public Sub New(ByVal IsVisible_すべて As Integer,
                   ByVal IsVisible_メモあり As Integer,
                   ByVal IsVislble_非表示 As Integer,
                   Optional ByVal 分類表示 As String = "",
                   Optional ByVal 分類内部 As String = "",
                   Optional ByVal チェック位置 As Integer = 0,
                   Optional コントロール名 As String = "")
        MyBase.New(IsVisible_すべて, IsVisible_メモあり, IsVislble_非表示, 分類表示, 分類内部, チェック位置, コントロール名)
    End Sub

    '内部文字列
    Public Property 名称() As String
        Get
            Return Me.分類
        End Get
        Set(ByVal value As String)
            Me.分類 = value
        End Set
    End Property
End Class
