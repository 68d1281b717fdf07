' Builds a full test data set for one creation month in a single run. It first makes sure an
' insurer, a care-manager staff member and a home care support office (service kind 43) are
' available. It then locks the database, clears that month's weekly and monthly schedules,
' configures a shared pool of test service offices for every kind flagged in i作成_サービス種類List, and
' generates schedules for each of those kinds. The same office objects are reused across kinds, so
' one office record collects several service kinds, and each save writes the object's full current
' state. After the locked phase, the user is asked whether to expand the month into monthly plans,
' actual records and billing, and then whether to copy everything into the following month and
' repeat those steps there.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' 平成26年度4月版の調整のために作成
    ''' 
    ''' </summary>
    ''' <param name="i作成年月">YYYYMM</param>
    Private Sub s_createテストデータ_平成26年度4月版(ByVal i作成年月 As Integer, ByVal i作成_サービス種類List() As Boolean)


        '平成27年度追加項目-------------------------------------------------------------------------

        '訪問介護
        '介護職員処遇改善加算　加算Ⅱ追加　2015年5月サービス分
        '日中の身体介護20分未満体制　　なし、あり選択
        '   　　　　　　　　　　　　　　　　日中の身体介護20分未満体制　 （日中に１時間以上１時間２０分未満の身体介護を含む時間帯）
        '　　　　　　　　　　　　　　　　　（日中に１時間以上１時間２０分未満の身体介護を含む時間帯）
        '　　　　　　　　　　　　　　　　　4:20分未満体制に該当する場合は、４未満　選択
      



        '訪問看護
        'ターミナルケア体制　　1.なし
        '　　　　　　　　　　　2.あり　選択
        '　ターミナルケア加算　２.加算ありを選択すると、in/outの入力が必須になる
        '緊急時訪問看護加算　　1.なし
        '　　　　　　　　　　　2.あり　選択　　　　　　加算ありを選択すると、前月31人以下　有無　　　入力必須になる
        '特別管理　　1.未対応
        '　　　　　　　　　　　2.対応可
        'H27.4~で改正
        '　定期巡回随時訪問介護看護事業所連携
        '　２４時間通報対応加算は、
        '　　・前年１２月以降　連携している場合は、事業所間連携で対応→通報対応加算　１　または　２
        '　　・４月以降の新規指定又は事業所併設型定期巡回随時訪問介護看護事業所等との連携　→　１　のみ
        '　定期巡回随時訪問介護看護事業所と連携で加算項目追加
        '　　・区分１、２　１回につき　＋８単位

        '夜間対応型訪問介護
        '市町村独自加算　　旧１　オペレーター機能加算→　新２
        '　　　　　　　　　　旧２　市町村がオペレーター機能を一部委託する場合。　→　新３


        '通所介護

        '-----------------------------------------------------------

        w処遇改善_提供体制加算リスト = New List(Of String())
        ' The list is rebuilt as a new instance on each call, so repeated runs replace the field
        ' instead of appending to it. Each pair holds a label numbered 2 to 5 and its counterpart
        ' label. In this general list the leading digits differ in every pair: "2.加算Ⅰ" pairs with
        ' "5.加算Ⅰイ", and "3.加算Ⅱ" pairs with "2.加算Ⅰロ".
        With w処遇改善_提供体制加算リスト

            .Add(New String() {"2.加算Ⅰ", "5.加算Ⅰイ"})
            .Add(New String() {"3.加算Ⅱ", "2.加算Ⅰロ"})
            .Add(New String() {"4.加算Ⅲ", "3.加算Ⅱ"})
            .Add(New String() {"5.加算Ⅳ", "4.加算Ⅲ"})

        End With

        w処遇改善_提供体制加算_特定施設リスト = New List(Of String())
        ' The 特定施設 variant uses the same counterpart texts as the general list, such as 加算Ⅰイ and
        ' 加算Ⅰロ. Here, though, each counterpart keeps the first label's leading digit: 2 with 2, 3
        ' with 3, and so on up to 5.
        With w処遇改善_提供体制加算_特定施設リスト

            .Add(New String() {"2.加算Ⅰ", "2.加算Ⅰイ"})
            .Add(New String() {"3.加算Ⅱ", "3.加算Ⅰロ"})
            .Add(New String() {"4.加算Ⅲ", "4.加算Ⅱ"})
            .Add(New String() {"5.加算Ⅳ", "5.加算Ⅲ"})

        End With

        ' The connection taken here is used only by the two fallback creators below. ado is
        ' reassigned to the locked connection before the cleanup and before all office and
        ' schedule writes.
        Dim ado As cAdo = FCLib.fc.AdoObj_Upd


        '保険者情報
        For Each data As cデータ_保険者 In mCashManager.mHokensyaJoho
            ' Null slots in the cached insurer list are skipped rather than ending the search.
            If data Is Nothing Then Continue For

            ' Each non-null insurer is assigned before the name test. If no entry is named 川崎市麻生区,
            ' the field therefore ends up holding the last non-null insurer in the list rather
            ' than staying empty.
            mデータ_保険者 = data

            If "川崎市麻生区" = data.保険者名 Then Exit For
        Next
        ' Test insurers are created only when the cache gave no insurer at all (empty, or only
        ' nulls) and the field was still empty from before this call.
        If mデータ_保険者 Is Nothing Then
            s_create保険者情報_麻生区と都筑区(ado)
        End If

        'ログイン者情報
        For Each data As cデータ_ログイン In mCashManager.mSyokuinJoho
            ' Staff entries that are null are skipped; the first entry with a non-empty SenmonCode
            ' is treated as the care manager.
            If data Is Nothing Then Continue For

            'ケアマネ
            If "" <> data.SenmonCode Then
                ' Only the first matching staff member in cache order is taken.
                mデータ_職員 = data
                Exit For
            End If
        Next
        ' The fallback care manager is created only when the loop found nobody and the field was
        ' still empty from before this call.
        If mデータ_職員 Is Nothing Then
            s_create職員情報_ケアマネジャー(ado)
        End If
        ' Covers the case where the field already held a staff member from an earlier call and the
        ' cache has no care manager. The loop leaves that value unchanged, so it can still have an
        ' empty SenmonCode. The run then stops before anything is locked or cleared.
        If "" = mデータ_職員.SenmonCode Then
            MsgBox("ケアマネジャーでない " & mデータ_職員.氏名)
            Exit Sub
        End If

        '事業所
        Dim data事業所_作成者 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.mJisyaJoho.自己_PK_事業所_43)
        If "" = data事業所_作成者.PK_サービス事業者 Then
            '自社情報で指定されていない場合
            For Each jigyosyo As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                ' Null entries in the version-2 office cache are skipped.
                If jigyosyo Is Nothing Then Continue For

                ' Only offices whose 有効フラグ is empty are considered; any non-empty flag value skips
                ' the office.
                If "" <> jigyosyo.有効フラグ Then Continue For

                ' The first remaining office, in cache order, that handles service kind 43 becomes
                ' the creating office for every schedule generated below.
                If jigyosyo.GetTantoService(43) Then
                    'とりあえず、最初の居宅介護支援事業所
                    data事業所_作成者 = jigyosyo
                    Exit For
                End If

            Next

        End If
        ' If neither the settings nor the scan produced an office with a key, the method returns
        ' before locking, so no data is changed.
        If "" = data事業所_作成者.PK_サービス事業者 Then
            MsgBox("居宅介護支援事業所なし")
            Exit Sub
        End If


        Dim iコード As Integer = 0
        Dim i作成件数 As Integer = 9999

        Dim i利用者IdKEY As Integer = 133

        ' i作成数 is handed to every schedule creator. After the kind-11 and kind-61 creators it is
        ' compared with 999 to stop early.
        Dim i作成数 As Integer = 0

        ' From here on, every write goes through this locked connection. Each exit from the locked
        ' phase either unlocks it (normal end or early Exit While) or cancels it (cleanup failure
        ' or exception).
        ado = FCLib.mLock.LockDB(FCLib.en.LOCK_TYPE.通常ロック)

        ' The creation month's weekly and monthly schedules are cleared before new ones are
        ' generated. If the cleanup reports failure, the lock is cancelled and the method returns
        ' without touching offices or schedules.
        If clear週間_月間_スケジュール(ado, i作成年月) = False Then
            MsgBox("DBデータのクリーンアップに失敗しました。")
            mLock.CancelLockDB(ado)
            Exit Sub
        End If

        ' The progress dialog is shown modeless with this form as owner. The message label is
        ' refreshed, and _DoEvents is called so the dialog can paint before the long run keeps the
        ' UI thread busy.
        Dim f As New d請求計算_進行状況
        f.Total利用者数 = 9999
        f.lblMsg.Text = "平成26年度4月版のためのテストデータを作成します..."
        f.lblMsg.Refresh()
        f.Show(Me)
        fc._DoEvents()


        ' Everything inside this Try runs under the lock. Any exception is caught below, and the
        ' lock is cancelled instead of released.
        Try

            ' This loop runs only once, because its last statement is Exit While. An Exit While
            ' from the count checks after the home help creators therefore skips all remaining
            ' kinds and lands directly on UnLockDB.
            While (true)

                ' Builds a pool of 30 office objects. Each service kind below picks the ones it
                ' needs by index, up to index 17 at most. Index 0 is configured by every selected
                ' kind, so its record gains one service kind per selected code, and each save
                ' writes all kinds set so far.
                Dim jig15_事業所情報() As cデータ_登録_事業所 = s_createサービス事業所_Forサービスコード生成用(ado, 30)

                '事業所情報
                Dim jig As cデータ_登録_事業所

                ' iサービスコード is both the index into i作成_サービス種類List and the index into the office's
                ' per-kind arrays. For example, 11 selects flag 11 and sets サービス種類nn_種類(11).
                Dim iサービスコード As Integer = 0


                '訪問介護　あ訪　あ訪介
                jig = Nothing
                ' For each kind, jig is cleared and then pointed at a pool object only when the
                ' kind's flag is set. Unselected kinds leave the pool untouched.
                iサービスコード = 11
                If i作成_サービス種類List(iサービスコード) = True Then
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        ' The display name is the kind's short name from Getサービス種類名称 with a suffix
                        ' appended, here センター.
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "センター"

                        '詳細項目
                        .詳細_H15_訪問介護_身体介護 = True
                        .詳細_H15_訪問介護_生活援助 = True
                        .詳細_H15_訪問介護_通院等乗降介助 = True
                        ' The special-area and hilly-area fields are set to their "none / not
                        ' applicable" values. This keeps regional additions out of the test
                        ' office, while the home help fields set to 加算Ⅱ and あり enable those
                        ' choices.
                        .詳細_訪問介護_特別地域 = cVal._1なし　
                        .詳細_訪問介護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_訪問介護_中山間地域加算_地域 = cVal._1非該当
                        .詳細_訪問介護_介護職員処遇改善加算 = cVal._2加算Ⅱ
                        .詳細_訪問介護_日中の身体介護20分未満体制 = cVal._2あり
                        .詳細_訪問介護_サービス提供責任者体制 = cVal._1減算なし

                        .詳細_訪問介護_事業所加算 = cVal._1なし

                        ' Writes the office object to M_登録情報_サービス事業者. For each row that
                        ' SelectUpdate returns for the object's 更新キー, SaveData_Extra is called on
                        ' the row first, then Save_1レコード is called with the object. The same write
                        ' pattern follows every inline office configuration in this method.
                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                End If

                '介護予防訪問介護　い訪　い予訪介
                iサービスコード = 61
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Preventive home help uses two offices. Office 0 has no responsible-person
                    ' reduction. Office 1 (the 責任者２級 office) has the reduction set. Both are
                    ' passed to the kind-61 schedule creator later.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "センター"

                        .詳細_介護予防訪問介護_特別地域 = cVal._1なし　
                        .詳細_介護予防訪問介護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_介護予防訪問介護_中山間地域加算_地域 = cVal._1非該当
                        .詳細_介護予防訪問介護_介護職員処遇改善加算 = cVal._2加算Ⅱ
                        .詳細_介護予防訪問介護_サービス提供責任者体制 = cVal._1減算なし

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                    ' Office 1 receives kind 61 without any of the kind-11 fields, because only
                    ' office 0 was configured for kind 11.
                    jig = jig15_事業所情報(1)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "(責任者２級)センター"

                        .詳細_介護予防訪問介護_特別地域 = cVal._1なし　
                        .詳細_介護予防訪問介護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_介護予防訪問介護_中山間地域加算_地域 = cVal._1非該当
                        .詳細_介護予防訪問介護_介護職員処遇改善加算 = cVal._2加算Ⅱ
                        ' This is the only field that differs between the two preventive home help
                        ' offices, which gives the schedules one office with the reduction and one
                        ' without.
                        .詳細_介護予防訪問介護_サービス提供責任者体制 = cVal._2減算あり      '2級


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                End If

                '訪問入浴　え訪浴　え訪浴
                jig = Nothing
                iサービスコード = 12
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Visiting bath uses office 0 only, with no service-provision strengthening
                    ' addition and 処遇改善 at 加算Ⅱ.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "センター"

                        .詳細_訪問入浴_特別地域 = cVal._1なし　
                        .詳細_訪問入浴_中山間地域加算_規模 = cVal._1非該当
                        .詳細_訪問入浴_中山間地域加算_地域 = cVal._1非該当
                        .詳細_訪問入浴_サービス提供体制強化加算 = cVal._1なし
                        .詳細_訪問入浴_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                End If
                '介護予防訪問入浴　お予訪浴　お予訪浴
                iサービスコード = 62
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The preventive visiting bath fields mirror the kind-12 fields, set on the
                    ' same office 0 object.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "センター"

                        .詳細_介護予防訪問入浴_特別地域 = cVal._1なし　
                        .詳細_介護予防訪問入浴_中山間地域加算_規模 = cVal._1非該当
                        .詳細_介護予防訪問入浴_中山間地域加算_地域 = cVal._1非該当
                        .詳細_介護予防訪問入浴_サービス提供体制強化加算 = cVal._1なし
                        .詳細_介護予防訪問入浴_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                End If
                '訪問看護　か訪看　か訪看
                jig = Nothing
                iサービスコード = 13
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Office 0 is registered as a visiting nursing station and is the only office
                    ' given the link flag for 定期巡回 offices. Office 1 below is a hospital or clinic
                    ' without that flag.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ステーション"

                        ' The facility category is stored as a numbered label string, and this
                        ' string is what separates the station from the clinic office.
                        .詳細_訪問看護_施設区分 = "1.訪問看護ステーション"
                        .詳細_訪問看護_特別地域 = cVal._1なし　
                        .詳細_訪問看護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_訪問看護_中山間地域加算_地域 = cVal._1非該当

                        .詳細_訪問看護_サービス提供体制強化加算 = cVal._1なし
                        ' Terminal care, emergency visit and special management are all switched
                        ' on for both nursing offices, so schedules can exercise those additions.
                        .詳細_訪問看護_ターミナルケア体制 = cVal._2あり
                        .詳細_訪問看護_緊急時訪問看護加算 = cVal._2あり
                        .詳細_訪問看護_特別管理体制 = cVal._2対応可


                        ' Set only on office 0. The kind-13 定期巡回-only schedule creator later
                        ' receives office 0 alone.
                        .詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携 = True

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                    ' The clinic variant differs from office 0 in its facility category, its name
                    ' suffix and the missing 定期巡回 link flag.
                    jig = jig15_事業所情報(1)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "診療所"

                        .詳細_訪問看護_施設区分 = "2.病院又は診療所"
                        .詳細_訪問看護_特別地域 = cVal._1なし　
                        .詳細_訪問看護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_訪問看護_中山間地域加算_地域 = cVal._1非該当

                        .詳細_訪問看護_サービス提供体制強化加算 = cVal._1なし
                        .詳細_訪問看護_ターミナルケア体制 = cVal._2あり
                        .詳細_訪問看護_緊急時訪問看護加算 = cVal._2あり
                        .詳細_訪問看護_特別管理体制 = cVal._2対応可


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

               
                '介護予防訪問看護　け予看　け予看
                iサービスコード = 63
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Preventive visiting nursing repeats the station/clinic split on offices 0
                    ' and 1. It sets only the preventive-side fields, leaving the kind-13 fields
                    ' from above in place on the same objects.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ステーション"

                        ' Preventive nursing has no terminal-care field here. Only emergency
                        ' visits and special management are switched on.
                        .詳細_介護予防訪問看護_施設区分 = "1.訪問看護ステーション"
                        .詳細_介護予防訪問看護_特別地域 = cVal._1なし　
                        .詳細_介護予防訪問看護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_介護予防訪問看護_中山間地域加算_地域 = cVal._1非該当
                        .詳細_介護予防訪問看護_サービス提供体制強化加算 = cVal._1なし
                        .詳細_介護予防訪問看護_緊急時訪問看護加算 = cVal._2あり
                        .詳細_介護予防訪問看護_特別管理 = cVal._2対応可

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                    jig = jig15_事業所情報(1)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "診療所"

                        .詳細_介護予防訪問看護_施設区分 = "2.病院又は診療所"
                        .詳細_介護予防訪問看護_特別地域 = cVal._1なし　
                        .詳細_介護予防訪問看護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_介護予防訪問看護_中山間地域加算_地域 = cVal._1非該当
                        .詳細_介護予防訪問看護_サービス提供体制強化加算 = cVal._1なし
                        .詳細_介護予防訪問看護_緊急時訪問看護加算 = cVal._2あり
                        .詳細_介護予防訪問看護_特別管理 = cVal._2対応可

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                '訪問リハ　さ訪リ　さ訪リ
                jig = Nothing
                iサービスコード = 14
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Visiting rehab uses two offices, told apart by 施設区分. Office 0 is a hospital
                    ' or clinic, and office 1 is a 介護老人保健施設.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ステーション"

                        .詳細_H15_訪問リハ_施設区分 = "1.病院又は診療所"
                        .詳細_訪問リハ_サービス提供体制強化加算 = cVal._1なし

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                    jig = jig15_事業所情報(1)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "診療所"

                        .詳細_H15_訪問リハ_施設区分 = "2.介護老人保健施設"
                        .詳細_訪問リハ_サービス提供体制強化加算 = cVal._1なし
                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                '介護予防訪問リハ　し予リ　し予リ
                jig = Nothing
                iサービスコード = 64
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Preventive visiting rehab uses the same two-office split by 施設区分 as kind 14,
                    ' on the same objects.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ステーション"

                        .詳細_介護予防訪問リハ_施設区分 = "1.病院又は診療所"
                        .詳細_介護予防訪問リハ_サービス提供体制強化加算 = cVal._1なし

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                    jig = jig15_事業所情報(1)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "診療所"

                        .詳細_介護予防訪問リハ_施設区分 = "2.介護老人保健施設"
                        .詳細_介護予防訪問リハ_サービス提供体制強化加算 = cVal._1なし
                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If


                '通所介護　た通所　た通所
                'jig15_事業所情報
                iサービスコード = 15
                ' Offices 0 to 3 are configured by the helper, one per scale category from small
                ' to large (Ⅱ). Office 4 is set inline as the 療養 day service, and all five are
                ' later passed in that order to the day-care schedule creator.
                If i作成_サービス種類List(iサービスコード) = True Then
                    '小規模
                    set15通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "(小)デイサービス", "3.小規模型事業所")

                    '通常
                    set15通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "(通常)デイサービス", "4.通常規模型事業所")

                    '大規模Ⅰ
                    set15通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "(大１)デイサービス", "6.大規模型事業所（Ⅰ）")

                    '大規模Ⅱ
                    set15通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "(大２)デイサービス", "7.大規模型事業所（Ⅱ）")

                    '療養デイ
                    jig = jig15_事業所情報(4)
                    ' Office 4 is the only pool object flagged as a 療養型 day service. Time
                    ' extension is enabled, and the other options are off.
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "(療養)デイサービス"

                        .詳細_通所介護_施設区分_優先_療養型通所介護 = True

                        .詳細_H15_通所介護_職員欠員 = cVal._1なし
                        .詳細_H15_通所介護_時間延長 = cVal._2対応可
                        .詳細_通所介護_栄養マネジメント体制 = cVal._1なし
                        .詳細_通所介護_入浴介助 = cVal._1なし
                        .詳細_通所介護_機能訓練体制 = cVal._1なし
                        .詳細_通所介護_口腔機能 = cVal._1なし
                        .詳細_通所介護_若年性認知症利用者受入加算 = cVal._1なし
                        .詳細_通所介護_サービス提供体制強化加算 = cVal._1なし
                        .詳細_通所介護_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                End If

                '介護予防通所介護　ち予通所　ち予通所
                jig = Nothing
                iサービスコード = 65
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Preventive day care uses office 0 only. Every functional-improvement option
                    ' is off, and only 処遇改善 is set to 加算Ⅱ.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "予デイサービス"

                        .詳細_介護予防通所介護_職員欠員 = cVal._1なし
                        .詳細_介護予防通所介護_運動器機能 = cVal._1なし
                        .詳細_介護予防通所介護_口腔機能 = cVal._1なし
                        .詳細_介護予防通所介護_栄養改善体制 = cVal._1なし
                        .詳細_介護予防通所介護_若年性認知症利用者受入加算 = cVal._1なし


                        .詳細_介護予防通所介護_事業所評価 = cVal._1なし
                        .詳細_介護予防通所介護_生活機能向上グループ活動加算 = cVal._1なし

                        .詳細_介護予防通所介護_サービス提供体制強化加算 = cVal._1なし
                        .詳細_介護予防通所介護_介護職員処遇改善加算 = cVal._2加算Ⅱ


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                End If

                '認知症対応型通所介護　つ認通　つ認通
                'jig15_事業所情報
                iサービスコード = 72
                ' Dementia day care uses offices 0 to 2, one per type: single, attached and
                ' group-home based. The same three objects are later passed in this order to the
                ' shared dementia day-care creator.
                If i作成_サービス種類List(iサービスコード) = True Then


                    '単独
                    set72認知症通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "(単独)小規模デイ", "1.単独型")

                    '併設
                    set72認知症通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "(併設)小規模デイサービス", "2.併設型")

                    'グループ
                    set72認知症通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "(GH活用型)デイサービス", "3.グループホーム等活用型")


                End If



                '予防認知症対応型通所介護　て予認　て予認
                'jig15_事業所情報
                iサービスコード = 74
                ' The preventive dementia day-care offices reuse indexes 0 to 2 with the same
                ' three types, so the shared creator can receive the same array for both kinds.
                If i作成_サービス種類List(iサービスコード) = True Then


                    '単独
                    set74予防認知症通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "予防(単独)小規模デイ", "1.単独型")

                    '併設
                    set74予防認知症通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "予防(併設)小規模デイサービス", "2.併設型")

                    'グループ
                    set74予防認知症通所介護_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "予防(GH活用型)デイサービス", "3.グループホーム等活用型")


                End If
                '通所リハ　な通リ　な通リ
                'jig15_事業所情報
                iサービスコード = 16
                ' Six offices are configured. Indexes 0 to 2 are hospital or clinic at normal,
                ' large Ⅰ and large Ⅱ scale, and indexes 3 to 5 are 介護老人保健施設 at the same three
                ' scales.
                If i作成_サービス種類List(iサービスコード) = True Then

                    '病院　通常
                    set16通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "(通常)デイケア", "1.病院または診療所", "4.通常規模の事業所")

                    '病院　大規模１
                    set16通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "(大規模Ⅰ)デイケア", "1.病院または診療所", "5.大規模の事業所（Ⅰ）")

                    '病院　大規模２
                    set16通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "(大規模Ⅱ)デイケア", "1.病院または診療所", "6.大規模の事業所（Ⅱ）")


                    '診療所　通常
                    set16通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "(通常)デイケア", "2.介護老人保健施設", "4.通常規模の事業所")

                    '診療所　大規模１
                    set16通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(4), "(大規模Ⅰ)デイケア", "2.介護老人保健施設", "5.大規模の事業所（Ⅰ）")

                    '診療所　大規模２
                    set16通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(5), "(大規模Ⅱ)デイケア", "2.介護老人保健施設", "6.大規模の事業所（Ⅱ）")


                End If

                '介護予防通所リハ　に予通リ　に予通リ
                'jig15_事業所情報
                iサービスコード = 66
                ' Preventive day rehab uses office 0 as hospital or clinic and office 1 as
                ' 介護老人保健施設. Scale is not passed, unlike kind 16.
                If i作成_サービス種類List(iサービスコード) = True Then

                    '病院
                    set66予防通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "予)デイケア病院", "1.病院または診療所")

                    '診療所
                    set66予防通所リハビリ_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "予)デイケア老健センター", "2.介護老人保健施設")

                End If

                '夜間　ふ夜間　ふ夜間
                jig = Nothing
                iサービスコード = 71
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Night home help uses office 0 as a Ⅱ型 service, with no municipal addition
                    ' and 24-hour call handling marked as not supported.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ヘルプサービス"

                        .詳細_夜間対応型訪問介護_施設区分 = "2.Ⅱ型"
                       
                        .詳細_夜間対応型訪問介護_市町村独自加算 = "1.市町村独自加算なし"
                        .詳細_夜間対応型訪問介護_２４時間通報対応加算 = cVal._1対応不可
                        .詳細_夜間対応型訪問介護_サービス提供体制強化加算 = cVal._1なし
                        .詳細_夜間対応型訪問介護_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                End If

                '定期巡回　ほ定期　ほ定期
                jig = Nothing
                iサービスコード = 76
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' 定期巡回 uses office 0 as the integrated type. Its 処遇改善 is 1なし, unlike the 加算Ⅱ
                    ' most other kinds in this method receive.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "サービス"

                        .詳細_定期巡回随時訪問介護看護_施設区分 = "1.一体型" '一体型
                        .詳細_定期巡回随時訪問介護看護_中山間地域加算_規模 = cVal._1非該当
                        .詳細_定期巡回随時訪問介護看護_中山間地域加算_地域 = cVal._1非該当
                        .詳細_定期巡回随時訪問介護看護_特別地域 = cVal._1なし
                        .詳細_定期巡回随時訪問介護看護_特別管理体制 = cVal._1対応不可
                        .詳細_定期巡回随時訪問介護看護_緊急時訪問看護加算 = cVal._1なし
                        .詳細_定期巡回随時訪問介護看護_ターミナルケア体制 = cVal._1なし
                        .詳細_定期巡回随時訪問介護看護_サービス提供体制強化加算 = cVal._1なし
                        .詳細_定期巡回随時訪問介護看護_市町村独自加算 = "1.市町村独自加算なし"
                       
                        .詳細_定期巡回随時訪問介護看護_介護職員処遇改善加算 = cVal._1なし

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With


                End If

                '療養クリニック　は療養　は療養
                jig = Nothing
                iサービスコード = 31
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Home medical management needs only the kind flag and name. No detail fields
                    ' are set before the write.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "クリニック"


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                '介護予防療養クリニック　ひ予療　ひ予療
                jig = Nothing
                iサービスコード = 34
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The preventive variant likewise sets only the kind flag and name on office
                    ' 0.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "クリニック"


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If
                '小規模多機能　す小多　す小多
                jig = Nothing
                iサービスコード = 73
                If i作成_サービス種類List(iサービスコード) = True Then
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ハウス"


                        .詳細_小規模多機能_施設区分 = "1.小規模多機能型居宅介護事業所"
                        .詳細_小規模多機能_職員欠員 = cVal._1なし
                        ' The business start date is the first day of the creation month,
                        ' converted from the YYYYMM integer. A value for April therefore gives the
                        ' first of April of that year.
                        .詳細_小規模多機能_事業開始日 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月)
                        .詳細_小規模多機能_看護職員配置加算 = cVal._1なし
                        .詳細_小規模多機能_サービス提供体制強化加算 = cVal._1なし
                        .詳細_小規模多機能_市町村独自加算 = "1.市町村独自加算なし"
                        .詳細_小規模多機能_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                '予防
                '予防小規模多機能　せ予小　せ予小
                jig = Nothing
                iサービスコード = 75
                If i作成_サービス種類List(iサービスコード) = True Then
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ハウス"


                        .詳細_介護予防小規模多機能_施設区分 = "1.小規模多機能型居宅介護事業所"
                        .詳細_介護予防小規模多機能_職員欠員 = cVal._1なし
                        ' The preventive small multi-function office gets the same start date,
                        ' derived from i作成年月.
                        .詳細_介護予防小規模多機能_事業開始日 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月)


                        .詳細_介護予防小規模多機能_サービス提供体制強化加算 = cVal._1なし

                        .詳細_介護予防小規模多機能_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                '複合型サービス　そ複合　そ複合
                jig = Nothing
                iサービスコード = 77
                If i作成_サービス種類List(iサービスコード) = True Then
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ハウス"


                        .詳細_複合型サービス_職員欠員 = cVal._1なし
                        ' The combined service also starts on the first day of the creation month.
                        ' Nursing-related additions are all off, and only 処遇改善 is 加算Ⅱ.
                        .詳細_複合型サービス_事業開始日 = FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月)

                        .詳細_複合型サービス_緊急時訪問看護加算 = cVal._1なし
                        .詳細_複合型サービス_特別管理体制 = cVal._1対応不可
                        .詳細_複合型サービス_ターミナルケア体制 = cVal._1なし

                        .詳細_複合型サービス_サービス提供体制強化加算 = cVal._1なし

                        .詳細_複合型サービス_市町村独自加算 = "1.市町村独自加算なし"
                        .詳細_複合型サービス_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                '----------------------------
                '施設サービス
                '----------------------------
                '短期入所　ら短期　ら短期
                'jig15_事業所情報
                iサービスコード = 21
                If i作成_サービス種類List(iサービスコード) = True Then

                    jig = jig15_事業所情報(0)
                    ' Short-stay life care uses offices 0 to 3: single, attached, single unit-type
                    ' and attached unit-type. All four are later passed in this order to the
                    ' shared short-stay creator.
                    set21短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "短期生活(単独)ショートステイ", "1.単独型")
                    set21短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "短期生活(併設)ショートステイ", "2.併設型")
                    set21短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "短期生活(単ユ)ショートステイ", "3.単独型ユニット型")
                    set21短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "短期生活(併ユ)ショートステイ", "4.併設型ユニット型")

                End If
                '予防短期入所　り予短　り予短
                'jig15_事業所情報
                iサービスコード = 24
                If i作成_サービス種類List(iサービスコード) = True Then

                    ' Preventive short-stay life care reuses indexes 0 to 3 with the same four
                    ' types, so the shared creator gets matching arrays for kinds 21 and 24.
                    set24予防短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "予防短期生活(単独)ショートステイ", "1.単独型")
                    set24予防短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "予防短期生活(併設)ショートステイ", "2.併設型")
                    set24予防短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "予防短期生活(単ユ)ショートステイ", "3.単独型ユニット型")
                    set24予防短期生活_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "予防短期生活(併ユ)ショートステイ", "4.併設型ユニット型")

                End If

                '短期入所　る短老　る短老
                'jig15_事業所情報
                iサービスコード = 22
                If i作成_サービス種類List(iサービスコード) = True Then

                    ' Twelve 老健 offices are configured. Indexes 0 to 5 are 従来型, covering Ⅰ, Ⅰ
                    ' unit, Ⅱ, Ⅱ unit, Ⅲ and Ⅲ unit facilities. Indexes 6 to 11 are the same six
                    ' facility types as 在宅強化型. Each call passes the name, the facility category
                    ' and the type.
                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "老健(Ⅰ・従来型)ショートステイ", "1.介護老人保健施設", "1.従来型")
                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "老健(Ⅰユ・従来型)ショートステイ", "2.ユニット型介護老人保健施設", "1.従来型")

                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "老健(Ⅱ・従来型)ショートステイ", "5.介護老人保健施設（Ⅱ）", "1.従来型")
                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "老健(Ⅱユ・従来型)ショートステイ", "6.ユ型介護老人保健施設（Ⅱ）", "1.従来型")

                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(4), "老健(Ⅲ・従来型)ショートステイ", "7.介護老人保健施設（Ⅲ）", "1.従来型")
                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(5), "老健(Ⅲユ・従来型)ショートステイ", "8.ユ型介護老人保健施設（Ⅲ）", "1.従来型")

                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(6), "老健(Ⅰ・強化型)ショートステイ", "1.介護老人保健施設（Ⅰ）", "2.在宅強化型")
                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(7), "老健(Ⅰユ・強化型)ショートステイ", "2.ユニット型介護老人保健施設（Ⅰ）", "2.在宅強化型")

                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(8), "老健(Ⅱ・強化型)ショートステイ", "5.介護老人保健施設（Ⅱ）", "2.在宅強化型")
                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(9), "老健(Ⅱユ・強化型)ショートステイ", "6.ユ型介護老人保健施設（Ⅱ）", "2.在宅強化型")

                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(10), "老健(Ⅲ・強化型)ショートステイ", "7.介護老人保健施設（Ⅲ）", "2.在宅強化型")
                    set22短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(11), "老健(Ⅲユ・強化型)ショートステイ", "8.ユ型介護老人保健施設（Ⅲ）", "2.在宅強化型")
                End If

                '介護予防短期老健　れ予老　れ予老
                'jig15_事業所情報
                iサービスコード = 25
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The preventive 老健 short stay follows the same twelve-index layout as kind
                    ' 22, so both kinds hand the same array to the shared creator.
                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "予防老健(Ⅰ)ショートステイ", "1.介護老人保健施設（Ⅰ）", "1.従来型")
                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "予防老健(Ⅰユ)ショートステイ", "2.ユニット型介護老人保健施設（Ⅰ）", "1.従来型")

                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "予防老健(Ⅱ)ショートステイ", "5.介護老人保健施設（Ⅱ）", "1.従来型")
                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "予防老健(Ⅱユ)ショートステイ", "6.ユ型介護老人保健施設（Ⅱ）", "1.従来型")

                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(4), "予防老健(Ⅲ)ショートステイ", "7.介護老人保健施設（Ⅲ）", "1.従来型")
                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(5), "予防老健(Ⅲユ)ショートステイ", "8.ユ型介護老人保健施設（Ⅲ）", "1.従来型")

                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(6), "予防老健(Ⅰ・強化型)ショートステイ", "1.介護老人保健施設（Ⅰ）", "2.在宅強化型")
                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(7), "予防老健(Ⅰユ・強化型)ショートステイ", "2.ユニット型介護老人保健施設（Ⅰ）", "2.在宅強化型")

                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(8), "予防老健(Ⅱ・強化型)ショートステイ", "5.介護老人保健施設（Ⅱ）", "2.在宅強化型")
                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(9), "予防老健(Ⅱユ・強化型)ショートステイ", "6.ユ型介護老人保健施設（Ⅱ）", "2.在宅強化型")

                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(10), "予防老健(Ⅲ・強化型)ショートステイ", "7.介護老人保健施設（Ⅲ）", "2.在宅強化型")
                    set25予防短期老健_事業所情報(ado, iサービスコード, jig15_事業所情報(11), "予防老健(Ⅲユ・強化型)ショートステイ", "8.ユ型介護老人保健施設（Ⅲ）", "2.在宅強化型")

                End If


                '短期入所　や医　や医
                'jig15_事業所情報
                iサービスコード = 23
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' Eighteen medical short-stay offices are configured. Indexes 0 to 3 are
                    ' hospital 療養 Ⅰ to Ⅲ plus unit type, and 4 to 6 are hospital 経過 Ⅰ, Ⅱ plus unit
                    ' type. Indexes 7 to 9 are clinic Ⅰ, Ⅱ plus unit type, 10 to 14 are dementia
                    ' types, 15 and 16 are unit dementia, and 17 is dementia 経過型.
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "病院療養Ⅰ型センター", "1.病院療養型", "2.Ⅰ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "病院療養Ⅱ型センター", "1.病院療養型", "3.Ⅱ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "病院療養Ⅲ型センター", "1.病院療養型", "4.Ⅲ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "ユニット病院療養型センター", "6.ユニット型病院療養型", "2.Ⅰ型")

                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(4), "病院経過Ⅰ型センター", "A.病院経過型", "2.Ⅰ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(5), "病院経過Ⅱ型センター", "A.病院経過型", "3.Ⅱ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(6), "ユニット病院経過型センター", "C.ユニット型病院経過型", "2.Ⅰ型")


                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(7), "診療所Ⅰ型", "2.診療所療養型", "1.Ⅰ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(8), "診療所Ⅱ型", "2.診療所療養型", "2.Ⅱ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(9), "ユニット診療所", "7.ユニット型診療所療養型", "2.Ⅰ型")

                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(10), "認知症疾患型(大学病院)", "3.認知症疾患型", "5.Ⅰ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(11), "認知症疾患型(一般病院Ⅱ)", "3.認知症疾患型", "6.Ⅱ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(12), "認知症疾患型(一般病院Ⅲ)", "3.認知症疾患型", "7.Ⅲ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(13), "認知症疾患型(一般病院Ⅳ)", "3.認知症疾患型", "8.Ⅳ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(14), "認知症疾患型(一般病院Ⅴ)", "3.認知症疾患型", "9.Ⅴ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(15), "ユニット型認知症(大学病院)", "8.ユニット型認知症疾患型", "1.Ⅰ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(16), "ユニット型認知症(一般病院)", "8.ユニット型認知症疾患型", "2.Ⅱ型")
                    set23短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(17), "認知症経過型", "B.認知症経過型", "2.Ⅰ型")
                End If

                '介護予防短期医療　ゆ予医　ゆ予医
                'jig15_事業所情報
                iサービスコード = 26
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The preventive medical short stay uses the identical eighteen-index layout
                    ' with a 予) name prefix, so indexes mean the same facility in both kinds.
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(0), "予)病院療養Ⅰ型センター", "1.病院療養型", "2.Ⅰ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(1), "予)病院療養Ⅱ型センター", "1.病院療養型", "3.Ⅱ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(2), "予)病院療養Ⅲ型センター", "1.病院療養型", "4.Ⅲ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(3), "予)ユニット病院療養型センター", "6.ユニット型病院療養型", "2.Ⅰ型")

                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(4), "予)病院経過Ⅰ型センター", "A.病院経過型", "2.Ⅰ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(5), "予)病院経過Ⅱ型センター", "A.病院経過型", "3.Ⅱ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(6), "予)ユニット病院経過型センター", "C.ユニット型病院経過型", "2.Ⅰ型")


                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(7), "予)診療所Ⅰ型", "2.診療所療養型", "1.Ⅰ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(8), "予)診療所Ⅱ型", "2.診療所療養型", "2.Ⅱ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(9), "予)ユニット診療所", "7.ユニット型診療所療養型", "2.Ⅰ型")

                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(10), "予)認知症疾患型(大学病院)", "3.認知症疾患型", "5.Ⅰ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(11), "予)認知症疾患型(一般病院Ⅱ)", "3.認知症疾患型", "6.Ⅱ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(12), "予)認知症疾患型(一般病院Ⅲ)", "3.認知症疾患型", "7.Ⅲ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(13), "予)認知症疾患型(一般病院Ⅳ)", "3.認知症疾患型", "8.Ⅳ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(14), "予)認知症疾患型(一般病院Ⅴ)", "3.認知症疾患型", "9.Ⅴ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(15), "予)ユニット型認知症(大学病院)", "8.ユニット型認知症疾患型", "1.Ⅰ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(16), "予)ユニット型認知症(一般病院)", "8.ユニット型認知症疾患型", "2.Ⅱ型")
                    set26予防短期医療_事業所情報(ado, iサービスコード, jig15_事業所情報(17), "予)認知症経過型", "B.認知症経過型", "2.Ⅰ型")
                End If


                '特定施設　ま特定　ま特定
                jig = Nothing
                iサービスコード = 27
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The 特定施設 short stay uses office 0 as a care-only fee-based home, with no
                    ' night nursing and 処遇改善 at 加算Ⅱ.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ショートステイセンター"
                        .詳細_短期特定施設_施設区分 = "1.有料老人ホーム（介護専用型）"
                        .詳細_短期特定施設_職員欠員 = cVal._1なし
                        .詳細_短期特定施設_夜間看護体制 = cVal._1対応不可
                        .詳細_短期特定施設_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If
                '地域密着型特定施設　み地特　み地特
                jig = Nothing
                iサービスコード = 28
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The community-based 特定施設 uses the same settings as kind 27, on its own
                    ' kind-28 fields of the same office 0 object.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ショートステイセンター"
                        .詳細_短期地域密着型特定施設_施設区分 = "1.有料老人ホーム（介護専用型）"
                        .詳細_短期地域密着型特定施設_職員欠員 = cVal._1なし
                        .詳細_短期地域密着型特定施設_夜間看護体制 = cVal._1対応不可
                        .詳細_短期地域密着型特定施設_介護職員処遇改善加算 = cVal._2加算Ⅱ

                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                'GH　む(居)GH む(居)GH

                'jig15_事業所情報
                iサービスコード = 38
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The group home short stay uses office 0 as Ⅰ型 and office 1 as Ⅱ型. Both use
                    ' the 基準型 night condition, and every optional addition is off.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ショートステイⅠセンター"

                        .詳細_短期痴呆共同_施設区分 = "1.Ⅰ型"
                        .詳細_短期痴呆共同_職員欠員 = cVal._1なし
                        .詳細_短期痴呆共同_夜間勤務条件 = "1.基準型"
                        .詳細_短期痴呆共同_夜間ケア加算 = cVal._1なし
                        .詳細_短期痴呆共同_医療連携体制 = cVal._1対応不可
                        .詳細_短期痴呆共同_若年性認知症利用者受入加算 = cVal._1なし
                        .詳細_短期痴呆共同_サービス提供体制強化加算 = cVal._1なし
                        .詳細_短期痴呆共同_介護職員処遇改善加算 = cVal._2加算Ⅱ


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                    jig = jig15_事業所情報(1)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ショートステイⅡセンター"

                        .詳細_短期痴呆共同_施設区分 = "2.Ⅱ型"
                        .詳細_短期痴呆共同_職員欠員 = cVal._1なし
                        .詳細_短期痴呆共同_夜間勤務条件 = "1.基準型"
                        .詳細_短期痴呆共同_夜間ケア加算 = cVal._1なし
                        .詳細_短期痴呆共同_医療連携体制 = cVal._1対応不可
                        .詳細_短期痴呆共同_若年性認知症利用者受入加算 = cVal._1なし
                        .詳細_短期痴呆共同_サービス提供体制強化加算 = cVal._1なし
                        .詳細_短期痴呆共同_介護職員処遇改善加算 = cVal._2加算Ⅱ


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If
                '予防
                'jig15_事業所情報
                iサービスコード = 39
                If i作成_サービス種類List(iサービスコード) = True Then
                    ' The preventive group home short stay repeats the Ⅰ型/Ⅱ型 split on offices 0
                    ' and 1. There is no medical-cooperation field, unlike kind 38.
                    jig = jig15_事業所情報(0)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ショートステイⅠセンター"

                        .詳細_介護予防短期痴呆共同_施設区分 = "1.Ⅰ型"
                        .詳細_介護予防短期痴呆共同_職員欠員 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_夜間勤務条件 = "1.基準型"
                        .詳細_介護予防短期痴呆共同_夜間ケア加算 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_若年性認知症利用者受入加算 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_サービス提供体制強化加算 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_介護職員処遇改善加算 = cVal._2加算Ⅱ


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With

                    jig = jig15_事業所情報(1)
                    With jig
                        .サービス種類nn_種類(iサービスコード) = True
                        .サービス種類nn_名称(iサービスコード) = c請求_基本.Getサービス種類名称(iサービスコード, en.Getサービス種類名称_オプション.短縮名) & "ショートステイⅡセンター"

                        .詳細_介護予防短期痴呆共同_施設区分 = "2.Ⅱ型"
                        .詳細_介護予防短期痴呆共同_職員欠員 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_夜間勤務条件 = "1.基準型"
                        .詳細_介護予防短期痴呆共同_夜間ケア加算 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_若年性認知症利用者受入加算 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_サービス提供体制強化加算 = cVal._1なし
                        .詳細_介護予防短期痴呆共同_介護職員処遇改善加算 = cVal._2加算Ⅱ


                        For Each dr As FCLib.cAdo In New FCLib.SelectUpdate("M_登録情報_サービス事業者", FCLib.mV4_Ado.SQL_検索_更新キー(.更新キー, False), ado)
                            .SaveData_Extra(dr, False)
                            dr.Save_1レコード(jig, Nothing)
                        Next
                    End With
                End If

                ' Called once per run with the locked connection, after every selected kind's
                ' office records have been written and before any schedule is generated.
                mCashManager.Update管理情報_事業所情報(ado)

                '訪問介護スケジュールの作成
                If i作成_サービス種類List(11) Then
                    ' Each creator receives the offices configured for its kind, the running
                    ' count, the creating office, a pair of tag strings unique to the kind, and
                    ' the progress dialog.
                    create11_訪問介護スケジュール(ado, i作成年月, { _
                                                                  jig15_事業所情報(0) _
                                                                  }, i作成数, data事業所_作成者, "あ訪介", "ｱﾎｳｶｲ", f)
                    ' Stops once i作成数 exceeds 999. For example, a count of 1000 here skips every
                    ' later kind and goes straight to UnLockDB. Only the two home help kinds are
                    ' followed by this check.
                    If i作成数 > 999 Then Exit While
                End If
                '介護予防訪問介護スケジュールの作成
                If i作成_サービス種類List(61) Then
                    ' Both preventive home help offices are passed: office 0 without the
                    ' responsible-person reduction and office 1 with it.
                    create61_予防訪問介護スケジュール(ado, i作成年月, { _
                                                                  jig15_事業所情報(0), jig15_事業所情報(1) _
                                                                  }, i作成数, data事業所_作成者, "い予訪介", "ｲﾖﾎｳｶｲ", f)
                    If i作成数 > 999 Then Exit While
                End If
                '訪問入浴　え訪浴　え訪浴
                If i作成_サービス種類List(12) Then
                    create12_訪問入浴スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                                               , "え訪浴", "ｴﾎｳﾖｸ", f)
                End If
                '介護予防訪問入浴　お予訪浴　お予訪浴
                If i作成_サービス種類List(62) Then
                    create62_予防訪問入浴スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                                               , "お予訪浴", "ｵﾖﾎｳﾖｸ", f)
                End If

                '訪問看護　か訪看　か訪看
                If i作成_サービス種類List(13) Then
                    ' The Boolean argument separates care from preventive use of a shared creator.
                    ' Kind 13 passes False and kind 63 passes True, and the same applies to the
                    ' pairs 14/64, 73/75, 72/74, 31/34, 21/24, 22/25, 23/26 and 38/39.
                    create13_63_訪問看護スケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1)}, i作成数, data事業所_作成者, False _
                                               , "か訪看", "ｶﾎｳｶﾝ", f)

                    ' Kind 13 also creates rehab-only nursing visits on office 0. It then creates
                    ' 定期巡回-only visits on office 0, the only office carrying the 定期巡回 link flag.
                    create13_63_訪問看護_リハビリ専用(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者, False _
                                               , "き訪看", "ｷﾎｳｶﾝ", f)

                    create13_訪問看護_定期巡回専用(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                                                , "く訪看", "ｸﾎｳｶﾝ", f)
                End If
                '介護予防訪問看護　け予看　け予看
                If i作成_サービス種類List(63) Then
                    ' Preventive nursing passes the same station and clinic offices with True. It
                    ' adds only the rehab-only variant, not the 定期巡回 one.
                    create13_63_訪問看護スケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1)}, i作成数, data事業所_作成者, True _
                                               , "け予看", "ｹﾖﾎｳｶﾝ", f)
                    '予防リハビリテーション
                    create13_63_訪問看護_リハビリ専用(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者, True _
                                               , "こ予看", "ｺﾖﾎｳｶﾝ", f)

                End If

                '訪問リハ　さ訪リ　さ訪リ
                If i作成_サービス種類List(14) Then
                    ' Both rehab offices are passed: office 0 as hospital or clinic and office 1
                    ' as 介護老人保健施設.
                    create14_64_訪問リハスケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1)}, i作成数, data事業所_作成者, False _
                                               , "さ訪リ", "ｻﾎｳﾘ", f)

                End If
                '介護予防訪問リハ　し予リ　し予リ
                If i作成_サービス種類List(64) Then
                    create14_64_訪問リハスケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1)}, i作成数, data事業所_作成者, True _
                                               , "し予リ", "ｼﾖﾎｳﾘ", f)

                End If

                '小規模多機能　す小多　す小多
                If i作成_サービス種類List(73) Then
                    ' Small multi-function care and its preventive kind share one creator on
                    ' office 0, whose start date was set to the first of the creation month.
                    create73_75_小規模多機能スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者, False _
                                               , "す小多", "ｽｼｮｳｷﾎﾞ", f)
                End If
                '予防
                '予防小規模多機能　せ予小　せ予小
                If i作成_サービス種類List(75) Then
                    create73_75_小規模多機能スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者, True _
                                               , "せ予小", "ｾﾖｼｮｳｷﾎﾞ", f)
                End If

                '複合型サービス　そ複合　そ複合
                If i作成_サービス種類List(77) Then
                    create77_複合型サービススケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                                               , "そ複合", "ｿﾌｸｺﾞｳ", f)
                End If
                '通所介護　た通所　た通所
                If i作成_サービス種類List(15) Then
                    ' Offices 0 to 4 are passed in configuration order: small, normal, large Ⅰ,
                    ' large Ⅱ, then the 療養 day service.
                    create15_通所介護スケジュール(ado, i作成年月 _
                                               , { _
                                                   jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), jig15_事業所情報(3), jig15_事業所情報(4) _
                                                   }, i作成数, data事業所_作成者 _
                                               , "た通所", "ﾀﾂｳｼｮ", f)

                End If
                '予防
                '介護予防通所介護　ち予通所　ち予通所
                If i作成_サービス種類List(65) Then
                    create65_予防通所介護スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                                             , "ち予通所", "ﾁﾖﾂｳｼｮ", f)
                End If

                '認知症対応型通所介護　つ認通　つ認通
                If i作成_サービス種類List(72) Then
                    ' The dementia day-care creator receives the single, attached and
                    ' group-home-based offices, indexes 0 to 2.
                    create72_74_認知通所スケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2)}, i作成数, data事業所_作成者, False _
                                                 , "つ認通", "ﾂﾆﾝﾂｳ", f)

                End If

                '予防
                '予防認知症対応型通所介護　て予認　て予認
                If i作成_サービス種類List(74) Then
                    create72_74_認知通所スケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2)}, i作成数, data事業所_作成者, True _
                                                 , "て予認", "ﾃﾖﾆﾝﾂｳ", f)
                End If

                '通所リハ　な通リ　な通リ
                If i作成_サービス種類List(16) Then
                    ' All six day-rehab offices are passed: three hospital or clinic scales first,
                    ' then the three 老健 scales.
                    create16_通所リハスケジュール(ado, i作成年月, _
                                               {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), _
                                                jig15_事業所情報(3), jig15_事業所情報(4), jig15_事業所情報(5) _
                                                }, i作成数, data事業所_作成者 _
                        , "な通リ", "ﾅﾂｳﾘ", f)
                End If
                '予防
                '介護予防通所リハ　に予通リ　に予通リ
                If i作成_サービス種類List(66) Then
                    ' Preventive day rehab passes only the two offices configured for kind 66.
                    create66_予防通所リハスケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1)}, i作成数, data事業所_作成者 _
                        , "に予通リ", "ﾆﾖﾂｳﾘ", f)
                End If

                '居宅療養管理指導　は療養　は療養
                If i作成_サービス種類List(31) Then
                    ' Home medical management uses office 0 for both kinds, told apart by the
                    ' Boolean.
                    create31_34_居宅療養スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者, False _
                       , "は療養", "ﾊﾘｮｳﾖｳ", f)
                End If
                '予防
                '介護予防居宅療養管理指導　ひ予療　ひ予療
                If i作成_サービス種類List(34) Then
                    create31_34_居宅療養スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者, True _
                       , "ひ予療", "ﾋﾖﾘｮｳ", f)
                End If

                '夜間　ふ夜間　ふ夜間
                If i作成_サービス種類List(71) Then
                    ' Night home help and 定期巡回 each pass office 0 only, matching their
                    ' configuration above.
                    create71_夜間訪問スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                       , "ふ夜間", "ﾌﾔｶﾝ", f)
                End If
                '定期　ほ定期
                If i作成_サービス種類List(76) Then
                    create76_定期巡回スケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                       , "ほ定期", "ﾎﾃｲｷ", f)
                End If

                '---------------------------------------------

                '短期生活スケジュールの作成
                If i作成_サービス種類List(21) Then
                    ' All four short-stay life-care offices are passed in the order single,
                    ' attached, single unit, attached unit.
                    create21_24短期生活スケジュール(ado, i作成年月 _
                        , {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), jig15_事業所情報(3)} _
                        , i作成数, data事業所_作成者, False _
                        , "ら短期", "ﾗﾀﾝｷ", f)
                End If
                '予防
                '介護予防短期生活スケジュールの作成
                If i作成_サービス種類List(24) Then
                    create21_24短期生活スケジュール(ado, i作成年月 _
                        , {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), jig15_事業所情報(3)} _
                        , i作成数, data事業所_作成者, True _
                        , "り予短", "ﾘﾖﾎﾞｳﾀﾝｷ", f)
                End If

                '短期老健　る短老　る短老
                If i作成_サービス種類List(22) Then
                    ' All twelve 老健 offices are passed, 従来型 indexes 0 to 5 followed by 在宅強化型
                    ' indexes 6 to 11.
                    create22_25短期老健スケジュール(ado, i作成年月 _
                                                    , {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), jig15_事業所情報(3) _
                                                                    , jig15_事業所情報(4), jig15_事業所情報(5), jig15_事業所情報(6), jig15_事業所情報(7) _
                                                                    , jig15_事業所情報(8), jig15_事業所情報(9), jig15_事業所情報(10), jig15_事業所情報(11) _
                                                       }, i作成数, data事業所_作成者, False _
                                                    , "る短老", "ﾙﾀﾝｷﾛｳｹﾝ", f)

                    ' The day-return 老健 short stay uses office 0 alone, the 従来型 Ⅰ facility.
                    create22_老健_日帰りショート(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                        , "る老特", "ﾙﾝ", f)
                End If
                '予防
                '介護予防短期老健　れ予老　れ予老
                If i作成_サービス種類List(25) Then
                    create22_25短期老健スケジュール(ado, i作成年月 _
                                                    , {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), jig15_事業所情報(3) _
                                                                    , jig15_事業所情報(4), jig15_事業所情報(5), jig15_事業所情報(6), jig15_事業所情報(7) _
                                                                    , jig15_事業所情報(8), jig15_事業所情報(9), jig15_事業所情報(10), jig15_事業所情報(11) _
                                                       }, i作成数, data事業所_作成者, True _
                                                    , "れ予老", "ﾚﾖﾎﾞｳﾀﾝｷﾛｳｹﾝ", f)

                End If

                '短期医療　や医　や医
                If i作成_サービス種類List(23) Then
                    ' All eighteen medical short-stay offices are passed in index order.
                    create23_26短期医療スケジュール(ado, i作成年月 _
                           , {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), jig15_事業所情報(3) _
                                           , jig15_事業所情報(4), jig15_事業所情報(5), jig15_事業所情報(6), jig15_事業所情報(7) _
                                           , jig15_事業所情報(8), jig15_事業所情報(9), jig15_事業所情報(10), jig15_事業所情報(11) _
                                           , jig15_事業所情報(12), jig15_事業所情報(13), jig15_事業所情報(14), jig15_事業所情報(15) _
                                           , jig15_事業所情報(16), jig15_事業所情報(17) _
                              }, i作成数, data事業所_作成者, False _
                           , "や医", "ﾔﾀﾝｷｲﾘｮｳ", f)

                    ' The day-return medical short stay passes offices 0, 7 and 10. These are the
                    ' hospital 療養 Ⅰ型, the clinic Ⅰ型 and the dementia type at a university
                    ' hospital, one from each main facility group.
                    create23_医療_日帰りショート(ado, i作成年月 _
                        , {jig15_事業所情報(0), jig15_事業所情報(7), jig15_事業所情報(10)}, i作成数, data事業所_作成者 _
                        , "や医特", "ﾔﾝﾀﾝｷｲﾘｮｳ", f)
                End If

                '予防
                '介護予防短期医療　ゆ予医　ゆ予医
                If i作成_サービス種類List(26) Then
                    ' The preventive medical short stay passes the same eighteen indexes with
                    ' True.
                    create23_26短期医療スケジュール(ado, i作成年月 _
                           , {jig15_事業所情報(0), jig15_事業所情報(1), jig15_事業所情報(2), jig15_事業所情報(3) _
                                           , jig15_事業所情報(4), jig15_事業所情報(5), jig15_事業所情報(6), jig15_事業所情報(7) _
                                           , jig15_事業所情報(8), jig15_事業所情報(9), jig15_事業所情報(10), jig15_事業所情報(11) _
                                           , jig15_事業所情報(12), jig15_事業所情報(13), jig15_事業所情報(14), jig15_事業所情報(15) _
                                           , jig15_事業所情報(16), jig15_事業所情報(17) _
                              }, i作成数, data事業所_作成者, True _
                           , "ゆ予医", "ﾕﾖﾎﾞｳﾀﾝｷｲﾘｮｳ", f)

                End If

                '特定施設　ま特定
                If i作成_サービス種類List(27) Then
                    ' The 特定施設 short stays and the group home short stays each pass only the
                    ' offices configured for them above.
                    create27_特定施設ショートスケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                       , "ま特定", "ﾏﾄｸﾃｲ", f)

                End If
                '地域密着型特定施設　み地特　み地特
                If i作成_サービス種類List(28) Then
                    create28_地域特定施設ショートスケジュール(ado, i作成年月, {jig15_事業所情報(0)}, i作成数, data事業所_作成者 _
                       , "み地特", "ﾐﾁｲｷﾄｸﾃｲ", f)

                End If


                'GH　むGH
                If i作成_サービス種類List(38) Then
                    create38_39GHショートスケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1)}, i作成数, data事業所_作成者, False _
                        , "むGH", "ﾑGH", f)
                End If
                '予防
                '予防GH　め予GH　め予GH
                If i作成_サービス種類List(39) Then
                    create38_39GHショートスケジュール(ado, i作成年月, {jig15_事業所情報(0), jig15_事業所情報(1)}, i作成数, data事業所_作成者, True _
                        , "め予GH", "ﾒﾖGH", f)
                End If

                ' This ends the single pass; normal completion and the early Exit While both
                ' continue at UnLockDB.
                Exit While
            End While


            ' The lock is released only on normal completion or after an early Exit While.
            mLock.UnLockDB(ado)

        Catch ex As Exception
            ' Any exception cancels the lock and is shown to the user. It is not rethrown, so
            ' execution continues after the Try block.
            mLock.CancelLockDB(ado)
            MsgBox("エラーあり " & ex.Message)

        Finally
            ' The progress dialog is closed on every path out of the locked phase.
            f.Close()
        End Try

        ' This post-processing runs whether the locked phase succeeded or failed.
        Call s_doデータ登録後の処理(ado)

        ' The creation month is shown in Japanese era form. Answering No ends the method here,
        ' with only weekly schedules and office settings created.
        If MsgBox("続けて、" & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), False) & "分の月間スケジュールを作成します。続行しますか？", _
                    MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' A new dialog is created because the first one was closed in the Finally above.
        f = New d請求計算_進行状況
        f.Show(Me)
        Try

        '作成した週間予定から月間予定を展開
        create週間から月間へ展開(ado, i作成年月, f)

        ' The current month is processed in the order monthly plan, then per-month actual info,
        ' then actual schedules, then billing, all for i作成年月 on the same connection.
        create実績月単位情報を予定から作成(ado, i作成年月, f)
        create実績スケジュールを予定から作成(ado, i作成年月, f)
        do請求計算(ado, i作成年月, f)


        '翌月への複写
        Dim i翌月 As Integer = fc.d日付関係.西暦YM_Int翌月または前月(i作成年月, 1)
        ' The target is the month after i作成年月, computed with offset 1. Exit Sub here still runs
        ' the Finally below and closes the dialog, but skips the last s_doデータ登録後の処理 call.
        If MsgBox("翌月 " & fc.d日付関係.和暦YM(fc.d日付関係.西暦YM_Int2Date月初(i翌月), False) & " へ複写しますか？", _
                  MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If


        ' For the next month, the weekly schedules are copied first and expanded to a monthly
        ' plan. The monthly schedules are then copied, and per-month actual info and billing are
        ' built for i翌月.
        create週間スケジュール複写_当月から翌月へ(ado, i翌月, f)

        '作成した週間予定から月間予定を展開
        create週間から月間へ展開(ado, i翌月, f)

        create月間スケジュール複写_当月から翌月へ(ado, i翌月, f)

        create実績月単位情報を予定から作成(ado, i翌月, f)

        do請求計算(ado, i翌月, f)
        Finally

        ' There is no Catch in this block. An exception from any second-phase step closes the
        ' dialog and then leaves the method, skipping the final post-processing call.
        f.Close()

        End Try
        ' Reached only when the copy into the following month has run through to billing without
        ' an exception.
        Call s_doデータ登録後の処理(ado)
    End Sub

End Class
