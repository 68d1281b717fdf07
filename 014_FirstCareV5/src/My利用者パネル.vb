Imports FCLib

''' <summary>
''' The selected user's panel at the top of the screens: name and reading, sex and birth date (age),
''' care level, application type, certification period (in _My認定有効期間_文字色), care manager,
''' the other-support office or regional centre, and marks for public expense and reduced charges.
''' m利用者パネル情報.Set利用者パネル情報 fills it; each property redraws its line.
''' </summary>
Partial Public Class My利用者パネル
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents Label1 As New Label
    Friend WithEvents lbl認定有効期間 As New Label
    Friend WithEvents lbl氏名 As New Label
    Friend WithEvents lbl氏名カナ As New Label
    Friend WithEvents lbl性別生年月日 As New Label
    Friend WithEvents lbl要介護度 As New Label
    Friend WithEvents lblケアマネージャ As New Label
    Friend WithEvents lbl支援事業所 As New Label
    Friend WithEvents lbl公費減額 As New Label
    Private ReadOnly mToolTip As New ToolTip()

    Private m姓 As String = ""
    Private m名 As String = ""
    Private m姓カナ As String = ""
    Private m名カナ As String = ""
    Private m性別 As String = ""
    Private m生年月日 As Date
    Private m要介護度 As String = ""
    Private m申請区分 As String = ""
    Private m開始日 As Date
    Private m終了日 As Date
    Private m期間文字色 As Color = Color.Black
    Private mケアマネージャ As String = ""
    Private mIs他支援事業所 As Boolean
    Private m他支援事業所番号 As String = ""
    Private m他支援事業所名 As String = ""
    Private m他支援事業所_担当者名 As String = ""
    Private m包括支援センター名 As String = ""
    Private mIs公費あり As Boolean
    Private mIs負担額減額あり As Boolean
    Private m連絡先 As String = ""

    Public Sub New()
        Me.Size = New Size(560, 44)
        Dim y1 As Integer = 2, y2 As Integer = 22
        Place(lbl氏名カナ, 4, y1, 180)
        Place(lbl氏名, 4, y2, 180)
        lbl氏名.Font = New Font(Me.Font.FontFamily, 11.0!, FontStyle.Bold)
        Place(lbl性別生年月日, 186, y1, 150)
        Place(lbl要介護度, 186, y2, 150)
        Place(Label1, 338, y1, 70)
        Label1.Text = "認定期間"
        Place(lbl認定有効期間, 408, y1, 150)
        Place(lblケアマネージャ, 338, y2, 110)
        Place(lbl支援事業所, 448, y2, 110)
        Place(lbl公費減額, 186 + 110, y2, 40)
        Redraw()
    End Sub

    Private Sub Place(ByVal l As Label, ByVal x As Integer, ByVal y As Integer, ByVal w As Integer)
        l.AutoSize = False
        l.SetBounds(x, y, w, 18)
        l.BackColor = Color.Transparent
        Controls.Add(l)
    End Sub

    Public Property _MyMajorNo As en.タブボタン_番号

    Public Property _My氏名_姓() As String
        Get
            Return m姓
        End Get
        Set(ByVal value As String)
            m姓 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My氏名_名() As String
        Get
            Return m名
        End Get
        Set(ByVal value As String)
            m名 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My氏名_姓_カナ() As String
        Get
            Return m姓カナ
        End Get
        Set(ByVal value As String)
            m姓カナ = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My氏名_名_カナ() As String
        Get
            Return m名カナ
        End Get
        Set(ByVal value As String)
            m名カナ = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My性別() As String
        Get
            Return m性別
        End Get
        Set(ByVal value As String)
            m性別 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My生年月日() As Date
        Get
            Return m生年月日
        End Get
        Set(ByVal value As Date)
            m生年月日 = value : Redraw()
        End Set
    End Property
    Public Property _My要介護度() As String
        Get
            Return m要介護度
        End Get
        Set(ByVal value As String)
            m要介護度 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My申請区分() As String
        Get
            Return m申請区分
        End Get
        Set(ByVal value As String)
            m申請区分 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My認定有効期間_開始日() As Date
        Get
            Return m開始日
        End Get
        Set(ByVal value As Date)
            m開始日 = value : Redraw()
        End Set
    End Property
    Public Property _My認定有効期間_終了日() As Date
        Get
            Return m終了日
        End Get
        Set(ByVal value As Date)
            m終了日 = value : Redraw()
        End Set
    End Property
    Public Property _My認定有効期間_文字色() As Color
        Get
            Return m期間文字色
        End Get
        Set(ByVal value As Color)
            m期間文字色 = value : Redraw()
        End Set
    End Property
    Public Property _Myケアマネージャ() As String
        Get
            Return mケアマネージャ
        End Get
        Set(ByVal value As String)
            mケアマネージャ = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _MyIs他支援事業所() As Boolean
        Get
            Return mIs他支援事業所
        End Get
        Set(ByVal value As Boolean)
            mIs他支援事業所 = value : Redraw()
        End Set
    End Property
    Public Property _My他支援事業所番号() As String
        Get
            Return m他支援事業所番号
        End Get
        Set(ByVal value As String)
            m他支援事業所番号 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My他支援事業所名() As String
        Get
            Return m他支援事業所名
        End Get
        Set(ByVal value As String)
            m他支援事業所名 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My他支援事業所_担当者名() As String
        Get
            Return m他支援事業所_担当者名
        End Get
        Set(ByVal value As String)
            m他支援事業所_担当者名 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _My包括支援センター名() As String
        Get
            Return m包括支援センター名
        End Get
        Set(ByVal value As String)
            m包括支援センター名 = If(value, "") : Redraw()
        End Set
    End Property
    Public Property _MyIs公費あり() As Boolean
        Get
            Return mIs公費あり
        End Get
        Set(ByVal value As Boolean)
            mIs公費あり = value : Redraw()
        End Set
    End Property
    Public Property _MyIs負担額減額あり() As Boolean
        Get
            Return mIs負担額減額あり
        End Get
        Set(ByVal value As Boolean)
            mIs負担額減額あり = value : Redraw()
        End Set
    End Property
    ''' <summary>The user's contact details, shown as the name's tool tip.</summary>
    Public Property _My利用者連絡先ツールチップ情報() As String
        Get
            Return m連絡先
        End Get
        Set(ByVal value As String)
            m連絡先 = If(value, "") : Redraw()
        End Set
    End Property

    ''' <summary>The age in whole years on the given day (0 when no birth date is set).</summary>
    Public Shared Function Get年齢(ByVal birth As Date, ByVal 基準日 As Date) As Integer
        If birth = Date.MinValue OrElse birth.Year < 1800 Then Return 0
        Dim age As Integer = 基準日.Year - birth.Year
        If 基準日.Month < birth.Month OrElse (基準日.Month = birth.Month AndAlso 基準日.Day < birth.Day) Then age -= 1
        Return Math.Max(0, age)
    End Function

    Private Shared Function DateText(ByVal d As Date) As String
        If d = Date.MinValue OrElse d.Year < 1800 Then Return ""
        Return d.ToString("yyyy/MM/dd")
    End Function

    Private Sub Redraw()
        If lbl氏名 Is Nothing Then Exit Sub
        lbl氏名.Text = (m姓 & "　" & m名).Trim("　"c)
        lbl氏名カナ.Text = (m姓カナ & " " & m名カナ).Trim()
        mToolTip.SetToolTip(lbl氏名, m連絡先)
        Dim birth As String = DateText(m生年月日)
        lbl性別生年月日.Text = (m性別 & "  " & birth & If(birth = "", "", "（" & Get年齢(m生年月日, Date.Today) & "歳）")).Trim()
        lbl要介護度.Text = (m要介護度 & " " & m申請区分.Trim("　"c, "-"c)).Trim()
        Dim s As String = DateText(m開始日), e As String = DateText(m終了日)
        lbl認定有効期間.Text = If(s = "" AndAlso e = "", "", s & "～" & e)
        lbl認定有効期間.ForeColor = m期間文字色
        lblケアマネージャ.Text = If(mケアマネージャ = "", "", "担当 " & mケアマネージャ)
        If mIs他支援事業所 OrElse m他支援事業所名 <> "" Then
            lbl支援事業所.Text = m他支援事業所名 & If(m他支援事業所_担当者名 = "", "", " " & m他支援事業所_担当者名)
        Else
            lbl支援事業所.Text = m包括支援センター名
        End If
        lbl公費減額.Text = If(mIs公費あり, "公", "") & If(mIs負担額減額あり, "減", "")
    End Sub

End Class
