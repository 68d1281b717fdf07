''' <summary>
''' Side list of 旧保険外サービス (Run.旧保険外サービスリストForm); filled and shown by its m*リスト module.
''' </summary>
Public Class f旧保険外サービスリスト
    Inherits fXXリスト_基本

    Friend WithEvents lbl分類 As System.Windows.Forms.Label
    Friend WithEvents cmb分類 As System.Windows.Forms.ComboBox
    Friend WithEvents chkコード順 As System.Windows.Forms.CheckBox

    Public Sub New()
        MyBase.New()
        Me.SuspendLayout()
        Me.lbl分類 = New System.Windows.Forms.Label()
        Me.lbl分類.Name = "lbl分類"
        Addヘッダ(Me.lbl分類, 4, 28, 60, "分類")
        Me.cmb分類 = New System.Windows.Forms.ComboBox()
        Me.cmb分類.Name = "cmb分類"
        Addヘッダ(Me.cmb分類, 66, 28, 170)
        Me.chkコード順 = New System.Windows.Forms.CheckBox()
        Me.chkコード順.Name = "chkコード順"
        Me.chkコード順.AutoSize = False
        Addヘッダ(Me.chkコード順, 80, 4, 100, "コード順")
        Me.Name = "f旧保険外サービスリスト"
        Me.Text = "旧保険外サービスリスト"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Each row is drawn by m旧保険外サービスリスト (Disp行情報) from the record it stands for, so a row follows the cache.</summary>
    Private Sub MyNameList1__My行情報_Painting(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyNameList1._My行情報_Painting
        m旧保険外サービスリスト.Disp行情報(sender, Index, g, Status, cd, IsNoDisp)
    End Sub
End Class
