''' <summary>The day-care rehabilitation plan (通所リハビリ計画書): the day-care plan record and print, with its own title and sentences.</summary>
Public Class cデータ_提供サービス計画書_通所リハビリ計画書 : Inherits Abstractデータ_提供サービス計画書_通所系共通

    Public Const TableName As String = "T_サービス計画_提供_通所リハビリ計画書"

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Overrides Function Createデータ_提供サービス計画書_通所系インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_通所リハビリ計画書
    End Function

    Public Sub New()
        MyBase.New(Nothing, TableName)
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
    End Sub

    Protected Overrides Sub PrintBody同意欄_交付欄(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)
        RefTop += 10
        ' The consent name and delivery signature fields are placed from this top.
        Dim YMDTop As Integer = RefTop
        Me.PrintParts提供明示文(pdList, RefTop)
        Me.PrintParts説明日_説明者(RefTop, pdList)
        Me.PrintParts同意欄_交付欄(pdList, RefTop)
        Me.PrintParts利用者同意氏名欄(pdList, YMDTop)
        Me.PrintParts交付日_交付者署名欄(pdList, YMDTop)
    End Sub

    Protected Overrides ReadOnly Property 計画書タイトル() As String
        Get
            Return "通所リハビリテーション計画書"
        End Get
    End Property

    ''' <summary>The rehabilitation plan shares the day-care consent and delivery sentences.</summary>
    Protected Overrides ReadOnly Property 交付文() As String
        Get
            Return mCashManager.m初期値情報.通所介護計画書_交付欄文章
        End Get
    End Property

    Protected Overrides ReadOnly Property 同意文() As String
        Get
            Return mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章
        End Get
    End Property

    Public Property jigsyosyoNameSelectedBySettingDlg() As String = ""

    Protected Overrides ReadOnly Property 事業所個別名称() As String
        Get
            Return jigsyosyoNameSelectedBySettingDlg
        End Get
    End Property

    Public Property jigyosyoKeySelectedBySettingDlg() As String = ""

    Protected Overrides Function get印刷用CashJigyosyo() As cCashJigyosyo
        ' The key is empty unless the print dialog had an office selected.
        Return mCashManager.Get_サービス事業所情報_PK_Key(jigyosyoKeySelectedBySettingDlg)
    End Function

    Protected Overrides ReadOnly Property 提供証明文() As String
        Get
            Return "上記の通所リハビリテーション計画によりサービス提供を行います。"
        End Get
    End Property

End Class
