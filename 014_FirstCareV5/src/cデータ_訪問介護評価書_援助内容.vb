''' <summary>
''' The evaluation of one service category on a 訪問介護評価書 (T_サービス計画_提供_訪問介護評価書_援助内容),
''' matched to the category by FK_計画基準 and サービス区分_関連付番号.
''' </summary>
Public Class cデータ_訪問介護評価書_援助内容
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_サービス計画_提供_訪問介護評価書_援助内容"

    Public FK_計画基準 As Integer
    Public FK_利用者 As String
    Public FK_評価書基準 As Integer
    Public サービス区分_関連付番号 As Integer
    Public 評価日 As Date
    Public 実施状況 As String
    Public 達成状況 As String

    Public Property Bound_評価日 As Date
        Get
            Return 評価日
        End Get
        Set(value As Date)
            評価日 = value
        End Set
    End Property
    Public Property Bound_実施状況 As String
        Get
            Return 実施状況
        End Get
        Set(value As String)
            実施状況 = value
        End Set
    End Property
    Public Property Bound_達成状況 As String
        Get
            Return 達成状況
        End Get
        Set(value As String)
            達成状況 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画基準))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(FK_評価書基準))
        ModifyList(NameOf(サービス区分_関連付番号))
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>A new, unsaved evaluation of the category, added to the sheet's list.</summary>
    Public Shared Function CreateAsChild(i評価書 As cデータ_提供サービス計画書_訪問介護評価書, iサービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分) As cデータ_訪問介護評価書_援助内容
        Dim answer As New cデータ_訪問介護評価書_援助内容
        answer.FK_計画基準 = iサービス区分.FK_計画基準
        answer.FK_利用者 = i評価書.FK_利用者
        answer.FK_評価書基準 = i評価書.PK_評価書基準
        answer.サービス区分_関連付番号 = iサービス区分.サービス区分_関連付番号
        i評価書.訪問介護評価書_内容List.Add(answer)
        Return answer
    End Function
End Class
