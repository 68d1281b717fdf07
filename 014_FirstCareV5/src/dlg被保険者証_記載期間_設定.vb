' Dialog for editing a start and end date for the certificate. The caller sets the public 開始日 and
' 終了日 before showing it, and Load copies them into the date controls. OK validates them and writes
' them back, so the fields change only after validation passes, never on Cancel.
Imports FCLib
Public Class dlg被保険者証_記載期間_設定

    Public 開始日 As DateTime
    Public 終了日 As DateTime

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Leaving both dates empty is accepted as no period at all.
        If FCLib.mAdo.isNullDate(date有効期間_開始._My日付) AndAlso _
            FCLib.mAdo.isNullDate(date有効期間_終了._My日付) Then
            '両方nullならOK!!!
        ElseIf DateJpModule.IsDate(date有効期間_開始._My日付) AndAlso _
            Not FCLib.mAdo.isNullDate(date有効期間_終了._My日付) AndAlso _
            DateJpModule.IsDate(date有効期間_終了._My日付) Then
            ' Equal dates are rejected too, since the start must be strictly earlier.
            If date有効期間_開始._My日付 >= date有効期間_終了._My日付 Then
                MsgBox("開始日付が、終了日付よりも未来になっています")
                Return
            End If
            ' Compares the end date with the last day of its own month, so the 15th is rejected
            ' when the month ends on the 30th.
            If FCLib.fc.d日付関係.日付D_Int(date有効期間_終了._My日付) <> FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(date有効期間_終了._My日付)) Then
                MsgBox("終了日付には「月末」を指定してください")
                Return
            End If
        Else
            ' Reached when at least one date is null or invalid; a null start is always rejected
            ' here.
            If FCLib.mAdo.isNullDate(date有効期間_開始._My日付) OrElse _
                Not DateJpModule.IsDate(date有効期間_開始._My日付) Then
                MsgBox("正しい開始日付を指定してください")
                Return
            Else
                If Not DateJpModule.IsDate(date有効期間_終了._My日付) Then
                    MsgBox("正しい終了日付を指定してください")
                    Return
                End If
                ' The month-end rule applies only when an end date is filled in.
                If Not FCLib.mAdo.isNullDate(date有効期間_終了._My日付) Then
                    If FCLib.fc.d日付関係.日付D_Int(date有効期間_終了._My日付) <> FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(date有効期間_終了._My日付)) Then
                        MsgBox("終了日付には「月末」を指定してください")
                        Return
                    End If
                End If
            End If
        End If


        開始日 = date有効期間_開始._My日付
        終了日 = date有効期間_終了._My日付
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg表示期間_設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        date有効期間_開始._My日付 = 開始日
        date有効期間_終了._My日付 = 終了日


    End Sub
End Class
