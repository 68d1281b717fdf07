''' <summary>
''' The page bar of the 居宅療養管理指導 (療養指導) sheet: one button per page in mRun_Brivaria's
''' order (基本情報 0 … 主治医意見書 8), in its group box; the current page's button is off. The eight after
''' 基本情報 are narrower, in a smaller type, so that all nine fit the sheet's width.
''' </summary>
Public Class My居宅療養管理指導_計画書PageButton
    Inherits Abstract提供サービス計画書ページ切り替えボタン

    Private Shared ReadOnly PageCaptions() As String = {"診療情報提供書", "指導記録簿", "薬学的管理計画書", "訪問記録簿", "薬学的管理報告書", "在宅医療計画書", "支援向け情報提供書", "主治医意見書"}

    Public Sub New()
        MyBase.New()
        Me.タブシート_番号 = en.タブシート_番号.提供サービス計画書_療養指導
    End Sub

    Protected Overrides Sub AddButtonList()
        ButtonList.Add(btn基本情報)
        btn利用者状況.Visible = False
        Dim x As Integer = btn基本情報.Right + 4
        For Each caption As String In PageCaptions
            Dim b As New MyButton
            b.Name = "btn" & caption
            b._My文字列 = caption
            b.SetBounds(x, btn基本情報.Top, 100, btn基本情報.Height)
            b._My文字列フォント = New Font(Font.FontFamily, 8)
            b.TabStop = False
            GroupBox1.Controls.Add(b)
            ButtonList.Add(b)
            x = b.Right + 4
        Next
        Me.Width = Math.Max(Me.Width, x)
        Me.TabStop = False
        btn基本情報.TabStop = False
    End Sub

End Class
