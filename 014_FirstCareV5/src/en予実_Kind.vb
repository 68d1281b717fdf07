' Written from c共通_各サービス.小規模多機能 (its only reader) and the schedule screens that format these kinds as "00" service codes.
''' <summary>
''' The kinds the schedule (予定・実績) colours and drags its 小規模多機能 entries by. Each part of a
''' small-scale multifunctional plan borrows the code of the service it stands for (visits 訪問介護 11,
''' 訪問看護 13, day visits 通所介護 15, stays 短期入所 21, the short-use stays 68 and 79), the base
''' kinds are the service codes themselves (73, the prevention edition 75, the combined edition 77,
''' whose 減算 is filed under 77 as well), and the per-day (日割) parts, which stand for no service
''' of their own, take codes above the real ones.
''' </summary>
Public Enum en予実_Kind
    訪問介護 = 11
    複合型訪問看護 = 13
    通所介護 = 15
    短期入所_空 = 21
    短期入所_単独空床利用 = 68
    短期入所_併設空床利用 = 79
    小規模多機能_初期加算 = 73
    予防小規模 = 75
    予防小規模_初期加算_日割 = 75
    複合型サービス_初期加算 = 77
    小規模多機能_減算 = 77
    小規模多機能_初期加算_日割 = 921
    小規模多機能_訪問日割 = 922
    小規模多機能_通所日割 = 923
    小規模多機能_宿泊日割 = 924
End Enum
