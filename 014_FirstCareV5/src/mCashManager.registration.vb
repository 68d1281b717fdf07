' Written from the callers of the registration screens (c登録_TOP画面, the insurer screens, c登録_総合事業単価設定): the insurer number behind the insurer list's key, the holiday records, the 2019-10 charges' update date and the reload of the 総合事業 unit prices, in the manner of mCashManager.vb and mCashManager.maint.vb. It also holds the reduced-rate food groups (Load軽減税率計算情報).
Imports FirstCareV5

Namespace Global.FCLib

    Partial Public Module mCashManager

        ''' <summary>The 保険者番号 of the cached insurer whose 更新キー is the key (the insurer list's key); "" when none.</summary>
        Public Function Get保険者コード_From更新キー(ByVal i更新キー As String) As String
            EnsureLoaded()
            If i更新キー Is Nothing OrElse "" = i更新キー Then Return ""
            For Each h In mHokensyaJoho
                If h IsNot Nothing AndAlso h.更新キー = i更新キー Then Return h.保険者番号
            Next
            Return ""
        End Function

        ''' <summary>The holiday records of M_登録情報_祝祭日 in date order (read on each call).</summary>
        Public ReadOnly Property mHoliday() As cデータ_登録_祝祭日()
            Get
                Return cデータ_基本.MakeList(Of cデータ_登録_祝祭日)(cデータ_登録_祝祭日.TBL_NAME, "", "[年月日]")
            End Get
        End Property

        ''' <summary>The newest 最終更新日 of the 2019-10 non-insurance services held.</summary>
        Public ReadOnly Property mKakinJohoDate() As Date
            Get
                Dim d As Date = Date.MinValue
                For Each s In mHokengaiService_201910
                    If s IsNot Nothing AndAlso s.最終更新日 > d Then d = s.最終更新日
                Next
                Return d
            End Get
        End Property

        ''' <summary>
        ''' Reads M_登録情報_総合事業単価 again into cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ
        ''' (after a delete on this terminal); all rows are read, since is only the caller's last read.
        ''' </summary>
        Public Sub Load総合事業単価(ByVal since As Date)
            Dim adoObj As cAdo = fc.__キャッシュ読込み専用_AdoObj
            Dim list As New List(Of cデータ_登録情報_総合事業単価)
            adoObj.GetRs_SelectAll("M_登録情報_総合事業単価", "", "")
            Do While Not adoObj.EOF
                Dim w As New cデータ_登録情報_総合事業単価
                w.LoadData_Ado(adoObj)
                list.Add(w)
                adoObj.MoveNext()
            Loop
            cデータ_登録情報_総合事業単価.総合事業単価Listキャッシュ = list
        End Sub

        ''' <summary>the enabled food groups in 軽減税率適用順 (Nothing until Load軽減税率計算情報)</summary>
        Public m食事グループ() As cデータ_登録_食事グループ
        ''' <summary>the charge codes' food groups (Nothing until Load軽減税率計算情報)</summary>
        Public m飲食品軽減税率() As cデータ_登録_飲食品軽減税率

        ''' <summary>
        ''' Reads the food groups and their charge codes again for the reduced-rate totals (after
        ''' the 飲食品軽減税率 screen saves, or on first use).
        ''' </summary>
        Public Sub Load軽減税率計算情報()
            m食事グループ = cデータ_登録_食事グループ.MakeListWithDefault(Nothing, "[軽減税率適用順]").Where(Function(g) Not g.無効).ToArray()
            m飲食品軽減税率 = cデータ_基本.MakeList(Of cデータ_登録_飲食品軽減税率)(cデータ_登録_飲食品軽減税率.TBL_NAME, Nothing, "[課金コード]", "", Nothing)
        End Sub

        ''' <summary>The 2019-10 non-insurance services of the office (FK_サービス事業者), in 課金コード order.</summary>
        Public Function Get保険外サービス情報ArrayBy事業所(ByVal iFK_事業所 As String) As cデータ_登録_保険外サービス_201910()
            Return mHokengaiService_201910.Where(Function(s) s IsNot Nothing AndAlso s.FK_サービス事業者 = iFK_事業所).ToArray()
        End Function

    End Module

End Namespace
