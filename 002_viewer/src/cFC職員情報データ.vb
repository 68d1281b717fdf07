''' <summary>
''' Loads the active staff rows (not deleted, flag '1') from the shared sequential recordset when
''' constructed and keeps them in a public list that the lookup scans by care manager number. Names
''' are joined with a full-width space and readings with a half-width space.
''' </summary>
Public Class cFC職員情報データ

    Public _My職員情報データリスト As New List(Of c職員データ)
    Public Sub New()
        LoadData()
    End Sub

    Public Sub LoadData()
        With fc.AdoObj_Seq
            If Not .EOF Then Call m_V2RiyosyaList.InvalidateRiyosyaList()
            Dim S As String = "Select * From [M_登録情報_職員] Where [レコード削除情報] Is Null And [有効フラグ] = '1'"
            Call .GetRs(S)
            Dim c As c職員データ
            While Not .EOF
                c = New c職員データ
                c.介護支援専門員番号 = .GetString("介護支援専門員番号")
                c.職員名 = .GetString("職員名称_姓") & "　" & .GetString("職員名称_名")
                c.職員名フリガナ = .GetString("職員名称_姓F") & " " & .GetString("職員名称_名F")
                _My職員情報データリスト.Add(c)
                .MoveNext()
            End While
        End With
    End Sub

    ''' <summary>
    ''' Returns the first entry whose number equals No; if nothing matches, the result set on the
    ''' next line is returned, which is a new empty c職員データ rather than Nothing.
    ''' </summary>
    Public Function Get職員情報From介護支援専門員番号(ByVal No As String) As c職員データ
        Get職員情報From介護支援専門員番号 = New c職員データ
        For Each d In _My職員情報データリスト
            If No = d.介護支援専門員番号 Then
                Return d
            End If
        Next
    End Function

    Public Class c職員データ
        Public 介護支援専門員番号 As String
        Public 職員名 As String
        Public 職員名フリガナ As String

    End Class
End Class
