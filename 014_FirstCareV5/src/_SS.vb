' Keeps values of any type in a dictionary keyed by short strings. Every read, write and removal
' first cuts the key to its first two characters, and when the constructor flag is on, it rejects
' "00", "0" and empty keys with a message box. Integer keys are zero-padded and passed to the
' String indexer. The GetList methods copy entries into new lists, optionally ordered by key, and
' filter them by key group and, for cCashJigyosyo.cサービス種類別_事業所情報 values, by a non-empty PK_事業所.
' The Has methods test the same key groups with an optional predicate.
Imports System.Collections.ObjectModel

Public Class _SS(Of T)
    ''' <summary>
    ''' This is the only store; no method reassigns it, and ToCopy and Clear empty it in place.
    ''' </summary>
    Dim dicSS As New Dictionary(Of String, T)
    ''' <summary>
    ''' Read by サービス種類2桁化; it defaults to True, which turns on rejection of "00", "0" and empty
    ''' keys.
    ''' </summary>
    Private isKey値が00のチェックを行う As Boolean

    Public ReadOnly Property AsReadOnly As ReadOnlyDictionary(Of String, T)
        Get
            ' Wraps dicSS rather than copying it, so later changes made through this class show
            ' through the returned view.
            Return New ReadOnlyDictionary(Of String, T)(dicSS)
        End Get
    End Property
    Public Sub New(Optional isKey値が00のチェックを行う As Boolean = True)
        Me.isKey値が00のチェックを行う = isKey値が00のチェックを行う
    End Sub
    ''' <summary>
    ''' サービス種類 00から Set/Get
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <returns></returns>
    Default Public Property [Item](ByVal iサービス種類 As Integer) As T
        Get
            Dim tmp As T

            ' A negative number returns the default of T without touching the dictionary.
            If iサービス種類 < 0 Then Return tmp

            ' Format pads to two digits, so 5 becomes "05"; 0 becomes "00", which the key check
            ' rejects when it is enabled.
            Return Item(Format(iサービス種類, "00"))

        End Get
        Set(value As T)
            Item(Format(iサービス種類, "00")) = value
        End Set
    End Property

    ''' <summary>
    ''' サービス種類 00 ,11,... Set/Get
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <returns></returns>
    Default Public Property [Item](ByVal iサービス種類 As String) As T
        Get
            Dim tmp As T

            iサービス種類 = サービス種類2桁化(iサービス種類)
            ' サービス種類2桁化 returns Nothing for rejected keys, and VB compares Nothing as equal to ""
            ' here, so rejected and empty keys both yield the default of T.
            If "" = iサービス種類 Then Return tmp

            ' Reads of "01" are served from the "11" entry; the setter stores "01" as it is.
            If "01" = iサービス種類 Then iサービス種類 = "11"

            If dicSS.ContainsKey(iサービス種類) Then
                Return dicSS(iサービス種類)
            Else
                Return tmp
            End If
        End Get
        Set(value As T)
            iサービス種類 = サービス種類2桁化(iサービス種類)
            If "" = iサービス種類 Then Exit Property

            ' Removing before Add keeps Add from throwing on an existing key, so a set overwrites.
            If dicSS.ContainsKey(iサービス種類) Then dicSS.Remove(iサービス種類)
            dicSS.Add(iサービス種類, value)
        End Set
    End Property

    ''' <summary>
    ''' サービス種類 00 ,11,... Set (the indexer's Set under the name the callers use)
    ''' </summary>
    Public WriteOnly Property AddItem(ByVal iサービス種類 As String) As T
        Set(value As T)
            Item(iサービス種類) = value
        End Set
    End Property

    Public Function GetList_ALL(Optional isSorted As Boolean = True) As List(Of KeyValuePair(Of String, T))
        Dim rtnList As New List(Of KeyValuePair(Of String, T))

        If dicSS Is Nothing Then Return rtnList
        If isSorted Then
            ' The SortedDictionary copy orders entries by key; the unsorted branch follows dicSS's
            ' own enumeration order.
            For Each kvp In New SortedDictionary(Of String, T)(dicSS)
                Call rtnList.Add(kvp)
            Next
        Else
            For Each kvp In dicSS
                Call rtnList.Add(kvp)
            Next
        End If
        Return rtnList
    End Function
    Public Function GetList_全サービス種類分_居宅支援事業所を含む(Optional isSorted As Boolean = True) As List(Of KeyValuePair(Of String, T))
        Dim rtnList As New List(Of KeyValuePair(Of String, T))

        If dicSS Is Nothing Then Return rtnList
        If isSorted Then
            For Each kvp In New SortedDictionary(Of String, T)(dicSS)
                '２０２３．５．８　永続となった保険者に対して、新しい仕組みで導入された居宅支援事業所が、古い仕組みの対象になる問題の対策
                If TypeOf kvp.Value Is cCashJigyosyo.cサービス種類別_事業所情報 Then
                    If "" <> DirectCast(CObj(kvp.Value), cCashJigyosyo.cサービス種類別_事業所情報).PK_事業所 Then
                        Call rtnList.Add(kvp)
                    End If
                Else
                    Call rtnList.Add(kvp)
                End If
            Next
        Else
            For Each kvp In dicSS
                If TypeOf kvp.Value Is cCashJigyosyo.cサービス種類別_事業所情報 Then
                    If "" <> DirectCast(CObj(kvp.Value), cCashJigyosyo.cサービス種類別_事業所情報).PK_事業所 Then
                        Call rtnList.Add(kvp)
                    End If
                Else
                    Call rtnList.Add(kvp)
                End If
            Next
        End If
        Return rtnList
    End Function

    Public Function GetList_全サービス種類分_居宅支援事業所を含まない(Optional isSorted As Boolean = True) As List(Of KeyValuePair(Of String, T))
        ' Passes True so key "99" stays in; the key-group and PK_事業所 filtering come from the
        ' called method.
        Return GetList_サービス提供分のみ(True, isSorted)

    End Function

    Public Function GetList_サービス提供分のみ(ByVal is保険外サービスを含む As Boolean, Optional isSorted As Boolean = True) As List(Of KeyValuePair(Of String, T))
        Dim rtnList As New List(Of KeyValuePair(Of String, T))

        If dicSS Is Nothing Then Return rtnList
        If isSorted Then
            For Each kvp In New SortedDictionary(Of String, T)(dicSS)
                ' Keys starting "43", "46" or "AF" are always dropped; "99" is dropped only when
                ' is保険外サービスを含む is False.
                If is居宅介護支援関連のサービス種類(kvp.Key) Then Continue For
                If kvp.Key = "99" Then If is保険外サービスを含む = False Then Continue For
                '２０２３．５．８　永続となった保険者に対して、新しい仕組みで導入された居宅支援事業所が、古い仕組みの対象になる問題の対策
                If TypeOf kvp.Value Is cCashJigyosyo.cサービス種類別_事業所情報 Then
                    If "" <> DirectCast(CObj(kvp.Value), cCashJigyosyo.cサービス種類別_事業所情報).PK_事業所 Then
                        Call rtnList.Add(kvp)
                    End If
                Else
                    Call rtnList.Add(kvp)
                End If
            Next
        Else
            For Each kvp In dicSS
                If is居宅介護支援関連のサービス種類(kvp.Key) Then Continue For
                If kvp.Key = "99" Then If is保険外サービスを含む = False Then Continue For

                If TypeOf kvp.Value Is cCashJigyosyo.cサービス種類別_事業所情報 Then
                    If "" <> DirectCast(CObj(kvp.Value), cCashJigyosyo.cサービス種類別_事業所情報).PK_事業所 Then
                        Call rtnList.Add(kvp)
                    End If
                Else
                    Call rtnList.Add(kvp)
                End If
            Next
        End If
        Return rtnList
    End Function

    Public Sub ToCopy(fromValue As Dictionary(Of String, T))
        dicSS.Clear()
        If fromValue Is Nothing Then Exit Sub

        ' Each entry goes through the String indexer, so keys are cut and checked; "123" and "12x"
        ' both land on "12", and the later one wins.
        For Each kvp In fromValue
            Me(kvp.Key) = kvp.Value
        Next
    End Sub
    Public Sub ToCopy(fromValue As _SS(Of T))
        ' Clearing first means a Nothing source leaves this instance empty.
        dicSS.Clear()
        If fromValue Is Nothing Then Exit Sub

        ' GetList_ALL() sorts by default, so entries are copied in key order.
        For Each kvp In fromValue.GetList_ALL()
            Me(kvp.Key) = kvp.Value
        Next
    End Sub

    Public Sub Remove(ByVal iサービス種類 As String)
        ' Normalised as in the indexer; a rejected or absent key is ignored without error.
        iサービス種類 = サービス種類2桁化(iサービス種類)
        If "" = iサービス種類 Then Exit Sub

        If dicSS.ContainsKey(iサービス種類) Then
            dicSS.Remove(iサービス種類)
        End If
    End Sub
    ''' <summary>
    ''' どう使うかというと　あらかじめキャッシュを削除するときに使う
    ''' </summary>
    Public Sub Clear()
        dicSS.Clear()
    End Sub
    ''' <summary>
    ''' 介護サービス事業所情報を格納するもどうか( SS< 介護事業所情報みたいな)
    ''' </summary>
    ''' <returns></returns>
    Public Function Has支援サービス() As Boolean

        ' An always-true predicate reduces the check to whether any key starts with "43", "46" or
        ' "AF".
        Return Has支援サービス(Function(v) True)
    End Function
    ''' <summary>
    ''' 支援サービスを守るためのもの 2023.5.9
    ''' </summary>
    ''' <returns></returns>
    Public Function Has支援サービス(valuePredicate As Predicate(Of T)) As Boolean

        Dim isHas As Boolean
        isHas = dicSS.Any(Function(p) is居宅介護支援関連のサービス種類(p.Key) AndAlso valuePredicate(p.Value))

        Return isHas
    End Function
    ''' <summary>
    ''' 提供サービスを含むもどうか( SS< 介護事業所情報みたいな)
    ''' </summary>
    ''' <returns></returns>
    Public Function Has提供サービス() As Boolean
        Return Has提供サービス(Function(v) True)

    End Function
    Public Function Has提供サービス(valuePredicate As Predicate(Of T)) As Boolean
        Dim isHas As Boolean
        ' A key counts when it is neither "99" nor in the "43"/"46"/"AF" group; "11" qualifies,
        ' "43" and "99" do not.
        isHas = dicSS.Any(Function(p) p.Key <> "99" AndAlso Not is居宅介護支援関連のサービス種類(p.Key) AndAlso valuePredicate(p.Value))

        Return isHas

    End Function

#Region "Private 関数"
    Private Function サービス種類2桁化(ByVal iサービス種類 As String) As String
        ' Mid keeps at most the first two characters, so "1" stays "1" and "123" becomes "12".
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If isKey値が00のチェックを行う Then
            If "00" = iサービス種類 OrElse "0" = iサービス種類 OrElse "" = iサービス種類 Then
                MsgBox("不正な Key値 [" & iサービス種類 & "]")
                ' Returns Nothing after the message box; callers compare the result against "" to
                ' stop.
                Return Nothing
            End If
        End If
        Return iサービス種類
    End Function

    Private Function is居宅介護支援関連のサービス種類(ByVal iサービス種類 As String) As Boolean

        ' Only the first two characters are compared, so longer keys are grouped by their prefix.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Return "43" = iサービス種類 OrElse "46" = iサービス種類 OrElse "AF" = iサービス種類
    End Function
#End Region

End Class
