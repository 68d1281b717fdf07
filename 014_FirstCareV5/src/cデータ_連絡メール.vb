Imports FCLib

''' <summary>
''' One staff mail (連絡メール) as received by one staff member, T_日常業務_簡易メール情報: sender,
''' title, content (stored encoded), the group it was sent to, when it was sent and read, and the
''' colour the receiver marked it with.
''' </summary>
Public Class cデータ_連絡メール
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_日常業務_簡易メール情報"

    Public グループ名 As String
    Public 受信者ID As String
    Public 送信者ID As String
    Public 送信者名 As String
    Public 送信日時 As Date
    Public タイトル As String
    Public 内容 As String
    Public 既読日時 As Date
    Public 表示色 As String

    ''' <summary>The receiver's name (the staff member of 受信者ID).</summary>
    Public ReadOnly Property 受信者名 As String
        Get
            Return mCashManager.Get職員情報(受信者ID).氏名
        End Get
    End Property

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
End Class
