''' <summary>
''' Fills the report's consent text box from the optional consent text given to the constructor.
''' </summary>
Public Class rpt_s居宅サービス計画書_同意欄_交付のみ
   Sub New(Optional 同意欄文書 As String = "")

      ' この呼び出しは、Windows フォーム デザイナで必要です。
      InitializeComponent()
      ' InitializeComponent() 呼び出しの後で初期化を追加します。

      '同意欄文書
      Dim s As String() = m印刷処理.MakeSentence(同意欄文書, 36, vbNewLine, False)
      ' Resizing to upper bound 2 keeps s(1) and s(2) indexable when MakeSentence returns fewer
      ' elements.
      ReDim Preserve s(2)
      txt同意文書.Text = s(1) & vbNewLine & s(2)
   End Sub
End Class
