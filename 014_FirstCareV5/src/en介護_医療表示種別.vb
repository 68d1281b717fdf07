' The 介護/医療 filter of the user list's toggle button, written from c利用者_一覧's uses; the values are the ones the sibling list screens store in their m集計タイプ_介護と医療 for the same button (0 none, "kaigo" 1, "iryo" 2).
Public Enum en介護_医療表示種別
    なし = 0
    介護のみ = 1
    医療のみ = 2
End Enum
