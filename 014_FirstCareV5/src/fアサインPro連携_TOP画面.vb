''' <summary>
''' Builds the designer-defined controls, then hides Button1, Button2 and Button3.
''' </summary>
Public Class fアサインPro連携_TOP画面
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        With Me
            .Button1.Visible = False
            .Button2.Visible = False
            .Button3.Visible = False
        End With
    End Sub
End Class
