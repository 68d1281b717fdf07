' The message numbers callers pass to PropMsg.Show as enMsgNo.NoNNNN, written from those callers: each member's value is its number, so the string PropMsg.Show receives is the Msg.ini key "NNNN" (as the callers that pass "6201" directly).
Public Enum enMsgNo
    No3334 = 3334
    No3335 = 3335
    No3340 = 3340
    No3343 = 3343
    No3344 = 3344
    No6201 = 6201
    No6202 = 6202
    No7021 = 7021
    No7022 = 7022
    No7323 = 7323
End Enum
