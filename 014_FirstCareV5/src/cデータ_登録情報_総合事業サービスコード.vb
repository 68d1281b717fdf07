' Represents one row of the M_登録情報_総合事業サービスコード table, with public fields holding the raw column
' values that the inherited cデータ_基本 load, save and delete steps work on. The read-only _表示
' properties turn those codes into display text, each handing off to a small private helper that
' maps a code to a symbol or label and returns an empty string for anything it does not recognise.
' A save refreshes the 総合事業マスタ management information through mCashManager only after the base
' save succeeds. is被保険者要介護度が対象である lets callers check a client's care level against the three 実施区分
' columns.
Imports FCLib
Imports BelriTix
Imports GrapeCity.ActiveReports.PageReportModel
Imports System.Net.Http
Imports Newtonsoft.Json

Public Class cデータ_登録情報_総合事業サービスコード
    Inherits cデータ_基本

    ''' <summary>
    ''' Shared by all instances; this class never fills or reads it, so its contents depend on
    ''' whatever code assigns it.
    ''' </summary>
    Public Shared 事業サービスコードListキャッシュ As List(Of cデータ_登録情報_総合事業サービスコード)


    Public ログ更新情報 As String

    Public PK_事業サービスコード As Integer
    Public 証記載保険者番号 As String
    Public 保険者名 As String
    Public サービス種類コード As String
    Public サービス項目コード As String
    Public 適用開始年月 As String
    Public 適用終了年月 As String
    Public サービス名称 As String
    Public 単位数 As Integer
    Public 算定単位 As String
    Public 制限日数_回数 As Integer
    Public 算定回数制限期間 As Integer
    Public 支給限度額対象区分 As String
    Public 予備項目 As String
    Public 給付率 As Integer
    Public 利用者負担額 As Integer
    Public 事業対象者実施区分 As String
    Public 要支援１受給者実施区分 As String
    Public 要支援２受給者実施区分 As String
    Public 国保連合会委託区分 As String
    Public 作成年月日 As String
    Public ファイル名 As String

    Public Overrides Function GetDataClassType() As Type
        Return MyBase.GetType

    End Function

    '適用開始年月
    Public ReadOnly Property 適用開始年月_表示() As String
        Get
            ' A six-character YYYYMM value is shown as the 和暦 year-month of the first of that
            ' month; get日付 decides which values come back blank.
            Return get日付(適用開始年月)
        End Get
    End Property
    '適用終了年月
    Public ReadOnly Property 適用終了年月_表示() As String
        Get
            Return get日付(適用終了年月)
        End Get
    End Property

    '算定単位
    Public ReadOnly Property 算定単位_表示() As String
        Get
            Return get算定単位名称(算定単位)
        End Get
    End Property

    '制限日数／回数
    Public ReadOnly Property 制限日数_回数_表示() As String
        Get
            Return get数値(制限日数_回数)
        End Get
    End Property

    '算定回数制限期間
    Public ReadOnly Property 算定回数制限期間_表示() As String
        Get
            ' Only the codes 8, 16 and 1 have labels (日, 週, 月); any other value, including 0,
            ' gives an empty string.
            If 算定回数制限期間 = 8 Then
                Return "日"
            ElseIf 算定回数制限期間 = 16 Then
                Return "週"
            ElseIf 算定回数制限期間 = 1 Then
                Return "月"
            Else
                Return ""
            End If
        End Get
    End Property

    '支給限度額対象区分
    Public ReadOnly Property 支給限度額対象区分_表示() As String
        Get
            Return get支給限度額対象区分(支給限度額対象区分)
        End Get
    End Property

    '給付率
    Public ReadOnly Property 給付率_表示() As String
        Get
            ' For service types outside the 独自定率 group, both zero and Integer.MinValue are hidden.
            ' For 独自定率 types a zero shows as 0, and get数値 blanks only Integer.MinValue.
            If Not c請求_基本.is総合事業_独自定率サービス(サービス種類コード) Then
                If 給付率 = 0 OrElse 給付率 = Integer.MinValue Then Return ""
            End If
            Return get数値(給付率)
        End Get
    End Property

    '利用者負担額
    Public ReadOnly Property 利用者負担額_表示() As String
        Get
            ' Same rule as 給付率_表示 but keyed on the 独自定額 group, so a zero charge shows as 0 only
            ' for those service types.
            If Not c請求_基本.is総合事業_独自定額サービス(サービス種類コード) Then
                If 利用者負担額 = 0 OrElse 利用者負担額 = Integer.MinValue Then Return ""
            End If
            Return get数値(利用者負担額)
        End Get
    End Property

    '事業対象者実施区分
    Public ReadOnly Property 事業対象者実施区分_表示() As String
        Get
            Return get実施区分(事業対象者実施区分)
        End Get
    End Property

    '要支援１受給者実施区分
    Public ReadOnly Property 要支援１受給者実施区分_表示() As String
        Get
            Return get実施区分(要支援１受給者実施区分)
        End Get
    End Property

    '要支援２受給者実施区分
    Public ReadOnly Property 要支援２受給者実施区分_表示() As String
        Get
            Return get実施区分(要支援２受給者実施区分)
        End Get
    End Property


    '国保連合会委託区分
    Public ReadOnly Property 国保連合会委託区分_表示() As String
        Get
            ' The text column is converted to an integer before lookup; 1 and 2 map to 委託する and
            ' 委託しない, anything else to an empty string.
            Return get国保連合会委託区分(FCLib.fc.ToInt(国保連合会委託区分, False))
        End Get
    End Property

    '作成年月日
    Public ReadOnly Property 作成年月日_表示() As String
        Get
            ' Passes True so the full YYYYMMDD form is parsed and shown with its day, unlike the
            ' year-month columns.
            Return get日付(作成年月日, True)
        End Get
    End Property




    Public Sub New()
        Me.New(Nothing, "M_登録情報_総合事業サービスコード")
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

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
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew Then
        End If
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        ' Reached only when the base save returns True, so a failed save leaves the 総合事業マスタ
        ' management information untouched.
        mCashManager.Update管理情報_総合事業マスタ(adoObj, False)
        Return True
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False

        Return True
    End Function

    Private Function get算定単位名称(n As String) As String
        Select Case fc.ToInt(n, False)
            Case 1
                Return "回"
            Case 2
                Return "日"
            Case 3
                Return "月"
            Case 5
                Return "週"
            Case Else
        End Select
        Return ""
    End Function

    Private Function get支給限度額対象区分(n As String) As String
        If "3" = n Then
            Return "○"
        Else
        End If
        Return ""
    End Function

    Private Function get実施区分(n As String) As String
        If "2" = n Then
            Return "○"
        Else
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Integer.MinValue is rendered as an empty string, so a column holding it shows blank while 0
    ''' shows as 0.
    ''' </summary>
    Private Function get数値(n As Integer) As String
        If n = Integer.MinValue Then
            Return ""
        Else
        End If
        Return n.ToString
    End Function

    Private Function get国保連合会委託区分(n As Integer) As String
        If n = 1 Then
            Return "委託する"
        ElseIf n = 2 Then
            Return "委託しない"
        End If
        Return ""
    End Function
    ''' <summary>
    ''' The values 999999 and 0 and an empty string return blank; VB string comparison also treats
    ''' Nothing as equal to the empty string here. Otherwise s needs at least 6 characters, or 8
    ''' when is日付含む is True, because Substring throws on shorter input. For example, YYYYMM with
    ''' is日付含む False is rebuilt as YYYY/MM/01 before conversion.
    ''' </summary>
    Private Function get日付(s As String, Optional is日付含む As Boolean = False) As String
        Select Case s
            Case "999999", "0", "" : Return ""
            Case Else
        End Select
        If is日付含む Then
            Return fc.d日付関係.和暦YMD(DateJp.CDate(s.Substring(0, 4) & "/" & s.Substring(4, 2) & "/" & s.Substring(6, 2)), False)
        Else
            Return fc.d日付関係.和暦YM(DateJp.CDate(s.Substring(0, 4) & "/" & s.Substring(4, 2) & "/01"), False)
        End If
    End Function


    ''' <summary>
    ''' DateTime型の適用開始年月。一覧のソートに使用
    ''' </summary>
    Public Function get適用開始年月_date() As DateTime
        ' Returning Nothing from a DateTime function yields DateTime.MinValue, so rows with
        ' 999999, 0, empty or Nothing take the lowest value in any date sort.
        Select Case 適用開始年月
            Case "999999", "0", "" : Return Nothing
            Case Else
        End Select
        Return DateJp.CDate(適用開始年月.Substring(0, 4) & "/" & 適用開始年月.Substring(4, 2) & "/01")
    End Function


    ''' <summary>
    ''' Whether this code may be used for a client of the given care level: for 要支援１, 要支援２ and 事業対象者
    ''' only when that level's 実施区分 is 2 (the rule the care-level check of the plan list uses); any other
    ''' level is not restricted by these columns.
    ''' </summary>
    Public Function is被保険者要介護度が対象である(ByVal i要介護度 As String) As Boolean
        Select Case i要介護度
            Case "要支援１" : Return 2 = FCLib.fc.ToInt(要支援１受給者実施区分, False)
            Case "要支援２" : Return 2 = FCLib.fc.ToInt(要支援２受給者実施区分, False)
            Case "事業対象者" : Return 2 = FCLib.fc.ToInt(事業対象者実施区分, False)
        End Select
        Return True
    End Function

End Class
