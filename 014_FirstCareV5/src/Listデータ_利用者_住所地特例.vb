''' <summary>
''' A list of residence special-case records per user, with lookups of the record valid at a given
''' date. getList_利用者請求用 and get利用者_新しい順 read the shared キャッシュList, so it must be assigned before
''' they are called. The other lookups search this instance.
''' </summary>
Public Class Listデータ_利用者_住所地特例
    Inherits List(Of cデータ_利用者_住所地特例)

    Public Shared キャッシュList As Listデータ_利用者_住所地特例

    Public Function getList_利用者請求用(iFK_利用者 As String, i対象年月 As Date) As Listデータ_利用者_住所地特例

        ' Both the target and each period's bounds are cut to month start, so any overlap within a
        ' month counts: a period of 2023-03-15 to 2023-05-10 matches target 2023-05-20.
        i対象年月 = FCLib.fc.d日付関係.月初(i対象年月)

        Dim ret As New Listデータ_利用者_住所地特例
        ' LINQ sorting is stable, so the second sort decides the order (later end first), and the
        ' start date only breaks ties.
        ret.AddRange(
            キャッシュList.Where(
              Function(p) FCLib.fc.d日付関係.月初(p.適用期間_開始) <= i対象年月 AndAlso
                  i対象年月 <= FCLib.fc.d日付関係.月初(p.適用期間_終了) AndAlso p.FK_利用者 = iFK_利用者).OrderByDescending(Function(p) p.適用期間_開始).OrderByDescending(Function(p) p.適用期間_終了))

        Return ret

    End Function


    ''' <summary>
    ''' 対象年月に有効な住所地特例情報を返します
    ''' </summary>
    ''' <param name="targetNengetsu">対象年月</param>
    Public Function get住所地特例情報_対象日指定(ByVal targetNengetsu As Date, ByVal iFK_利用者 As String) As cデータ_利用者_住所地特例

        Dim ret As cデータ_利用者_住所地特例 = Nothing

        ' Gives the first match in list order, or Nothing. A target time later than an end date
        ' stored at midnight falls outside.
        ret = Me.Where(Function(p) p.適用期間_開始 <= targetNengetsu AndAlso targetNengetsu <= p.適用期間_終了 AndAlso p.FK_利用者 = iFK_利用者).FirstOrDefault

        Return ret

    End Function
    ''' <summary>
    ''' 対象日付に有効な住所地特例情報を返します
    ''' </summary>
    ''' <param name="targetNengetsu">対象日付</param>
    Public Function get住所地特例情報_対象日指定_時刻あり(ByVal targetNengetsu As Date, ByVal iFK_利用者 As String) As cデータ_利用者_住所地特例

        Dim ret As cデータ_利用者_住所地特例 = Nothing

        ' Adding one day covers the whole end day: with an end of 05-10 00:00, a target of 05-10
        ' 15:00 matches.
        ret = Me.Where(Function(p) p.適用期間_開始 <= targetNengetsu AndAlso targetNengetsu < p.適用期間_終了.AddDays(1) AndAlso p.FK_利用者 = iFK_利用者).FirstOrDefault

        Return ret

    End Function

    Public Function is住所地特例適用中(ByVal targetNengetsu As Date, ByVal iFK_利用者 As String) As Boolean

        Dim dat As cデータ_利用者_住所地特例
        dat = get住所地特例情報_対象日指定_時刻あり(targetNengetsu, iFK_利用者)

        If dat Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Function get利用者_新しい順(iFK_利用者 As String) As Listデータ_利用者_住所地特例

        Dim ret As New Listデータ_利用者_住所地特例
        ' Uses the shared cache, not this list. The record with the latest end comes first.
        ret.AddRange(
            キャッシュList.Where(
               Function(p) p.FK_利用者 = iFK_利用者).OrderByDescending(Function(p) p.適用期間_終了))
        Return ret

    End Function

End Class
