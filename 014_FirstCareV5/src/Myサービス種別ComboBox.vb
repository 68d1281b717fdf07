''' <summary>
''' Lists service types as cComboData items whose internal key is the type number without padding,
''' optionally restricted to day-service types, with an extra 高齢者住宅 entry when that edition is
''' authenticated. _Selectedbyサービス種別番号 reads and selects items by that key; when a key is not found,
''' the setter clears the selection and the getter then returns an empty string. init must run
''' before any selection by key.
''' </summary>
Public Class Myサービス種別ComboBox
    Inherits ComboBox
    Public Sub init(Optional Is居宅介護支援含む As Boolean = False, Optional is通所系のみ As Boolean = False)
        With Me
            Dim itm As KaigoSeriveTypeInfo
            For Each itm In KaigoSeriveTypeInfos.getサービス種類情報ListOfFC提供サービス有(Is居宅介護支援含む)
                If is通所系のみ Then
                    ' The check takes a two-digit code, so type 5 is passed as "05".
                    If Not c請求_基本.Is通所系OrNot(CInt(itm.サービス種類).ToString("00")) Then
                        '通所系のみなのに通所系ではない場合を除外
                        Continue For
                    End If
                End If
                ' The display text shortens 短期利用 to 短期. The key is the plain number, such as "15"
                ' or "5".
                .Items.Add(New FCLib.cComboData(Replace(itm.getサービス種類と名称, "短期利用", "短期"), CStr(CInt(itm.サービス種類))))
            Next

            If is通所系のみ = False Then
                If FCLib.fc.Is高齢者住宅版_認証済み = True Then
                    ' Added only when the list is not restricted to day services.
                    .Items.Add(New FCLib.cComboData("高齢者住宅", CStr(5)))
                End If
            End If

            If .Items.Count > 0 Then .SelectedIndex = 0
            ' The default key depends on the mode. If no item has that key, the first item is
            ' selected again below.
            If FCLib.fc.Is居住モード Then
                Me._Selectedbyサービス種別番号 = CStr(5)
            Else
                Me._Selectedbyサービス種別番号 = CStr(15)
            End If
            If .SelectedIndex = -1 AndAlso .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub
    Public Property _Selectedbyサービス種別番号() As String
        Get
            If SelectedItem Is Nothing Then Return ""
            Return CType(SelectedItem, FCLib.cComboData).内部キー
        End Get
        Set(value As String)
            Dim mItem As FCLib.cComboData
            For Each mItem In Items
                If mItem.内部キー = value Then
                    SelectedItem = mItem
                    Exit Property
                End If
            Next
            ' No matching key leaves nothing selected, so the getter returns an empty string.
            SelectedIndex = -1
        End Set
    End Property

End Class
