Imports FCLib

''' <summary>A drop-down of the valid staff (name shown, staff code as the item's key), filled by _InitCombo.</summary>
Public Class MyCombo職員情報
    Inherits System.Windows.Forms.ComboBox

    ''' <summary>Fills the list with the valid staff from the cache.</summary>
    Public Overridable Sub _InitCombo()
        Me.BeginUpdate()
        Me.Items.Clear()
        Add職員(Function(rd) True)
        Me.EndUpdate()
    End Sub

    Protected Sub Add職員(ByVal isTarget As Func(Of cデータ_ログイン, Boolean))
        If mCashManager.mSyokuinJoho Is Nothing Then Exit Sub
        For Each rd As cデータ_ログイン In mCashManager.mSyokuinJoho
            If rd Is Nothing OrElse Not rd.IsYuko Then Continue For
            If Not isTarget(rd) Then Continue For
            Me.Items.Add(New cComboData(rd.Sei & " " & rd.Mei, rd.SyokuinCode))
        Next
    End Sub

    ''' <summary>The staff code of the selected item ("" when none); setting it selects that staff member.</summary>
    Public Property _Selected職員Key() As String
        Get
            Dim cd As cComboData = TryCast(Me.SelectedItem, cComboData)
            Return If(cd Is Nothing, "", cd.内部キー)
        End Get
        Set(ByVal value As String)
            For i As Integer = 0 To Me.Items.Count - 1
                Dim cd As cComboData = TryCast(Me.Items(i), cComboData)
                If cd IsNot Nothing AndAlso cd.内部キー = value Then
                    Me.SelectedIndex = i
                    Exit Property
                End If
            Next
            Me.SelectedIndex = -1
        End Set
    End Property

End Class

''' <summary>
''' The staff drop-down of the search and print dialogs: optionally a leading blank item
''' (_空行のキャプション) and only the staff registered for one service type (_指定サービス種類).
''' </summary>
Public Class MyCombo職員情報_検索
    Inherits MyCombo職員情報

    ''' <summary>Service types whose staff registration (職員区分NN) limits the list.</summary>
    Public Enum _指定サービス種類列挙体
        未設定 = 0
        訪問介護 = 11
        訪問入浴 = 12
        訪問看護 = 13
        訪問リハ = 14
        通所介護 = 15
        通所リハ = 16
        居宅介護支援 = 43
    End Enum

    Public Property _Isリスト先頭に空行あり As Boolean
    Public Property _空行のキャプション As String = ""
    Public Property _指定サービス種類 As _指定サービス種類列挙体 = _指定サービス種類列挙体.未設定

    ''' <summary>True when the staff member is registered for the service type (未設定: everyone).</summary>
    Public Shared Function Is指定サービス種類の職員(ByVal rd As cデータ_ログイン, ByVal 種類 As _指定サービス種類列挙体) As Boolean
        If 種類 = _指定サービス種類列挙体.未設定 Then Return True
        Dim f As System.Reflection.FieldInfo = GetType(cデータ_ログイン).GetField("職員区分" & CInt(種類).ToString())
        If f Is Nothing Then Return True
        Dim v As String = CStr(If(f.GetValue(rd), ""))
        Return v <> "" AndAlso v <> "0"
    End Function

    Public Overrides Sub _InitCombo()
        _InitCombo検索(Nothing)
    End Sub

    ''' <summary>Fills the list with the staff the finder accepts (Nothing: all) and keeps _Selected職員Key.</summary>
    Public Sub _InitCombo検索(ByVal finder As Finder職員情報)
        Dim key As String = _Selected職員Key
        Me.BeginUpdate()
        Me.Items.Clear()
        If _Isリスト先頭に空行あり Then Me.Items.Add(New cComboData(If(_空行のキャプション, ""), ""))
        Add職員(Function(rd) Is指定サービス種類の職員(rd, _指定サービス種類) AndAlso (finder Is Nothing OrElse finder.IsMatch(rd)))
        Me.EndUpdate()
        _Selected職員Key = key
    End Sub

End Class
