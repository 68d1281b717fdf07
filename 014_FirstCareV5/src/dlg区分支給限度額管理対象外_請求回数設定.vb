''' <summary>
''' Edits the number of claims sent to 国保連 but stores it as an excess count, 超過回数 = 最大回数 − entered.
''' Int32.MinValue means unset for both fields. Load converts back for display, so a maximum of 10
''' with an excess of 3 shows 7. OK returns Int32.MinValue when the box is blank.
''' </summary>
Public Class dlg区分支給限度額管理対象外_請求回数設定
    Public 最大回数 As Integer = Int32.MinValue
    Public 超過回数 As Integer = Int32.MinValue


    Private Sub dlg区分支給限度額管理対象外_超過回数設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MyNumeric_国保連請求回数.TextBox1.MaxLength = 3

        If Int32.MinValue <> 超過回数 Then
            MyNumeric_国保連請求回数.Text = (最大回数 - 超過回数).ToString
        Else
            MyNumeric_国保連請求回数.Text = ""
        End If

        If Int32.MinValue <> 最大回数 Then
            lbl最大回数.Text = " / " & 最大回数.ToString
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        '超過回数の戻り値を設定  
        Dim v超過回数 As Integer = -1
        If "" = MyNumeric_国保連請求回数.Text Then
            超過回数 = Int32.MinValue
        Else
            v超過回数 = MyNumeric_国保連請求回数.Text
            ' An entry above the maximum shows a message and leaves the dialog open with nothing
            ' changed.
            If 最大回数 < v超過回数 Then
                MsgBox("国保連請求回数が、算定回数を超えることはできません。")
                Exit Sub
            End If
            超過回数 = 最大回数 - v超過回数
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    '''<summary>
    ''' ダイアログのデフォルト コンストラクタ
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
