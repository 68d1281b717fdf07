Imports FCLib

''' <summary>
''' The procedure of one service category on a 訪問介護指示書 (T_サービス計画_提供_訪問介護指示書_手順):
''' the sheet's rows, one per category of the plan, matched to the category by FK_計画基準 and
''' サービス区分_関連付番号.
''' </summary>
Public Class cデータ_訪問介護指示書_手順
    Inherits cデータ_基本

    Public Const TBL_NAME As String = "T_サービス計画_提供_訪問介護指示書_手順"

    Public FK_計画基準 As Integer
    Public FK_利用者 As String
    Public FK_指示書基準 As Integer
    Public サービス区分_関連付番号 As Integer
    Public 手順 As String
    Public 短期目標 As String
    Public 訪問に関する留意事項 As String
    ''' <summary>装着・使用機器 あり/なし, and the equipment (装着_中黒_使用機器_内容).</summary>
    Public wy As String
    Public 装着_中黒_使用機器_内容 As String
    Public 褥瘡 As String
    Public 褥瘡_内容 As String
    Public 特記事項 As String
    Public 印刷対象_特記事項 As Boolean = True

    Public Property Bound_手順 As String
        Get
            Return 手順
        End Get
        Set(value As String)
            手順 = value
        End Set
    End Property

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList(NameOf(FK_計画基準))
        ModifyList(NameOf(FK_利用者))
        ModifyList(NameOf(FK_指示書基準))
        ModifyList(NameOf(サービス区分_関連付番号))
    End Sub

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>A new, unsaved procedure for the category, added to the sheet's list.</summary>
    Public Shared Function CreateAsChild(i指示書 As cデータ_提供サービス計画書_訪問介護指示書, iサービス区分 As cデータ_訪問介護計画書_援助内容01_サービス区分) As cデータ_訪問介護指示書_手順
        Dim answer As New cデータ_訪問介護指示書_手順
        answer.FK_計画基準 = iサービス区分.FK_計画基準
        answer.FK_利用者 = i指示書.FK_利用者
        answer.FK_指示書基準 = i指示書.PK_指示書基準
        answer.サービス区分_関連付番号 = iサービス区分.サービス区分_関連付番号
        i指示書.訪問介護指示書_手順List.Add(answer)
        Return answer
    End Function

    ''' <summary>Marks the sheet's stored procedures deleted, on the sheet's own delete.</summary>
    Public Shared Function DeleteBy指示書(i指示書 As cデータ_提供サービス計画書_訪問介護指示書) As Boolean
        For Each row As cAdo In New SelectUpdate(TBL_NAME, String.Format("[FK_利用者] = '{0}' And [FK_指示書基準] = {1}", Replace(i指示書.FK_利用者, "'", "''"), i指示書.PK_指示書基準), Nothing)
            row.Delete()
        Next
        Return True
    End Function
End Class
