' Seeds the database with sample provider records, own-company settings and new user records for
' the user-addition dialog. The composite-service routine fills and saves the own-company record
' and a provider record, refreshes the shared caches, and writes the office number into the
' management table. The "other provider" routine adds a provider keyed by a time-based number. The
' home-care routine reads the company's code-43 provider key, which the composite routine writes,
' and fills per-service defaults in memory. The user routine takes the next registration counter
' from the management table and appends the user record.
Option Strict Off
Option Explicit On

Imports FCLib


Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    '新規追加した利用者のPK(外部フォームへの受け渡し用)
    ''対象年月1日

    ' 複合型サービス用の事業所情報登録
    Private Sub s_create事業所情報_複合型サービス(ByVal adoObj As cAdo)
        ' Starts with a default office number and key that are used only if no own-company row
        ' already names a code-77 provider.
        Dim PK事業所 As String
        Dim 事業所番号 As String
        Dim 事業所番号枝番0 As Integer
        事業所番号枝番0 = 77
        事業所番号 = 事業所番号枝番0 & "14012345"
        PK事業所 = 事業所番号 & "_0"

        Dim data_登録_自社 As New cデータ_登録_自社情報
        ' Every own-company row is loaded into the same object. The defaults are replaced only
        ' when a row holds a non-empty code-77 key, and the last such row wins.
        For Each ado As cAdo In New SelectAll("M_登録情報_自社", "", "", adoObj)
            ado.Load_1レコード(data_登録_自社, Nothing)
            If "" <> data_登録_自社.自己_PK_事業所_77 Then
                事業所番号 = data_登録_自社.自己_事業所番号_77
                PK事業所 = data_登録_自社.自己_PK_事業所_77
            End If
        Next ado

        ' This key stays empty when no row set it. The doubled single quotes keep the value a
        ' valid SQL string literal.
        Dim PK自社 As String = data_登録_自社.自己_PK_事業所_77
        Dim data_登録_th As New cデータ_登録_事業所
        For Each ado As cAdo In New SelectAll("M_登録情報_サービス事業者", String.Format("[PK_サービス事業者] = '{0}'", Replace(PK自社, "'", "''")))
            ado.Load_1レコード(data_登録_th, Nothing)
        Next

        ' These service-kind flags are set before the existence check, so they are applied whether
        ' the provider was found or not. Index 事業所番号枝番0 is 77.
        data_登録_th.サービス種類nn_種類(43) = True 'サービス種類まとめ
        data_登録_th.サービス種類nn_種類(46) = True 'サービス種類まとめ
        data_登録_th.サービス種類nn_種類(99) = True 'サービス種類まとめ
        data_登録_th.サービス種類nn_種類(事業所番号枝番0) = True 'サービス種類まとめ
        ' An empty 更新キー means no provider row matched. Only then are the defaults filled in, and
        ' codes 77, 43 and 99 of the own-company record are pointed at the same number and key.
        If "" = data_登録_th.更新キー Then
            data_登録_自社.自己_事業所番号_77 = 事業所番号
            data_登録_自社.自己_PK_事業所_77 = PK事業所
            data_登録_自社.自己_事業所番号_43 = 事業所番号
            data_登録_自社.自己_PK_事業所_43 = PK事業所
            data_登録_自社.自己_事業所番号_99 = 事業所番号
            data_登録_自社.自己_PK_事業所_99 = PK事業所
            With data_登録_th
                .PK_サービス事業者 = PK事業所
                .有効フラグ = True
                .事業所番号 = 事業所番号
                .名称 = "ビー複合型ハウス"
                .名称_ﾌﾘｶﾞﾅ = "ﾋﾞｰﾌｸｺﾞｳｶﾞﾀﾊｳｽ"
                .地域区分 = "7.３級地"
                .事業区分 = "5.地域密着型"
                .詳細_ｻｰﾋﾞｽ計画_特別地域 = cVal._1なし()
                .詳細_ｻｰﾋﾞｽ計画_特定事業所加算 = cVal._1なし()
                .詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ = cVal._1なし()
                .詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域 = cVal._1非該当()
                .詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模 = cVal._1非該当()
                .詳細_複合型サービス_職員欠員 = cVal._1なし()
                .詳細_複合型サービス_サービス提供体制強化加算 = cVal._1なし()
                .詳細_複合型サービス_ターミナルケア体制 = cVal._2あり()
                .詳細_複合型サービス_介護職員処遇改善加算 = cVal._2加算Ⅱ()
                .詳細_複合型サービス_市町村独自加算 = cVal._1市町村独自加算なし()
                .詳細_複合型サービス_緊急時訪問看護加算 = cVal._2あり()
                .詳細_複合型サービス_特別管理体制 = cVal._2対応可()
                ' The start date is the first of the month of m対象年月1日, passed through 翌月または前月 with
                ' an offset of -6.
                .詳細_複合型サービス_事業開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.月初(m対象年月1日), -6)
            End With
        End If

        ' An own-company record without 更新キー is new and is appended with a fresh GUID. Otherwise
        ' it is written back through an update cursor.
        If "" = data_登録_自社.更新キー Then
            For Each ado As cAdo In New SelectAppend("M_登録情報_自社", adoObj)
                data_登録_自社.更新キー = System.Guid.NewGuid.ToString
                ado.Append()
                ado.Save_1レコード(data_登録_自社, Nothing)
            Next ado
        Else
            For Each ado As cAdo In New SelectUpdate("M_登録情報_自社", "", adoObj)
                ado.Save_1レコード(data_登録_自社, Nothing)
            Next ado
        End If

        ' Puts the record into the shared cache so code that reads mCashManager sees the values
        ' just saved.
        mCashManager.mJisyaJoho = data_登録_自社

        ' A found provider is not written back. Only a new one is appended, with a GUID key given
        ' just before saving.
        If "" = data_登録_th.更新キー Then
            For Each ado As cAdo In New SelectAppend("M_登録情報_サービス事業者", adoObj)
                data_登録_th.更新キー = System.Guid.NewGuid.ToString
                ado.Append()
                ado.Save_1レコード(data_登録_th, Nothing)
                Dim has新ルール新規レコードがあれば As Boolean = False
                ' SaveData_Extra reports through its ByRef flag whether it added new-rule data.
                ' When it did, the row is updated again to keep those extra columns.
                data_登録_th.SaveData_Extra(ado, has新ルール新規レコードがあれば)
                If has新ルール新規レコードがあれば Then
                    ado.Update()
                End If
            Next ado
        End If
        ' A new cache object is built for each provider row, so after the loop m居宅支援事業所情報 holds
        ' the last row read. With an empty table it keeps its earlier value.
        For Each ado As cAdo In New SelectAll("M_登録情報_サービス事業者", "", "", adoObj)
            m居宅支援事業所情報 = New cCashJigyosyo
            m居宅支援事業所情報.LoadData_Ado(ado, ado.GetColumnList("M_登録情報_サービス事業者"))
        Next

        ' Clears the stored trial installation date.
        PropDB.FC_体験版用インストール日時 = Nothing
        Dim key As String = "YOUR-VER6-AUTH-NUMBER"
        ' Every management row that the update cursor visits gets the office number chosen above,
        ' plus the auth number and expiry date.
        For Each ado2 As cAdo In New SelectUpdate("K_管理情報", "", adoObj)
            ado2.SetString("事業所番号", 事業所番号)
            ado2.SetString("Ver6認証番号", key)  'NOTE:法人違いの場合の不正コピー対策
            ado2.SetDate("認証期限日付", New Date(635471136000000000)) 'NOTE:法人違いの場合の不正コピー対策
            ado2.Update()
        Next ado2
    End Sub

    ' 複合型サービス用の事業所情報登録
    Private Sub s_create事業所情報_複合型サービス_他事業所分(ByVal adoObj As cAdo)
        Dim 事業所番号 As String
        Dim PK事業所 As String
        Dim 事業所番号枝番88 As String
        事業所番号枝番88 = "88" & Mid(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(fc.d日付関係.当日()), 7)
        PK事業所 = 事業所番号枝番88 & "_0"
        事業所番号 = 事業所番号枝番88

        Dim data_登録_th As New cデータ_登録_事業所
        ' Looks for an existing provider with this time-based key. A record is created only when
        ' none is found.
        For Each ado As cAdo In New SelectAll("M_登録情報_サービス事業者", String.Format("[PK_サービス事業者] = '{0}'", Replace(PK事業所, "'", "''")))
            ado.Load_1レコード(data_登録_th, Nothing)
        Next
        ' The flags for 43, 14, 17 and 31 are set in memory before the existence check.
        data_登録_th.サービス種類nn_種類(43) = True 'サービス種類まとめ
        data_登録_th.サービス種類nn_種類(14) = True 'サービス種類まとめ
        data_登録_th.サービス種類nn_種類(17) = True 'サービス種類まとめ
        data_登録_th.サービス種類nn_種類(31) = True 'サービス種類まとめ
        ' Defaults are written only for a new record. An existing provider with the same key is
        ' left as stored.
        If "" = data_登録_th.更新キー Then
            With data_登録_th
                .PK_サービス事業者 = PK事業所
                .有効フラグ = True
                .事業所番号 = 事業所番号
                .名称 = "他事業所センター"
                .名称_ﾌﾘｶﾞﾅ = "ﾀｼﾞｷﾞｮｳｼｮｾﾝﾀｰ"
                .地域区分 = "7.３級地"
                .事業区分 = "1.指定"
                .詳細_ｻｰﾋﾞｽ計画_特別地域 = cVal._1なし()
                .詳細_ｻｰﾋﾞｽ計画_特定事業所加算 = cVal._1なし()
                .詳細_ｻｰﾋﾞｽ計画_特定事業所加算Ⅳ = cVal._1なし()
                .詳細_ｻｰﾋﾞｽ計画_中山間地域加算_地域 = cVal._1非該当()
                .詳細_ｻｰﾋﾞｽ計画_中山間地域加算_規模 = cVal._1非該当()
                .詳細_H15_訪問リハ_施設区分 = "1.病院又は診療所"
                .詳細_訪問リハ_サービス提供体制強化加算 = cVal._2あり()
                .詳細_福祉用具_特別地域 = cVal._1なし()
                .詳細_福祉用具_中山間地域加算_地域 = cVal._1非該当()
                .詳細_福祉用具_中山間地域加算_規模 = cVal._1非該当()
            End With
            ' In this routine the GUID is assigned and SaveData_Extra runs before Save_1レコード. The
            ' flag that SaveData_Extra returns is not checked afterwards.
            For Each ado As cAdo In New SelectAppend("M_登録情報_サービス事業者", adoObj)
                ado.Append()
                With data_登録_th
                    .更新キー = System.Guid.NewGuid.ToString
                    Dim has新ルール新規レコードがあれば As Boolean = False
                    .SaveData_Extra(ado, has新ルール新規レコードがあれば)
                    ado.Save_1レコード(data_登録_th, Nothing)
                End With
            Next
        End If
    End Sub

    ''' <summary>
    ''' Passing Nothing for the service list selects a default set of service kinds. Otherwise the
    ''' array is indexed from 11 to 99, so its upper bound must be at least 99.
    ''' </summary>
    Private Sub s_create事業所情報_居宅版(ByVal adoObj As cAdo, ByVal iサービス種類List_Nothingなら全サービス種類() As Boolean)
        Dim data_登録_th As cデータ_登録_事業所
        Dim data_登録_自社 As New cデータ_登録_自社情報
        For Each ado As cAdo In New SelectAll("M_登録情報_自社", "", "", adoObj)
            ado.Load_1レコード(data_登録_自社, Nothing)
        Next ado
        ' Reads the code-43 provider key from the own-company record, which the composite-service
        ' routine sets and saves.
        Dim PK事業所 As String = data_登録_自社.自己_PK_事業所_43

        data_登録_th = New cデータ_登録_事業所()
        ' Only the first provider row matched by the FK query is used, because of the Exit For
        ' below. If no row matches, the object keeps its constructor defaults.
        For Each ado As cAdo In New SelectAll("M_登録情報_サービス事業者", _
                                                mV4_Ado.SQL_検索_FK_事業所(PK事業所), _
                                                "")
            ado.Load_1レコード(data_登録_th, Nothing)
            For Each strFieldName As String In m事業所情報_サービス種類_項目名List
                ' The two characters at positions 3 and 4 of each column name give the
                ' service-kind index. For example, a name whose third and fourth characters are
                ' "15" copies that column's Boolean into flag 15.
                data_登録_th.サービス種類nn_種類(FCLib.fc.ToInt(Mid(strFieldName, 3, 2))) = ado.GetBoolean(strFieldName)
            Next
            Exit For
        Next ado

        Dim 事業所番号1 As String = Mid(FCLib.fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(FCLib.fc.d日付関係.当日()), 7)

        'iサービス種類List()がNothingなら、全種類にtrue設定
        If iサービス種類List_Nothingなら全サービス種類 Is Nothing Then
            ' ReDim to 99 creates indices 0 to 99, all False. Only the kinds listed below become
            ' True.
            ReDim iサービス種類List_Nothingなら全サービス種類(99)

            iサービス種類List_Nothingなら全サービス種類(11) = True '訪問介護
            iサービス種類List_Nothingなら全サービス種類(12) = True '訪問入浴
            iサービス種類List_Nothingなら全サービス種類(13) = True '訪問看護
            iサービス種類List_Nothingなら全サービス種類(14) = True '訪問リハ
            iサービス種類List_Nothingなら全サービス種類(15) = True '通所介護
            iサービス種類List_Nothingなら全サービス種類(16) = True '通所リハ
            iサービス種類List_Nothingなら全サービス種類(17) = True '福祉用具
            iサービス種類List_Nothingなら全サービス種類(31) = True
            iサービス種類List_Nothingなら全サービス種類(72) = True '通所地域密着
            ' Kind 76 is not forced on. It keeps whatever the loaded provider row held, so it is
            ' added only if already enabled.
            iサービス種類List_Nothingなら全サービス種類(76) = data_登録_th.サービス種類nn_種類(76)
        End If

        ' For each selected kind, both that kind's flag and the counterpart code returned by
        ' Get居宅To予防_サービス種類 are turned on.
        For i As Integer = 11 To 99
            If iサービス種類List_Nothingなら全サービス種類(i) Then
                data_登録_th.サービス種類nn_種類(i) = True '新ルール
                data_登録_th.サービス種類nn_種類(c請求_基本.Get居宅To予防_サービス種類(i)) = True '新ルール
                With data_登録_自社
                    ' Only the kinds in this Select Case get detail defaults and own-company
                    ' links. Any other selected index gets only the two flags above.
                    Select Case i
                        Case 11
                            With data_登録_th
                                .詳細_訪問介護_日中の身体介護20分未満体制 = cVal._1なし()
                                .詳細_訪問介護_サービス提供責任者体制 = cVal._1減算なし()
                                .詳細_H15_訪問介護_身体介護 = True
                                .詳細_H15_訪問介護_生活援助 = True
                                .詳細_H15_訪問介護_通院等乗降介助 = True
                                .詳細_訪問介護_特別地域 = cVal._1なし()
                                .詳細_訪問介護_中山間地域加算_規模 = cVal._1非該当()
                                .詳細_訪問介護_中山間地域加算_地域 = cVal._1非該当()
                                .詳細_訪問介護_事業所加算 = cVal._1なし()
                                .詳細_訪問介護_介護職員処遇改善加算 = cVal._1なし()

                                .詳細_介護予防訪問介護_サービス提供責任者体制 = cVal._1減算なし()
                                .詳細_介護予防訪問介護_中山間地域加算_規模 = cVal._1非該当()
                                .詳細_介護予防訪問介護_中山間地域加算_地域 = cVal._1非該当()
                                .詳細_介護予防訪問介護_特別地域 = cVal._1なし()
                                .詳細_介護予防訪問介護_介護職員処遇改善加算 = cVal._1なし()
                            End With
                            ' The office number is the first ten characters of the key. A key such
                            ' as "7714012345_0" gives "7714012345". The paired code 61 gets the
                            ' same key and number.
                            data_登録_自社.自己_PK_事業所_11 = PK事業所
                            data_登録_自社.自己_事業所番号_11 = Mid(data_登録_自社.自己_PK_事業所_11, 1, 10)

                            data_登録_自社.自己_PK_事業所_61 = PK事業所
                            data_登録_自社.自己_事業所番号_61 = Mid(data_登録_自社.自己_PK_事業所_11, 1, 10)
                        Case 12
                            With data_登録_th
                                .詳細_訪問入浴_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_訪問入浴_特別地域 = cVal._1なし()
                                .詳細_訪問入浴_中山間地域加算_規模 = cVal._1非該当()
                                .詳細_訪問入浴_中山間地域加算_地域 = cVal._1非該当()
                                .詳細_訪問入浴_介護職員処遇改善加算 = cVal._1なし()

                                .詳細_介護予防訪問入浴_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_介護予防訪問入浴_特別地域 = cVal._1なし()
                                .詳細_介護予防訪問入浴_中山間地域加算_規模 = cVal._1非該当()
                                .詳細_介護予防訪問入浴_中山間地域加算_地域 = cVal._1非該当()
                                .詳細_介護予防訪問入浴_介護職員処遇改善加算 = cVal._1なし()
                            End With
                            ' Code 62 is the pair for 12 and reuses the same key and ten-character
                            ' number.
                            data_登録_自社.自己_PK_事業所_12 = PK事業所
                            data_登録_自社.自己_事業所番号_12 = Mid(data_登録_自社.自己_PK_事業所_12, 1, 10)

                            data_登録_自社.自己_PK_事業所_62 = PK事業所
                            data_登録_自社.自己_事業所番号_62 = Mid(data_登録_自社.自己_PK_事業所_12, 1, 10)
                        Case 13
                            With data_登録_th
                                .詳細_訪問看護_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_訪問看護_ターミナルケア体制 = cVal._2あり()
                                .詳細_訪問看護_緊急時訪問看護加算 = cVal._2あり()
                                .詳細_訪問看護_施設区分 = "1.訪問看護ステーション"
                                .詳細_訪問看護_特別管理体制 = cVal._2対応可()
                                .詳細_訪問看護_特別地域 = cVal._1なし()
                                .詳細_訪問看護_中山間地域加算_規模 = cVal._1非該当()
                                .詳細_訪問看護_中山間地域加算_地域 = cVal._1非該当()

                                .詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携 = True

                                .詳細_介護予防訪問看護_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_介護予防訪問看護_緊急時訪問看護加算 = cVal._2あり()
                                .詳細_介護予防訪問看護_施設区分 = "1.訪問看護ステーション"
                                .詳細_介護予防訪問看護_特別管理 = cVal._2対応可()
                                .詳細_介護予防訪問看護_特別地域 = cVal._1なし()
                                .詳細_介護予防訪問看護_中山間地域加算_規模 = cVal._1非該当()
                                .詳細_介護予防訪問看護_中山間地域加算_地域 = cVal._1非該当()
                            End With
                            ' Code 63 is the pair for 13 and is filled from the same key.
                            data_登録_自社.自己_PK_事業所_13 = PK事業所
                            data_登録_自社.自己_事業所番号_13 = Mid(data_登録_自社.自己_PK_事業所_13, 1, 10)

                            data_登録_自社.自己_PK_事業所_63 = PK事業所
                            data_登録_自社.自己_事業所番号_63 = Mid(data_登録_自社.自己_PK_事業所_13, 1, 10)
                        Case 14
                            With data_登録_th
                                .詳細_H15_訪問リハ_施設区分 = "1.病院又は診療所"
                                .詳細_訪問リハ_サービス提供体制強化加算 = cVal._1なし()

                                .詳細_介護予防訪問リハ_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_介護予防訪問リハ_施設区分 = "1.病院又は診療所"
                            End With
                            ' Code 64 is the pair for 14 and is filled from the same key.
                            data_登録_自社.自己_PK_事業所_14 = PK事業所
                            data_登録_自社.自己_事業所番号_14 = Mid(data_登録_自社.自己_PK_事業所_14, 1, 10)

                            data_登録_自社.自己_PK_事業所_64 = PK事業所
                            data_登録_自社.自己_事業所番号_64 = Mid(data_登録_自社.自己_PK_事業所_14, 1, 10)
                        Case 15
                            With data_登録_th
                                .詳細_H15_通所介護_職員欠員 = cVal._1なし()
                                .詳細_H15_通所介護_時間延長 = cVal._2対応可()
                                .詳細_通所介護_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_通所介護_栄養マネジメント体制 = cVal._2あり()
                                .詳細_通所介護_開始時間 = New Date(631138500000000000)
                                .詳細_通所介護_終了時間 = New Date(631138860000000000)
                                .詳細_通所介護_機能訓練体制 = cVal._2あり()
                                .詳細_通所介護_口腔機能 = cVal._2あり()
                                .詳細_通所介護_若年性認知症利用者受入加算 = cVal._2あり()
                                .詳細_通所介護_入浴介助 = cVal._2あり()
                                .詳細_通所介護_平成24年度_施設区分 = "4.通常規模型事業所"
                                .詳細_通所介護_平成25年度_施設区分 = .詳細_通所介護_平成24年度_施設区分
                                .詳細_通所介護_平成26年度_施設区分 = .詳細_通所介護_平成24年度_施設区分
                                .詳細_通所介護_介護職員処遇改善加算 = cVal._1なし()

                                .詳細_介護予防通所介護_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_介護予防通所介護_運動器機能 = cVal._2あり()
                                .詳細_介護予防通所介護_栄養改善体制 = cVal._2あり()
                                .詳細_介護予防通所介護_口腔機能 = cVal._2あり()
                                .詳細_介護予防通所介護_開始時間 = New Date(631138518000000000)
                                .詳細_介護予防通所介護_終了時間 = New Date(631138752000000000)
                                .詳細_介護予防通所介護_事業所評価 = cVal._1なし()
                                .詳細_介護予防通所介護_若年性認知症利用者受入加算 = cVal._2あり()
                                .詳細_介護予防通所介護_職員欠員 = cVal._1なし()
                                .詳細_介護予防通所介護_介護職員処遇改善加算 = cVal._1なし()
                                .詳細_介護予防通所介護_生活機能向上グループ活動加算 = cVal._1なし()
                            End With
                            ' Code 65 is the pair for 15 and is filled from the same key.
                            data_登録_自社.自己_PK_事業所_15 = PK事業所
                            data_登録_自社.自己_事業所番号_15 = Mid(data_登録_自社.自己_PK_事業所_15, 1, 10)

                            data_登録_自社.自己_PK_事業所_65 = PK事業所
                            data_登録_自社.自己_事業所番号_65 = Mid(data_登録_自社.自己_PK_事業所_15, 1, 10)
                        Case 72
                            With data_登録_th
                                .詳細_地域密着通所介護_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_地域密着通所介護_栄養改善体制 = cVal._1なし()
                                .詳細_地域密着通所介護_開始時間 = New Date(631138509000000000)
                                .詳細_地域密着通所介護_終了時間 = New Date(631138725000000000)
                                .詳細_地域密着通所介護_機能訓練体制 = cVal._2あり()
                                .詳細_地域密着通所介護_口腔機能 = cVal._2あり()
                                .詳細_地域密着通所介護_時間延長 = cVal._2対応可()
                                .詳細_地域密着通所介護_若年性認知症利用者受入加算 = cVal._2あり()
                                .詳細_地域密着通所介護_職員欠員 = cVal._1なし()
                                .詳細_地域密着通所介護_入浴介助 = cVal._2あり()
                                .詳細_地域密着通所介護_施設区分 = "1.単独型"
                                .詳細_地域密着通所介護_介護職員処遇改善加算 = cVal._1なし()

                                .詳細_介護予防地域密着通所介護_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_介護予防地域密着通所介護_栄養改善体制 = cVal._1なし()
                                .詳細_介護予防地域密着通所介護_開始時間 = New Date(631138509000000000)
                                .詳細_介護予防地域密着通所介護_終了時間 = New Date(631138725000000000)
                                .詳細_介護予防地域密着通所介護_機能訓練体制 = cVal._2あり()
                                .詳細_介護予防地域密着通所介護_口腔機能 = cVal._2あり()
                                .詳細_介護予防地域密着通所介護_時間延長 = cVal._2対応可()
                                .詳細_介護予防地域密着通所介護_若年性認知症利用者受入加算 = cVal._2あり()
                                .詳細_介護予防地域密着通所介護_職員欠員 = cVal._1なし()
                                .詳細_介護予防地域密着通所介護_入浴介助 = cVal._2あり()
                                .詳細_介護予防地域密着通所介護_施設区分 = "1.単独型"
                                .詳細_介護予防地域密着通所介護_介護職員処遇改善加算 = cVal._1なし()
                            End With
                            ' Here the pair for 72 is code 74, not a code that is 50 higher.
                            data_登録_自社.自己_PK_事業所_72 = PK事業所
                            data_登録_自社.自己_事業所番号_72 = Mid(data_登録_自社.自己_PK_事業所_72, 1, 10)

                            data_登録_自社.自己_PK_事業所_74 = PK事業所
                            data_登録_自社.自己_事業所番号_74 = Mid(data_登録_自社.自己_PK_事業所_72, 1, 10)
                        Case 16
                            With data_登録_th
                                .詳細_通所リハ_施設区分_病院または老健 = "2.介護老人保健施設"
                                .詳細_H15_通所リハ_職員欠員 = cVal._1なし()
                                .詳細_通所リハ_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_通所リハ_栄養マネジメント体制 = cVal._2あり()
                                .詳細_通所リハ_開始時間 = New Date(631138500000000000)
                                .詳細_通所リハ_終了時間 = New Date(631138716000000000)
                                .詳細_通所リハ_口腔機能 = cVal._2あり()
                                .詳細_通所リハ_時間延長 = cVal._2対応可()
                                .詳細_通所リハ_若年性認知症利用者受入加算 = cVal._2あり()
                                .詳細_通所リハ_入浴介助 = cVal._2あり()
                                .詳細_通所リハ_認知症短期集中リハビリテーション加算 = cVal._2あり()
                                .詳細_通所リハ_平成24年度_施設区分 = "4.通常規模の事業所"
                                .詳細_通所リハ_平成25年度_施設区分 = .詳細_通所リハ_平成24年度_施設区分
                                .詳細_通所リハ_平成26年度_施設区分 = .詳細_通所リハ_平成24年度_施設区分
                                .詳細_通所リハ_介護職員処遇改善加算 = cVal._1なし()

                                .詳細_介護予防通所リハ_施設区分_病院または老健 = "2.介護老人保健施設"
                                .詳細_介護予防通所リハ_サービス提供体制強化加算 = cVal._1なし()
                                .詳細_介護予防通所リハ_運動器機能 = cVal._2あり()
                                .詳細_介護予防通所リハ_栄養改善体制 = cVal._2あり()
                                .詳細_介護予防通所リハ_口腔機能 = cVal._2あり()
                                .詳細_介護予防通所リハ_開始時間 = New Date(631138518000000000)
                                .詳細_介護予防通所リハ_終了時間 = New Date(631138680000000000)
                                .詳細_介護予防通所リハ_事業所評価 = cVal._1なし()
                                .詳細_介護予防通所リハ_若年性認知症利用者受入加算 = cVal._2あり()
                                .詳細_介護予防通所リハ_職員欠員 = cVal._1なし()
                                .詳細_介護予防通所リハ_介護職員処遇改善加算 = cVal._1なし()

                                .詳細_介護予防通所リハ_施設区分_病院または老健 = "2.介護老人保健施設"
                            End With
                            ' Code 66 is the pair for 16 and is filled from the same key.
                            data_登録_自社.自己_PK_事業所_16 = PK事業所
                            data_登録_自社.自己_事業所番号_16 = Mid(data_登録_自社.自己_PK_事業所_16, 1, 10)

                            data_登録_自社.自己_PK_事業所_66 = PK事業所
                            data_登録_自社.自己_事業所番号_66 = Mid(data_登録_自社.自己_PK_事業所_16, 1, 10)
                        Case 17
                            With data_登録_th
                                .詳細_福祉用具_特別地域 = cVal._1なし()
                                .詳細_福祉用具_中山間地域加算_地域 = cVal._1非該当()
                                .詳細_福祉用具_中山間地域加算_規模 = cVal._1非該当()

                                .詳細_介護予防福祉用具_特別地域 = cVal._1なし()
                                .詳細_介護予防福祉用具_中山間地域加算_地域 = cVal._1非該当()
                                .詳細_介護予防福祉用具_中山間地域加算_規模 = cVal._1非該当()
                            End With
                            ' Code 67 is the pair for 17 and is filled from the same key.
                            data_登録_自社.自己_PK_事業所_17 = PK事業所
                            data_登録_自社.自己_事業所番号_17 = Mid(data_登録_自社.自己_PK_事業所_17, 1, 10)

                            data_登録_自社.自己_PK_事業所_67 = PK事業所
                            data_登録_自社.自己_事業所番号_67 = Mid(data_登録_自社.自己_PK_事業所_17, 1, 10)
                        Case 31
                            ' Kind 31 sets no provider details. It only links codes 31 and 34 to
                            ' the key.
                            data_登録_自社.自己_PK_事業所_31 = PK事業所
                            data_登録_自社.自己_事業所番号_31 = Mid(data_登録_自社.自己_PK_事業所_31, 1, 10)
                            data_登録_自社.自己_PK_事業所_34 = PK事業所
                            data_登録_自社.自己_事業所番号_34 = Mid(data_登録_自社.自己_PK_事業所_31, 1, 10)

                    End Select
                End With
            End If
        Next i
        Dim tmp As cデータ_登録_自社情報 = data_登録_自社
        tmp = Nothing
    End Sub

    ''' <summary>
    ''' 利用者情報をＤＢに登録する
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <param name="riyosyaData">登録する対象の利用者基本データ</param>
    ''' <remarks></remarks>
    Private Sub s_create利用者基本情報(ByVal adoObj As cAdo, ByVal riyosyaData As cデータ_利用者_基本)
        ' Stays 0 if the management table has no row, so the user key would be "KY000000".
        Dim lngカウンタ1 As Integer
        lngカウンタ1 = 0
        ' Reads 登録番号 from the first management row only, writes back the value plus one, and
        ' stops. That number becomes the new user's sequence number.
        For Each ado As cAdo In New SelectUpdate("K_管理情報", "", adoObj)
            lngカウンタ1 = mAdo.Null2Int(ado.GetInt("登録番号")) + 1
            ado.SetInt("登録番号", lngカウンタ1)
            ado.Update()
            Exit For
        Next ado

        With riyosyaData
            .更新キー = System.Guid.NewGuid.ToString
            .有効フラグ = True
            ' The six-digit format pads the counter, so 42 gives "KY000042". Values above 999999
            ' produce a longer key.
            .PK_利用者 = "KY" & Format(lngカウンタ1, "000000")
            ' Must be set after PK_利用者 is assigned so that the outside form receives the key
            ' actually saved.
            mFK_利用者_新規追加後 = .PK_利用者
        End With

        ' The record is always appended as new. Its 更新キー is a fresh GUID, and its key comes from
        ' the counter just incremented.
        For Each ado As cAdo In New SelectAppend("M_利用者_個人", adoObj)
            ado.Append()
            ado.Save_1レコード(riyosyaData, Nothing)
        Next ado


    End Sub
End Class
