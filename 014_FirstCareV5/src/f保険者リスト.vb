''' <summary>
''' Side list of 保険者 (Run.保険者リストForm); filled and shown by its m*リスト module.
''' </summary>
Public Class f保険者リスト
    Inherits fXXリスト_基本

    Friend WithEvents lbl基準年月 As System.Windows.Forms.Label
    Friend WithEvents cmb基準年月 As System.Windows.Forms.ComboBox

    Public Sub New()
        MyBase.New()
        Me.SuspendLayout()
        Me.lbl基準年月 = New System.Windows.Forms.Label()
        Me.lbl基準年月.Name = "lbl基準年月"
        Addヘッダ(Me.lbl基準年月, 4, 28, 60, "基準年月")
        Me.cmb基準年月 = New System.Windows.Forms.ComboBox()
        Me.cmb基準年月.Name = "cmb基準年月"
        Addヘッダ(Me.cmb基準年月, 66, 28, 170)
        Me.Name = "f保険者リスト"
        Me.Text = "保険者リスト"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Each row is drawn by m保険者リスト (Disp行情報) from the record it stands for, so a row follows the cache.</summary>
    Private Sub MyNameList1__My行情報_Painting(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyNameList1._My行情報_Painting
        m保険者リスト.Disp行情報(sender, Index, g, Status, cd, IsNoDisp)
    End Sub
End Class
