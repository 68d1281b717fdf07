' The enums every part shares (en.X). Their names come from the callers; the numbers are the ones
' the code relies on where it casts, stores or counts them (サービス種類 and 月単位_サービス種類 are the
' 介護保険 service-type codes; 定義_透明度 is an alpha value; 保険外サービス_課金単位 the stored
' 料金計算単位 code, 1 回, 2 日, 3 月; 印刷_方向's portrait names 0 and landscape names 1, as 012's
' AR_en.印刷_方向; タブボタン_番号's and タブシート_番号's 非初期化 is below zero, the list renewals'
' "keep the current tab" value; 吹き出し_戻り値.保存して次へ is OK's value, the result the dialogs' callers
' act on, and Print too (予定管理 一覧's batch print dialog closes on OK, its screen prints on Print), and
' ok_プレビュー the 0 実績管理 一覧 prints on when its print dialogs close; 請求_初期DB読込み_オプション.すべて is
' the 5 利用者請求's calculation casts, the load of plans and actuals that 新規作成 shares, and 請求_基本_特定加算無し
' and 請求計算時 基本情報's 21, the actuals-only load the 国保連 claim calculation and the サービス計画証明書 read;
' プランまたは実績's actual names are the 0 its readers cast and test (実績管理, 実 pick the actual tables as 実績
' does), its plan names share プラン's value, 元データ stands apart; 送迎加算_タイプ's
' Null, a line's default, is なし and 送迎加算なし, the no-transport value the date lists test; 保存ボタン_ステータス's
' 保存おこなった, 保存完了, 保存済み, 保存 and 更新完了 are 保存成功, the one outcome of a save the screens test under
' those names and c画面_基本's save reports);
' the weekly plan's
' dialog answers OK, 削除 or (left open when closed) Closeアプリ終了, which 週間計画表 reads as 確定, 削除選択 and
' キャンセル_削除 (吹き出し_戻り値), and the schedule screen reads a balloon's OK as Commit, its cancel as Cancel;
' 印刷セル_コピー方向's names each take the one of CellCopy's three directions their callers need; ボタン_状態's
' 選択中_Checked, the state 週間計画表 gives a dropped block, is the view's 選択中 its time conversion looks for, and
' 通常, the state the screens clear a block to, the views' unselected ボタン_未チェック; ButtonType.半トグルボタン, the
' weekday buttons that are picked and unpicked in the weekly plan's dialog, is MyButton's toggling チェック;
' ボタン_表示状態: a MyButton paints in the state 0 (its plain state, 通常 and the 非選択/未使用 its painters test),
' ボタン押_選択中 (選択中, マウス押下中, 選択フォーカス), ボタン_フォーカス中 (フォーカス, マウスオーバー, 選択ハイライト) or
' ボタン_使用不可 (使用不可, 非表示中), the names its _MyPainting handlers test), else the names'
' order.
Namespace en
    Public Module en

        ' 014 indexes cデータ_ログイン.TantoService(99) with every member (Is提供サービス担当), so all lie in 0 to 99: 高齢者住宅 is
        ' 5 (有料サービス's enサービス種類, KaigoSeriveTypeInfos' 仮想サービス種類番号); the small-scale sub-services 訪問/通い/宿泊 are
        ' 6-8 and 看小's 訪問看護 9 (the ranges getサービス種類情報ListOfFC提供サービス有 lists); their short-term use is 10, the
        ' number the care-record search and the short-term schedule names map 68/69/79 to; 複合型サービス_通い prefixes
        ' 看小's names with its code 77; 精神科訪問看護 reads the station's 13 entry; 居宅介護支援_介護予防 is 介護予防支援 (46).
        Public Enum サービス種類
            訪問介護 = 11
            小規模多 = 73
            複合型サービス = 77
            高齢者住宅 = 5
            非選択 = 0
            居宅介護支援 = 43
            訪問入浴 = 12
            訪問看護 = 13
            訪問リハ = 14
            通所介護 = 15
            通所リハ = 16
            福祉用具 = 17
            短期生活 = 21
            短期老健 = 22
            療養指導 = 31
            夜間訪問 = 71
            認知通所 = 72
            地域通所 = 78
            小規模多_訪問 = 6
            複合型サービス_訪問看護 = 9
            小規模多_通い = 7
            小規模多_宿泊 = 8
            小規模系_短期利用 = 10
            定期巡回 = 76
            看護小規模_短期利用 = 79
            複合型サービス_通い = 77
            小規模多_短期利用 = 68
            小規模短期利用スケジュール = 10
            介護予防支援 = 46
            短期利用 = 10
            短期利用介護 = 10
            訪問介護予防 = 61
            夜間訪問介護 = 71
            小規模多機能型居宅介護 = 73
            介護予防小規模多機能型居宅介護 = 75
            認知症対応型通所介護 = 72
            介護予防認知症対応型通所介護 = 74
            地域密着型通所介護 = 78
            精神科訪問看護 = 13
            居宅介護支援_介護予防 = 46
            予防小規模多 = 75
            複合型 = 77
            看護小規模多機能型居宅介護 = 77
            訪問介護看護 = 76
            小規模多機能短期 = 68
            介護予防通所介護 = 65
            介護予防通所リハビリ = 66
            介護予防訪問介護 = 61
            介護予防訪問看護 = 63
        End Enum
        ' printCell (014 m印刷処理) centres a cell's text on 真ん中, right-aligns it on 右, lays it low on 下 and, in report
        ' cells, high on 上; the names the callers use for centre, right, bottom and top are those four values. The left
        ' names and those naming no side (左上基準, 内部, 未指定, 均等, Pos0, Pos1, 上詰_左詰, 右下_左詰) keep values of their own.
        Public Enum 印刷セル_テキスト印刷位置
            左上基準 = 0
            中央 = 真ん中
            下 = 2
            左 = 3
            右 = 4
            [Center] = 真ん中
            [Bottom] = 下
            [Right] = 右
            [Middle] = 真ん中
            [Left] = 9
            印刷セル_中央 = 真ん中
            印刷セル_右 = 右
            印刷セル_左 = 12
            左寄せ = 13
            右寄せ = 右
            下寄せ = 下
            _中央 = 真ん中
            _左 = 17
            左よせ = 18
            右よせ = 右
            左上 = 20
            左詰め = 21
            [Over] = 上
            [Under] = 下
            [mid] = 真ん中
            上 = 25
            中央揃え = 真ん中
            縦中央揃え = 真ん中
            左揃え = 28
            右揃え = 右
            下詰 = 下
            右下 = 右
            左詰 = 32
            右詰 = 右
            [Top] = 上
            縦中央 = 真ん中
            中央寄せ = 真ん中
            中 = 真ん中
            真ん中 = 38
            上下中央 = 真ん中
            上詰_左詰 = 40
            右下_左詰 = 41
            右より = 右
            左より = 43
            左位置 = 44
            中央位置 = 真ん中
            上位置 = 上
            中央上 = 真ん中
            右上 = 右
            下側 = 下
            左ぞろえ = 50
            右ぞろえ = 右
            中央ぞろえ = 真ん中
            [Top_] = 上
            _2_中上 = 真ん中
            _1_左上 = 55
            _3_左下 = 下
            _3_右下 = 右
            [MiddleLeft] = 58
            [MiddleCenter] = 真ん中
            内部 = 60
            均等 = 61
            左下 = 62
            右側 = 右
            左側 = 64
            右上玉城 = 右
            右詰め = 右
            印字位置_中央 = 真ん中
            印字位置_下 = 下
            印字位置_左 = 69
            印字位置_右 = 右
            左上寄せ = 71
            右上寄せ = 右
            行の左寄せ = 73
            Ｙ中央 = 真ん中
            各段下詰め = 下
            中寄せ = 真ん中
            上下中央寄せ = 真ん中
            未指定 = 78
            中央より右 = 真ん中
            中央より上 = 真ん中
            左揃え_上揃え = 81
            左揃え_中揃え = 82
            上揃え = 上
            下揃え = 下
            中揃え = 真ん中
            e中央 = 真ん中
            e下部 = 下
            e右詰め = 右
            右_YY金額 = 右
            上よせ = 上
            印刷位置_中央寄せ = 真ん中
            印刷位置_左上寄せ = 92
            中央で = 93
            よこ_左で = 94
            よこ_右で = 95
            たて_下で = 96
            たて_上で = 97
            上_左 = 98
            右寄 = 右
            母体中央 = 真ん中
            [Pos0] = 101
            [Pos1] = 102
            ec印刷セル_テキスト印刷位置_中央 = 真ん中
            ec印刷セル_テキスト印刷位置_左詰め = 104
            ec印刷セル_テキスト印刷位置_右詰め = 右
            下詰め = 下
            [ALL_Center] = 真ん中
            [TopLeft] = 108
            [TopRight] = 右
            上下上寄せ = 上
            中心寄せ = 真ん中
            上下中心寄せ = 真ん中
            センター = 真ん中
            上寄せ = 上
            中央左 = 真ん中
        End Enum
        ' c印刷_Cell.CellCopy places a copy for three directions only (LtoR_plus, HtoD_plus, 同じCell); the many
        ' names the callers use for going right, going down or staying are those three values. The left, up and
        ' none names (左, 上, なし, 左へ …) stay on the cell, which their callers then shift; 同セル_下, 下方向横位置,
        ' 下_right and Left go down (the next line of a column); in the two files that use them, 右_Right and 左から右
        ' stay (the text laid in a frame) while 左_LEFT and 右から左 go right (the next column); Yoko, used by the
        ' pharmacist's report alone, stays (its text laid in the frame just made).
        Public Enum 印刷セル_コピー方向
            右 = LtoR_plus
            下 = HtoD_plus
            改行 = HtoD_plus
            なし = 同じCell
            左 = 同じCell
            上 = 同じCell
            同位置 = 同じCell
            [Right] = LtoR_plus
            [Down] = HtoD_plus
            [Same] = 同じCell
            行単位コピー = HtoD_plus
            下方向横位置 = HtoD_plus
            下方向競合削除 = 同じCell
            右横 = LtoR_plus
            下_DOWN = HtoD_plus
            右_Right = 同じCell
            左_LEFT = LtoR_plus
            横 = LtoR_plus
            縦 = HtoD_plus
            右へコピー = LtoR_plus
            左へコピー = 同じCell
            下へコピー = HtoD_plus
            水平 = LtoR_plus
            垂直 = HtoD_plus
            重ねる = 同じCell
            同じ位置 = 同じCell
            下へ = HtoD_plus
            右へ = LtoR_plus
            [Vertical] = HtoD_plus
            [Horizon] = LtoR_plus
            下_right = HtoD_plus
            下方向 = HtoD_plus
            右方向 = LtoR_plus
            左方向 = LtoR_plus
            上へコピー = 同じCell
            [Yoko] = 同じCell
            同位置へコピー = 同じCell
            右複写 = LtoR_plus
            同位置複写 = 同じCell
            下複写 = HtoD_plus
            [D] = HtoD_plus
            [R] = LtoR_plus
            横方向 = LtoR_plus
            縦方向 = HtoD_plus
            横複数 = LtoR_plus
            下複数 = HtoD_plus
            下単一 = HtoD_plus
            右下 = 同じCell
            真下 = HtoD_plus
            同じCell = 49
            [HtoD_plus] = 50
            [LtoR_plus] = 51
            [NONE] = 同じCell
            [Bottom] = HtoD_plus
            今居る所 = 同じCell
            [RetuKudari] = HtoD_plus
            [Left] = HtoD_plus
            直下 = HtoD_plus
            同セル_下 = HtoD_plus
            図心_右 = LtoR_plus
            同セル_上 = 同じCell
            直下コピー = HtoD_plus
            左へ = 同じCell
            次行 = HtoD_plus
            [Y] = HtoD_plus
            [X] = LtoR_plus
            同位置コピー = 同じCell
            下コピー = HtoD_plus
            右コピー = LtoR_plus
            下へ等間隔 = HtoD_plus
            右へ等間隔 = LtoR_plus
            右隣接 = LtoR_plus
            eそのまま = 同じCell
            e下 = HtoD_plus
            e右 = LtoR_plus
            [YPlus] = HtoD_plus
            [XPlus] = LtoR_plus
            重ね = 同じCell
            [Up] = 同じCell
            印刷セル_コピー方向_下へ = HtoD_plus
            印刷セル_コピー方向_上へ = 同じCell
            印刷セル_コピー方向_右へ = LtoR_plus
            横Plus方向 = LtoR_plus
            縦Plus方向 = HtoD_plus
            無し = 同じCell
            同じ行の次 = LtoR_plus
            左から右 = 同じCell
            右から左 = LtoR_plus
            ソフト右へ = LtoR_plus
            横方向へコピー = LtoR_plus
            下方向へコピー = HtoD_plus
            同じ位置へコピー = 同じCell
            X軸方向 = LtoR_plus
            Y軸方向 = HtoD_plus
            左上 = 同じCell
        End Enum
        Public Enum スケジュール_算定単位
            月1回限度 = 0
            一回につき = 1
            月30日限度 = 2
            一日につき = 3
            一月につき = 4
            月2回限度 = 5
            月4回限度 = 6
            月8回限度 = 7
            月7回限度 = 8
            月3回限度 = 9
            月6回限度 = 10
            月12回限度 = 11
            月22回限度 = 12
            月13日限度 = 13
            総合事業独自 = 14
            月毎 = 15
            週毎 = 16
            日毎 = 17
            利用毎 = 18
            日割月額料金 = 19
        End Enum
        Public Enum プランまたは実績
            予定 = 1
            プラン = 1
            実績 = 0
            予定プラン = 1
            計画 = 1
            実績管理 = 0
            プラン管理 = 1
            予 = 1
            実 = 0
            元データ = 9
            予定作成 = 1
            印刷_プラン = 1
            作成中の予定 = 1
        End Enum
        Public Enum 送迎減算
            不明 = 0
            なし = 1
            送迎 = 2
            迎えのみ = 3
            送りのみ = 4
        End Enum
        Public Enum XXリスト表示
            利用者情報リスト = 0
            リスト表示なし = 1
            保険者情報リスト = 2
            事業所情報リスト = 3
            福祉用具貸与リスト = 4
            保険外サービス情報リスト = 5
            旧保険外サービス情報リスト = 6
            職員情報リスト = 7
        End Enum
        Public Enum サービス開始終了記録
            〆 = 0
            終了 = 1
            欠席 = 2
            開始 = 3
            未定義 = 4
            キャンセル = 5
            中止 = 6
        End Enum
        Public Enum Getサービス種類名称_オプション
            短縮名 = 0
            番号つき = 1
            番号なし = 2
            カレンダー表示名称 = 3
            超短縮名 = 4
        End Enum
        Public Enum タブボタン_番号
            居宅サービス計画 = 0
            予定管理 = 1
            日常業務 = 2
            実績管理 = 3
            利用管理 = 4
            利用者情報 = 5
            非初期化 = -1
            TOP画面 = 7
            アセスメント = 8
            入居状況管理 = 9
            各種登録情報 = 10
            請求 = 11
            健康管理 = 12
            フロント業務 = 13
            維持管理 = 14
            アサインPro = 15
            お知らせ = 16
        End Enum
        Public Enum タブシート_番号
            居宅サービス計画書_居宅計画書 = 0
            提供サービス計画書_療養指導 = 1
            利用者情報_被保 = 2
            提供サービス計画書_訪問看護 = 3
            実績管理_月間個人実績 = 4
            予定管理_月間個人予定 = 5
            非初期化 = -1
            実績管理_付帯サービス = 7
            実績管理_加算と表示 = 8
            利用者情報_基本 = 9
            [TOP] = 10
            利用者情報_認定調査 = 11
            利用者情報_注意事項 = 12
            利用者情報_一覧 = 13
            利用者情報_お薬手帳 = 14
            アセスメント_簡易 = 15
            アセスメント_ガイドライン = 16
            アセスメント_包括的自立支援 = 17
            アセスメント_一覧 = 18
            入居状況管理_問合せ管理 = 19
            入居状況管理_空部屋管理 = 20
            入居状況管理_部屋情報表示 = 21
            居宅サービス計画書_基本調査 = 22
            居宅サービス計画書_予防計画書 = 23
            居宅サービス計画書_介護経過 = 24
            提供サービス計画書_経過記録 = 25
            居宅サービス計画書_一覧 = 26
            提供サービス計画書_一覧 = 27
            予定管理_一覧 = 28
            日常業務_デイスケジュール = 29
            日常業務_ケア記録 = 30
            日常業務_提供_通所介護日付別設定 = 31
            日常業務_報告や連絡管理 = 32
            日常業務_業務日誌 = 33
            日常業務_提供_担当者設定 = 34
            日常業務_連絡票 = 35
            フロント業務_外出外泊管理 = 36
            実績管理_一覧 = 37
            実績管理_推移グラフ = 38
            実績管理_ADL値一覧 = 39
            実績管理_アサインPro実績 = 40
            利用管理_居住利用 = 41
            各種登録情報_職員 = 42
            各種登録情報_保険者 = 43
            各種登録情報_サービス事業所 = 44
            各種登録情報_保険外サービス = 45
            各種登録情報_総合事業サービス = 46
            提供サービス計画書_通所リハビリ = 47
            請求_国保連_データ出力 = 48
            請求_包括支援_データ出力 = 49
            請求_売掛入金管理 = 50
            利用者情報_TOP = 51
            利用者情報_住所地特例 = 52
            利用者情報_公費 = 53
            利用者情報_負担額 = 54
            予定管理_TOP = 55
            日常業務_TOP_予定表 = 56
            フロント業務_TOP = 57
            日常業務_TOP = 58
            日常業務_提供_TOP = 59
            日常業務_提供_デイスケジュール = 60
            日常業務_レポート = 61
            日常業務_提供_加減算設定 = 62
            日常業務_提供_付帯サービス設定 = 63
            実績管理_TOP = 64
            請求_TOP = 65
            請求_利用者請求 = 66
            請求_TMS_アップロード = 67
            請求_履歴一覧 = 68
            各種登録情報_TOP = 69
            各種登録情報_自社 = 70
            各種登録情報_初期値 = 71
            各種登録情報_旧保険外サービス = 72
            各種登録情報_その他情報 = 73
            維持管理_TOP = 74
            維持管理_ユーザログイン = 75
            維持管理_スマート伝送申込 = 76
            入居状況管理_TOP = 77
            利用管理_TOP = 78
            利用管理_食事利用 = 79
            提供サービス計画書_訪問介護 = 80
            提供サービス計画書_通所介護 = 81
            日常業務_リスク改善管理 = 82
            アセスメント_TOP = 83
            居宅サービス計画書_TOP = 84
            居宅サービス計画書_サービス利用申込み = 85
            提供サービス計画書_TOP = 86
            提供サービス計画書_リハビリ実施計画書 = 87
            提供サービス計画書_福祉用具 = 88
            健康管理_排泄管理 = 89
            健康管理_経過記録 = 90
            日常業務_提供_業務日誌 = 91
            フロント業務_業務日誌 = 92
            日常業務_提供_連絡票 = 93
            フロント業務_FAX連絡票 = 94
            日常業務_提供_報告や連絡管理 = 95
            フロント業務_報告連絡 = 96
            お知らせ_TOP = 97
            アサインPro連携_TOP = 98
            健康管理_TOP = 99
            健康管理_食事_水分摂取 = 100
            健康管理_バイタル = 101
            請求_医療保険請求 = 102
            利用者情報_医療保険 = 103
        End Enum
        Public Enum 小規模多機能サービス種別
            未定義 = 0
            通所 = 1
            訪問 = 2
            宿泊 = 3
            初期加算 = 4
            訪問看護特別指示減算 = 5
            複合型サービス_訪問看護 = 6
            看取り = 7
            短期利用 = 8
            医療訪問看護減算日割 = 9
        End Enum
        Public Enum 請求_基本_エラーコード
            エラー_要介護度 = 0
            エラー_事業所未指定 = 1
            エラー_サービス開始_日時 = 2
            エラー_サービス終了_日時 = 3
            エラー_小規模多_サービス種別 = 4
            エラー_職員欠員または定員超過 = 5
            エラー_サービスコード = 6
            エラー_サービス名称取得不可 = 7
            エラー_サービス単位数取得不可 = 8
            エラー_予防通所_運動器機能向上加算 = 9
            エラー_予防通所_栄養改善加算 = 10
            エラー_予防通所_口腔機能向上加算 = 11
            エラー_予防通所_事業所評価加算 = 12
            エラー_なし = 13
            エラー_予防通所_生活機能向上グループ活動加算 = 14
            エラー_夜間訪問_訪問介護費区分 = 15
            エラー_短期系_居住の種類 = 16
            エラー_短期系_機能訓練 = 17
            エラー_短期系_緊急短期入所受入加算 = 18
            エラー_短期系_療養食 = 19
            エラー_短期系_送迎 = 20
            エラー_短期系_在宅中重度者受入 = 21
            エラー_短期系_30日超過 = 22
            エラー_予防訪問_訪問介護費区分と要介護度の関連 = 23
            エラー_福祉用具_貸与品の価格上限 = 24
            エラー_保険外サービス事業所 = 25
            エラー_短期系_認知症緊急対応 = 26
            エラー_訪問看護_資格者区分 = 27
            エラー_医療_訪問看護_療養費区分 = 28
            エラー_訪問介護_サービス区分 = 29
            エラー_訪問介護_特定事業所加算 = 30
            エラー_短期系_夜勤勤務条件基準外 = 31
            エラー_短期系_医療連携体制加算 = 32
            エラー_短期系_個別リハビリ = 33
            エラー_短期系_認知症ケア = 34
            エラー_短期系_重度療養管理加算 = 35
            エラー_福祉用具_貸与品の種類 = 36
            エラー_福祉用具_貸与品の価格 = 37
            エラー_福祉用具_連番 = 38
        End Enum
        Public Enum 吹き出し_週間or月間
            週間_吹き出し = 0
            週間 = 1
            月間 = 2
            週間スケジュール = 3
            月間スケジュール = 4
            on月間 = 5
            on週間 = 6
            吹き出し_週間 = 7
            週間_月曜始まり = 8
            [week] = 9
            [month] = 10
            週単位 = 11
            月単位 = 12
        End Enum
        Public Enum ボタン_表示状態
            選択 = 1
            通常 = 0
            マウスオーバー = ボタン_フォーカス中
            選択中 = ボタン押_選択中
            選択フォーカス = ボタン押_選択中
            使用不可 = ボタン_使用不可
            未使用 = 通常
            選択ハイライト = ボタン_フォーカス中
            フォーカス = ボタン_フォーカス中
            フォーカス以外 = 9
            押された = 10
            通常_選択中 = 11
            プランボタン仮押し = 12
            _押されている = 13
            _通常 = 14
            _マウスホバー = 15
            未設定 = 16
            無効 = 17
            クリック = 18
            非表示 = 19
            押されている状態 = 20
            マウスが上にある = 21
            [FOREGROUND] = 22
            [NORMAL] = 23
            [CLICK] = 24
            [SELECT1] = 25
            [SELECT2] = 26
            [DISABLED] = 27
            クリック済み = 28
            非表示中 = ボタン_使用不可
            マウス押下中 = ボタン押_選択中
            [disable] = 31
            marking反転 = 32
            [norml] = 33
            範囲終端 = 34
            [DisabledAndUnPushed] = 35
            [MouseOver] = 36
            非選択 = 通常
            [Focus] = 38
            [Clicked] = 39
            [Selected] = 40
            アクティブ = 41
            フォーカス中 = 42
            ボタン押_選択中 = 43
            ボタン_フォーカス中 = 44
            ボタン_使用不可 = 45
        End Enum
        Public Enum キャッシュ更新状態
            _キャッシュ更新なし = 0
            利用者情報を更新 = 1
            公費再計算後の利用者情報を更新 = 2
            更新あり = 3
            キャッシュ不整合 = 4
            更新なし = 5
            _更新なし = 6
            _一部更新 = 7
            _全更新 = 8
            上書き = 9
            追加 = 10
            選択変更 = 11
            Renew後選択変更 = 12
            なし = 13
            更新データあり = 14
            全件データ取得済み = 15
            DB更新あり = 16
            更新あり_並び順に変更なし = 17
            更新あり_並び順に変更あり = 18
        End Enum
        Public Enum 保存ボタン_ステータス
            新規ボタンは押せる = 0
            イベント保存成功 = 1
            保存対象なし = 2
            イベント保存失敗 = 3
            [Click_Cancel] = 4
            オプション指定なし = 5
            保存完了 = 保存成功
            キャンセル = 7
            再表示 = 8
            該当なし = 9
            保存成功 = 10
            保存失敗 = 11
            更新 = 12
            初期値_何もしていない = 13
            初期状態 = 14
            更新する又はしないを選択した = 15
            更新完了 = 保存成功
            保存 = 保存成功
            ステータスチェックなし = 18
            保存されていない = 19
            保存済み = 保存成功
            更新あり_セーブ = 21
            通常 = 22
            キャンセル選択 = 23
            保存せずに他画面へ = 24
            [InterruptMovedNew] = 25
            [Cancel] = 26
            [OK] = 27
            [Errorr] = 28
            指定なし = 29
            保存おこなった = 保存成功
            なし = 31
            中止 = 32
            [NONE] = 33
            正常終了 = 34
            処理を中断 = 35
            ユーザー操作_中止 = 36
            保存処理_中止 = 37
        End Enum
        Public Enum 表示位置
            左上 = 0
            左中 = 1
            右上表示 = 2
            左上詰め = 3
            右寄せ = 4
            左寄せ = 5
            左 = 6
            中央 = 7
            ＭＣ = 8
            座標指定 = 9
        End Enum
        Public Enum 設定画面ID
            デイ日別設定 = 0
            ケア記録 = 1
            レポート = 2
        End Enum
        Public Enum View表示形式
            ' The schedule screen's four views, each under the names its parts use: the format buttons
            ' (週間, 月間, カレンダー, 提供票, in that order as 0 to 3), dispViewMain (月間_日単位, 月間,
            ' 月間_カレンダー, 提供票) and the layout parts (スケジュール週間, スケジュール月間, ビューなし, 月間_リスト).
            スケジュール週間 = 0
            スケジュール月間 = 1
            ビューなし = 2
            月間_リスト = 3
            日ごとのメモリ無し_請求書モード = 4
            スケジュール月間_小さめ = 月間_リスト
            スケジュール月間_標準 = スケジュール月間
            スケジュール = 7
            カレンダー = ビューなし
            週間スケジュール = 9
            月間スケジュール = 10
            月間カレンダー = 11
            月間ビュー = 12
            週間ビュー = 13
            フレーム = 14
            月間_日単位 = スケジュール週間
            月間 = スケジュール月間
            月間_カレンダー = ビューなし
            提供票 = 月間_リスト
            スケジュール表示 = 19
            予定実績表示 = 20
            提供票表示 = 月間_リスト
            標準入力モード = 22
            枠のみ = 23
            その他 = 24
            介護量のみ = 25
            週間 = スケジュール週間
            月間_期間あり福祉用具 = 27
            提供票表右 = 28
            月間_短期系 = 29
            日常生活 = 30
        End Enum
        Public Enum LOCK_TYPE
            [READ_ONLY] = 0
            [UpdateLock] = 1
            通常 = 2
            入力ロック = 3
            要介護度一覧_単数 = 4
            [AUTO] = 5
            更新 = 6
            通常ロック = 7
            [SEQ] = 8
            [READWRITE] = 9
            [NORMAL] = 10
            [INSERT_LOCK] = 11
            [UPDATE] = 12
            ロック中_EX更新中 = 13
            [Write] = 14
            cCurrDB更新 = 15
            メンテナンス = 16
            [WAIT] = 17
            書き込み = 18
            排他 = 19
            行ロック = 20
        End Enum
        Public Enum プランの確定方法
            暫定 = 0
            確定 = 1
            確定は変更するが_実績は生成しない = 2
            初期値_通常 = 3
            変更がある実績のみ更新 = 4
            プランから実績を再作成 = 5
            予定のみ保存 = 6
            すべて更新_実績を再作成 = 7
            予定_変更だけ更新 = 8
            ロック前実績を確定 = 9
            業界推奨 = 10
        End Enum
        Public Enum ソート_請求_基本
            印刷用_事業所別_時間順_短期系_用具_特地加算 = 0
            画面表示用_時間順_短期系_用具_特地加算 = 1
            実績報告用_印刷_サービス種類_事業所_時間順 = 2
        End Enum
        Public Enum ButtonType
            ボタン = 0
            押し続け = 1
            一般 = 2
            ENTER時にフォーカスを次へ移動 = 3
            Click時にフォーカスを自身へ = 4
            提供サービス計画書 = 5
            ファンクション青 = 6
            [Option] = 7
            [button] = 8
            [HasFocus] = 9
            [OriginalFlat] = 10
            [Rib] = 11
            ラジオタイプ = 12
            [Yomi] = 13
            シンプルImageポタン = 14
            チェックボタン_トグル式 = 15
            プッシュボタン = 16
            比較ボタン = 17
            ラジオボタン_形 = 18
            眼科用 = 19
            質の高いフラット = 20
            フォルダ型 = 21
            フォーカス変更 = 22
            [Image] = 23
            ラジオ = 24
            タイプ1 = 25
            通常 = 26
            選択 = 27
            ダークグレイボタン = 28
            チェック = 29
            ラジオボタン = 30
            ' 宛名ラベル印刷's 居宅/予防/総合事業: toggled like a check button (the dialog filters its list on the
            ' _MyClick and _MyUnClick a check button raises, and each stays shown selected while its group is on).
            [NomalType] = チェック
            フォーカス版 = 32
            [lnkbtn] = 33
            半トグルボタン = チェック
            戻るボタン = 35
            グラデーション = 36
            スイッチOFF中 = 37
            日付ボタン = 38
            ' A calendar's days of the shown month: toggled like a check button (MyCalendar handles the
            ' _MyUnClick only a check button raises, and its multi-day balloons keep each day ticked).
            選択式ボタン = チェック
            [OutButton] = 40
            コメントボタン = 41
            色反転タイプA = 42
            クリック式ボタン = 43
            [LITE6] = 44
            表面色付き図形ボタン = 45
            押しボタン = 46
            その他VB = 47
            オン_オフタイプ = 48
            標準色 = 49
            [_TopButton] = 50
            [_SwitchButton] = 51
            _3D色なし = 52
        End Enum
        Public Enum 文字列表示位置
            中央 = 0
            左詰め = 1
            左上 = 2
            表面_左上 = 3
            [Center] = 4
            左_上 = 5
            右詰め = 6
            中央揃え = 7
            左揃え上下中央 = 8
            上右 = 9
            左右中央 = 10
            中央左 = 11
            MD_左上 = 12
            [Middle_Center] = 13
            中央_中央 = 14
            中左 = 15
            表面文字_表面中央 = 16
            上段_左詰 = 17
            左 = 18
        End Enum
        Public Enum 請求計算方式
            利用提供票別表_方式 = 0
            国保連請求_方式 = 1
        End Enum
        Public Enum 別表_集計タイプ
            明細行_事業所サービスコード別 = 0
            合計行_事業所サービス種類別 = 1
        End Enum
        Public Enum 保険分と公費分
            保険分 = 0
            公費1 = 1
            公費2 = 2
            公費3 = 3
            公費5 = 5
            保険分_1 = 1
            公費分_2 = 2
            公費分_3 = 3
            最大数 = 9
            合計 = 8
            保険給付分 = 0
            地方公費_法28_2 = 6
        End Enum
        Public Enum 公費情報取得タイプ
            法別番号検索 = 0
            制度名検索 = 1
            ' One search: the scheme's caption (the 制度 radio's text), as the 公費 screen asks it under either name.
            [caption] = 制度名検索
            公費情報全て = 3
            利用者指定_モニタリング以外 = 4
            辞書キーから公費情報取得 = 5
        End Enum
        Public Enum 請求_初期DB読込み_オプション
            明細ヘッダー_transfer伴う保険証改訂のみ = 0
            作成済データを読込み = 1
            Null_作成済データを消去して読込み = 2
            ' A month's data picked on the schedule screens is loaded whole, as すべて (loadDB tests only its own names).
            対象年月指定 = すべて
            試算_旧データ作成 = 4
            新規作成 = 5
            対象者のみ = 6
            作成メインIDから = 7
            受給者証画面 = 8
            請求_確定_複写するDBのみ = 9
            請求_DB再読込 = 10
            月単位dataと利用者基本DB情報 = 11
            ' The batch 利用／提供票 print (its only caller) loads with 週間予定DB読込 Or 月間予定実績読込 (実績: the first
            ' alone) and prints the plans loadDB reads: both are すべて (weekly and monthly; 12 Or 13 read none).
            週間予定DB読込 = すべて
            月間予定実績読込 = すべて
            請求計算時 = 21
            サービス計画書 = 15
            月単位_試算前 = 16
            週間等 = 17
            すべて = 5
            月単位_試算後 = 19
            月単位 = 20
            基本情報 = 21
            pl_月 = 22
            請求_基本_特定加算無し = 21
            ' The visit-actual registration (cアサインPro実績, its only caller) reads the month's plans and actuals: すべて.
            請求_予定実績_両方 = すべて
            None = 25
        End Enum
        Public Enum 利用票または提供票
            提供票 = 0
            サービス利用票 = 1
            サービス提供票 = 2
            ' the callers pass 利用票 where the titles and columns test サービス利用票: one sheet
            利用票 = サービス利用票
        End Enum
        Public Enum 印刷_ソート順
            氏名順 = 0
            ケアマネ名順 = 1
            被保険者番号順 = 2
            包括支援センター優先_氏名順 = 3
            包括支援センター優先_被保険者番号順 = 4
            なし = 5
            利用者請求書_お支払い方法順 = 6
        End Enum
        Public Enum 実績一覧画面
            利用者別一覧 = 0
            利用者_事業者別 = 1
            事業者_利用者別 = 2
        End Enum
        Public Enum 介護と医療
            両方 = 0
            介護のみ = 1
            医療のみ = 2
            未定義 = 3
        End Enum
        Public Enum ソート順
            カナ順 = 0
            昇順 = 1
            単位要素に含まない = 2
            [code] = 3
            [Up] = 4
            よみがな順 = 5
            降順 = 6
            有効期間開始_終了 = 7
            表示順 = 8
            ベーシック = 9
            なし = 10
            [Asc] = 11
            新しい順 = 12
            古い順 = 13
            利用者名カナ_生年月日 = 14
            日付 = 15
            事業所番号順 = 16
            フリガナ = 17
        End Enum
        Public Enum 訪問看護_時間帯区分
            夜間早朝 = 0
            深夜 = 1
            なし = 2
        End Enum
        Public Enum 印刷_方向
            縦 = 0
            _横 = 1
            A3横印刷 = 2
            [Tate] = 0
            [Portrait] = 0
            縦向き = 0
            [Yoko] = 1
            横 = 1
            横印刷 = 1
            [LandScape] = 1
            ヨコ = 1
            [Portret] = 0
            [Normal] = 0
            横向き = 1
            プロパティ設定 = 3
            T縦方向 = 0
            milクライアント指定 = 4
        End Enum
        ' 0, the value of a new c請求_1行分_データ (the bill's empty filler rows), is none of these kinds.
        Public Enum 利用者請求書_見出し明細情報区分
            見出し_介護保険サービス = 14
            TMS_様式第七_計画費 = 1
            見出し_ヘッダ = 2
            明細_介護サービス = 3
            見出し_その他の費用 = 4
            明細_支給限度基準超過分 = 5
            明細_付帯サービス = 6
            見出し_保険外サービス = 7
            明細_保険外サービス = 8
            なし = 9
            合計_特別療養費 = 10
            明細_医療訪問看護サービス = 11
            見出し_医療訪問看護サービス = 12
            見出し_タイプ3 = 13
        End Enum
        Public Enum 保険外サービス_課金単位
            回 = 1
            日 = 2
            月 = 3
            時間 = 4
            件 = 5
        End Enum
        Public Enum DriveType
            [Removable_2] = 0
            [CDROM_5] = 1
            [Network_4] = 2
            [HardDisk_3] = 3
        End Enum
        Public Enum 送迎加算_タイプ
            なし = 0
            [Null] = 0
            片道 = 1
            往復 = 2
            その他 = 3
            しない = 5
            お迎え加算 = 6
            お迎え_お送り加算 = 7
            お送り加算 = 8
            送迎加算なし = 0
            送迎片道_迎え = 10
            送迎往復 = 11
            送迎片道_送り = 12
            片方のみ = 13
            片道午後目的地 = 14
            往復通常 = 15
            往復通院_理髪 = 16
            迎 = 17
            送迎 = 18
            送 = 19
        End Enum
        Public Enum 定期巡回随時訪問介護看護サービス種別
            通所利用減算 = 0
            初期加算 = 1
            同一建物減算日割１ = 2
            同一建物減算日割２ = 3
            未定義 = 4
            定期巡回 = 5
            随時対応 = 6
            随時訪問 = 7
            定期巡回_随時対応型訪問介護看護Ⅱ = 8
        End Enum
        Public Enum ボタン_状態
            [non] = 0
            選択状態 = 1
            選択された_新しい_ボタンを前へ = 2
            普通_背景ﾎﾞﾀﾝ = 3
            通常 = ボタン_未チェック
            選択中 = 5
            button_nomal_状態 = 6
            [None] = 7
            初期 = 8
            ボタン状態_Checked = 9
            選択中_Checked = 選択中
            ボタン_未チェック = 11
        End Enum
        Public Enum 定義_透明度
            不透明 = 255
            こうこうだど濃い = 192
            こうこうだど薄 = 64
            非透明 = 255
            透明96 = 96
            カラー = 255
            二分の一 = 128
            なし = 0
            幽霊 = 32
            水中 = 160
        End Enum
        Public Enum スケジュール_表示モード
            一般 = 0
            透込み = 1
            通常表示 = 2
            複写元 = 3
            サービス計画書 = 4
            通常 = 5
        End Enum
        Public Enum 訪問看護_定期巡回用サービス種別
            通常の訪問看護 = 0
            訪問 = 1
            訪問看護特別指示減算 = 2
            介護予防訪問 = 3
            介護予防訪問看護 = 4
            介護予防訪問特別指示減算 = 5
            訪問看護基本の利用なし = 6
        End Enum
        Public Enum 部屋情報_性別
            男 = 0
            女 = 1
            しない = 2
            未使用 = 3
            共用 = 4
            男性 = 5
            女性 = 6
            男女兼用 = 7
            指定なし = 8
            単男性 = 9
            単女性 = 10
            ' 空床管理's (指定なし) sets _未定義 and its view shows every bed for 未設定: one value.
            _未定義 = 17
            男性のみ = 12
            女性のみ = 13
            男女共用 = 14
            両方 = 15
            不明 = 16
            未設定 = 17
            脱衣所 = 18
        End Enum
        Public Enum 本体_事業所
            指定訪問介護_訪問看護 = 0
        End Enum
        Public Enum 部屋情報_利用者_状態
            男性 = 0
            女性 = 1
            入所日 = 2
            退所日 = 3
            未利用 = 4
            未使用 = 5
            予約中 = 6
        End Enum
        Public Enum 吹き出し_戻り値
            開かれたまま = 0
            保存して次へ = 2
            [OK] = 2
            [Delete] = 3
            閉じる = 4
            内部使用変更_20130212 = 5
            キャンセル = 6
            ' The schedule screen reads a balloon's OK as Commit and its own cancel (キャンセル) as Cancel.
            [Cancel] = キャンセル
            [Commit] = [OK]
            キャンセル_削除 = Closeアプリ終了
            削除選択 = 削除
            確定 = [OK]
            Closeアプリ終了 = 12
            削除 = 13
            なし = 14
            戻る = 15
            続ける = 16
            吹き出し_初期値 = 17
            吹き出し_OK = 18
            吹き出し_削除 = 19
            閉じる_新規 = 20
            ' The 空床管理 screen saves a room reservation on 保存, which its balloon's OK sets.
            保存 = [OK]
            追加 = 22
            [Print] = [OK]
            ok_プレビュー = 0
            OK_してください = 25
            OK_削除して新規作成画面を開いてください = 26
        End Enum
        Public Enum 印刷_セキュリティ考慮
            なし = 0
            虫食い = 1
            塗り潰し = 2
            ブランクのみ変換 = 3
            すべてを変換 = 4
            デフォルト = 5
            黒塗り = 6
            [clsFunc_Disclosure] = 7
            考慮なし = 8
        End Enum
        Public Enum プラン_状態
            試算 = 0
            確定 = 1
            ' The month lists ask Find for a month's entry by プラン/請求 and for its 試算 entry by 実績/計画; Find tests 確定/試算.
            プラン = 確定
            実績 = 試算
            請求 = 確定
            計画 = 試算
            サービス済み = 6
            暫定 = 7
        End Enum
        Public Enum プラン状態の遷移
            データ無し = 0
            確定をキャンセル = 1
            試算から更新あり = 2
            暫定から更新あり = 3
            プラン確定時 = 4
        End Enum
        Public Enum モニタリングシート印刷
            あり = 0
            なし = 1
        End Enum
        Public Enum 請求_利用者JOB_定義
            エラー_なし = 0
            エラー_削除された利用者 = 1
            エラー_無効 = 2
            エラー_被保_なし = 3
            エラー_実績データ_なし = 4
            エラー_実績が暫定 = 5
            エラー_実績が請求対象外 = 6
            エラー_必須項目エラー = 7
            エラー_被保険者証_申請区分 = 8
            エラー_被保険者証_支援事業所が存在しない = 9
            エラー_生保単独利用者で公費が未設定 = 10
            エラー_施設系サービスを利用しているため対象外 = 11
            エラー_実績単位数が０ = 12
            エラー_被保険者証_償還払い = 13
            エラー_終了理由_未設定 = 14
        End Enum
        Public Enum E_サービス種類
            予防サービス計画 = 0
            高齢者住宅 = 1
        End Enum
        Public Enum 総合事業独自_算定単位
            一週間につき = 0
        End Enum
        Public Enum 画面PageNo_登録情報_その他情報
            [ViNurse] = 0
            部屋登録情報 = 1
            職員グループ = 2
            祝祭日情報 = 3
            福祉用具貸与品情報 = 4
            機能訓練内容 = 5
            飲食品軽減税率 = 6
        End Enum
        Public Enum 印刷_枠指定
            指定なし = 0
            枠なし = 1
            印刷 = 2
            ma上_左左_右_下 = 3
            ma上_左_右_下 = 4
        End Enum
        Public Enum 居宅介護支援事業所_指定
            指定_事業所_居宅 = 0
            指定_事業所_提供 = 1
            全事業所 = 2
            自事業所 = 3
            事業所別 = 4
            対象は居宅介護支援事業所 = 5
            対象は提供事業所 = 6
        End Enum
        Public Enum 定義_吹き出しキャンセル後の処理
            表示のみ = 0
            [Close_AfterUpdate] = 1
            吹き出し表示しない = 2
            スケジュール画面上でマウスダブルクリックした瞬間中にESCキー = 3
            スケジュールから_ForDeleteが呼ばれる = 4
            なにもしない = 5
            キャンセル = 6
            削除済み = 7
            表示済み = 8
            初期化 = 9
            なし = 10
        End Enum
        Public Enum 月単位_サービス種類
            小規模多 = 73
            予防小規模多 = 75
            定期巡回 = 76
            複合型サービス = 77
        End Enum
        Public Enum マッチング_結果
            該当なし = 0
            予定が実績より小さい = 1
            イコール = 2
            実績が予定より小さい = 3
            一致 = 4
            予定が先 = 5
            実績が先 = 6
        End Enum
        Public Enum アセスメント_業務モード
            提供 = 0
            支援 = 1
            全て = 2
        End Enum
        Public Enum er期間_曜日
            合計 = 0
            月 = 1
        End Enum
        Public Enum 証跡モード
            Is居住 = 0
        End Enum
        Public Enum rei事業種別
            居宅介護支援 = 0
        End Enum
        Public Enum 食事グループ
            朝食 = 0
            昼食 = 1
            夕食 = 2
            間食 = 3
        End Enum
        Public Enum 印刷セル_フレーム
            下 = 0
            上下左右 = 1
        End Enum
        Public Enum 服薬情報_実績種別
            未設定 = 0
        End Enum
        Public Enum ケア記録分類番号
            服薬記録 = 0
            責任者指示 = 1
            未定義 = 2
            ケア記録 = 3
            オーダー記録 = 4
            利用者署名 = 5
            訪問申し送り = 6
        End Enum
        Public Enum Mouseドラッグ状態
            [Non] = 0
            無し = 1
            リサイズ中 = 2
        End Enum
        Public Enum フィールド名_変換モード
            Db名称 = 0
            To_Publicフィールド名 = 1
            To_DBフィールド名 = 2
            スーパーフラグつき = 3
            レコードプール型からデータ型へ = 4
            DBからPG = 5
            実体名 = 6
            フィールド名からDB列名 = 7
            変数名からフィールド名 = 8
            ソースをDB先に = 9
        End Enum
        ' 0, the value of a new c請求_1行分_データ (the bill's empty filler rows), is neither kind.
        Public Enum 利用者請求書_行区分
            合計行 = 2
            明細行 = 1
        End Enum
        Public Enum 様式第二_集計_行
            集計先頭行 = 0
            集計最終行 = 1
        End Enum
        Public Enum 様式第二_社会福祉法人_行
            集計先頭行 = 0
            集計最終行 = 1
        End Enum
        Public Enum 統計情報_アセスメント_作成経過状況
            _4ヶ月未満 = 0
            _5ヶ月未満 = 1
            _6ヶ月未満 = 2
            _7ヶ月未満 = 3
            _7ヶ月以上 = 4
            [_Null] = 5
        End Enum
        Public Enum 統計情報_サービス計画書_作成経過状況
            _1ヶ月未満 = 0
            _2ヶ月未満 = 1
            _3ヶ月未満 = 2
            _4ヶ月未満 = 3
            _4ヶ月未満前 = 4
            _今月_ = 5
            _前月_ = 6
            _2ヶ月未満前 = 7
            _5ヶ月未満 = 8
            _6ヶ月未満 = 9
            _7ヶ月未満 = 10
            _7ヶ月以上 = 11
            [_Null] = 12
        End Enum
        Public Enum 介護サービス種類ID
            訪問看護 = 0
        End Enum
        Public Enum 訪問看護計画書_欄外宛名
            主治医 = 0
            ケアマネ = 1
            利用者 = 2
            窓付き封筒に従う = 3
        End Enum
        Public Enum 標準アセスメント項目
            基本情報 = 0
            健康状態 = 1
            [ADL] = 2
            [IADL] = 3
            認知 = 4
            コミュニケーション = 5
            社会との関わり = 6
            排泄 = 7
            皮膚の状態 = 8
            口腔衛生 = 9
            問題行動等 = 10
            食事 = 11
            介護力 = 12
            居住環境 = 13
            特別な状況 = 14
            アセスメント備考項目 = 15
        End Enum
        Public Enum 保険_医社_国後
            社保 = 0
            国保 = 1
            後期高齢者 = 2
        End Enum
        Public Enum よみインデックス
            あ = 1
        End Enum
        Public Enum 総合事業_サービスコード_算定回数制限期間
            半年間 = 0
            年間 = 1
            月間 = 2
        End Enum
        Public Enum 伝送様式_タイプ
            居界 = 0
            積算 = 1
            第七_居宅サービス計画費 = 2
            _居宅介護サービス計画情報 = 3
            _福祉用具貸与計画情報 = 4
            _訪問看護計画書及び訪問看護報告書 = 5
            _通所介護リハビリテーション_居宅療養指導 = 6
            _短期入所療養_予防 = 7
            _特定施設入居者生活介護_予防 = 8
            第十一_給付管理票 = 9
            介護給付費等請求書 = 10
            地域密着型介護給付費等請求書 = 11
            介護予防支援費等請求書 = 12
            介護予防訪問看護費請求書 = 13
            介護予防支援費等請求書_居宅療養管理指導 = 14
            地域密着型介護予防支援費等請求書 = 15
        End Enum
        Public Enum en提供モード
            サービス提供モード = 1
            居宅支援モード = 0
            居住モード = 2
        End Enum
        Public Enum 印刷セル_線色
            黒 = 0
            黒色 = 1
            淡色 = 2
            薄灰色 = 3
            淡灰色 = 4
        End Enum
        Public Enum PanelType
            凸 = 0
            ワイド国体 = 1
            平面 = 2
        End Enum
        Public Enum 請求_利用者JOB_様式11
            様式1_なし = 0
            様式1_新規 = 1
            様式1_修正 = 2
            様式1_取消 = 3
            空白 = 4
            作成 = 5
            指定していない = 6
            追加 = 7
        End Enum
        Public Enum 様式第一_行
            保険請求_サービス提供 = 0
            保険請求_居宅介護支援 = 1
            特定入所者_保険請求_サービス提供 = 21
            特定入所者_公費請求_12_生保_サービス提供 = 23
        End Enum
        Public Enum 様式第一_列
            件数 = 0
            単位数 = 1
            費用合計 = 2
            保険請求額 = 3
            利用者負担額 = 4
            公費請求額 = 5
            公費本人負担額 = 6
        End Enum
        Public Enum 印刷_太線枠
            すべて = 0
        End Enum
        Public Enum 提供サービス計画書作成区分
            訪問介護 = 0
        End Enum
        Public Enum FC_エディション
            居宅版_スタンダード = 0
            居宅版_ネットワーク = 1
            厚労省対応_兵庫西宮版 = 2
            厚労省対応_宮城大崎岩沼仙南版 = 3
            厚労省対応_belvanex版 = 4
            [OSAKA_LSC] = 5
            厚労省対応_仙台版 = 6
            厚労省対応_関東版 = 7
            完全パック版 = 8
            スタンダード版 = 9
        End Enum
        Public Enum 提供票_日付ボタン
            新規 = 0
            吹き出し表示_新規 = 1
            削除 = 2
            吹き出し表示_既存 = 3
        End Enum
        Public Enum 提供票_ボタン表示
            予定表示 = 0
            実績表示 = 1
            ' The schedule screen sets the 提供票 view by these names, which the view reads as 実績表示/予定表示.
            実績 = 実績表示
            プラン = 予定表示
        End Enum
        Public Class 介護
            ' The 定期巡回・随時対応型訪問介護看護費 classes as the 76 screen numbers them (1: Ⅰ(1), 2: Ⅰ(2), 3: Ⅱ);
            ' Ⅰ(2) is the one with 訪問看護サービス.
            Public Enum 訪問介護看護費区分
                訪問看護 = 2
            End Enum
        End Class
        Public Enum 請求_CSV出力_タイプ
            計画表Csv出力 = 0
            サービス提供Csv出力 = 1
            院内フォルダー = 2
            包括フォルダー = 3
        End Enum
        Public Enum サービスcode
            居宅介護支援 = 43
        End Enum
        Public Enum e複合型サービス種別
            機能強化型_1_訪問看護サテライト未整備減算 = 0
            機能強化型_2_訪問看護サテライト未整備減算 = 1
            加算型_1_訪問看護サテライト未整備減算 = 2
        End Enum
        Public Enum サービス区分
            日付リスト_利用者_年計_月計 = 0
        End Enum
        Public Enum 一覧_ソート_Mode
            利用者_被保険者証_有効期限 = 0
            居宅サービス計画_日付_居宅計画書 = 1
            居宅サービス計画_日付_予防計画書 = 2
            居宅サービス計画_日付_経過記録 = 3
            居宅サービス計画_日付_モニタリングOr評価表 = 4
            アセスメント_日付_簡易 = 5
            アセスメント_日付_ガイドライン = 6
            アセスメント_日付_包括的自立支援 = 7
            アセスメント_日付_基本調査票 = 8
            提供サービス計画_日付 = 9
            提供サービス報告_日付 = 10
            提供サービス計画_訪問看護指示書_開始日付 = 11
            提供サービス計画_訪問看護指示書_終了日付 = 12
            提供サービス計画_訪問看護情報提供書_日付 = 13
            機能訓練加算1_達成日 = 14
            機能訓練加算2_達成日 = 15
            提供_経過記録_日付 = 16
            なし = 17
            利用者_申請区分 = 18
            利用者_住所 = 19
            利用者_被保険者番号 = 20
        End Enum
        Public Enum 作成状態
            確定 = 0
            暫定 = 1
        End Enum
        Public Enum w3Service
            医療_訪問看護 = 0
        End Enum
        Public Enum 請求_画面ページ番号
            _1ページ = 0
            利用者請求書 = 1
            _1ページ目_請求対象者の選択 = 2
        End Enum
        Public Enum メール着信モード
            メールモード = 0
            表示なしのメールモード = 1
            非初期化 = 2
        End Enum
        Public Enum 印刷セル_罫線
            外枠下線 = 0
            外枠二重線 = 1
        End Enum
        Public Enum 利用者請求書領収書タイトル
            介護のみ = 0
            保険外サービスのみ = 1
            介護と保険外サービス = 2
            医療のみ = 3
            介護と医療 = 4
            医療と保険外サービス = 5
            介護と医療と保険外サービス = 6
        End Enum
        Public Enum CaretPosition
            [OUT_LEFT] = 0
            [HH_1] = 1
            [HH_2] = 2
            [MI_1] = 3
            [MI_2] = 4
        End Enum
        Public Enum 介護保険サービス種類
            通所介護 = 0
            通所リハ = 1
            認知症対応型通所介護 = 2
            認知症対応型通所介護_介護予防 = 3
            療養通所 = 4
        End Enum
        Public Enum 印刷_罫線太さ
            細 = 0
        End Enum
        Public Enum PT資格区分
            作業療法士 = 0
        End Enum
        Public Enum サービス名称_情報取得
            ツールチップ用の情報 = 0
        End Enum
        Public Enum PageNo_KeikakusyoYobou
            支援計画表 = 0
        End Enum
        Public Enum 事業者別名称
            事業所名種別名 = 0
        End Enum
        Public Enum 印刷罫線_種類
            罫線全て = 0
        End Enum
        Public Enum 罫線
            下 = 0
        End Enum
        Public Enum 日付訪問看護区分
            _8_訪問看護サービス日数 = 0
        End Enum
        Public Enum 介護保険_サービス種類
            居宅支援 = 0
        End Enum
        Public Enum 介保_サービス種類_一般と包括
            包括支援 = 0
        End Enum
        Public Enum 印刷セル_線の太さ
            かなり太い = 0
            細い = 1
        End Enum
        Public Enum 印刷セル_罫線設定
            下二重罫線つき外枠罫線 = 0
            全セル罫線有り = 1
        End Enum
        Public Enum 枠Bold
            [Bold] = 0
            不可視 = 1
            太線 = 2
        End Enum

        ''' <summary>The enum as stored text: its number with isNumber (the form the DB columns hold), else its name.</summary>
        Public Function enumToString(ByVal e As [Enum], Optional ByVal isNumber As Boolean = False) As String
            If isNumber Then Return Convert.ToInt64(e).ToString()
            Return e.ToString()
        End Function

        ''' <summary>Back from enumToString: a number with isNumber, else a name.</summary>
        Public Function StringToenum(Of T As Structure)(ByVal s As String, Optional ByVal isNumber As Boolean = False) As T
            If isNumber Then Return CType([Enum].ToObject(GetType(T), Global.FCLib.fc.fc.ToInt(s, False)), T)
            Return CType([Enum].Parse(GetType(T), s), T)
        End Function

        Public Const 利用票 As 利用票または提供票 = 利用票または提供票.利用票
        Public Const 提供票 As 利用票または提供票 = 利用票または提供票.提供票
    End Module
End Namespace
