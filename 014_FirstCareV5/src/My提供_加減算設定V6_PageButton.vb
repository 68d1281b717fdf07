''' <summary>The page-bar slot of the 加減算設定 screen: that sheet has a single page, so the bar holds no buttons (its screen hides it).</summary>
Public Class My提供_加減算設定V6_PageButton
    Inherits System.Windows.Forms.UserControl
End Class
