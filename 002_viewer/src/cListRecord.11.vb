' Tells whether a yyyymm string is at or after 201204.
Imports _請求viewer.clsStringExtension
imports _請求viewer.cImportUtil
imports FC.Win32Dialog
imports FC.INIFile
imports FC.StringEx
imports FC.Csv
imports FC.DateTimeEx
imports JWC
imports System

Partial public Class cListRecord
    
#Region "請求db作成ルーチン"
    
    Private Function Is平成24年以降(arg対象年月 As String) As Boolean
        ' Compares numerically: "201203" gives False and "201204" gives True; non-numeric text
        ' makes CDbl throw.
        Return CDbl(arg対象年月) >= CDbl("201204")
    End Function
    
#End Region
    
    
    
End Class
