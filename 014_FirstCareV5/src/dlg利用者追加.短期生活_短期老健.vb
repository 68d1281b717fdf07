' Written from the test-data callers in dlg利用者追加 (s_createテストデータ_平成26年度4月版) and the sibling creators
' create23_26短期医療スケジュール and create27_特定施設ショートスケジュール; codes come from Ver4対応_サービスコード.Get_21/22/24/25_ServiceCode.
Option Strict Off
Option Explicit On

Partial Public Class dlg利用者追加

    Private Shared ReadOnly m短期_居住の種類 As String() = {"1.従来型個室", "2.多床室", "3.ユニット型個室", "4.ユニット型個室的多床室"}

    ''' <summary>
    ''' 短期生活（21）／介護予防短期生活（24）のテスト利用者を作る。事業所ごと・居住の種類ごと・要介護（要支援）度ごと・
    ''' 処遇改善と提供体制の組ごとに一人、月単位情報と一日の短期入所スケジュールを作る。サービスコードは事業所の体制
    ''' （施設区分・ユニットケア体制・職員欠員・夜間勤務条件）から Get_21/Get_24_ServiceCode で求め、事業所の施設区分に
    ''' 合わない居住の種類は作らない。
    ''' </summary>
    Private Sub create21_24短期生活スケジュール(ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer,
                                               ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer,
                                               ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal is予防 As Boolean,
                                               ByVal i姓 As String, ByVal i姓_カナ As String,
                                               ByVal dlg As d請求計算_進行状況)
        create短期入所系スケジュール(adoObj, i作成年月, i事業所情報List, io利用者連続登録時の基数, i居宅介護支援事業所キャッシュ,
                                   If(is予防, 24, 21), i姓, i姓_カナ, dlg)
    End Sub

    ''' <summary>
    ''' 短期老健（22）／介護予防短期老健（25）のテスト利用者を作る。作り方は create21_24短期生活スケジュール と同じで、
    ''' サービスコードは事業所の体制（施設区分・人員区分・ユニットケア体制・職員欠員・夜間勤務条件）から
    ''' Get_22/Get_25_ServiceCode で求める（日帰りショートは create22_老健_日帰りショート が作る）。
    ''' </summary>
    Private Sub create22_25短期老健スケジュール(ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer,
                                               ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer,
                                               ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal is予防 As Boolean,
                                               ByVal i姓 As String, ByVal i姓_カナ As String,
                                               ByVal dlg As d請求計算_進行状況)
        create短期入所系スケジュール(adoObj, i作成年月, i事業所情報List, io利用者連続登録時の基数, i居宅介護支援事業所キャッシュ,
                                   If(is予防, 25, 22), i姓, i姓_カナ, dlg)
    End Sub

    ''' <summary>21/22/24/25 のサービスコードを事業所の体制から求める。作れない組み合わせは oMsg に理由が入る。</summary>
    Private Shared Sub get短期入所系_サービスコード(ByVal iサービス種類 As Integer, ByVal i日付 As Date, ByVal i居住の種類 As String,
                                              ByVal i要介護度 As String, ByVal i事業所 As cCashJigyosyo,
                                              ByRef o名称 As String, ByRef oコード As String, ByRef oMsg As String)
        Dim iYYYYMM As Integer = FCLib.fc.d日付関係.西暦YM_Int(i日付)
        Dim s減算 As String = cVal._1なし
        Select Case iサービス種類
            Case 21
                Ver4対応_サービスコード.Get_21_ServiceCode(i日付, i居住の種類, s減算, i要介護度, "", "", o名称, oコード, oMsg,
                    i事業所.f_Get事象優先_事業所体制_施設区分(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス種類, iYYYYMM),
                    i事業所.f_Get事象優先_事業所体制_職員欠員(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス種類, iYYYYMM))
            Case 24
                Ver4対応_サービスコード.Get_24_ServiceCode(i日付, i居住の種類, s減算, i要介護度, "", "", o名称, oコード, oMsg,
                    i事業所.f_Get事象優先_事業所体制_施設区分(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス種類, iYYYYMM),
                    i事業所.f_Get事象優先_事業所体制_職員欠員(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス種類, iYYYYMM))
            Case 22
                Ver4対応_サービスコード.Get_22_ServiceCode(i日付, i居住の種類, s減算, i要介護度, False, "", "", "", o名称, oコード, oMsg,
                    i事業所.f_Get事象優先_事業所体制_施設区分(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_短期老健_人員区分(iサービス種類, iYYYYMM),
                    i事業所.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_職員欠員(iサービス種類, iYYYYMM),
                    i事業所.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス種類, iYYYYMM))
            Case 25
                Ver4対応_サービスコード.Get_25_ServiceCode(i日付, i居住の種類, s減算, i要介護度, "", "", o名称, oコード, oMsg,
                    i事業所.f_Get事象優先_事業所体制_施設区分(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_短期老健_人員区分(iサービス種類, iYYYYMM),
                    i事業所.f_Get事象優先_事業所体制_短期系_ユニットケア体制(iサービス種類, iYYYYMM), i事業所.f_Get事象優先_事業所体制_職員欠員(iサービス種類, iYYYYMM),
                    i事業所.f_Get事象優先_事業所体制_短期系_夜間勤務条件(iサービス種類, iYYYYMM))
        End Select
        If "" = oMsg AndAlso "" = oコード Then oMsg = "サービスコード取得不可 - " & o名称
    End Sub

    Private Sub create短期入所系スケジュール(ByVal adoObj As FCLib.cAdo, ByVal i作成年月 As Integer,
                                         ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer,
                                         ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal iサービス種類 As Integer,
                                         ByVal i姓 As String, ByVal i姓_カナ As String,
                                         ByVal dlg As d請求計算_進行状況)
        Dim 新規利用者基数 As Integer = 13
        Dim is予防 As Boolean = (24 = iサービス種類 OrElse 25 = iサービス種類)
        Dim タイトル要支援要介護 As String = If(is予防, "要支援", "要介護")
        Dim 段数 As String() = If(is予防, New String() {"１", "２"}, New String() {"１", "２", "３", "４", "５"})
        Dim サービス種類名 As String = c請求_基本.Getサービス種類名称(iサービス種類, en.Getサービス種類名称_オプション.番号つき, False)
        Dim d月初 As Date = FCLib.fc.d日付関係.西暦YM_Int2Date月初(i作成年月)

        If dlg IsNot Nothing Then
            dlg.pbar進行状況.Value = 0
            dlg.Total利用者数 = i事業所情報List.Length * m短期_居住の種類.Length * 段数.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        For i事業所 As Integer = 0 To i事業所情報List.Length - 1
            Dim c事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i事業所情報List(i事業所).PK_サービス事業者)
            For i居住 As Integer = 0 To m短期_居住の種類.Length - 1
                For i段数 As Integer = 0 To 段数.Length - 1
                    Dim s名称 As String = ""
                    Dim sコード As String = ""
                    Dim sMsg As String = ""
                    get短期入所系_サービスコード(iサービス種類, d月初, m短期_居住の種類(i居住), タイトル要支援要介護 & 段数(i段数), c事業所, s名称, sコード, sMsg)
                    ' The office's facility type does not take this room type (or the master has no such code).
                    If "" <> sMsg Then Continue For

                    For Each 加算情報 As String() In w処遇改善_提供体制加算リスト
                        ' The given name must be unique under i姓: office, room type, level and the first character of each allowance.
                        Dim 必要サービス As String = "事" & Format(i事業所, "00") & "居" & (i居住 + 1) & 段数(i段数) & "処" & Mid(加算情報(0), 1, 1) & "提" & Mid(加算情報(1), 1, 1)
                        Dim 生成PK As String = Format(i事業所, "00") & "ｷｮ" & (i居住 + 1) & "ｶ" & i段数

                        Dim m利用者 As cデータ_利用者_基本 = Nothing
                        If Me.find利用者By氏名(i姓, 必要サービス) Is Nothing Then
                            m利用者 = New cデータ_利用者_基本
                            With m利用者
                                .姓 = i姓
                                .名 = 必要サービス
                                .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                                .名_ﾌﾘｶﾞﾅ = 生成PK
                                .性別 = "女性"
                                .生年月日 = FCLib.DateJp.CDate("昭和5年6月1日")
                                .担当者コード_利用者 = Me.mデータ_職員.SyokuinCode
                                .サービス開始日 = FCLib.fc.d日付関係.翌月または前月(d月初, -1)
                            End With
                            s_create利用者基本情報(adoObj, m利用者)
                            io利用者連続登録時の基数 += 新規利用者基数
                            s_create被保険者証情報(adoObj, m利用者.PK_利用者, False, タイトル要支援要介護 & 段数(i段数), i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)
                            Me.mFK_利用者_新規追加後 = m利用者.PK_利用者

                            If dlg IsNot Nothing Then
                                If dlg.pbar進行状況.Value + 1 <= dlg.pbar進行状況.Maximum Then dlg.pbar進行状況.Value += 1
                                dlg.Refresh()
                                dlg.lblMsg.Text = サービス種類名 & "　" & m利用者.姓 & " " & m利用者.名 & " を作成中..."
                                dlg.lblMsg.Refresh()
                                FCLib.fc._DoEvents()
                            End If
                        Else
                            FCLib.fc._Assert(False, "同一利用者が存在 - " & i姓 & " " & 必要サービス)
                            Continue For
                        End If

                        Dim m請求_月間情報 As New c請求_月単位情報(m利用者.PK_利用者, i作成年月)
                        With m請求_月間情報
                            .PK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0"
                            .XX_状態 = "暫定"
                            .ケアプラン_担当者コード = Me.mデータ_職員.SyokuinCode
                            .ケアプラン_担当者名 = Me.mデータ_職員.氏名
                            .ケアプラン_専門員番号 = Me.mデータ_職員.SenmonCode
                            For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_月単位情報", adoObj)
                                ado.Append()
                                .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                            Next
                        End With

                        Dim m月間DB As New c月間DB_データ
                        With m月間DB
                            .更新キー = System.Guid.NewGuid.ToString
                            .FK_XXメイン = m利用者.PK_利用者 & "_" & i作成年月 & "_0"
                            .PK_XX居宅月間 = .FK_XXメイン & "_" & Format(0, "0000")
                            .FK_利用者 = m利用者.PK_利用者
                            .FK_サービス事業所 = i事業所情報List(i事業所).PK_サービス事業者
                            .対象_XX_介護職員処遇改善加算 = 加算情報(0)
                            .対象_XX_サービス提供体制強化加算 = 加算情報(1)
                            .対象_サービス種類 = サービス種類名
                            ' 対象_短期_居住の種類 is read back from the code name, so it is not set here.
                            ' One-day stay on day 1, as the other short-stay creators make.
                            .サービス開始日時 = FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 1)
                            .サービス終了日時 = Me.set指定日を23時59分59秒付きにする(FCLib.fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 1))
                            .対象_サービスコード名称 = s名称
                            .対象_サービスコード = sコード
                            .対象_短期_送迎 = cVal._1なし
                            .対象_短期_緊急短期入所受入加算 = cVal._1なし
                            .対象_短期_認知症行動心理症状緊急対応 = cVal._1なし
                            .対象_短期_夜勤職員配置 = cVal._1なし
                            .対象_短期_療養食 = cVal._1なし

                            For Each ado As FCLib.cAdo In New FCLib.SelectAppend("T_予定管理_居宅月間", adoObj)
                                ado.Append()
                                m月間DB.SaveData_Ado(ado, FCLib.en.プランまたは実績.プラン)
                                ado.Update()
                            Next
                        End With
                    Next
                Next
            Next
        Next
    End Sub

End Class
