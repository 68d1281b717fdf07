''' <summary>The search panel the record screens (日常業務 records, FAX 連絡票…) place above their list; each screen fills it with its own conditions.</summary>
Public Class My記録系_検索パネル
    Inherits System.Windows.Forms.UserControl
End Class
