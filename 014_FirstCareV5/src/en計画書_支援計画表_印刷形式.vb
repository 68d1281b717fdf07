' Print-format codes of the preventive plan's support-plan sheet, written from Dlg予防計画書 (Dlg印刷_予防計画書.vb), which stores FCLib.PropRes.Dlg予防計画書_支援計画表_印刷形式 as 0 (A4 three sheets), 1 (A4 two sheets), 2 (both) and 3 (A3), and from the print class that reads it back.
Namespace DataModel

    Public Enum en計画書_支援計画表_印刷形式 As Integer
        A4三枚 = 0
        A4二枚 = 1
        A4三枚と二枚両方 = 2
        A3 = 3
    End Enum

End Namespace
