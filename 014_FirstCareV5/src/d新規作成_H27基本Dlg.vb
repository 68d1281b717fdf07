' Modal dialog that asks for a creation date and whether to copy existing data via RadioButton2,
' which is offered only when the constructor gets a positive data count. On OK, the caller reads
' the chosen date from 新規作成日.
Option Strict Off
Option Explicit On
Public Class d新規作成_H27基本Dlg
    Public 新規作成日 As Date
    Private mDataCount As Integer = 0

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        ' Choosing copy with a data count of 0 shows a message and keeps the dialog open.
        If RadioButton2.Checked = True And mDataCount = 0 Then
            MsgBox("複写するデータが存在しません。")
        Else

            Me.DialogResult = Windows.Forms.DialogResult.OK
            新規作成日 = Me.Date作成日._My日付
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Sub New(ByVal DataCount As Integer, Optional defalutCreateDate As Date = Nothing)
        MyBase.New()
        mDataCount = DataCount

        'この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' A count of 0 or less disables copying, while 3 enables it.
        RadioButton2.Enabled = 0 < mDataCount

        If RadioButton2.Enabled = False Then
            chkH27複写する.Enabled = False
        Else
            If RadioButton1.Checked Then
                chkH27複写する.Enabled = False
            End If
        End If
        ' The Nothing default counts as a null date, so the current time is used.
        Date作成日._My日付 = If(FCLib.mAdo.isNullDate(defalutCreateDate), Now, defalutCreateDate)
        Dim str As String = ""
        gbタイトル.Text = str & "  新規作成時のオプション"

    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' The checkbox stays enabled only while RadioButton1 is unchecked.
        If RadioButton1.Checked Then
            chkH27複写する.Enabled = False
        Else
            chkH27複写する.Enabled = True
        End If

    End Sub
End Class
