' Written from the uses in c日常業務_業務日誌 and the values mBrivariaModule.m日誌作成モード / m日誌閲覧モード take (0 read-only in My日常業務_日誌_行, 1 restricted view in cデータ_日常業務_日誌_詳細).

''' <summary>The value of mBrivariaModule.m日誌作成モード on the 業務日誌 screen.</summary>
Public Enum en日誌作成モード
    ''' <summary>A log is only shown (rows read-only).</summary>
    参照モード = 0
    ''' <summary>A log is written or edited.</summary>
    入力モード = 1
    ''' <summary>The template (ひな型) is edited.</summary>
    ひな型作成モード = 2
End Enum

''' <summary>The value of mBrivariaModule.m日誌閲覧モード.</summary>
Public Enum en日誌閲覧モード
    ''' <summary>All items of a log can be seen.</summary>
    制限なし = 0
    ''' <summary>Only the items whose 項目 holds 行動予定 are read.</summary>
    制限あり_項目が行動予定のもの = 1
End Enum
