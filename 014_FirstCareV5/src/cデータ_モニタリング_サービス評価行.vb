''' <summary>
''' Holds one service-evaluation row of a monitoring record and exposes print-ready values derived
''' from it. Construction hands the table name and item list to the base class, then passes the key
''' and identity fields to ModifyList. The sort-number property reads and writes the service detail
''' number, so both names refer to one value. The read-only p_ properties turn the stored status and
''' satisfaction codes into "○" or empty marks, and turn the remark into lines joined with CrLf.
''' </summary>
Public Class cデータ_モニタリング_サービス評価行
    Inherits cデータ_基本
    Implements Iデータ_複数行入力クラス

    Public FK_計画_基準 As Integer
    Public 基本_詳細番号 As Integer
    Public サービス_詳細番号 As Integer
    Public FK_利用者 As String
    Public 姓名 As String

    Public サービス評価項目 As String
    Public 実施状況 As String
    Public 満足度_本人 As String
    Public 満足度_家族 As String
    Public 備考 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_モニタリング評価_02サービス詳細")
    End Sub

    ''' <summary>
    ''' Both constructors end here, because the parameterless one chains in with Nothing and the
    ''' detail table name; the five key and identity fields go to ModifyList only after the base is
    ''' set up.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_計画_基準")
        ModifyList("FK_利用者")
        ModifyList("姓名")
        ModifyList("基本_詳細番号")
        ModifyList("サービス_詳細番号")
    End Sub

    Public Property 表示用ソート番号 As Integer Implements Iデータ_複数行入力クラス.表示用ソート番号
        Get
            Return サービス_詳細番号
        End Get
        Set(value As Integer)
            サービス_詳細番号 = value
        End Set
    End Property


    Public ReadOnly Property p_サービス評価項目 As String
        Get
            Return サービス評価項目
        End Get
    End Property

    Public ReadOnly Property p_実施状況_1 As String
        Get
            ' Uses equality, not containment, so "計画通りでない" gives "" here and "○" only from
            ' p_実施状況_2.
            Return IIf(実施状況 = "計画通り", "○", "")
        End Get
    End Property
    Public ReadOnly Property p_実施状況_2 As String
        Get
            Return IIf(実施状況 = "計画通りでない", "○", "")
        End Get
    End Property

    Public ReadOnly Property p_本人満足度_1 As String
        Get
            ' Uses a containment test, so a value holding several digits marks several boxes: "13"
            ' gives "○" from _1 and _3. InStr returns 0 for Nothing, so an unset field leaves
            ' every box empty.
            Return IIf(InStr(満足度_本人, "1") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_本人満足度_2 As String
        Get
            Return IIf(InStr(満足度_本人, "2") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_本人満足度_3 As String
        Get
            Return IIf(InStr(満足度_本人, "3") > 0, "○", "")
        End Get
    End Property

    Public ReadOnly Property p_家族満足度_1 As String
        Get
            Return IIf(InStr(満足度_家族, "1") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_家族満足度_2 As String
        Get
            Return IIf(InStr(満足度_家族, "2") > 0, "○", "")
        End Get
    End Property
    Public ReadOnly Property p_家族満足度_3 As String
        Get
            Return IIf(InStr(満足度_家族, "3") > 0, "○", "")
        End Get
    End Property

    '備考
    Public ReadOnly Property p_備考 As String
        Get
            ' MakeSentence is called twice with 21, and the result is joined with CrLf from index
            ' 1 for Length - 1 elements, so element 0 never appears.
            Return String.Join("" & vbCrLf & "", m印刷処理.MakeSentence(備考, 21), 1, m印刷処理.MakeSentence(備考, 21).Length - 1)
        End Get
    End Property

End Class
