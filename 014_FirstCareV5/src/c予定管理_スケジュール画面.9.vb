Option Explicit On

Imports System.Windows.Forms
Imports FCLib
Imports FCLib.CommonConst

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

End Class
