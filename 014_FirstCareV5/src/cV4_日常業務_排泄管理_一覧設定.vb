' Written from its dispatch line (mRun_Brivaria: 健康管理 排泄管理 page 0), the view it fills (Myビュー_日常業務_排泄一覧),
' the one-resident page beside it (cV4_日常業務_排泄管理_利用者, page 1) and the care-record dialog of an excretion record.

''' <summary>
''' 健康管理 排泄管理, all residents: the excretion records (T_日常業務_排泄記録) of one day, one row per resident in
''' use (and any other resident with a record that day), drawn by Myビュー_日常業務_排泄一覧. A double-click on a
''' name opens that resident's page; on a record edits it, on an empty place makes a record at that hour.
''' </summary>
Public Class cV4_日常業務_排泄管理_一覧設定
    Inherits c画面_基本

    Private WithEvents クライアントForm As fV4_日常業務_排泄管理_一覧設定
    Private mData As New cデータ_排泄管理

    Public Sub New()
        クライアントForm = New fV4_日常業務_排泄管理_一覧設定
        初期処理前_コントロール非表示()
        クライアントForm.Myビュー_日常業務_排泄一覧1.対象日 = fc.d日付関係.当日(False)
        AddHandler クライアントForm.Myビュー_日常業務_排泄一覧1._My氏名DoubleClick, AddressOf クライアントForm_氏名DoubleClick
        AddHandler クライアントForm.Myビュー_日常業務_排泄一覧1._MyスケジュールDoubleClick, AddressOf クライアントForm_排泄DoubleClick
        AddHandler クライアントForm.btn前日.Click, AddressOf クライアントForm_btn前日Click
        AddHandler クライアントForm.btn翌日.Click, AddressOf クライアントForm_btn翌日Click

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim itemList As List(Of cItemData) = MyBase.CreateControlList()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        Load排泄一覧()
        初期処理前_コントロール全表示()
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
    End Sub

    Private Sub クライアントForm_btn前日Click(sender As Object, e As EventArgs)
        With クライアントForm.Myビュー_日常業務_排泄一覧1
            .対象日 = fc.d日付関係.翌日または前日(.対象日, -1)
        End With
        Load排泄一覧()
    End Sub

    Private Sub クライアントForm_btn翌日Click(sender As Object, e As EventArgs)
        With クライアントForm.Myビュー_日常業務_排泄一覧1
            .対象日 = fc.d日付関係.翌日または前日(.対象日, 1)
        End With
        Load排泄一覧()
    End Sub

    ''' <summary>
    ''' Reads the day's records and gives the view one row per resident in use, in the order of the resident cache,
    ''' then the residents not in use who have a record that day. cAdo has no parameterised SELECT: only the day
    ''' (a Date value) goes into the WHERE.
    ''' </summary>
    Private Sub Load排泄一覧()
        If クライアントForm Is Nothing Then Exit Sub
        Dim view = クライアントForm.Myビュー_日常業務_排泄一覧1
        Dim day As Date = view.対象日.Date
        Dim byUser As New Dictionary(Of String, List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data))
        Dim where As String = String.Format("[記録日時] Between '{0} 00:00:00' And '{0} 23:59:59'", fc.d日付関係.西暦YMD(day))
        For Each ado As cAdo In New SelectAll(mAdo_Brivaria.TBL_施設_排泄管理, where, "[記録日時]", Nothing)
            Dim d As New cV4_日常業務_排泄管理_利用者.c排泄_Data
            d.LoadData_Ado(ado)
            Dim key As String = If(d.FK_利用者, "")
            If Not byUser.ContainsKey(key) Then byUser(key) = New List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data)
            byUser(key).Add(d)
        Next

        Dim items As New List(Of Myビュー_日常業務_排泄一覧.排泄一覧_パラメータ)
        Dim added As New HashSet(Of String)
        For Each cr As cCashRiyosya In mCashManager.mRiyosya
            If cr Is Nothing OrElse "" = cr.PK_Key Then Continue For
            If Not cr.IsYuko AndAlso Not byUser.ContainsKey(cr.PK_Key) Then Continue For
            If Not added.Add(cr.PK_Key) Then Continue For
            Dim list As List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data) = Nothing
            If Not byUser.TryGetValue(cr.PK_Key, list) Then list = New List(Of cV4_日常業務_排泄管理_利用者.c排泄_Data)
            Dim p As New Myビュー_日常業務_排泄一覧.排泄一覧_パラメータ
            p.FK_利用者 = cr.PK_Key
            p.氏名 = cr.simei
            p.個別パラメータリスト = list
            p.利用者単位集計データ = New cV4_日常業務_排泄管理_利用者.排泄_利用者単位集計データ(cr.PK_Key, list)
            items.Add(p)
        Next

        クライアントForm.lbl対象日.Text = fc.d日付関係.和暦YMD(day, False) & fc.d日付関係.曜日_カッコつき1文字(day)
        view.Items = items
        view.Refresh()
    End Sub

    ''' <summary>Opens the one-resident page (page 1) on the resident double-clicked.</summary>
    Private Sub クライアントForm_氏名DoubleClick(sender As Myビュー_日常業務_排泄一覧, SelectedFK_利用者 As String)
        If String.IsNullOrEmpty(SelectedFK_利用者) Then Exit Sub
        mFirstCare_共通情報.Selected利用者Key = SelectedFK_利用者
        Run.DispatchPage(Run.MajorNo, Run.MinorNo, 1, False)
    End Sub

    ''' <summary>Edits the record double-clicked, or makes one at the hour of the empty place.</summary>
    Private Sub クライアントForm_排泄DoubleClick(sender As Myビュー_日常業務_排泄一覧, Selected As cV4_日常業務_排泄管理_利用者.c排泄_Data)
        If Selected Is Nothing OrElse String.IsNullOrEmpty(Selected.FK_利用者) Then Exit Sub
        Dim is新規 As Boolean = Selected.Isダブルクリック新規 OrElse "" = Selected.更新キー
        Dim rec As New cデータ_ケア記録用_排泄記録
        If is新規 Then
            rec.FK_利用者 = Selected.FK_利用者
            rec.氏名 = mCashManager.Get利用者情報(Selected.FK_利用者).simei
            rec.記録日時 = Selected.記録日時
            rec.記録者 = PropRes.LoginUserId
        Else
            rec.Clone(Selected)
        End If
        Dim dlg As Form = rec.CreateDlgケア記録(is新規, If(rec.設定画面ID, ""))
        If dlg.ShowDialog(クライアントForm) = DialogResult.OK Then Load排泄一覧()
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub

End Class
