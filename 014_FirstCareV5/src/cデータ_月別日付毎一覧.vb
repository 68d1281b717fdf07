''' <summary>
''' Builds a three-level grouping: 日別リスト holds 利用者一覧 entries, each 利用者一覧 holds 利用者別リスト entries, and
''' each 利用者別リスト pairs a list of cデータ_居住利用 with a date and a key string. Entries are filled only
''' through the constructor and the Add methods.
''' </summary>
Public Class cデータ_月別日付毎一覧
    Public Class 利用者別リスト
        Dim m利用者別データ As List(Of cデータ_居住利用)
        Dim m日付 As DateTime
        ReadOnly Property 利用者別データ() As List(Of cデータ_居住利用)
            Get
                利用者別データ = m利用者別データ
            End Get
        End Property
        ReadOnly Property 日付() As DateTime
            Get
                日付 = m日付
            End Get
        End Property
        Dim mPK_KEY As String = ""
        ReadOnly Property PK_KEY() As String
            Get
                PK_KEY = mPK_KEY
            End Get
        End Property
        ''' <summary>
        ''' Keeps the caller's list reference, not a copy, so later changes to that list show here.
        ''' </summary>
        Sub New(ByVal _利用者別データ As List(Of cデータ_居住利用), ByVal _日付 As DateTime, ByVal _PK_KEY As String)
            m利用者別データ = _利用者別データ
            m日付 = _日付
            mPK_KEY = _PK_KEY
        End Sub
    End Class
    Public Class 利用者一覧
        Dim m利用者一覧 As New List(Of 利用者別リスト)
        ''' <summary>
        ''' Returns the internal list itself, so callers can change it without Add.
        ''' </summary>
        ReadOnly Property czg() As List(Of 利用者別リスト)
            Get
                Return m利用者一覧
            End Get
        End Property
        ''' <summary>
        ''' Accepts Nothing and duplicates unchecked.
        ''' </summary>
        Sub Add(ByVal value As 利用者別リスト)
            m利用者一覧.Add(value)

        End Sub


    End Class
    Public Class 日別リスト
        Dim m日別一覧 As New List(Of 利用者一覧)
        ReadOnly Property 日別一覧() As List(Of 利用者一覧)
            Get
                Return m日別一覧
            End Get
        End Property
        Sub Add(ByVal value As 利用者一覧)
            m日別一覧.Add(value)
        End Sub

    End Class

End Class
