' Edits one death record (terminal-care category, death date and time, and place of death) in a
' modal dialog. The caller fills the public fields and shows the form. Load copies those fields
' into the controls and only then attaches the place handlers. OK checks the input, writes the
' results back into the same fields and returns DialogResult.OK. Cancel returns
' DialogResult.Cancel without running that write-back.
Imports System.Windows.Forms
Imports FCLib
Imports FCLib.fc.d日付関係


Public Class dlg詳細_死亡の状況

    ''' <summary>
    ''' Holds "1" or "2" after OK. On Load, any other value leaves both category buttons unchecked,
    ''' so OK then asks for a category.
    ''' </summary>
    Public dターミナルケア_区分 As String
    Public d死亡の状況_年月日 As DateTime
    ''' <summary>
    ''' After OK this holds the death date combined with the entered time, not the time alone.
    ''' </summary>
    Public d死亡の状況_時刻 As DateTime
    ''' <summary>
    ''' Stored as a numbered label such as "3.医療機関". Load recognises only these exact five strings.
    ''' </summary>
    Public d死亡の状況_場所 As String
    Public d死亡の状況_場所_その他 As String

    ''' <summary>
    ''' The checks run in a fixed order and stop at the first failure with a message, leaving the
    ''' dialog open and the fields unchanged.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If Not (rb区分1.Checked Or rb区分2.Checked) Then
            MsgBox("区分を選択してください")
            Exit Sub
        End If

        If mAdo.isNullDate(MyD死亡の状況_年月日._My日付) Then
            MsgBox("死亡日を入力してください")
            Exit Sub
        End If

        If "" = MyT死亡の状況_時刻.Text Then
            MsgBox("死亡時刻を入力してください")
            Exit Sub
        End If

        If Not (rdo死亡の状況_場所_1.Checked OrElse rdo死亡の状況_場所_2.Checked OrElse rdo死亡の状況_場所_3.Checked OrElse rdo死亡の状況_場所_4.Checked OrElse rdo死亡の状況_場所_5.Checked) Then
            MsgBox("死亡場所を選択してください")
            Exit Sub
        End If

        If rdo死亡の状況_場所_5.Checked Then
            If "" = txt死亡の状況_場所_その他.Text Then
                MsgBox("その他の死亡場所を入力してください")
                Exit Sub
            End If
        End If


        'OKチェック時に結果を各変数へ格納後、閉じる
        If rb区分1.Checked Then
            dターミナルケア_区分 = "1"
        Else
            If rb区分2.Checked Then
                dターミナルケア_区分 = "2"
            End If
        End If



        d死亡の状況_年月日 = MyD死亡の状況_年月日._My日付
        If "" <> MyT死亡の状況_時刻.Text Then
            ' The date is rendered with 西暦YMD and joined to the time text with a space, then
            ' parsed by DateJp.CDate. An unparsable time text will make this call fail rather than
            ' fall back to a default.
            d死亡の状況_時刻 = DateJp.CDate(西暦YMD(MyD死亡の状況_年月日._My日付) & " " & MyT死亡の状況_時刻.Text)
        End If



        If rdo死亡の状況_場所_1.Checked Then
            d死亡の状況_場所 = "1.自宅"
        Else
            If rdo死亡の状況_場所_2.Checked Then
                d死亡の状況_場所 = "2.施設"
            Else
                If rdo死亡の状況_場所_3.Checked Then
                    d死亡の状況_場所 = "3.医療機関"
                Else
                    If rdo死亡の状況_場所_4.Checked Then
                        d死亡の状況_場所 = "4.死亡"
                    Else
                        If rdo死亡の状況_場所_5.Checked Then
                            d死亡の状況_場所 = "5.その他"
                            ' This uses the same Mid_半角文字数指定 call with 200 as Load, so saved and
                            ' reloaded text pass through identical handling.
                            d死亡の状況_場所_その他 = fc.s文字関係.Mid_半角文字数指定(txt死亡の状況_場所_その他.Text, 200, False)
                        End If
                    End If
                End If
            End If
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting any place except 5 clears and disables the free-text box and blanks the field
    ''' right away, even if the dialog is later cancelled.
    ''' </summary>
    Private Sub 死亡の状況Changed(ByVal sender As Object, ByVal e As System.EventArgs)

        If rdo死亡の状況_場所_5.Checked Then
            txt死亡の状況_場所_その他.Enabled = True
        Else
            txt死亡の状況_場所_その他.Text = ""
            txt死亡の状況_場所_その他.Enabled = False
            d死亡の状況_場所_その他 = ""
        End If

    End Sub

    ''' <summary>
    ''' Unchecks every place button and empties the free-text box and its field, so OK will then
    ''' demand a place.
    ''' </summary>
    Private Sub btnクリア_死亡場所_ボタン_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        rdo死亡の状況_場所_1.Checked = False
        rdo死亡の状況_場所_2.Checked = False
        rdo死亡の状況_場所_3.Checked = False
        rdo死亡の状況_場所_4.Checked = False
        rdo死亡の状況_場所_5.Checked = False
        txt死亡の状況_場所_その他.Text = ""
        d死亡の状況_場所_その他 = ""

        Me.Refresh()

    End Sub

    Private Sub dlg詳細_死亡の状況_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If dターミナルケア_区分 = "1" Then
            rb区分1.Checked = True
        Else
            If dターミナルケア_区分 = "2" Then
                rb区分2.Checked = True
            End If
        End If

        MyD死亡の状況_年月日._My日付 = d死亡の状況_年月日
        ' A null time leaves the time box as it is, so OK's check for an empty time text still
        ' applies.
        If Not mAdo.isNullDate(d死亡の状況_時刻) Then
            MyT死亡の状況_時刻.Text = 時間HM(d死亡の状況_時刻, False)
        End If

        '場所
        rdo死亡の状況_場所_1.Checked = False
        rdo死亡の状況_場所_2.Checked = False
        rdo死亡の状況_場所_3.Checked = False
        rdo死亡の状況_場所_4.Checked = False
        rdo死亡の状況_場所_5.Checked = False

        Select Case d死亡の状況_場所
            Case "1.自宅"
                rdo死亡の状況_場所_1.Checked = True
                txt死亡の状況_場所_その他.Enabled = False
            Case "2.施設"
                rdo死亡の状況_場所_2.Checked = True
                txt死亡の状況_場所_その他.Enabled = False
            Case "3.医療機関"
                rdo死亡の状況_場所_3.Checked = True
                txt死亡の状況_場所_その他.Enabled = False
            Case "4.死亡"
                rdo死亡の状況_場所_4.Checked = True
                txt死亡の状況_場所_その他.Enabled = False
            Case "5.その他"
                rdo死亡の状況_場所_5.Checked = True
                txt死亡の状況_場所_その他.Enabled = True
                txt死亡の状況_場所_その他.Text = fc.s文字関係.Mid_半角文字数指定(d死亡の状況_場所_その他, 200, False)
        End Select

        ' The handlers are attached only after the controls are filled, so setting Checked above
        ' does not fire 死亡の状況Changed and wipe the loaded その他 text.
        AddHandler btnクリア_死亡場所.Click, AddressOf btnクリア_死亡場所_ボタン_Click
        AddHandler rdo死亡の状況_場所_1.CheckedChanged, AddressOf 死亡の状況Changed
        AddHandler rdo死亡の状況_場所_2.CheckedChanged, AddressOf 死亡の状況Changed
        AddHandler rdo死亡の状況_場所_3.CheckedChanged, AddressOf 死亡の状況Changed
        AddHandler rdo死亡の状況_場所_4.CheckedChanged, AddressOf 死亡の状況Changed
        AddHandler rdo死亡の状況_場所_5.CheckedChanged, AddressOf 死亡の状況Changed

    End Sub

End Class
