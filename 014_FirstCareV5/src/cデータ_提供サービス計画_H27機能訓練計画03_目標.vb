' Holds one goal record of a function-training plan, stored in table T_サービス計画_提供_機能訓練計画書03_目標.
' Each record has long- and short-term goals, setting dates, target dates and achievement levels
' for 加算1 and 加算2. When a new plan is created, the parent plan object seeds it through the
' interface methods. A shared helper supplies the next primary key. The delete override confirms a
' matching row exists before handing off to the base class.
Option Strict On

Public Class cデータ_提供サービス計画_H27機能訓練計画03_目標
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有



    Public PK_機能訓練計画書_目標 As Integer
    Public FK_機能訓練計画書_基本 As Integer
    Public FK_計画基準 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 加算1_長期_設定日 As DateTime
    Public 加算1_長期_達成予定日 As DateTime
    Public 加算1_長期_目標 As String
    Public 加算1_短期_設定日 As DateTime
    Public 加算1_短期_達成予定日 As DateTime
    Public 加算1_短期_目標 As String
    Public 加算2_長期_設定日 As DateTime
    Public 加算2_長期_達成予定日 As DateTime
    Public 加算2_長期_目標 As String
    Public 加算2_短期_設定日 As DateTime
    Public 加算2_短期_達成予定日 As DateTime
    Public 加算2_短期_目標 As String
    Public 加算1_長期_目標達成度 As String
    Public 加算1_短期_目標達成度 As String
    Public 加算2_長期_目標達成度 As String
    Public 加算2_短期_目標達成度 As String

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画_H27機能訓練計画03_目標()
    End Function

    ''' <summary>
    ''' ParentData must be a cデータ_提供サービス計画書_H27通所介護計画書, or the cast throws InvalidCastException;
    ''' Nothing fails on member access. Copying the user key and name ties the new row to the
    ''' parent's user.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        With CType(ParentData, cデータ_提供サービス計画書_H27通所介護計画書)
            FK_利用者 = .FK_利用者
            利用者_氏名 = .利用者_氏名
        End With
    End Sub

    ''' <summary>
    ''' Declared Overloads, not Overrides, so only calls made through this class's type use it;
    ''' calls through Object get the default text.
    ''' </summary>
    Public Overloads Function ToString() As String
        Dim buf As String = ""
        buf = buf & "" & 利用者_氏名 & "(" & FK_利用者 & ")"
        buf = buf & " FK計画基準(" & FK_計画基準 & ") FK計画基本(" & FK_機能訓練計画書_基本 & ")"
        buf = buf & " T名=" & TBL_NAME()
        Return buf
    End Function

    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_機能訓練計画書03_目標"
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

        ModifyList("PK_機能訓練計画書_目標")
        ModifyList("FK_機能訓練計画書_基本")
        ModifyList("FK_計画基準")

        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")

    End Sub

    ''' <summary>
    ''' The next key is the current maximum plus one, e.g. a maximum of 41 gives 42. It returns 1
    ''' only when the query yields no row.
    ''' </summary>
    Public Shared Function get_max_PK_機能訓練計画書_目標(adoObj As FCLib.cAdo) As Integer

        adoObj.GetRs(String.Format("Select Max([PK_機能訓練計画書_目標]) As [MAX] From [{0}]", TBL_NAME))
        If adoObj.EOF = False Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("MAX")) + 1
        End If
        Return 1
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        ' An empty 更新キー means there is no stored row to remove, so it reports success without
        ' touching the database.
        If String.IsNullOrEmpty(更新キー) = True Then Return True
        ' Single quotes are doubled so the key stays a valid SQL string literal.
        adoObj.GetRs_Update(TBL_NAME, String.Format("更新キー = '{0}'", 更新キー.Replace("'", "''")))
        ' No matching row counts as already deleted and returns True.
        If adoObj.EOF = True Then Return True
        Return MyBase.DeleteData_Ado(adoObj)
    End Function


End Class
