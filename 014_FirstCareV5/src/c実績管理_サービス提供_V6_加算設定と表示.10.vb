' Saves edits from a billing-results screen and supports the screen's list, link and record
' loading. f_db月単位と月間スケジュール更新 writes each edited monthly schedule row back by its update key, logs
' the change, and then revisits service-type 13 rows of the same user, office and month to rewrite
' their service codes. It then saves the monthly-unit rows. f_db請求計算 reruns billing for the users
' in mFK_利用者List behind a progress dialog. The two record builders use close (〆) service start/end
' records to choose which bath or training records are returned, and keep only day-service (通所)
' types.
Imports FCLib
Imports FirstCareV5.ZZZ_ユーザー変更箇所
Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス
#Region "REGION:　CLASS変数"

#End Region
#Region "REGION:　PROPERTY"
#End Region
#Region "REGION:　DB登録処理"

#Region "REGION:　DB登録処理"
    ''' <summary>
    ''' 月間スケジュールと月単位情報を保存
    ''' </summary>
    ''' <returns></returns>
    Private Function f_db月単位と月間スケジュール更新(ByVal adoObj As cAdo) As Boolean

        '更新キーをListを作成する
        Dim FK_利用者List As New cSqlString
        Dim 開始年月 As Integer = 0
        ' Nothing is written when there are no update keys. Each row fetched by key is matched to
        ' the in-memory entry with the same 更新キー, and the inner loop exits at the first match.
        If m更新キーList.IsEmpty = False Then

            For Each ado月間 In New SelectUpdate("T_実績管理_居宅_月間", m更新キーList.Text("更新キー", False, False), adoObj)
                For Each i一覧クラス1 In Me.m全利用者_一覧リスト
                    If ado月間.GetString("更新キー") = i一覧クラス1.月間スケジュール.更新キー Then
                        Dim iデータ更新前 As New c月間DB_データ
                        ' Loads a snapshot of the row before it is overwritten, so the log can
                        ' compare old and new values.
                        iデータ更新前.LoadData_Ado(ado月間, FCLib.en.プランまたは実績.プラン)

                        i一覧クラス1.月間スケジュール.SaveData_Ado(ado月間, FCLib.en.プランまたは実績.プラン)

                        ' Runs after SaveData_Ado and before Update, so the log column it sets is
                        ' stored in the same update as the new values.
                        s_実績スケジュールのLog書込み(ado月間, iデータ更新前, i一覧クラス1.月間スケジュール)

                        ado月間.Update()

                        ' Type 13 rows with a nonzero 対象_13_サービス種別, and type 76 rows, mark their
                        ' user and office for the second pass below.
                        Dim IsLoop As Boolean = _
                            13 = i一覧クラス1.月間スケジュール.Intサービス種類 AndAlso _
                            0 <> fc.ToInt(i一覧クラス1.月間スケジュール.対象_13_サービス種別, False)
                        Dim is地域密着 As Boolean = 76 = i一覧クラス1.月間スケジュール.Intサービス種類

                        If IsLoop OrElse is地域密着 Then
                            ' The user key goes to List and the office key to ExtraList, so the
                            ' pair is read back by the same index in the loop below. 開始年月 keeps
                            ' the year-month of the last matching row.
                            FK_利用者List.Add(i一覧クラス1.月間スケジュール.FK_利用者, "'", ",",
                                              i一覧クラス1.月間スケジュール.FK_サービス事業所)
                            開始年月 = fc.d日付関係.西暦YM_Int(i一覧クラス1.月間スケジュール.サービス開始日時)
                        End If

                        Exit For
                    End If
                Next
            Next
        End If

        '月間スケジュールへの編集内容反映
        If FK_利用者List.IsEmpty = False Then
            Dim iFK_利用者 As String
            Dim iFKサービス事業所 As String
            Dim iSQL_更新キーList As cSqlString
            Dim SQL_Where As String

            Dim is正看護師含む As Boolean

            ' For each user/office pair, this selects that month's schedule rows. It collects the
            ' keys of type 13 rows with a nonzero 対象_13_サービス種別, and notes whether any of them has
            ' 資格者区分 1.
            For icou As Integer = 0 To FK_利用者List.List.Length - 1
                iFK_利用者 = FK_利用者List.List(icou)
                iFKサービス事業所 = FK_利用者List.ExtraList(icou)

                iSQL_更新キーList = New cSqlString

                ' Single quotes in the keys are doubled before being embedded in the SQL text.
                SQL_Where = String.Format("[FK_利用者] = '{0}' And [FK_サービス事業所] = '{1}' And {2}", _
                                   Replace(iFK_利用者, "'", "''"), Replace(iFKサービス事業所, "'", "''"), _
                                  mV4_Ado.SQL_検索_日時を年月YYYYMMで絞込み("", 開始年月))

                ' Reset for each pair, so one user's qualification flag does not carry over to the
                ' next pair.
                is正看護師含む = False

                For Each ado月間 In New SelectUpdate("T_実績管理_居宅_月間", SQL_Where, adoObj)
                    Dim i月間 As New c月間DB_データ
                    i月間.LoadData_Ado(ado月間, FCLib.en.プランまたは実績.プラン)

                    '2013.01(H24.04ｸﾞﾙｰﾌﾟS）
                    If 13 = i月間.Intサービス種類 AndAlso _
                       0 <> fc.ToInt(i月間.対象_13_サービス種別, False) Then
                        '対象のレコードの=キーList取得
                        iSQL_更新キーList.Add(i月間.更新キー, "'", ",", "")
                        ' A single row with 資格者区分 1 sets the flag for every collected row of that
                        ' user and office, and that flag drives the code conversion below.
                        If 1 = fc.ToInt(i月間.対象_13_資格者区分, False) Then is正看護師含む = True

                    End If
                Next

                ' Only the type 13 rows collected above are rewritten. A pair that was marked only
                ' by a type 76 row updates nothing here unless that month also has such type 13
                ' rows.
                If iSQL_更新キーList.IsEmpty = False Then

                    For Each ado月間2 In New SelectUpdate("T_実績管理_居宅_月間", iSQL_更新キーList.Text("更新キー", False, False), adoObj)
                        Dim iサービスコード As String = ado月間2.GetString("対象_サービスコード")
                        Dim iサービス名称 As String = ""
                        Dim i単位 As Integer = 0

                        ' The converted code depends on the row's own 対象_サービス種類 and on the shared
                        ' qualification flag.
                        iサービスコード = f_convert正看護師or准看護師コード_定期巡回がらみのサービス(fc.ToInt(ado月間2.GetString("対象_サービス種類"), False), iサービスコード, is正看護師含む)

                        ' The name is looked up with "13" prefixed to the code, as of the first
                        ' day of 開始年月. It fills iサービス名称 and i単位, and only the name is used.
                        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(
                                fc.d日付関係.西暦YM_Int2Date月初(開始年月) _
                              , "13" & iサービスコード _
                             , iサービス名称 _
                            , i単位 _
                           , Nothing _
                          , "" _
                           )

                        ' A row is written only when conversion changed its code; the code and its
                        ' looked-up name are updated together.
                        If iサービスコード <> ado月間2.GetString("対象_サービスコード") Then
                            ado月間2.SetString("対象_サービスコード", iサービスコード)
                            ado月間2.SetString("対象_サービスコード名称", iサービス名称)
                            ado月間2.Update()
                        End If

                    Next

                End If


            Next
        End If

        ' Monthly-unit rows are saved by the same key-matching pattern, but without logging. The
        ' function returns True on every path.
        If Not Me.m更新キーList_月単位情報.IsEmpty Then
            For Each ado月単位情報 In New SelectUpdate("T_実績管理_月単位情報", m更新キーList_月単位情報.Text("更新キー", False, False), adoObj)
                For Each i一覧クラス1 In Me.m全利用者_一覧リスト
                    If ado月単位情報.GetString("更新キー") = i一覧クラス1.月単位情報.更新キー Then
                        i一覧クラス1.月単位情報.SaveData_Ado(ado月単位情報, FCLib.en.プランまたは実績.プラン)
                        Exit For
                    End If
                Next
            Next
        End If
        Return True
    End Function
    ''' <summary>
    ''' 実績スケジュール編集内容のLOG書込み処理
    ''' </summary>
    ''' <param name="ado"></param>
    ''' <param name="i更新前"></param>
    ''' <param name="i更新後"></param>
    ''' <remarks></remarks>
    Private Sub s_実績スケジュールのLog書込み(ado As cAdo, ByVal i更新前 As c月間DB_データ, ByVal i更新後 As c月間DB_データ)

        ' Builds a change summary such as "Code:A→B;名称:X→Y", where ";" is added only between
        ' entries, and appends it to the row's earlier log text.
        Dim ログ情報 As String = ""
        Dim iAryOld() As String
        Dim iAryNew() As String
        Dim icou As Integer
        If i更新前.対象_サービスコード <> i更新後.対象_サービスコード Then ログ情報 &= "Code:" & i更新前.対象_サービスコード & "→" & i更新後.対象_サービスコード
        If i更新前.対象_サービスコード名称 <> i更新後.対象_サービスコード名称 Then ログ情報 = IIf("" = ログ情報, "", ログ情報 & ";") & "名称:" & i更新前.対象_サービスコード名称 & "→" & i更新後.対象_サービスコード名称
        If i更新前.対象_XX_同一建物居住減算 <> i更新後.対象_XX_同一建物居住減算 Then ログ情報 = IIf("" = ログ情報, "", ログ情報 & ";") & "同減:" & i更新前.対象_XX_同一建物居住減算 & "→" & i更新後.対象_XX_同一建物居住減算
        If i更新前.対象_XX_同一建物居住減算_20人以上or50人以上 <> i更新後.対象_XX_同一建物居住減算_20人以上or50人以上 Then
            ' The 20-or-50-residents reduction change is logged only for the listed two-character
            ' type prefixes, taken from the pre-update service type.
            Dim sサービス種類 As String = Mid(i更新前.対象_サービス種類, 1, 2)
            If sサービス種類 = "11" OrElse
                sサービス種類 = "12" OrElse
                sサービス種類 = "13" OrElse
                sサービス種類 = "14" OrElse
                sサービス種類 = "31" OrElse
                sサービス種類 = "34" OrElse
                sサービス種類 = "62" OrElse
                sサービス種類 = "63" OrElse
                sサービス種類 = "64" OrElse
                sサービス種類 = "71" Then

                ログ情報 = IIf("" = ログ情報, "", ログ情報 & ";") & "同減:" & i更新前.対象_XX_同一建物居住減算_20人以上or50人以上 & "→" & i更新後.対象_XX_同一建物居住減算_20人以上or50人以上
            End If
        End If
        If i更新前.対象_XX_通所_送迎減算 <> i更新後.対象_XX_通所_送迎減算 Then ログ情報 = IIf("" = ログ情報, "", ログ情報 & ";") & "送減:" & i更新前.対象_XX_通所_送迎減算 & "→" & i更新後.対象_XX_通所_送迎減算

        ' The 24 individual items are compared pairwise by position. Each difference is logged as
        ' "old→new" with no label.
        iAryOld = New String() { _
            i更新前.対象_個別項目01, i更新前.対象_個別項目02, i更新前.対象_個別項目03, i更新前.対象_個別項目04, _
            i更新前.対象_個別項目05, i更新前.対象_個別項目06, i更新前.対象_個別項目07, i更新前.対象_個別項目08, _
            i更新前.対象_個別項目09, i更新前.対象_個別項目10, i更新前.対象_個別項目11, i更新前.対象_個別項目12, _
            i更新前.対象_個別項目13, i更新前.対象_個別項目14, i更新前.対象_個別項目15, i更新前.対象_個別項目16, _
            i更新前.対象_個別項目17, i更新前.対象_個別項目18, i更新前.対象_個別項目19, i更新前.対象_個別項目20, _
            i更新前.対象_個別項目21, i更新前.対象_個別項目22, i更新前.対象_個別項目23, i更新前.対象_個別項目24 _
         }

        iAryNew = New String() { _
            i更新後.対象_個別項目01, i更新後.対象_個別項目02, i更新後.対象_個別項目03, i更新後.対象_個別項目04, _
            i更新後.対象_個別項目05, i更新後.対象_個別項目06, i更新後.対象_個別項目07, i更新後.対象_個別項目08, _
            i更新後.対象_個別項目09, i更新後.対象_個別項目10, i更新後.対象_個別項目11, i更新後.対象_個別項目12, _
            i更新後.対象_個別項目13, i更新後.対象_個別項目14, i更新後.対象_個別項目15, i更新後.対象_個別項目16, _
            i更新後.対象_個別項目17, i更新後.対象_個別項目18, i更新後.対象_個別項目19, i更新後.対象_個別項目20, _
            i更新後.対象_個別項目21, i更新後.対象_個別項目22, i更新後.対象_個別項目23, i更新後.対象_個別項目24 _
         }
        For icou = 0 To iAryOld.Length - 1
            If iAryOld(icou) <> iAryNew(icou) Then
                ログ情報 = IIf("" = ログ情報, "", ログ情報 & ";") & iAryOld(icou) & "→" & iAryNew(icou)

            End If
        Next
        ' When every compared field is equal, a placeholder text is logged so the save still
        ' leaves an entry.
        If "" = ログ情報 Then ログ情報 = "<更新あり？>"

        ' The new entry is combined with the pre-update log text and written to the row that the
        ' caller is about to update.
        ado.SetString("ログ更新情報", cデータ_基本.f_Appendログ更新情報_ログ内容はString型(i更新前.ログ更新情報, ログ情報))

    End Sub
#End Region
#End Region
#Region "REGION:　請求計算処理"
    ''' <summary>
    ''' Shows a progress dialog with cancel hidden and sizes its bar to the user count. It
    ''' recalculates actual results for the target month, refreshes each user's cached management
    ''' information, refreshes the main frame timer and closes the dialog. It returns True on every
    ''' path.
    ''' </summary>
    Private Function f_db請求計算() As Boolean

        Dim adoUpd As cAdo
        Dim d請求計算_進行状況 As d請求計算_進行状況
        Dim ret As Boolean = True

        d請求計算_進行状況 = New d請求計算_進行状況
        d請求計算_進行状況.Cancel_Button.Visible = False
        d請求計算_進行状況.Show()

        adoUpd = fc.AdoObj_Upd

        If ret Then
            d請求計算_進行状況.lblMsg.Text = "処理中です..."
            d請求計算_進行状況.lblMsg.Refresh()

            d請求計算_進行状況.pbar進行状況.Value = 0
            d請求計算_進行状況.pbar進行状況.Maximum = Me.mFK_利用者List.List.Length
            d請求計算_進行状況.pbar進行状況.Refresh()

            ' Runs the recalculation for the first day of _p対象年月 in results-only mode.
            c請求_ReCalculator.s_Calc請求計算(Me.mFK_利用者List.List, fc.d日付関係.西暦YM_Int2Date月初(_p対象年月), -1, d請求計算_進行状況, c請求_ReCalculator.月展開モード_予定または両方.実績のみ, Nothing, Nothing)

            For Each 保護者ID As String In mFK_利用者List.List
                mCashManager.Update管理情報_利用者基本(adoUpd, 保護者ID, True)
            Next
        End If

        Run.メインフレームForm.RefreshTimer()


        d請求計算_進行状況.Close()
        d請求計算_進行状況 = Nothing

        Return True

    End Function

#End Region

#Region "REGION:　カテゴリ別共通リスト"
    ''' <summary>
    ''' Defers entirely to the base class.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(PK_Key As String)
        ' An empty key is ignored. Otherwise the key becomes the selected user, the user panel is
        ' refreshed for the target month, and data is reloaded for the currently selected service
        ' type.
        If "" <> PK_Key Then
            mFirstCare_共通情報.Selected利用者Key = PK_Key
            クライアントForm.My利用者パネル1.s_Set利用者情報(PK_Key, _p対象年月)
            s_データ読込み(f_get選択中_サービス種類())
        End If
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        ' The user-information list is shown only on page 1; every other page shows no list.
        If 1 = Run.PageNo Then
            Return en.XXリスト表示.利用者情報リスト
        Else
            Return en.XXリスト表示.リスト表示なし
        End If
    End Function
#End Region

#Region "REGION:　画面ereda再描画"
    ''' <summary>
    ''' Opens the support page through the system helper.
    ''' </summary>
    Private Sub クライアントForm_Link説明Click(sender As Object, e As EventArgs)
        fc.aシステム関係.URLまたはMailで開く("http://support.example/support/605.html")
    End Sub
