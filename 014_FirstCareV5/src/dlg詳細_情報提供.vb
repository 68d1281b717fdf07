''' <summary>
''' A modal dialog that edits one information-provision record whose recipient is one of three
''' categories, each with its own summary and name kept in public fields. The caller sets the
''' category code ("1", "2" or "3") and these fields before showing it, and reads them back after an
''' OK result. Load selects the matching radio button and fills the controls from that category's
''' stored values. On OK, validated input is written only to the chosen category's fields; the other
''' categories keep their values.
''' </summary>
Public Class dlg詳細_情報提供

    Public d提供先区分 As String

    Public d提供した情報の概要_市区町村 As String
    Public d提供した情報の概要_学校 As String
    Public d提供した情報の概要_医療機関 As String

    Public d情報提供先の市区町村の名称 As String
    Public d情報提供先の学校の名称 As String
    Public d情報提供先の医療機関の名称 As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' All three can be unchecked only if the caller's code was not "1" to "3", so Load
        ' selected nothing and the user has not picked a category.
        If Me.rb区分1.Checked = False And Me.rb区分2.Checked = False And Me.rb区分3.Checked = False Then
            MsgBox("区分 を選択してください")
            Exit Sub
        End If
        If "" = Me.txt提供した情報の概要.Text Then
            MsgBox("提供した情報の概要 を入力してください")
            Exit Sub
        End If
        If "" = Me.hist情報提供先の名称._Myデータ取得または設定 Then
            MsgBox("情報提供先の名称 を入力してください")
            Exit Sub
        End If
        ' The summary is cut to 500 and the name to 200 by the library's half-width count; this
        ' one name variable feeds every category despite its name.
        Dim w_txt提供した情報の概要 As String = FCLib.fc.s文字関係.Mid_半角文字数指定(Me.txt提供した情報の概要.Text, 500, False)
        Dim w_txt情報提供先の市区町村の名称 As String = FCLib.fc.s文字関係.Mid_半角文字数指定(Me.hist情報提供先の名称._Myデータ取得または設定, 200, False)
        If Me.rb区分1.Checked = True Then
            Me.d提供先区分 = "1"
            Me.d提供した情報の概要_市区町村 = w_txt提供した情報の概要
            Me.d情報提供先の市区町村の名称 = w_txt情報提供先の市区町村の名称
        ElseIf Me.rb区分2.Checked = True Then
            Me.d提供先区分 = "2"
            Me.d提供した情報の概要_学校 = w_txt提供した情報の概要
            Me.d情報提供先の学校の名称 = w_txt情報提供先の市区町村の名称
        ElseIf Me.rb区分3.Checked = True Then
            Me.d提供先区分 = "3"
            Me.d提供した情報の概要_医療機関 = w_txt提供した情報の概要
            Me.d情報提供先の医療機関の名称 = w_txt情報提供先の市区町村の名称
        End If

        Me.hist情報提供先の名称._Myデータ保存("")
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg詳細_情報提供_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'ラジオボタンの選択状態を初期化
        Select Case Me.d提供先区分
            Case "1"
                rb区分1.Checked = True
                ' Stored summaries are decoded for display, but OK stores the edited text without
                ' encoding it again.
                Me.txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(Me.d提供した情報の概要_市区町村, True)
                Me.hist情報提供先の名称._Myデータ取得または設定 = Me.d情報提供先の市区町村の名称
            Case "2"
                rb区分2.Checked = True
                Me.txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(Me.d提供した情報の概要_学校, True)
                Me.hist情報提供先の名称._Myデータ取得または設定 = Me.d情報提供先の学校の名称
            Case "3"
                rb区分3.Checked = True
                Me.txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(Me.d提供した情報の概要_医療機関, True)
                Me.hist情報提供先の名称._Myデータ取得または設定 = Me.d情報提供先の医療機関の名称
        End Select

        ' The handlers are attached only after the initial selection, so setting Checked above
        ' does not run rb区分_CheckedChanged.
        AddHandler Me.rb区分1.CheckedChanged, AddressOf rb区分_CheckedChanged
        AddHandler Me.rb区分2.CheckedChanged, AddressOf rb区分_CheckedChanged
        AddHandler Me.rb区分3.CheckedChanged, AddressOf rb区分_CheckedChanged

    End Sub

    ''' <summary>
    ''' Reloads both controls from the sender's stored values, so unsaved typing is replaced when
    ''' the category changes.
    ''' </summary>
    Private Sub rb区分_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If sender.Equals(Me.rb区分1) Then
            Me.txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(Me.d提供した情報の概要_市区町村, True)
            Me.hist情報提供先の名称._Myデータ取得または設定 = Me.d情報提供先の市区町村の名称
        ElseIf sender.Equals(Me.rb区分2) Then
            Me.txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(Me.d提供した情報の概要_学校, True)
            Me.hist情報提供先の名称._Myデータ取得または設定 = Me.d情報提供先の学校の名称
        ElseIf sender.Equals(Me.rb区分3) Then
            Me.txt提供した情報の概要.Text = FCLib.fc.s文字関係.DecodeChar(Me.d提供した情報の概要_医療機関, True)
            Me.hist情報提供先の名称._Myデータ取得または設定 = Me.d情報提供先の医療機関の名称
        End If

    End Sub

End Class
