' Represents one supervisor instruction row from T_AP_責任者指示 for the care-record list. Instruction
' text, user and time come from public fields. Service type, user kana and user code live in
' private fields that only the three Set methods fill, and until those are called these members
' return empty strings. Staff info and job type are always empty, and both 記録者 and 職員名 resolve to
' 指示ユーザー.
Imports FCLib

Public Class cデータ_責任者指示
    Inherits cデータ_基本
    Implements Iデータ_ケア記録
    Public FK_AP_更新キー As String
    Public 指示内容 As String
    Public 指示ユーザー As String
    Public 指示日時 As Date
    ''' <summary>
    ''' These private fields start as empty strings. GetFields without binding flags does not return
    ''' them, so the constructor loop does not register them with ModifyList.
    ''' </summary>
    Private _サービス種類 As String = ""
    Private _利用者氏名カナ As String = ""
    Private _FK利用者コード As String = ""
    ''' <summary>
    ''' None of the public fields holds user or service values, so these setters are the only way to
    ''' fill them.
    ''' </summary>
    Public Sub Setサービス種類(value As String)
        Me._サービス種類 = value
    End Sub
    Public Sub SetString利用者氏名カナ(value As String)
        Me._利用者氏名カナ = value
    End Sub
    Public Sub SetStringFK利用者コード(value As String)
        Me._FK利用者コード = value
    End Sub
    Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_AP_責任者指示"
        End Get
    End Property
    Sub New()
        Me.New(Nothing, _TBL名)
    End Sub
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Dim 変数 As System.Reflection.FieldInfo

        'コンストラクタで一度フィールドにアクセスしておくことで、その後 GetFields した時に出現する。
        For Each 変数 In Me.GetDataClassType.GetFields
            ModifyList(変数.Name)
        Next
    End Sub

    Function CreateDlgケア記録(ByVal IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録
        Return Nothing
    End Function

    Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容
        Get
            ' The stored instruction goes through DecodeChar before display, like handover text in
            ' check-in records.
            Return fc.s文字関係.DecodeChar(Me.指示内容)
        End Get
    End Property

    Public ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類
        Get
            Return "責任者指示"
        End Get
    End Property

    Public ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            Return 1
        End Get
    End Property

    Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付
        Get
            ' Sorting uses 指示日時, and GetIntソート用番号 is the constant 1.
            Return Me.指示日時
        End Get
    End Property

    Public ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類
        Get
            Return Me._サービス種類
        End Get
    End Property

    Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称
        Get
            ' Converts the value given to Setサービス種類 into a name through KaigoSeriveTypeInfos. The
            ' whole value is passed without being split at commas.
            Return KaigoSeriveTypeInfos.IdToサービス種類名称(Me.Getサービス種類)
        End Get
    End Property

    Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            ' Returned exactly as set, with no sort normalization applied here.
            Return Me._利用者氏名カナ
        End Get
    End Property

    Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時
        Get
            Return fc.d日付関係.和暦YMD(Me.指示日時) & fc.d日付関係.曜日_カッコつき1文字(Me.指示日時) & fc.d日付関係.時間HM(Me.指示日時)
        End Get
    End Property

    Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            ' Always empty regardless of the argument, unlike other record types that return a
            ' non-empty search job type unchanged.
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー
        Get
            Return Me._FK利用者コード
        End Get
    End Property

    Public ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            Return Me.指示ユーザー
        End Get
    End Property

    Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            Return en.ケア記録分類番号.責任者指示
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者
        Get
            ' Chains to GetString職員名, which returns 指示ユーザー.
            Return Me.GetString職員名
        End Get
    End Property

    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        Ctl.ShowDataToScreen(Me, m検索_職種)
    End Sub

    Public ReadOnly Property GetFkAP更新キー() As String
        Get
            ' Returns FK_AP_更新キー, the same column name that Makeオーダー記録データlist filters on for order
            ' rows.
            Return Me.FK_AP_更新キー
        End Get
    End Property


End Class
