Imports FCLib

Module mAdo_Brivaria
    ''' <summary>
    ''' Names taken from K_TBL_FLD follow that definition. The literal names below must match the
    ''' database exactly.
    ''' </summary>
    Public Const TBL_FAX連絡票 As String = K_TBL_FLD.日常業務.T_日常業務_FAX連絡票._テーブル名
    ''' <summary>
    ''' Full-width font name. It must match the installed font name character for character,
    ''' including the full-width space.
    ''' </summary>
    Public Const FONT_M As String = "ＭＳ 明朝"
    Public Const TBL_包括的自立支援プログラム_在宅 As String = "T_アセスメント_包括的自立支援_在宅医療の検討"
    Public Const TBL_包括的自立支援プログラム_ケアチェック表1 As String = "T_アセスメント_包括的自立支援_チェック1"
    Public Const TBL_包括的自立支援プログラム_ケアチェック表2 As String = "T_アセスメント_包括的自立支援_チェック2"
    Public Const TBL_包括的自立支援プログラム_ケアチェック表3 As String = "T_アセスメント_包括的自立支援_チェック3"
    Public Const TBL_包括的自立支援プログラム_ケアチェック表4 As String = "T_アセスメント_包括的自立支援_チェック4"
    Public Const TBL_包括的自立支援プログラム_ケアチェック表5 As String = "T_アセスメント_包括的自立支援_チェック5"
    Public Const TBL_包括的自立支援プログラム_ケアチェック表6 As String = "T_アセスメント_包括的自立支援_チェック6"
    Public Const TBL_包括的自立支援プログラム_ケアチェック表7 As String = "T_アセスメント_包括的自立支援_チェック7"
    Public Const TBL_リハビリテーション実施計画書 As String = "T_サービス計画_提供_リハビリ実施計画書"
    Public Const TBL_GUIDELINE_MAIN As String = "T_アセスメント_ガイドライン00_メイン"
    Public Const TBL_GUIDELINE_フェースシート As String = "T_アセスメント_ガイドライン01_フェイスシート"
    Public Const TBL_GUIDELINE_家族状況 As String = "T_アセスメント_ガイドライン02_家族状況"
    Public Const TBL_GUIDELINE_サービス利用 As String = "T_アセスメント_ガイドライン03_サービス利用"
    Public Const TBL_GUIDELINE_住居の状況 As String = "T_アセスメント_ガイドライン04_住居の状況"
    Public Const TBL_GUIDELINE_健康状態 As String = "T_アセスメント_ガイドライン05_健康状態"
    Public Const TBL_GUIDELINE_基本動作 As String = "T_アセスメント_ガイドライン0601_基本動作"
    Public Const TBL_GUIDELINE_生活機能 As String = "T_アセスメント_ガイドライン0602_生活機能"
    Public Const TBL_GUIDELINE_認知精神 As String = "T_アセスメント_ガイドライン0603_認知精神"
    Public Const TBL_GUIDELINE_社会生活力 As String = "T_アセスメント_ガイドライン0604_社会生活力"
    Public Const TBL_GUIDELINE_医療健康 As String = "T_アセスメント_ガイドライン0605_医療健康"
    ''' <summary>
    ''' Uses a Z_ prefix and v4, unlike the T_ pattern of 全体のまとめ2. Both names are used as they
    ''' stand.
    ''' </summary>
    Public Const TBL_GUIDELINE_全体のまとめ As String = "Z_アセスメント_ガイドラインv4_全体のまとめ"
    Public Const TBL_GUIDELINE_全体のまとめ2 As String = "T_アセスメント_ガイドライン07_全体のまとめ"
    Public Const TBL_GUIDELINE_一日の予定 As String = "T_アセスメント_ガイドライン08_一日の予定"
    Public Const TBL_施設_排泄管理 As String = K_TBL_FLD.日常業務.T_日常業務_排泄記録._テーブル名
    Public Const TBL_入浴記録 As String = K_TBL_FLD.日常業務.T_日常業務_入浴記録._テーブル名
End Module
