' Holds one service-office registration row as public fields plus three dictionaries keyed by a
' two-character service code, and hooks into the load, save and delete steps of cデータ_基本. On load,
' the dictionaries are filled from per-code flag and name columns, 事業所番号 and 名称 are snapshotted
' for a later change check, and Is自社 is set when PK_サービス事業者 appears among the cached own offices.
' On save, SaveData_Lock直後 builds a key for a new row from 事業所番号, and SaveData_Extra writes the
' dictionaries back to the columns they came from. After the base save, SaveData_Ado writes the
' queued satellite and 通所介護_施設区分 history child rows and may rewrite care-plan columns in the
' monthly results table, then refreshes mCashManager. DeleteData_Ado removes the same child rows
' by foreign key once the base delete succeeds.
Option Strict Off
Option Explicit On

Imports FCLib

''' <summary>
''' Extends cデータ_基本 by overriding its load, save, delete, clear and type hooks. The fields declared
''' after the methods at the end of the file are still instance fields of this same object; where a
''' field sits in the class body has no effect on it.
''' </summary>
Public Class cデータ_登録_事業所
    Inherits cデータ_基本

    Public ログ更新情報 As String
    ''' <summary>
    ''' Key of the office row. For a new row, SaveData_Lock直後 sets it to 事業所番号 &amp; "_" &amp; n. It
    ''' is the value written as the foreign key on satellite and history child rows, and
    ''' LoadData_Ado matches it against the cached own-office entries to set Is自社.
    ''' </summary>
    Public PK_サービス事業者 As String
    ''' <summary>
    ''' Snapshotted after a successful load, together with 事業所番号. Is保存時に新規追加確認必要 reports a change
    ''' when either field no longer equals its snapshot.
    ''' </summary>
    Public 名称 As String
    Public 名称_ﾌﾘｶﾞﾅ As String
    ''' <summary>
    ''' Boolean fields start False, but ClearData sets this one to True after the base clear. A
    ''' freshly cleared object therefore counts as valid until a load or the caller changes it.
    ''' </summary>
    Public 有効フラグ As Boolean
    Public 無効理由 As String
    Public 正式名称 As String
    Public 略称_表示_ｽｹｼﾞｭｰﾙ As String
    Public eメール As String
    Public HomePage As String
    Public TEL As String
    Public FAX As String
    Public FAX送信対象フラグ As Boolean
    ''' <summary>
    ''' Used as the prefix of new primary keys in SaveData_Lock直後. Single quotes are doubled before
    ''' it goes into the LIKE filter, so a number containing O'K becomes 'O''K_%' in the query text.
    ''' </summary>
    Public 事業所番号 As String
    Public 地域区分 As String
    Public 事業区分 As String
    Public 詳細_生活保護法指定 As String
    Public 住所_郵便番号 As String
    Public 住所_都道府県 As String
    Public 住所_市区町村 As String
    Public 住所_その他 As String
    Public 住所_その他2 As String
    Public 担当_1_肩書き As String
    Public 担当_1_氏名 As String
    Public 担当_1_TEL As String
    Public 担当_1_FAX As String
    Public 担当_1_携帯 As String
    Public 担当_2_肩書き As String
    Public 担当_2_氏名 As String
    Public 担当_2_TEL As String
    Public 担当_2_携帯 As String
    Public 担当_2_FAX As String
    Public 備考 As String
    Public サービス提供地域1 As String
    Public サービス提供地域2 As String
    Public サービス提供地域3 As String
    Public サービス提供地域4 As String
    ''' <summary>
    ''' Like every Boolean field here except 有効フラグ, these start as False until loaded or set; no
    ''' method in this class reads them.
    ''' </summary>
    Public 詳細_H15_訪問介護_身体介護 As Boolean
    Public 詳細_H15_訪問介護_生活援助 As Boolean
    Public 詳細_H15_訪問介護_通院等乗降介助 As Boolean
    Public 詳細_訪問介護_特別地域 As String
    Public 詳細_訪問介護_事業所加算 As String '平成18年度 「初回加算」から「事業所加算」へ変更
    Public 種類11_割引_訪問介護 As String
    Public 種類11_コメント_訪問介護 As String
    '2009.04.03  追加
    '  中山間地域加算
    Public 詳細_訪問介護_中山間地域加算_地域 As String
    Public 詳細_訪問介護_中山間地域加算_規模 As String
    '2009.04.03  END

    Public 詳細_介護予防訪問介護_特別地域 As String
    Public 種類61_割引_介護予防訪問介護 As String
    Public 種類61_コメント_介護予防訪問介護 As String
    '2009.04.03  追加
    '  中山間地域加算
    Public 詳細_介護予防訪問介護_中山間地域加算_地域 As String
    Public 詳細_介護予防訪問介護_中山間地域加算_規模 As String
    '2009.04.03  END

    Public 詳細_訪問入浴_特別地域 As String
    Public 種類12_割引_訪問入浴 As String
    Public 種類12_コメント_訪問入浴 As String
    '2010.07.08  追加
    '  中山間地域加算
    Public 詳細_訪問入浴_中山間地域加算_地域 As String
    Public 詳細_訪問入浴_中山間地域加算_規模 As String
    '2010.07.08  END
    '2012.06.26  追加
    '  平成24年4月に「サービス提供体制強化加算」が追加されたので
    Public 詳細_訪問入浴_サービス提供体制強化加算 As String
    '2012.06.26  END

    Public 詳細_介護予防訪問入浴_特別地域 As String
    Public 種類62_割引_介護予防訪問入浴 As String
    Public 種類62_コメント_介護予防訪問入浴 As String
    '2010.07.08  追加
    '  中山間地域加算
    Public 詳細_介護予防訪問入浴_中山間地域加算_地域 As String
    Public 詳細_介護予防訪問入浴_中山間地域加算_規模 As String
    '2010.07.08  END
    '2012.06.26  追加
    '  平成24年4月に「サービス提供体制強化加算」が追加されたので
    Public 詳細_介護予防訪問入浴_サービス提供体制強化加算 As String
    '2012.06.26  END

    Public 詳細_訪問看護_施設区分 As String
    '2019.08.28  追加
    Public 詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携 As Boolean
    Public 詳細_訪問看護_特別地域 As String
    Public 詳細_訪問看護_緊急時訪問看護加算 As String
    '2014.11.25  追加
    Public 詳細_訪問看護_特別管理体制 As String
    '2015.05.28  上記加算の名称を「特別管理加算」から「特別管理体制」に変更
    Public 詳細_訪問看護_ターミナルケア体制 As String
    '2015.05.28  追加 平成27年4月1日よりターミナルケア加算が追加されたので
    '2009.04.03  追加
    '  中山間地域加算
    Public 詳細_訪問看護_中山間地域加算_地域 As String
    Public 詳細_訪問看護_中山間地域加算_規模 As String
    '2009.04.03  END

    Public 詳細_訪問看護_サービス提供体制強化加算 As String
    '2015.04.09  追加

    Public 詳細_介護予防訪問看護_施設区分 As String
    Public 詳細_介護予防訪問看護_特別地域 As String
    Public 詳細_介護予防訪問看護_緊急時訪問看護加算 As String
    Public 詳細_介護予防訪問看護_特別管理 As String
    '2009.04.03  追加
    '  中山間地域加算
    Public 詳細_介護予防訪問看護_中山間地域加算_地域 As String
    Public 詳細_介護予防訪問看護_中山間地域加算_規模 As String
    '2009.04.03  END

    Public 詳細_介護予防訪問看護_サービス提供体制強化加算 As String
    '2015.04.09  追加

    Public 詳細_定期巡回随時訪問介護看護_施設区分 As String
    Public 詳細_定期巡回随時訪問介護看護_特別地域 As String
    '2015.04.09  追加
    '  中山間地域加算
    Public 詳細_定期巡回随時訪問介護看護_中山間地域加算_地域 As String
    Public 詳細_定期巡回随時訪問介護看護_中山間地域加算_規模 As String
    Public 詳細_定期巡回随時訪問介護看護_緊急時訪問看護加算 As String
    Public 詳細_定期巡回随時訪問介護看護_特別管理体制 As String
    Public 詳細_定期巡回随時訪問介護看護_ターミナルケア体制 As String

    Public 詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算 As String
    Public 詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算 As String
    Public 詳細_定期巡回随時訪問介護看護_市町村独自加算 As String
    Public 種類76_割引_定期巡回随時訪問介護看護 As String
    Public 種類76_コメント_定期巡回随時訪問介護看護 As String


    'M 名称  詳細　種類 ・
    Public 詳細_複合型サービス_職員欠員 As String
    ''' <summary>
    ''' Date fields that are never assigned hold Date.MinValue, the Visual Basic default for Date.
    ''' Nothing in this class reads this field or the other start and end time fields.
    ''' </summary>
    Public 詳細_複合型サービス_事業開始日 As Date '2011.05.30追加
    Public 詳細_複合型サービス_緊急時訪問看護加算 As String
    '2014.11.25  追加
    Public 詳細_複合型サービス_特別管理体制 As String
    '2015.05.28  上記加算の名称を「特別管理加算」から「特別管理体制」に変更
    Public 詳細_複合型サービス_ターミナルケア体制 As String
    '2015.05.28  追加 平成27年4月1日よりターミナルケア加算が追加されたので

    Public 詳細_複合型サービス_サービス提供体制強化加算 As String
    Public 詳細_複合型サービス_介護職員処遇改善加算 As String
    Public 詳細_複合型サービス_市町村独自加算 As String
    Public 種類77_割引_複合型サービス As String
    Public 種類77_コメント_複合型サービス As String

    Public 詳細_H15_訪問リハ_施設区分 As String
    Public 詳細_訪問リハ_サービス提供体制強化加算 As String '2013.04.08訪問リハ、介護予防訪問リハの体制強化加算追加

    Public 詳細_介護予防訪問リハ_施設区分 As String
    Public 詳細_介護予防訪問リハ_サービス提供体制強化加算 As String '2013.04.08訪問リハ、介護予防訪問リハの体制強化加算追加

    '2012.03.01
    ' 通所介護と通所リハには施設区分が存在すると考えていたが、現行はないとのことで再修正
    Public 詳細_通所介護_施設区分_優先_療養型通所介護 As Boolean
    '2012.03.01


    Public 種類15_割引_通所介護 As String
    Public 種類15_コメント_通所介護 As String
    Public 詳細_H15_通所介護_職員欠員 As String
    Public 詳細_H15_通所介護_時間延長 As String
    Public 詳細_通所介護_機能訓練体制 As String
    Public 詳細_通所介護_入浴介助 As String
    '2010.03.22  追加
    Public 詳細_通所介護_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2014.04.08  追加
    Public 詳細_通所介護_栄養マネジメント体制 As String
    Public 詳細_通所介護_口腔機能 As String
    '2014.04.08  追加
    '2017.08.08 追加
    Public 詳細_通所介護_サービス提供体制強化加算 As String
    '2017.08.08 追加
    '開始終了時間追加 2017.07.04
    Public 詳細_通所介護_開始時間 As Date
    Public 詳細_通所介護_終了時間 As Date
    Public 詳細_通所リハ_開始時間 As Date
    Public 詳細_通所リハ_終了時間 As Date
    '開始終了時間追加 2017.07.04

    '開始終了時間追加 2020.03.16

    Public 詳細_通所介護_単位1_開始時間 As Date
    Public 詳細_通所介護_単位1_終了時間 As Date
    Public 詳細_通所介護_単位2_開始時間 As Date
    Public 詳細_通所介護_単位2_終了時間 As Date
    Public 詳細_通所介護_単位3_開始時間 As Date
    Public 詳細_通所介護_単位3_終了時間 As Date
    Public 詳細_介護予防通所介護_単位1_開始時間 As Date
    Public 詳細_介護予防通所介護_単位1_終了時間 As Date
    Public 詳細_介護予防通所介護_単位2_開始時間 As Date
    Public 詳細_介護予防通所介護_単位2_終了時間 As Date
    Public 詳細_介護予防通所介護_単位3_開始時間 As Date
    Public 詳細_介護予防通所介護_単位3_終了時間 As Date
    Public 詳細_通所リハ_単位1_開始時間 As Date
    Public 詳細_通所リハ_単位1_終了時間 As Date
    Public 詳細_通所リハ_単位2_開始時間 As Date
    Public 詳細_通所リハ_単位2_終了時間 As Date
    Public 詳細_通所リハ_単位3_開始時間 As Date
    Public 詳細_通所リハ_単位3_終了時間 As Date
    Public 詳細_介護予防通所リハ_単位1_開始時間 As Date
    Public 詳細_介護予防通所リハ_単位1_終了時間 As Date
    Public 詳細_介護予防通所リハ_単位2_開始時間 As Date
    Public 詳細_介護予防通所リハ_単位2_終了時間 As Date
    Public 詳細_介護予防通所リハ_単位3_開始時間 As Date
    Public 詳細_介護予防通所リハ_単位3_終了時間 As Date

    '開始終了時間追加


    Public 種類65_割引_介護予防通所介護 As String
    Public 種類65_コメント_介護予防通所介護 As String
    Public 詳細_介護予防通所介護_職員欠員 As String
    Public 詳細_介護予防通所介護_運動器機能 As String
    Public 詳細_介護予防通所介護_栄養改善体制 As String
    Public 詳細_介護予防通所介護_口腔機能 As String
    '2011.03.23追加
    Public 詳細_介護予防通所介護_事業所評価 As String
    '2011.03.23
    '2010.03.22  追加
    Public 詳細_介護予防通所介護_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_介護予防通所介護_サービス提供体制強化加算 As String
    '2017.08.08 追加
    '開始終了時間追加 2017.07.04
    Public 詳細_介護予防通所介護_開始時間 As Date
    Public 詳細_介護予防通所介護_終了時間 As Date

    Public 詳細_H15_通所リハ_職員欠員 As String
    '③    時間延長
    Public 詳細_通所リハ_時間延長 As String
    Public 詳細_通所リハ_入浴介助 As String
    '2014.04.08  追加
    Public 詳細_通所リハ_栄養マネジメント体制 As String
    Public 詳細_通所リハ_口腔機能 As String
    '2014.04.08  追加

    '平成18年度
    Public 詳細_通所リハ_認知症短期集中リハビリテーション加算 As String
    '2010.03.22  追加
    Public 詳細_通所リハ_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_通所リハ_サービス提供体制強化加算 As String
    '2017.08.08 追加
    '開始終了時間追加 2017.07.04
    Public 詳細_介護予防通所リハ_開始時間 As Date
    Public 詳細_介護予防通所リハ_終了時間 As Date
    Public 詳細_介護予防通所リハ_職員欠員 As String
    Public 詳細_介護予防通所リハ_運動器機能 As String
    Public 詳細_介護予防通所リハ_栄養改善体制 As String
    Public 詳細_介護予防通所リハ_口腔機能 As String
    '2011.03.23追加
    Public 詳細_介護予防通所リハ_事業所評価 As String
    '2011.03.23
    '2010.03.22  追加
    Public 詳細_介護予防通所リハ_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_介護予防通所リハ_サービス提供体制強化加算 As String
    '2017.08.08 追加
    '2012.08.22　H24.4.1から要支援2を多く利用する事業所は介護予防短期入所サービスのグループ設定を2～3とすることが可能となった。
    Public 詳細_夜間対応型訪問介護_施設区分 As String
    '2010.03.22  計画上削除
    Public 詳細_夜間対応型訪問介護_２４時間通報対応加算 As String
    Public 詳細_夜間対応型訪問介護_市町村独自加算 As String
    '2015.04.09  追加
    Public 詳細_夜間対応型訪問介護_サービス提供体制強化加算 As String
    '2014.11.25  追加
    Public 種類71_割引_夜間対応型訪問介護 As String
    Public 種類71_コメント_夜間対応型訪問介護 As String

    Public 詳細_地域密着通所介護_施設区分 As String
    '2011.11.02 追加
    Public 種類72_割引_地域密着通所介護 As String
    Public 種類72_コメント_地域密着通所介護 As String
    Public 詳細_地域密着通所介護_職員欠員 As String '2011.11.28 追加
    Public 詳細_地域密着通所介護_時間延長 As String
    Public 詳細_地域密着通所介護_機能訓練体制 As String
    Public 詳細_地域密着通所介護_入浴介助 As String
    '2018.08.08 追加
    Public 詳細_地域密着通所介護_栄養改善体制 As String
    Public 詳細_地域密着通所介護_口腔機能 As String
    '2010.03.22  追加
    Public 詳細_地域密着通所介護_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2018.08.08 追加
    Public 詳細_地域密着通所介護_サービス提供体制強化加算 As String
    '2018.08.08 追加
    '開始終了時間追加 2017.07.04
    Public 詳細_地域密着通所介護_開始時間 As Date
    Public 詳細_地域密着通所介護_終了時間 As Date

    '5.28(mon) 追加

    Public 詳細_介護予防地域密着通所介護_施設区分 As String
    Public 種類74_割引_介護予防地域密着通所介護 As String
    Public 種類74_コメント_介護予防地域密着通所介護 As String
    Public 詳細_介護予防地域密着通所介護_職員欠員 As String '2011.11.28 追加
    Public 詳細_介護予防地域密着通所介護_時間延長 As String
    Public 詳細_介護予防地域密着通所介護_機能訓練体制 As String
    Public 詳細_介護予防地域密着通所介護_入浴介助 As String
    '2018.08.08 追加
    Public 詳細_介護予防地域密着通所介護_栄養改善体制 As String
    Public 詳細_介護予防地域密着通所介護_口腔機能 As String
    '開始終了時間追加 2017.07.04
    Public 詳細_介護予防地域密着通所介護_開始時間 As Date
    Public 詳細_介護予防地域密着通所介護_終了時間 As Date

    '2010.03.22  追加
    Public 詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2018.08.08 追加
    Public 詳細_介護予防地域密着通所介護_サービス提供体制強化加算 As String
    '2018.08.08 追加

    Public 種類73_割引_小規模多機能 As String
    Public 種類73_コメント_小規模多機能 As String
    Public 詳細_小規模多機能_職員欠員 As String '2011.11.28 追加
    '要支援２対応
    Public 詳細_小規模多機能_独自報酬基準 As String
    Public 詳細_小規模多機能_看護職員配置加算 As String '2011.03.23から追加
    '2016.04.08 市町村独自加算を追加
    Public 詳細_小規模多機能_市町村独自加算 As String 'INSERT 2016.04.08

    '2017.08.08 追加
    Public 詳細_小規模多機能_サービス提供体制強化加算 As String
    '2017.08.08 追加

    Public 詳細_小規模多機能_事業開始日 As Date
    Public 種類75_割引_介護予防小規模多機能 As String
    Public 種類75_コメント_介護予防小規模多機能 As String
    Public 詳細_介護予防小規模多機能_職員欠員 As String '2011.11.28 追加

    '2017.08.08 追加
    Public 詳細_介護予防小規模多機能_サービス提供体制強化加算 As String
    '2017.08.08 追加

    Public 詳細_介護予防小規模多機能_事業開始日 As Date
    Public 詳細_福祉用具_特別地域 As String ' 2011.3.22 追加
    '2009.04.03  追加
    '  中山間地域加算
    Public 詳細_福祉用具_中山間地域加算_地域 As String
    Public 詳細_福祉用具_中山間地域加算_規模 As String
    '2009.04.03  END

    Public 詳細_介護予防福祉用具_特別地域 As String ' 2011.3.22 追加
    '2009.04.03  追加
    '  中山間地域加算
    Public 詳細_介護予防福祉用具_中山間地域加算_地域 As String
    Public 詳細_介護予防福祉用具_中山間地域加算_規模 As String
    '2009.04.03  END

    Public 詳細_短期生活_施設区分 As String
    '平成18年4月までは種類22に統合されてた
    Public 種類21_割引_短期生活 As String
    Public 種類21_コメント_短期生活 As String
    Public 詳細_短期生活_夜間勤務条件 As String ' 2012.3.1 追加
    Public 詳細_H15_短期生活_職員欠員 As String
    Public 詳細_短期生活_機能訓練体制 As String     ' 2012.3.1 追加
    Public 詳細_短期生活_ユニットケア体制 As String ' 2012.3.1 追加
    '2019.08.28 追加
    Public 詳細_短期生活_緊急受入体制 As String
    Public 詳細_短期生活_看護体制加算 As String     ' 2012.3.1 追加
    Public 詳細_短期生活_看護体制加算_デフォルト値_加算1 As Boolean
    Public 詳細_短期生活_看護体制加算_デフォルト値_加算2 As Boolean
    Public 詳細_短期生活_夜勤職員配置加算 As String ' 2012.6.26追加
    Public 詳細_短期生活_送迎体制 As String         ' 2012.3.1 追加
    '2014.04.08  追加
    Public 詳細_短期生活_療養食加算 As String
    '2010.03.22  追加
    Public 詳細_短期生活_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_短期生活_サービス提供体制強化加算 As String
    '2017.08.08 追加

    Public 詳細_介護予防短期生活_施設区分 As String
    '平成18年4月までは種類22に統合されてた
    Public 種類24_割引_介護予防短期生活 As String
    Public 種類24_コメント_介護予防短期生活 As String
    Public 詳細_介護予防短期生活_夜間勤務条件 As String ' 2012.3.1 追加
    Public 詳細_介護予防短期生活_職員欠員 As String '2009.04.03  追加
    Public 詳細_介護予防短期生活_ユニットケア体制 As String ' 2012.3.1 追加
    Public 詳細_介護予防短期生活_機能訓練体制 As String     ' 2012.3.1 追加
    Public 詳細_介護予防短期生活_送迎体制 As String         ' 2012.3.1 追加
    '2014.04.08  追加
    Public 詳細_介護予防短期生活_療養食加算 As String
    '2010.03.22  追加
    Public 詳細_介護予防短期生活_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_介護予防短期生活_サービス提供体制強化加算 As String
    '2017.08.08 追加

    Public 詳細_短期老健_施設区分 As String
    '平成18年4月までは種類21に統合されてた
    Public 詳細_短期老健_夜間勤務条件 As String ' 2011.3.23 追加
    Public 詳細_H15_短期老健_職員欠員 As String
    Public 詳細_短期老健_ユニットケア体制 As String ' 2012.3.1 追加
    Public 詳細_短期老健_送迎体制 As String         ' 2012.3.1 追加
    Public 詳細_短期老健_認知症ケア加算 As String   ' 2011.3.23 追加

    Public 詳細_短期老健_緊急受入体制 As String     ' 2011.3.23 追加
    Public 詳細_短期老健_特別療養費加算項目 As String ' 2011.3.23 追加
    Public 詳細_短期老健_リハビリ提供体制 As String   ' 2011.3.23 追加
    Public 詳細_短期老健_療養体制維持特別加算 As String ' 2011.3.23 追加
    Public 詳細_短期老健_夜勤職員配置加算 As String ' 2012.8.1 追加

    '2014.04.08  追加
    Public 詳細_短期老健_療養食加算 As String
    '2010.03.22  追加
    Public 詳細_短期老健_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_短期老健_サービス提供体制強化加算 As String
    '2017.08.08 追加

    Public 詳細_介護予防短期老健_施設区分 As String
    '平成18年4月までは種類22に統合されてた
    Public 詳細_介護予防短期老健_夜間勤務条件 As String ' 2011.3.23 追加
    Public 詳細_介護予防短期老健_職員欠員 As String '2009.04.03  追加
    Public 詳細_介護予防短期老健_ユニットケア体制 As String ' 2012.3.1 追加
    Public 詳細_介護予防短期老健_送迎体制 As String         ' 2012.3.1 追加
    Public 詳細_介護予防短期老健_特別療養費加算項目 As String ' 2011.3.23 追加
    Public 詳細_介護予防短期老健_リハビリ提供体制 As String   ' 2011.3.23 追加
    Public 詳細_介護予防短期老健_療養体制維持特別加算 As String ' 2011.3.23 追加
    Public 詳細_介護予防短期老健_夜勤職員配置加算 As String ' 2012.8.1 追加

    '2014.04.08  追加
    Public 詳細_介護予防短期老健_療養食加算 As String
    '2010.03.22  追加
    Public 詳細_介護予防短期老健_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_介護予防短期老健_サービス提供体制強化加算 As String
    '2017.08.08 追加


    '平成18年度
    Public 詳細_短期医療_施設区分 As String
    Public 詳細_短期医療_人員区分 As String
    Public 詳細_短期医療_夜間勤務条件 As String ' 2011.3.23 追加
    Public 詳細_H15_短期医療_職員欠員 As String
    Public 詳細_短期医療_ユニットケア体制 As String ' 2012.3.1 追加
    Public 詳細_短期医療_療養環境 As String         ' 2012.3.1 追加
    Public 詳細_短期医療_医師の配置 As String
    Public 詳細_短期医療_送迎体制 As String         ' 2012.3.1 追加
    '2019.08.28 追加
    Public 詳細_短期医療_緊急受入体制 As String
    Public 詳細_H15_短期医療_特定診療 As String

    Public 詳細_H15_短期医療_リハ提供 As String   ' 2011.3.23
    '2014.04.08  追加
    Public 詳細_短期医療_療養食加算 As String
    '2010.03.22  追加
    Public 詳細_短期医療_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_短期医療_サービス提供体制強化加算 As String
    '2017.08.08 追加

    Public 詳細_介護予防短期医療_施設区分 As String        '平成18年度
    Public 詳細_介護予防短期医療_人員区分 As String
    Public 詳細_介護予防短期医療_夜間勤務条件 As String ' 2011.3.23 追加
    Public 詳細_介護予防短期医療_職員欠員 As String '2009.04.03  追加
    Public 詳細_介護予防短期医療_ユニットケア体制 As String ' 2012.3.1 追加
    Public 詳細_介護予防短期医療_療養環境 As String         ' 2012.3.1 追加
    Public 詳細_介護予防短期医療_医師の配置 As String
    Public 詳細_介護予防短期医療_送迎体制 As String         ' 2012.3.1 追加
    Public 詳細_介護予防短期医療_特定診療費項目 As String ' 2011.3.23 追加
    Public 詳細_介護予防短期医療_リハビリ体制 As String   ' 2011.3.23 追加
    '2014.04.08  追加
    Public 詳細_介護予防短期医療_療養食加算 As String
    '2010.03.22  追加
    Public 詳細_介護予防短期医療_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_介護予防短期医療_サービス提供体制強化加算 As String
    '2017.08.08 追加

    Public 詳細_ｻｰﾋﾞｽ計画_特別地域 As String
    ''' <summary>
    ''' Copied unchanged into 種類43_サービス計画_特定事業所加算 of each results row that f_dbUpdate実績事象 visits. It
    ''' affects that table only when _p居宅介護支援_体制加算_更新開始年月日 is set at save time.
    ''' </summary>
    Public 詳細_ｻｰﾋﾞｽ計画_特定事業所加算 As String
    '2009.04.03  追加
    '  中山間地域加算
    Public 詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域 As String
    Public 詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模 As String
    '2009.04.03  END

    Public 詳細_介護予防居宅介護支援_委託先 As Boolean '2011.03.23 追加
    Public 詳細_短期痴呆共同_職員欠員 As String
    Public 詳細_短期痴呆共同_夜間勤務条件 As String ' 2011.3.23 追加
    Public 詳細_短期痴呆共同_医療連携体制 As String ' 2011.3.23 追加
    Public 種類38_コメント_短期痴呆共同 As String
    Public 種類38_割引_短期痴呆共同 As String
    Public 詳細_短期痴呆共同_夜間ケア加算 As String
    '2010.03.22  追加
    Public 詳細_短期痴呆共同_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_短期痴呆共同_サービス提供体制強化加算 As String
    '2017.08.08 追加

    '2010.06.25
    Public 詳細_介護予防短期痴呆共同_職員欠員 As String ' 2011.3.23　 追加
    Public 詳細_介護予防短期痴呆共同_夜間勤務条件 As String ' 2011.3.23 追加
    Public 種類39_割引_介護予防短期痴呆共同 As String
    Public 種類39_コメント_介護予防短期痴呆共同 As String

    Public 詳細_介護予防短期痴呆共同_夜間ケア加算 As String
    '2010.03.22  追加
    Public 詳細_介護予防短期痴呆共同_若年性認知症利用者受入加算 As String
    '2010.03.22  END
    '2017.08.08 追加
    Public 詳細_介護予防短期痴呆共同_サービス提供体制強化加算 As String
    '2017.08.08 追加
    Public 種類99_割引_保険外サービス As String
    Public 種類99_コメント_保険外サービス As String

    '2014.04.08  追加
    '2017.08.08 追加

    '増加項目///////////////////////////////////////////////////////////
    '通所介護
    Public 詳細_通所介護_平成24年度_施設区分 As String
    Public 詳細_通所介護_平成25年度_施設区分 As String
    Public 詳細_通所介護_平成26年度_施設区分 As String
    Public 詳細_通所介護_平成27年度_施設区分 As String
    Public 詳細_通所介護_平成28年度_施設区分 As String
    Public 詳細_通所介護_平成29年度_施設区分 As String

    '通所リハ
    Public 詳細_通所リハ_平成24年度_施設区分 As String
    Public 詳細_通所リハ_平成25年度_施設区分 As String
    Public 詳細_通所リハ_平成26年度_施設区分 As String
    Public 詳細_通所リハ_平成27年度_施設区分 As String
    Public 詳細_通所リハ_平成28年度_施設区分 As String
    Public 詳細_通所リハ_平成29年度_施設区分 As String


    Public 旧地域区分 As String
    Public 種類27_短期特定施設 As String
    Public 詳細_訪問介護_日中の身体介護20分未満体制 As String ' 2011.3.23 追加
    Public 詳細_訪問介護_サービス提供責任者体制 As String '2011.05.30
    Public 詳細_訪問介護_介護職員処遇改善加算 As String '2011.05.30

    Public 詳細_訪問入浴_介護職員処遇改善加算 As String '2011.05.30

    Public 詳細_通所介護_介護職員処遇改善加算 As String '2011.05.30
    Public 詳細_通所リハ_施設区分_病院または老健 As String '2011.05.30追加
    Public 詳細_通所リハ_介護職員処遇改善加算 As String '2011.05.30
    '2017.08.08 追加

    Public 詳細_短期生活_緊急短期入所体制確保加算 As String
    Public 詳細_短期生活_介護職員処遇改善加算 As String '2011.05.30追加

    Public 詳細_短期老健_人員区分 As String 'H27採用 2011.3.23介護老人保健施設から名称変更
    Public 詳細_短期老健_介護職員処遇改善加算 As String '2011.05.30追加

    Public 詳細_短期医療_介護職員処遇改善加算 As String '2011.05.30追加

    Public 詳細_短期痴呆共同_施設区分 As String '2018.08.08 追加
    Public 詳細_短期痴呆共同_介護職員処遇改善加算 As String '2012.06.26追加

    '2017.08.08 追加
    Public 詳細_介護予防短期痴呆共同_施設区分 As String
    '2017.08.08 追加
    Public 詳細_介護予防短期痴呆共同_介護職員処遇改善加算 As String '2012.06.26追加
    Public 詳細_短期特定施設_施設区分 As String ' 2011.3.23 追加
    Public 詳細_短期特定施設_職員欠員 As String ' 2011.3.23 追加
    Public 詳細_短期特定施設_夜間看護体制 As String ' 2011.3.23 追加
    Public 詳細_短期特定施設_介護職員処遇改善加算 As String '2011.05.30追加

    '2012.03.01
    Public 種類28_短期地域密着型特定施設 As String
    Public 詳細_短期地域密着型特定施設_施設区分 As String
    Public 詳細_短期地域密着型特定施設_職員欠員 As String
    Public 詳細_短期地域密着型特定施設_夜間看護体制 As String ' 2011.3.23 追加
    Public 詳細_短期地域密着型特定施設_介護職員処遇改善加算 As String '2012.06.26追加
    Public 種類28_割引_短期地域密着型特定施設 As String
    Public 種類28_コメント_短期地域密着型特定施設 As String

    Public 詳細_介護予防訪問介護_サービス提供責任者体制 As String '2011.05.30
    Public 詳細_介護予防訪問介護_介護職員処遇改善加算 As String '2011.05.30
    Public 詳細_介護予防訪問入浴_サービス提供責任者体制 As String '2011.05.30
    Public 詳細_介護予防訪問入浴_介護職員処遇改善加算 As String '2011.05.30

    Public 詳細_介護予防通所介護_生活機能向上グループ活動加算 As String '2010.05.24
    Public 詳細_介護予防通所介護_介護職員処遇改善加算 As String '2011.05.30
    '2017.08.08 追加

    Public 詳細_介護予防通所リハ_施設区分_病院または老健 As String '2011.05.30追加
    Public 詳細_介護予防通所リハ_介護職員処遇改善加算 As String '2011.05.30
    '2017.08.08 追加
    Public 詳細_介護予防短期生活_介護職員処遇改善加算 As String '2011.05.30追加

    Public 詳細_介護予防短期老健_人員区分 As String 'H27採用 2011.3.23介護老人保健施設から名称変更
    Public 詳細_介護予防短期老健_介護職員処遇改善加算 As String '2011.05.30追加

    Public 詳細_介護予防短期医療_介護職員処遇改善加算 As String '2011.05.30追加


    '2011.08.02追加 63,66
    '2014.11.25  追加
    Public 詳細_夜間対応型訪問介護_介護職員処遇改善加算 As String '2011.05.30追加
    Public 詳細_地域密着通所介護_介護職員処遇改善加算 As String '2017.08.08 追加

    '通所リハおよび短期入所系がH24以降、内容および名称が変わる

    '2011.11.02追加 64,77
    Public 詳細_介護予防地域密着通所介護_介護職員処遇改善加算 As String '2017.08.08 追加

    Public 詳細_小規模多機能_施設区分 As String
    '2019.08.28 追加
    Public 詳細_小規模多機能_介護職員処遇改善加算 As String
    Public 詳細_介護予防小規模多機能_施設区分 As String
    '2014.04.08 追加
    Public 詳細_介護予防小規模多機能_介護職員処遇改善加算 As String ' 2012.6.26追加


    Public 種類27_名称 As String ' 2011.3.22 追加
    Public 種類27_割引_短期特定施設 As String ' 2011.3.22 追加
    Public 種類27_コメント_短期特定施設 As String ' 2011.3.22 追加

    Public 詳細_訪問看護_看護体制強化加算 As String   '2011.3.23 追加
    Public 詳細_介護予防訪問看護_看護体制強化加算 As String   '2011.3.23 追加

    ' 2013.04.08　より追加
    Public 詳細_訪問リハ_短期集中個別リハビリ実施加算 As String   ' 2013.04.08追加
    Public 詳細_訪問リハ_リハビリマネジメント加算 As String ' 2015.04.09 追加
    Public 詳細_訪問リハ_社会参加支援加算 As String ' 2015.04.09 追加

    Public 詳細_介護予防訪問リハ_短期集中個別リハビリ実施加算 As String   ' 2013.04.08追加


    Public 詳細_通所介護_認知症加算 As String   '2011.05.30追加
    Public 詳細_通所介護_中重度者ケア体制加算 As String
    Public 詳細_通所介護_個別送迎体制強化加算 As String
    Public 詳細_通所介護_入浴介助体制強化加算 As String

    '2014.04.08　以降追加
    Public 詳細_介護予防通所介護_選択的サービス複数実施加算 As String

    '2015.04.09より追加
    Public 詳細_通所リハ_リハビリマネジメント加算 As String
    Public 詳細_通所リハ_短期集中個別リハビリ実施加算 As String
    '2017.08.08 追加
    Public 詳細_通所リハ_生活行為向上リハビリ実施加算 As String
    '2017.08.08 追加
    Public 詳細_通所リハ_中重度者ケア体制加算 As String
    Public 詳細_通所リハ_社会参加支援加算 As String
    Public 詳細_介護予防通所リハ_選択的サービス複数実施加算 As String

    '平成30年度改定

    Public 詳細_短期生活_個別機能訓練体制 As String
    Public 詳細_短期生活_医療連携強化加算 As String

    Public 詳細_介護予防短期生活_個別機能訓練体制 As String '削除 2019.04 069
    '4.13(tue) 追加


    '2017.08.08 追加
    Public 詳細_短期特定施設_サービス提供体制強化加算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    Public 詳細_短期地域密着型特定施設_サービス提供体制強化加算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    Public 詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    Public 詳細_定期巡回随時訪問介護看護_総合マネジメント体制強化加算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    Public 詳細_小規模多機能_看取り連携体制加算 As String
    Public 詳細_小規模多機能_訪問体制強化加算 As String
    Public 詳細_小規模多機能_総合マネジメント体制強化加算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    '2017.08.08 追加


    '2017.08.08 追加
    Public 詳細_介護予防小規模多機能_総合マネジメント体制強化加算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    Public 詳細_短期痴呆共同_夜間支援体制加算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    Public 詳細_介護予防短期痴呆共同_夜間支援体制加算 As String
    '2017.08.08 追加

    '2017.08.08 追加
    Public 詳細_複合型サービス_訪問看護体制減算 As String
    Public 詳細_複合型サービス_訪問看護体制強化加算 As String
    Public 詳細_複合型サービス_総合マネジメント体制強化加算 As String
    '2017.08.08 追加

    '看護小規模多機能型居宅介護
    Public 詳細_短期看護小規模_職員欠員 As String
    Public 詳細_短期看護小規模_サービス提供体制強化加算 As String
    Public 詳細_短期看護小規模_介護職員処遇改善加算 As String '2017.08.08 追加


    Public 種類79_名称 As String
    Public 種類79_割引_短期看護小規模 As String
    Public 種類79_コメント_短期看護小規模 As String

    '短期小規模型通所介護
    Public 詳細_短期小規模_職員欠員 As String
    Public 詳細_短期小規模_サービス提供体制強化加算 As String
    Public 詳細_短期小規模_介護職員処遇改善加算 As String '2017.08.08 追加


    Public 種類68_名称 As String
    Public 種類68_割引_短期小規模 As String
    Public 種類68_コメント_短期小規模 As String

    Public 詳細_介護予防短期小規模_職員欠員 As String
    Public 詳細_介護予防短期小規模_サービス提供体制強化加算 As String
    Public 詳細_介護予防短期小規模_介護職員処遇改善加算 As String '2017.08.08 追加

    Public 種類69_名称 As String
    Public 種類69_割引_介護予防短期小規模 As String
    Public 種類69_コメント_介護予防短期小規模 As String


    '-- 2017.04.08 総合事業用項目

    '総合事業用(要支援)
    Public 種類A1_訪問型サービスみなし As String
    Public 種類A5_通所型サービスみなし As String
    '2017.08.08 追加

    '2017.08.08 追加

    Public 詳細_訪問型サービスA1_サービス提供責任者体制 As String
    Public 詳細_訪問型サービスA1_介護職員処遇改善加算 As String
    '2018.08.08 追加
    Public 詳細_訪問型サービスA1_特別地域 As String
    Public 詳細_訪問型サービスA1_訪問介護費 As String
    Public 詳細_訪問型サービスA1_中山間地域加算_地域 As String
    Public 詳細_訪問型サービスA1_中山間地域加算_規模 As String
    '2017.08.08 追加
    Public 詳細_通所型サービスA5_生活機能向上グループ活動加算 As String
    Public 詳細_通所型サービスA5_介護職員処遇改善加算 As String
    ' 2018.08.08 追加
    Public 詳細_通所型サービスA5_施設区分 As String
    Public 詳細_通所型サービスA5_開始時間 As Date
    Public 詳細_通所型サービスA5_終了時間 As Date
    Public 詳細_通所型サービスA5_職員欠員 As String
    Public 詳細_通所型サービスA5_運動器機能 As String
    Public 詳細_通所型サービスA5_栄養改善体制 As String
    Public 詳細_通所型サービスA5_口腔機能 As String
    Public 詳細_通所型サービスA5_事業所評価 As String
    Public 詳細_通所型サービスA5_若年性認知症利用者受入加算 As String
    Public 詳細_通所型サービスA5_サービス提供体制強化加算 As String
    Public 詳細_通所型サービスA5_生活機能向上連携加算 As String
    Public 種類A1_訪問型サービスみなし_名称 As String
    Public 種類A5_通所型サービスみなし_名称 As String
    '2017.08.08 追加

    Public 種類A1_割引_訪問型サービスみなし As String
    Public 種類A5_割引_通所型サービスみなし As String
    '2017.08.08 追加

    Public 種類A1_コメント_訪問型サービスみなし As String
    Public 種類A5_コメント_通所型サービスみなし As String
    '2017.08.08 追加


    '2017.08.08 追加
    Public 詳細_通所型サービスA5_選択的サービス複数実施加算 As String
    Public 詳細_通所型サービスA5_単位1_開始時間 As Date
    Public 詳細_通所型サービスA5_単位1_終了時間 As Date
    Public 詳細_通所型サービスA5_単位2_開始時間 As Date
    Public 詳細_通所型サービスA5_単位2_終了時間 As Date
    Public 詳細_通所型サービスA5_単位3_開始時間 As Date
    Public 詳細_通所型サービスA5_単位3_終了時間 As Date

    '総合事業用(自治体独自)福祉サービス提供事業所用
    Public 種類A2_訪問型サービス独自 As String
    Public 種類A6_通所型サービス独自 As String
    '2017.08.08 追加

    '2017.08.08 追加

    Public 詳細_訪問型サービスA2_サービス提供責任者体制 As String
    Public 詳細_訪問型サービスA2_介護職員処遇改善加算 As String
    '2018.08.08 追加
    Public 詳細_訪問型サービスA2_特別地域 As String
    Public 詳細_訪問型サービスA2_中山間地域加算_地域 As String
    Public 詳細_訪問型サービスA2_中山間地域加算_規模 As String
    '2017.08.08 追加

    Public 詳細_通所型サービスA6_生活機能向上グループ活動加算 As String
    Public 詳細_通所型サービスA6_介護職員処遇改善加算 As String
    Public 詳細_通所型サービスA6_施設区分 As String
    Public 詳細_通所型サービスA6_開始時間 As Date
    Public 詳細_通所型サービスA6_終了時間 As Date
    Public 詳細_通所型サービスA6_職員欠員 As String
    Public 詳細_通所型サービスA6_運動器機能 As String
    Public 詳細_通所型サービスA6_栄養改善体制 As String
    Public 詳細_通所型サービスA6_口腔機能 As String
    Public 詳細_通所型サービスA6_事業所評価 As String
    Public 詳細_通所型サービスA6_若年性認知症利用者受入加算 As String
    Public 詳細_通所型サービスA6_サービス提供体制強化加算 As String
    Public 詳細_通所型サービスA6_生活機能向上連携加算 As String
    Public 種類A2_訪問型サービス独自_名称 As String
    Public 種類A6_通所型サービス独自_名称 As String
    '2017.08.08 追加

    Public 種類A2_割引_訪問型サービス独自 As String
    Public 種類A6_割引_通所型サービス独自 As String
    '2017.08.08 追加

    Public 種類A2_コメント_訪問型サービス独自 As String
    Public 種類A6_コメント_通所型サービス独自 As String
    '2017.08.08 追加


    '2017.08.08 追加
    Public 詳細_通所型サービスA6_選択的サービス複数実施加算 As String
    Public 詳細_通所型サービスA6_単位1_開始時間 As Date
    Public 詳細_通所型サービスA6_単位1_終了時間 As Date
    Public 詳細_通所型サービスA6_単位2_開始時間 As Date
    Public 詳細_通所型サービスA6_単位2_終了時間 As Date
    Public 詳細_通所型サービスA6_単位3_開始時間 As Date
    Public 詳細_通所型サービスA6_単位3_終了時間 As Date
    Public 詳細_通所型サービスA7_開始時間 As Date
    Public 詳細_通所型サービスA7_終了時間 As Date
    Public 詳細_通所型サービスA7_単位1_開始時間 As Date
    Public 詳細_通所型サービスA7_単位1_終了時間 As Date
    Public 詳細_通所型サービスA7_単位2_開始時間 As Date
    Public 詳細_通所型サービスA7_単位2_終了時間 As Date
    Public 詳細_通所型サービスA7_単位3_開始時間 As Date
    Public 詳細_通所型サービスA7_単位3_終了時間 As Date
    Public 詳細_通所型サービスA8_開始時間 As Date
    Public 詳細_通所型サービスA8_終了時間 As Date
    Public 詳細_通所型サービスA8_単位1_開始時間 As Date
    Public 詳細_通所型サービスA8_単位1_終了時間 As Date
    Public 詳細_通所型サービスA8_単位2_開始時間 As Date
    Public 詳細_通所型サービスA8_単位2_終了時間 As Date
    Public 詳細_通所型サービスA8_単位3_開始時間 As Date
    Public 詳細_通所型サービスA8_単位3_終了時間 As Date

    Public 詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護 As Boolean
    Public 種類78_割引_地域密着型通所介護 As String
    Public 種類78_コメント_地域密着型通所介護 As String
    Public 詳細_78_地域密着型通所介護_職員欠員 As String
    Public 詳細_78_地域密着型通所介護_時間延長 As String
    Public 詳細_78_地域密着型通所介護_機能訓練体制 As String
    Public 詳細_78_地域密着型通所介護_入浴介助 As String
    Public 詳細_78_地域密着型通所介護_若年性認知症利用者受入加算 As String
    '2018.08.08 追加
    Public 詳細_78_地域密着型通所介護_栄養マネジメント体制 As String
    Public 詳細_78_地域密着型通所介護_口腔機能 As String
    Public 詳細_78_地域密着型通所介護_サービス提供体制強化加算 As String


    Public 詳細_78_地域密着型通所介護_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_単位1_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_単位1_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_単位2_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_単位2_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_単位3_開始時間 As Date
    Public 詳細_78_地域密着型通所介護_単位3_終了時間 As Date
    Public 詳細_78_地域密着型通所介護_介護職員処遇改善加算 As String
    Public 詳細_78_地域密着型通所介護_認知症加算 As String
    Public 詳細_78_地域密着型通所介護_中重度者ケア体制加算 As String
    Public 詳細_78_地域密着型通所介護_個別送迎体制強化加算 As String
    Public 詳細_78_地域密着型通所介護_入浴介助体制強化加算 As String
    ''' <summary>
    ''' Integer fields default to 0 when never assigned. The eight fields in this group and the
    ''' eight _201910 fields further down are not read by any method in this class.
    ''' </summary>
    Public ケアプラン委託手数料_予防支援費のみ As Integer
    Public ケアプラン委託手数料_予防支援費と初回加算 As Integer
    Public ケアプラン委託手数料_予防支援費と連携加算 As Integer
    Public ケアプラン委託手数料_予防支援費と初回加算と連携加算 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費のみ As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算 As Integer
    ' 2019.09.10 追加
    Public ケアプラン委託手数料_予防支援費のみ_201910 As Integer
    Public ケアプラン委託手数料_予防支援費と初回加算_201910 As Integer
    Public ケアプラン委託手数料_予防支援費と連携加算_201910 As Integer
    Public ケアプラン委託手数料_予防支援費と初回加算と連携加算_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費のみ_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と連携加算_201910 As Integer
    Public ケアプラン委託手数料_AF予防ケアマネジメント費と初回加算と連携加算_201910 As Integer
    ' 2019.09.10 追加
    Public 詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ As String
    Public 詳細_療養指導_特別地域 As String
    Public 詳細_療養指導_中山間地域加算_地域 As String
    Public 詳細_療養指導_中山間地域加算_規模 As String
    Public 詳細_介護予防療養指導_特別地域 As String
    Public 詳細_介護予防療養指導_中山間地域加算_地域 As String
    Public 詳細_介護予防療養指導_中山間地域加算_規模 As String

    Public 詳細_訪問介護_共生型サービス_居宅 As String '削除 2019.04
    Public 詳細_訪問介護_共生型サービス_重度訪問 As String '削除 2019.04
    Public 詳細_訪問リハ_特別地域 As String '訪問リハ 2019.04
    Public 詳細_訪問リハ_中山間地域加算_地域 As String '訪問リハ 2019.04
    Public 詳細_訪問リハ_中山間地域加算_規模 As String '訪問リハ 2019.04
    Public 詳細_介護予防訪問リハ_特別地域 As String '訪問リハ 2019.04
    Public 詳細_介護予防訪問リハ_中山間地域加算_地域 As String '訪問リハ 2019.04
    Public 詳細_介護予防訪問リハ_中山間地域加算_規模 As String '訪問リハ 2019.04
    Public 詳細_介護予防訪問リハ_リハビリマネジメント加算 As String '2020.03.16  追加
    Public 詳細_介護予防訪問リハ_事業所評価申出 As String '2020.03.16  追加
    Public 詳細_介護予防訪問リハ_事業所評価 As String '2020.03.16  追加

    Public 詳細_短期介護医療院_施設区分 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_人員区分 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_夜間勤務条件 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_職員欠員 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_ユニットケア体制 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_療養環境廊下 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_療養環境療養室 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_送迎体制 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_緊急受入体制 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_特定診療 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_リハビリ体制 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_療養食加算 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_若年性認知症利用者受入加算 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_サービス提供体制強化加算 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_認知症専門ケア加算 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_重度認知症疾患療養体制加算 As String '介護医療院 2018.04
    Public 詳細_短期介護医療院_介護職員処遇改善加算 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_施設区分 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_人員区分 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_夜間勤務条件 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_職員欠員 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_ユニットケア体制 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_療養環境廊下 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_療養環境療養室 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_送迎体制 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_特定診療費項目 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_リハビリ体制 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_療養食加算 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_若年性認知症利用者受入加算 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_サービス提供体制強化加算 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_認知症専門ケア加算 As String '介護医療院 2018.04
    Public 詳細_介護予防短期介護医療院_介護職員処遇改善加算 As String '介護医療院 2018.04

    Public 詳細_通所介護_平成30年度_施設区分 As String '2018.04
    Public 詳細_通所介護_平成31年度_施設区分 As String '2019.04
    Public 詳細_通所介護_平成32年度_施設区分 As String '2020.04
    Public 詳細_通所介護_共生型サービス_生活 As String '削除 2019.04
    Public 詳細_通所介護_共生型サービス_自立 As String '削除 2019.04
    Public 詳細_通所介護_共生型サービス_児童 As String '削除 2019.04
    Public 詳細_通所介護_共生型サービス_デイ As String '削除 2019.04
    Public 詳細_通所介護_生活相談員配置等加算  As String '2018.04
    Public 詳細_通所介護_生活機能向上連携加算  As String '2018.04
    Public 詳細_通所介護_個別機能訓練体制Ⅰ  As String '2018.04
    Public 詳細_通所介護_個別機能訓練体制Ⅱ  As String '2018.04
    Public 詳細_通所介護_ADL維持等加算申出  As String '2018.04
    Public 詳細_通所介護_ADL維持等加算  As String '2018.04
    Public 詳細_通所リハ_平成30年度_施設区分 As String '2018.04
    Public 詳細_通所リハ_平成31年度_施設区分 As String '2019.04
    Public 詳細_通所リハ_平成32年度_施設区分 As String '2020.04
    Public 詳細_通所リハ_リハ提供体制加算 As String '2018.04
    Public 詳細_短期生活_共生型サービス_短期 As String '2018.04
    Public 詳細_短期生活_生活相談員配置等加算 As String '2018.04
    Public 詳細_短期生活_生活機能向上連携加算 As String '2018.04
    Public 詳細_短期生活_看護体制加算Ⅰ又はⅢ As String '2018.04
    Public 詳細_短期生活_看護体制加算Ⅱ又はⅣ As String '2018.04
    Public 詳細_短期生活_定員数区分 As String '2018.04
    Public 詳細_短期生活_介護ロボットの導入 As String '2018.04
    Public 詳細_短期生活_認知症専門ケア加算 As String '2018.04
    Public 詳細_短期老健_在宅復帰_中黒_在宅療養支援機能加算 As String '2018.04
    Public 詳細_短期老健_認知症専門ケア加算 As String '2018.04
    Public 詳細_短期老健_療養体制維持特別加算Ⅱ As String '2018.04
    Public 詳細_短期医療_食堂の有無 As String '2018.04
    Public 詳細_短期医療_認知症専門ケア加算 As String '2018.04
    Public 詳細_短期特定施設_若年性認知症利用者受入加算 As String
    Public 詳細_ｻｰﾋﾞｽ計画_ターミナルケアマネジメント加算 As String
    Public 詳細_介護予防通所リハ_リハビリマネジメント加算 As String ' 2019.04
    Public 詳細_介護予防通所リハ_生活行為向上リハビリ実施加算 As String ' 2019.04

    Public 詳細_介護予防短期生活_共生型サービス_短期 As String '削除 2019.04
    Public 詳細_介護予防短期生活_生活相談員配置等加算 As String '2018.04
    Public 詳細_介護予防短期生活_生活機能向上連携加算 As String '2018.04
    Public 詳細_介護予防短期生活_認知症専門ケア加算 As String '2018.04
    Public 詳細_介護予防短期老健_在宅復帰_中黒_在宅療養支援機能加算 As String '2018.04
    Public 詳細_介護予防短期老健_認知症専門ケア加算 As String '2018.04
    Public 詳細_介護予防短期老健_療養体制維持特別加算Ⅱ As String '2018.04
    Public 詳細_介護予防短期医療_食堂の有無 As String '2018.04
    Public 詳細_介護予防短期医療_認知症専門ケア加算 As String
    Public 詳細_小規模多機能_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防小規模多機能_若年性認知症利用者受入加算 As String
    Public 詳細_短期地域密着型特定施設_若年性認知症利用者受入加算 As String
    Public 詳細_介護予防地域密着通所介護_生活機能向上連携加算 As String '2018.04
    Public 詳細_地域密着通所介護_生活機能向上連携加算 As String '2018.04
    Public 詳細_複合型サービス_サテライト体制 As String
    Public 詳細_複合型サービス_若年性認知症利用者受入加算 As String
    Public 詳細_複合型サービス_訪問体制強化加算 As String '2017.08.08 追加
    Public 詳細_78_地域密着型通所介護_共生型サービス_生活 As String '2017.04
    Public 詳細_78_地域密着型通所介護_共生型サービス_自立 As String '2017.04
    Public 詳細_78_地域密着型通所介護_共生型サービス_児童 As String '2017.04
    Public 詳細_78_地域密着型通所介護_共生型サービス_デイ As String '2017.04
    Public 詳細_78_地域密着型通所介護_生活相談員配置等加算 As String '2017.04
    Public 詳細_78_地域密着型通所介護_生活機能向上連携加算 As String '2017.04
    Public 詳細_78_地域密着型通所介護_個別機能訓練体制Ⅰ As String '2017.04
    Public 詳細_78_地域密着型通所介護_個別機能訓練体制Ⅱ As String '2017.04
    Public 詳細_78_地域密着型通所介護_ADL維持等加算申出 As String '2017.04
    Public 詳細_78_地域密着型通所介護_ADL維持等加算 As String '2017.04

    '2019.04 介護職員等特定処遇改善加算 
    Public 詳細_訪問介護_介護職員等特定処遇改善加算 As String
    Public 詳細_訪問型サービスA1_介護職員等特定処遇改善加算 As String
    Public 詳細_訪問型サービスA2_介護職員等特定処遇改善加算 As String
    Public 詳細_訪問入浴_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防訪問入浴_介護職員等特定処遇改善加算 As String
    Public 詳細_通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_通所型サービスA5_介護職員等特定処遇改善加算 As String
    Public 詳細_通所型サービスA6_介護職員等特定処遇改善加算 As String
    Public 詳細_地域密着通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防地域密着通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_78_地域密着型通所介護_介護職員等特定処遇改善加算 As String
    Public 詳細_通所リハ_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防通所リハ_介護職員等特定処遇改善加算 As String
    Public 詳細_短期生活_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期生活_介護職員等特定処遇改善加算 As String
    Public 詳細_短期老健_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期老健_介護職員等特定処遇改善加算 As String
    Public 詳細_短期医療_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期医療_介護職員等特定処遇改善加算 As String
    Public 詳細_短期特定施設_介護職員等特定処遇改善加算 As String
    Public 詳細_短期地域密着型特定施設_介護職員等特定処遇改善加算 As String
    Public 詳細_短期痴呆共同_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期痴呆共同_介護職員等特定処遇改善加算 As String
    Public 詳細_短期小規模_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防短期小規模_介護職員等特定処遇改善加算 As String
    Public 詳細_夜間対応型訪問介護_介護職員等特定処遇改善加算 As String
    Public 詳細_小規模多機能_介護職員等特定処遇改善加算 As String
    Public 詳細_介護予防小規模多機能_介護職員等特定処遇改善加算 As String
    Public 詳細_定期巡回随時訪問介護看護_介護職員等特定処遇改善加算 As String
    Public 詳細_複合型サービス_介護職員等特定処遇改善加算 As String
    Public 詳細_短期看護小規模_介護職員等特定処遇改善加算 As String
    Public 詳細_短期介護医療院_介護職員等特定処遇改善加算 As String '2018.04
    Public 詳細_介護予防短期介護医療院_介護職員等特定処遇改善加算 As String

    ''' <summary>
    ''' Flag per service code, keyed by characters 3 and 4 of each name in getサービス種類_DBフィールド名リスト
    ''' (for example "11" or "A1"). LoadData_Ado clears and refills it, SaveData_Extra writes it
    ''' back to the same columns, and is保険外サービスのみ reads it.
    ''' </summary>
    Public サービス種類nn_種類 As New _SS(Of Boolean)(True)
    ''' <summary>
    ''' Per-code office name, keyed like the flag dictionary above but filled from the name column
    ''' list. Codes missing from that list, such as 51, are never loaded into it or saved from it.
    ''' </summary>
    Public サービス種類nn_名称 As New _SS(Of String)(True)
    ''' <summary>
    ''' Only cleared in LoadData_Ado; nothing in this class adds entries to it.
    ''' </summary>
    Public サービス種類nn_ランク As New _SS(Of String)(True)

    'Insert of クラス_自事業所・連携事業所情報[登録事業所,HomeGroupList,adoObj]
    'MEMO_個別:FC3までのdbデータクラスの再現【modelLibに分割】　Insert of クラス_自事業所・連携事業所情報.vb

    '---- クラス_自事業所・連携事業所情報.vb ここから ----
    '役割変更2010.07.08
    '自動的にHome事業所を表すオブジェクト(対象自社判別用) に変更
    Private mIs自社 As Boolean = False

    ''' <summary>
    ''' Snapshot of 事業所番号 and 名称 (this field and the next), reset to "" at the start of each load
    ''' and set only when the base load succeeds. Before any load they are Nothing, and VB string
    ''' comparison treats Nothing the same as "".
    ''' </summary>
    Private m更新チェック用_事業所番号 As String
    Private m更新チェック用_名称 As String

    ''' <summary>
    ''' GetType returns the runtime type, so a subclass of this class reports its own type, not
    ''' cデータ_登録_事業所.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Plain backing-field property. LoadData_Ado resets it to False and recomputes it on every
    ''' successful load, so a value set by a caller lasts only until the next successful load.
    ''' </summary>
    Public Property Is自社() As Boolean
        Get
            Return mIs自社
        End Get
        Set(ByVal Value As Boolean)
            mIs自社 = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns True only when code "99" is switched on and no other code is. Examples: {"99":True,
    ''' "11":False} gives True; {"99":True, "15":True} gives False; all codes False gives False;
    ''' "99" missing or False gives False.
    ''' </summary>
    Public Function is保険外サービスのみ() As Boolean
        Dim is保険外サービスあり As Boolean = False
        Dim i保険外サービス以外ON As Boolean = False
        ' Pairs whose value is False fall through the Select Case without effect, so only
        ' switched-on codes set either local flag.
        For Each k As KeyValuePair(Of String, Boolean) In サービス種類nn_種類.GetList_ALL(True)
            Select Case k.Value
                Case True
                    ' Any switched-on key other than "99", including codes A1 to AF, counts as an
                    ' insured service and makes the result False.
                    If "99" = k.Key Then
                        is保険外サービスあり = True
                    Else
                        i保険外サービス以外ON = True
                    End If
            End Select
        Next
        ' Both conditions are needed: "99" alone without the second check would return True even
        ' when other services are also on.
        If is保険外サービスあり AndAlso Not i保険外サービス以外ON Then
            Return True
        End If
        Return False
    End Function
    '--- end of クラス_自事業所・連携事業所情報 ---

    Public Sub New()
        ' The parameterless constructor binds the object to table M_登録情報_サービス事業者 with no item
        ' list, through the two-argument constructor.
        Me.New(Nothing, "M_登録情報_サービス事業者")
    End Sub
    ''' <summary>
    ''' MyBase.New must come first, as Visual Basic requires. The key column and the four 人員区分
    ''' column names are then passed one by one to ModifyList.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("PK_サービス事業者")
        ModifyList("詳細_短期医療_人員区分")
        ModifyList("詳細_介護予防短期医療_人員区分")
        ModifyList("詳細_短期介護医療院_人員区分")
        ModifyList("詳細_介護予防短期介護医療院_人員区分")
    End Sub


    ' 201705 サテライト導入
    ' > 20472 事業所登録画面①　下部に「連携先登録」ボタン追加
    '------------------ここから----------------------
    Public Property updateListサテライト情報 As List(Of cデータ_サテライト情報) = New List(Of cデータ_サテライト情報)()
    ''' <summary>
    ''' Filled by the caller with satellite records to remove. SaveData_Ado processes this list
    ''' before writing the update list; both start empty, so a save with nothing queued does only
    ''' the cache refresh for satellites.
    ''' </summary>
    Public Property deleteListサテライト情報 As List(Of cデータ_サテライト情報) = New List(Of cデータ_サテライト情報)()
    '-------------------ここまで----------------------

    ' 202009
    Public Property updateList通所介護_施設区分履歴情報 As List(Of cデータ_登録_事業所_履歴管理) = New List(Of cデータ_登録_事業所_履歴管理)()
    ''' <summary>
    ''' History records of 通所介護_施設区分, handled like the satellite lists: deletions run first, then
    ''' only updates flagged with 編集用_更新フラグ are written.
    ''' </summary>
    Public Property deleteList通所介護_施設区分履歴情報 As List(Of cデータ_登録_事業所_履歴管理) = New List(Of cデータ_登録_事業所_履歴管理)()

    ''' <summary>
    ''' Restores base defaults first and then overrides 有効フラグ, so the True set here is not undone by
    ''' the base clear.
    ''' </summary>
    Public Overrides Sub ClearData()
        MyBase.ClearData()
        '通常有効である
        有効フラグ = True
    End Sub

#Region " needs解消のため移行 2015.04.09 "

    '2011.08.02
    '2014.11.25  修正
    Private Function getサービス種類_DBフィールド名リスト() As String()
        ' Each entry's characters 3 and 4 (Mid is 1-based) become the dictionary key, for example
        ' "種類2B_介護予防短期医療" gives "2B". Codes must stay unique: two columns with the same code would
        ' share one key, so on load the later column would win and on save both columns would get
        ' the same value.
        Dim flds() As String = { _
            "種類11_訪問介護", _
            "種類12_訪問入浴", _
            "種類13_訪問看護", _
            "種類14_訪問リハ", _
            "種類15_通所介護", _
            "種類16_通所リハ", _
            "種類17_用具貸与", _
            "種類21_短期生活", _
            "種類22_短期老健", _
            "種類23_短期医療", _
            "種類27_短期特定施設", _
            "種類28_短期地域密着型特定施設", _
            "種類31_療養指導", _
            "種類32_痴呆共同", _
            "種類33_特定施設", _
            "種類38_短期痴呆共同", _
            "種類43_サービス計画", _
            "種類51_老人福祉施設", _
            "種類71_夜間対応型訪問介護", _
            "種類72_地域密着通所介護", _
            "種類73_小規模多機能", _
            "種類62_介護予防訪問入浴", _
            "種類63_介護予防訪問看護", _
            "種類64_介護予防訪問リハ", _
            "種類66_介護予防通所リハ", _
            "種類67_介護予防用具貸与", _
            "種類24_介護予防短期生活", _
            "種類25_介護予防短期老健", _
            "種類26_介護予防短期医療", _
            "種類34_介護予防療養指導", _
            "種類37_介護予防痴呆共同", _
            "種類35_介護予防特定施設", _
            "種類39_介護予防短期痴呆共同", _
            "種類46_介護予防支援", _
            "種類74_地域密着通所介護", _
            "種類75_介護予防小規模多機能", _
            "種類76_定期巡回随時訪問介護看護", _
            "種類77_複合型サービス", _
            "種類78_地域密着型通所介護", _
            "種類68_短期小規模", _
            "種類69_介護予防短期小規模", _
            "種類79_短期看護小規模", _
            "種類99_保険外サービス", _
            "種類A1_訪問型サービスみなし", _
            "種類A2_訪問型サービス独自", _
            "種類A3_訪問型サービス独自定率", _
            "種類A4_訪問型サービス独自定額", _
            "種類A5_通所型サービスみなし", _
            "種類A6_通所型サービス独自", _
            "種類A7_通所型サービス独自定率", _
            "種類A8_通所型サービス独自定額", _
            "種類AF_介護予防ケアマネジメント", _
            "種類2A_短期医療", _
            "種類2B_介護予防短期医療" _
        }
        'MEMO_個別:短期医療（介護医療院）種類2A追加 2018.04,2020.04  
        'MEMO_個別:（介護予防）短期医療（介護医療院）種類2B追加 2020.04  
        Return flds
    End Function
    ''' <summary>
    ''' Name columns paired with the flag list by the same two-character code. Each code here should
    ''' also appear in the flag list so that both dictionaries describe the same services. There is
    ''' no entry for code 51, so its name is never read or written through this list.
    ''' </summary>
    Private Function getサービス種類別個別事業所名称_DBフィールド名リスト() As String()
        Dim flds() As String = { _
            "種類11_名称", _
            "種類12_名称", _
            "種類13_名称", _
            "種類14_名称", _
            "種類15_名称", _
            "種類16_名称", _
            "種類17_名称", _
            "種類21_名称", _
            "種類22_名称", _
            "種類23_名称", _
            "種類27_名称", _
            "種類28_名称", _
            "種類31_名称", _
            "種類32_名称", _
            "種類33_名称", _
            "種類38_名称", _
            "種類43_名称", _
            "種類71_夜間対応型訪問介護_名称", _
            "種類72_地域密着通所介護_名称", _
            "種類73_小規模多機能_名称", _
            "種類62_介護予防訪問入浴_名称", _
            "種類63_介護予防訪問看護_名称", _
            "種類64_介護予防訪問リハ_名称", _
            "種類66_介護予防通所リハ_名称", _
            "種類67_介護予防用具貸与_名称", _
            "種類24_介護予防短期生活_名称", _
            "種類25_介護予防短期老健_名称", _
            "種類26_介護予防短期医療_名称", _
            "種類34_名称", _
            "種類37_介護予防痴呆共同_名称", _
            "種類35_介護予防特定施設_名称", _
            "種類39_介護予防短期痴呆共同_名称", _
            "種類46_介護予防支援_名称", _
            "種類74_介護予防地域密着通所介護_名称", _
            "種類75_介護予防小規模多機能_名称", _
            "種類76_名称", _
            "種類77_名称", _
            "種類78_地域密着型通所介護_名称", _
            "種類68_名称", _
            "種類69_名称", _
            "種類79_名称", _
            "種類99_保険外サービス_名称", _
            "種類A1_訪問型サービスみなし_名称", _
            "種類A2_訪問型サービス独自_名称", _
            "種類A3_訪問型サービス独自定率_名称", _
            "種類A4_訪問型サービス独自定額_名称", _
            "種類A5_通所型サービスみなし_名称", _
            "種類A6_通所型サービス独自_名称", _
            "種類A7_通所型サービス独自定率_名称", _
            "種類A8_通所型サービス独自定額_名称", _
            "種類AF_介護予防ケアマネジメント_名称", _
            "種類2A_名称", _
            "種類2B_介護予防短期医療_名称" _
        }
        ' A new array is built on every call, so callers cannot change the list shared by load and
        ' save.
        Return flds
    End Function

    'Read of データベース_事業所
    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' ret stays False unless the base load succeeds. The two dictionaries are filled from
        ' adoObj before the base call, so they hold the row's values even when this function
        ' returns False.
        Dim ret As Boolean
        サービス種類nn_種類.Clear()
        Dim flds() As String
        Dim mMasterNo As String = "00"
        'サービス種類別データ取得とクリア
        flds = getサービス種類_DBフィールド名リスト()
        Dim i1 As Integer
        For i1 = 0 To flds.Length - 1
            ' Example: Mid("種類11_訪問介護", 3, 2) gives "11" and Mid("種類A5_通所型サービスみなし", 3, 2) gives
            ' "A5". The flag is stored under that key from adoObj.GetBoolean of the full column
            ' name.
            mMasterNo = Mid(flds(i1), 3, 2)
            サービス種類nn_種類(mMasterNo) = adoObj.GetBoolean(flds(i1))
        Next

        サービス種類nn_名称.Clear()
        flds = getサービス種類別個別事業所名称_DBフィールド名リスト()
        For i1 = 0 To flds.Length - 1
            ' Same key derivation as the flag loop, so for example "種類78_地域密着型通所介護_名称" is stored
            ' under "78".
            mMasterNo = Mid(flds(i1), 3, 2)
            サービス種類nn_名称(mMasterNo) = adoObj.GetString(flds(i1))
        Next
        'falseの場合、raporterによる事業所更新チェックが誤る原因となる
        サービス種類nn_ランク.Clear()

        ' Reset before the base load so a failed load does not keep the previous record's
        ' snapshot. Is保存時に新規追加確認必要 then compares against "" instead.
        m更新チェック用_事業所番号 = ""
        m更新チェック用_名称 = ""
        ' The snapshot and Is自社 are updated only on this success path; on failure Is自社 keeps
        ' whatever value it had before.
        If MyBase.LoadData_Ado(adoObj) Then
            ret = True
            m更新チェック用_事業所番号 = Me.事業所番号
            m更新チェック用_名称 = Me.名称

            '2010.07.08
            'Home事業所設定をここでも行う
            Is自社 = False
            Dim kObj As cデータ_登録_自社情報 = mCashManager.Get自社情報()
            Dim kaisyaBango As String = ""
            Dim jisyoBango As String = ""
            ' Walks every cached own office, including non-insurance ones. There is no early exit,
            ' but a match only ever sets True, so one matching entry is enough for the result to
            ' be True.
            For Each kigyosyo As KeyValuePair(Of String, cCashJigyosyo.cサービス種類別_事業所情報) _
                In mCashManager.mJisyaJoho.GetList_サービス提供分のみ自社事業所_保険外サービスを含む()
                jisyoBango = kigyosyo.Value.PK_事業所
                ' Entries with an empty PK_事業所 are skipped, so an object whose PK_サービス事業者 is also
                ' empty is never marked as Is自社 through such an entry.
                If Not "" = jisyoBango AndAlso Me.PK_サービス事業者 = jisyoBango Then
                    Is自社 = True
                End If
            Next
        End If
        ' True only when MyBase.LoadData_Ado returned True; the dictionary loads above never
        ' change ret.
        Return ret
    End Function

    ''' <summary>
    ''' Returns True and sets oMsgInf to "名称" when 事業所番号 or 名称 differs from the value captured at
    ''' the last successful load. Example: after loading, editing only 名称 returns True; leaving both
    ''' unchanged returns False and leaves oMsgInf untouched.
    ''' </summary>
    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        ' Or does not short-circuit, so both comparisons always run; a change in either field
        ' alone is enough. oMsgInf is set to "名称" even when only 事業所番号 changed.
        If m更新チェック用_事業所番号 <> Me.事業所番号 _
        Or m更新チェック用_名称 <> Me.名称 Then
            oMsgInf = "名称"
            Return True
        Else
            Return False
        End If
    End Function

    'Insert ofデータベース_事業所.vb
    'started データベース_事業所.vb
    'ended　データベース_事業所.vb

    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, _
                                   ByVal isNew As Boolean) As Boolean
        ' Only new rows get a generated key; for an existing row PK_サービス事業者 is left as loaded, and
        ' the function returns True either way.
        If isNew Then
            'new
            Dim otherNewMaxNo As Integer = 0

            ' Opens the rows whose key starts with the office number followed by an underscore,
            ' with single quotes doubled for the SQL literal. The loop below walks those rows on
            ' the same adoObj with EOF, GetString and MoveNext.
            adoObj.GetRs_SelectAll(SQL_TblName, String.Format("[PK_サービス事業者] Like '{0}_%'", Replace(事業所番号, "'", "''")), "")
            While Not adoObj.EOF

                Dim iPKn As String = adoObj.GetString("PK_サービス事業者")
                Dim curNo As Integer = 0
                ' Rows whose key has no underscore are skipped. Otherwise the suffix is the text
                ' after the last underscore, so "X_1_7" gives 7, converted with fc.ToInt.
                If Not 0 = InStr(iPKn, "_") Then
                    curNo = fc.ToInt(Mid(iPKn, InStrRev(iPKn, "_") + 1), False)

                    ' Keeps one more than the largest suffix seen, regardless of row order.
                    ' Example: existing keys 1234_0 and 1234_3 give 1 after the first row and 4
                    ' after the second, so the new key is 1234_4; with no matching rows it stays 0
                    ' and the key is 1234_0.
                    If curNo >= otherNewMaxNo Then otherNewMaxNo = (curNo + 1)
                End If

                adoObj.MoveNext()
            End While
            ' The key is built from the current 事業所番号. Because it is set here, it is the value
            ' that SaveData_Ado later passes as the foreign key to child rows.
            PK_サービス事業者 = (事業所番号 & "_" & CStr(otherNewMaxNo))
        End If
        Return True
    End Function



    ''' <summary>
    ''' Runs the base save first and then the dependent writes in a fixed order: satellites,
    ''' 通所介護_施設区分 history, the optional rewrite of results rows, and finally the office-information
    ''' cache refresh.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo _
                              , ByVal isNew As Boolean) As Boolean
        ' If the base save fails, no child rows are written and no cache is refreshed.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False

#Region "サブ情報"
        ' 201705 サテライト導入
        ' > 20472 事業所登録画面①　下部に「連携先登録」ボタン追加
        '------------------ここから----------------------初稿
        updateサテライト情報(adoObj, PK_サービス事業者)
        '-------------------ここまで----------------------初稿

        ' 202009
        update通所介護_施設区分履歴情報(adoObj, PK_サービス事業者)

        'ReadOnlyDB項目更新
        Dim bUpdate As Boolean = False
        ' The results-row rewrite runs only when _p居宅介護支援_体制加算_更新開始年月日 holds a date according to
        ' isNullDate. f_dbUpdate実績事象 is passed as a delegate to LockありのDB更新, and the results cache
        ' is refreshed afterwards.
        If Not isNullDate(_p居宅介護支援_体制加算_更新開始年月日) Then
            adoObj.LockありのDB更新(AddressOf f_dbUpdate実績事象)
            mCashManager.Update管理情報_実績事象(adoObj)
        End If

#End Region

        ' Runs on every successful save, whether or not the rewrite above ran, and after the
        ' child-record writes.
        mCashManager.Update管理情報_事業所情報(adoObj)
        Return True
    End Function
    '2013.04.08
    '退院日関連項目更新用
    Public Property _p居宅介護支援_体制加算_更新開始年月日 As Date
    ''' <summary>
    ''' For each results row selected from the set date onward, writes this office's care-plan
    ''' values into four 種類43_サービス計画 columns. It also appends old and new values to that row's
    ''' ログ更新情報 and updates the row, then returns True.
    ''' </summary>
    Private Function f_dbUpdate実績事象(ByVal adoObj As FCLib.cAdo) As Boolean
        ' Selects rows with 対象日 on or after the date formatted by fc.d日付関係.西暦YMD and whose 事象
        ' starts with "3". SelectUpdate yields each selected row as a cAdo that can be written
        ' back.
        For Each rs As cAdo In New SelectUpdate( _
            "T_実績管理_月単位_加減算情報" _
            , String.Format("[対象日] >= '{0}' And SubString([事象], 1, 1) = '3'" _
            , fc.d日付関係.西暦YMD(_p居宅介護支援_体制加算_更新開始年月日) _
            ), adoObj)
            Dim eConst As String
            Dim eConstProc As String
            Dim chuyama As Boolean
            Dim eConstSyuchuyama As String
            Dim eConstTokutei As String
            With rs
                ' All four values come from this object, not from the row, so every visited row
                ' receives the same values.
                eConst = 詳細_ｻｰﾋﾞｽ計画_特定事業所加算
                eConstProc = 詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ
                ' Example: 規模 "2" and 地域 "2" give True and "2.該当". 規模 "2" with 地域 "1" gives False
                ' and "1.非該当". Each field is parsed separately with fc.ToInt.
                chuyama = (fc.ToInt(詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模, False) = 2 AndAlso
                                        fc.ToInt(詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域, False) = 2)
                eConstSyuchuyama = IIf(chuyama, "2.該当", "1.非該当")
                eConstTokutei = 詳細_ｻｰﾋﾞｽ計画_特定事業所集中減算
                ' The log entry is built before the SetString calls below, so .GetString reads the
                ' values still stored in the row. In the reverse order, the new values would be
                ' logged as the old ones. Each entry records a column name, its old value and its
                ' new value.
                .SetString("ログ更新情報" _
                    , cデータ_基本.f_Appendログ更新情報( _
                        .GetString("ログ更新情報") _
                        , New List(Of String) From { _
                            cデータ_基本.f_Editログ情報_新旧フィールド値("種類43_サービス計画_特定事業所加算", .GetString("種類43_サービス計画_特定事業所加算"), eConst) _
                            , cデータ_基本.f_Editログ情報_新旧フィールド値("種類43_サービス計画_特定事業所加算Ⅳ", .GetString("種類43_サービス計画_特定事業所加算Ⅳ"), eConstProc) _
                            , cデータ_基本.f_Editログ情報_新旧フィールド値("種類43_サービス計画_中山間地域加算", .GetString("種類43_サービス計画_中山間地域加算"), eConstSyuchuyama) _
                            , cデータ_基本.f_Editログ情報_新旧フィールド値("種類43_サービス計画_集中減算", .GetString("種類43_サービス計画_集中減算"), eConstTokutei) _
                        }))
                ' These four column names match the names written into the log entries above.
                .SetString("種類43_サービス計画_特定事業所加算", eConst)
                .SetString("種類43_サービス計画_特定事業所加算Ⅳ", eConstProc)
                .SetString("種類43_サービス計画_中山間地域加算", eConstSyuchuyama)
                .SetString("種類43_サービス計画_集中減算", eConstTokutei)
                ' Writes each row as soon as it is changed, inside the loop.
                .Update()
            End With
        Next
        ' Returns True even when no row matched the filter.
        Return True
    End Function
    ''' <summary>
    ''' Copies both dictionaries back to the columns they were loaded from, using the same code
    ''' derivation, then sets isUpdate to True and returns True on every call.
    ''' </summary>
    Public Overrides Function SaveData_Extra(ByVal adoObj As FCLib.cAdo, _
                                                            ByRef isUpdate As Boolean) As Boolean
        Dim flds() As String

        Dim mMasterNo As String = "00"
        'サービス種類別データ取得とクリア
        flds = getサービス種類_DBフィールド名リスト()
        Dim i1 As Integer
        ' A code absent from the dictionary is still written, with whatever the dictionary's
        ' indexer returns for that key. The column list, not the dictionary contents, decides
        ' which columns are written.
        For i1 = 0 To flds.Length - 1
            mMasterNo = Mid(flds(i1), 3, 2)
            adoObj.SetBoolean(flds(i1), サービス種類nn_種類(mMasterNo))
        Next

        flds = getサービス種類別個別事業所名称_DBフィールド名リスト()
        For i1 = 0 To flds.Length - 1
            mMasterNo = Mid(flds(i1), 3, 2)
            adoObj.SetString(flds(i1), サービス種類nn_名称(mMasterNo))
        Next

        ' Set to True on every call, whether or not any dictionary value differs from what was
        ' loaded.
        isUpdate = True
        Return True
    End Function

    '更新系
    '-------------------------------------------------------------------------------


    '支所削除
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' Children are removed only after the base delete succeeds. Unlike save, the child lists
        ' are not the ones queued on the object; they are freshly queried by FK_事業所 or FK_サービス事業者
        ' equal to this key, with quotes doubled.
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False
        'MEMO_個別:連動更新:プログラマによるコード追加　DBデータ状態実装漏れのための追加
        deleteサテライト情報(adoObj, cデータ_基本.MakeリストOf基本データ(Of cデータ_サテライト情報)(cデータ_サテライト情報.TBL_NAME, String.Format("FK_事業所 = '{0}'", Replace(PK_サービス事業者, "'", "''")), "", ""))
        '連動更新 通所介護_施設区分履歴情報
        delete通所介護_施設区分履歴情報(adoObj, cデータ_基本.MakeリストOf基本データ(Of cデータ_登録_事業所_履歴管理)(cデータ_登録_事業所_履歴管理.TBL_NAME, String.Format("FK_サービス事業者 = '{0}'", Replace(PK_サービス事業者, "'", "''")), "", ""))

        ' Refreshes the office cache after the child deletions, as the last step of a successful
        ' delete.
        mCashManager.Update管理情報_事業所情報(adoObj)
        Return True
    End Function


    ' 201705 サテライト導入
    ' > 20472 事業所登録画面①　下部に「連携先登録」ボタン追加
    '------------------ここから----------------------
    ' updateサテライト情報
    Private Sub updateサテライト情報(adoObj As FCLib.cAdo, FK_事業所 As String)

        '削除対象はDeleteする
        deleteサテライト情報(adoObj, Me.deleteListサテライト情報)
        ' Deletions run before inserts and updates, and after the loop the satellite cache is
        ' refreshed with Update管理情報_サテライト情報.
        For Each sat As cデータ_サテライト情報 In Me.updateListサテライト情報

            ' An empty 更新キー marks a record never saved. It gets a new GUID key and a PK_サテライト from
            ' getMaxNoPK before the row lookup, so the lookup below then finds nothing and
            ' appends.
            If String.IsNullOrEmpty(sat.更新キー) Then
                'insert
                sat.更新キー = Guid.NewGuid().ToString()
                sat.PK_サテライト = sat.getMaxNoPK(adoObj)
            End If

            ' Looks up the row by 更新キー, doubling single quotes for the SQL literal.
            adoObj.GetRs_Update(cデータ_サテライト情報.TBL_NAME, String.Format("更新キー = '{0}'", Replace(sat.更新キー, "'", "''")))

            ' When no row has this key a new one is appended, so a record carrying a key that is
            ' not in the table is inserted with that key.
            If adoObj.EOF Then
                adoObj.Append()
            End If

            ' The foreign key is reassigned on every pass, so each record is tied to the key
            ' passed in, including a key just generated by SaveData_Lock直後.
            sat.FK_事業所 = FK_事業所

            ' Passes the public fields of the record's runtime type to Save_1レコード for the current
            ' row, whether it was found or just appended.
            adoObj.Save_1レコード(sat, sat.GetType.GetFields)
        Next
        ' 202009 マスタへの反映漏れ修正 共通関数内へ
        mCashManager.Update管理情報_サテライト情報(adoObj, True)
    End Sub

    'deleteサテライト情報
    Private Sub deleteサテライト情報(adoObj As FCLib.cAdo, iDeleteList As List(Of cデータ_サテライト情報))

        ' Records with no 更新キー were never stored, so they are skipped. Records whose row is no
        ' longer in the table are skipped too; the deletion itself is done by each record's own
        ' DeleteData_Ado.
        For Each sat As cデータ_サテライト情報 In iDeleteList

            ' Only records with a key can match a stored row, so this check avoids an empty
            ' lookup.
            If Not String.IsNullOrEmpty(sat.更新キー) Then
                adoObj.GetRs_Update(cデータ_サテライト情報.TBL_NAME, String.Format("更新キー = '{0}'", Replace(sat.更新キー, "'", "''")))

                ' Calls DeleteData_Ado only when the lookup found a row, so removing an
                ' already-deleted record does nothing.
                If Not adoObj.EOF Then
                    sat.DeleteData_Ado(adoObj)
                End If
            End If
        Next
    End Sub
    '-------------------ここまで----------------------

    ' 202009
    Private Sub update通所介護_施設区分履歴情報(adoObj As FCLib.cAdo, FK_事業所 As String)
        '削除対象はDeleteする
        delete通所介護_施設区分履歴情報(adoObj, Me.deleteList通所介護_施設区分履歴情報)
        ' Deletions run first. Unlike satellites, records not flagged with 編集用_更新フラグ are skipped
        ' entirely, and no PK value is generated for new ones; only 更新キー is assigned.
        For Each obj As cデータ_登録_事業所_履歴管理 In Me.updateList通所介護_施設区分履歴情報

            ' Unflagged records are not written, so their key, foreign key and log stay as they
            ' were.
            If obj.編集用_更新フラグ = False Then
                Continue For
            End If

            ' A new record gets a GUID key, so the row lookup below finds nothing and a row is
            ' appended.
            If String.IsNullOrEmpty(obj.更新キー) Then
                'insert
                obj.更新キー = Guid.NewGuid().ToString()
            End If

            ' Opens the history row by 更新キー, with quotes doubled, so that the old 項目内容 can be read
            ' before it is overwritten.
            adoObj.GetRs_Update(cデータ_登録_事業所_履歴管理.TBL_NAME, String.Format("更新キー = '{0}'", Replace(obj.更新キー, "'", "''")))

            ' Appends when the key is not found, as in the satellite path.
            If adoObj.EOF Then
                adoObj.Append()
            End If

            obj.FK_サービス事業者 = FK_事業所
            ' Reads 項目内容 from the opened row before Save_1レコード overwrites it, and logs it against
            ' the record's new 項目内容.
            obj.ログ更新情報 = cデータ_基本.f_Appendログ更新情報(obj.ログ更新情報 _
                , New List(Of String) From { _
                cデータ_基本.f_Editログ情報_新旧フィールド値("項目内容", adoObj.GetString("項目内容"), obj.項目内容) _
                        })
            ' Saves the record's public fields, including the foreign key and log set just above,
            ' to the current row.
            adoObj.Save_1レコード(obj, obj.GetType.GetFields)
        Next
    End Sub
    '202009 
    Private Sub delete通所介護_施設区分履歴情報(adoObj As FCLib.cAdo, iDeleteList As List(Of cデータ_登録_事業所_履歴管理))
        ' Same pattern as deleteサテライト情報: records without a 更新キー, or whose row is no longer found,
        ' are skipped, and each match is removed by the record's own DeleteData_Ado.
        For Each obj As cデータ_登録_事業所_履歴管理 In iDeleteList
            If Not String.IsNullOrEmpty(obj.更新キー) Then
                adoObj.GetRs_Update(cデータ_登録_事業所_履歴管理.TBL_NAME, String.Format("更新キー = '{0}'", Replace(obj.更新キー, "'", "''")))
                ' Calls DeleteData_Ado only when the lookup found a row.
                If Not adoObj.EOF Then
                    obj.DeleteData_Ado(adoObj)
                End If
            End If
        Next
    End Sub
    ' 202207
    ' 訪問看護連携サービス種別追加-d-bdc
    '訪問看護超強化型に関する項目 ここから
    Public 詳細_訪問看護_医療_都道府県番号 As String
    ''' <summary>
    ''' Like the field above it, these fields sit after the methods and inside the #Region but are
    ''' ordinary instance fields; no method in this class reads or writes them.
    ''' </summary>
    Public 詳細_訪問看護_医療_ステーションコード As String
    Public 詳細_訪問看護_医療_事業者名 As String
    Public 詳細_訪問看護_医療_管理者氏名 As String
    Public 詳細_訪問看護_医療_特別地域 As String
    Public 詳細_訪問看護_医療_緊急時訪問看護加算 As String
    Public 詳細_訪問看護_医療_24時間_対応連絡_体制加算 As String
    Public 詳細_訪問看護_医療_特別管理加算 As String
    Public 詳細_訪問看護_医療_機能強化型_区分 As String
    Public 詳細_訪問看護_医療_精神科重症患者早期集中支援管理連携加算 As String
    '訪問看護超強化型に関する項目 ここまで

#End Region
End Class
