''' <summary>
''' Side list of 事業所 (Run.事業所リストForm); filled and shown by its m*リスト module.
''' </summary>
Public Class f事業所リスト
    Inherits fXXリスト_基本

    Friend WithEvents lbl見出し As System.Windows.Forms.Label
    Friend WithEvents cmbサービス種類 As System.Windows.Forms.ComboBox

    Public Sub New()
        MyBase.New()
        Me.SuspendLayout()
        Me.lbl見出し = New System.Windows.Forms.Label()
        Me.lbl見出し.Name = "lbl見出し"
        Addヘッダ(Me.lbl見出し, 4, 28, 232, "事業所")
        Me.cmbサービス種類 = New System.Windows.Forms.ComboBox()
        Me.cmbサービス種類.Name = "cmbサービス種類"
        Addヘッダ(Me.cmbサービス種類, 4, 50, 232)
        Me.Name = "f事業所リスト"
        Me.Text = "事業所リスト"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Each row is drawn by m事業所リスト (Disp行情報) from the record it stands for, so a row follows the cache.</summary>
    Private Sub MyNameList1__My行情報_Painting(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyNameList1._My行情報_Painting
        m事業所リスト.Disp行情報(sender, Index, g, Status, cd, IsNoDisp)
    End Sub
End Class
