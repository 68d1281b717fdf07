Imports FCLib
Imports FirstCareV5

Namespace Global.FCLib

    ''' <summary>
    ''' Cache of the master data the screens read over and over (users, service offices, staff, own office,
    ''' initial settings, holidays), loaded from the database through fc.AdoObj_Seq and kept in memory.
    ''' K_管理情報 holds one update stamp per master; Update管理情報_* writes the stamp after a save and
    ''' ReloadCashData reloads each master whose stamp differs from the one held (or all with isRefresh).
    ''' A reload raises the master's IsCash更新あり_* flag with the value its side list's キャッシュ自動更新 takes.
    ''' Callers name it mCashManager and FCLib.mCashManager, so it sits in Namespace FCLib inside 014.
    ''' </summary>
    Public Module mCashManager

        Private Const TBL_管理情報 As String = "K_管理情報"

        ''' <summary>one row of a sort: its key and its index in the list sorted</summary>
        Public Structure SORT_DATA
            Public sortKey As String
            Public recNo As Integer
        End Structure

#Region "held data"
        Public mRiyosya() As cCashRiyosya = {}
        Public mDicRiyosya As New Dictionary(Of String, cCashRiyosya)
        ''' <summary>database time of the last user load</summary>
        Public mRiyosyaDate As Date
        Public mJigyosyoJoho_V2() As cCashJigyosyo = {}
        Public mDicJigyosyo As New Dictionary(Of String, cCashJigyosyo)
        Public mSyokuinJoho() As cデータ_ログイン = {}
        Public mJisyaJoho As cデータ_登録_自社情報
        Public m初期値情報 As cデータ_登録_初期値情報

        Public EmptyCashRiyosya As New cCashRiyosya
        Public EmptyCashJigyosyo As New cCashJigyosyo

        Public IsCash更新あり_利用者情報 As en.キャッシュ更新状態 = en.キャッシュ更新状態._キャッシュ更新なし
        Public IsCash更新あり_事業所情報 As en.キャッシュ更新状態 = en.キャッシュ更新状態._キャッシュ更新なし
        Public IsCash更新あり_職員情報 As en.キャッシュ更新状態 = en.キャッシュ更新状態._キャッシュ更新なし
        Public IsCash更新あり_保険者情報 As en.キャッシュ更新状態 = en.キャッシュ更新状態._キャッシュ更新なし

        Public mHokensyaJoho() As cデータ_保険者 = {}
        Private mDicHokensya As New Dictionary(Of String, cデータ_保険者)
        ''' <summary>when the insurer list was last saved on this terminal (K_管理情報 holds no stamp for it)</summary>
        Public mHokensyaJohoDate As Date

        ''' <summary>the holidays of M_登録情報_祝祭日</summary>
        Public ReadOnly Holiday As New cHoliday

        ''' <summary>the service types of the care-plan support businesses (居宅介護支援 43, 介護予防支援 46, AF), as _SS counts them</summary>
        Public ReadOnly 支援事業サービス種類群 As String() = {"43", "46", "AF"}

        ''' <summary>stamps of the data held (K_管理情報 values when they were loaded)</summary>
        Public mSyokuinJohoDate As Date
        Public mJisyaJohoDate As Date
        Public mJigyosyoJohoDate As Date
        Public mSyokitiDate As Date
        Public mHolidayDate As Date
        Public mYuryoDate As Date
        Public mYuryoOldDate As Date
        Public mSogoDate As Date

        ''' <summary>own office FK by two-digit service type, after the licence is applied</summary>
        Private mDic認証適用後_自社FK As New Dictionary(Of String, String)

        ''' <summary>the first load is done / a load is running (the loaders call the lookups back)</summary>
        Private mIsLoaded As Boolean
        Private mIsLoading As Boolean
#End Region

#Region "stamps"
        ''' <summary>(column of K_管理情報, what it stamps)</summary>
        Private Function Read管理情報Stamp(ByVal adoObj As cAdo, ByVal col As String) As Date
            adoObj.GetRs_SelectAll(TBL_管理情報, "", "")
            If adoObj.EOF Then Return Date.MinValue
            Return adoObj.GetDate(col)
        End Function

        ''' <summary>Writes now into the stamp column of every K_管理情報 row and returns it.</summary>
        Private Function Write管理情報Stamp(ByVal adoObj As cAdo, ByVal col As String) As Date
            Dim now As Date = Date.Now
            now = now.AddTicks(-(now.Ticks Mod TimeSpan.TicksPerSecond))
            adoObj.GetRs_Update(TBL_管理情報, "")
            Do While Not adoObj.EOF
                adoObj.SetDate(col, now)
                adoObj.Update()
                adoObj.MoveNext()
            Loop
            Return now
        End Function

        Public Sub Update管理情報_職員情報(ByVal adoObj As cAdo)
            mSyokuinJohoDate = Write管理情報Stamp(adoObj, "職員情報_更新日")
            Load職員情報(adoObj)
            IsCash更新あり_職員情報 = en.キャッシュ更新状態.更新あり_並び順に変更なし
        End Sub

        Public Sub Update管理情報_自社情報(ByVal adoObj As cAdo)
            mJisyaJohoDate = Write管理情報Stamp(adoObj, "自社情報_更新日")
            Load自社情報(adoObj)
        End Sub

        Public Sub Update管理情報_事業所情報(ByVal adoObj As cAdo)
            mJigyosyoJohoDate = Write管理情報Stamp(adoObj, "サービス事業所情報_更新日")
            Load事業所情報(adoObj)
            ' the own office's per-service entries point at the offices just reloaded
            Load自社情報(adoObj)
            IsCash更新あり_事業所情報 = en.キャッシュ更新状態._一部更新
        End Sub

        Public Sub Update管理情報_保険者情報(ByVal adoObj As cAdo)
            Load保険者情報(adoObj)
            mHokensyaJohoDate = Date.Now
            IsCash更新あり_保険者情報 = en.キャッシュ更新状態.更新あり
        End Sub

        ''' <summary>After a save of the 保険外 (居住) charges: the stamp that makes the other terminals reload them.</summary>
        Public Sub Update管理情報_有料サービス情報(ByVal adoObj As cAdo)
            mYuryoDate = Write管理情報Stamp(adoObj, "有料サービス情報_更新日")
        End Sub
        Public Sub Update管理情報_旧有料サービス情報(ByVal adoObj As cAdo)
            mYuryoOldDate = Write管理情報Stamp(adoObj, "旧有料サービス情報_更新日")
        End Sub

        ''' <summary>After a save of the 総合事業 service codes: stamps and reloads them (isStampOnly: stamp only).</summary>
        Public Sub Update管理情報_総合事業マスタ(ByVal adoObj As cAdo, Optional ByVal isStampOnly As Boolean = False)
            mSogoDate = Write管理情報Stamp(adoObj, "総合事業マスタ_更新日")
            If Not isStampOnly Then Load総合事業マスタ(adoObj)
        End Sub

        ''' <summary>After a save of the insurers' own 加算 settings: the insurers are read again.</summary>
        Public Sub Update管理情報_保険者情報_市町村独自加算設定(ByVal adoObj As cAdo)
            Update管理情報_保険者情報(adoObj)
        End Sub

        Public Sub Update管理情報_初期値情報(ByVal adoObj As cAdo)
            mSyokitiDate = Write管理情報Stamp(adoObj, "初期値情報_更新日")
            Load初期値情報(adoObj)
        End Sub

        ''' <summary>
        ''' After a user's record is saved: reads again the users updated since the last load and that user's certificates, public expense and burden (
        ''' all users when is全件) and marks the user cache as updated for the lists that show it.
        ''' </summary>
        Public Sub Update管理情報_利用者基本(ByVal adoObj As cAdo, ByVal iFK_利用者 As String, Optional ByVal is全件 As Boolean = False)
            Load利用者情報(adoObj, is全件 OrElse mRiyosya.Length <= 1, iFK_利用者)
            IsCash更新あり_利用者情報 = en.キャッシュ更新状態.利用者情報を更新
        End Sub
#End Region

#Region "reload"
        ''' <summary>
        ''' Reloads every master whose K_管理情報 stamp differs from the one held; isRefresh reloads all.
        ''' The own office is reloaded after the offices, since its per-service entries point at them.
        ''' </summary>
        Public Sub ReloadCashData(Optional ByVal isRefresh As Boolean = False)
            If mIsLoading Then Return
            mIsLoading = True
            Try
                Reload(fc.__キャッシュ読込み専用_AdoObj, isRefresh OrElse Not mIsLoaded)
                mIsLoaded = True
            Finally
                mIsLoading = False
            End Try
        End Sub

        ''' <summary>The first load before a lookup answers.</summary>
        Private Sub EnsureLoaded()
            If Not mIsLoaded Then ReloadCashData(False)
        End Sub

        Private Sub Reload(ByVal adoObj As cAdo, ByVal isRefresh As Boolean)
            Dim d As Date

            d = Read管理情報Stamp(adoObj, "職員情報_更新日")
            If isRefresh OrElse d <> mSyokuinJohoDate Then
                If mIsLoaded Then IsCash更新あり_職員情報 = en.キャッシュ更新状態.更新あり_並び順に変更なし
                Load職員情報(adoObj)
                mSyokuinJohoDate = d
            End If

            d = Read管理情報Stamp(adoObj, "祝祭日_更新日")
            If isRefresh OrElse d <> mHolidayDate Then
                Holiday.Load(adoObj)
                mHolidayDate = d
            End If

            If isRefresh Then
                Load保険者情報(adoObj)
                Loadサテライト情報(adoObj)
                Load総合事業単価(Nothing) ' the insurers' 総合事業 unit prices (地域区分 of 総合事業 and 住所地特例 claim lines)
            End If

            d = Read管理情報Stamp(adoObj, "総合事業マスタ_更新日")
            If isRefresh OrElse d <> mSogoDate Then
                Load総合事業マスタ(adoObj)
                mSogoDate = d
            End If

            ' the 保険外 charges keep their own caches, read again from their newest rows
            d = Read管理情報Stamp(adoObj, "有料サービス情報_更新日")
            If mIsLoaded AndAlso d <> mYuryoDate Then cデータ_登録_有料サービス_201910.CreateCash(True)
            mYuryoDate = d
            d = Read管理情報Stamp(adoObj, "旧有料サービス情報_更新日")
            If mIsLoaded AndAlso d <> mYuryoOldDate Then cデータ_登録_有料サービス.CreateCash(True)
            mYuryoOldDate = d

            d = Read管理情報Stamp(adoObj, "初期値情報_更新日")
            If isRefresh OrElse d <> mSyokitiDate Then
                Load初期値情報(adoObj)
                mSyokitiDate = d
            End If

            Dim is事業所 As Boolean = False
            d = Read管理情報Stamp(adoObj, "サービス事業所情報_更新日")
            If isRefresh OrElse d <> mJigyosyoJohoDate Then
                If mIsLoaded Then IsCash更新あり_事業所情報 = en.キャッシュ更新状態._一部更新
                Load事業所情報(adoObj)
                mJigyosyoJohoDate = d
                is事業所 = True
            End If

            d = Read管理情報Stamp(adoObj, "自社情報_更新日")
            If isRefresh OrElse is事業所 OrElse d <> mJisyaJohoDate Then
                Load自社情報(adoObj)
                mJisyaJohoDate = d
            End If

            ' users: all on the first load or a refresh, else those updated since the last load
            Load利用者情報(adoObj, isRefresh)
        End Sub
