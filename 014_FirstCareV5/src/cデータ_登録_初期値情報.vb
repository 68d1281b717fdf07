Imports FCLib

''' <summary>
''' The program-wide initial values of M_初期値情報 (one row): the 加算 each service type starts a new schedule
''' with, the default lengths of schedule frames, the 付帯サービス charges, the texts and titles of the plans and
''' reports, print offsets, tax rounding and the display switches. mCashManager.m初期値情報 holds the loaded row;
''' the 初期値情報 screen edits it through the item list built from its controls' tags.
''' A check box stores its field as a Boolean; the val対象_ properties give the 加算 as the "番号.名称" value
''' the schedule and billing code compare (2 = あり / 該当).
''' </summary>
Public Class cデータ_登録_初期値情報 : Inherits cデータ_基本

  Public Const TBL_NAME As String = "M_初期値情報"

  ''' <summary>standard and reduced consumption tax rates (percent), for services from 2019-10</summary>
  Private Const 消費税率 As Integer = 10
  Private Const 軽減税率 As Integer = 8

  Public ログ更新情報 As String

  'サービス種類ごとの加算の初期値 (画面のチェックは Boolean、ラジオは "番号.名称")
  Public 療養_34_資格者区分 As String
  Public 療養_資格者区分 As String
  Public 訪問_11_介護内容区分 As String
  Public 訪問_12_介護職員３人 As Boolean
  Public 訪問_12_清拭又は部分浴 As Boolean
  Public 訪問_13_資格者区分 As String
  Public 訪問_61_訪問介護費区分 As String
  Public 訪問_62_介護職員２人 As Boolean
  Public 訪問_62_清拭又は部分浴 As Boolean
  Public 訪問_63_資格者区分 As String
  Public 通所_15_口腔機能向上 As Boolean
  Public 通所_15_栄養改善 As Boolean
  Public 通所_15_機能訓練 As String
  Public 通所_15_若年性認知症利用者受入加算 As Boolean
  Public 通所_16_リハビリ管理 As Boolean
  Public 通所_16_個別リハビリ実施加算 As Boolean
  Public 通所_16_入浴 As Boolean
  Public 通所_16_口腔機能向上 As Boolean
  Public 通所_16_栄養改善 As Boolean
  Public 通所_16_若年性認知症利用者受入加算 As Boolean
  Public 通所_16_認知症短期集中リハビリ加算 As Boolean
  Public 通所_65_グループ活動加算 As Boolean
  Public 通所_65_事業所評価 As Boolean
  Public 通所_65_口腔機能向上 As Boolean
  Public 通所_65_栄養改善 As Boolean
  Public 通所_65_若年性認知症利用者受入加算 As Boolean
  Public 通所_65_運動器機能向上 As Boolean
  Public 通所_66_事業所評価 As Boolean
  Public 通所_66_口腔機能向上 As Boolean
  Public 通所_66_栄養改善 As Boolean
  Public 通所_66_若年性認知症利用者受入加算 As Boolean
  Public 通所_66_運動器機能向上 As Boolean
  Public 通所_72_入浴 As Boolean
  Public 通所_72_口腔機能向上 As Boolean
  Public 通所_72_栄養改善 As Boolean
  Public 通所_72_機能訓練 As Boolean
  Public 通所_72_若年性認知症利用者受入加算 As Boolean
  Public 通所_74_入浴 As Boolean
  Public 通所_74_口腔機能向上 As Boolean
  Public 通所_74_栄養改善 As Boolean
  Public 通所_74_機能訓練 As Boolean
  Public 通所_74_若年性認知症利用者受入加算 As Boolean
  Public 通所_78_入浴 As Boolean
  Public 通所_78_口腔機能向上 As Boolean
  Public 通所_78_栄養改善 As Boolean
  Public 通所_78_機能訓練 As String
  Public 通所_78_若年性認知症利用者受入加算 As Boolean
  Public 通所_A5_グループ活動加算 As Boolean
  Public 通所_A5_事業所評価 As Boolean
  Public 通所_A5_口腔機能向上 As Boolean
  Public 通所_A5_栄養改善 As Boolean
  Public 通所_A5_若年性認知症利用者受入加算 As Boolean
  Public 通所_A5_運動器機能向上 As Boolean
  Public 通所_A6_グループ活動加算 As Boolean
  Public 通所_A6_事業所評価 As Boolean
  Public 通所_A6_口腔機能向上 As Boolean
  Public 通所_A6_栄養改善 As Boolean
  Public 通所_A6_若年性認知症利用者受入加算 As Boolean
  Public 通所_A6_運動器機能向上 As Boolean
  Public 通所_入浴 As Boolean

  '予定の枠のデフォルトの長さ(分)
  Public 夜間訪問_71_デフォルト分数 As Integer
  Public 定期巡回_76_デフォルト分数 As Integer
  Public 定期巡回_76_デフォルト時間 As Integer
  Public 小規模_73_デフォルト分数 As Integer
  Public 小規模_73_訪問_デフォルト時間 As Integer
  Public 小規模_73_通所_デフォルト時間 As Integer
  Public 小規模_75_訪問_デフォルト時間 As Integer
  Public 小規模_75_通所_デフォルト時間 As Integer
  Public 居宅療養_31_デフォルト分数 As Integer
  Public 短期生活_21_デフォルト日数 As Integer
  Public 複合型_77_看護_デフォルト時間 As Integer
  Public 訪問リハ_14_デフォルト分数 As Integer
  Public 訪問介護_11_デフォルト分数 As Integer
  Public 訪問入浴_12_デフォルト分数 As Integer
  Public 訪問看護_13_デフォルト分数 As Integer
  Public 認知通所_72_デフォルト分数 As Integer
  Public 通所介護_15_デフォルト分数 As Integer
  Public 通所介護_16_デフォルト分数 As Integer
  Public 通所介護_78_デフォルト分数 As Integer

  '付帯サービスの課金情報 (分類 TAB 課金コード CR の並び)
  Public 介護_11_課金情報 As String
  Public 介護_11_課金情報_201910 As String
  Public 介護_61_課金情報 As String
  Public 介護_61_課金情報_201910 As String
  Public 介護_A1_課金情報 As String
  Public 介護_A1_課金情報_201910 As String
  Public 介護_A2_課金情報 As String
  Public 介護_A2_課金情報_201910 As String
  Public 介護_A3_課金情報 As String
  Public 介護_A3_課金情報_201910 As String
  Public 介護_A4_課金情報 As String
  Public 介護_A4_課金情報_201910 As String
  Public 入浴_12_課金情報 As String
  Public 入浴_12_課金情報_201910 As String
  Public 入浴_62_課金情報 As String
  Public 入浴_62_課金情報_201910 As String
  Public 地域_71_課金情報 As String
  Public 地域_71_課金情報_201910 As String
  Public 地域_73_課金情報 As String
  Public 地域_73_課金情報_201910 As String
  Public 地域_73_課金情報_短期利用 As String
  Public 地域_73_課金情報_短期利用_201910 As String
  Public 地域_73_課金情報_訪問 As String
  Public 地域_73_課金情報_訪問_201910 As String
  Public 地域_73_課金情報_通い As String
  Public 地域_73_課金情報_通い_201910 As String
  Public 地域_75_課金情報 As String
  Public 地域_75_課金情報_201910 As String
  Public 地域_75_課金情報_短期利用 As String
  Public 地域_75_課金情報_短期利用_201910 As String
  Public 地域_75_課金情報_訪問 As String
  Public 地域_75_課金情報_訪問_201910 As String
  Public 地域_75_課金情報_通い As String
  Public 地域_75_課金情報_通い_201910 As String
  Public 地域_76_課金情報 As String
  Public 地域_76_課金情報_201910 As String
  Public 地域_77_課金情報_看護 As String
  Public 地域_77_課金情報_看護_201910 As String
  Public 用具_17_課金情報 As String
  Public 用具_17_課金情報_201910 As String
  Public 用具_67_課金情報 As String
  Public 用具_67_課金情報_201910 As String
  Public 療養_31_課金情報 As String
  Public 療養_31_課金情報_201910 As String
  Public 療養_34_課金情報 As String
  Public 療養_34_課金情報_201910 As String
  Public 看護_13_課金情報 As String
  Public 看護_13_課金情報_201910 As String
  Public 看護_63_課金情報 As String
  Public 看護_63_課金情報_201910 As String
  Public 訪問_14_課金情報 As String
  Public 訪問_14_課金情報_201910 As String
  Public 訪問_64_課金情報 As String
  Public 訪問_64_課金情報_201910 As String
  Public 通所_16_課金情報 As String
  Public 通所_16_課金情報_201910 As String
  Public 通所_65_課金情報 As String
  Public 通所_65_課金情報_201910 As String
  Public 通所_66_課金情報 As String
  Public 通所_66_課金情報_201910 As String
  Public 通所_72_課金情報 As String
  Public 通所_72_課金情報_201910 As String
  Public 通所_74_課金情報 As String
  Public 通所_74_課金情報_201910 As String
  Public 通所_78_課金情報 As String
  Public 通所_78_課金情報_201910 As String
  Public 通所_A5_課金情報 As String
  Public 通所_A5_課金情報_201910 As String
  Public 通所_A6_課金情報 As String
  Public 通所_A6_課金情報_201910 As String
  Public 通所_A7_課金情報 As String
  Public 通所_A7_課金情報_201910 As String
  Public 通所_A8_課金情報 As String
  Public 通所_A8_課金情報_201910 As String
  Public 通所_課金情報 As String
  Public 通所_課金情報_201910 As String

  '時間区切り ("1.未満" / "2.以上")
  Public 時間区切り_11_未満_以上 As String
  Public 時間区切り_13_未満_以上 As String
  Public 時間区切り_15_未満_以上 As String
  Public 時間区切り_16_未満_以上 As String
  Public 時間区切り_72_未満_以上 As String
  Public 時間区切り_78_未満_以上 As String

  '実績・予定の初期値
  Public 予定_初期値_確定ロック As Boolean
  Public 実績_初期値_加算を初期化しない As Boolean
  Public 実績_初期値_暫定 As Boolean
  Public 実績_初期値_申請中も含む As Boolean
  Public 実績_初期値_請求対象外 As Boolean

  '消費税
  Public 消費税_インボイス制度登録番号 As String
  Public 消費税_インボイス制度登録番号_印字有無 As Boolean
  Public 消費税_サービス種類別計算 As String
  Public 消費税_端数処理 As String

  '帳票の文章・タイトル
  Public ケア記録_印刷_作成日タイトル As String
  Public ケア記録_印刷_帳票タイトル As String
  Public ケア記録_印刷_記録日時列タイトル As String
  Public 予防サービス計画_支援計画表_利用者同意欄文章 As String
  Public 利用票提供票_枠外作成年月日_タイトル As String
  Public 居宅療養管理指導計画書_利用者同意欄文章 As String
  Public 機能訓練計画書_その他タイトル As String
  Public 機能訓練計画書_交付欄_管理者名 As String
  Public 機能訓練計画書_交付欄_説明者名 As String
  Public 機能訓練計画書_交付欄文章 As String
  Public 機能訓練計画書_利用者同意欄文章 As String
  Public 機能訓練計画書評価_その他タイトル As String
  Public 機能訓練計画書評価_交付欄文章 As String
  Public 機能訓練計画書評価_利用者同意欄文章 As String
  Public 福祉用具計画書_利用者同意欄文章_24 As String
  Public 福祉用具計画書_利用者同意欄文章_26 As String
  Public 薬学的管理指導計画書_利用者同意欄文章 As String
  Public 計画書2_利用者同意欄文章 As String
  Public 訪問介護計画書_その他タイトル As String
  Public 訪問介護計画書_サービス提供案内欄文章 As String
  Public 訪問介護計画書_事業所印出力 As String
  Public 訪問介護計画書_交付欄出力 As String
  Public 訪問介護計画書_交付欄印出力 As String
  Public 訪問介護計画書_交付欄文章 As String
  Public 訪問介護計画書_利用者同意欄出力 As String
  Public 訪問介護計画書_利用者同意欄文章 As String
  Public 訪問介護計画書_印刷時サービス番号 As String
  Public 訪問介護計画書_印刷時事業所名称 As String
  Public 訪問介護計画書_同意欄印出力 As String
  Public 訪問介護評価書_その他タイトル As String
  Public 訪問介護評価書_利用者確認欄文章 As String
  Public 訪問介護評価書_評価説明欄文章 As String
  Public 訪問看護計画書_利用者同意欄文章 As String
  Public 通所介護計画書_交付欄_管理者名 As String
  Public 通所介護計画書_交付欄_説明者名 As String
  Public 通所介護計画書_交付欄文章 As String
  Public 通所介護計画書_利用者同意欄文章 As String
  Public 通所介護計画書_第一号通所事業タイトル As String
  Public 通所介護計画書評価_交付欄文章 As String
  Public 通所介護計画書評価_利用者同意欄文章 As String
  Public 通所介護計画書評価_第一号通所事業タイトル As String

  '印刷位置
  Public 印刷_A3たて_上位置 As Integer
  Public 印刷_A3たて_左位置 As Integer
  Public 印刷_A3よこ_上位置 As Integer
  Public 印刷_A3よこ_左位置 As Integer
  Public 印刷_A4たて_上位置 As Integer
  Public 印刷_A4たて_左位置 As Integer
  Public 印刷_A4よこ_上位置 As Integer
  Public 印刷_A4よこ_左位置 As Integer

  '医療の訪問看護
  Public 医療看護_公費_山梨ルール_様式二 As Boolean
  Public 医療看護_情報提供書_宛先_敬称_保健所 As String
  Public 医療看護_情報提供書_宛先_敬称_共有先 As String
  Public 医療看護_情報提供書_宛先_敬称_医療機関 As String
  Public 医療看護_情報提供書_宛先_敬称_学校 As String
  Public 医療看護_情報提供書_宛先_敬称_市町村 As String
  Public 医療看護_情報提供書_様式番号 As Boolean
  Public 医療看護_様式四_訪問日_表示開始位置固定 As Boolean
  Public 医療看護_訪問日記号_ルール As String
  Public 医療看護_訪問日記号_一 As String
  Public 医療看護_訪問日記号_三 As String
  Public 医療看護_訪問日記号_二 As String
  Public 医療看護_訪問日記号_五 As String
  Public 医療看護_訪問日記号_六 As String
  Public 医療看護_訪問日記号_四 As String
  Public 医療看護_訪問開始年月日 As String
  Public 医療看護_請求先_様式三 As String
  Public 医療看護_請求先_様式二 As String

  'バイタル・食事
  Public バイタル_初期値_体温_適正上限値 As String
  Public バイタル_初期値_体温_適正下限値 As String
  Public バイタル_初期値_呼吸_適正上限値 As String
  Public バイタル_初期値_呼吸_適正下限値 As String
  Public バイタル_初期値_脈拍_適正上限値 As String
  Public バイタル_初期値_脈拍_適正下限値 As String
  Public バイタル_初期値_血圧_適正上限値 As String
  Public バイタル_初期値_血圧_適正下限値 As String
  Public バイタル_初期値_血圧低_適正上限値 As String
  Public バイタル_初期値_血圧低_適正下限値 As String
  Public バイタル_初期値_酸素_適正上限値 As String
  Public バイタル_初期値_酸素_適正下限値 As String
  Public 食事_おやつ As String
  Public 食事_目安などコメント As String
  Public 食事時間_amおやつ As Date
  Public 食事時間_pmおやつ As Date
  Public 食事時間_夕食 As Date
  Public 食事時間_昼食 As Date
  Public 食事時間_朝食 As Date

  '通所日付別の表示有無
  Public 通所日付別設定_表示有無_バイタル記録_SpO2 As Boolean
  Public 通所日付別設定_表示有無_バイタル記録_体温 As Boolean
  Public 通所日付別設定_表示有無_バイタル記録_脈拍 As Boolean
  Public 通所日付別設定_表示有無_バイタル記録_血圧 As Boolean
  Public 通所日付別設定_表示有無_入浴記録 As Boolean
  Public 通所日付別設定_表示有無_機能訓練記録 As Boolean
  Public 通所日付別設定_表示有無_食事摂取記録_amおやつ As Boolean
  Public 通所日付別設定_表示有無_食事摂取記録_pmおやつ As Boolean
  Public 通所日付別設定_表示有無_食事摂取記録_夕食 As Boolean
  Public 通所日付別設定_表示有無_食事摂取記録_昼食 As Boolean
  Public 通所日付別設定_表示有無_食事摂取記録_朝食 As Boolean
  Public 通所日付別設定_表示有無_食事摂取記録_水分 As Boolean

  'その他
  Public FCP連携利用 As Boolean
  Public TMSと利用者情報の連携を行う As Boolean
  Public TMSと利用者情報の連携を行う_新規登録 As Boolean
  Public TMSと職員情報の連携を行う As Boolean
  Public レポート掲載期間1 As Integer
  Public レポート掲載期間2 As Integer
  Public レポート掲載期間3 As Integer
  Public 介護経過記録読込み件数 As Integer
  Public 備考 As String
  Public 利用者状況提供サービスフラグ As Boolean
  Public 包括請求_様式第7の3は出力しない As Boolean
  Public 各種登録情報_部屋情報の家賃を使う As Boolean
  Public 夜勤_終了時刻 As Date
  Public 定期巡回_76_訪問介護看護費区分 As String
  Public 小規模_73_事業開始時支援加算 As String
  Public 小規模_73_過少サービス減算 As Boolean
  Public 小規模_75_事業開始時支援加算 As String
  Public 小規模_75_過少サービス減算 As Boolean
  Public 居宅介護支援_係数_全要支援 As Integer
  Public 居宅介護支援_係数_暫定_要介護 As Integer
  Public 居宅介護支援_週当たりの常勤換算時間数 As Integer
  Public 日常業務_レポート_ファイル名 As String
  Public 日常業務_レポート_ファイル名_日付形式 As Integer
  Public 標準アセスメント_表示モード制御 As Boolean
  Public 標準アセスメント_表示モード変更 As Boolean
  Public 経過記録_内容_FCP入力方法 As Boolean
  Public 経過記録_履歴保存 As Boolean
  Public 賃金計算基礎情報_土曜日を休日扱い As Boolean
  Public 賃金計算基礎情報_賃金計算締日 As String
  Public 賃金計算基礎情報_賃金計算締日を基準 As Boolean

#Region "val対象: the 加算 defaults as the schedule data holds them"
  Public ReadOnly Property val対象_11_介護内容区分 As String
    Get
      Return 訪問_11_介護内容区分
    End Get
  End Property
  Public ReadOnly Property val対象_12_介護職員３人 As String
    Get
      Return cVal.To_1非該当_or_2該当(訪問_12_介護職員３人)
    End Get
  End Property
  Public ReadOnly Property val対象_12_清拭又は部分浴 As String
    Get
      Return cVal.To_1非該当_or_2該当(訪問_12_清拭又は部分浴)
    End Get
  End Property
  Public ReadOnly Property val対象_13_資格者区分 As String
    Get
      Return 訪問_13_資格者区分
    End Get
  End Property
  Public ReadOnly Property val対象_61_予防訪問介護費区分 As String
    Get
      Return 訪問_61_訪問介護費区分
    End Get
  End Property
  Public ReadOnly Property val対象_62_介護職員２人 As String
    Get
      Return cVal.To_1非該当_or_2該当(訪問_62_介護職員２人)
    End Get
  End Property
  Public ReadOnly Property val対象_62_清拭又は部分浴 As String
    Get
      Return cVal.To_1非該当_or_2該当(訪問_62_清拭又は部分浴)
    End Get
  End Property
  Public ReadOnly Property val対象_63_資格者区分 As String
    Get
      Return 訪問_63_資格者区分
    End Get
  End Property
  Public ReadOnly Property val対象_15_入浴介助加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_入浴)
    End Get
  End Property
  Public ReadOnly Property val対象_15_個別機能訓練加算 As String
    Get
      Return 通所_15_機能訓練
    End Get
  End Property
  Public ReadOnly Property val対象_15_栄養改善加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_15_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_15_口腔機能向上 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_15_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_15_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_15_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_16_入浴介助加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_16_入浴)
    End Get
  End Property
  Public ReadOnly Property val対象_16_栄養改善加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_16_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_16_口腔機能向上 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_16_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_16_認知症短期集中リハビリ加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_16_認知症短期集中リハビリ加算)
    End Get
  End Property
  Public ReadOnly Property val対象_16_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_16_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_65_運動器機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_65_運動器機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_65_栄養改善加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_65_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_65_口腔機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_65_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_65_グループ活動加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_65_グループ活動加算)
    End Get
  End Property
  Public ReadOnly Property val対象_65_事業所評価 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_65_事業所評価)
    End Get
  End Property
  Public ReadOnly Property val対象_65_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_65_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_66_運動器機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_66_運動器機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_66_栄養改善加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_66_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_66_口腔機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_66_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_66_事業所評価 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_66_事業所評価)
    End Get
  End Property
  Public ReadOnly Property val対象_66_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_66_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_72_入浴 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_72_入浴)
    End Get
  End Property
  Public ReadOnly Property val対象_72_機能訓練 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_72_機能訓練)
    End Get
  End Property
  Public ReadOnly Property val対象_72_栄養改善加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_72_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_72_口腔機能向上 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_72_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_72_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_72_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_73_事業開始時支援加算 As String
    Get
      Return 小規模_73_事業開始時支援加算
    End Get
  End Property
  Public ReadOnly Property val対象_74_入浴 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_74_入浴)
    End Get
  End Property
  Public ReadOnly Property val対象_74_機能訓練 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_74_機能訓練)
    End Get
  End Property
  Public ReadOnly Property val対象_74_栄養改善加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_74_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_74_口腔機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_74_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_74_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_74_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_通所_78_入浴介助加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_78_入浴)
    End Get
  End Property
  Public ReadOnly Property val対象_通所_78_個別機能訓練加算 As String
    Get
      Return 通所_78_機能訓練
    End Get
  End Property
  Public ReadOnly Property val対象_通所_78_栄養改善加算 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_78_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_通所_78_口腔機能向上 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_78_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_通所_78_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_78_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_A5_運動器機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A5_運動器機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_A5_栄養改善加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A5_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_A5_口腔機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A5_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_A5_グループ活動加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A5_グループ活動加算)
    End Get
  End Property
  Public ReadOnly Property val対象_A5_事業所評価 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_A5_事業所評価)
    End Get
  End Property
  Public ReadOnly Property val対象_A5_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_A5_若年性認知症利用者受入加算
    End Get
  End Property
  Public ReadOnly Property val対象_A6_運動器機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A6_運動器機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_A6_栄養改善加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A6_栄養改善)
    End Get
  End Property
  Public ReadOnly Property val対象_A6_口腔機能向上 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A6_口腔機能向上)
    End Get
  End Property
  Public ReadOnly Property val対象_A6_グループ活動加算 As String
    Get
      Return cVal.To_1非該当_or_2該当(通所_A6_グループ活動加算)
    End Get
  End Property
  Public ReadOnly Property val対象_A6_事業所評価 As String
    Get
      Return cVal.To_1なし_or_2あり(通所_A6_事業所評価)
    End Get
  End Property
  Public ReadOnly Property val対象_A6_若年性認知症利用者受入加算 As Boolean
    Get
      Return 通所_A6_若年性認知症利用者受入加算
    End Get
  End Property
#End Region

  Public ReadOnly Property Is標準アセスメント_表示モード変更 As Boolean
    Get
      Return 標準アセスメント_表示モード変更
    End Get
  End Property

#Region "消費税"
  ''' <summary>
  ''' The tax on an amount at the standard rate, rounded as 消費税_端数処理 says (切り捨て when not set).
  ''' </summary>
  Public Function Calc消費税額(ByVal i本体金額 As Integer) As Integer
    Return 端数処理(CDec(i本体金額) * 消費税率 / 100D)
  End Function
  Public Function Calc税込金額(ByVal i本体金額 As Integer) As Integer
    Return i本体金額 + Calc消費税額(i本体金額)
  End Function
  Public Function Calc軽減消費税額(ByVal i本体金額 As Integer) As Integer
    Return 端数処理(CDec(i本体金額) * 軽減税率 / 100D)
  End Function
  Public Function Calc軽減税込金額(ByVal i本体金額 As Integer) As Integer
    Return i本体金額 + Calc軽減消費税額(i本体金額)
  End Function

  ''' <summary>The tax of a 税区分 ("課税", "軽減税率"); other classes (非課税, 対象外) carry none.</summary>
  Public Function 税区分指定によるCalc消費税額(ByVal i消費税_税区分 As String, ByVal i本体金額 As Integer) As Integer
    Select Case i消費税_税区分
      Case "課税" : Return Calc消費税額(i本体金額)
      Case "軽減税率" : Return Calc軽減消費税額(i本体金額)
      Case Else : Return 0
    End Select
  End Function

  ''' <summary>rounds toward zero (切り捨て), away from zero (切り上げ) or half away from zero (四捨五入)</summary>
  Private Function 端数処理(ByVal v As Decimal) As Integer
    Select Case 消費税_端数処理
      Case "切り上げ" : Return CInt(Math.Sign(v) * Math.Ceiling(Math.Abs(v)))
      Case "四捨五入" : Return CInt(Math.Round(v, MidpointRounding.AwayFromZero))
      Case Else : Return CInt(Math.Truncate(v))
    End Select
  End Function
