' Represents one detail row of T_サービス計画_提供_機能訓練計画書02_詳細, holding its training item, targets and
' display order under a header key. The header class loads, saves and deletes these rows through
' its list. This class supplies the table name, the next-key query and the values copied from a
' parent plan.
Imports FirstCareV5.Abstractデータ_提供サービス計画書_基本情報v5
Public Class cデータ_提供サービス計画_機能訓練計画02_詳細 : Inherits cデータ_基本 : Implements Iデータ_計画書系_新規_複写_関連データ有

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


    Public Overloads Function ToString() As String
        Dim strRet As String = ""

        ' For example, PK 5 with 表示SEQ番号 2 gives "PK005-02 ".
        strRet += "PK" & Format(PK_機能訓練計画書_詳細, "000") & "-" & Format(表示SEQ番号, "00") & " "
        strRet += 利用者_氏名 & "(" & FK_利用者 & ")"
        strRet += " FK計画基準(" & FK_計画基準 & ") FK計画基本(" & FK_機能訓練計画書_基本 & ")"
        strRet += " T名=" & TBL_NAME()

        Return strRet
    End Function

    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_機能訓練計画書02_詳細"
    End Function

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

#Region " コンストラクタ "
    Public Sub New()
        MyClass.New(Nothing, TBL_NAME)
    End Sub

    ''' <summary>
    ''' The six key, user and ordering field names are passed to ModifyList after the base setup.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ModifyList("PK_機能訓練計画書_詳細")
        ModifyList("FK_機能訓練計画書_基本")
        ModifyList("FK_計画基準")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
        ModifyList("表示SEQ番号")
    End Sub
#End Region

    Public Shared Function get_max_PK_機能訓練計画書_詳細(adoObj As FCLib.cAdo) As Integer

        ' The maximum is taken across the whole table, so keys rise across all headers; a maximum
        ' of 12 gives 13.
        adoObj.GetRs(String.Format("Select Max([PK_機能訓練計画書_詳細]) As [Max番号] From [{0}]",
                                                TBL_NAME))
        If adoObj.EOF = False Then
            Return FCLib.mAdo.Null2Int(adoObj.GetInt("Max番号")) + 1
        Else
            Return 1
        End If

    End Function

#Region " 関連データ有 Interface 実装 " '***************************************

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画_機能訓練計画02_詳細
    End Function

    ''' <summary>
    ''' Only the plan-base key and user fields come from the parent. FK_機能訓練計画書_基本 and 表示SEQ番号 are
    ''' left unchanged, and the parent must be an Abstractデータ_提供サービス計画書_基本情報v5 or the cast throws.
    ''' </summary>
    Public Sub SetParamaterTo関連データAt新規作成時(ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時

        Dim aParentData As Abstractデータ_提供サービス計画書_基本情報v5 = DirectCast(ParentData, Abstractデータ_提供サービス計画書_基本情報v5)
        With aParentData

            FK_計画基準 = .PK_計画基準

            FK_利用者 = .FK_利用者
            利用者_氏名 = .利用者_氏名

        End With

    End Sub

#End Region

End Class
