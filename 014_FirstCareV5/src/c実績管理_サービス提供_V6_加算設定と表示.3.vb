' Builds the add-on and reduction settings screen: the constructor fills a table of column
' definitions grouped by service, creates the settings form and registers it with Run, colors and
' hides controls by menu and licence, then gathers the form's nine column controls into arrays and
' shows the headings for group 0. The table is a jagged array: each inner array is one group, and
' each entry carries a leading service number, a short name, a heading text, a display type, the
' name of a property on c月間DB_データ, an option list and two trailing values. Between form setup and
' the heading arrays, every entry is checked by reading its named property from a c月間DB_データ
' instance through reflection, so a mistyped name stops construction. Option Strict Off lets the
' Object returned by that reflective read go into a String without an explicit cast.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports FCLib.ClsCommon.LogicClass


Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス
    '************************************************************************************************
    '   加算設定　メイン処理
    '
    '   機能
    '       任意のサービス種類の実績のあるクライアントの
    '       任意のサービス年月全体を一覧表示する
    '

    Public Sub New()
        ' Used only in the reflection pass below, where one instance is reused for every entry and
        ' only its 対象_サービス種類 changes between reads.
        Dim dbAccess As c月間DB_データ


        '退院(所)日に関するメッセージ
        mConstリハビリ起算日_名 = "退院(所)日又は認定日"
        ' Both message fields are set first in the constructor, before the form exists, so they
        ' already hold these texts when any later step reads them.
        mConst起算日_メッセージ = "「介護保険サービス名称」をダブルクリックして、退院(所)日又は認定日を確認してください。"

        ' The start column is zeroed here and again as the last step of the constructor, so after
        ' construction it is 0 whatever the steps in between do.
        mカラム開始Index = 0

        ' Starts as an empty list rather than Nothing, so code that walks the users before any are
        ' loaded sees zero items instead of a null reference.
        Me.m全利用者_一覧リスト = New List(Of c一覧表示_データクラス)

        ' Each inner array below is one service group, in the order 11, 12, 13, 14, 72, 15, 16,
        ' 31, 71, 73, 77, 76, 78, thirteen in all, so the group at index 0 is the 11 group.
        ' Options use an "n.label" form and the numbers need not be consecutive: 機能訓練 in the 15
        ' and 78 groups goes 1, 3, 4, 5 with no 2. Entries whose leading number is 0 (運動器,
        ' ｸﾞﾙｰﾌﾟ活動, 複数ｻｰﾋﾞｽ) get their service type from the fallback in the loop further down. A
        ' heading containing vbCrLf splits over two lines, and an empty heading is left to the
        ' display code.
        With Me

            '加減算 列定義
            .m加減算_項目List = New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目()() {
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(11, "居住減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算M_同一建物居住減算", New String() {"1.なし", "2.減算１", "3.減算２"}, 61, "A1"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(11, "２人訪問", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_11_二人訪問", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(11, "緊急訪問", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_11_緊急時訪問加算", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(11, "機能向上", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.生活機能向上連携加算区分,
                        "対象_11_生活機能向上連携加算", New String() {"1.なし", "2.Ⅱ（該当）", "3.Ⅰ"}, 61, "A1")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(12, "居住減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算M_同一建物居住減算", New String() {"1.なし", "2.減算１", "3.減算２"}, 62, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(12, "部分浴", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_12入浴_部分浴", New String() {"1.なし", "2.あり"}, 62, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(12, "介護職員", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_12入浴_介護職員のみ", New String() {"1.なし", "2.あり"}, 62, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(13, "資格者区分", "資格者" & vbCrLf & "区分", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_13看護_資格者区分", New String() {"1.なし", "2.准看"}, 63, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(13, "居住減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算M_同一建物居住減算", New String() {"1.なし", "2.減算１", "3.減算２"}, 63, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(13, "複数名訪問", "複数名" & vbCrLf & "訪問", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_13看護_複数名訪問", New String() {"1.なし", "2.複１１", "3.複１２", "4.複２１", "5.複２２"}, 63, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(14, "居住減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算M_同一建物居住減算", New String() {"1.なし", "2.減算１", "3.減算２"}, 64, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(14, "短期集中", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_14訪リハ_短期集中", New String() {"1.なし", "2.あり"}, 64, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(72, "送迎減算", "送迎減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算_通所_送迎減算", New String() {"1.なし", "2.迎えのみ", "3.送りのみ", "4.送迎"}, 74, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(72, "同一建物減算", "同一建物" & vbCrLf & "減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_XX_同一建物居住減算", New String() {"1.なし", "2.減算"}, 74, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(72, "入浴介助", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_入浴", New String() {"1.なし", "2.あり"}, 74, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(72, "機能訓練", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_15_機能訓練", New String() {"1.なし", "2.あり"}, 74, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(72, "栄養改善", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_栄養改善サービス", New String() {"1.なし", "2.あり"}, 74, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(72, "口腔機能", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_口腔機能向上", New String() {"1.なし", "2.あり"}, 74, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "送迎減算", "送迎減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算_通所_送迎減算", New String() {"1.なし", "2.迎えのみ", "3.送りのみ", "4.送迎"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "同一建物減算", "同一建物" & vbCrLf & "減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_XX_同一建物居住減算", New String() {"1.なし", "2.減算"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "入浴介助", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_入浴", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "機能訓練", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_15_機能訓練", New String() {"1.なし", "3.加算Ⅰ", "4.加算Ⅱ", "5.加算Ⅰ・Ⅱ"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "栄養改善", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_栄養改善サービス", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "口腔機能", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_口腔機能向上", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "運動器", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_6X_運動器機能", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "ｸﾞﾙｰﾌﾟ活動", "ｸﾞﾙｰﾌﾟ" & vbCrLf & "活動", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_65_生活機能向上グループ活動加算", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "複数ｻｰﾋﾞｽ", "複数" & vbCrLf & "ｻｰﾋﾞｽ", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_6X_選択的サービス複数実施加算", New String() {"1.なし", "2.運動・栄養", "3.運動・口腔", "4.栄養・口腔", "5.全３加算"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "認知症加算", "認知症" & vbCrLf & "加算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_15_認知症加算", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(15, "中重度ケア体制加算", "中重度ｹｱ", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_15_中重度者ケア体制加算", New String() {"1.なし", "2.あり"}, 0, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(16, "送迎減算", "送迎減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算_通所_送迎減算", New String() {"1.なし", "2.迎えのみ", "3.送りのみ", "4.送迎"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(16, "同一建物減算", "同一建物" & vbCrLf & "減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_XX_同一建物居住減算", New String() {"1.なし", "2.減算"}, 66, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(16, "入浴介助", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_入浴", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(16, "短期集中", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_16_短期集中リハ", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(16, "栄養改善", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_栄養改善サービス", New String() {"1.なし", "2.あり"}, 66, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(16, "口腔機能", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_口腔機能向上", New String() {"1.なし", "2.あり"}, 66, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "運動器", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_6X_運動器機能", New String() {"1.なし", "2.あり"}, 66, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "複数ｻｰﾋﾞｽ", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_6X_選択的サービス複数実施加算", New String() {"1.なし", "2.運動・栄養", "3.運動・口腔", "4.栄養・口腔", "5.全３加算"}, 66, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(16, "中重度者ケア体制加算", "中重度ｹｱ", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_16_中重度者ケア体制加算", New String() {"1.なし", "2.あり"}, 0, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(31, "居住減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_同一建物居住減算", New String() {"1.なし", "2.（二）", "3.（三）"}, 34, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(71, "居住減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算M_同一建物居住減算", New String() {"1.なし", "2.減算１", "3.減算２"}, 0, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(73, "居住減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_XX_同一建物居住減算", New String() {"1.なし", "2.減算"}, 75, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(73, "過少減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_73小規模_過少サービス減算", New String() {"1.なし", "2.減算"}, 75, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(73, "認知症", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_7X_小規模多機能_認知症加算", New String() {"1.なし", "2.Ⅰ", "3.Ⅱ"}, 0, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(77, "過少減算", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算M_73小規模_過少サービス減算", New String() {"1.なし", "2.減算"}, 75, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(77, "認知症", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_7X_小規模多機能_認知症加算", New String() {"1.なし", "2.Ⅰ", "3.Ⅱ"}, 0, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(76, "看護ｻｰﾋﾞｽ", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算_76_看護サービス区分", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(76, "資格者区分", "資格者" & vbCrLf & "区分", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.コンボ選択,
                        "対象_加減算_76_看護_資格者区分", New String() {"1.なし", "2.准看"}, 0, "")
                },
                New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() {
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "送迎減算", "送迎減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_加減算_通所_送迎減算", New String() {"1.なし", "2.迎えのみ", "3.送りのみ", "4.送迎"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "同一建物減算", "同一建物" & vbCrLf & "減算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_XX_同一建物居住減算", New String() {"1.なし", "2.減算"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "入浴介助", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_入浴", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "機能訓練", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_78_機能訓練", New String() {"1.なし", "3.加算Ⅰ", "4.加算Ⅱ", "5.加算Ⅰ・Ⅱ"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "栄養改善", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_栄養改善サービス", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "口腔機能", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_通所_口腔機能向上", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "運動器", "", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_6X_運動器機能", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "ｸﾞﾙｰﾌﾟ活動", "ｸﾞﾙｰﾌﾟ" & vbCrLf & "活動", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_65_生活機能向上グループ活動加算", New String() {"1.なし", "2.あり"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(0, "複数ｻｰﾋﾞｽ", "複数" & vbCrLf & "ｻｰﾋﾞｽ", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_6X_選択的サービス複数実施加算", New String() {"1.なし", "2.運動・栄養", "3.運動・口腔", "4.栄養・口腔", "5.全３加算"}, 65, "A5"),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "認知症加算", "認知症" & vbCrLf & "加算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_78_認知症加算", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "中重度ケア体制加算", "中重度ｹｱ", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_78_中重度者ケア体制加算", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "個別送迎体制強化加算", "個別送迎" & vbCrLf & "加算", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_78_個別送迎体制強化加算", New String() {"1.なし", "2.あり"}, 0, ""),
                    New c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目(78, "入浴介助体制強化加算", "入浴介助" & vbCrLf & "体制強化", c実績管理_サービス提供_V6_加算設定と表示.en加減算_項目タイプ.テキストのみ,
                        "対象_78_入浴介助体制強化加算", New String() {"1.なし", "2.あり"}, 0, "")
                }
            }

            クライアントForm = New f実績管理_サービス提供_V6_加減算設定
            ' The new form is stored in Run and flagged as loaded before any of its controls are
            ' touched below.
            Run.クライアントForm = クライアントForm
            ' The flag is set right after the form is assigned, before the color and visibility
            ' settings below run.
            Run.クライアントFormLoadCompeted = True


            ' The cast cannot fail here because クライアントForm was created as this exact type two
            ' statements earlier.
            With CType(クライアントForm, f実績管理_サービス提供_V6_加減算設定)

                'メニューによる背景色のコントロール
                .lbl総合事業の注意書き.Visible = Not FCLib.fc.Is小規模多機能版_認証済み

                ' On the daily-work tab the page button is hidden; on any other major tab it keeps
                ' the visibility the form gave it.
                If Run.MajorNo = en.タブボタン_番号.日常業務 Then
                    ' Only hidden, never shown again, so this constructor leaves the button as the
                    ' form designer set it except on the daily-work tab.
                    .My提供_加減算設定V5_PageButton1.Visible = False

                End If

                '当月の項目と、次月の項目に背景色を付加
                .lbl対象日.BackColor = Run.Get背景色と枠色(Run.MajorNo)

                '全体に関わるラベルについての背景色はテーマ色を使用する
                .lbl表示件数.BackColor = Run.Get背景色と枠色(Run.MajorNo)
                ' Every themed control in this block gets its color from the same Run.Get背景色と枠色
                ' call with Run.MajorNo, so all of them match the current major tab.
                .lbl画面別_対象XX件数.BackColor = Run.Get背景色と枠色(Run.MajorNo)

                ' The panel and the totals base follow the same theme color as the labels above,
                ' so a change to the theme logic recolors them together.
                .Panel2.BackColor = Run.Get背景色と枠色(Run.MajorNo)
                ' Last of the themed controls; any control added to the theme group should get the
                ' same call here.
                .zBase合計.BackColor = Run.Get背景色と枠色(Run.MajorNo)

            End With
            '--------------------------------------------------------------------------------------------
            dbAccess = New c月間DB_データ


            '--------------------------------------------------------------------------------------------
            For Each 項目 In .m加減算_項目List
                ' Walks every entry of every group, including groups that share a property name,
                ' such as the several entries pointing at 対象_加減算M_同一建物居住減算, which are each read
                ' again.
                For Each c In 項目
                    ' 対象_サービス種類 is set before each read, so each property is read under the
                    ' service type of its own entry rather than the previous one.
                    dbAccess.対象_サービス種類 = c.サービス種類_居宅

                    ' A zero leading service number means the entry has none of its own; for
                    ' example the 運動器 entry in the 15 group has 0 there, so its type comes from
                    ' サービス種類_予防 instead.
                    If 0 = c.サービス種類_居宅 Then
                        ' If サービス種類_予防 is also 0 for an entry, the read still happens with type 0;
                        ' nothing here skips such an entry.
                        dbAccess.対象_サービス種類 = c.サービス種類_予防
                    End If

                    ' GetProperty looks up a public instance property by exact, case-sensitive
                    ' name and returns Nothing if none matches; the next line then throws a
                    ' NullReferenceException, so every スケジュール_プロパティ名 in the table must match a
                    ' property of c月間DB_データ or construction fails.
                    Dim p As Reflection.PropertyInfo = dbAccess.GetType.GetProperty(c.スケジュール_プロパティ名)

                    ' GetValue returns Object; with Option Strict Off it is converted to String
                    ' implicitly, so a Nothing result stays Nothing and a value with no String
                    ' conversion throws InvalidCastException here.
                    Dim v As String = p.GetValue(dbAccess, Nothing)

                Next
            Next

            ' A second With on the same form, entered only after the reflection pass has gone
            ' through every entry without throwing.
            With CType(クライアントForm, f実績管理_サービス提供_V6_加減算設定)
                ' Index i in the heading, count and bulk-button arrays is the same screen column,
                ' so these three arrays must keep the same order and length.
                m見出しLabel = New Label() {.lbl加減算1, .lbl加減算2, .lbl加減算3, .lbl加減算4, .lbl加減算5,
                                            .lbl加減算6, .lbl加減算7, .lbl加減算8, .lbl加減算9}
                ' The column count comes from the heading array, so it is 9. The 16 group fills
                ' those nine slots exactly, while the 15 group holds 11 entries and the 78 group
                ' 13.
                m列数 = m見出しLabel.Length
                ' Count label i sits under heading i; a label added to one array needs a matching
                ' one in the other two.
                m列件数Label = New Label() {.lbl計1, .lbl計2, .lbl計3, .lbl計4, .lbl計5, .lbl計6, .lbl計7, .lbl計8, .lbl計9}
                ' Bulk-setting button i belongs to column i, in step with the heading and count
                ' arrays above.
                m一括Button = New Button() {.btn一括設定1, .btn一括設定2, .btn一括設定3, .btn一括設定4, .btn一括設定5,
                                        .btn一括設定6, .btn一括設定7, .btn一括設定8, .btn一括設定9}
                ' Called only after the three arrays and m列数 are assigned; called earlier, it
                ' would find them still Nothing and zero.
                Me.s_show見出し_サービス種類別(0)

                ' The licence check here goes through fc_, while the note label above uses
                ' FCLib.fc.
                If (fc_.Is複合型サービス版_認証済み) Then
                    ' With this licence both the 居宅 and 予防 buttons are hidden; without it they
                    ' keep the visibility the form designer set.
                    .MyBtn居宅.Visible = False
                    ' Hidden together with 居宅, so neither of the two buttons is left visible on
                    ' its own.
                    .MyBtn予防.Visible = False

                End If


            End With

            ' Final reset of the start column, so construction always ends with it at 0 even if
            ' the heading call changed it.
            mカラム開始Index = 0


        End With
    End Sub

End Class
