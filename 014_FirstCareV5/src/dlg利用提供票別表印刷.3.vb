' Event handlers and helpers for the provision-slip and annex print dialog. They fill the
' "designated office" and "designated service" combo boxes from the cached office and
' non-insurance-service data, keep the option checkboxes' enabled states consistent with each
' other, and save the out-of-frame creation-date title. The combo lists are built on the first
' check of their radio button and reused afterwards. Batch printing builds the lists from every
' office; single printing builds them from the current month's per-person office services.
Imports FCLib
Imports FCLib.fc
Imports FCLib.Validation
Imports FcBackup.dat.backupdat
Imports Reports.c一般帳票共通

Partial Public Class dlg利用提供票別表印刷
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared handler for both radio buttons. The sender picks which combo to fill, and any other
    ''' sender is ignored.
    ''' </summary>
    Private Sub radio提供票印刷_CheckedChanged(sender As Object, e As EventArgs) Handles radio提供票印刷_指定事業所のみ.CheckedChanged,
                                                                                        radio提供票印刷_指定サービスのみ.CheckedChanged

        Dim 選択radioBtn = CType(sender, RadioButton)
        Dim cmb As ComboBox
        If 選択radioBtn Is radio提供票印刷_指定事業所のみ Then
            cmb = cmb指定事業所
        ElseIf 選択radioBtn Is radio提供票印刷_指定サービスのみ Then
            cmb = cmb指定サービス
        Else
            Exit Sub
        End If


        If 選択radioBtn.Checked Then

            cmb.Enabled = True

            ' The items are built only once. Unchecking the radio keeps them, so checking it again
            ' returns here without rebuilding.
            If 0 < cmb.Items.Count Then
                Exit Sub
            End If

            'データ_登録_保険外サービスB オブジェクトリスト取得
            Dim x保険外単独旧 = mCashManager.mHokengaiService
            Dim x保険外単独新 = mCashManager.mHokengaiService_201910

            ' The pre-2019-10 and post-2019-10 non-insurance service lists are searched together.
            Dim x保険外単独 = x保険外単独旧.Concat(x保険外単独新)

            'データ_登録_保険外サービスB 対象保険外サービスのみ取得
            Dim 対象保険外サービスのみ = x保険外単独.ToArray

            '課金コード_事業所s
            Dim k課金コード_事業所s = 対象保険外サービスのみ.
                Where(Function(h) Not (String.IsNullOrWhiteSpace(h.保険外単独専用_サービス種類) OrElse
                                  (h.保険外単独専用_サービス種類 = (5).ToString OrElse h.保険外単独専用_サービス種類 = "03"))).
                Select(Function(h)
                            Dim s情報 = c請求_基本.Get保険外指定サービス種類別事業所情報(h.FK_サービス事業者, "99", h.保険外単独専用_サービス種類)
                            Dim s事業所 = mCashManager.Get_サービス事業所情報_PK_Key(If(s情報 Is Nothing, h.FK_サービス事業者, s情報.PK_事業所))
                            Return New With {.課金コード = h.課金コード, .事業所情報 = s事業所, .指定先サービス種類 = h.保険外単独専用_サービス種類}
                       End Function).ToArray

            Dim list_ComboJigyosyo As New List(Of ComboJigyosyo)

            If mIs一括印刷 Then
                Dim lst事業所情報 As New List(Of cCashJigyosyo.cサービス種類別_事業所情報)

                ' In this mode the entries come from every cached office. Null entries, entries
                ' with an empty key or empty validity flag, and the "000000000000_0" key are
                ' skipped.
                If Is居宅支援モード Then
                    For Each d In mCashManager.mJigyosyoJoho_V2

                        If d Is Nothing Then Continue For

                        If "" = d.PK_サービス事業者 Then

                            Continue For
                        End If

                        If "" = d.有効フラグ Then

                            Continue For
                        End If

                        If "000000000000_0" = d.PK_サービス事業者 Then

                            Continue For
                        End If

                        lst事業所情報.AddRange(d.Dicサービス種類別_事業所情報.GetList_サービス提供分のみ(True, True).Select(Function(item) item.Value))
                    Next

                Else

                    ' Outside that mode, only the company's own service-providing offices are
                    ' used, including non-insurance ones, sorted by service kind.
                    lst事業所情報.AddRange(mCashManager.Get自社情報.
                        GetList_サービス提供分のみ自社事業所_保険外サービスを含む.
                        OrderBy(Function(item) item.Value.サービス種類_予防To居宅).
                        Select(Function(item) item.Value))
                End If


                If Is居宅支援モード Then
                    ' ToArray builds the groups before the Clear below. GroupBy is deferred, so
                    ' without it the loop would group an already emptied list.
                    Dim k利用者別_事業所情報 = lst事業所情報.
                        GroupBy(Function(item) item.事業所番号).
                        ToArray

                    lst事業所情報.Clear()

                    '利用者別_事業所情報
                    For Each r利用者 In k利用者別_事業所情報

                        Dim cmb_ComboJigyosyoList = r利用者.ToList
                        Dim c今回該当する課金コード =
                            From item In k課金コード_事業所s
                            Where item.事業所情報.事業所番号 = r利用者.Key
                            Distinct

                        ' Adds the non-insurance target kinds billed for this office number that
                        ' the office's own entries don't already cover. They are added with
                        ' priority 0 and the office's per-kind name.
                        For Each s In c今回該当する課金コード

                            If Not cmb_ComboJigyosyoList.Any(Function(item) item.Equals(s.事業所情報, s.指定先サービス種類)) Then

                                cmb_ComboJigyosyoList.Add(New cCashJigyosyo.cサービス種類別_事業所情報(s.事業所情報.PK_サービス事業者,
                                                                           s.事業所情報.事業所番号,
                                                                           s.事業所情報.GetKobetuMeisyo(s.指定先サービス種類),
                                                                           0,
                                                                           s.指定先サービス種類))
                            End If

                        Next

                        lst事業所情報.AddRange(cmb_ComboJigyosyoList.OrderBy(Function(item) item.サービス種類_予防To居宅))


                    Next

                    ' Billing entries whose office number and target kind match no entry yet are
                    ' added as well, for example offices that did not appear in the cached list at
                    ' all.
                    For Each s In k課金コード_事業所s.
                        Where(Function(item) Not lst事業所情報.Any(Function(item2) item.事業所情報.事業所番号 = item2.事業所番号 AndAlso
                                                                                 item.指定先サービス種類 = item2.サービス種類_予防To居宅_総合事業To介護))

                        lst事業所情報.Add(New cCashJigyosyo.cサービス種類別_事業所情報(s.事業所情報.PK_サービス事業者,
                                                           s.事業所情報.事業所番号,
                                                           s.事業所情報.GetKobetuMeisyo(s.指定先サービス種類),
                                                           0,
                                                           s.指定先サービス種類))

                    Next

                End If

                Dim X = lst事業所情報.GroupBy(Function(item) item.PK_事業所)
                For Each m In X

                    Dim j = mCashManager.Get_サービス事業所情報_PK_Key(m.Key)

                    ' Within one office, entries are grouped by converted service kind and only
                    ' the one with the smallest raw サービス種類 is kept. This gives one combo line per
                    ' converted kind.
                    Dim mm = m.GroupBy(Function(item) item.サービス種類_予防To居宅_総合事業To介護).
                               Select(Function(g) g.OrderBy(Function(o) o.サービス種類).First())

                    For Each n In mm
                        list_ComboJigyosyo.Add(New ComboJigyosyo With {.FK_Jigyosyo = j.PK_サービス事業者,
                                                                      .事業所番号Array = New String() {j.事業所番号},
                                                                      .表示名称 = n.個別名称,
                                                                      .サービスコード = n.サービス種類_予防To居宅_総合事業To介護})

                    Next
                Next

            Else

                Dim k新後_事業所情報s As New List(Of c印刷_利用提供票_別表.事業所サービス種類情報)
                ' When not in service-provision mode, all of the month's office services are
                ' taken; in that mode, only those of the company's own offices.
                For Each d In From s In 月間個人事業所サービス情報リスト
                           Where Not FCLib.fc.Isサービス提供モード OrElse mCashManager.Get自社情報().Is自社_サービス提供事業所(s.サービス種類, s.FK_サービス事業所)

                    ' If a non-insurance billing entry matches this office and kind, its mapped
                    ' office and target kind replace the raw ones. Otherwise the office is looked
                    ' up by key and the raw kind is kept.
                    Dim k課金コード_事業所 = k課金コード_事業所s.Where(Function(m) m.事業所情報.PK_サービス事業者 = d.FK_サービス事業所 AndAlso m.指定先サービス種類 = d.サービス種類).FirstOrDefault
                    Dim 事業所 As cCashJigyosyo
                    Dim 指定先サービス種類 As String
                    If k課金コード_事業所 IsNot Nothing Then
                        事業所 = k課金コード_事業所.事業所情報
                        指定先サービス種類 = k課金コード_事業所.指定先サービス種類
                    Else
                        事業所 = mCashManager.Get_サービス事業所情報_PK_Key(d.FK_サービス事業所)
                        指定先サービス種類 = d.サービス種類
                    End If
                    k新後_事業所情報s.Add(New c印刷_利用提供票_別表.事業所サービス種類情報 With {.PK_事業所 = 事業所.PK_サービス事業者,
                                                                                       .事業所番号 = 事業所.事業所番号,
                                                                                       .サービス種類 = d.サービス種類,
                                                                                       .サービス種類_保険外変換 = 指定先サービス種類})
                Next

                Dim k新後_利用者別_事業所情報 = k新後_事業所情報s.GroupBy(Function(item) item.PK_事業所)

                For Each r利用者 In k新後_利用者別_事業所情報

                    Dim j = mCashManager.Get_サービス事業所情報_PK_Key(r利用者.Key)
                    Dim v = r利用者.GroupBy(Function(item) item.サービス種類_保険外変換_予防To居宅_総合事業To介護)
                    ' A "15" group can add an extra "78" line further down, but only when the
                    ' office has no "78" group of its own. This flag records that.
                    Dim isContain居宅 = v.Any(Function(item) item.Key = "78")

                    For Each item In v

                        Dim combo事業所 As New ComboJigyosyo
                        combo事業所.FK_Jigyosyo = j.PK_サービス事業者
                        combo事業所.事業所番号Array = New String() {j.事業所番号}
                        combo事業所.表示名称 = j.GetKobetuMeisyo(item.Key)
                        combo事業所.サービスコード = item.Key
                        list_ComboJigyosyo.Add(combo事業所)

                        If item.Key = "15" Then
                            ' The extra "78" line is added only if the "15" group holds at least
                            ' one record whose raw kind is not "15", meaning it came there by
                            ' conversion.
                            If Not isContain居宅 AndAlso item.Any(Function(item2) item2.サービス種類 <> "15") Then
                                list_ComboJigyosyo.Add(New ComboJigyosyo With {.FK_Jigyosyo = j.PK_サービス事業者,
                                                      .事業所番号Array = New String() {j.事業所番号},
                                                      .表示名称 = j.GetKobetuMeisyo("78"),
                                                      .サービスコード = "78"})
                            End If

                        End If
                    Next
                Next

            End If


            If 選択radioBtn Is radio提供票印刷_指定事業所のみ Then
                ' For office selection, entries are collapsed to one per office number, taking the
                ' first. They are shown under the office's name, with no provider key or service
                ' code.
                list_ComboJigyosyo = list_ComboJigyosyo.GroupBy(Function(c) c.事業所番号Array.First). _
                                                            Select(Function(g) g.First). _
                                                            Select(Function(c) New ComboJigyosyo With {.FK_Jigyosyo = Nothing,
                                                                                                       .事業所番号Array = New String() {c.事業所番号Array.First},
                                                                                                       .サービスコード = Nothing,
                                                                                                       .表示名称 = mCashManager.Get_サービス事業所情報_PK_Key(c.FK_Jigyosyo).名称}). _
                                                            ToList
            Else

                ' For service selection, each entry carries every distinct office number collected
                ' above. Choosing a service therefore spans all offices.
                Dim 事業所番号s = list_ComboJigyosyo.
                                  SelectMany(Function(i) i.事業所番号Array).
                                  Distinct.
                                  ToArray

                ' Each distinct サービス種類 value becomes one entry, sorted as text, and the code
                ' itself is the displayed text.
                list_ComboJigyosyo = list_ComboJigyosyo.
                                     Select(Function(c) c.サービス種類).
                                     Distinct.
                                     OrderBy(Function(s) s).
                                     Select(Function(s) New ComboJigyosyo With {.FK_Jigyosyo = Nothing,
                                                                                .事業所番号Array = 事業所番号s,
                                                                                .サービスコード = s,
                                                                                .表示名称 = s}).ToList

            End If

            cmb.Items.AddRange(list_ComboJigyosyo.ToArray)

        Else

            ' Unchecking disables the combo and clears its selection, but keeps its items.
            cmb.Enabled = False
            cmb.SelectedItem = Nothing
        End If


    End Sub

    Private Sub chk利用者の限定_Click() Handles chk利用者の限定.CheckedChanged

        grp介護区分.Enabled = chk利用者の限定.Checked

    End Sub


    Private Sub chkOptJigyosya_Click() Handles chkOptJigyosya.CheckedChanged

        ' The sub-options follow the checkbox only while it is enabled. A checked but disabled box
        ' still disables them.
        If chkOptJigyosya.Checked And chkOptJigyosya.Enabled Then

            radioJigyosyo_1.Enabled = True
            radioJigyosyo_2.Enabled = True
            chk提供票を事業所_時間順に印刷.Enabled = True
        Else

            radioJigyosyo_1.Enabled = False
            radioJigyosyo_2.Enabled = False
            chk提供票を事業所_時間順に印刷.Enabled = False

        End If

    End Sub

    Private Sub chkRiyohyo_Click() Handles chkRiyohyo.CheckedChanged
        setOptYoboKaisu()
    End Sub

    Private Sub chkTeikyoBepyo_Click() Handles chkTeikyoBepyo.CheckedChanged

        setOptKohi()
        setOptJigyosya()

    End Sub

    Private Sub chkTeikyohyo_Click() Handles chkTeikyohyo.CheckedChanged

        setOptRiyoran()
        setOptJigyosya()
        setOptYoboKaisu()

    End Sub

    Private Sub setOptRiyoran()

        ' When the slip is checked in service-provision mode, the option's enabled state is left
        ' as it was. Unchecking the slip always disables it.
        If chkTeikyohyo.Checked Then

            If Isサービス提供モード Then

            Else

                chkOptRiyoran.Enabled = True
            End If

        Else

            chkOptRiyoran.Enabled = False

        End If

    End Sub

    Private Sub setOptJigyosya()

        ' In service-provision mode the office option's state is never changed here.
        If Isサービス提供モード Then

            Return
        End If

        ' In fax mode, a box that is checked but disabled stays locked as it is.
        If IsFax送信モード AndAlso chkOptJigyosya.Enabled = False AndAlso chkOptJigyosya.Checked Then Exit Sub


        If chkTeikyohyo.Checked OrElse chkTeikyoBepyo.Checked Then

            chkOptJigyosya.Enabled = True
        Else

            chkOptJigyosya.Enabled = False
        End If

        ' Setting Enabled does not raise CheckedChanged, so the sub-options are synced by calling
        ' the handler directly.
        chkOptJigyosya_Click()


    End Sub

    Private Sub setOptYoboKaisu()

        ' The count option is enabled while either the usage slip or the provision slip is
        ' checked.
        If chkRiyohyo.Checked Or chkTeikyohyo.Checked Then

            chkYoboKaisu.Enabled = True
        Else

            chkYoboKaisu.Enabled = False
        End If

    End Sub

    Private Sub setOptKohi()

        ' The public-expense option is available only while the annex is checked.
        If chkTeikyoBepyo.Checked Then

            chkOptKohi.Enabled = True
        Else

            chkOptKohi.Enabled = False
        End If

    End Sub



    Private Sub cmb包括支援センター別指定_Click(sender As Object, e As EventArgs) Handles cmb包括支援センター別指定.SelectedIndexChanged

        ' Index 0 or -1 (no selection) leaves the radio alone. Any later entry selects batch
        ' printing for that center.
        If 0 >= cmb包括支援センター別指定.SelectedIndex Then Exit Sub

        radio包括支援センター分一括印刷.Checked = True

    End Sub

    Private Sub chk作成年月日有無_CheckedChanged(sender As Object, e As EventArgs) Handles chk作成年月日有無.CheckedChanged

        grp作成年月日.Enabled = chk作成年月日有無.Checked


    End Sub

    Private Sub Save枠外作成日タイトル()

        ' Nothing is written when the title is unchanged, so no database update is made.
        If mCashManager.m初期値情報.利用票提供票_枠外作成年月日_タイトル = txt枠外作成日タイトル.Text Then Exit Sub

        ' The cached value is updated before the database row. If the update fails, the cache
        ' already holds the new text.
        mCashManager.m初期値情報.利用票提供票_枠外作成年月日_タイトル = txt枠外作成日タイトル.Text

        With FCLib.fc.AdoObj_Upd
            ' The row is chosen by its update key. Single quotes are doubled so the key stays one
            ' SQL string literal.
            .GetRs_Update("M_初期値情報",
                          $"[更新キー] =  '{mCashManager.m初期値情報.更新キー.Replace("'", "''")}'")
            .SetString("利用票提供票_枠外作成年月日_タイトル", txt枠外作成日タイトル.Text)
            .Update()
        End With

    End Sub

End Class
