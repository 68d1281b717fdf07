' Loads the detail rows of a functional training record from the database into a typed list,
' ordered by display sequence number and filtered by user key and/or parent record key. The
' parameterized constructor sets the filter properties before calling MakeList, which reads them.
' Calling MakeList again adds rows to the existing items. Once loaded, an entry can be replaced by
' matching display sequence number, or the list re-sorted by that number.
Imports FCLib
Public Class Listデータ_機能訓練記録02_詳細
    Inherits List(Of cデータ_機能訓練記録02_詳細)

#Region "コンストラクタ"
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal FK_利用者 As String, FK_機能訓練記録_基本 As Int32, Optional ByVal adoObj As cAdo = Nothing)
        Me._pFK_利用者 = FK_利用者
        Me._pFK_機能訓練記録_基本 = FK_機能訓練記録_基本
        If adoObj Is Nothing Then adoObj = fc.AdoObj_Seq
        Me.MakeList(adoObj)
    End Sub
#End Region

#Region "システム関数"

    ''' <summary>
    ''' An empty or Nothing user key, or a parent key of zero or less, adds no condition; with
    ''' neither, the filter stays empty. Example: user A'B and parent 5 give [FK_利用者] = 'A''B' And
    ''' [FK_機能訓練記録_基本] = '5'.
    ''' </summary>
    Public Sub MakeList(ByVal adoObj As cAdo)
        '■以下の引数が定義されている場合にはそれに該当する抽出条件を追加
        Dim lstWhere As New List(Of String)

        '　指定がある場合のみ条件に追加する
        If "" <> Me._pFK_利用者 Then _
            lstWhere.Add(String.Format("[FK_利用者] = '{0}'", Me._pFK_利用者.Replace("'", "''")))
        '　指定がある場合のみ条件に追加する
        If 0 < Me._pFK_機能訓練記録_基本 Then _
            lstWhere.Add(String.Format("[FK_機能訓練記録_基本] = '{0}'", Me._pFK_機能訓練記録_基本))
        '　必要に応じて順次追加して下さい。

        Dim strWhere As String = ""
        '■検索条件を連結してWhere句にする
        For Each Str As String In lstWhere
            '　条件がある場合はAndでつなげる
            If "" <> strWhere Then strWhere &= " And "
            strWhere &= Str
        Next

        For Each ado As cAdo In New SelectAll(cデータ_機能訓練記録02_詳細._TBL名, strWhere, "[表示SEQ番号] Asc", adoObj)
            Dim cls As New cデータ_機能訓練記録02_詳細(ado)
            Me.Add(cls)
        Next
    End Sub

#End Region

#Region "メンバー変数"
    Property _pFK_利用者 As String
    Property _p対象年月日 As DateTime
    Property _pFK_機能訓練記録_基本 As Int32

#End Region

#Region "データ参照・更新"

    ''' <summary>
    ''' 指定された表示SEQ番号のデータに置き換える
    ''' </summary>
    ''' <param name="i詳細_データ"></param>
    ''' <returns></returns>
    Public Function f_Exchange詳細_データBy表示SEQ番号(ByVal i詳細_データ As cデータ_機能訓練記録02_詳細) As Boolean
        Dim For1 As New cFor(Of cデータ_機能訓練記録02_詳細)(Me, cFor(Of cデータ_機能訓練記録02_詳細).en処理順.先頭から)
        For Each cls As cデータ_機能訓練記録02_詳細 In For1
            If cls.表示SEQ番号 = i詳細_データ.表示SEQ番号 Then
                ' Only the first entry with a matching number is replaced, at the index reported
                ' by the iterator; later duplicates keep their values.
                Me(For1._pInt処理中Index) = i詳細_データ
                Return True
            End If
        Next
        ' No entry matched, so the list is left unchanged.
        Return False
    End Function

    Public Sub s_SortBy表示SEQ番号()
        Call Me.Sort(New compare記録_詳細())
    End Sub

    Private Class compare記録_詳細
        Implements IComparer(Of cデータ_機能訓練記録02_詳細)

        ''' <summary>
        ''' Nothing sorts before any element. Equal numbers return 0, and because List.Sort is
        ''' unstable, such entries may swap places.
        ''' </summary>
        Public Function Compare(ByVal x As cデータ_機能訓練記録02_詳細, ByVal y As cデータ_機能訓練記録02_詳細) As Integer Implements System.Collections.Generic.IComparer(Of cデータ_機能訓練記録02_詳細).Compare
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0 '両方がnullなら等しい
            ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                Return 1 'yがnullならxが大きい
            ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                Return -1 'xがnullならyが大きい
            Else
                If x.表示SEQ番号 > y.表示SEQ番号 Then
                    Return 1
                ElseIf x.表示SEQ番号 < y.表示SEQ番号 Then
                    Return -1
                Else
                    Return 0
                End If
            End If
        End Function
    End Class

#End Region

End Class
