' Represents one row of M_登録情報_総合事業単価, holding per-insurer unit-price settings for each 総合事業
' service type together with the insurer's 地域区分. New rows receive their primary key in
' SaveData_Lock直後 before the base save runs. A successful save refreshes the 総合事業単価 management
' information via mCashManager. The shared functions search 総合事業単価Listキャッシュ, which must already be
' filled, to find the setting in effect for an insurer and month and to derive the AF
' care-management unit price from it.
Imports FCLib
Imports BelriTix
Imports GrapeCity.ActiveReports.PageReportModel

Partial Public Class cデータ_登録情報_総合事業単価
    Inherits cデータ_基本

    Public Shared 総合事業単価Listキャッシュ As List(Of cデータ_登録情報_総合事業単価)


    Public PK_総合事業単価 As Integer
    Public 保険者番号 As String
    Public 保険者名 As String
    Public 適用開始年月 As DateTime
    Public 地域区分 As String   'ざっくり１か２

    Public A2_訪問型サービス独自_単価 As String
    Public A3_訪問型サービス独自定率_単価 As String
    Public A4_訪問型サービス独自定額_単価 As String
    Public A6_通所型サービス独自_単価 As String
    Public A7_通所型サービス独自定率_単価 As String
    Public A8_通所型サービス独自定額_単価 As String
    Public AF_介護予防ケアマネジメント_単価 As String

    Public Overrides Function GetDataClassType() As Type
        Return MyBase.GetType

    End Function

    Public Sub New()
        Me.New(Nothing, "M_登録情報_総合事業単価")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
		ModifyList("PK_総合事業単価")
		ModifyList("保険者番号")
		ModifyList("保険者名")

	End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub

    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        If MyBase.LoadData_Ado(adoObj) = False Then Return False
        Return True
    End Function


    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        Return False
    End Function

    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
            ' The key is taken from mBrivariaModule.Get最大_計画基準番号_改 for this table and column
            ' before MyBase.SaveData_Lock直後 runs, so the base step already sees the new PK.
            Me.PK_総合事業単価 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "M_登録情報_総合事業単価", "PK_総合事業単価", True, "")
        End If
        Return MyBase.SaveData_Lock直後(adoObj, isNew)
    End Function

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        ' Skipped when the base save fails.
        mCashManager.Update管理情報_総合事業単価(adoObj, False)

        Return True
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False

        Return True
    End Function


    ''' <summary>
    ''' 保険者独自単価を取得する
    ''' </summary>
    Public Shared Function get総合支援事業_保険者独自単価(i基準年月 As DateTime, i保険者番号 As String) As cデータ_登録情報_総合事業単価
        ' Keeps this insurer's rows whose start month is not after the start of the base month,
        ' then takes the latest. For example, rows starting in April of two successive years with
        ' a base month in March of the second year give the earlier row. No match yields Nothing.
        Return 総合事業単価Listキャッシュ _
            .Where(Function(a) a.保険者番号 = i保険者番号) _
            .Where(Function(a) a.適用開始年月 <= fc.d日付関係.月初(i基準年月)) _
            .OrderByDescending(Function(a) a.適用開始年月) _
            .FirstOrDefault
    End Function

    ''' <summary>
    ''' 総合事業マスタ（介護予防ケアマネジメント単価）の単価を取得する
    ''' </summary>
    Public Shared Function get保険者独自単価_AF(i現在設定されている単価 As Integer, i基準年月 As DateTime, i保険者番号 As String) As Integer
        Dim c単価 As cデータ_登録情報_総合事業単価 = cデータ_登録情報_総合事業単価.get総合支援事業_保険者独自単価(i基準年月, i保険者番号)

        If c単価 Is Nothing Then
            '該当する開始年月の登録がない場合、0を返す
            Return 0

        End If

        ' IsNullOrEmpty also catches Nothing, so an unset column falls back to the 地域区分-based
        ' price, the same result as code 1.
        If String.IsNullOrEmpty(c単価.AF_介護予防ケアマネジメント_単価) Then
            '保険者独自単価が未設定ならば地域区分から算出する
            Return c請求_基本.Get単位数単価("AF", c単価.地域区分)
        End If

        Select Case c単価.AF_介護予防ケアマネジメント_単価
            Case "1"
                '地域区分１単価
                Return c請求_基本.Get単位数単価("AF", c単価.地域区分)
            Case "2"
                '定額単価
                Return 1000
            Case Else
                Return 0

        End Select

    End Function

    ''' <summary>
    ''' サービスコードで個別単価の設定がされているか。
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    Public Function is個別単価未設定(iサービス種類 As String) As Boolean
        ' Only the first two characters count, so a full code made of A2 followed by an item code
        ' selects the A2 column.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        Select Case iサービス種類
            Case "A2"
                ' Each branch returns True when its column is empty or Nothing and False when it
                ' holds any text; a service type not listed also returns False.
                Return 0 <> If(Me.A2_訪問型サービス独自_単価 = "" OrElse (Me.A2_訪問型サービス独自_単価 Is Nothing), 1, 0)
            Case "A3"
                Return 0 <> If(Me.A3_訪問型サービス独自定率_単価 = "" OrElse (Me.A3_訪問型サービス独自定率_単価 Is Nothing), 1, 0)
            Case "A4"
                Return 0 <> If(Me.A4_訪問型サービス独自定額_単価 = "" OrElse (Me.A4_訪問型サービス独自定額_単価 Is Nothing), 1, 0)
            Case "A6"
                Return 0 <> If(Me.A6_通所型サービス独自_単価 = "" OrElse (Me.A6_通所型サービス独自_単価 Is Nothing), 1, 0)
            Case "A7"
                Return 0 <> If(Me.A7_通所型サービス独自定率_単価 = "" OrElse (Me.A7_通所型サービス独自定率_単価 Is Nothing), 1, 0)
            Case "A8"
                Return 0 <> If(Me.A8_通所型サービス独自定額_単価 = "" OrElse (Me.A8_通所型サービス独自定額_単価 Is Nothing), 1, 0)
            Case "AF"
                Return 0 <> If(Me.AF_介護予防ケアマネジメント_単価 = "" OrElse (Me.AF_介護予防ケアマネジメント_単価 Is Nothing), 1, 0)
            Case Else
                Return False
        End Select
    End Function

End Class
