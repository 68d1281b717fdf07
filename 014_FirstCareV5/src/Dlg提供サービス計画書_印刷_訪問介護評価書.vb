' Declares an empty public class; Option Explicit requires declaring every variable before use.
Option Explicit On

Public Class Dlg提供サービス計画書_印刷_訪問介護評価書

End Class
