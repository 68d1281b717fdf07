''' <summary>
''' Notice dialog whose picture box shows the system warning icon, set after designer
''' initialization.
''' </summary>
Public Class d被保険者証給付制限_入力順不正データ_通知

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.picSystemIcon.Image = System.Drawing.SystemIcons.Warning.ToBitmap()
    End Sub
End Class
