Partial Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    Friend WithEvents chk標準アセスメント_表示モード変更 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage31 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox131 As System.Windows.Forms.GroupBox
    Friend WithEvents chk賃金計算締め日基準 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1009 As System.Windows.Forms.Label
    Friend WithEvents Label1007 As System.Windows.Forms.Label
    Friend WithEvents cmb賃金計算締日 As System.Windows.Forms.ComboBox
    Friend WithEvents chk土曜日も休日 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1010 As System.Windows.Forms.Label
End Class
