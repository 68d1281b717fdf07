' Holds one evaluation record of the function-training plan, with evaluation number, date,
' evaluators, observed change after the program and achievement levels. It follows the same
' pattern as the goal record. A parent plan seeds the user key when a new plan is created, a
' shared helper yields the next key, and deletion is skipped when no row matches.
Option Strict On

Public Class cデータ_提供サービス計画_H27機能訓練計画04_評価
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有



    Public PK_機能訓練計画書_評価 As Integer
    Public FK_通所介護計画書 As String
    Public FK_機能訓練計画書_基本 As Integer
    Public FK_利用者 As String
    Public 評価No As Integer
    Public プログラム実施後の変化 As String
    Public 評価日 As DateTime
    Public 評価者 As String
    Public 共同評価者 As String
    Public 加算1_長期_目標達成度 As String
    Public 加算1_短期_目標達成度 As String
    Public 加算2_長期_目標達成度 As String
    Public 加算2_短期_目標達成度 As String

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画_H27機能訓練計画04_評価()
    End Function

    ''' <summary>
    ''' Only FK_利用者 is copied. The cast throws if the parent is not a cデータ_提供サービス計画書_H27通所介護計画書.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, cデータ_提供サービス計画書_H27通所介護計画書)
            FK_利用者 = .FK_利用者
        End With
    End Sub

    Public Overloads Function ToString() As String
        Dim buf As String = ""
        ' This class has no name field, so the user key fills both the label and the brackets,
        ' e.g. "U01(U01) T名=...".
        buf = buf & "" & FK_利用者 & "(" & FK_利用者 & ")"
        buf = buf & " T名=" & TBL_NAME()
        Return buf
    End Function

    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_機能訓練計画書04_評価"
    End Function

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType

    End Function

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(itemList As List(Of cItemData), TblName As String)
        MyBase.New(itemList, TblName)
        '共通項目設定

        ModifyList("PK_機能訓練計画書_評価")
        ModifyList("FK_通所介護計画書")
        ModifyList("FK_機能訓練計画書_基本")
        ModifyList("FK_利用者")
        ModifyList("評価No")

    End Sub

    ''' <summary>
    ''' Same maximum-plus-one rule as the goal table: a maximum of 7 gives 8, and 1 is returned when
    ''' no row comes back.
    ''' </summary>
    Public Shared Function get_max_PK_機能訓練計画書_評価(adoObj As FCLib.cAdo) As Integer

        adoObj.GetRs(String.Format("Select Max([PK_機能訓練計画書_評価]) As [MAX] From [{0}]", TBL_NAME))
        If adoObj.EOF = False Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("MAX")) + 1
        End If
        Return 1
    End Function

    ''' <summary>
    ''' An empty 更新キー or a missing row both return True without calling the base delete.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If String.IsNullOrEmpty(更新キー) = True Then Return True
        adoObj.GetRs_Update(TBL_NAME, String.Format("更新キー = '{0}'", 更新キー.Replace("'", "''")))
        If adoObj.EOF = True Then Return True
        Return MyBase.DeleteData_Ado(adoObj)
    End Function


End Class
