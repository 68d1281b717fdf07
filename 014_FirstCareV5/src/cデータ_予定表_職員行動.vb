Imports FCLib

''' <summary>
''' A staff member's row of the staff action schedule (職員行動予定表): the day's own entry (the
''' inherited fields) and the entries of the previous and the next day. Content is read through
''' the 行動内容 properties, which hide what the staff member did not publish to the viewer:
''' "非公開" entries and, unless the viewer looks at one of the member's mail groups,
''' "グループ限定" entries. The viewer's own row always shows everything.
''' </summary>
Public Class cデータ_予定表_職員行動
    Inherits cデータ_予定表

    Private m前日_色 As String = ""
    Private m前日_内容 As String = ""
    Private m翌日_色 As String = ""
    Private m翌日_内容 As String = ""
    Public 前日_公開モード As String = ""
    Public 翌日_公開モード As String = ""

    Private m所属グループ As List(Of String)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Property 前日_色(ByVal iグループ名 As String) As String
        Get
            Return m前日_色
        End Get
        Set(value As String)
            m前日_色 = value
        End Set
    End Property

    Public Property 翌日_色(ByVal iグループ名 As String) As String
        Get
            Return m翌日_色
        End Get
        Set(value As String)
            m翌日_色 = value
        End Set
    End Property

    ''' <summary>The previous day's content as the viewer may see it; iグループ名 is the group looked at ("" for all staff).</summary>
    Public Property 前日_行動内容(ByVal iグループ名 As String) As String
        Get
            Return If(Is公開(前日_公開モード, iグループ名), m前日_内容, "")
        End Get
        Set(value As String)
            m前日_内容 = value
        End Set
    End Property

    Public ReadOnly Property 本日_行動内容(ByVal iグループ名 As String) As String
        Get
            Return If(Is公開(公開モード, iグループ名), 内容, "")
        End Get
    End Property

    Public Property 翌日_行動内容(ByVal iグループ名 As String) As String
        Get
            Return If(Is公開(翌日_公開モード, iグループ名), m翌日_内容, "")
        End Get
        Set(value As String)
            m翌日_内容 = value
        End Set
    End Property

    Private Function Is公開(ByVal i公開モード As String, ByVal iグループ名 As String) As Boolean
        If FK_職員コード = PropRes.LoginUserId Then Return True
        If 0 < InStr(i公開モード, "非公開") Then Return False
        If 0 < InStr(i公開モード, "グループ") Then
            If "" = iグループ名 Then Return False
            If m所属グループ Is Nothing Then
                m所属グループ = cデータ_連絡メール_グループ.Get連絡メール_グループ_リスト(Nothing, FK_職員コード).ConvertAll(Function(g) g.グループ名)
            End If
            Return m所属グループ.Contains(iグループ名)
        End If
        Return True
    End Function
End Class
