' Written from its one caller (期間チェック is定期巡回_同一建物日割と月単位が重複), which compares a schedule's Intサービス種類 with it.
''' <summary>
''' 月単位で算定するサービスのうち、期間チェックで個別に見るもの（値はサービス種類の番号）。
''' </summary>
Public Enum en月単位_サービス種類
    ''' <summary>定期巡回・随時対応型訪問介護看護（76）の月単位の基本サービス。</summary>
    定期巡回_1_随時対応_基本チェックあり = 76
End Enum
