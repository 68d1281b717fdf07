' Enumerates a list, or a copy of an array, from the front or from the back, and acts as its own
' enumerator. GetEnumerator returns Me, so every For Each over one instance shares a single index.
' A second pass continues from where the last one ended unless s_先頭に戻す is called first, because
' Reset does nothing. _pInt処理中Index exposes the position for callers that need it during the loop.
Option Strict On

''' <summary>
''' Listを使用した、ForとTo相当。
''' </summary>
''' <remarks>
''' 標準提供あり。Stream限定。
''' https://docs.microsoft.com/ja-jp/dotnet/api/system.collections.generic.ienumerator-1?view=netframework-4.6
''' </remarks>
Public Class cFor(Of T)
    Implements IEnumerable(Of T)
    Implements IEnumerator(Of T)

    'Listを使用、ForとTo相当。
    Private objList As List(Of T)
    '処理順、その時のIndex。
    Private m処理順 As en処理順
    ''' <summary>
    ''' Sits one step outside the list before the first MoveNext: -1 going forward, Count going
    ''' backward.
    ''' </summary>
    Private mIndex As Integer

    Public Enum en処理順 As Integer
        先頭から = 0
        最後から = 1
    End Enum

    ''' <summary>
    ''' 処理順で、開始Indexが決まる。
    ''' </summary>
    ''' <param name="iList"></param>
    ''' <param name="i処理順"></param>
    Public Sub New(iList As List(Of T), Optional i処理順 As en処理順 = en処理順.先頭から)
        ' Keeps the caller's list itself, so changes made to it are seen during enumeration.
        objList = iList
        s_先頭に戻す(i処理順)
    End Sub

    ''' <summary>
    ''' 処理順で、開始Indexが決まる。
    ''' </summary>
    ''' <param name="iList"></param>
    ''' <param name="i処理順"></param>
    Public Sub New(iList() As T, Optional i処理順 As en処理順 = en処理順.先頭から)
        ' An array is copied into a new list, and Nothing gives an empty list, so enumerating
        ' yields nothing.
        If iList Is Nothing Then
            objList = New List(Of T)
        Else
            objList = New List(Of T)(iList)
        End If
        s_先頭に戻す(i処理順)
    End Sub

    ''' <summary>
    ''' 処理順で、開始Indexが決まる。
    ''' リストは指定のない場合は、外からset。
    ''' </summary>
    ''' <param name="i処理順"></param>
    Public Sub s_先頭に戻す(Optional ByVal i処理順 As en処理順 = en処理順.先頭から)
        m処理順 = i処理順
        If m処理順 = en処理順.先頭から Then
            ' For example, with 3 items going backward the index starts at 3, and MoveNext yields
            ' 2, 1 and 0, then returns False at -1.
            mIndex = -1
        Else
            If objList IsNot Nothing Then
                mIndex = objList.Count
            End If
        End If
    End Sub

    'Currentは、Public Read Only Property Current() As T
    Public ReadOnly Property _pInt処理中Index As Integer
        Get
            Return mIndex
        End Get
    End Property

    ''' <summary>
    ''' IEnumeratorのCurrent
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property Current As T Implements IEnumerator(Of T).Current
        Get
            ' Valid only after MoveNext has returned True; before that the index is out of range.
            Return objList.Item(mIndex)
        End Get
    End Property

    '' IEnumeratorのNonGenricCurrent
    Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
        Get
            Return Current
        End Get
    End Property

    ''' <summary>
    ''' IEnumeratorのMoveNext
    ''' </summary>
    ''' <returns></returns>
    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
        If objList Is Nothing Then
            Return False
        Else
            '先頭からの処理なら、+1 して Count以下なら、OK。
            '最後からの処理なら、　-1 して 0以上なら、OK。
            If m処理順 = en処理順.先頭から Then
                ' Moves first, then checks bounds, so the first call lands on index 0 and the call
                ' past the end returns False.
                mIndex += 1
                If (mIndex < objList.Count) Then
                    Return True
                End If
            Else
                mIndex -= 1
                If (mIndex >= 0) Then
                    Return True
                End If
            End If
            Return False
        End If
    End Function


    '' IEnumerableのGetEnumerator
    Public Function GetEnumerator() As IEnumerator(Of T) Implements IEnumerable(Of T).GetEnumerator
        ' Returning the same object, not a fresh enumerator, is why position is shared between
        ' loops.
        Return Me
    End Function

    '' IEnumerableのNonGenricGetEnumerator
    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function


    '' IEnumeratorのReset
    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        'メソッドを呼び出すと、クラスの ファイナライザは必要なくなるので、 ガベージ コレクションが実行されないようにします。
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#End Region

End Class
