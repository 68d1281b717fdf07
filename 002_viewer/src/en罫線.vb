''' <summary>
''' The frame weights the forms give c印刷_Cell.FrameBold (the line width 014's print draws): thin
''' boxes 1, bold boxes 5 and the double rule 2, as the other forms write those numbers.
''' </summary>
Public Enum en罫線
    四角細線 = 1
    二重 = 2
    四角太線 = 5
End Enum

''' <summary>cRecord.公費識別フラグ: which public expense (1–3) the page prints; 0 none.</summary>
Public Enum en公費識別フラグ
    公費なし = 0
    公費_1 = 1
    公費_2 = 2
    公費_3 = 3
End Enum