#End Region

#Region "loaders"
        ''' <summary>The staff in reading order: the staff list puts each under its kana row as they come.</summary>
        Private Sub Load職員情報(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_ログイン)
            adoObj.GetRs_SelectAll("M_登録情報_職員", "", "[職員名称_姓F], [職員名称_名F], [職員コード]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_ログイン
                w.LoadData_Ado(adoObj)
                list.Add(w)
                adoObj.MoveNext()
            Loop
            mSyokuinJoho = list.ToArray()
        End Sub

        Private Sub Load保険者情報(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_保険者)
            Dim dic As New Dictionary(Of String, cデータ_保険者)
            adoObj.GetRs_SelectAll("M_登録情報_保険者", "", "[保険者番号]")
            Do While Not adoObj.EOF
                Dim h As New cデータ_保険者
                h.LoadData_Ado(adoObj)
                If Not dic.ContainsKey(h.保険者番号) Then
                    dic.Add(h.保険者番号, h)
                    list.Add(h)
                End If
                adoObj.MoveNext()
            Loop
            mDicHokensya = dic
            mHokensyaJoho = list.ToArray()
        End Sub

        ''' <summary>cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ: the 総合事業 service code master.</summary>
        Private Sub Load総合事業マスタ(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_登録情報_総合事業サービスコード)
            adoObj.GetRs_SelectAll("M_登録情報_総合事業サービスコード", "", "")
            Do While Not adoObj.EOF
                Dim w As New cデータ_登録情報_総合事業サービスコード
                w.LoadData_Ado(adoObj)
                list.Add(w)
                adoObj.MoveNext()
            Loop
            cデータ_登録情報_総合事業サービスコード.事業サービスコードListキャッシュ = list
        End Sub

        ''' <summary>cデータ_サテライト情報.cacheList: the satellite offices (M_登録情報_サテライト情報).</summary>
        Private Sub Loadサテライト情報(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_サテライト情報)
            adoObj.GetRs_SelectAll(cデータ_サテライト情報.TBL_NAME, "", "[FK_事業所], [PK_サテライト]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_サテライト情報
                w.LoadData_Ado(adoObj)
                list.Add(w)
                adoObj.MoveNext()
            Loop
            cデータ_サテライト情報.cacheList = list
        End Sub

        ''' <summary>After a save of a satellite office: the satellites are read again (isReload, True in every call).</summary>
        Public Sub Update管理情報_サテライト情報(ByVal adoObj As cAdo, Optional ByVal isReload As Boolean = True)
            If isReload Then Loadサテライト情報(adoObj)
        End Sub

        Private Sub Load初期値情報(ByVal adoObj As cAdo)
            Dim w As New cデータ_登録_初期値情報
            adoObj.GetRs_SelectAll("M_初期値情報", "", "")
            If Not adoObj.EOF Then w.LoadData_Ado(adoObj)
            ' The vital combos read the 体温 range as a number (cVitalControlsManager) and the 初期値情報 screen takes the
            ' cache's ranges while its row has none, so a range the row leaves empty (a new database's) is 34.0 to 42.0.
            If "" = w.バイタル_初期値_体温_適正上限値 Then w.バイタル_初期値_体温_適正上限値 = "42.0"
            If "" = w.バイタル_初期値_体温_適正下限値 Then w.バイタル_初期値_体温_適正下限値 = "34.0"
            m初期値情報 = w
        End Sub

        ''' <summary>M_登録情報_サービス事業者, each row through cCashJigyosyo.LoadData_Ado; then the offices' history rows (cデータ_登録_事業所_履歴管理.cacheList), newest first.</summary>
        Private Sub Load事業所情報(ByVal adoObj As cAdo)
            Dim list As New List(Of cCashJigyosyo)
            Dim dic As New Dictionary(Of String, cCashJigyosyo)
            Dim cols As New List(Of String)(adoObj.GetColumnList("M_登録情報_サービス事業者"))
            adoObj.GetRs_SelectAll("M_登録情報_サービス事業者", "", "[名称_ﾌﾘｶﾞﾅ]")
            Do While Not adoObj.EOF
                Dim j As New cCashJigyosyo
                j.LoadData_Ado(adoObj, cols)
                If Not dic.ContainsKey(j.PK_サービス事業者) Then
                    dic.Add(j.PK_サービス事業者, j)
                    list.Add(j)
                End If
                adoObj.MoveNext()
            Loop
            mDicJigyosyo = dic
            mJigyosyoJoho_V2 = list.ToArray()
            cデータ_登録_事業所_履歴管理.cacheList = cデータ_基本.MakeリストOf基本データ(Of cデータ_登録_事業所_履歴管理)(cデータ_登録_事業所_履歴管理.TBL_NAME, "", "適用開始日 desc, レコード更新情報 desc")
        End Sub

        Private Sub Load自社情報(ByVal adoObj As cAdo)
            Dim w As New cデータ_登録_自社情報
            adoObj.GetRs_SelectAll("M_登録情報_自社", "", "")
            If Not adoObj.EOF Then
                w.LoadData_Ado(adoObj)      ' calls Set認証適用後の自社のFK_サービス提供事業所List
            Else
                mDic認証適用後_自社FK.Clear()
            End If
            mJisyaJoho = w
        End Sub

        ''' <summary>
        ''' The users through cCashRiyosya.MakeSqlText: all of them (isAll), or the rows of M_利用者_個人 updated or
        ''' deleted since the last load (mRiyosyaDate, from the start of that day); a deleted row leaves the cache.
        ''' Then the certificate, public expense and burden loaders of cCashRiyosya over the users read and iFK_利用者.
        ''' </summary>
        Private Sub Load利用者情報(ByVal adoObj As cAdo, ByVal isAll As Boolean, Optional ByVal iFK_利用者 As String = Nothing)
            Dim started As Date = adoObj.GetObjDate(True)
            Dim loaded As New List(Of cCashRiyosya)
            If isAll Then mDicRiyosya.Clear()
            adoObj.GetRs(New cCashRiyosya().MakeSqlText(isAll, mRiyosyaDate))
            Do While Not adoObj.EOF
                If Not isNullDate(adoObj.GetDate("レコード削除情報")) Then
                    mDicRiyosya.Remove(adoObj.GetString("PK_利用者"))
                Else
                    Dim r As New cCashRiyosya
                    r.LoadData_Ado(adoObj)
                    mDicRiyosya(r.PK_Key) = r
                    loaded.Add(r)
                End If
                adoObj.MoveNext()
            Loop
            ' slot 0 stays empty: the loaders and the list builders read the users from index 1, in kana order
            ' (make利用者リスト puts each under its kana row's heading as it walks them)
            mRiyosya = (New cCashRiyosya() {Nothing}).Concat(mDicRiyosya.Values.OrderBy(Function(r) r.YomiIndex).ThenBy(Function(r) r.KanaSei).ThenBy(Function(r) r.KanaMei).ThenBy(Function(r) r.PK_Key)).ToArray()
            mRiyosyaDate = started

            ' the loaders take 1-based indexes into the whole list
            Dim idx As New List(Of Integer) From {0}
            For i As Integer = 1 To mRiyosya.Length - 1
                If loaded.Contains(mRiyosya(i)) OrElse mRiyosya(i).PK_Key = iFK_利用者 Then idx.Add(i)
            Next
            If idx.Count > 1 Then
                cCashRiyosya.LoadData_Hiho(adoObj, idx.ToArray(), mRiyosya)
                cCashRiyosya.LoadData_Kohi(adoObj, idx.ToArray(), mRiyosya)
                cCashRiyosya.LoadData_Futan(adoObj, idx.ToArray(), mRiyosya)
                cCashRiyosya.LoadData_Hiho_Iryo(adoObj, idx.ToArray(), mRiyosya)
                cCashRiyosya.LoadData_Kohi_Iryo(adoObj, idx.ToArray(), mRiyosya)
            End If
            Load住所地特例(adoObj)
        End Sub

        ''' <summary>Listデータ_利用者_住所地特例.キャッシュList: every live row of M_利用者情報_住所地特例, read with the users.</summary>
        Private Sub Load住所地特例(ByVal adoObj As cAdo)
            Dim list As New Listデータ_利用者_住所地特例
            adoObj.GetRs_SelectAll("M_利用者情報_住所地特例", "", "[FK_利用者], [適用期間_開始]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_利用者_住所地特例
                w.LoadData_Ado(adoObj)
                list.Add(w)
                adoObj.MoveNext()
            Loop
            Listデータ_利用者_住所地特例.キャッシュList = list
        End Sub
#End Region

#Region "lookups"
        ''' <summary>The cached user; an empty entry (never Nothing) for an unknown key.</summary>
        Public Function Get利用者情報(ByVal iFK_利用者 As String) As cCashRiyosya
            EnsureLoaded()
            Dim r As cCashRiyosya = Nothing
            If iFK_利用者 IsNot Nothing AndAlso mDicRiyosya.TryGetValue(iFK_利用者, r) Then Return r
            Return EmptyCashRiyosya
        End Function

        ''' <summary>The cached service office; EmptyCashJigyosyo (never Nothing) for an unknown key.</summary>
        Public Function Get_サービス事業所情報_PK_Key(ByVal iPK_Key As String) As cCashJigyosyo
            EnsureLoaded()
            Dim j As cCashJigyosyo = Nothing
            If iPK_Key IsNot Nothing AndAlso mDicJigyosyo.TryGetValue(iPK_Key, j) Then Return j
            Return EmptyCashJigyosyo
        End Function

        ''' <summary>The cached service office into oJigyosyo (EmptyCashJigyosyo for an unknown key); True when found.</summary>
        Public Function Get_サービス事業所情報_PK_Key(ByVal iPK_Key As String, ByRef oJigyosyo As cCashJigyosyo) As Boolean
            oJigyosyo = Get_サービス事業所情報_PK_Key(iPK_Key)
            Return oJigyosyo IsNot EmptyCashJigyosyo
        End Function

        ''' <summary>
        ''' The office that provides a service type (first two characters) under a 10-digit office number: its PK and
        ''' its name for that type; both "" when none does. The further arguments the callers pass (the same in
        ''' every call) don't change the lookup.
        ''' </summary>
        Public Sub Get_サービス事業所情報_JigyosyoNo(ByVal iサービス種類 As String, ByVal i事業所番号 As String, ByRef oPK_事業所 As String, ByRef o名称 As String,
                                                 Optional ByVal is略称 As Boolean = False, Optional ByVal i総合事業 As String = "", Optional ByVal i総合事業_年月 As String = "",
                                                 Optional ByVal is個別名称 As Boolean = True)
            EnsureLoaded()
            oPK_事業所 = "" : o名称 = ""
            If "" = i事業所番号 OrElse iサービス種類 Is Nothing Then Exit Sub
            Dim svc As String = Left(iサービス種類, 2)
            For Each j As cCashJigyosyo In mJigyosyoJoho_V2
                Dim w As cCashJigyosyo.cサービス種類別_事業所情報 = j.get__Find事業所情報(svc)
                If "" = w.PK_事業所 Then Continue For
                If i事業所番号 <> If("" = w.事業所番号, j.事業所番号, w.事業所番号) Then Continue For
                oPK_事業所 = j.PK_サービス事業者
                o名称 = If("" = w.個別名称, j.名称, w.個別名称)
                Exit Sub
            Next
        End Sub
        Public Sub Get_サービス事業所情報_JigyosyoNo(ByVal iサービス種類 As Integer, ByVal i事業所番号 As String, ByRef oPK_事業所 As String, ByRef o名称 As String,
                                                 Optional ByVal is略称 As Boolean = False, Optional ByVal i総合事業 As String = "", Optional ByVal i総合事業_年月 As String = "",
                                                 Optional ByVal is個別名称 As Boolean = True)
            Get_サービス事業所情報_JigyosyoNo(Format(iサービス種類, "00"), i事業所番号, oPK_事業所, o名称, is略称, i総合事業, i総合事業_年月, is個別名称)
        End Sub

        ''' <summary>
        ''' The own office of a service type (the 認証時 office when the type is ""): its PK, office number and name
        ''' for the type, and its prefecture; all "" when the company has none. The date output stays "".
        ''' </summary>
        Public Sub Get自社情報_JigyosyoNo(ByVal iサービス種類 As String, ByRef oPK_事業所 As String, ByRef o事業所番号 As String, ByRef o名称 As String,
                                          Optional ByVal is略称 As Boolean = False, Optional ByVal is正式名称 As Boolean = False,
                                          Optional ByRef o都道府県 As String = "", Optional ByRef o年月日 As String = "")
            EnsureLoaded()
            oPK_事業所 = "" : o事業所番号 = "" : o名称 = "" : o都道府県 = "" : o年月日 = ""
            If mJisyaJoho Is Nothing Then Exit Sub
            Dim pk As String
            If "" = iサービス種類 Then
                pk = mJisyaJoho.FK_事業所番号
            Else
                pk = get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類)
            End If
            Dim j As cCashJigyosyo = Get_サービス事業所情報_PK_Key(pk)
            If "" = j.PK_サービス事業者 Then Exit Sub
            oPK_事業所 = j.PK_サービス事業者
            Dim w As cCashJigyosyo.cサービス種類別_事業所情報 = j.get__Find事業所情報(If(iサービス種類, ""))
            o事業所番号 = If("" = w.事業所番号, j.事業所番号, w.事業所番号)
            o名称 = If("" = w.個別名称, j.名称, w.個別名称)
            o都道府県 = j.住所_都道府県
        End Sub
        Public Sub Get自社情報_JigyosyoNo(ByVal iサービス種類 As Integer, ByRef oPK_事業所 As String, ByRef o事業所番号 As String, ByRef o名称 As String,
                                          Optional ByVal is略称 As Boolean = False, Optional ByVal is正式名称 As Boolean = False,
                                          Optional ByRef o都道府県 As String = "", Optional ByRef o年月日 As String = "")
            Get自社情報_JigyosyoNo(Format(iサービス種類, "00"), oPK_事業所, o事業所番号, o名称, is略称, is正式名称, o都道府県, o年月日)
        End Sub

        ''' <summary>the own office of a service type after the licence is applied (EmptyCashJigyosyo when none)</summary>
        Private Function 自社事業所(ByVal iサービス種類 As String) As cCashJigyosyo
            Return Get_サービス事業所情報_PK_Key(get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類))
        End Function