#End Region

  ''' <summary>
  ''' The honorific for the addressee of a 情報提供書, by the 様式 label the report shows (市町村宛, 保健所宛,
  ''' 学校等宛, 医療機関宛), or the one for the shared addressee.
  ''' </summary>
  Public Function get_医療看護_情報提供書_宛先_敬称(ByVal i区分 As String, ByVal is共有先 As Boolean) As String
    If is共有先 Then Return 医療看護_情報提供書_宛先_敬称_共有先
    If 0 < InStr(i区分, "市町村") Then Return 医療看護_情報提供書_宛先_敬称_市町村
    If 0 < InStr(i区分, "保健所") Then Return 医療看護_情報提供書_宛先_敬称_保健所
    If 0 < InStr(i区分, "学校") Then Return 医療看護_情報提供書_宛先_敬称_学校
    If 0 < InStr(i区分, "医療機関") Then Return 医療看護_情報提供書_宛先_敬称_医療機関
    Return ""
  End Function

  ''' <summary>
  ''' A 加算 the own office of that service type has not set up (its 体制 is not 2.あり; 機能訓練 of 15/78 below
  ''' 2) can't be a default: such defaults are turned off, as the 初期値情報 screen refuses to check them.
  ''' Service types with no own office are left as they are.
  ''' </summary>
  Public Sub Set事業所情報から初期値情報の再設定()
    Dim j As cCashJigyosyo
    j = 自社事業所("15")
    If j IsNot Nothing Then
      If Not Isあり(j.詳細_通所介護_入浴介助) Then 通所_入浴 = False
      If Not Isあり(j.詳細_通所介護_若年性認知症利用者受入加算) Then 通所_15_若年性認知症利用者受入加算 = False
      If Not Isあり(j.詳細_通所介護_栄養マネジメント体制) Then 通所_15_栄養改善 = False
      If Not Isあり(j.詳細_通所介護_口腔機能) Then 通所_15_口腔機能向上 = False
      If 番号(j.詳細_通所介護_機能訓練体制) < 2 Then 通所_15_機能訓練 = cVal._1なし
    End If
    j = 自社事業所("16")
    If j IsNot Nothing Then
      If Not Isあり(j.詳細_通所リハ_入浴介助) Then 通所_16_入浴 = False
      If Not Isあり(j.詳細_通所リハ_若年性認知症利用者受入加算) Then 通所_16_若年性認知症利用者受入加算 = False
      If Not Isあり(j.詳細_通所リハ_栄養マネジメント体制) Then 通所_16_栄養改善 = False
      If Not Isあり(j.詳細_通所リハ_口腔機能) Then 通所_16_口腔機能向上 = False
    End If
    j = 自社事業所("66")
    If j IsNot Nothing Then
      If Not Isあり(j.詳細_介護予防通所リハ_運動器機能) Then 通所_66_運動器機能向上 = False
      If Not Isあり(j.詳細_介護予防通所リハ_口腔機能) Then 通所_66_口腔機能向上 = False
      If Not Isあり(j.詳細_介護予防通所リハ_若年性認知症利用者受入加算) Then 通所_66_若年性認知症利用者受入加算 = False
      If Not Isあり(j.詳細_介護予防通所リハ_栄養改善体制) Then 通所_66_栄養改善 = False
      If Not Isあり(j.詳細_介護予防通所リハ_事業所評価) Then 通所_66_事業所評価 = False
    End If
    j = 自社事業所("72")
    If j IsNot Nothing Then
      If Not Isあり(j.詳細_地域密着通所介護_入浴介助) Then 通所_72_入浴 = False
      If Not Isあり(j.詳細_地域密着通所介護_若年性認知症利用者受入加算) Then 通所_72_若年性認知症利用者受入加算 = False
      If Not Isあり(j.詳細_地域密着通所介護_栄養マネジメント体制) Then 通所_72_栄養改善 = False
      If Not Isあり(j.詳細_地域密着通所介護_機能訓練体制) Then 通所_72_機能訓練 = False
      If Not Isあり(j.詳細_地域密着通所介護_口腔機能) Then 通所_72_口腔機能向上 = False
    End If
    j = 自社事業所("74")
    If j IsNot Nothing Then
      If Not Isあり(j.詳細_介護予防地域密着通所介護_入浴介助) Then 通所_74_入浴 = False
      If Not Isあり(j.詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算) Then 通所_74_若年性認知症利用者受入加算 = False
      If Not Isあり(j.詳細_介護予防地域密着通所介護_栄養マネジメント体制) Then 通所_74_栄養改善 = False
      If Not Isあり(j.詳細_介護予防地域密着通所介護_機能訓練体制) Then 通所_74_機能訓練 = False
      If Not Isあり(j.詳細_介護予防地域密着通所介護_口腔機能) Then 通所_74_口腔機能向上 = False
    End If
    For Each a As String In {"A5", "A6"}
      j = 自社事業所(a)
      If j Is Nothing Then Continue For
      If "A5" = a Then
        If Not Isあり(j.詳細_通所型サービスA5_生活機能向上グループ活動加算) Then 通所_A5_グループ活動加算 = False
        If Not Isあり(j.詳細_通所型サービスA5_運動器機能) Then 通所_A5_運動器機能向上 = False
        If Not Isあり(j.詳細_通所型サービスA5_口腔機能) Then 通所_A5_口腔機能向上 = False
        If Not Isあり(j.詳細_通所型サービスA5_栄養改善体制) Then 通所_A5_栄養改善 = False
        If Not Isあり(j.詳細_通所型サービスA5_若年性認知症利用者受入加算) Then 通所_A5_若年性認知症利用者受入加算 = False
        If Not Isあり(j.詳細_通所型サービスA5_事業所評価) Then 通所_A5_事業所評価 = False
      Else
        If Not Isあり(j.詳細_通所型サービスA6_生活機能向上グループ活動加算) Then 通所_A6_グループ活動加算 = False
        If Not Isあり(j.詳細_通所型サービスA6_運動器機能) Then 通所_A6_運動器機能向上 = False
        If Not Isあり(j.詳細_通所型サービスA6_口腔機能) Then 通所_A6_口腔機能向上 = False
        If Not Isあり(j.詳細_通所型サービスA6_栄養改善体制) Then 通所_A6_栄養改善 = False
        If Not Isあり(j.詳細_通所型サービスA6_若年性認知症利用者受入加算) Then 通所_A6_若年性認知症利用者受入加算 = False
        If Not Isあり(j.詳細_通所型サービスA6_事業所評価) Then 通所_A6_事業所評価 = False
      End If
    Next
    j = 自社事業所("78")
    If j IsNot Nothing Then
      If Not Isあり(j.詳細_78_地域密着型通所介護_入浴介助) Then 通所_78_入浴 = False
      If Not Isあり(j.詳細_78_地域密着型通所介護_若年性認知症利用者受入加算) Then 通所_78_若年性認知症利用者受入加算 = False
      If Not Isあり(j.詳細_78_地域密着型通所介護_栄養マネジメント体制) Then 通所_78_栄養改善 = False
      If Not Isあり(j.詳細_78_地域密着型通所介護_口腔機能) Then 通所_78_口腔機能向上 = False
      If 番号(j.詳細_78_地域密着型通所介護_機能訓練体制) < 2 Then 通所_78_機能訓練 = cVal._1なし
    End If
  End Sub

  ''' <summary>the own office of a service type after the licence is applied, Nothing when there is none</summary>
  Private Shared Function 自社事業所(ByVal iサービス種類 As String) As cCashJigyosyo
    Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類))
    If j Is Nothing OrElse "" = j.PK_サービス事業者 Then Return Nothing
    Return j
  End Function

  ''' <summary>the leading number of a "番号.名称" value ("3.Ⅰ" gives 3, "" gives 0)</summary>
  Private Shared Function 番号(ByVal v As String) As Integer
    Return CInt(Fix(Val(StrConv(If(v, ""), VbStrConv.Narrow))))
  End Function
  Private Shared Function Isあり(ByVal v As String) As Boolean
    Return 2 = 番号(v)
  End Function

  Public Overrides Function GetDataClassType() As Type
    Return GetType(cデータ_登録_初期値情報)
  End Function

#Region "Constructor"
  Public Sub New()
    MyClass.New(Nothing, TBL_NAME)
  End Sub
  ''' <summary>
  ''' The table holds one row: it is selected by a non-null 更新キー. Besides the screen's tagged controls, the
  ''' values its code puts into the data (the 付帯サービス 課金情報 of each service type, the 通所日付別設定 tree,
  ''' the record count and the A4 print offsets) are items, so they are read and saved with the row.
  ''' </summary>
  Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
    MyBase.New(itemList, tblName)
    Me.SQL_Find = "[更新キー] Is Not Null"
    For Each f As Reflection.FieldInfo In GetType(cデータ_登録_初期値情報).GetFields()
      If 0 < InStr(f.Name, "_課金情報") OrElse f.Name.StartsWith("通所日付別設定_表示有無_") OrElse
         f.Name = "介護経過記録読込み件数" OrElse f.Name.StartsWith("印刷_A4") Then
        ModifyList(f.Name)
      End If
    Next
  End Sub
#End Region

End Class
