''' <summary>
''' The page bar of the doctor's side of the 居宅療養管理指導 sheet: the basic info and the doctor's pages
''' (在宅医療計画書 6, 支援向け情報提供書 7, 主治医意見書 8) of mRun_Brivaria's order. A button's place in the
''' list is its page number, so the pharmacist's pages 1 to 5 hold hidden buttons.
''' </summary>
Public Class My療養管理_医師向け_計画書PageButton
    Inherits Abstract提供サービス計画書ページ切り替えボタン

    Private Shared ReadOnly PageCaptions() As String = {"診療情報提供書", "指導記録簿", "薬学的管理計画書", "訪問記録簿", "薬学的管理報告書", "在宅医療計画書", "支援向け情報提供書", "主治医意見書"}
    Private Const 医師向け先頭ページ As Integer = 6

    Public Sub New()
        MyBase.New()
        Me.タブシート_番号 = en.タブシート_番号.提供サービス計画書_療養指導
    End Sub

    Protected Overrides Sub AddButtonList()
        ButtonList.Add(btn基本情報)
        btn利用者状況.Visible = False
        Dim x As Integer = btn基本情報.Right + 6
        For i As Integer = 0 To PageCaptions.Length - 1
            Dim b As New MyButton
            b.Name = "btn" & PageCaptions(i)
            b._My文字列 = PageCaptions(i)
            b.TabStop = False
            GroupBox1.Controls.Add(b)
            ButtonList.Add(b)
            If i + 1 < 医師向け先頭ページ Then
                b.Visible = False
            Else
                b.SetBounds(x, btn基本情報.Top, btn基本情報.Width, btn基本情報.Height)
                x = b.Right + 6
            End If
        Next
        Me.Width = Math.Max(Me.Width, x)
        Me.TabStop = False
        btn基本情報.TabStop = False
    End Sub

End Class
