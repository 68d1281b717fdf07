''' <summary>
''' Detail rows of one function-training plan; the plan-level values set here are copied into
''' every row on save.
''' </summary>
Public Class Listデータ_提供サービス計画_機能訓練計画02_詳細
    Inherits List(Of cデータ_提供サービス計画_機能訓練計画02_詳細)

    Public Property FK_利用者 As String
    Public Property 利用者_氏名 As String
    Public Property FK_機能訓練計画書_基本 As Integer
    Public Property FK_計画基準 As Integer

    ''' <summary>Adds the rows matching arg検索条件, read on adoobj's connection, in argソート条件 order.</summary>
    Public Function LoadData(adoobj As FCLib.cAdo, arg検索条件 As String, argソート条件 As String) As Boolean
        For Each row In New FCLib.SelectAll(cデータ_提供サービス計画_機能訓練計画02_詳細.TBL_NAME(), arg検索条件, argソート条件, Nothing)
            Dim データ As New cデータ_提供サービス計画_機能訓練計画02_詳細
            row.Load_1レコード(データ, データ.GetType.GetFields)
            Me.Add(データ)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Rows without an update key are first saves: they get the next PK and a new key and are
    ''' appended; the others overwrite their stored row.
    ''' </summary>
    Public Function SaveData(adoObj As FCLib.cAdo) As Boolean
        For Each 行データ In Me
            行データ.FK_利用者 = Me.FK_利用者
            行データ.利用者_氏名 = Me.利用者_氏名
            行データ.FK_機能訓練計画書_基本 = Me.FK_機能訓練計画書_基本
            行データ.FK_計画基準 = Me.FK_計画基準

            If 行データ.更新キー = "" Then
                行データ.PK_機能訓練計画書_詳細 = cデータ_提供サービス計画_機能訓練計画02_詳細.get_max_PK_機能訓練計画書_詳細(adoObj)
                行データ.更新キー = Guid.NewGuid.ToString
            End If

            adoObj.GetRs_Update(cデータ_提供サービス計画_機能訓練計画02_詳細.TBL_NAME(), String.Format("[更新キー] = '{0}'", 行データ.更新キー.Replace("'", "''")))
            If adoObj.EOF Then
                adoObj.Append()
                adoObj.SetString("更新キー", 行データ.更新キー)
            End If
            adoObj.Save_1レコード(行データ, 行データ.GetType.GetFields)
            adoObj.Update()
        Next
        Return True
    End Function

    ''' <summary>Deletes the stored rows of the list's items; items never saved (no update key) are skipped.</summary>
    Public Function DeleteData(adoObj As FCLib.cAdo) As Boolean
        For Each 行データ In Me
            If 行データ.更新キー = "" Then Continue For
            adoObj.GetRs_Update(cデータ_提供サービス計画_機能訓練計画02_詳細.TBL_NAME(), String.Format("[更新キー] = '{0}'", 行データ.更新キー.Replace("'", "''")))
            If Not adoObj.EOF Then
                行データ.DeleteData_Ado(adoObj)
            End If
        Next
        Return True
    End Function
End Class
