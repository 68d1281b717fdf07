' Declares an empty public class, with every variable required to be declared before use.
Option Explicit On

Public Class fTOP画面
 
End Class
