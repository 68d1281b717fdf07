''' <summary>Fixed names and values the parts share.</summary>
Public Class xConst
    ''' <summary>The SQL Server login's password; set by the program from its settings (the repo holds none).</summary>
    Public Shared DB_PASSWORD As String = ""
    ''' <summary>The date SQL Server gives for an empty datetime (1900-01-01), which isNullDate treats as none.</summary>
    Public Shared ReadOnly NULL_DATE As Date = New Date(1900, 1, 1)
    ''' <summary>The file the table definitions are written to beside a backup.</summary>
    Public Const SQL_DEFINE_TEXT As String = "SQL定義体.txt"

    ''' <summary>What the screens call the residence (居住) services: FirstCare.ini [居住] 名称, else 居住サービス.</summary>
    Public Shared Function Get居住サービス_名称() As String
        Dim s As String = PropIni.GetString("居住", "名称")
        Return If(s = "", "居住サービス", s)
    End Function
    ''' <summary>The caption of the care-record button that goes on to charge records.</summary>
    Public Shared Function Get課金記録_ケア記録でのボタン名称() As String
        Return "続けて課金を登録"
    End Function
    ''' <summary>The text colour for residents who are out overnight.</summary>
    Public Shared Function 外出外泊_外泊中_文字色() As Color
        Return Color.Red
    End Function
End Class

''' <summary>Constants the screens import (Imports FCLib.CommonConst).</summary>
Public Class CommonConst
End Class
