''' <summary>
''' The offices (M_登録情報_サービス事業者) as the printed forms name them: the name for a service
''' type (種類NN_名称, else 名称), the address, postal code and telephone.
''' </summary>
Public Class cFC事業所データ

    Public _My事業所情報データリスト As New List(Of c事業所情報)

    Public Sub New()
        LoadData()
    End Sub

    Public Sub LoadData()
        With fc.AdoObj_Seq
            Call .GetRs("Select * From [M_登録情報_サービス事業者] Where [レコード削除情報] Is Null")
            Dim columns As String() = .GetColumnList("M_登録情報_サービス事業者")
            While Not .EOF
                Dim c As New c事業所情報
                c.事業所番号 = .GetString("事業所番号")
                c.名称 = .GetString("名称")
                c.住所_郵便番号 = .GetString("住所_郵便番号")
                c.住所 = .GetString("住所_都道府県") & .GetString("住所_市区町村") & .GetString("住所_その他") & .GetString("住所_その他2")
                c.電話番号 = .GetString("TEL")
                For Each col As String In columns
                    ' 種類NN_名称: the office's own name for service type NN; 種類NN_(type) = "1": the type is provided.
                    If col.StartsWith("種類") AndAlso col.Length > 5 AndAlso col.Substring(4, 1) = "_" Then
                        Dim nn As String = col.Substring(2, 2)
                        If col.EndsWith("_名称") Then
                            If .GetString(col) <> "" Then c.個別名称(nn) = .GetString(col)
                        ElseIf Not col.Substring(5).StartsWith("割引") AndAlso Not col.Substring(5).StartsWith("コメント") AndAlso .GetString(col) = "1" Then
                            c.提供サービス種類.Add(nn)
                        End If
                    End If
                Next
                _My事業所情報データリスト.Add(c)
                .MoveNext()
            End While
        End With
    End Sub

    ''' <summary>The office of that number (an empty one when unknown); サービス種類 "0" asks for its general name.</summary>
    Public Function Get事業所情報FromNo(ByVal 事業所番号 As String, ByVal サービス種類 As String) As c事業所情報
        For Each d In _My事業所情報データリスト
            If d.事業所番号 = 事業所番号 Then
                d.サービス別名称 = d.Get個別名称(サービス種類)
                Return d
            End If
        Next
        Return New c事業所情報 With {.事業所番号 = 事業所番号}
    End Function

    ''' <summary>
    ''' The office of a provider's claim form: サービス別名称 is its name for the first service type it provides
    ''' other than care management (43, 46), the form's 交換情報識別番号 not naming the type.
    ''' </summary>
    Public Shared Function Get事業所情報From事業所AndサービスAnd識別番号(ByVal 事業所番号 As String, ByVal 交換情報識別番号 As String) As c事業所情報
        Dim d = m共通情報.FC事業所情報データ.Get事業所情報FromNo(事業所番号, "0")
        d.サービス別名称 = d.名称
        For Each nn In d.提供サービス種類
            If nn <> "43" AndAlso nn <> "46" AndAlso nn <> "00" Then
                d.サービス別名称 = d.Get個別名称(nn)
                Exit For
            End If
        Next
        Return d
    End Function

    Public Class c事業所情報
        Public 事業所番号 As String = ""
        Public 名称 As String = ""
        Public サービス別名称 As String = ""
        Public 住所 As String = ""
        Public 住所_郵便番号 As String = ""
        Public 電話番号 As String = ""
        Public 個別名称 As New Dictionary(Of String, String)
        Public 提供サービス種類 As New List(Of String)

        ''' <summary>The name used for service type サービス種類 (two digits), else the office's name.</summary>
        Public Function Get個別名称(ByVal サービス種類 As String) As String
            If 個別名称.ContainsKey(サービス種類) Then Return 個別名称(サービス種類)
            Return 名称
        End Function
    End Class
End Class
