''' <summary>
''' Side list of 用具貸与 (Run.用具貸与リストForm); filled and shown by its m*リスト module.
''' </summary>
Public Class f用具貸与リスト
    Inherits fXXリスト_基本

    Friend WithEvents lbl貸与品の種類 As System.Windows.Forms.Label
    Friend WithEvents cmb貸与品の種類 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb提供事業所 As System.Windows.Forms.ComboBox
    Friend WithEvents chkコード順 As System.Windows.Forms.CheckBox

    Public Sub New()
        MyBase.New()
        Me.SuspendLayout()
        Me.lbl貸与品の種類 = New System.Windows.Forms.Label()
        Me.lbl貸与品の種類.Name = "lbl貸与品の種類"
        Addヘッダ(Me.lbl貸与品の種類, 4, 28, 80, "貸与品の種類")
        Me.cmb貸与品の種類 = New System.Windows.Forms.ComboBox()
        Me.cmb貸与品の種類.Name = "cmb貸与品の種類"
        Addヘッダ(Me.cmb貸与品の種類, 86, 28, 150)
        Me.cmb提供事業所 = New System.Windows.Forms.ComboBox()
        Me.cmb提供事業所.Name = "cmb提供事業所"
        Addヘッダ(Me.cmb提供事業所, 4, 52, 232)
        Me.chkコード順 = New System.Windows.Forms.CheckBox()
        Me.chkコード順.Name = "chkコード順"
        Me.chkコード順.AutoSize = False
        Addヘッダ(Me.chkコード順, 80, 4, 100, "コード順")
        Me.Name = "f用具貸与リスト"
        Me.Text = "用具貸与リスト"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>Each row is drawn by m用具貸与リスト (Disp行情報) from the record it stands for, so a row follows the cache.</summary>
    Private Sub MyNameList1__My行情報_Painting(ByVal sender As MyButton, ByVal Index As Integer, ByVal g As System.Drawing.Graphics, ByVal Status As FCLib.en.ボタン_表示状態, ByRef cd As FCLib.cComboData, ByRef IsNoDisp As Boolean, ByRef g3dList As Microsoft.VisualBasic.Collection) Handles MyNameList1._My行情報_Painting
        m用具貸与リスト.Disp行情報(sender, Index, g, Status, cd, IsNoDisp)
    End Sub
End Class