#End Region
#Region "REGION:　記録情報の読込み"


    ''' <summary>
    ''' サービス〆記録情報の読込み
    ''' </summary>
    ''' <remarks>該当日付にサービス〆情報のある情報のみをDB読込みの対象とする</remarks>
    Private Function f_make入浴記録リストByサービス〆記録の日付に限定( _
                                i記録読込みオプション As en記録読込みオプション _
                                , ByVal iFK_利用者 As String _
                                , ByVal i対象年月日 As Date
                                ) As List(Of cデータ_入浴記録)
        ' In day mode, this finds the users with a close record on that day and returns their bath
        ' records for that day. In month mode, it finds the distinct dates with a close record in
        ' that month and returns bath records on those dates. An empty iFK_利用者 means all users.
        Dim sqlWhere_FK_利用者 As String
        Dim sqlWhere_日付 As String
        Dim cでーた_入浴記録List As New List(Of cデータ_入浴記録)

        sqlWhere_FK_利用者 = ""
        If "" <> iFK_利用者 Then
            sqlWhere_FK_利用者 = String.Format("[FK_利用者] = '{0}'", Replace(iFK_利用者, "'", "''"))
        End If
        sqlWhere_日付 = ""
        'こっちの記録データ読込みは記録レベル3
        If i記録読込みオプション = en記録読込みオプション.年月日_1日 Then

            sqlWhere_日付 = String.Format("[対象年月日] = '{0}'", fc.d日付関係.西暦YMD(i対象年月日))

            ' The " And " joiner is added only when a user condition precedes the date condition.
            If "" <> sqlWhere_FK_利用者 Then sqlWhere_日付 = " And " & sqlWhere_日付
            Dim iFK_利用者List As New cSqlString
            For Each ado As cAdo In New SelectAll(cデータ_サービス開始終了記録._TBL名, sqlWhere_FK_利用者 & sqlWhere_日付 & _
                                                      String.Format(" And [記録区分] = '{0}'", en.enumToString(en.サービス開始終了記録.〆, True)) _
                                                     , "", fc.AdoObj_Seq)
                Dim iサービス開始終了記録 As New cデータ_サービス開始終了記録
                ado.Load_1レコード(iサービス開始終了記録, iサービス開始終了記録.GetType().GetFields())

                ' Add with True skips a value that is already listed, so each user is collected
                ' once.
                If iFK_利用者List.Add(iサービス開始終了記録.FK_利用者, True, "'", ",", "") = False Then Continue For

            Next

            If iFK_利用者List.IsEmpty = False Then

                ' With no user condition, the date condition still lacks a joiner. It gets one
                ' here because it follows the user-key IN list.
                If 0 = InStr(sqlWhere_日付, "And") Then sqlWhere_日付 = " And " & sqlWhere_日付

                For Each ado As cAdo In New SelectAll("T_日常業務_入浴記録", iFK_利用者List.Text("FK_利用者", False, False) & sqlWhere_日付 _
                                                     , "", fc.AdoObj_Seq)
                    Dim i入浴記録 As New cデータ_入浴記録
                    ado.Load_1レコード(i入浴記録, i入浴記録.GetType().GetFields())

                    cでーた_入浴記録List.Add(i入浴記録)

                Next
            End If

        ElseIf i記録読込みオプション = en記録読込みオプション.年月_1ヶ月 Then

            sqlWhere_日付 = mV4_Ado.SQL_検索_日時を年月YYYYMMで絞込み("対象年月日", fc.d日付関係.西暦YM_Int(i対象年月日))

            If "" <> sqlWhere_FK_利用者 Then sqlWhere_日付 = " And " & sqlWhere_日付
            Dim iFK_利用者List As New cSqlString
            For Each ado As cAdo In New SelectAll(cデータ_サービス開始終了記録._TBL名, sqlWhere_FK_利用者 & sqlWhere_日付 & _
                                                      String.Format(" And [記録区分] = '{0}'", en.enumToString(en.サービス開始終了記録.〆, True)) _
                                                     , "", fc.AdoObj_Seq)

                Dim iサービス開始終了記録 As New cデータ_サービス開始終了記録
                ado.Load_1レコード(iサービス開始終了記録, iサービス開始終了記録.GetType().GetFields())

                ' In month mode the list holds dates (YMD) of close records, not user keys.
                If iFK_利用者List.Add(fc.d日付関係.西暦YMD(iサービス開始終了記録.対象年月日), True, "'", ",", "") = False Then Continue For

            Next

            If iFK_利用者List.IsEmpty = False Then

                If 0 = InStr(sqlWhere_日付, "And") Then sqlWhere_日付 = " And " & sqlWhere_日付

                ' The bath query filters on the collected dates, after the user condition when one
                ' was given.
                For Each ado As cAdo In New SelectAll("T_日常業務_入浴記録", sqlWhere_FK_利用者 & iFK_利用者List.Text("対象年月日", IIf("" = sqlWhere_FK_利用者, False, True), False) _
                                                     , "", fc.AdoObj_Seq)
                    Dim i入浴記録 As New cデータ_入浴記録
                    ado.Load_1レコード(i入浴記録, i入浴記録.GetType().GetFields())

                    cでーた_入浴記録List.Add(i入浴記録)

                Next
            End If

        End If

        ' Records whose service type is not a day-service (通所) type are dropped, whatever mode was
        ' used.
        cでーた_入浴記録List.RemoveAll(Function(d) c請求_基本.Is通所系OrNot(d.サービス種類) = False)

        Return cでーた_入浴記録List
    End Function

    Private Function f_make訓練記録リストByサービス〆記録の日付に限定( _
                                 i記録読込みオプション As en記録読込みオプション _
                                 , ByVal iFK_利用者 As String _
                                 , ByVal i対象年月日 As Date
                                 ) As List(Of cデータ_機能訓練記録01_基本)

        ' Mirrors the bath builder for training records, except that records are loaded through
        ' f_Make利用者_機能訓練記録_基本と詳細リスト and then filtered in memory.
        Dim sqlWhere_FK_利用者 As String
        Dim sqlWhere_日付 As String

        Dim cデータ機能訓練記録List As New List(Of cデータ_機能訓練記録01_基本)
        Dim cデータ機能訓練記録List_Filtered As New List(Of cデータ_機能訓練記録01_基本)


        sqlWhere_FK_利用者 = ""
        If "" <> iFK_利用者 Then
            sqlWhere_FK_利用者 = String.Format("[FK_利用者] = '{0}'", Replace(iFK_利用者, "'", "''"))
        End If
        sqlWhere_日付 = ""

        'こっちの記録データ読込みは記録レベル3
        If i記録読込みオプション = en記録読込みオプション.年月日_1日 Then

            sqlWhere_日付 = String.Format("[対象年月日] = '{0}'", fc.d日付関係.西暦YMD(i対象年月日))

            If "" <> sqlWhere_FK_利用者 Then sqlWhere_日付 = " And " & sqlWhere_日付
            Dim iFK_利用者List As New cSqlString
            For Each ado As cAdo In New SelectAll(cデータ_サービス開始終了記録._TBL名, sqlWhere_FK_利用者 & sqlWhere_日付 & _
                                                      String.Format(" And [記録区分] = '{0}'", en.enumToString(en.サービス開始終了記録.〆, True)) _
                                                     , "", fc.AdoObj_Seq)

                Dim iサービス開始終了記録 As New cデータ_サービス開始終了記録
                ado.Load_1レコード(iサービス開始終了記録, iサービス開始終了記録.GetType().GetFields())

                If iFK_利用者List.Add(iサービス開始終了記録.FK_利用者, True, "'", ",", "") = False Then Continue For

            Next

            ' Loads every user's training records for the day, and keeps only those whose user had
            ' a close record.
            cデータ機能訓練記録List = cデータ_機能訓練記録01_基本.f_Make利用者_機能訓練記録_基本と詳細リスト("", i対象年月日)


            If iFK_利用者List.IsEmpty = False Then

                For Each i機能訓練記録01 In cデータ機能訓練記録List
                    If iFK_利用者List.IsFind(i機能訓練記録01.FK_利用者) Then
                        cデータ機能訓練記録List_Filtered.Add(i機能訓練記録01)
                    End If
                Next
            End If

        ElseIf i記録読込みオプション = en記録読込みオプション.年月_1ヶ月 Then

            sqlWhere_日付 = mV4_Ado.SQL_検索_日時を年月YYYYMMで絞込み("対象年月日", fc.d日付関係.西暦YM_Int(i対象年月日))

            If "" <> sqlWhere_FK_利用者 Then sqlWhere_日付 = " And " & sqlWhere_日付
            Dim iFK_利用者List As New cSqlString
            For Each ado As cAdo In New SelectAll(cデータ_サービス開始終了記録._TBL名, sqlWhere_FK_利用者 & sqlWhere_日付 & _
                                                      String.Format(" And [記録区分] = '{0}'", en.enumToString(en.サービス開始終了記録.〆, True)) _
                                                     , "", fc.AdoObj_Seq)

                Dim iサービス開始終了記録 As New cデータ_サービス開始終了記録
                ado.Load_1レコード(iサービス開始終了記録, iサービス開始終了記録.GetType().GetFields())

                If iFK_利用者List.Add(fc.d日付関係.西暦YMD(iサービス開始終了記録.対象年月日), True, "'", ",", "") = False Then Continue For

            Next

            If iFK_利用者List.IsEmpty = False Then

                If 0 = InStr(sqlWhere_日付, "And") Then sqlWhere_日付 = " And " & sqlWhere_日付

                ' Loads from i対象年月日 to one month later minus a day. When i対象年月日 is not the 1st,
                ' that range reaches into the next month, and the year-month check below drops
                ' those extra days.
                cデータ機能訓練記録List = cデータ_機能訓練記録01_基本.f_Make利用者_機能訓練記録_基本と詳細リスト(iFK_利用者, i対象年月日, i対象年月日.AddMonths(1).AddDays(-1))

                For Each i機能訓練記録01 In cデータ機能訓練記録List
                    ' A record is kept only if it falls in the target year-month and its date
                    ' appears among the close-record dates.
                    If fc.d日付関係.西暦YM_Int(i機能訓練記録01.対象年月日) = fc.d日付関係.西暦YM_Int(i対象年月日) _
                        AndAlso iFK_利用者List.IsFind(fc.d日付関係.西暦YMD(i機能訓練記録01.対象年月日)) Then
                        cデータ機能訓練記録List_Filtered.Add(i機能訓練記録01)
                    End If
                Next


            End If

        End If


        cデータ機能訓練記録List_Filtered.RemoveAll(Function(d) c請求_基本.Is通所系OrNot(d.サービス種類) = False)

        Return cデータ機能訓練記録List_Filtered
    End Function

