' Written from its callers (dlg保険者県別設定 lists a prefecture's insurers from it, c登録_保険者画面 fills name and kana by number); the rows are read from the table M_初期データ_保険者.
''' <summary>
''' The insurer master the program offers for registration: number, name and kana of every insurer,
''' read once from M_初期データ_保険者 (the columns M_登録情報_保険者 takes them into: 保険者番号, 保険者名,
''' 保険者名_フリガナ), in number order.
''' </summary>
Public Module m保険者_初期データ

    ''' <summary>One insurer of the master.</summary>
    Public Structure 保険者_初期データ
        Public 保険者番号 As String
        Public 保険者名称 As String
        Public 保険者カナ As String
    End Structure

    Private m保険者_初期データリスト As String(,)

    ''' <summary>The master as rows of (number, name, kana): (i, 0), (i, 1), (i, 2).</summary>
    Public ReadOnly Property 保険者_初期データリスト As String(,)
        Get
            If m保険者_初期データリスト Is Nothing Then Load()
            Return m保険者_初期データリスト
        End Get
    End Property

    ''' <summary>The insurer with the number; its fields are "" when the master has none.</summary>
    Public Function Find保険者_初期データ(ByVal i保険者番号 As String) As 保険者_初期データ
        Dim r As New 保険者_初期データ With {.保険者番号 = "", .保険者名称 = "", .保険者カナ = ""}
        Dim list As String(,) = 保険者_初期データリスト
        For i As Integer = 0 To list.GetUpperBound(0)
            If list(i, 0) = i保険者番号 Then
                r.保険者番号 = list(i, 0)
                r.保険者名称 = list(i, 1)
                r.保険者カナ = list(i, 2)
                Exit For
            End If
        Next
        Return r
    End Function

    Private Sub Load()
        Dim rows As New List(Of String())
        With fc.AdoObj_Seq
            .GetRs_SelectAll("M_初期データ_保険者", "", "[保険者番号]")
            Do Until .EOF
                rows.Add(New String() {.GetString("保険者番号"), .GetString("保険者名"), .GetString("保険者名_フリガナ")})
                .MoveNext()
            Loop
        End With
        Dim list(rows.Count - 1, 2) As String
        For i As Integer = 0 To rows.Count - 1
            For j As Integer = 0 To 2
                list(i, j) = rows(i)(j)
            Next
        Next
        m保険者_初期データリスト = list
    End Sub

End Module
