Imports FCLib
Imports FirstCareV5

Namespace Global.FCLib

    ''' <summary>
    ''' The masters the side lists of 福祉用具 and 保険外サービス show (M_登録情報_福祉用具,
    ''' M_登録情報_保険外サービス before 2019-10, M_登録情報_保険外サービス_201910). K_管理情報 holds no stamp
    ''' for them: like the insurers they are read on the first look-up or a refresh and again after a
    ''' save on this terminal (Update管理情報_*), which raises their IsCash更新あり_* flag for the lists.
    ''' The lists read the arrays directly, so reading one loads it the first time.
    ''' </summary>
    Partial Public Module mCashManager

        Public ReadOnly Property m用具貸与List() As cデータ_登録_用具貸与()
            Get
                If Not mIs用具貸与Loaded Then Load用具貸与情報(fc.__キャッシュ読込み専用_AdoObj)
                Return m用具貸与Array
            End Get
        End Property
        Private m用具貸与Array() As cデータ_登録_用具貸与 = {}
        Private mDic用具貸与 As New Dictionary(Of String, cデータ_登録_用具貸与)
        Private mIs用具貸与Loaded As Boolean
        Public IsCash更新あり_用具貸与 As en.キャッシュ更新状態 = en.キャッシュ更新状態._キャッシュ更新なし

        ''' <summary>the old (before 2019-10) non-insurance services, also by 課金コード in mDicHokengaiService</summary>
        Public ReadOnly Property mHokengaiService() As cデータ_登録_保険外サービス()
            Get
                If Not mIs旧課金Loaded Then Load旧課金情報(fc.__キャッシュ読込み専用_AdoObj)
                Return mHokengaiServiceArray
            End Get
        End Property
        Private mHokengaiServiceArray() As cデータ_登録_保険外サービス = {}
        Public ReadOnly Property mDicHokengaiService() As Dictionary(Of String, cデータ_登録_保険外サービス)
            Get
                If Not mIs旧課金Loaded Then Load旧課金情報(fc.__キャッシュ読込み専用_AdoObj)
                Return mDicHokengaiServiceByCode
            End Get
        End Property
        Private mDicHokengaiServiceByCode As New Dictionary(Of String, cデータ_登録_保険外サービス)
        Private mIs旧課金Loaded As Boolean
        Public IsCash更新あり_旧課金情報 As en.キャッシュ更新状態 = en.キャッシュ更新状態._キャッシュ更新なし

        Public ReadOnly Property mHokengaiService_201910() As cデータ_登録_保険外サービス_201910()
            Get
                If Not mIs課金Loaded Then Load課金情報(fc.__キャッシュ読込み専用_AdoObj)
                Return mHokengaiService_201910Array
            End Get
        End Property
        Private mHokengaiService_201910Array() As cデータ_登録_保険外サービス_201910 = {}
        Private mDicHokengaiService_201910 As New Dictionary(Of String, cデータ_登録_保険外サービス_201910)
        Private mIs課金Loaded As Boolean
        Public IsCash更新あり_課金情報 As en.キャッシュ更新状態 = en.キャッシュ更新状態._キャッシュ更新なし

        ''' <summary>
        ''' Called by the frame's clock (when a refresh was asked for) and before the user list is
        ''' redrawn: reloads the masters whose K_管理情報 stamp changed, which raises their flags.
        ''' </summary>
        Public Sub 自動キャッシュ更新()
            ReloadCashData(False)
        End Sub

#Region "福祉用具"
        ''' <summary>Reads M_登録情報_福祉用具 when asked to (isRefresh) or not read yet.</summary>
        Public Sub Reload福祉用具マスター専用(ByVal isRefresh As Boolean, ByVal since As DateTime)
            If isRefresh OrElse Not mIs用具貸与Loaded Then Load用具貸与情報(fc.__キャッシュ読込み専用_AdoObj)
        End Sub

        Public Sub Update管理情報_用具貸与情報(ByVal adoObj As cAdo)
            Load用具貸与情報(adoObj)
            IsCash更新あり_用具貸与 = en.キャッシュ更新状態.上書き
        End Sub

        ''' <summary>The equipment of the 登録コード; an empty one when there is none.</summary>
        Public Function Get用具貸与情報(ByVal i登録コード As String) As cデータ_登録_用具貸与
            Reload福祉用具マスター専用(False, Date.MinValue)
            Dim v As cデータ_登録_用具貸与 = Nothing
            If i登録コード IsNot Nothing AndAlso mDic用具貸与.TryGetValue(i登録コード, v) Then Return v
            Return New cデータ_登録_用具貸与
        End Function

        Private Sub Load用具貸与情報(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_登録_用具貸与)
            Dim dic As New Dictionary(Of String, cデータ_登録_用具貸与)
            adoObj.GetRs_SelectAll("M_登録情報_福祉用具", "", "[登録コード]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_登録_用具貸与
                w.LoadData_Ado(adoObj)
                If w.登録コード IsNot Nothing AndAlso Not dic.ContainsKey(w.登録コード) Then
                    dic.Add(w.登録コード, w)
                    list.Add(w)
                End If
                adoObj.MoveNext()
            Loop
            mDic用具貸与 = dic
            m用具貸与Array = list.ToArray()
            mIs用具貸与Loaded = True
        End Sub
#End Region

#Region "保険外サービス"
        Public Sub Update管理情報_旧課金情報(ByVal adoObj As cAdo)
            Load旧課金情報(adoObj)
            IsCash更新あり_旧課金情報 = en.キャッシュ更新状態.選択変更
        End Sub

        Public Sub Update管理情報_課金情報(ByVal adoObj As cAdo)
            Load課金情報(adoObj)
            IsCash更新あり_課金情報 = en.キャッシュ更新状態.更新データあり
        End Sub

        ''' <summary>The old non-insurance service of the 課金コード; an empty one when there is none.</summary>
        Public Function Get保険外サービス情報(ByVal i課金コード As String) As cデータ_登録_保険外サービス
            If Not mIs旧課金Loaded Then Load旧課金情報(fc.__キャッシュ読込み専用_AdoObj)
            Dim v As cデータ_登録_保険外サービス = Nothing
            If i課金コード IsNot Nothing AndAlso mDicHokengaiServiceByCode.TryGetValue(i課金コード, v) Then Return v
            Return New cデータ_登録_保険外サービス
        End Function

        ''' <summary>The non-insurance service (from 2019-10) of the 課金コード; an empty one when there is none.</summary>
        Public Function Get保険外サービス情報_201910(ByVal i課金コード As String) As cデータ_登録_保険外サービス_201910
            If Not mIs課金Loaded Then Load課金情報(fc.__キャッシュ読込み専用_AdoObj)
            Dim v As cデータ_登録_保険外サービス_201910 = Nothing
            If i課金コード IsNot Nothing AndAlso mDicHokengaiService_201910.TryGetValue(i課金コード, v) Then Return v
            Return New cデータ_登録_保険外サービス_201910
        End Function

        Private Sub Load旧課金情報(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_登録_保険外サービス)
            Dim dic As New Dictionary(Of String, cデータ_登録_保険外サービス)
            adoObj.GetRs_SelectAll("M_登録情報_保険外サービス", "", "[課金コード]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_登録_保険外サービス
                w.LoadData_Ado(adoObj)
                If w.課金コード IsNot Nothing AndAlso Not dic.ContainsKey(w.課金コード) Then
                    dic.Add(w.課金コード, w)
                    list.Add(w)
                End If
                adoObj.MoveNext()
            Loop
            mDicHokengaiServiceByCode = dic
            mHokengaiServiceArray = list.ToArray()
            mIs旧課金Loaded = True
        End Sub

        Private Sub Load課金情報(ByVal adoObj As cAdo)
            Dim list As New List(Of cデータ_登録_保険外サービス_201910)
            Dim dic As New Dictionary(Of String, cデータ_登録_保険外サービス_201910)
            adoObj.GetRs_SelectAll("M_登録情報_保険外サービス_201910", "", "[課金コード]")
            Do While Not adoObj.EOF
                Dim w As New cデータ_登録_保険外サービス_201910
                w.LoadData_Ado(adoObj)
                If w.課金コード IsNot Nothing AndAlso Not dic.ContainsKey(w.課金コード) Then
                    dic.Add(w.課金コード, w)
                    list.Add(w)
                End If
                adoObj.MoveNext()
            Loop
            mDicHokengaiService_201910 = dic
            mHokengaiService_201910Array = list.ToArray()
            mIs課金Loaded = True
        End Sub
#End Region

    End Module
End Namespace