#End Region
#Region "REGION:　登録用文字列を表示用文字列に変換"
    ''' <summary>
    ''' Rewrites 登録用文字列 in place, based on the heading name and the first two characters of the
    ''' service type.
    ''' </summary>
    Private Sub 表示文字列To登録文字列変換(iサービス種類 As String, i見出し名 As String, ByRef 登録用文字列 As String)
        Dim iLeft2modi As String
        If 0 < InStr(i見出し名, "居住減算") Then '居住減算がらみの変換
            iLeft2modi = 登録用文字列
            Select Case Mid(iサービス種類, 1, 2)
                ' For these types the word 減算 is removed, e.g. "abc減算" becomes "abc". For 31 and
                ' 34, only the first character is kept. Other types are left unchanged.
                Case "11", "12", "13", "14", "62", "63", "64", "71"
                    登録用文字列 = Replace(iLeft2modi, "減算", "")

                Case "31", "34"
                    登録用文字列 = Microsoft.VisualBasic.Mid(iLeft2modi, 1, 1)
            End Select

        End If
        If 0 < InStr(i見出し名, "機能向上") Then
            iLeft2modi = 登録用文字列
            ' For A1 before year-month 201810, the value is reduced to あり or なし. In every other
            ' case, numeric 2 maps to "2.加算Ⅱ", 3 maps to "3.加算Ⅰ", and any other result maps to なし.
            If "A1" = Mid(iサービス種類, 1, 2) AndAlso _
                _p対象年月 < 201810 Then
                If cVal.Isあり(iLeft2modi) Then
                    登録用文字列 = cVal._2あり
                Else
                    登録用文字列 = cVal._1なし
                End If
            Else
                Select Case fc.ToInt(iLeft2modi, False)
                    Case 2
                        登録用文字列 = "2.加算Ⅱ"
                    Case 3
                        登録用文字列 = "3.加算Ⅰ"
                    Case Else
                        登録用文字列 = cVal._1なし
                End Select
            End If
        End If

    End Sub
