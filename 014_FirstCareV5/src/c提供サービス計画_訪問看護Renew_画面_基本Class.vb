' Provides the shared screen behaviour for home-nursing provided-service plan screens (サービス区分 13),
' while each concrete form supplies the real controls through the MustOverride properties. On
' construction, at program start and on a user switch, it reloads the user's basic-info records
' and then the instruction sheets linked to them, and InvokeMakeListData reads both lists when the
' record selector is rebuilt from mViewList. The year-month combo, the record selector and the
' new, save and delete buttons are kept in step through IsUpdate, mIs新規作成中 and the 処理中 flags,
' which handlers check so they can ignore changes the code raises itself. After a new record is
' saved, its 更新キー is remembered so that the next list rebuild selects it.
Imports FCLib.fc
Imports FirstCareV5.mBrivariaModule
Imports FCLib

Public MustInherit Class c提供サービス計画_訪問看護Renew_画面_基本Class
    Inherits Abstract画面_基本_計画書関連

#Region "new"
    ''' <summary>
    ''' Set to 13 in the constructor, copied to mBrivariaModule and appended to mFindKey;
    ''' m_LoadKihonList filters on the same value written as a literal.
    ''' </summary>
    Public mサービス種別 As Integer

    Public 対象年月 As String

    ''' <summary>
    ''' Built once by makeCmb対象年月 in the constructor; bcInitCombo copies its entries, after one
    ''' blank entry, into any combo whose name contains 対象年月.
    ''' </summary>
    Public Property _nengetuList As FCLib.cComboData() 'combo.datasource

    Private mData As cデータ_基本

    ''' <summary>
    ''' Basic-info records of the selected user with サービス区分 13, newest 計画書番号 first. This must be
    ''' loaded before m_LoadShizisyoList, which keeps only the sheets linked to these records.
    ''' </summary>
    Public mKihonList() As cデータ_提供サービス計画書_基本情報_訪問看護
    ''' <summary>
    ''' InvokeDataSelectListChanged後LoadDataダンプ用キー
    ''' </summary>
    ''' <remarks></remarks>
    Public Property _PreviousDataKey As String


    ''' <summary>
    ''' Reads the selected user's instruction sheets, ordered by plan number and then sheet number,
    ''' both descending. It keeps only sheets whose FK_計画基準 matches a PK_計画基準 in mKihonList, so
    ''' mKihonList must already be loaded.
    ''' </summary>
    Public Sub m_LoadShizisyoList()

        PropLog.Debugログ出力(" 画面親クラス＞m_LoadShizisyoList ： MakeList")

        Dim SSS() As cデータ_提供サービス計画書_訪問看護指示書 = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_訪問看護指示書)("T_サービス計画_提供_訪問看護指示書", _
                                                                    String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), _
                                                                    "Order By [計画書番号] desc , [指示書番号] desc", "", Nothing)

        Dim No As Integer = 0
        For Each s As cデータ_提供サービス計画書_訪問看護指示書 In SSS
            For Each k As cデータ_提供サービス計画書_基本情報_訪問看護 In mKihonList
                If k.PK_計画基準 = s.FK_計画基準 Then
                    ' The array grows by one per match, starting at index 0, so entries left from
                    ' an earlier load are overwritten or cut off.
                    ReDim Preserve mShizisyoList(No)
                    mShizisyoList(No) = s
                    No += 1
                    Exit For
                End If
            Next

        Next
        ' Trims the array to the match count. With no matches No is 0, and ReDim to -1 leaves an
        ' empty array, so Length checks such as those in 新規ボタンClick時_判定 see zero. Example: five
        ' sheets read and three linked gives No = 3, upper bound 2, three entries kept.
        ReDim Preserve mShizisyoList(No - 1)
    End Sub

    Public Sub m_LoadKihonList()
        ' Single quotes in the user key are doubled so the key stays inside the SQL string
        ' literal.
        mKihonList = cデータ_基本.MakeList(Of cデータ_提供サービス計画書_基本情報_訪問看護)("T_サービス計画_提供_基本情報", _
                                                                    String.Format("[FK_利用者] = '{0}' and [サービス区分] = '{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), 13), _
                                                                    "[計画書番号] desc", "", Nothing)
    End Sub

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' Concrete screens return their own controls here, and the overrides below forward the base
    ''' class's accessors to them.
    ''' </summary>
    MustOverride ReadOnly Property 画面_提供_Form() As Form
    MustOverride ReadOnly Property 画面_提供_利用者パネル() As My利用者パネル

    MustOverride ReadOnly Property 画面_提供_DataSelectList() As ComboBox
    MustOverride ReadOnly Property 画面_提供_Pagebuttons() As My提供サービス計画書ページ切り替え_訪問看護
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    MustOverride ReadOnly Property 画面_cmb対象年月() As ComboBox

    ''' <summary>
    ''' Most callers here test these labels for Nothing before using them, but s_Set指示期間Label writes
    ''' the period and type labels directly.
    ''' </summary>
    MustOverride ReadOnly Property 画面_指示期間ラベル() As Label
    MustOverride ReadOnly Property 画面_指示書種類ラベル() As Label
    MustOverride ReadOnly Property 画面_区分ラベル() As Label

    MustOverride ReadOnly Property 作成者1コンボボックス() As ComboBox
    MustOverride ReadOnly Property 作成者2コンボボックス() As ComboBox

    ''' <summary>
    ''' Instruction sheets linked to mKihonList, in the order m_LoadShizisyoList read them;
    ''' s_Set指示期間Label and InvokeMakeListData search this list.
    ''' </summary>
    Public mShizisyoList() As cデータ_提供サービス計画書_訪問看護指示書

    Public Overrides ReadOnly Property 画面_クライアントForm() As Form
        Get
            Return 画面_提供_Form
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return 画面_提供_利用者パネル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_DataSelectList() As ComboBox
        Get
            Return 画面_提供_DataSelectList
        End Get
    End Property

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property
#End Region


#Region "override"

    ''' <summary>
    ''' True only while InvokeMakeList rebuilds the selector.
    ''' </summary>
    Private mIsInvokeMakeListの処理中 As Boolean = False
    ''' <summary>
    ''' 「新規作成」時にtrueとなる
    ''' </summary>
    ''' <remarks></remarks>
    Public m新規作成時の区分指定 As String

    ''' <summary>
    ''' 「新規作成」「複写」時にtrueとなる
    ''' </summary>
    ''' <remarks></remarks>
    Public mIs新規作成中 As Boolean

    ''' <summary>
    ''' 「新規作成」時にユーザが選択する
    ''' </summary>
    ''' <remarks></remarks>
    Public mIsH26年度版様式で作成 As Boolean
    ''' <summary>
    ''' 切り替え時にtrue
    ''' </summary>
    ''' <remarks></remarks>
    Private mIs旧バージョン読み込みあり As Boolean

    ''' <summary>
    ''' Read once by クライアントForm_Myプログラム開始: when set, it is reset to False and the new and save
    ''' buttons follow IsUpdate instead of IsUpdate being cleared.
    ''' </summary>
    Public Property _Is旧バージョン読み込みあり As Boolean
        Get
            Return mIs旧バージョン読み込みあり
        End Get
        Set(ByVal value As Boolean)
            mIs旧バージョン読み込みあり = value
        End Set
    End Property

    Private mIsMyプログラム開始中 As Boolean
    ''' <summary>
    ''' True only for the duration of クライアントForm_Myプログラム開始.
    ''' </summary>
    Public Property _IsMyプログラム開始中 As Boolean
        Get
            Return mIsMyプログラム開始中
        End Get
        Set(ByVal value As Boolean)
            mIsMyプログラム開始中 = value
        End Set
    End Property

    ''' <summary>
    ''' Set by InvokeSaveData after a new record is saved, then read and emptied by
    ''' List2MySelectList, so only the first rebuild after that save selects the saved record.
    ''' </summary>
    Private m更新キー_新規データ保存直後 As String

    ''' <summary>
    ''' These flags are raised around the base InvokeClearData and InvokeData2Screen calls.
    ''' </summary>
    Public mIsInvokeClearDataの処理中 As Boolean = False
    Public mIsInvokeData2Screenの処理中 As Boolean = False

    ''' <summary>
    ''' 基本情報の保持
    ''' </summary>
    ''' <remarks></remarks>
    Public pBase基本情報 As cデータ_提供サービス計画書_基本

    ''' <summary>
    ''' 指示書情報の保持。InvokeClearData時に設定されない
    ''' </summary>
    ''' <remarks></remarks>
    Public pBase指示書情報 As cデータ_提供サービス計画書_訪問看護指示書

    ''' <summary>
    ''' mFindKey keeps a {0} placeholder for the key. Page 0 searches by PK_計画基準 and other pages by
    ''' FK_計画基準, both limited to this service type. Basic info is loaded before sheets because the
    ''' sheet filter reads mKihonList.
    ''' </summary>
    Public Sub New()
        mサービス種別 = 13

        mBrivariaModule.m提供計画書_直前の計画書 = Me.mサービス種別
        Dim findKey As String
        If Run.PageNo = 0 Then
            findKey = "[PK_計画基準] = '{0}'"
        Else
            findKey = "[FK_計画基準] = '{0}'"
        End If
        mFindKey = findKey & String.Format("And [サービス区分] = {0}", mサービス種別)

        Me._nengetuList = Me.makeCmb対象年月
        If Me.mKihonList Is Nothing Then Me.m_LoadKihonList()
        If Me.mShizisyoList Is Nothing Then Me.m_LoadShizisyoList()
    End Sub


    ''' <summary>
    ''' コンボボックスにデータを追加する。
    ''' </summary>
    ''' <param name="combo"></param>
    ''' <remarks></remarks>
    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        MyBase.bcInitCombo(combo)

        ' A combo with no Tag keeps whatever the base put in it, even when its name contains 対象年月
        ' or 管理者, because the Name checks below are never reached.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim mCase As String = CType(combo.Tag, String)
        Dim sName As String = combo.Name
        Dim s() As String = Nothing

        ' Each test that matches clears and refills the items, so when the Tag or name contains
        ' several keywords, the last matching block decides the contents.
        With combo
            If InStr(mCase, "要介護度") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("事業対象者", "事業対象者"))
                .Items.Add(New cComboData("要支援１", "要支援１"))
                .Items.Add(New cComboData("要支援２", "要支援２"))
                .Items.Add(New cComboData("要介護１", "要介護１"))
                .Items.Add(New cComboData("要介護２", "要介護２"))
                .Items.Add(New cComboData("要介護３", "要介護３"))
                .Items.Add(New cComboData("要介護４", "要介護４"))
                .Items.Add(New cComboData("要介護５", "要介護５"))
            End If

            If InStr(mCase, "支援事業所_番号") > 0 Then
                .Items.Clear()
                For Each c As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
                    ' Offices qualify only with a non-empty key, a non-empty 有効フラグ and the 介護支援専門員
                    ' service; the stored value is 事業所番号.
                    If c IsNot Nothing AndAlso c.PK_サービス事業者 <> "" AndAlso c.GetTantoService(cServiceInfo.pサービス種類.介護支援専門員) AndAlso c.有効フラグ <> "" Then
                        .Items.Add(New cComboData(c.GetKobetuMeisyo(cServiceInfo.pサービス種類.介護支援専門員), c.事業所番号))
                    End If
                Next
            End If
            If InStr(mCase, "作成者") > 0 Or InStr(mCase, "評価者") > 0 OrElse InStr(mCase, "訪問者") > 0 Then
                .Items.Clear()
                For Each c As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If c IsNot Nothing AndAlso c.IsYuko Then
                        ' Staff are shown as surname, space, given name and keyed by SyokuinCode;
                        ' 管理者 combos below use the name itself as the key.
                        .Items.Add(New cComboData(c.Sei & " " & c.Mei, c.SyokuinCode))
                    End If
                Next
            End If

            If InStr(sName, "対象年月") > 0 Then
                .Items.Clear()

                .Items.Add(New cComboData("", ""))
                For Each c1 As cComboData In Me._nengetuList
                    .Items.Add(c1)
                Next

            End If

            If InStr(sName, "管理者") > 0 Then
                .Items.Clear()
                For Each c As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If c IsNot Nothing AndAlso c.IsYuko AndAlso c.担当業務13_管理者 Then
                        .Items.Add(New cComboData(c.Sei & " " & c.Mei, c.Sei & " " & c.Mei))
                    End If
                Next

            End If
        End With
    End Sub

    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
        ' While Click_新規ボタン clears the selector to -1, this stops the selection event from loading
        ' an existing record over the new form.
        If mIs新規作成中 Then Exit Sub
        MyBase.クライアントForm_DataListSelected(sender, e)
    End Sub

    Public Overrides Sub 利用者リスト更新()
        Z_c提供サービス計画書_基本.s_Update利用者リスト_訪問看護("")
        MyBase.利用者リスト更新()
    End Sub

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        ' GotFocus and MouseHover on the month combo both go to the same handler as its name
        ' suggests for mouse-up.
        AddHandler Me.画面_提供_Pagebuttons._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking
        AddHandler Me.画面_cmb対象年月.SelectedIndexChanged, AddressOf クライアントform_年月SelectedChanged
        AddHandler Me.画面_cmb対象年月.GotFocus, AddressOf クライアントform_対象年月MouseUp
        AddHandler Me.画面_cmb対象年月.MouseHover, AddressOf クライアントform_対象年月MouseUp
    End Sub

    Public Overridable Sub クライアントform_対象年月MouseUp(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Here it does nothing beyond the guard; derived screens can override it.
        If Me.IsData2Screen処理中 Then Exit Sub
    End Sub

    Public Overridable Sub クライアントform_年月SelectedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' IsUpdate is cleared even when the guard then exits.
        Me.IsUpdate = False
        If Me.IsData2Screen処理中 Then Exit Sub

        Dim c As cComboData = New cComboData("", "")
        If Me.画面_cmb対象年月.SelectedItem IsNot Nothing Then c = CType(Me.画面_cmb対象年月.SelectedItem, cComboData)
        ' The month's inner key is passed as findStr, but InvokeMakeList here rebuilds from
        ' mViewList without reading its arguments.
        Me.InvokeMakeList(c.内部キー, "", "", "", "", "")
        ' When mViewList is empty, the rebuild adds no items, so in this branch the item count is
        ' 0 and both labels end up hidden.
        If mViewList.Length = 0 OrElse Me.画面_提供_DataSelectList.Items.Count = 0 Then
            Me.画面_DataSelectList.Enabled = False
            Me.InvokeClearData()
            Me.mSelIndex = -1
            Me.画面_cmb対象年月.Enabled = True
            If Me.画面_指示期間ラベル IsNot Nothing Then Me.画面_指示期間ラベル.Visible = 0 < Me.画面_提供_DataSelectList.Items.Count
            If Me.画面_指示書種類ラベル IsNot Nothing Then Me.画面_指示書種類ラベル.Visible = 0 < Me.画面_提供_DataSelectList.Items.Count
        Else
            Me.画面_DataSelectList.Enabled = True
            Me.mSelIndex = 0
            ' The selection handler is called directly with mSelIndex 0 before the selector index
            ' is set.
            Me.クライアントForm_DataListSelected(Nothing, Nothing)
            Me.画面_DataSelectList.SelectedIndex = Me.mSelIndex
        End If
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        MyBase.カテゴリ別共通リスト_Click後_利用者Change()
        ' After a user switch, the month filter is cleared and both lists are reloaded, basic info
        ' first because the sheet filter depends on it.
        Me.画面_cmb対象年月.SelectedIndex = -1
        Me.m_LoadKihonList()
        Me.m_LoadShizisyoList()
        If Me.画面_指示期間ラベル IsNot Nothing Then Me.画面_指示期間ラベル.Visible = 0 < Me.画面_提供_DataSelectList.Items.Count
        If Me.画面_指示書種類ラベル IsNot Nothing Then Me.画面_指示書種類ラベル.Visible = 0 < Me.画面_提供_DataSelectList.Items.Count
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        Me._IsMyプログラム開始中 = True
        Me.m_LoadKihonList()
        Me.m_LoadShizisyoList()
        Me.InvokeClearData()
        ' Controls are enabled only when a user is selected.
        Me.InvokeEnabledControls(Me.PropData.ItemList, "" <> mFirstCare_共通情報.Selected利用者Key)
        PropLog.Debugログ出力(" 画面親クラス＞Myプログラム開始 ： InvokeMakeList")
        Me.InvokeMakeList("", "", "", "", "", "")
        MyBase.SetForm新規ボタン("" <> mFirstCare_共通情報.Selected利用者Key)
        With Me.画面_DataSelectList
            .Enabled = .Items.Count > 0
            If .Items.Count > 0 Then
                If Me.mSelIndex < .Items.Count - 1 Then .SelectedIndex = Me.mSelIndex
            Else
                MyBase.初期状態_コントロール全有効化(False, m無視するコントロール)
            End If
        End With
        If Me._Is旧バージョン読み込みあり = False Then
            Me.IsUpdate = False
        Else
            Me._Is旧バージョン読み込みあり = False
            Me.SetForm新規ボタン(Not Me.IsUpdate)
            Me.SetForm保存ボタン(Me.IsUpdate)
        End If
        Me.bcShow利用者パネル(mFirstCare_共通情報.Selected利用者Key)
        Me.画面_cmb対象年月.Enabled = 0 < mViewList.Length
        ' This second assignment decides the result: the month combo is enabled only when the
        ' selector has items.
        Me.画面_cmb対象年月.Enabled = 0 < Me.画面_提供_DataSelectList.Items.Count
        If Me.画面_指示期間ラベル IsNot Nothing Then
            Me.画面_指示期間ラベル.Visible = 0 < Me.画面_提供_DataSelectList.Items.Count
            Me.画面_指示期間ラベル.Enabled = Me.画面_指示期間ラベル.Visible
        End If
        If Me.画面_指示書種類ラベル IsNot Nothing Then
            Me.画面_指示書種類ラベル.Visible = 0 < Me.画面_提供_DataSelectList.Items.Count
            Me.画面_指示書種類ラベル.Enabled = Me.画面_指示書種類ラベル.Visible
        End If
        Me._IsMyプログラム開始中 = False
    End Sub

    Public Overrides Sub Event_値変更(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any edited value disables the month combo, so the record list cannot be rebuilt from it
        ' until program start or a month change re-enables it.
        Me.画面_cmb対象年月.Enabled = False
        MyBase.Event_値変更(sender, e)
    End Sub

    ''' <summary>
    ''' InvokeDataSelectListChanged_Load前　にコメント解除。
    ''' Click新規ボタン後(ボタンに対応したもの)で利用されず、
    ''' s_Update対象年月Combo後に、InvokeMakeList()メソッドで利用される。
    ''' </summary>
    ''' <param name="findStr">未使用。引数を追加する。SelectedIndexChanged時以外に利用されないと思われる。
    ''' </param>
    ''' <param name="key1">未使用</param>
    ''' <param name="key2">未使用</param>
    ''' <param name="key3">未使用</param>
    ''' <param name="key4">未使用</param>
    ''' <param name="orderStr">未使用</param>
    ''' <remarks></remarks>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", _
                                        Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", _
                                        Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' The arguments are ignored; the flag only brackets the rebuild.
        mIsInvokeMakeListの処理中 = True
        List2MySelectList()
        mIsInvokeMakeListの処理中 = False
    End Sub

    Public Overrides Sub List2MySelectList()
        ' The key is read and cleared first so that it affects this rebuild only.
        Dim preKey As String = Me.m更新キー_新規データ保存直後

        Me.m更新キー_新規データ保存直後 = ""

        Dim findIndex As Integer = 0
        Dim c As cComboData = New cComboData("", "")
        Dim 対象リスト As New List(Of cデータ_基本)
        With Me.画面_DataSelectList
            findIndex = .SelectedIndex
            ' Remembers the current selection before the items are cleared, so it can be restored
            ' afterwards.
            If -1 < findIndex Then c = CType(.SelectedItem, cComboData)
            .Text = ""
            .Items.Clear()
            対象リスト.Clear()
            Dim sm As cComboData
            Dim d As cデータ_基本
            ' 対象リスト grows together with Items, and records with an empty inner key are skipped in
            ' both, so an index into one is an index into the other.
            For Each d In mViewList
                sm = Me.InvokeMakeListData(d)
                If "" = sm.内部キー Then Continue For
                .Items.Add(sm)
                対象リスト.Add(d)
            Next

            'Me.m更新キー_新規データ保存直後は、新規の時。
            If .Items.Count > 0 Then
                Dim Height As Integer = 0
                ' Height ends as the index of the first record whose 更新キー equals the previous
                ' selection's key, or as the item count when none matches. Example: with four
                ' items and the key on the third, Height is 2 and index 2 is reselected; with no
                ' match Height is 4 and index 0 is chosen.
                If "" = preKey Then
                    For Each v As cデータ_基本 In 対象リスト
                        If c.内部キー = v.更新キー Then
                            Exit For
                        End If
                        Height += 1
                    Next
                    If .Items.Count > Height Then
                        .SelectedIndex = Height
                    ElseIf Height <> 0 Then
                        .SelectedIndex = 0
                    End If
                Else
                    ' After a new save, the item keyed by the saved record's 更新キー is selected; if
                    ' none matches, the selector stays without a selection.
                    For Each item As cComboData In .Items
                        If preKey = item.内部キー Then
                            .SelectedItem = item
                            Exit For
                        End If
                    Next
                End If
                If fc._IsDebug Then
                    If .SelectedIndex <> mSelIndex Then Debug.Print("selectedindex: " & .SelectedIndex & " ,mSelIndex: " & mSelIndex)
                End If
            End If
        End With
    End Sub

    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As FCLib.cComboData
        ' DirectCast requires each record in mViewList to implement the interface, otherwise it
        ' throws InvalidCastException. Both lists are passed in, so they must be loaded first.
        Return DirectCast(d, Iデータ_提供サービス計画_訪問看護指示書以降).GetCombodata(mKihonList, mShizisyoList)
    End Function

    Public Overrides Function InvokeClearData() As Boolean
        Me.mIsInvokeClearDataの処理中 = True

        Dim b As Boolean = MyBase.InvokeClearData()

        Me.mIsInvokeClearDataの処理中 = False
        Return b
    End Function
    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        If MyBase.InvokeSaveData(isNew) = False Then Return False
        ' The new record's 更新キー is taken after the base save succeeds and is used by the next
        ' List2MySelectList.
        If isNew Then Me.m更新キー_新規データ保存直後 = Me.Getデータ_基本().更新キー

        Return True
    End Function


    Public Overrides Sub InvokeDataSelectListChanged_Load前()

        MyBase.InvokeDataSelectListChanged_Load前()
        ' After the base has run, the constructor's plan-key search is replaced with a 更新キー
        ' lookup, so a load from the selector finds the record by that key.
        Me.mFindKey = "[更新キー] = '{0}'"

    End Sub

    Public Overrides Sub InvokeDataSelectListChanged_Load後()
        ' A freshly loaded record starts as unchanged, while during a copy IsUpdate keeps its
        ' value.
        If Me.Is複写 = False Then Me.IsUpdate = False
    End Sub

    Public Overrides Sub InvokeLoadData(Optional ByVal findStr As String = "")
        PropLog.Debugログ出力(" 画面親クラス＞InvokeLoadData")
        MyBase.InvokeLoadData(findStr)

        ' The key is stored only when the selected item is a cComboData; otherwise the earlier
        ' value stays.
        If TypeOf Me.画面_DataSelectList.SelectedItem Is cComboData Then
            Me._PreviousDataKey = CType(Me.画面_DataSelectList.SelectedItem, cComboData).内部キー
        End If

    End Sub
    Public Overrides Sub InvokeData2Screen()
        Me.mIsInvokeData2Screenの処理中 = True
        MyBase.InvokeData2Screen()

        Me.mIsInvokeData2Screenの処理中 = False
        ' After painting, the new button follows whether a user is selected.
        MyBase.SetForm新規ボタン("" <> mFirstCare_共通情報.Selected利用者Key)
    End Sub

    ''' <summary>
    ''' Looks up the sheet whose PK_指示書基準 equals iFK_指示書基準. With no match it uses a newly
    ''' constructed instance, so the labels show whatever its default values produce. iIsKaigyo
    ''' moves the dates onto a new line, and iIs期間のみ更新 leaves the 区分 label alone.
    ''' </summary>
    Public Sub s_Set指示期間Label(ByVal iFK_指示書基準 As Integer, Optional ByVal iIsKaigyo As Boolean = False, Optional ByVal iIs期間のみ更新 As Boolean = False)
        Dim m訪問看護指示書選択色々 As New cデータ_提供サービス計画書_訪問看護指示書
        For Each 指示書 As cデータ_提供サービス計画書_訪問看護指示書 In Me.mShizisyoList
            If 指示書.PK_指示書基準 = iFK_指示書基準 Then
                m訪問看護指示書選択色々 = 指示書
                Exit For
            End If
        Next

        Dim ss As String = ""

        ' The nursing period wins over the drip period. Example: when 指示期間_看護 contains あり, the
        ' label reads 看護指示期間： and then start～end in short 和暦 form, even if the drip period also
        ' has あり.
        If InStr(m訪問看護指示書選択色々.指示期間_看護, "あり") > 0 Then
            ss = "看護指示期間："
            If iIsKaigyo Then
                ss &= vbCrLf
            End If
            ss &= fc.d日付関係.和暦年号のみ簡略YMD(m訪問看護指示書選択色々.指示書期間_開始) & "～" & fc.d日付関係.和暦年号のみ簡略YMD(m訪問看護指示書選択色々.指示書期間_終了)
        ElseIf InStr(m訪問看護指示書選択色々.指示期間_点滴, "あり") > 0 Then
            ss = "点滴指示期間："
            If iIsKaigyo Then
                ss &= vbCrLf
            End If
            ss &= fc.d日付関係.和暦年号のみ簡略YMD(m訪問看護指示書選択色々.点滴期間_開始) & "～" & fc.d日付関係.和暦年号のみ簡略YMD(m訪問看護指示書選択色々.点滴期間_終了)
        Else
            ss = "指示期間未設定"
        End If
        画面_指示期間ラベル.Text = ss
        画面_指示期間ラベル.Visible = True
        画面_指示期間ラベル.Enabled = True
        ss = ""
        ' Ordinary sheets are split into medical and care insurance by whether 保険区分 is exactly 医療;
        ' any other 区分 leaves the type label empty.
        If My訪問看護指示期間.en訪問看護指示書区分.通常指示書 = m訪問看護指示書選択色々._m指示書区分 Then
            If "医療" = m訪問看護指示書選択色々.保険区分 Then
                ss = "指示書(医療保険)"
            Else
                ss = "指示書(介護保険)"
            End If
        ElseIf My訪問看護指示期間.en訪問看護指示書区分.特別指示書 = m訪問看護指示書選択色々._m指示書区分 Then
            ss = "特別指示書"
        ElseIf My訪問看護指示期間.en訪問看護指示書区分.精神指示書 = m訪問看護指示書選択色々._m指示書区分 Then
            ss = "精神指示書"
        End If
        画面_指示書種類ラベル.Text = ss
        画面_指示書種類ラベル.Visible = True
        画面_指示書種類ラベル.Enabled = True

        ' The 区分 label is shown only on a full update and only when the screen has one.
        If iIs期間のみ更新 = False AndAlso Me.画面_区分ラベル IsNot Nothing Then

            Me.画面_区分ラベル.Visible = True

            Me.画面_区分ラベル.Enabled = True

        Else

            '１ページ目を見ている時
        End If
    End Sub


    ''' <summary>
    ''' 左下ボタンのすべてが押された時に発生。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="isCancel"></param>
    ''' <remarks></remarks>
    Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        ' e receives from カテゴリ別共通リスト_Clicking whether there are unsaved changes, and the result is
        ' handed to the page-button control through 変更フラグ.
        Dim e As Boolean

        ' Changed=変更あり → isCancel=>true
        '変更なし → isCancel = false
        カテゴリ別共通リスト_Clicking(e)

        Me.画面_提供_Pagebuttons.変更フラグ = e

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean

        Return MyBase.InvokeScreen2Data()

    End Function

    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), ByVal isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub


    Public Overrides Sub Click_削除ボタン(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' データ保存確認 runs the delete confirmation, and the screen is reset only when IsUpdate is
        ' False afterwards.
        Dim cancel As Boolean = False
        データ保存確認(cancel, "削除", False)

        If Me.IsUpdate = False Then
            Me.mSelIndex = 0
            ' Rerunning program start reloads both lists and rebuilds the selector without the
            ' deleted record.
            Me.クライアントForm_Myプログラム開始()

            Me.画面_cmb対象年月.SelectedIndex = -1

            Me.画面_DataSelectList.SelectedIndex = fc.ToInt(IIf((mViewList.Length > 0), 0, -1).ToString, True)
            ' The later assignment decides the result: the first item when any remain, otherwise
            ' -1.
            Me.画面_DataSelectList.SelectedIndex = fc.ToInt(IIf((画面_DataSelectList.Items.Count > 0), 0, -1).ToString, True)

        End If


    End Sub

    Public Overrides Sub Click_新規ボタン(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The guard returns True after showing its own message, so nothing else runs.
        If 新規ボタンClick時_判定() Then Exit Sub
        Me.Is複写 = False

        ' The status is reset before a possible save. Save is triggered only for unsaved changes,
        ' and processing goes on only if the status stays initial or the user chose whether to
        ' update.
        Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.初期状態
        If Me.IsUpdate Then
            Me.Click_保存ボタン(Nothing, Nothing)
        End If
        If Not (Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.更新する又はしないを選択した OrElse Me.mClick保存ボタン_ステータス = FCLib.en.保存ボタン_ステータス.初期状態) Then Exit Sub

        'replicateをしないとき
        Dim dl As FirstCareV5.dlg提供サービス計画_訪問看護_新規作成
        Dim isReplicateOff As Boolean = True
        ' The dialog receives the current item count and the current form-version choice.
        dl = New FirstCareV5.dlg提供サービス計画_訪問看護_新規作成(Me.画面_DataSelectList.Items.Count, Me.mIsH26年度版様式で作成)
        With dl
            ' On OK, the creation date, the linked instruction sheet and the chosen 区分 are kept;
            ' cancel returns before the version choice below changes.
            If .ShowDialog = DialogResult.OK Then
                Me.NewDate = .p新規作成日

                Me.pBase指示書情報 = .p紐付け元_指示書データ
                Me.m新規作成時の区分指定 = .mSelected区分
                'replicateを選択した場合
                If .btn複写.Checked Then
                    isReplicateOff = False
                End If
            Else
                'cancelした場合は、何もしない
                Exit Sub
            End If
            Me.mIsH26年度版様式で作成 = Not .chk平成24年度版の旧様式で作成する.Checked
        End With
        ' Without copying, the form is cleared, repainted and enabled, with new, save and delete
        ' disabled.
        If isReplicateOff Then
            '最初から
            Me.InvokeClearData()
            Me.InvokeData2Screen()
            Me.初期状態_コントロール全有効化(True, m無視するコントロール)
            Me.SetForm新規ボタン(False)
            Me.SetForm保存ボタン(False)
            Me.SetForm削除ボタン(False)
        Else
            Me.Is複写 = True
            Me.新規作成のデータ複写後の処理()
            ' The copy loses its 更新キー, so it no longer points at the record it was copied from.
            Me.Getデータ_基本().更新キー = ""

            Me.SetForm新規ボタン(False)
            Me.SetForm削除ボタン(False)
        End If
        Me.SetForm印刷ボタン(False)

        Me.画面_DataSelectList.Enabled = False
        ' mIs新規作成中 is True only around this assignment, so クライアントForm_DataListSelected ignores the
        ' selection change it causes.
        Me.mIs新規作成中 = True
        Me.画面_DataSelectList.SelectedIndex = -1

        Me.mIs新規作成中 = False

        If Me.Is複写 Then
            ' A copy is marked as changed and needs saving; a blank new form instead goes through
            ' 新規作成時の処理.
            Me.IsUpdate = True
            Me.画面_cmb対象年月.Enabled = False
        Else
            Me.新規作成時の処理()
        End If
        Me.mSelIndex = 0


        '対象年月
        Me.画面_cmb対象年月.Enabled = False

        Me.画面_DataSelectList.Enabled = False

        Me.Invoke新規ボタンクリック後の処理()

    End Sub

    Public Overridable Function makeCmb対象年月() As FCLib.cComboData()
        Dim ll As New List(Of cComboData)
        ' Starts three months after the current month; DateSerial rolls months past 12, so in
        ' November month 14 becomes February of the next year.
        Dim date1 As DateTime = DateSerial(fc.d日付関係.西暦Y_Int(fc.d日付関係.当日(False)), fc.d日付関係.西暦M_Int(fc.d日付関係.当日(False)) + 3, 1)

        ' Steps back one month at a time, newest first, down to and including 平成21年4月1日. Each
        ' entry shows 和暦YM and uses the 西暦YM_Int value as a string key.
        Do While date1 >= FCLib.DateJp.CDate("平成21年4月1日")
            Dim c As New FCLib.cComboData(fc.d日付関係.和暦YM(date1, False), CStr(fc.d日付関係.西暦YM_Int(date1)))
            date1 = DateSerial(fc.d日付関係.西暦Y_Int(date1), fc.d日付関係.西暦M_Int(date1) - 1, 1)
            ll.Add(c)
        Loop
        Return ll.ToArray
    End Function

    ''' <summary>
    ''' Returns True to block the new button, after a message, when no user is selected, when either
    ''' list is empty, or when no linked sheet is usable.
    ''' </summary>
    Public Overrides Function 新規ボタンClick時_判定() As Boolean
        If mFirstCare_共通情報.Selected利用者Key = "" Then
            MsgBox("利用者が選択されていません。")
            Return True
        End If

        '基本情報 1件上
        If Me.mKihonList.Length = 0 Then
            MsgBox("基本情報が１件も登録されていません。")
            Return True
        End If
        If Me.mShizisyoList.Length = 0 Then
            MsgBox("指示書が１件も登録されていません。")
            Return True
        End If
        Dim lshizisyo As New List(Of cデータ_提供サービス計画書_訪問看護指示書)
        For Each s As cデータ_提供サービス計画書_訪問看護指示書 In Me.mShizisyoList
            For Each k As cデータ_提供サービス計画書_基本情報_訪問看護 In Me.mKihonList
                If s.FK_計画基準 = k.PK_計画基準 Then
                    lshizisyo.Add(s)
                    Exit For
                End If
            Next
        Next
        Dim lshizisyokahi As New List(Of cデータ_提供サービス計画書_訪問看護指示書)
        For Each k As cデータ_提供サービス計画書_訪問看護指示書 In lshizisyo
            ' A sheet is rejected only when an instruction date is missing and a drip date is
            ' present. Example: missing 指示書期間_終了 with 点滴期間_開始 set is rejected, and a sheet with no
            ' dates at all is kept.
            If (mAdo.isNullDate(k.指示書期間_開始) OrElse mAdo.isNullDate(k.指示書期間_終了)) AndAlso (mAdo.isNullDate(k.点滴期間_開始) = False OrElse mAdo.isNullDate(k.点滴期間_終了) = False) Then
                '期間なし点滴あり
            Else
                lshizisyokahi.Add(k)
            End If
        Next
        If lshizisyokahi.Count > 0 Then Return False
        MsgBox("対応可能な指示書が１件も登録されていません。" & vbCrLf & "点滴指示のみの指示書は、計画書以下を対応させることができません。")
        Return True
    End Function



    ''' <summary>
    ''' 提供サービス計画書_訪問看護では、方法2で実装する。
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function InvokeDeleteData() As Boolean
        ' findIndex is incremented before the comparison, so it matches the position of v in
        ' mViewList. Only the first record with the key is deleted; with no match the result is
        ' False and the user list is not refreshed.
        Dim b As Boolean = False
        Dim findIndex As Integer = -1
        For Each v As cデータ_基本 In mViewList
            findIndex += 1 '追加票とかは存在しないため
            If v.更新キー = mTelriviaModule.m提供計画書_削除用SelectedKey Then
                b = Me.mViewList(findIndex).DeleteData("", "")
                Exit For
            End If
        Next

        If b Then
            Me.利用者リスト更新()
        End If
        Return b
    End Function
#End Region

End Class