#Region "実績事象"
        ''' <summary>the monthly office events (T_実績管理_月単位_加減算情報), in 対象日 order</summary>
        Private m実績事象 As New List(Of cデータ_実績事象)
        Private mIs実績事象Loaded As Boolean

        Private Sub Load実績事象(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_実績事象)
            adoObj.GetRs_SelectAll("T_実績管理_月単位_加減算情報", "", "[対象日]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_実績事象
                w.LoadData_Ado(adoObj)
                list.Add(w)
                adoObj.MoveNext()
            Loop
            m実績事象 = list
            mIs実績事象Loaded = True
        End Sub

        ''' <summary>After a monthly event row is written: the events are read again.</summary>
        Public Sub Update管理情報_実績事象(ByVal adoObj As cAdo)
            Load実績事象(adoObj)
        End Sub

        ''' <summary>
        ''' The value the event rows hold for the month of a day (the last row whose months, 対象日 to 対象終了日 or
        ''' its own month alone, take it in), as pick reads it; "" when no row has one, and the callers then fall
        ''' back on the office's settings.
        ''' </summary>
        Private Function 実績事象の値(ByVal i年月日 As Date, ByVal pick As Func(Of cデータ_実績事象, String)) As String
            If Not mIs実績事象Loaded Then Load実績事象(fc.__キャッシュ読込み専用_AdoObj)
            Dim m As Date = fc.d日付関係.月初(i年月日)
            Dim ret As String = ""
            For Each w As cデータ_実績事象 In m実績事象
                Dim e As Date = If(isNullDate(w.対象終了日), w.TaisyoBi, w.対象終了日)
                If fc.d日付関係.月初(w.TaisyoBi) <= m AndAlso m <= fc.d日付関係.月初(e) Then
                    Dim v As String = pick(w)
                    If "" <> v Then ret = v
                End If
            Next
            Return ret
        End Function

        ''' <summary>the 職員欠員 event of a service type for the month of a day (is自社 doesn't change the lookup)</summary>
        Public Function GetJissekiJisyo_Inf_職員欠員(ByVal iサービス種類 As Integer, ByVal is自社 As Boolean, ByVal i年月日 As Date) As String
            Return 実績事象の値(i年月日, Function(w) If(0 < InStr(w.Jisyo, "欠員"), If(w.GetTaisyoService(iサービス種類), ""), ""))
        End Function

        ''' <summary>the 中山間地域 office event of a service type for the month (is自社 doesn't change the lookup)</summary>
        Public Function GetJissekiJisyo_Inf_中山間事業所(ByVal iサービス種類 As Integer, ByVal is自社 As Boolean, ByVal i年月日 As Date) As String
            Return 実績事象の値(i年月日, Function(w) If(w.Get中山間事業所(iサービス種類), ""))
        End Function

        ''' <summary>the サービス提供体制強化加算 event of a service type for the month (is自社 doesn't change the lookup)</summary>
        Public Function GetJissekiJisyo_Inf_サービス提供体制強化(ByVal iサービス種類 As Integer, ByVal is自社 As Boolean, ByVal i年月日 As Date) As String
            Return 実績事象の値(i年月日, Function(w) If(w.Getサービス提供体制強化(iサービス種類), ""))
        End Function

        ''' <summary>訪問介護's 特定事業所加算 event for the month</summary>
        Public Function GetJissekiJisyo_Inf_11_特定事業所加算(ByVal i年月日 As Date) As String
            Return 実績事象の値(i年月日, Function(w) If(0 < InStr(w.Jisyo, "欠員"), "", If(w.GetTaisyoService(11), "")))
        End Function

        ''' <summary>
        ''' The care-plan support office's event of the month for the billing rows 44 (特定事業所集中減算), 48 (中山間地域)
        ''' and 49 (特定事業所加算); "" when the month has none (c居宅介護支援_実績事象Creater then writes it).
        ''' </summary>
        Public Sub GetJissekiJisyo_Inf_支援_集中減算44_中山間事業所48_事業所加算49(ByVal i年月日 As Date, ByVal i種類 As Integer, ByRef o値 As String)
            o値 = 実績事象の値(i年月日, Function(w) If(w.GetTaisyoService(i種類), ""))
        End Sub

        ''' <summary>特定事業所加算Ⅳ of the care-plan support office's event of the month</summary>
        Public Sub GetJissekiJisyo_Inf_支援_特定事業所加算Ⅳ(ByVal i年月日 As Date, ByRef o値 As String)
            o値 = 実績事象の値(i年月日, Function(w) If(w.種類43_サービス計画_特定事業所加算Ⅳ, ""))
        End Sub
#End Region

        ''' <summary>The cached staff member by 職員コード; for an unknown code an empty entry of the caller's own
        ''' (SyokuinCode ""), since callers write into it (the tab bar puts the login id there).</summary>
        Public Function Get職員情報(ByVal i職員コード As String) As cデータ_ログイン
            EnsureLoaded()
            For Each s In mSyokuinJoho
                If s.SyokuinCode = i職員コード Then Return s
            Next
            Return New cデータ_ログイン
        End Function

        ''' <summary>The cached insurer by 保険者番号; an empty entry for an unknown number.</summary>
        Public Function Get保険者情報(ByVal i保険者番号 As String) As cデータ_保険者
            EnsureLoaded()
            Dim h As cデータ_保険者 = Nothing
            If i保険者番号 IsNot Nothing AndAlso mDicHokensya.TryGetValue(i保険者番号, h) Then Return h
            Return New cデータ_保険者
        End Function

        ''' <summary>The name of the first cached office (in name order) with the office number; "" when none.</summary>
        Public Function GetFirst事業所名(ByVal i事業所番号 As String) As String
            EnsureLoaded()
            For Each j In mJigyosyoJoho_V2
                If j.事業所番号 = i事業所番号 Then Return j.名称
            Next
            Return ""
        End Function

        ''' <summary>The own office that runs 居宅介護支援 (43).</summary>
        Public Function get自社_居宅介護支援事業者() As cCashJigyosyo
            Return Get_サービス事業所情報_PK_Key(get_認証適用後のサービス種類別自社FK_事業所List("43"))
        End Function

        ''' <summary>The own office that runs 介護予防支援 (46), the 包括 center.</summary>
        Public Function get自社_介護予防支援事業者() As cCashJigyosyo
            Return Get_サービス事業所情報_PK_Key(get_認証適用後のサービス種類別自社FK_事業所List("46"))
        End Function

        Public Function has自社_介護予防支援事業() As Boolean
            Return "" <> get_認証適用後のサービス種類別自社FK_事業所List("46")
        End Function

        Public ReadOnly Property get居宅介護支援_自社事業所名称 As String
            Get
                Return get自社_居宅介護支援事業者().名称
            End Get
        End Property

        Public Function Get自社情報() As cデータ_登録_自社情報
            EnsureLoaded()
            Return mJisyaJoho
        End Function

        ''' <summary>Keeps, by service type, the own office FK of each 自己_PK_事業所_NN column of the row read.</summary>
        Public Sub Set認証適用後の自社のFK_サービス提供事業所List(ByVal adoObj As cAdo)
            Const prefix As String = "自己_PK_事業所_"
            Dim dic As New Dictionary(Of String, String)
            For Each col As String In adoObj.GetColumnList("M_登録情報_自社")
                If col.StartsWith(prefix) Then dic(col.Substring(prefix.Length)) = adoObj.GetString(col)
            Next
            mDic認証適用後_自社FK = dic
        End Sub

        Public Function get_認証適用後のサービス種類別自社FK_事業所List(ByVal iサービス種類 As String) As String
            Dim v As String = Nothing
            If iサービス種類 Is Nothing Then Return ""
            If mDic認証適用後_自社FK.TryGetValue(Left(iサービス種類, 2), v) AndAlso v IsNot Nothing Then Return v
            Return ""
        End Function

        Public Function get_認証適用後のサービス種類別自社FK_事業所List(ByVal iサービス種類 As Integer) As String
            Return get_認証適用後のサービス種類別自社FK_事業所List(Format(iサービス種類, "00"))
        End Function

        Public Function 認証適用後のサービス種類別自社FK_事業所List(ByVal iサービス種類 As String) As String
            Return get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類)
        End Function

        Public Function 認証適用後のサービス種類別自社FK_事業所List(ByVal iサービス種類 As Integer) As String
            Return get_認証適用後のサービス種類別自社FK_事業所List(iサービス種類)
        End Function
#End Region

    End Module

    ''' <summary>The dates of M_登録情報_祝祭日 (column 年月日), for the calendars' holiday shading, and their コメント as the name.</summary>
    Public Class cHoliday
        Private mDays As New HashSet(Of Date)
        Private mNames As New Dictionary(Of Date, String)
        Private mIsLoaded As Boolean

        Public ReadOnly Property IsLoaded As Boolean
            Get
                Return mIsLoaded
            End Get
        End Property

        Public Sub Load(ByVal adoObj As cAdo)
            Dim days As New HashSet(Of Date)
            Dim names As New Dictionary(Of Date, String)
            adoObj.GetRs_SelectAll("M_登録情報_祝祭日", "", "")
            Do While Not adoObj.EOF
                Dim d As Date = adoObj.GetDate("年月日")
                If Not isNullDate(d) Then days.Add(d.Date) : names(d.Date) = adoObj.GetString("コメント")
                adoObj.MoveNext()
            Loop
            mDays = days
            mNames = names
            mIsLoaded = True
        End Sub

        Public Function IsHoliday(ByVal d As Date) As Boolean
            If Not mIsLoaded Then mCashManager.ReloadCashData(False)
            Return mDays.Contains(d.Date)
        End Function

        ''' <summary>The registered コメント of the holiday on d (time ignored); "" when d is no holiday.</summary>
        Public Function GetHolidayName(ByVal d As Date) As String
            If Not mIsLoaded Then mCashManager.ReloadCashData(False)
            Dim name As String = Nothing
            If mNames.TryGetValue(d.Date, name) AndAlso name IsNot Nothing Then Return name
            Return ""
        End Function
    End Class

End Namespace
