' Holds the state of one weekly-plan entry dialog: the billing user info, the incoming weekly
' schedule row kept as the template, and a list of rows that starts with that same row object. The
' dialog later adds rows cloned from the template and removes rows from the list.
Option Strict Off
Option Explicit On
Public Class c吹き出し_データ_計画書_共通
    Inherits cデータ_基本

    Private mスケジュールデータ As List(Of c週間DB_計画書)
    Public mOrg週間スケジュール As c週間DB_計画書

    Private m請求_利用者情報 As c請求_利用者情報

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    Public Property スケジュールデータ() As List(Of c週間DB_計画書)
        Get
            Return Me.mスケジュールデータ
        End Get
        Set(value As List(Of c週間DB_計画書))
            Me.mスケジュールデータ = value
        End Set
    End Property
    ReadOnly Property 請求_利用者情報() As c請求_利用者情報
        Get
            Return Me.m請求_利用者情報
        End Get
    End Property

    ''' <summary>
    ''' Puts the passed row into the new list and also stores it as the template, so list item 0 and
    ''' the template start as the same object.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByRef i請求_利用者情報 As c請求_利用者情報, ByRef iスケジュールデータ As c週間DB_計画書)
        MyBase.New(itemList, "")
        mスケジュールデータ = New List(Of c週間DB_計画書)
        スケジュールデータ.Add(iスケジュールデータ)
        mOrg週間スケジュール = iスケジュールデータ
        m請求_利用者情報 = i請求_利用者情報
    End Sub


End Class
