''' <summary>
''' One bound item of a data class: the screen control (and its kind), the DB column named in the
''' control's Tag as "項目名,タイプ,長さ,値" and the data class's field it maps to. The fourth part is a
''' radio button's value (a radio button with none stands for its Text), or 反 for a check box whose value is
''' stored inverted.
''' </summary>
Public Class cItemData
    Public 画面_コントロール As Control
    Public 画面_項目タイプ As String = ""
    Public DB_項目名 As String = ""
    Public DB_タイプ As String = ""
    Public DB_長さ As Integer = 0
    Public ラジオボタン値 As String = ""
    Public Is値反転 As Boolean = False
    Public FI_項目 As Reflection.FieldInfo
    ''' <summary>The order of the item in a detail list (its place in the list, from SetDetailソート番号).</summary>
    Public Detailソート番号 As Integer = 0

    ''' <summary>Fills the DB part from a tag "項目名,タイプ,長さ,値".</summary>
    Public Sub SetTag(ByVal tag As String)
        Dim p() As String = If(tag, "").Split(","c)
        DB_項目名 = p(0).Trim()
        DB_タイプ = If(p.Length > 1, p(1).Trim(), "")
        DB_長さ = If(p.Length > 2, Global.FCLib.fc.fc.ToInt(p(2)), 0)
        Dim v As String = If(p.Length > 3, p(3).Trim(), "")
        If v = "反" Then
            Is値反転 = True
        Else
            ラジオボタン値 = v
        End If
    End Sub

    ''' <summary>Adds an item for a control (or, with no control, for a field alone) to the list.</summary>
    Public Shared Sub Add(ByVal list As List(Of cItemData), ByVal ctl As Control, ByVal type As String, ByVal tag As String, ByVal field As Reflection.FieldInfo)
        Dim item As New cItemData With {.画面_コントロール = ctl, .画面_項目タイプ = If(type, ""), .FI_項目 = field}
        item.SetTag(tag)
        list.Add(item)
    End Sub

    ''' <summary>The field's value in the given data object.</summary>
    Public Function GetValue(ByVal data As Object) As Object
        If FI_項目 Is Nothing OrElse data Is Nothing Then Return Nothing
        Return FI_項目.GetValue(data)
    End Function
    Public Sub SetValue(ByVal data As Object, ByVal value As Object)
        If FI_項目 Is Nothing OrElse data Is Nothing Then Exit Sub
        FI_項目.SetValue(data, value)
    End Sub

    ''' <summary>
    ''' Writes the field's value of the data object into the current row's column. A value that differs
    ''' from the row's old one is listed as "項目名:旧値→新値" for the change log. Strings are stored encoded
    ''' (read back with GetDecodeString).
    ''' </summary>
    Public Shared Sub SaveVal(ByVal adoObj As Global.FCLib.cAdo, ByVal item As cItemData, ByVal data As Object, ByVal changes As List(Of String))
        If item.FI_項目 Is Nothing OrElse item.DB_タイプ = "未定義" Then Exit Sub
        Dim col As String = item.DB_項目名
        Dim t As Type = item.FI_項目.FieldType
        Dim v As Object = item.GetValue(data)
        Dim oldStr As String, newStr As String
        If t Is GetType(String) Then
            oldStr = adoObj.GetDecodeString(col) : newStr = CStr(If(v, ""))
            adoObj.SetString(col, Global.FCLib.fc.fc.s文字関係.EncodeChar(newStr, True))
        ElseIf t Is GetType(Boolean) Then
            oldStr = adoObj.GetBoolean(col).ToString : newStr = CBool(v).ToString
            adoObj.SetBoolean(col, CBool(v))
        ElseIf t Is GetType(Integer) Then
            oldStr = adoObj.GetInt(col).ToString : newStr = CInt(v).ToString
            adoObj.SetInt(col, CInt(v))
        ElseIf t Is GetType(DateTime) Then
            oldStr = adoObj.GetDate(col).ToString : newStr = CDate(v).ToString
            adoObj.SetDate(col, CDate(v))
        Else
            Exit Sub '未実装
        End If
        If changes IsNot Nothing AndAlso oldStr <> newStr Then changes.Add(col & ":" & oldStr & "→" & newStr)
    End Sub

    ''' <summary>Shows the field's value in the item's control (check box inverted by 反, a radio button
    ''' checked when the value equals its radio value, a date/time control through its value, a combo by
    ''' selecting the cComboData item whose key is the value, else through its text).</summary>
    Public Shared Sub DispVal(ByVal item As cItemData, ByVal data As Object)
        Dim ctl As Control = item.画面_コントロール
        If ctl Is Nothing OrElse item.FI_項目 Is Nothing Then Exit Sub
        Dim v As Object = item.GetValue(data)
        If TypeOf ctl Is RadioButton Then
            DirectCast(ctl, RadioButton).Checked = (Convert.ToString(v) = If(item.ラジオボタン値 = "", ctl.Text, item.ラジオボタン値) OrElse (TypeOf v Is Boolean AndAlso item.ラジオボタン値 = "" AndAlso CBool(v)))
        ElseIf TypeOf ctl Is CheckBox Then
            DirectCast(ctl, CheckBox).Checked = (If(TypeOf v Is Boolean, CBool(v), Convert.ToString(v) = "1" OrElse LCase(Convert.ToString(v)) = "true") Xor item.Is値反転)
        ElseIf TypeOf ctl Is DateTimePicker Then
            If TypeOf v Is Date AndAlso CDate(v) > DateTimePicker.MinimumDateTime Then DirectCast(ctl, DateTimePicker).Value = CDate(v)
        ElseIf TypeOf ctl Is NumericUpDown Then
            If TypeOf v Is Integer AndAlso CInt(v) <> Integer.MinValue Then DirectCast(ctl, NumericUpDown).Value = CInt(v)
        ElseIf TextProperty(ctl) IsNot Nothing AndAlso TypeOf v Is String Then
            TextProperty(ctl).SetValue(ctl, v, Nothing)
        ElseIf DateProperty(ctl) IsNot Nothing AndAlso TypeOf v Is Date Then
            DateProperty(ctl).SetValue(ctl, v, Nothing)
        Else
            Dim s As String
            If TypeOf v Is Integer Then
                s = If(CInt(v) = Integer.MinValue, "", CInt(v).ToString)
            ElseIf TypeOf v Is Date Then
                s = If(CDate(v) = Date.MinValue, "", CDate(v).ToString)
            Else
                s = Convert.ToString(v)
            End If
            Dim keyItem As cComboData = ComboItemByKey(ctl, s)
            If keyItem IsNot Nothing Then
                DirectCast(ctl, ComboBox).SelectedItem = keyItem
            Else
                ctl.Text = s
            End If
        End If
    End Sub

    ''' <summary>Reads the item's control back into the field (the reverse of DispVal: a list-only combo's
    ''' selected cComboData gives its key, a combo the user can type into gives its text); an unchecked radio
    ''' button leaves the field alone, so the checked one of a group sets it.</summary>
    Public Shared Sub ReadVal(ByVal item As cItemData, ByVal data As Object)
        Dim ctl As Control = item.画面_コントロール
        If ctl Is Nothing OrElse item.FI_項目 Is Nothing Then Exit Sub
        Dim t As Type = item.FI_項目.FieldType
        Dim v As Object
        If TypeOf ctl Is RadioButton Then
            If Not DirectCast(ctl, RadioButton).Checked Then Exit Sub
            v = If(t Is GetType(Boolean), CObj(True), If(item.ラジオボタン値 = "", ctl.Text, item.ラジオボタン値))
        ElseIf TypeOf ctl Is CheckBox Then
            v = DirectCast(ctl, CheckBox).Checked Xor item.Is値反転
        ElseIf TypeOf ctl Is DateTimePicker Then
            v = DirectCast(ctl, DateTimePicker).Value
        ElseIf TypeOf ctl Is NumericUpDown Then
            v = CInt(DirectCast(ctl, NumericUpDown).Value)
        ElseIf TextProperty(ctl) IsNot Nothing Then
            v = TextProperty(ctl).GetValue(ctl, Nothing)
        ElseIf DateProperty(ctl) IsNot Nothing Then
            v = DateProperty(ctl).GetValue(ctl, Nothing)
        ElseIf TypeOf ctl Is ComboBox AndAlso TypeOf DirectCast(ctl, ComboBox).SelectedItem Is cComboData AndAlso DirectCast(ctl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then
            v = DirectCast(DirectCast(ctl, ComboBox).SelectedItem, cComboData).内部キー
        Else
            v = ctl.Text
        End If
        If t Is GetType(String) Then
            ' A text box's text comes with CR LF line breaks, as on Windows (under Mono Enter gives a lone LF).
            item.SetValue(data, If(TypeOf v Is Boolean, If(CBool(v), "1", "0"), Global.FCLib.fc.fc.s文字関係.ToCrLf(Convert.ToString(v))))
        ElseIf t Is GetType(Boolean) Then
            item.SetValue(data, If(TypeOf v Is Boolean, v, Convert.ToString(v) = "1" OrElse LCase(Convert.ToString(v)) = "true"))
        ElseIf t Is GetType(Integer) Then
            item.SetValue(data, If(IsNumeric(v), CInt(v), Integer.MinValue))
        ElseIf t Is GetType(DateTime) Then
            ' A time typed alone (a time box's "10:30") stands on the base date of times, not in year 1.
            Dim d As Date = If(IsDate(v), CDate(v), Date.MinValue)
            item.SetValue(data, If(TypeOf v Is String AndAlso IsDate(v) AndAlso d.Date = Date.MinValue.Date, mAdo.時刻の基準日 + d.TimeOfDay, d))
        End If
    End Sub

    ''' <summary>The combo's cComboData item whose key (内部キー) is the value, or Nothing.</summary>
    Private Shared Function ComboItemByKey(ByVal ctl As Control, ByVal value As String) As cComboData
        If Not TypeOf ctl Is ComboBox Then Return Nothing
        For Each o As Object In DirectCast(ctl, ComboBox).Items
            Dim cd As cComboData = TryCast(o, cComboData)
            If cd IsNot Nothing AndAlso cd.内部キー = value Then Return cd
        Next
        Return Nothing
    End Function

    ''' <summary>The text property of the program's own history combos (_Myデータ取得または設定; their Text is the
    ''' user control's own, not the combo's).</summary>
    Private Shared Function TextProperty(ByVal ctl As Control) As Reflection.PropertyInfo
        Dim p As Reflection.PropertyInfo = ctl.GetType.GetProperty("_Myデータ取得または設定")
        If p IsNot Nothing AndAlso p.PropertyType Is GetType(String) Then Return p
        Return Nothing
    End Function

    ''' <summary>The date property of the program's own date/time controls (_My日付).</summary>
    Private Shared Function DateProperty(ByVal ctl As Control) As Reflection.PropertyInfo
        For Each n As String In {"_My日付"}
            Dim p As Reflection.PropertyInfo = ctl.GetType.GetProperty(n)
            If p IsNot Nothing AndAlso p.PropertyType Is GetType(Date) Then Return p
        Next
        Return Nothing
    End Function
End Class
