''' <summary>
''' The evaluation of one short-term goal on a 訪問介護評価書 (T_サービス計画_提供_訪問介護評価書_援助目標),
''' matched to the goal by plan and goal numbers.
''' </summary>
Public Class cデータ_訪問介護評価書_援助目標
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_サービス計画_提供_訪問介護評価書_援助目標"

    Public FK_計画基準 As Integer
    Public FK_利用者 As String
    Public FK_評価書基準 As Integer
    Public 長期目標_詳細番号 As Integer
    Public 短期目標_詳細番号 As Integer
    Public 評価日 As Date
    Public 達成度 As String

    Public Property Bound_評価日 As Date
        Get
            Return 評価日
        End Get
        Set(value As Date)
            評価日 = value
        End Set
    End Property
    Public Property Bound_達成度 As String
        Get
            Return 達成度
        End Get
        Set(value As String)
            達成度 = value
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
        ModifyList(NameOf(長期目標_詳細番号))
        ModifyList(NameOf(短期目標_詳細番号))
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>A new, unsaved evaluation of the goal, added to the sheet's list.</summary>
    Public Shared Function CreateAsChild(i評価書 As cデータ_提供サービス計画書_訪問介護評価書, i短期目標 As cデータ_訪問介護計画書_援助目標02_短期目標) As cデータ_訪問介護評価書_援助目標
        Dim answer As New cデータ_訪問介護評価書_援助目標
        answer.FK_計画基準 = i短期目標.FK_計画基準
        answer.FK_利用者 = i評価書.FK_利用者
        answer.FK_評価書基準 = i評価書.PK_評価書基準
        answer.長期目標_詳細番号 = i短期目標.長期目標_詳細番号
        answer.短期目標_詳細番号 = i短期目標.短期目標_詳細番号
        i評価書.訪問介護評価書_目標List.Add(answer)
        Return answer
    End Function
End Class
