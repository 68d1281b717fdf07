' Edits one rehabilitation start date for a bulk setting. The caller fills the public fields
' before showing the dialog. The load handler copies the date into the date picker and shows the
' allowed period. On OK the picked date is checked against the lower and upper limits, and it is
' written back only when the dialog returns OK.
Imports FCLib

Public Class dlg一括設定_リハビリ起算日

    Public リハビリ起算日_名称 As String '値の名称。 画面題名などに使用する。

    Public リハビリ起算日 As Date '[参照呼出]から渡される置換する値。[参照戻し]に渡す値。

    Public サービス種類 As Integer '[参照呼出]から渡されるサービス種類コード。64:訪問リハビリテーション

    Public リハビリ起算日_三ヶ月の月内下限 As Date '[参照呼出]から渡される置換する値。[参照戻し]に渡す値。
    Public リハビリ起算日_三ヶ月の月内上限 As Date '[参照呼出]から渡される置換する値。[参照戻し]に渡す値。
    Public 現在の加算値 As String

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty picker means clearing the date. This is allowed only when no upper limit was
        ' passed; otherwise the user is asked to enter a date and the dialog stays open.
        If mAdo.isNullDate(MyDate1._My日付) Then
            If mAdo.isNullDate(リハビリ起算日_三ヶ月の月内上限) Then
                If MsgBox(リハビリ起算日_名称 + "をクリアしますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then

                    Exit Sub
                End If
                リハビリ起算日 = Nothing

                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                MsgBox(リハビリ起算日_名称 + "を設定してください。")

            End If

        Else
            リハビリ起算日 = MyDate1._My日付

            '範囲チェック
            Dim msg As String = "３月以内"
            Dim isKagoku_NG = False
            ' A non-zero value means at least one limit was supplied, so the range check runs. The
            ' value 3 is only ever compared against zero.
            Dim HanbetsuMode = 0
            '訪問リハビリテーション の場合、下限範囲内があれば優先判定
            If 64 = サービス種類 AndAlso mAdo.isNullDate(リハビリ起算日_三ヶ月の月内下限) = False Then
                HanbetsuMode = 3
            ElseIf mAdo.isNullDate(リハビリ起算日_三ヶ月の月内上限) = False Then
                HanbetsuMode = 3
            End If
            If HanbetsuMode > 0 Then

                Dim 上限 As Date = リハビリ起算日_三ヶ月の月内上限
                Dim 下限 As Date = リハビリ起算日_三ヶ月の月内下限

                ' For service 64 the start must not be after the lower limit, and the day before
                ' three months after the start must not fall before the upper limit.
                If 64 = サービス種類 Then
                    isKagoku_NG = (mAdo.isNullDate(リハビリ起算日_三ヶ月の月内下限) = False AndAlso リハビリ起算日 > リハビリ起算日_三ヶ月の月内下限) _
                        OrElse (mAdo.isNullDate(リハビリ起算日_三ヶ月の月内上限) = False AndAlso fc.d日付関係.三ヶ月後の前日(リハビリ起算日) < リハビリ起算日_三ヶ月の月内上限)
                Else

                    ' For any other service the date passes only when the start is on or before
                    ' the lower limit and the day before three months after the start reaches the
                    ' upper limit.
                    If isKagoku_NG = False Then
                        If mAdo.isNullDate(リハビリ起算日_三ヶ月の月内上限) = False Then
                            isKagoku_NG =
                                    (リハビリ起算日 <= リハビリ起算日_三ヶ月の月内下限 _
            AndAlso fc.d日付関係.三ヶ月後の前日(リハビリ起算日) >= リハビリ起算日_三ヶ月の月内上限) = False
                        End If
                    End If
                End If
                If isKagoku_NG Then
                    ' On failure the dialog stays open, but the field already holds the rejected
                    ' date, so a caller must go by DialogResult rather than by the field.
                    MsgBox("指定した" + リハビリ起算日_名称 + "は、<" + msg + ">の範囲外です。")
                    Return
                End If


            End If

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dlg一括設定_値選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = リハビリ起算日_名称 + "を設定してください..."
        MyDate1._My日付 = リハビリ起算日
        lbl期間内メッセージ.Visible = False
        lbl期間1.Text = ""
        lbl期間2.Text = ""

        ' The period label is shown only when an upper limit was passed. It runs from the day
        ' after three months before the upper limit to the lower limit, in Japanese era format.
        If mAdo.isNullDate(リハビリ起算日_三ヶ月の月内上限) = False Then

            lbl期間内メッセージ.Visible = True
            lbl期間1.Text = "＜三ヶ月以内＞ " + fc.d日付関係.和暦YMD(fc.d日付関係.数ヶ月前の翌日(リハビリ起算日_三ヶ月の月内上限, 3), False) + " ～ " + fc.d日付関係.和暦YMD(リハビリ起算日_三ヶ月の月内下限, False)
        End If
    End Sub
End Class
