''' <summary>The October 2019 revision's warning about the non-insurance services; the caller writes its four lines.</summary>
Public Class d令和元年度10月改正注意喚起_保険外
    Inherits dメンテナンス通知

    Public ReadOnly lblメッセージ1 As Label
    Public ReadOnly lblメッセージ2 As Label
    Public ReadOnly lblメッセージ3 As Label
    Public ReadOnly lblメッセージ4 As Label

    Public Sub New()
        MyBase.New("令和元年10月改正 注意喚起", False, Nothing)
        lblメッセージ1 = Add行("")
        lblメッセージ2 = Add行("")
        lblメッセージ3 = Add行("")
        lblメッセージ4 = Add行("")
    End Sub

End Class
