' Declares references to a block of Label, ComboBox and GroupBox controls on a Windows Forms form,
' so that code in the class can reach each control by field name. Because the class is Partial,
' these fields belong to the one class formed from all its partial declarations, and code in any
' of them can use the controls. Each field is declared WithEvents, so a method in the class can
' handle a control's events with a Handles clause. Such a handler is attached only once a control
' is assigned to the field, and the field holds Nothing until then. Friend access also opens the
' controls to other code in the same assembly.
Partial Public Class f登録_初期情報画面
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label696 As Label
    Friend WithEvents Label697 As Label
    Friend WithEvents Label698 As Label
    Friend WithEvents ComboBox494 As ComboBox
    Friend WithEvents ComboBox495 As ComboBox
    Friend WithEvents ComboBox496 As ComboBox
    Friend WithEvents ComboBox497 As ComboBox
    Friend WithEvents ComboBox498 As ComboBox
    Friend WithEvents Label699 As Label
    Friend WithEvents Label700 As Label
    Friend WithEvents Label701 As Label
    Friend WithEvents Label702 As Label
    Friend WithEvents ComboBox499 As ComboBox
    Friend WithEvents ComboBox500 As ComboBox
    Friend WithEvents ComboBox501 As ComboBox
    Friend WithEvents ComboBox502 As ComboBox
    Friend WithEvents Label703 As Label
    Friend WithEvents Label704 As Label
    Friend WithEvents Label705 As Label
    Friend WithEvents Label706 As Label
    Friend WithEvents ComboBox503 As ComboBox
    Friend WithEvents ComboBox504 As ComboBox
    Friend WithEvents GroupBox102 As GroupBox
    Friend WithEvents Label707 As Label
    Friend WithEvents ComboBox505 As ComboBox
    Friend WithEvents Label708 As Label
    Friend WithEvents Label709 As Label
    Friend WithEvents Label710 As Label
    Friend WithEvents ComboBox506 As ComboBox
    Friend WithEvents ComboBox507 As ComboBox
    Friend WithEvents ComboBox508 As ComboBox
    Friend WithEvents ComboBox509 As ComboBox
    Friend WithEvents ComboBox510 As ComboBox
    Friend WithEvents Label711 As Label
    Friend WithEvents Label712 As Label
    Friend WithEvents Label713 As Label
    Friend WithEvents Label714 As Label
    Friend WithEvents ComboBox511 As ComboBox
    Friend WithEvents ComboBox512 As ComboBox
    Friend WithEvents ComboBox513 As ComboBox
    Friend WithEvents ComboBox514 As ComboBox
    Friend WithEvents Label715 As Label
    Friend WithEvents Label716 As Label
    Friend WithEvents Label717 As Label
    Friend WithEvents Label718 As Label
    Friend WithEvents ComboBox515 As ComboBox
    Friend WithEvents ComboBox516 As ComboBox
    Friend WithEvents GroupBox103 As GroupBox
    Friend WithEvents Label719 As Label
    Friend WithEvents ComboBox517 As ComboBox
    Friend WithEvents Label720 As Label
    Friend WithEvents Label721 As Label
    Friend WithEvents Label722 As Label
    Friend WithEvents ComboBox518 As ComboBox
    Friend WithEvents ComboBox519 As ComboBox
    Friend WithEvents ComboBox520 As ComboBox
    Friend WithEvents ComboBox521 As ComboBox
    Friend WithEvents ComboBox522 As ComboBox
    Friend WithEvents Label723 As Label
    Friend WithEvents Label724 As Label
    Friend WithEvents Label725 As Label
    Friend WithEvents Label726 As Label
    Friend WithEvents ComboBox523 As ComboBox
    Friend WithEvents ComboBox524 As ComboBox
    Friend WithEvents ComboBox525 As ComboBox
    Friend WithEvents ComboBox526 As ComboBox
    Friend WithEvents Label727 As Label
    Friend WithEvents Label728 As Label
    Friend WithEvents Label729 As Label
    Friend WithEvents Label730 As Label
    Friend WithEvents ComboBox527 As ComboBox
    Friend WithEvents ComboBox528 As ComboBox
    Friend WithEvents GroupBox104 As GroupBox
    Friend WithEvents Label731 As Label
    Friend WithEvents ComboBox529 As ComboBox
    Friend WithEvents Label732 As Label
    Friend WithEvents Label733 As Label
    Friend WithEvents Label734 As Label
    Friend WithEvents ComboBox530 As ComboBox
    Friend WithEvents ComboBox531 As ComboBox
    Friend WithEvents ComboBox532 As ComboBox
    Friend WithEvents ComboBox533 As ComboBox
    Friend WithEvents ComboBox534 As ComboBox
    Friend WithEvents Label735 As Label
End Class
