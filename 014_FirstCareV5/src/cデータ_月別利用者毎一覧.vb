''' <summary>
''' Holds per-user rows for a monthly list: each 取得データリスト carries one user's display fields, a key
''' fixed at construction, and a list of 個別データ entries, each wrapping a cデータ_居住利用 record with a flag
''' that can change later.
''' </summary>
Public Class cデータ_月別利用者毎一覧

    Public Class 取得データリスト
        Public 氏名カナ As String = ""
        Public 表示用連番 As Integer
        Public 居室情報 As String = ""
        Public 名前 As String = ""


        '----現在は、使用しない項目
        Public 居住利用_家賃 As Integer = 0			'２レコード目のデータ取得用
        Public Is家賃有 As Boolean = False			'　　〃
        Public Is予防Or事業 As Boolean = False		'　　〃
        ''' <summary>
        ''' The key can be set only through the constructor, so it cannot change after the object is
        ''' created.
        ''' </summary>
        Public ReadOnly Property PK_KEY() As String
            Get
                Return mPK_KEY
            End Get
        End Property
        Private mPK_KEY As String				'重複キー

        Public Sub New(ByVal _PK_KEY As String)
            mPK_KEY = _PK_KEY
        End Sub
        ''' <summary>
        ''' Each instance creates its own list, which starts empty.
        ''' </summary>
        Public 個別リスト As New List(Of 個別データ)
    End Class
    Public Class 個別データ
        Public ReadOnly Property Data() As cデータ_居住利用
            Get
                Return mData
            End Get
        End Property
        Private mData As cデータ_居住利用

        ''' <summary>
        ''' Unlike Data, which is fixed by the constructor, this flag can be reassigned after
        ''' creation.
        ''' </summary>
        Public Property Is実績あり() As Boolean
            Get
                Return mIs実績あり
            End Get
            Set(ByVal value As Boolean)
                mIs実績あり = value
            End Set
        End Property
        Private mIs実績あり As Boolean

        Public Sub New(ByVal _Data As cデータ_居住利用, ByVal _Is実績あり As Boolean)
            mData = _Data
            mIs実績あり = _Is実績あり
        End Sub
    End Class
End Class
