Partial Public Class ProgressForm

    ''' <summary>
    ''' The label, bar and button exist only after InitializeComponent.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

End Class
