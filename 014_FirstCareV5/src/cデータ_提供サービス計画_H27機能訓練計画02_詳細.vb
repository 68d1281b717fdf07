''' <summary>
''' Holds one detail row of a functional-training plan: a training entry with its target intensity,
''' amount, sets, frequency, time and performer. Each row is tagged with 加算区分 and ordered by
''' 表示SEQ番号. It is loaded and saved in lists owned by the plan header, which fills in the header
''' key, 計画基準 and user fields before saving.
''' </summary>
Public Class cデータ_提供サービス計画_H27機能訓練計画02_詳細
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public PK_機能訓練計画書_詳細 As Integer
    Public FK_機能訓練計画書_基本 As Integer
    Public FK_計画基準 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String

    Public 表示SEQ番号 As Integer
    Public FK_訓練内容 As Integer
    Public 目標_強度 As String
    Public 目標_量 As String
    Public 目標_セット As String
    Public 特記事項 As String
    Public 加算区分 As String
    Public 頻度 As String
    Public 時間 As String
    Public 頻度_時間 As String
    Public 主な実施者 As String


    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画_H27機能訓練計画02_詳細
    End Function

    ''' <summary>
    ''' Copies only the user key and name from the parent; the header and 計画基準 keys are filled when
    ''' the header is saved.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim Parent As cデータ_提供サービス計画書_H27通所介護計画書
        Parent = ParentData
        With Parent
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名
        End With
    End Sub

    Public Shadows Function ToString() As String
        Dim retStr As String = ""
        ' Pads the PK to three digits and the sequence to two, so PK 12 at position 3 prints
        ' "PK012-03".
        retStr &= "PK" & Format(Me.PK_機能訓練計画書_詳細, "000") & _
          "-" & Format(Me.表示SEQ番号, "00") & " "
        retStr &= 利用者_氏名 & "(" & Me.FK_利用者 & ")"
        retStr &= " FK計画基準(" & Me.FK_計画基準 & ")" & _
            " FK計画基本(" & Me.FK_機能訓練計画書_基本 & ")"
        retStr &= " T名=" & TBL_NAME()
        Return retStr
    End Function

    Public Shared Function TBL_NAME() As String
        TBL_NAME = "T_サービス計画_提供_機能訓練計画書02_詳細"
    End Function

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function


    Public Sub New()
        ' Chains with Nothing as the item list and this class's table name.
        Me.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("PK_機能訓練計画書_詳細")
        ModifyList("FK_機能訓練計画書_基本")
        ModifyList("FK_計画基準")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
        ModifyList("表示SEQ番号")
        ModifyList("頻度_時間")
    End Sub

    ''' <summary>
    ''' Returns the current maximum detail PK plus one; a maximum of 41 gives 42.
    ''' </summary>
    Public Shared Function get_max_PK_機能訓練計画書_詳細(ByVal adoObj As FCLib.cAdo) As Integer
        adoObj.GetRs(String.Format("Select Max([PK_機能訓練計画書_詳細]) As [MAX] From [{0}]", cデータ_提供サービス計画_機能訓練計画02_詳細.TBL_NAME))
        If Not adoObj.EOF Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("MAX")) + 1
        Else
            Return 1
        End If

    End Function
End Class