#End Region

#Region "REGION:　SortClassの定義"
    '''<summary>項目ソート用のクラス</summary>
    Partial Private Class c加減算_項目
        ''' <summary>
        ''' 項目情報の概要表示のための文字列取得
        ''' </summary>
        ''' <returns></returns>
        Public Shadows Function ToString() As String
            ' Builds a one-line summary: the heading, the home-care and prevention types ("X "
            ' when 0), the general-program type ("X " when empty), and the property name in
            ' brackets. The selected values follow in order from the start, with no separator.
            Dim rtn As String = ""

            rtn &= "<" & 見出し名 & "> 居宅:" & CStr(IIf(0 = サービス種類_居宅, "X ", サービス種類_居宅)) & _
                   " 予防:" & CStr(IIf(0 = サービス種類_予防, "X ", サービス種類_予防)) & _
                   " 総合事業:" & CStr(IIf("" = サービス種類_総合事業, "X ", サービス種類_総合事業)) & _
                   " 【" & スケジュール_プロパティ名 & "】"

            Dim ienum As cFor(Of String)

            ' Because this member shadows rather than overrides ToString, it runs only when called
            ' through a c加減算_項目 reference.
            ienum = New cFor(Of String)(選択値List, cFor(Of String).en処理順.先頭から)
            For Each Item As String In ienum
                rtn &= Item
            Next

            Return rtn
        End Function
    End Class

#End Region
End Class
