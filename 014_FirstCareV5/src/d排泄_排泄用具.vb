' Shows the stored choices for 排泄記録_排泄用具 plus any values already held in 排泄用具, preselects those
' values, and on OK writes the selection back into 排泄用具 in encoded form. The caller sets 排泄用具
' before showing the dialog and reads it after OK.
Option Explicit On
Imports FCLib

Public Class d排泄_排泄用具
    Public 排泄用具() As String

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub d排泄_排泄用具_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        For Each item As cデータ_記録設定_選択項目 In cデータ_基本.MakeリストOf基本データ(Of cデータ_記録設定_選択項目)("M_記録設定_選択項目", "[項目名]='排泄記録_排泄用具'", "登録seq番号 desc", "")
            ListBox1.Items.Add(fc.s文字関係.DecodeChar(item.値, True))
        Next
        ' 排泄用具 must already hold an array, possibly empty, before Shown runs.
        If 排泄用具.Length > 0 Then
            For Each item As String In 排泄用具
                If item = "" Then
                Else
                    ' Values missing from the stored list are appended, so an earlier choice still
                    ' appears and can be selected.
                    If ListBox1.Items.Contains(fc.s文字関係.DecodeChar(item, True)) = False Then
                        ListBox1.Items.Add(fc.s文字関係.DecodeChar(item, True))
                    End If
                End If
            Next
            For Each item As String In 排泄用具
                For i As Integer = 0 To ListBox1.Items.Count - 1
                    If fc.s文字関係.DecodeChar(item, True) = ListBox1.Items.Item(i).ToString Then
                        ListBox1.SetSelected(i, True)

                    End If
                Next
            Next
        End If

    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If ListBox1.SelectedItems.Count = 0 Then
            ' Leaves a zero-length array rather than Nothing.
            ReDim Preserve 排泄用具(-1)
        Else
            For i As Integer = 0 To ListBox1.SelectedItems.Count - 1
                ' The array is resized on each pass, so its final length equals the number of
                ' selected items; for example, three selections give indices 0 to 2.
                ReDim Preserve 排泄用具(i)
                排泄用具(i) = fc.s文字関係.EncodeChar(ListBox1.SelectedItems.Item(i).ToString, True)
            Next
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
