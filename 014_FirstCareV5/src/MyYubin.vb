''' <summary>
''' A postcode box. When a complete code (7 digits, with or without "-") is typed and left, the
''' address is looked up in the postcode dictionary and Searched reports it (prefecture, city, area).
''' </summary>
Partial Public Class MyYubin
    Inherits System.Windows.Forms.UserControl

    ''' <summary>An address found for a postcode.</summary>
    Public Class Yubin_Address
        Public Property PrefectureKanji As String = ""
        Public Property CityKanji As String = ""
        Public Property AreaKanji As String = ""
    End Class

    Public Event Searched(ByVal sender As MyYubin, ByVal addr As Yubin_Address)

    Friend WithEvents TextBox1 As New TextBox
    Private mLastSearched As String = ""

    Public Sub New()
        TextBox1.Dock = DockStyle.Fill
        TextBox1.MaxLength = 8
        TextBox1.ImeMode = ImeMode.Disable
        Controls.Add(TextBox1)
        Me.Height = TextBox1.Height
    End Sub

    ''' <summary>True when the last complete code gave an address.</summary>
    Public Property is郵便番号住所取得可能 As Boolean

    ''' <summary>The postcode as "123-4567" (as typed when it is not 7 digits).</summary>
    Public Property _My郵便番号() As String
        Get
            Return Format郵便番号(TextBox1.Text)
        End Get
        Set(ByVal value As String)
            TextBox1.Text = Format郵便番号(value)
            mLastSearched = Digits(TextBox1.Text)
        End Set
    End Property

    <System.ComponentModel.Browsable(True)>
    Public Overrides Property Text() As String
        Get
            Return _My郵便番号
        End Get
        Set(ByVal value As String)
            _My郵便番号 = value
        End Set
    End Property

    Private Shared Function Digits(ByVal s As String) As String
        Return New String(If(s, "").Where(Function(c) Char.IsDigit(c)).Select(Function(c) ChrW(AscW(c) - If(c >= "０"c AndAlso c <= "９"c, &HFF10 - &H30, 0))).ToArray())
    End Function

    ''' <summary>"1234567" and "123-4567" (full-width digits too) give "123-4567"; other text stays as it is.</summary>
    Public Shared Function Format郵便番号(ByVal s As String) As String
        Dim d As String = Digits(s)
        If d.Length = 7 Then Return d.Substring(0, 3) & "-" & d.Substring(3)
        Return If(s, "").Trim()
    End Function

    ''' <summary>Looks the address up (prefecture, city, area), or leaves it Nothing.</summary>
    Partial Private Sub Find住所(ByVal code As String, ByRef addr As Yubin_Address)
    End Sub

    ''' <summary>Looks up a complete code typed since the last search and reports the address found.</summary>
    Public Sub Search()
        Dim d As String = Digits(TextBox1.Text)
        If d.Length <> 7 OrElse d = mLastSearched Then Exit Sub
        mLastSearched = d
        TextBox1.Text = Format郵便番号(d)
        Dim addr As Yubin_Address = Nothing
        Find住所(TextBox1.Text, addr)
        is郵便番号住所取得可能 = addr IsNot Nothing
        If addr IsNot Nothing Then OnSearched(addr)
    End Sub

    Protected Overridable Sub OnSearched(ByVal addr As Yubin_Address)
        RaiseEvent Searched(Me, addr)
    End Sub

    Private Sub TextBox1_Leave(sender As Object, e As EventArgs) Handles TextBox1.Leave
        Search()
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Search()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        OnTextChanged(e)
    End Sub

End Class

''' <summary>
''' The postcode box that also fills the address boxes it is tied to (_p入力_都道府県 /
''' _p入力_市区町村: history combos or text boxes, _p入力_住所: the rest of the address) when an
''' address is found.
''' </summary>
Public Class cMy郵便番号
    Inherits MyYubin

    Public Property _p入力_都道府県 As Control
    Public Property _p入力_市区町村 As Control
    Public Property _p入力_住所 As Control

    Protected Overrides Sub OnSearched(ByVal addr As Yubin_Address)
        Set入力(_p入力_都道府県, addr.PrefectureKanji)
        Set入力(_p入力_市区町村, addr.CityKanji)
        Set入力(_p入力_住所, addr.AreaKanji)
        MyBase.OnSearched(addr)
    End Sub

    Private Shared Sub Set入力(ByVal target As Control, ByVal value As String)
        If target Is Nothing Then Exit Sub
        If TypeOf target Is TextBoxBase Then
            target.Text = value
        Else
            ' the history combos take their value through _Myデータ取得または設定
            CObj(target)._Myデータ取得または設定 = value
        End If
    End Sub

End Class
