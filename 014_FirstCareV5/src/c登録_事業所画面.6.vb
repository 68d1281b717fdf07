' Runs the service-provider registration screen: a guarded delete, selection from the provider
' list, and the service-type checklist with its per-type property group boxes and icon buttons.
' InvokeDeleteData gathers every schedule, record and insurance-card row that still points at the
' provider into mngList, and calls the base delete only when that list is empty or Shift is held.
' initサービス種類コントロール fills the checklist and registers group boxes in mサービス種類プロパティ_画面リスト, which
' show対象_サービス種類 and show非表示_サービス種類 then show or hide. The checklist's selection and value-change
' events route through those two methods and write changes back into mData, while initIconサービス種類
' builds icon buttons keyed by one or more service codes.
Imports FCLib
Imports FCLib.fc

Partial Public Class c登録_事業所画面
    Inherits c画面_基本

    'サービス種類ごとの画面Objectを保持するコレクション
    '種類 \ 対象、の２次元的なコレクションで、

    Public Overrides Function InvokeDeleteData() As Boolean

        ' Starts True but is always replaced by the base delete's result, unless the reference
        ' check returns early.
        Dim isSuccess As Boolean = True
        With fc.AdoObj_Seq
            'データを削除する。

            'まず利用者に使用されている場合は、それを表示して削除しないという事前コードを・・・

            '存在チェックを行い、存在している場合は削除NGを訴える。。。
            Dim mngList As New List(Of String)
            ' Reassigned for each row read below; only the user's name (simei) is used from it.
            Dim cash利用者 As cCashRiyosya = Nothing

            '各サービスで必要な場合に限りチェックする

        Task1:
            '配列定義を見れば、削除条件などわかり易いだろうし、内部のリレーショナル定義と同じだろう。
            Dim sn As FCLib.SelectAll
            ' Single quotes are doubled so the key can sit inside the quoted SQL literals below;
            ' 事業者番号 keeps only the first ten characters of the key, the form compared with the
            ' 支援事業者_番号 columns.
            Dim 事業所Key As String = Replace(mData.PK_サービス事業者, "'", "''")
            Dim 事業者番号 As String = Replace(Mid(mData.PK_サービス事業者, 1, 10), "'", "''")

            '予定管理_居宅_週間
            sn = New SelectAll("T_予定管理_居宅週間", $"[FK_サービス事業所] = '{事業所Key}'", "", Nothing)
            ' Each matching row adds its own line, so a user with several weekly rows for this
            ' provider is listed several times.
            For Each Obj In sn
                cash利用者 = mCashManager.Get利用者情報(Obj.GetString("FK_利用者"))
                Dim プランKey As String = Obj.GetString("FK_プラン_メイン")
                ' The key's eight characters after its first underscore are taken, then split as
                ' 4+2 for display; e.g. "P_12345678" becomes "12345678" and is shown as "1234/56".
                ' A key without an underscore is split as it stands.
                If InStr(プランKey, "_") > 0 Then プランKey = Mid(プランKey, InStr(プランKey, "_") + 1, 8)
                mngList.Add(cash利用者.simei & " さんの 週間スケジュール 西暦(" & Mid(プランKey, 1, 4) & "/" & Mid(プランKey, 5, 2) & ")")
                '１事業所は1利用者に１回までのはずだが・・・複数回あったとしても１回のみエラー吐き出し
            Next

            ' Same extraction and display as the weekly loop, against the monthly plan table.
            sn = New SelectAll("T_予定管理_居宅月間", $"[FK_サービス事業所] = '{事業所Key}'", "", Nothing)
            For Each Obj In sn
                cash利用者 = mCashManager.Get利用者情報(Obj.GetString("FK_利用者"))
                Dim プランKey As String = Obj.GetString("FK_プラン_メイン")
                If InStr(プランKey, "_") > 0 Then プランKey = Mid(プランKey, InStr(プランKey, "_") + 1, 8)
                mngList.Add(cash利用者.simei & " さんの 月間<予定>スケジュール 西暦(" & Mid(プランKey, 1, 4) & "/" & Mid(プランKey, 5, 2) & ")")
            Next

            '実績_居宅_月間
            sn = New SelectAll("T_実績管理_居宅_月間", $"[FK_サービス事業所] = '{事業所Key}'", "", Nothing)
            ' Result rows use FK_実績_メイン instead of the plan key but are trimmed and formatted the
            ' same way.
            For Each Obj In sn
                cash利用者 = mCashManager.Get利用者情報(Obj.GetString("FK_利用者"))
                Dim 実績Key As String = Obj.GetString("FK_実績_メイン")
                If InStr(実績Key, "_") > 0 Then 実績Key = Mid(実績Key, InStr(実績Key, "_") + 1, 8)
                mngList.Add(cash利用者.simei & " さんの 月間<実績>スケジュール 西暦(" & Mid(実績Key, 1, 4) & "/" & Mid(実績Key, 5, 2) & ")")
            Next

            ' Insurance cards are checked only when the provider offers type 43 or 46: a card
            ' matches when any of the three support-provider number slots holds the ten-character
            ' number, or the regional-support column holds the full key.
            If mData.サービス種類nn_種類(43) Or mData.サービス種類nn_種類(46) Then
                sn = New SelectAll("M_利用者情報_被保険者証",
                 $"[支援事業者_番号1] = '{事業者番号}' Or [支援事業者_番号2] = '{事業者番号}' Or [支援事業者_番号3] = '{事業者番号}' Or [地域包括支援センター事業者番号] = '{事業所Key}'",
                 "", Nothing)
                For Each Obj In sn
                    cash利用者 = mCashManager.Get利用者情報(Obj.GetString("FK_利用者"))
                    mngList.Add(cash利用者.simei & " さんの 被保険者証情報： 有効期間(" & fc.d日付関係.和暦YMD(Obj.GetDate("認定の有効期間_開始"), False) & " ～ " & fc.d日付関係.和暦YMD(Obj.GetDate("認定の有効期間_終了"), False) & ")")
                Next
            End If

            ' For type 46 the regional-support column is queried again with its own label, so a
            ' card matched in both queries appears twice in the list.
            If mData.サービス種類nn_種類(46) Then
                sn = New SelectAll("M_利用者情報_被保険者証",
                 $"[地域包括支援センター事業者番号] = '{事業所Key}'",
                 "", Nothing)
                For Each Obj In sn
                    cash利用者 = mCashManager.Get利用者情報(Obj.GetString("FK_利用者"))
                    mngList.Add(cash利用者.simei & " さんの 被保険者証情報(包括支援センター事業所)： 有効期間(" & fc.d日付関係.和暦YMD(Obj.GetDate("認定の有効期間_開始"), False) & " ～ " & fc.d日付関係.和暦YMD(Obj.GetDate("認定の有効期間_終了"), False) & ")")
                Next
            End If

            '該当するモノが存在している場合は、メッセージとチェックリストを表示して削除しない

            If 0 < mngList.Count Then
                ' At most ten entries (indices 0 to 9) go into the message box; Math.Min keeps the
                ' index in range when fewer exist. With 13 entries, ten are shown followed by "他 3
                ' 件".
                Dim メッセージ As String = "この事業所は、既存のプラン情報などで指定されているので削除できません。" & vbCr
                For i1 As Integer = 0 To Math.Min(9, mngList.Count - 1)
                    メッセージ &= vbCr & mngList(i1)
                Next
                If 10 < mngList.Count Then
                    メッセージ &= vbCr & "　　　　　　　" & "他 " & Format(mngList.Count - 10, "#,##0") & " 件"
                End If
                MsgBox(メッセージ)
                ' The full list is written to a text file beside the EXE, overwritten each time
                ' (append False), and then opened in Notepad so every entry can be read.
                Using writer As New IO.StreamWriter(fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("事業所削除チェックリスト.txt"), False)
                    For Each data1 In mngList
                        writer.WriteLine(data1)
                    Next
                    writer.Flush()
                End Using
                fc.aシステム関係.プログラムの起動("notepad.exe """ & fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成("事業所削除チェックリスト.txt") & """", False, Microsoft.VisualBasic.AppWinStyle.NormalFocus)
                ' Holding Shift while the message is dismissed skips this return and lets the
                ' delete go ahead despite the references.
                If My.Computer.Keyboard.ShiftKeyDown = False Then
                    Return False
                End If

            End If

        End With


        ' Deletion of the record itself is left to the base screen.
        isSuccess = MyBase.InvokeDeleteData()


        ' After a successful delete the key is cleared and the list selection dropped, so the
        ' screen no longer points at the removed provider.
        If isSuccess = True Then
            mData.PK_サービス事業者 = ""
            m事業所リスト.UnSelectJigyosyoList()

        End If
        Return isSuccess
    End Function

    ''' <summary>
    ''' Each IME conversion appends its reading, so the furigana builds up piece by piece as the
    ''' name is typed.
    ''' </summary>
    Private Sub m名称ふりがな_Converted(ByVal sender As Object, ByVal e As FirstCareV5.IMEComp.ConvertedEventArgs) Handles m名称ふりがな.Converted
        クライアントForm.txt名称ふりがな.Text = クライアントForm.txt名称ふりがな.Text & e.FuriganaString
    End Sub

    'ユーザーコントロールでのSuper( Me.bcカテゴリ別共通リスト_Refresh) pattern
    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()

        ' The base refresh runs first, then the notification, so listeners see the refreshed list.
        MyBase.bcカテゴリ別共通リスト_Refresh()

        Me.Notifyカテゴリ別共通リスト_Refresh()

    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
        ' The placeholder provider key is the self-made prefix plus "_0"; an attempt to click it
        ' is cancelled before the base handler runs.
        Dim 仮事業所Key As String = d被保険者証新規作成.Prefix仮事業所番号_自己作成 & "_0"

        If 仮事業所Key = m事業所リスト.GetClickingされようとしている事業所Key値 Then
            MsgBox("「自己作成」用の事業所は選択できません。", MsgBoxStyle.Information)
            isCancel = True
            Exit Sub
        End If

        ' The flag is True only while the base clicking handler runs, marking that a screen switch
        ' is about to happen.
        Me.mIs画面切替え直前 = True
        MyBase.カテゴリ別共通リスト_Clicking(isCancel)
        Me.mIs画面切替え直前 = False
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Jigyosyo As String)

        ' An empty key means nothing was selected, so the shared selection and the form restart
        ' are skipped.
        If PK_Jigyosyo = "" Then Exit Sub

        ' The selected key is stored in shared info before the form program restarts, which reads
        ' it.
        mFirstCare_共通情報.Selected事業所Key = PK_Jigyosyo

        クライアントForm_Myプログラム開始()
    End Sub

    Private Sub show対象_サービス種類(ByVal iサービス種類 As String)

        ' Remembers the shown service type for other handlers.
        Me.selectedService = iサービス種類

        With クライアントForm

            ' Hides every group box first so only the requested one ends up visible.
            show非表示_サービス種類()


            Me.mサービス種類プロパティ_画面リスト(iサービス種類).Visible = True
            ' The property panel is resized to the shown group box's height, since boxes differ in
            ' size.
            .Tlpサービス種類プロパティ.Height = Me.mサービス種類プロパティ_画面リスト(iサービス種類).Height

            ' The region, category and welfare-designation panels are raised again so they stay
            ' above the group box just made visible.
            .panel地域区分ほか.BringToFront()
            .lbl地域区分.BringToFront()
            .panel地域区分.BringToFront()
            .lbl事業区分.BringToFront()
            .panel事業区分.BringToFront()
            .lbl生活保護法指定.BringToFront()
            .panel生活保護法指定.BringToFront()

            ' The one 委託先 checkbox is shared: adding it to a group box's Controls moves it there
            ' from its previous parent, so it follows whichever of 46 or AF is shown.
            Select Case iサービス種類
                Case "46"
                    .grp46_予防居宅介護支援.Controls.Add(.chk予防支援_委託先)

                Case "AF"
                    .grpAF_介護予防ケアマネジメント.Controls.Add(.chk予防支援_委託先)
            End Select

            ' Satellite-capable types load the grid for that type; other types disable it and
            ' reload it with an empty type.
            If 請求Utility.isサテライト対応サービス(iサービス種類) Then
                .Myサテライト情報GridView1.Enabled = True
                .Myサテライト情報GridView1.reloadGridView(iサービス種類)
            Else
                .Myサテライト情報GridView1.Enabled = False
                .Myサテライト情報GridView1.reloadGridView(String.Empty)
            End If

            ' For type 15 the grid needs its provider key and type set before reloadGridView,
            ' which creates a new row when none exists; the input switch must run after the
            ' reload.
            If iサービス種類 = "15" Then

                'reloadGridViewの中でFKの設定がなされ、データがないなら新規も行われる。
                .My通所介護_施設区分履歴情報GridView1.FK_事業所 = mFirstCare_共通情報.Selected事業所Key
                .My通所介護_施設区分履歴情報GridView1.サービス種類 = iサービス種類


                If mIs通所介護_施設区分_履歴管理 Then
                    .My通所介護_施設区分履歴情報GridView1.reloadGridView(True)
                End If

                '新規時にデフォルト挿入をするかどうか判断して？　reloadGridViewのあとでないとダメ。
                Me.通所介護_施設管理履歴_入力切替()


            End If


        End With
    End Sub

    Private Sub show非表示_サービス種類()

        With クライアントForm
            ' Hides every group box registered in the list.
            Me.mサービス種類プロパティ_画面リスト.GetList_ALL(True).ForEach(Sub(ByVal kv As KeyValuePair(Of String, GroupBox))
                                                                       kv.Value.Visible = False
                                                                   End Sub)

            .panel地域区分ほか.BringToFront()
            .lbl地域区分.BringToFront()
            .panel地域区分.BringToFront()
            .lbl事業区分.BringToFront()
            .panel事業区分.BringToFront()
            .lbl生活保護法指定.BringToFront()
            .panel生活保護法指定.BringToFront()
        End With

    End Sub
    Private Sub initサービス種類コントロール()

        With クライアントForm

            ' The checklist wrapper is built once and reused on later calls.
            If mサービス種類コントロール Is Nothing Then
                mサービス種類コントロール = New cObjList(CType(.baseサービス種類リスト.Parent, Panel), .baseサービス種類リスト, .scrlサービス種類リスト, .chkサービス1, .lblサービス名1, .txtサービス種類別事業所名1, .cmbレベル1)
            End If
            Dim first有効 As String = ""
            Dim prevIndex As Integer = -1
            With Me.mサービス種類コントロール
                ' Each entry starts with its two-character service code, which Mid(…,1,2) uses
                ' below as the key into mData and the group-box list.
                Dim WorkarrayList() As String = {"43.居宅介護支援", "46.介護予防支援", "AF.介護予防ケアマネ",
                                                "11.訪問介護", "A1.訪問型(みなし)", "A2.訪問型(独自)", "A3.訪問型(独自／定率)", "A4.訪問型(独自／定額)",
                                                "12.訪問入浴", "62.介護予防訪問入浴",
                                                "13.訪問看護", "63.介護予防訪問看護",
                                                "14.訪問リハ", "64.介護予防訪問リハ",
                                                "15.通所介護", "A5.通所型サービスみなし", "A6.通所型(独自)", "A7.通所型(独自／定率)", "A8.通所型(独自／定額)",
                                                "72.認知通所", "74.介護予防認知通所", "78.地域密着型通所介護",
                                                "16.通所リハ", "66.介護予防通所リハ",
                                                "17.福祉用具", "67.介護予防福祉用具",
                                                "21.短期生活", "24.介護予防短期生活",
                                                "22.短期老健", "25.介護予防短期老健",
                                                "23.短期医療", "26.介護予防短期医療", "2A.短期医療", "2B.介護予防短期医療",
                                                "31.療養指導", "34.介護予防療養指導",
                                                "38.GH短期", "39.介護予防GH短期",
                                                "27.特定施設短期", "28.地域特定施設短期",
                                                "71.夜間対応訪問介護",
                                                "73.小規模多機能", "68.小規模(短期)",
                                                "75.予防小規模多機能", "69.予防小規模(短期)",
                                                "76.定期・随時介護看護"
                                                }
                ' When the combined-service edition is authenticated, 77 and 79 go in at positions
                ' 3 and 4, just after AF; otherwise they are appended at the end.
                If fc_.Is複合型サービス版_認証済み Then
                    Dim workList As New List(Of String)(WorkarrayList)
                    workList.Insert(3, "77.看護小規模多機能")
                    workList.Insert(4, "79.看護小規模(短期)")
                    WorkarrayList = workList.ToArray
                Else
                    ' ReDim with upper bound Length+1 adds two slots: the 46 entries (0 to 45)
                    ' become 48 (0 to 47), and the last two get 77 and 79.
                    ReDim Preserve WorkarrayList(WorkarrayList.Length + 1)
                    WorkarrayList(WorkarrayList.Length - 2) = "77.看護小規模多機能"
                    WorkarrayList(WorkarrayList.Length - 1) = "79.看護小規模(短期)"

                End If
                ' Adds are wrapped in BeginUpdate/EndUpdate so the list redraws once.
                .BeginUpdate()
                For i As Integer = 0 To WorkarrayList.Length - 1
                    Dim data1 = New cObjList.ObjListData
                    With data1
                        Dim サービス種類Str As String = Mid(WorkarrayList(i), 1, 2)
                        .列1サービス種類 = mData.サービス種類nn_種類(サービス種類Str)
                        ' The first checked type and its row index are kept so that type's
                        ' properties can be shown on open.
                        If "" = first有効 AndAlso mData.サービス種類nn_種類(サービス種類Str) Then
                            first有効 = サービス種類Str
                            prevIndex = i
                        End If

                        .列1サービス名称 = WorkarrayList(i)
                        .列2サービス用事業所名称 = mData.サービス種類nn_名称(サービス種類Str)
                        .列3ランク = mData.サービス種類nn_ランク(サービス種類Str)
                    End With
                    .Items.Add(data1)
                Next
                .EndUpdate()
            End With

            'プロパティ用画面を集める
            For Each itemCtl As Control In .Tlpサービス種類プロパティ.Controls
                ' Group boxes are named "grp" plus the two-character code; e.g. "grp46_予防居宅介護支援"
                ' is registered under "46" and placed at left 0, top 26 in the panel.
                If Mid(itemCtl.Name, 1, 3) = "grp" Then
                    Dim サービス種類Str As String = Mid(itemCtl.Name, 4, 2)
                    Me.mサービス種類プロパティ_画面リスト(サービス種類Str) = CType(itemCtl, GroupBox)

                    itemCtl.Left = 0
                    itemCtl.Top = 26
                End If
            Next

            show非表示_サービス種類()

            ' The first checked type is shown only when a group box exists for it; otherwise
            ' everything stays hidden.
            If "" <> first有効 Then
                If Me.mサービス種類プロパティ_画面リスト(first有効) IsNot Nothing Then
                    show対象_サービス種類(first有効)
                    Me.mサービス種類コントロール.ListIndex = prevIndex
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Only checked rows change the display; clicking an unchecked row leaves the current group box
    ''' as it is.
    ''' </summary>
    Private Sub mサービス種類コントロール_MyServiceSelected(ByVal sender As cObjList, ByVal clickingData As cObjList.ObjListData) Handles mサービス種類コントロール._MyServiceSelected

        Dim サービス種類Str As String = Mid(clickingData.列1サービス名称, 1, 2)
        If clickingData.列1サービス種類 = True Then

            '設定可能なもの
            If Me.mサービス種類プロパティ_画面リスト(サービス種類Str) IsNot Nothing Then
                show対象_サービス種類(サービス種類Str)
            Else
                show非表示_サービス種類()
            End If

        End If

    End Sub

    Private Sub mサービス種類コントロール_MyValueChanged(ByVal sender As cObjList, ByVal changedData As cObjList.ObjListData) Handles mサービス種類コントロール._MyValueChanged

        ' Any change to a row's check, name or rank marks the screen as modified.
        IsUpdate = True


        Dim サービス種類Str As String = Mid(changedData.列1サービス名称, 1, 2)
        ' The new check state is written to mData first, and then the group boxes are hidden.
        mData.サービス種類nn_種類(サービス種類Str) = changedData.列1サービス種類
        show非表示_サービス種類()
        If changedData.列1サービス種類 = True Then
            '設定可能なもの
            If Me.mサービス種類プロパティ_画面リスト(サービス種類Str) IsNot Nothing Then
                show対象_サービス種類(サービス種類Str)
                ' The list selection is moved to the row whose code matches, so the highlighted
                ' row agrees with the group box being shown.
                For i1 As Integer = 0 To Me.mサービス種類コントロール.Items.Count - 1
                    If サービス種類Str = Mid(Me.mサービス種類コントロール.Items(i1).列1サービス名称, 1, 2) Then
                        Me.mサービス種類コントロール.ListIndex = i1
                        Exit For
                    End If
                Next
            End If
        End If
        ' Name and rank are saved whether or not the type is checked.
        mData.サービス種類nn_名称(サービス種類Str) = changedData.列2サービス用事業所名称
        mData.サービス種類nn_ランク(サービス種類Str) = changedData.列3ランク

    End Sub


    Private Sub initIconサービス種類()

        ' The four arrays run in parallel by index (normal, mouse-over, selected image, button
        ' name), so an entry added to one must go in the same place in all four.
        Dim bmp通常() As Image = {My.Resources.アイコン_サービス事業所_43_通常,
            My.Resources.アイコン_サービス事業所_46_通常,
            My.Resources.アイコン_サービス事業所_11_通常,
            My.Resources.アイコン_サービス事業所_12_通常,
            My.Resources.アイコン_サービス事業所_13_通常,
            My.Resources.アイコン_サービス事業所_14_通常,
            My.Resources.アイコン_サービス事業所_15_通常,
            My.Resources.アイコン_サービス事業所_16_通常,
            My.Resources.アイコン_サービス事業所_17_通常,
            My.Resources.アイコン_サービス事業所_21_通常,
            My.Resources.アイコン_サービス事業所_22_通常,
            My.Resources.アイコン_サービス事業所_23_通常,
            My.Resources.アイコン_サービス事業所_38_通常,
            My.Resources.アイコン_サービス事業所_31_通常,
            My.Resources.アイコン_サービス事業所_71_通常,
            My.Resources.アイコン_サービス事業所_72_通常,
            My.Resources.アイコン_サービス事業所_73_通常,
            My.Resources.特定施設_短期利用,
            My.Resources.地域密着型特定施設,
            My.Resources.定期巡回, My.Resources.複合型,
            My.Resources.アイコン_サービス事業所_68_通常,
            My.Resources.アイコン_サービス事業所_79_通常,
            My.Resources.アイコン_サービス事業所_78_通常,
            My.Resources.アイコン_サービス事業所_2A_通常
    }
        Dim bmpMO() As Image = {My.Resources.アイコン_サービス事業所_43_MO,
            My.Resources.アイコン_サービス事業所_46_MO,
            My.Resources.アイコン_サービス事業所_11_MO,
            My.Resources.アイコン_サービス事業所_12_MO,
            My.Resources.アイコン_サービス事業所_13_MO,
            My.Resources.アイコン_サービス事業所_14_MO,
            My.Resources.アイコン_サービス事業所_15_MO,
            My.Resources.アイコン_サービス事業所_16_MO,
            My.Resources.アイコン_サービス事業所_17_MO,
            My.Resources.アイコン_サービス事業所_21_MO,
            My.Resources.アイコン_サービス事業所_22_MO,
            My.Resources.アイコン_サービス事業所_23_MO,
            My.Resources.アイコン_サービス事業所_38_MO,
            My.Resources.アイコン_サービス事業所_31_MO,
            My.Resources.アイコン_サービス事業所_71_MO,
            My.Resources.アイコン_サービス事業所_72_MO,
            My.Resources.アイコン_サービス事業所_73_MO,
            My.Resources.特定施設_短期利用_MO,
            My.Resources.地域密着型特定施設_MO,
            My.Resources.定期巡回_MO, My.Resources.複合型_MO,
            My.Resources.アイコン_サービス事業所_68_MO,
            My.Resources.アイコン_サービス事業所_79_MO,
            My.Resources.アイコン_サービス事業所_78_MO,
            My.Resources.アイコン_サービス事業所_2A_MO}
        Dim bmp選択() As Image = {My.Resources.アイコン_サービス事業所_43_選択,
            My.Resources.アイコン_サービス事業所_46_選択,
            My.Resources.アイコン_サービス事業所_11_選択,
            My.Resources.アイコン_サービス事業所_12_選択,
            My.Resources.アイコン_サービス事業所_13_選択,
            My.Resources.アイコン_サービス事業所_14_選択,
            My.Resources.アイコン_サービス事業所_15_選択,
            My.Resources.アイコン_サービス事業所_16_選択,
            My.Resources.アイコン_サービス事業所_17_選択,
            My.Resources.アイコン_サービス事業所_21_選択,
            My.Resources.アイコン_サービス事業所_22_選択,
            My.Resources.アイコン_サービス事業所_23_選択,
            My.Resources.アイコン_サービス事業所_38_選択,
            My.Resources.アイコン_サービス事業所_31_選択,
            My.Resources.アイコン_サービス事業所_71_選択,
            My.Resources.アイコン_サービス事業所_72_選択,
            My.Resources.アイコン_サービス事業所_73_選択,
            My.Resources.特定施設_短期利用_選択,
            My.Resources.地域密着型特定施設_選択,
            My.Resources.定期巡回_選択,
            My.Resources.複合型_選択,
            My.Resources.アイコン_サービス事業所_68_選択,
            My.Resources.アイコン_サービス事業所_79_選択,
            My.Resources.アイコン_サービス事業所_78_選択,
            My.Resources.アイコン_サービス事業所_2A_選択}
        Dim bmpネーム() As String = {"Iconサービス種類43", "Iconサービス種類46", "Iconサービス種類11",
                                         "Iconサービス種類12", "Iconサービス種類13", "Iconサービス種類14",
                                         "Iconサービス種類15", "Iconサービス種類16", "Iconサービス種類17",
                                         "Iconサービス種類21", "Iconサービス種類22", "Iconサービス種類23",
                                         "Iconサービス種類38", "Iconサービス種類31", "Iconサービス種類71",
                                         "Iconサービス種類72", "Iconサービス種類73",
                                         "Iconサービス種類27", "Iconサービス種類28",
                                         "Iconサービス種類76", "Iconサービス種類77",
                                         "Iconサービス種類68",
                                         "Iconサービス種類79", "Iconサービス種類78",
                                         "Iconサービス種類2A"
    }
        ' Every icon button gets the same fixed size, 60 by 20.
        Const width As Integer = 60
        Const height As Integer = 20
        Dim ctlx As Integer = 385
        Dim ctly As Integer = 47

        For i As Integer = 0 To bmp通常.Length - 1
            Dim img1 = New MyImageボタン
            With img1
                クライアントForm.Controls.Add(img1)
                ' The last two characters of the button name are the service code, e.g.
                ' "Iconサービス種類2A" gives "2A".
                Dim idx As String = Mid(bmpネーム(i), Len(bmpネーム(i)) - 1)

                ' 2A is not numeric, so it is registered under string keys, and 2B shares its
                ' button.
                If idx = "2A" Then
                    Me.mIconサービス種類コントロールリスト("2A") = img1
                    Me.mIconサービス種類コントロールリスト("2B") = img1
                Else
                    ' The remaining codes are converted to integers; related codes below share the
                    ' same button, e.g. 13 is also registered as 63 (13 + 50), and 22 as 25 (22 +
                    ' 3).
                    Dim key As Integer = ToInt(Mid(bmpネーム(i), Len(bmpネーム(i)) - 1), False)
                    Me.mIconサービス種類コントロールリスト(key) = img1
                    If 11 <= key And key <= 17 Then                          '介護予防サービス
                        Me.mIconサービス種類コントロールリスト(50 + key) = img1
                    ElseIf 21 <= key And key <= 23 Then                      '介護予防サービス
                        Me.mIconサービス種類コントロールリスト(3 + key) = img1
                    ElseIf 31 = key Then                                     '療養指導
                        Me.mIconサービス種類コントロールリスト(34) = img1
                    ElseIf 38 = key Then                                     'GH短期
                        Me.mIconサービス種類コントロールリスト(39) = img1
                    ElseIf 72 = key Then                                     '認知通所
                        Me.mIconサービス種類コントロールリスト(74) = img1
                    ElseIf 73 = key Then                                     '小規模(通い)
                        Me.mIconサービス種類コントロールリスト(75) = img1
                    ElseIf 68 = key Then                                     '小規模(短期)
                        Me.mIconサービス種類コントロールリスト(69) = img1
                    ElseIf 78 = key Then                                     '地域密着型通所介護
                        Me.mIconサービス種類コントロールリスト(78) = img1
                    End If
                End If

                ' Buttons start hidden; visibility is decided elsewhere.
                .Visible = False
                .Name = bmpネーム(i)
                ._Myボタンタイプ = en.ButtonType.シンプルImageポタン
                ._Myイメージ_通常 = bmp通常(i)
                ._Myイメージ_フォーカス = bmpMO(i)
                ._Myイメージ_クリック = bmp選択(i)
                ' The click and selected states use the same image.
                ._Myイメージ_選択 = bmp選択(i)
                .Width = width
                .Height = height

                .Refresh()
                .BringToFront()

                ' Every icon button raises the same form handler, which tells buttons apart by
                ' sender.
                AddHandler img1._MyClick, AddressOf クライアントForm_Clickサービス種類ボタン
            End With
        Next
    End Sub

End Class
