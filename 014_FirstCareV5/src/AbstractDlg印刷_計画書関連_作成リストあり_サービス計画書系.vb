''' <summary>
''' Print dialog of the care-plan sheets: adds the date printed outside the frame (枠外作成年月日) and the
''' consent wording printed in the user's consent field (利用者同意欄文章).
''' </summary>
Public Class AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

End Class
