' mCashManager's look-ups for the balloons: a 保険外サービス's 課金コード by its 更新キー (保険外 balloon) and the 訪問看護 office linked with a 定期巡回 one (訪問看護 service choice).

Namespace Global.FCLib
    Partial Public Module mCashManager
        ''' <summary>The 課金コード of the old (before 2019-10) non-insurance service with that 更新キー; "" when none has it.</summary>
        Public Function Get保険外サービスコード_From更新キー(ByVal i更新キー As String) As String
            If Not mIs旧課金Loaded Then Load旧課金情報(fc.__キャッシュ読込み専用_AdoObj)
            For Each w As Global.FirstCareV5.cデータ_登録_保険外サービス In mHokengaiServiceArray
                If w.更新キー = i更新キー Then Return w.課金コード
            Next
            Return ""
        End Function

        ''' <summary>The 課金コード of the non-insurance service (from 2019-10) with that 更新キー; "" when none has it.</summary>
        Public Function Get保険外サービスコード_From更新キー_201910(ByVal i更新キー As String) As String
            If Not mIs課金Loaded Then Load課金情報(fc.__キャッシュ読込み専用_AdoObj)
            For Each w As Global.FirstCareV5.cデータ_登録_保険外サービス_201910 In mHokengaiService_201910Array
                If w.更新キー = i更新キー Then Return w.課金コード
            Next
            Return ""
        End Function

        ''' <summary>
        ''' The first 訪問看護 (13) office whose setting says it works with a 定期巡回・随時対応型訪問介護看護 office;
        ''' Nothing when no office does.
        ''' </summary>
        Public Function f_Find訪問看護_定期巡回連携あり() As Global.FirstCareV5.cCashJigyosyo
            EnsureLoaded()
            For Each j As Global.FirstCareV5.cCashJigyosyo In mJigyosyoJoho_V2
                If "" = j.get__Find事業所情報("13").PK_事業所 Then Continue For
                If j.詳細_訪問看護_施設区分_定期巡回随時訪問介護看護事業所と連携 Then Return j
            Next
            Return Nothing
        End Function
    End Module
End Namespace
