Imports FCLib

Public Class dlg個別_通所系設定

    Public 対象年月日 As DateTime                            '画面起動時から使用する（選択が必須）
    Public 利用者データ As c日常業務_サービス提供_通所系日付別設定.c通所系日付別設定DataSet
    Public Shared 利用者_スケジュール As cデータ_利用者_スケジュール情報       '表示しているレコードのスケジュール情報
    Public 連絡メール_グループ_リスト As List(Of cデータ_連絡メール_グループ.cリスト_連絡メール_グループ)
    Public 選択済み_連絡メール_グループ名 As String
    Private Property isUpdate() As Boolean
        Get
            Return mIsUpdate
        End Get
        Set(ByVal value As Boolean)
            mIsUpdate = value
            OK_Button.Enabled = value
            btn続けて課金を登録.Enabled = value
        End Set
    End Property
    Private mIsUpdate As Boolean

    Private m選択行Index As Integer

    '＜記録データ_リスト＞
    '画面表示中のデータ（リストボックス内容と同じ）
    Private m記録データ_リスト As New List(Of cデータ_サービス開始終了記録)

    Private mおたより帳データ As cデータ_おたより帳

    Private mIs削除あり As Boolean

    Private mStr居宅固定_サービス種類 As String
    Private mStr記録用_サービス種類 As Integer   'ケア記録用の種類
    Private mサービス事業所 As cCashJigyosyo

    '*** 事業所の種類 ***
    '   介護予防通所・通所リハ
    '   通所介護（単独型）
    '   通所介護（併設型）
    '   通所介護（併設型(療養通所介護活用)）
    '   療養通所介護
    Private mIs予防通所 As Boolean
    Private mIs日常生活上の世話デフォルト値 As Boolean
    Private mIsShow時間延長_警告メッセージ抑止 As Boolean
    Private mIs事業所体制_時間延長 As Boolean
    Private m時間変更_開始時間 As DateTime
    Private m時間変更_終了時間 As DateTime
    Private m保存される開始終了記録データ As cデータ_サービス開始終了記録

    Private mおたより帳_最大行数 As Integer
    Private mKeyDownイベント発生時の範囲選択の文字列 As String
    Private Shared mIs文字削除中 As Boolean
    Private Sub evValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chk日常生活上の世話.Equals(sender) Then

            '事業所体制　『0:項目なし、1:対応不可、2:対応可』
            If mIsShow時間延長_警告メッセージ抑止 Then
            ElseIf mIs事業所体制_時間延長 = True Then
            ElseIf chk日常生活上の世話.Checked Then
                MsgBox("事業所体制の時間延長が「1.対応不可」なのでチェックできません。", MsgBoxStyle.Exclamation)
                If My.Computer.Keyboard.ShiftKeyDown Then
                Else
                    chk日常生活上の世話.Checked = False
                End If
            End If
        End If

        isUpdate = True
        time時間変更_開始時間.Enabled = radio終了_時間指定.Checked
        time時間変更_終了時間.Enabled = radio終了_時間指定.Checked
        Label2.Enabled = radio終了_時間指定.Checked
        Label5.Enabled = radio終了_時間指定.Checked


        chk日常生活上の世話.Enabled = (radio終了_時間指定.Checked AndAlso mIs予防通所 = False)
        Label5.Enabled = chk日常生活上の世話.Enabled

        If sender.Equals(radio終了_時間指定) OrElse TryCast(sender, Control).Parent.Equals(time時間変更_開始時間) Then

        ElseIf Not TryCast(sender, Control).Parent.Equals(time時間変更_終了時間) Then
            Exit Sub
        End If

        If radio終了_時間指定.Checked Then

            If DateJpModule.IsDate(time時間変更_開始時間.Text) AndAlso DateJpModule.IsDate(time時間変更_終了時間.Text) Then
                Dim min_Diff As Long = DateDiff(DateInterval.Minute, _
                                                DateJp.CDate(time時間変更_開始時間.Text), _
                                                DateJp.CDate(time時間変更_終了時間.Text))

                If mStr居宅固定_サービス種類 = "15" AndAlso fc.ToInt(mCashManager.m初期値情報.時間区切り_15_未満_以上, False) = 2 Then
                    '開始時間＝終了時間が最低
                    'だが時間差がなにもないから
                    '↓は不要とする

                ElseIf mStr居宅固定_サービス種類 = "16" AndAlso fc.ToInt(mCashManager.m初期値情報.時間区切り_16_未満_以上, False) = 2 Then
                    '開始時間＝終了時間が最低
                    'だが時間差がなにもないから
                    '↓は不要とする


                ElseIf (mStr居宅固定_サービス種類 = "72" OrElse mStr居宅固定_サービス種類 = "74") AndAlso _
                        fc.ToInt(mCashManager.m初期値情報.時間区切り_72_未満_以上, False) = 2 Then

                ElseIf mStr居宅固定_サービス種類 = "78" AndAlso _
                        fc.ToInt(mCashManager.m初期値情報.時間区切り_78_未満_以上, False) = 2 Then
                    '開始時間＝終了時間が最低）

                Else
                    min_Diff -= 1     '開始時刻の分を１つでもけずっておかないと
                End If

                If DateJp.CDate(time時間変更_開始時間.Text) <> m時間変更_開始時間 OrElse _
                    DateJp.CDate(time時間変更_終了時間.Text) <> m時間変更_終了時間 Then

                    chk日常生活上の世話.Checked = mIs日常生活上の世話デフォルト値

                    If (mStr居宅固定_サービス種類 = "16" AndAlso min_Diff < 480) OrElse _
                        (mStr居宅固定_サービス種類 <> "16" AndAlso min_Diff < 540) OrElse mIs予防通所 Then
                        chk日常生活上の世話.Checked = False
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If isDataOK() = False Then Exit Sub

        If FCLib.PropIni.Is保存確認メッセージなし = False Then
            If MsgBox("記録しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        If c日常業務_サービス提供_通所系日付別設定.NeedToReload(対象年月日) Then
            Me.DialogResult = Windows.Forms.DialogResult.Retry
            Me.Close()
            Exit Sub
        End If

        If FCLib.fc.AdoObj_Upd.LockありのDB更新(AddressOf db記録更新) = False Then
            MsgBox("データの更新に失敗しました。", MsgBoxStyle.Critical)
            Exit Sub
        End If


        If 対象年月日 > fc.d日付関係.当日(False) AndAlso radioキャンセル.Checked Then
            MsgBox("続けて本日の〆処理を行い、キャンセルを確定してください。", MsgBoxStyle.Information)
        End If


        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub
    Private Function db記録更新(ByVal adoObj As cAdo) As Boolean
        If radioキャンセル.Checked OrElse radio開始.Checked OrElse radio欠席.Checked OrElse
            radio終了.Checked OrElse radio終了_時間指定.Checked OrElse radio中止.Checked OrElse radio〆.Checked Then

#Region "開始終了記録"
            Dim dat As New cデータ_サービス開始終了記録

            If -1 = m選択行Index Then
                For Each adoWk As cAdo In New SelectAppend(cデータ_サービス開始終了記録._TBL名, adoObj)
                    s_Scree2Data(dat)
                    dat.SaveData_Ado(adoWk, True)
                Next
            Else
                For Each adoWk As cAdo In New SelectUpdate(cデータ_サービス開始終了記録._TBL名, String.Format("[更新キー] = '{0}'", s_SqlText(m記録データ_リスト(m選択行Index).更新キー)), adoObj)
                    dat.LoadData_Ado(adoWk)
                    s_Scree2Data(dat)
                    dat.SaveData_Ado(adoWk, False)
                Next
            End If

#End Region

            '----------------------

            If radio中止.Checked Then
                Dim kaisi_fromScheduleTime As DateTime = Nothing
                If 利用者データ.実績スケジュール IsNot Nothing Then
                    kaisi_fromScheduleTime = 利用者データ.実績スケジュール.サービス開始日時
                ElseIf 利用者データ.予定スケジュール IsNot Nothing Then
                    kaisi_fromScheduleTime = 利用者データ.予定スケジュール.サービス開始日時
                ElseIf 利用者データ.週間スケジュール IsNot Nothing Then
                    kaisi_fromScheduleTime = 利用者データ.週間スケジュール.サービス開始日時
                End If

                For Each adoWk As cAdo In New SelectUpdate(cデータ_サービス開始終了記録._TBL名 _
                    , String.Format("[FK_利用者] = '{0}' AND [対象年月日] = '{1}' AND SUBSTRING(ISNULL([記録区分], ''), 1, 1) = '{2}'", _
                                    s_SqlText(dat.FK_利用者), dat.対象年月日, Convert.ToInt32(en.サービス開始終了記録.開始)) _
                    , adoObj)
                    Dim datWk As New cデータ_サービス開始終了記録
                    datWk.LoadData_Ado(adoWk)
                    datWk.サービス開始日時 = kaisi_fromScheduleTime
                    datWk.SaveData_Ado(adoWk, False)
                Next
            End If

            mBrivariaModule.DB経過記録や注意事項への保存Proc _
                (False, chk注意事項にも反映.Checked, chk連絡メールで通知.Checked, _
                    dat.FK_利用者, dat.記録日時, dat.記録日時, _
                    "ｻｰﾋﾞｽ開始・終了記録", dat.職員コード, txt内容.Text, 連絡メール_グループ_リスト, _
                   CType(cmb連絡メール_グループ.SelectedItem, cComboData).内部キー, _
                    fc.d日付関係.当日(False), adoObj, "", True, 対象年月日)

            m保存される開始終了記録データ = dat


        End If

        ''*** お便り台帳に登録した内容を保存する ***
        If "" = txtおたより.Text Then
            For Each adoWk As cAdo In New SelectUpdate(cデータ_おたより帳._TBL名 _
                , String.Format("[対象年月日] = '{0}' And [FK_利用者] = '{1}'", fc.d日付関係.西暦YMD(対象年月日), s_SqlText(利用者データ.利用者キャッシュ.PK_Key)), adoObj)

                adoWk.Delete()
                adoWk.Update()
            Next
        Else
            Dim おたより台帳データ_更新 As cデータ_おたより帳 = Nothing
            For Each adoWk As cAdo In New SelectUpdate(cデータ_おたより帳._TBL名 _
                , String.Format("[対象年月日] = '{0}' And [FK_利用者] = '{1}'", fc.d日付関係.西暦YMD(対象年月日), s_SqlText(利用者データ.利用者キャッシュ.PK_Key)), adoObj)

                おたより台帳データ_更新 = New cデータ_おたより帳()
                おたより台帳データ_更新.LoadData_Ado(adoWk)
                おたより台帳データ_更新.内容 = fc.s文字関係.EncodeChar(txtおたより.Text, True)
                おたより台帳データ_更新.SaveData_Ado(adoWk, False)
            Next

            Dim おたより帳登録するデータ As cデータ_おたより帳 _
                = おたより台帳データ_更新
            If おたより帳登録するデータ Is Nothing Then
                For Each adoWk As cAdo In New SelectAppend(cデータ_おたより帳._TBL名, adoObj)
                    おたより帳登録するデータ = New cデータ_おたより帳()
                    With おたより帳登録するデータ
                        .設定画面ID = en.enumToString(en.設定画面ID.デイ日別設定, True)
                        .サービス種類 = mStr記録用_サービス種類
                        .FK_利用者 = 利用者データ.利用者キャッシュ.PK_Key
                        .氏名 = 利用者データ.利用者キャッシュ.simei
                        .対象年月日 = fc.d日付関係.西暦YMD_Date(対象年月日)
                        .内容 = fc.s文字関係.EncodeChar(txtおたより.Text, True)
                        .職員コード = MyCombo職員情報1._Selected職員Key
                        .職員名 = mCashManager.Get職員情報(.職員コード).氏名
                        .SaveData_Ado(adoWk, True)
                    End With
                Next
            End If
        End If

        Return True

    End Function
    Private Sub s_Scree2Data(ByVal i記録データ As cデータ_サービス開始終了記録)

        With i記録データ

            If Run.MinorNo = en.タブシート_番号.日常業務_提供_通所介護日付別設定 Then
                .設定画面ID = en.enumToString(en.設定画面ID.デイ日別設定, True)
            ElseIf Run.MinorNo = en.タブシート_番号.日常業務_ケア記録 Then
                .設定画面ID = en.enumToString(en.設定画面ID.ケア記録, True)
            End If
            .サービス種類 = mStr記録用_サービス種類
            .FK_利用者 = 利用者データ.利用者キャッシュ.PK_Key
            .氏名 = 利用者データ.利用者キャッシュ.simei
            .対象年月日 = 対象年月日
            .時間変更_開始時間 = ""
            .時間変更_終了時間 = ""


            If radioキャンセル.Checked Then
                ._p記録区分 = en.サービス開始終了記録.キャンセル

            ElseIf radio開始.Checked Then
                ._p記録区分 = en.サービス開始終了記録.開始

            ElseIf radio欠席.Checked Then
                ._p記録区分 = en.サービス開始終了記録.欠席

            ElseIf radio終了.Checked Then
                ._p記録区分 = en.サービス開始終了記録.終了

            ElseIf radio中止.Checked Then
                ._p記録区分 = en.サービス開始終了記録.中止

            ElseIf radio終了_時間指定.Checked Then
                ._p記録区分 = en.サービス開始終了記録.終了
                .時間変更_開始時間 = time時間変更_開始時間.Text
                .時間変更_終了時間 = time時間変更_終了時間.Text

                .時間変更_日常生活上の世話 = chk日常生活上の世話.Checked
            End If

            .記録日時 = DateJp.CDate(fc.d日付関係.西暦YMD(date記録日時._My日付) & " " & time記録日時.Text)
            .メモ = fc.s文字関係.EncodeChar(txtメモ.Text, True)
            .職員コード = MyCombo職員情報1._Selected職員Key

            .職員名 = mCashManager.Get職員情報(.職員コード).氏名
        End With

    End Sub
    Private Function isDataOK() As Boolean

        If is記録_〆が存在する() Then
            If radio〆.Checked Then
            Else
                MsgBox("「〆」の記録があるので登録できません。")
                Return False
            End If
        End If


        Dim strWk_フォーマット As String = "記録「{0}」を削除してから「{1}」記録を登録してください。"

        '＜開始＞
        If is記録が存在する(en.サービス開始終了記録.欠席) Then
            If radio開始.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.欠席, en.サービス開始終了記録.開始))
                Return False
            End If
        End If
        If is記録が存在する(en.サービス開始終了記録.キャンセル) Then
            If radio開始.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.キャンセル, en.サービス開始終了記録.開始))
                Return False
            End If
        End If

        If is記録が存在する(en.サービス開始終了記録.中止) Then
            If radio終了.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.中止, en.サービス開始終了記録.終了))
                Return False
            End If
            If radio終了_時間指定.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.中止, en.サービス開始終了記録.終了))
                Return False
            End If
            If radio欠席.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.中止, en.サービス開始終了記録.欠席))
                Return False
            End If
            If radioキャンセル.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.中止, en.サービス開始終了記録.キャンセル))
                Return False
            End If
        End If

        If is記録が存在する(en.サービス開始終了記録.終了) Then
            If radio中止.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.終了, en.サービス開始終了記録.中止))
                Return False
            End If
            If radioキャンセル.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.終了, en.サービス開始終了記録.キャンセル))
                Return False
            End If
            If radio欠席.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.終了, en.サービス開始終了記録.欠席))
                Return False
            End If
        End If

        If is記録が存在する(en.サービス開始終了記録.キャンセル) Then
            If radio欠席.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.キャンセル, en.サービス開始終了記録.欠席))
                Return False
            End If
        End If
        If is記録が存在する(en.サービス開始終了記録.欠席) Then
            If radioキャンセル.Checked Then
                MsgBox(String.Format(strWk_フォーマット, en.サービス開始終了記録.欠席, en.サービス開始終了記録.キャンセル))
                Return False
            End If
        End If


        If "" = MyCombo職員情報1._Selected職員Key Then
            MsgBox("報告者を選択してください")
            Return False
        End If


        If chk連絡メールで通知.Checked Then
            If "" = txt内容.Text Then
                MsgBox("反映する内容が未入力です。")
                Return False
            End If
            If chk連絡メールで通知.Checked Then
                If cmb連絡メール_グループ.SelectedItem Is Nothing OrElse 0 = cmb連絡メール_グループ.SelectedIndex Then
                    MsgBox("メールグループを選択してください")
                    Return False
                End If
            End If
        End If

        If Not DateJpModule.IsDate(time記録日時.Text) Then
            MsgBox("記録時間を設定してください。", MsgBoxStyle.Exclamation)
            Return False
        End If

        If radio終了_時間指定.Checked Then
            If "" = time時間変更_開始時間.Text OrElse Not DateJpModule.IsDate(time時間変更_開始時間.Text) Then
                MsgBox("開始時間を設定して下さい。")
                time時間変更_開始時間.Focus()
                Return False
            End If

            If "" = time時間変更_終了時間.Text OrElse Not DateJpModule.IsDate(time時間変更_終了時間.Text) Then
                MsgBox("終了時間を設定して下さい。")
                time時間変更_終了時間.Focus()
                Return False
            End If

            Dim min_Diff As Long = DateDiff(DateInterval.Minute, _
                                            DateJp.CDate(time時間変更_開始時間.Text), _
                                            DateJp.CDate(time時間変更_終了時間.Text))

            If mStr居宅固定_サービス種類 = "15" AndAlso fc.ToInt(mCashManager.m初期値情報.時間区切り_15_未満_以上, False) = 2 Then
                '開始時間＝終了時間が最低
                'だが時間差がなにもないから
                '↓は不要とする

            ElseIf mStr居宅固定_サービス種類 = "16" AndAlso fc.ToInt(mCashManager.m初期値情報.時間区切り_16_未満_以上, False) = 2 Then
                '開始時間＝終了時間が最低
                'だが時間差がなにもないから
                '↓は不要とする


            ElseIf (mStr居宅固定_サービス種類 = "72" OrElse mStr居宅固定_サービス種類 = "74") AndAlso _
                   fc.ToInt(mCashManager.m初期値情報.時間区切り_72_未満_以上, False) = 2 Then

            ElseIf mStr居宅固定_サービス種類 = "78" AndAlso _
                   fc.ToInt(mCashManager.m初期値情報.時間区切り_78_未満_以上, False) = 2 Then
                '開始時間＝終了時間が最低）

            Else
                min_Diff -= 1     '開始時刻の分を１つでもけずっておかないと
            End If

            If mStr居宅固定_サービス種類 = "15" OrElse mStr居宅固定_サービス種類 = "16" OrElse _
                mStr居宅固定_サービス種類 = "72" OrElse mStr居宅固定_サービス種類 = "74" OrElse _
                mStr居宅固定_サービス種類 = "78" Then

                If (mStr居宅固定_サービス種類 = "16" AndAlso min_Diff < 60) OrElse _
                    (mStr居宅固定_サービス種類 <> "16" AndAlso min_Diff < 120) Then
                    If mIs予防通所 Then
                        If min_Diff <= 0 Then
                            MsgBox("終了時間が不正です。")
                            time時間変更_終了時間.Focus()
                            Return False
                        End If
                    Else
                        MsgBox("終了時間は最低" & IIf(mStr居宅固定_サービス種類 = "16", "1", "2") & "時間以上を指定して下さい。")
                        time時間変更_終了時間.Focus()
                        Return False
                    End If
                End If
            End If
        End If


        Dim kaisi As DateTime = Nothing         'ヌルを表している
        If 0 < m選択行Index Then
            kaisi = DateJp.CDate(fc.d日付関係.西暦YMD(m記録データ_リスト(m選択行Index).記録日時) & " " & time記録日時.Text)
        Else
            kaisi = DateJp.CDate(fc.d日付関係.西暦YMD(対象年月日) & " " & time記録日時.Text)
        End If

        Dim kbn As String = ""

        If radioキャンセル.Checked Then
            kbn = radioキャンセル.Text
        ElseIf radio開始.Checked Then
            kbn = radio開始.Text
        ElseIf radio欠席.Checked Then
            kbn = radio欠席.Text
        ElseIf radio終了.Checked Then
            kbn = radio終了.Text
        ElseIf radio終了_時間指定.Checked Then
            kbn = "終了"
        ElseIf radio中止.Checked Then
            kbn = radio中止.Text
        ElseIf radio〆.Checked Then
            kbn = en.サービス開始終了記録.〆.ToString
        End If


        ''********** 整合性チェック **********

        Dim Isお便り_のみ入力 As Boolean = False

        If kbn = "" Then
            If txtおたより.Text <> "" Then
                If MsgBox("「お便り」のみ設定しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Information) = MsgBoxResult.Yes Then
                    Isお便り_のみ入力 = True
                End If
            End If
            If Isお便り_のみ入力 = False Then
                MsgBox("区分を選択してください。", MsgBoxStyle.Exclamation)
                Return False
            End If
        End If


        If Isお便り_のみ入力 = False Then


            If m記録データ_リスト.Count = 0 Then
                '**** 該当するレコードが１つもないとき ****

                If kbn = en.サービス開始終了記録.〆.ToString OrElse kbn = radio終了.Text OrElse
                        kbn = radio終了_時間指定.Text OrElse kbn = radio中止.Text Then
                    MsgBox(String.Format("区分「{0}」の前に「{1}」記録が見つかりません。", kbn, en.サービス開始終了記録.開始.ToString), MsgBoxStyle.Exclamation)
                    If My.Computer.Keyboard.ShiftKeyDown Then
                    Else
                        Return False
                    End If
                End If
            End If

            '**** 該当するレコードがあるとき（上記以外） ****

            Dim over_kaisi As Boolean = False
            Dim reco_お開始 As cデータ_サービス開始終了記録 = Nothing

            Dim reco_終了 As cデータ_サービス開始終了記録 = Nothing

            Dim forWk As New cFor(Of cデータ_サービス開始終了記録)(m記録データ_リスト, cFor(Of cデータ_サービス開始終了記録).en処理順.先頭から)
            For Each iWk As cデータ_サービス開始終了記録 In forWk
                If m選択行Index = forWk._pInt処理中Index Then
                    'チェック対象外の行

                Else

                    If iWk._p記録区分 = en.サービス開始終了記録.開始 Then
                        reco_お開始 = iWk
                        If kbn = radioキャンセル.Text OrElse kbn = radio欠席.Text Then
                            MsgBox(String.Format("すでに「{0}」記録があります。", en.サービス開始終了記録.開始.ToString), MsgBoxStyle.Exclamation)
                            If My.Computer.Keyboard.ShiftKeyDown Then
                                Exit For
                            Else
                                Return False
                            End If
                        End If
                    End If

                    If iWk._p記録区分 = en.サービス開始終了記録.〆 Then
                        reco_終了 = iWk
                    End If

                    If kbn = iWk._p記録区分.ToString Then
                        '同じ種別の記録

                        MsgBox(String.Format("同一の記録「{0}」が見つかりました。 - {1}", kbn, fc.d日付関係.時間HM(iWk.記録日時, False)), MsgBoxStyle.Exclamation)
                        If My.Computer.Keyboard.ShiftKeyDown Then
                            Exit For
                        Else
                            Return False
                        End If

                    Else

                        If kaisi < iWk.記録日時 Then
                            over_kaisi = True
                            If kbn = en.サービス開始終了記録.〆.ToString Then
                                '〆なのに未来の記録がある

                                MsgBox(String.Format("区分「{0}」より未来の記録があります。 - {1} {2}", kbn, fc.d日付関係.時間HM(iWk.記録日時, False), iWk._p記録区分.ToString), MsgBoxStyle.Exclamation)
                                If My.Computer.Keyboard.ShiftKeyDown Then
                                    Exit For
                                Else
                                    Return False
                                End If


                            ElseIf kbn = "終了" OrElse kbn = radio中止.Text Then
                                If reco_お開始 Is Nothing Then

                                    MsgBox(String.Format("記録「{0}」の前に「{1}」記録が見つかりません。", kbn, en.サービス開始終了記録.開始.ToString), MsgBoxStyle.Exclamation)
                                    If My.Computer.Keyboard.ShiftKeyDown Then
                                        Exit For
                                    Else
                                        Return False
                                    End If
                                End If

                            ElseIf kbn = radioキャンセル.Text OrElse kbn = radio欠席.Text Then

                                If reco_お開始 IsNot Nothing Then
                                    '開始記録がある
                                    'キャンセル・欠席
                                    MsgBox(String.Format("すでに「{0}」記録があります。", en.サービス開始終了記録.開始.ToString), MsgBoxStyle.Exclamation)
                                    If My.Computer.Keyboard.ShiftKeyDown Then
                                        Exit For
                                    Else
                                        Return False
                                    End If
                                End If

                            End If

                        End If

                    End If

                End If

            Next

            If reco_お開始 Is Nothing Then
                If kbn = "終了" OrElse kbn = radio中止.Text Then
                    If reco_お開始 Is Nothing Then
                        '開始記録がない（終了のみ）

                        MsgBox(String.Format("記録「{0}」の前に「{1}」記録が見つかりません。", kbn, en.サービス開始終了記録.開始.ToString), MsgBoxStyle.Exclamation)
                        If My.Computer.Keyboard.ShiftKeyDown Then
                        Else
                            Return False
                        End If
                    End If
                End If
            End If

            If reco_終了 IsNot Nothing Then
                If Not over_kaisi Then
                    '〆の後に何かを登録しようとしいている

                    If kbn <> en.サービス開始終了記録.〆.ToString Then
                        MsgBox(String.Format("記録「{0}」の後に「{1}」を記録できません。", en.サービス開始終了記録.〆.ToString, kbn), MsgBoxStyle.Exclamation)
                        If My.Computer.Keyboard.ShiftKeyDown Then
                        Else
                            Return False
                        End If
                    End If

                End If
            End If


        End If

        If Isお便り_のみ入力 Then
            If txtおたより.Text = "" Then
                If MsgBox("「お便り」が未入力です。削除しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        Else
            If radio欠席.Checked OrElse radio〆.Checked Then
            Else
                If 利用者データ.実績スケジュール Is Nothing Then

                    MsgBox("実績が無いので、" & Replace(Me.Label6.Text, "：", "") & "「" & kbn & "」は、設定できません。", MsgBoxStyle.Exclamation)
                    If My.Computer.Keyboard.ShiftKeyDown Then
                    Else
                        Return False
                    End If
                End If
            End If

            If radio終了.Checked AndAlso txtおたより.Text = "" Then
                If MsgBox("「お便り」が未入力です。続行しますか？", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                    Return False
                End If
            End If
        End If

        Return True

    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        If Me.mIs削除あり Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()

    End Sub

    Private Sub dlg個別_通所系設定_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.mIs削除あり = True Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub dlg個別_通所系設定_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        initControls()    'コンボ類初期化など（）

        s_make開始終了記録データ_リスト()
        s_makeおたより帳データ()

        AddHandler MySelectList1._MyListClicking, AddressOf evListClicking
        AddHandler MySelectList1._MyListClick, AddressOf evListClick

        AddHandler btnクリア.Click, AddressOf evBtnクリアClick
        AddHandler btn削除.Click, AddressOf evBtn削除Click

        AddHandler radio開始.CheckedChanged, AddressOf evValueChanged
        AddHandler radio終了.CheckedChanged, AddressOf evValueChanged
        AddHandler radio終了_時間指定.CheckedChanged, AddressOf evValueChanged
        AddHandler radioキャンセル.CheckedChanged, AddressOf evValueChanged
        AddHandler radio欠席.CheckedChanged, AddressOf evValueChanged
        AddHandler radio中止.CheckedChanged, AddressOf evValueChanged

        AddHandler date記録日時._MyTextChanged, AddressOf evValueChanged
        AddHandler time記録日時._MyChange, AddressOf evValueChanged
        AddHandler time時間変更_開始時間._MyChange, AddressOf evValueChanged
        AddHandler time時間変更_終了時間._MyChange, AddressOf evValueChanged

        AddHandler txtメモ.TextChanged, AddressOf evValueChanged
        AddHandler txtおたより.TextChanged, AddressOf evValueChanged
        AddHandler chk日常生活上の世話.CheckedChanged, AddressOf evValueChanged
        AddHandler btnおたより削除.Click, AddressOf evBtnおたより削除Click
        btnおたより削除.Enabled = Not String.IsNullOrEmpty(txtおたより.Text)
    End Sub

    Private Sub initControls()
        btn続けて課金を登録.Text = FCLib.xConst.Get課金記録_ケア記録でのボタン名称()
        lbl対象年月日.Text = fc.d日付関係.和暦YMD(対象年月日, False)

        Dim 連絡メール_グループ_リスト As List(Of cデータ_連絡メール_グループ.cリスト_連絡メール_グループ)

        Dim サービス種類_大類 As String = ""
        If 利用者データ.実績スケジュール IsNot Nothing Then
            サービス種類_大類 = Mid(利用者データ.実績スケジュール.対象_サービス種類, 1, 2)

            mStr記録用_サービス種類 = fc.ToInt(c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(利用者データ.実績スケジュール, 対象年月日), False)

        ElseIf 利用者データ.予定スケジュール IsNot Nothing Then
            サービス種類_大類 = Mid(利用者データ.予定スケジュール.対象_サービス種類, 1, 2)

            mStr記録用_サービス種類 = fc.ToInt(c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(利用者データ.予定スケジュール, 対象年月日), False)

        ElseIf 利用者データ.週間スケジュール IsNot Nothing Then
            サービス種類_大類 = Mid(利用者データ.週間スケジュール.対象_サービス種類, 1, 2)

            mStr記録用_サービス種類 = fc.ToInt(c日常業務_サービス提供_通所系日付別設定.f_Get記録用_対象サービス種類(利用者データ.週間スケジュール), False)
        End If
        mStr居宅固定_サービス種類 = c請求_基本.Get予防To居宅_サービス種類(サービス種類_大類)

        mIs予防通所 = (サービス種類_大類 = "65" OrElse サービス種類_大類 = "66" OrElse c請求_基本.Is総合事業サービス種類(サービス種類_大類))

        mIs事業所体制_時間延長 = 2 = fc.ToInt(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.認証適用後のサービス種類別自社FK_事業所List(サービス種類_大類)).f_Get事象優先_事業所体制_通所系_時間延長体制(
            fc.ToInt(サービス種類_大類, False), fc.d日付関係.西暦YM_Int(対象年月日)), False)

        radio〆.Text = en.サービス開始終了記録.〆.ToString & " (表示のみ)"
        radio〆.Enabled = False
        radioキャンセル.Text = en.サービス開始終了記録.キャンセル.ToString
        radio開始.Text = en.サービス開始終了記録.開始.ToString
        radio欠席.Text = en.サービス開始終了記録.欠席.ToString
        radio終了.Text = en.サービス開始終了記録.終了.ToString
        radio終了_時間指定.Text = en.サービス開始終了記録.終了.ToString
        radio中止.Text = en.サービス開始終了記録.中止.ToString

        '*** 担当者 ***

        MyCombo職員情報1._InitCombo()
        MyCombo職員情報1._Selected職員Key = PropRes.LoginUserId
        MyCombo職員情報1.Enabled = (PropRes.LoginUserId = "admin")

#Region "連絡メール関連"


        連絡メール_グループ_リスト = cデータ_連絡メール_グループ.Get連絡メール_グループ_リスト(Nothing, "")
        cデータ_連絡メール_グループ.MakeメールグループCombo(cmb連絡メール_グループ, 連絡メール_グループ_リスト, "", True)

        Me.連絡メール_グループ_リスト = 連絡メール_グループ_リスト

#End Region

        txt内容.Text = ""

        '*** 初期キャリントル設定 ***

        s_clearコントロール()

        '*** 初期データ ***

        date記録日時._My日付 = 対象年月日
        time記録日時.Text = fc.d日付関係.時間HM(fc.d日付関係.当日(False), False)

        lbl氏名.Text = 利用者データ.利用者キャッシュ.simei

        lbl出欠席.Text = fc.s文字関係.Mid_指定文字直前まで(
            利用者データ.出欠席, vbCr
            )

        Select Case 利用者データ.f_Get記録区分()
            Case en.サービス開始終了記録.開始, en.サービス開始終了記録.終了
                lbl出欠席.ForeColor = Color.FromArgb(&HBB, &HE8, &HE2)
            Case Else
                lbl出欠席.ForeColor = Color.FromArgb(192, 0, 0)
        End Select


        txtメモ.MaxLength = 30
        txtおたより.MaxLength = 128
        m選択行Index = -1
        evBtnクリアClick(Nothing, Nothing)   'これがないとおたより帳データがセットされない
        isUpdate = False

        mおたより帳_最大行数 = 4

        c画面_基本.s_Init複数行テキストボックス_データ初期設定(txtおたより, mおたより帳_最大行数, txtおたより.Text)
        AddHandler txtおたより.TextChanged, AddressOf evTextBox_値変更
        AddHandler txtおたより.KeyDown, AddressOf evTextBox_KeyDown_最大行数

        If サービス種類_大類 = "16" Then
            Me.Label5.Text = Replace(Me.Label5.Text, "９", "８")
        End If

    End Sub
    Private Sub evTextBox_値変更(ByVal sender As System.Object, ByVal e As System.EventArgs)
        c画面_基本.f_TextChanged_テキストボックス_行数制限(sender, e, mIs文字削除中, mKeyDownイベント発生時の範囲選択の文字列, mおたより帳_最大行数)
    End Sub
    Private Sub evTextBox_KeyDown_最大行数(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, mおたより帳_最大行数)
    End Sub
    Private Sub s_make開始終了記録データ_リスト()

        Dim adoObj As cAdo = fc.AdoObj_Seq

        MySelectList1.ListClear()

        For Each ado As cAdo In New SelectAll(cデータ_サービス開始終了記録._TBL名, _
            String.Format("{0} And [FK_利用者] = '{1}'", mV4_Ado.SQL_検索_日時を年月日で絞込み("", 対象年月日), s_SqlText(利用者データ.利用者キャッシュ.PK_Key)), _
            "[記録日時],[レコード作成情報]", adoObj)

            Dim dat As New cデータ_サービス開始終了記録

            dat.LoadData_Ado(ado)
            m記録データ_リスト.Add(dat)

            Dim iCombo As New cComboData("", dat.更新キー)
            Dim c As Color = Color.Black

            Dim kbn As String = dat._p記録区分.ToString
            If dat._p記録区分 = en.サービス開始終了記録.終了 Then
                If DateJpModule.IsDate(dat.時間変更_開始時間) Then
                    kbn &= "(変)"
                End If
            End If
            iCombo._MyAddItem(kbn, True, c, lbl区分.Left)
            iCombo._MyAddItem(fc.d日付関係.__和暦HYYdotMMdotDD_内部用(dat.記録日時) & " " & fc.d日付関係.時間HM(dat.記録日時, False), True, c, lbl記録日時.Left)
            iCombo._MyAddItem(fc.s文字関係.Mid_半角文字数指定(mCashManager.Get職員情報(dat.職員コード).氏名, 9, False), True, c, lbl報告者.Left - 10)
            iCombo._MyAddItem(dat.メモ, True, c, lblメモ.Left)
            MySelectList1.ListAdd(iCombo)
        Next
        lbl件数.Text = MySelectList1.List.Count & "件"
        MySelectList1.Refresh()
    End Sub
    Private Sub s_makeおたより帳データ()
        Dim adoObj As cAdo = fc.AdoObj_Seq
        Dim adoWk As cAdo = Nothing
        txtおたより.Text = ""
        For Each adoWk In New SelectAll(cデータ_おたより帳._TBL名, String.Format("[対象年月日] = '{0}' And [FK_利用者] = '{1}'", fc.d日付関係.西暦YMD(対象年月日), s_SqlText(利用者データ.利用者キャッシュ.PK_Key)), "", _
        adoObj)
            mおたより帳データ = New cデータ_おたより帳()
            mおたより帳データ.LoadData_Ado(adoWk)
            txtおたより.Text = fc.s文字関係.DecodeChar(mおたより帳データ.内容, True)
        Next
    End Sub
    Private Sub evListClick(ByVal Index As Integer, ByRef obj As cComboData)

        m選択行Index = Index

        Dim dat As cデータ_サービス開始終了記録 = m記録データ_リスト(Index)
        s_clearコントロール()
        mIs日常生活上の世話デフォルト値 = dat.時間変更_日常生活上の世話
        MyCombo職員情報1._Selected職員Key = dat.職員コード

        If dat._p記録区分 = en.サービス開始終了記録.キャンセル Then
            radioキャンセル.Checked = True
        ElseIf dat._p記録区分 = en.サービス開始終了記録.開始 Then
            radio開始.Checked = True
        ElseIf dat._p記録区分 = en.サービス開始終了記録.欠席 Then
            radio欠席.Checked = True
        ElseIf dat._p記録区分 = en.サービス開始終了記録.終了 Then
            If DateJpModule.IsDate(dat.時間変更_開始時間) AndAlso DateJpModule.IsDate(dat.時間変更_終了時間) Then
                If DateJpModule.IsDate(dat.時間変更_開始時間) Then
                    m時間変更_開始時間 = DateJp.CDate(dat.時間変更_開始時間)
                End If
                If DateJpModule.IsDate(dat.時間変更_終了時間) Then
                    m時間変更_終了時間 = DateJp.CDate(dat.時間変更_終了時間)
                End If

                radio終了_時間指定.Checked = True
                time時間変更_開始時間.Text = dat.時間変更_開始時間
                time時間変更_終了時間.Text = dat.時間変更_終了時間

                mIsShow時間延長_警告メッセージ抑止 = True
                chk日常生活上の世話.Checked = dat.時間変更_日常生活上の世話
                mIsShow時間延長_警告メッセージ抑止 = False
            Else
                radio終了.Checked = True
            End If

        ElseIf dat._p記録区分 = en.サービス開始終了記録.中止 Then
            radio中止.Checked = True
        ElseIf dat._p記録区分 = en.サービス開始終了記録.〆 Then
            radio〆.Checked = True
        End If

        '--- 入力可否 ---

        Dim is入力OK As Boolean

        If Not My.Computer.Keyboard.ShiftKeyDown AndAlso radio〆.Checked Then
            is入力OK = False
        Else
            is入力OK = True
        End If

        If radio〆.Checked Then
        Else
            If is記録_〆が存在する() Then
                is入力OK = False
            End If
        End If

        radio〆.Enabled = False

        radioキャンセル.Enabled = is入力OK
        radio開始.Enabled = is入力OK
        radio欠席.Enabled = is入力OK
        radio終了.Enabled = is入力OK
        radio終了_時間指定.Enabled = is入力OK
        radio中止.Enabled = is入力OK

        date記録日時._My日付 = dat.記録日時
        time記録日時.Text = fc.d日付関係.時間HM(dat.記録日時, False)

        Label2.Enabled = (is入力OK AndAlso radio終了_時間指定.Checked)
        Label5.Enabled = (is入力OK AndAlso radio終了_時間指定.Checked)
        time時間変更_開始時間.Enabled = (is入力OK AndAlso radio終了_時間指定.Checked)
        time時間変更_終了時間.Enabled = (is入力OK AndAlso radio終了_時間指定.Checked)
        chk日常生活上の世話.Enabled = (is入力OK AndAlso radio終了_時間指定.Checked)

        txtメモ.Text = fc.s文字関係.DecodeChar(dat.メモ, True)
        txtメモ.Enabled = (is入力OK OrElse radio〆.Checked)

        If mおたより帳データ Is Nothing Then
            txtおたより.Text = ""
        Else
            txtおたより.Text = fc.s文字関係.DecodeChar(mおたより帳データ.内容, True)
        End If

        dat = Nothing
        Panel1.Enabled = True

        isUpdate = False

        mIs日常生活上の世話デフォルト値 = mIs事業所体制_時間延長

    End Sub
    Private Sub evListClicking(ByVal sender As MyButton, ByRef isCancel As Boolean, ByRef obj As cComboData, ByRef クリック直前のObj As cComboData, ByRef クリックされようとしているObj As cComboData)
        If isUpdate Then
            If MsgBox("入力中です。取消しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then  '却下
                isCancel = True
            End If
        Else

        End If
    End Sub
    Private Sub evBtnクリアClick(ByVal sender As Object, ByVal e As EventArgs)
        If sender IsNot Nothing Then
            If MsgBox("クリアしますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then  '却下
                Exit Sub
            End If
        End If

        If 0 <= m選択行Index Then
            '新規選択時

            s_clearコントロール()

            m選択行Index = -1
            MySelectList1.ListIndex = m選択行Index
        Else
            '新規入力時

            s_clearコントロール()

            If mおたより帳データ Is Nothing Then
                txtおたより.Text = ""
            Else
                txtおたより.Text = fc.s文字関係.DecodeChar(mおたより帳データ.内容, True)
            End If

        End If
        Panel1.Enabled = True
        isUpdate = False
    End Sub

    Private Sub evBtn削除Click(ByVal sender As Object, ByVal e As EventArgs)

        If 0 <= m選択行Index Then

            If radio〆.Checked OrElse (radio開始.Enabled AndAlso radio開始.Checked) OrElse _
                (radio終了.Enabled AndAlso radio終了.Checked) OrElse _
                (radio終了_時間指定.Enabled AndAlso radio終了_時間指定.Checked) OrElse _
                (radioキャンセル.Enabled AndAlso radioキャンセル.Checked) OrElse _
                (radio中止.Enabled AndAlso radio中止.Checked) OrElse _
                (radio欠席.Enabled AndAlso radio欠席.Checked) Then

                If radio開始.Enabled AndAlso radio開始.Checked Then
                    If Me.is記録が存在する(en.サービス開始終了記録.中止) Then
                        MsgBox("記録「中止」から削除してください。")
                        Exit Sub
                    End If
                End If

                If radio開始.Enabled AndAlso radio開始.Checked Then
                    If Me.is記録が存在する(en.サービス開始終了記録.終了) Then

                        If Me.m記録データ_リスト.Where(
                            Function(d As cデータ_サービス開始終了記録)
                                Return d.時間変更_開始時間 <> "" And d.時間変更_終了時間 <> ""
                            End Function).Count Then

                            MsgBox("記録「終了（変）」から削除してください。")
                        Else
                            MsgBox("記録「終了」から削除してください。")
                        End If

                        Exit Sub
                    End If
                End If

            Else
                MsgBox("記録「〆」があるため削除できません。")
                Exit Sub
            End If

            If MsgBox("選択中の行を削除しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If

            If c日常業務_サービス提供_通所系日付別設定.NeedToReload(対象年月日) Then
                Me.DialogResult = Windows.Forms.DialogResult.Retry
                Me.Close()
                Exit Sub
            End If


            For Each adoWk As cAdo In New SelectUpdate(cデータ_サービス開始終了記録._TBL名, String.Format("[更新キー] = '{0}'", s_SqlText(m記録データ_リスト(m選択行Index).更新キー)), fc.AdoObj_Upd)
                adoWk.Delete()
                adoWk.Update()
            Next

            MsgBox("削除しました。", MsgBoxStyle.Information)

            MySelectList1.ListDel(m選択行Index)
            m記録データ_リスト.RemoveAt(m選択行Index)
            m選択行Index = -1
            MySelectList1.ListIndex = m選択行Index
            MySelectList1.Refresh()

            evBtnクリアClick(Nothing, Nothing)

            mIs削除あり = True
        Else
            MsgBox("行を選択してください。", MsgBoxStyle.Exclamation)
        End If
    End Sub
    Private Sub s_clearコントロール()
        radio〆.Checked = False
        radio〆.Enabled = False
        radioキャンセル.Checked = False
        radioキャンセル.Enabled = True
        radio開始.Checked = False
        radio開始.Enabled = True
        radio欠席.Checked = False
        radio欠席.Enabled = True
        radio終了.Checked = False
        radio終了.Enabled = True
        radio終了_時間指定.Checked = False
        radio終了_時間指定.Enabled = True
        Label2.Enabled = False
        Label5.Enabled = False
        chk日常生活上の世話.Checked = False
        chk日常生活上の世話.Enabled = False
        radio中止.Checked = False
        radio中止.Enabled = True
        date記録日時._My日付 = fc.d日付関係.当日(False)
        time記録日時.Text = fc.d日付関係.時間HM(fc.d日付関係.当日(False), False)
        time時間変更_開始時間.Text = ""
        time時間変更_開始時間.Enabled = False
        time時間変更_終了時間.Text = ""
        time時間変更_終了時間.Enabled = False
        txtメモ.Text = ""
        txtおたより.Text = ""
        isUpdate = False

        mIs日常生活上の世話デフォルト値 = mIs事業所体制_時間延長

        m時間変更_開始時間 = Nothing
        m時間変更_終了時間 = #12/31/2099#
    End Sub

    Private Sub btnサービス開始終了入力内容複写_Click(sender As Object, e As EventArgs) Handles btnサービス開始終了入力内容複写.Click
        サービス開始終了記録入力内容複写(Panel1, txtメモ, txt内容, radio終了_時間指定, time時間変更_開始時間, time時間変更_終了時間, chk日常生活上の世話)
    End Sub

    Private Sub chk連絡メールで通知_CheckedChanged(sender As Object, e As EventArgs) Handles chk連絡メールで通知.CheckedChanged
        If LCase("admin") = LCase(PropRes.LoginUserId) Then
            If chk連絡メールで通知.Checked Then
                MsgBox("ユーザー（Admin）では、連絡メールを送信できません")
            End If
            chk連絡メールで通知.Checked = False
        End If
        cmb連絡メール_グループ.Enabled = chk連絡メールで通知.Checked
        chk反映_CheckChanged()
    End Sub
    Private Sub chk注意事項にも反映_CheckedChanged(sender As Object, e As EventArgs) Handles chk注意事項にも反映.CheckedChanged
        chk反映_CheckChanged()
    End Sub

    Private Sub chk反映_CheckChanged()
        btnサービス開始終了入力内容複写.Enabled = (chk連絡メールで通知.Checked OrElse chk注意事項にも反映.Checked)
        txt内容.Enabled = (chk連絡メールで通知.Checked OrElse chk注意事項にも反映.Checked)
    End Sub
    Public Shared Sub サービス開始終了記録入力内容複写(ByVal i区分_パネル As Control, ByVal txtコメント As TextBox, ByVal txt内容 As TextBox,
                      Optional ByVal radio時間指定 As RadioButton = Nothing,
                      Optional ByVal time時間指定_開始 As MyTime = Nothing,
                      Optional ByVal time時間指定_終了 As MyTime = Nothing,
                      Optional ByVal chk日常生活上の世話 As CheckBox = Nothing)


        Dim s区分 As String = ""
        For Each iWk As Control In i区分_パネル.Controls
            If TypeOf iWk Is RadioButton Then
                If CType(iWk, RadioButton).Checked Then
                    s区分 &= "【区分】" & CType(iWk, RadioButton).Text
                    Exit For
                End If
            End If
        Next

        If (radio時間指定 IsNot Nothing) AndAlso radio時間指定.Checked Then


            Dim 時間指定 As String = ""
            時間指定 &= "《時間指定あり》"
            時間指定 &= " " & time時間指定_開始.Text & "-" & time時間指定_終了.Text
            時間指定 &= " " & IIf(chk日常生活上の世話.Checked, "(延長加算)", "")
            s区分 &= 時間指定
        End If

        s区分 &= (vbCrLf & vbCrLf & "メモ：" & vbCrLf)
        s区分 &= (" -------------------------------------------------------" & vbCrLf)
        s区分 &= txtコメント.Text

        txt内容.Text = s区分

    End Sub

    Private Sub btn続けて課金を登録_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btn続けて課金を登録.Click

        If isDataOK() = False Then Exit Sub
        If PropIni.Is保存確認メッセージなし = False Then
            If MsgBox("記録しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        If fc.AdoObj_Upd.LockありのDB更新(AddressOf db記録更新) = False Then
            MsgBox("データの更新に失敗しました。", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If 対象年月日 > fc.d日付関係.当日(False) AndAlso radioキャンセル.Checked Then
            MsgBox("続けて本日の〆処理を行い、キャンセルを確定してください。", MsgBoxStyle.Information)
        End If

        dケア記録_課金記録.Is続けて課金を登録 = True
        dケア記録_課金記録.課金画面用記録日時 = 対象年月日
        If m保存される開始終了記録データ Is Nothing Then
            dケア記録_課金記録.課金画面用記録時刻 = DateJp.CDate(time記録日時.Text)
        Else
            dケア記録_課金記録.課金画面用記録時刻 = m保存される開始終了記録データ.記録日時
        End If

        dケア記録_課金記録.課金画面用サービス種類 = mStr記録用_サービス種類

        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()

    End Sub
    Private Sub evBtnおたより削除Click(sender As Object, e As EventArgs)

        If is記録が存在する(en.サービス開始終了記録.〆) Then
            MsgBox("「〆」の記録があるので削除できません。")
            Exit Sub
        End If

        If MsgBox("お便りを削除しますか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        txtおたより.Text = String.Empty

        If fc.AdoObj_Upd.LockありのDB更新(AddressOf Deleteお便りデータ) = False Then
            MsgBox("データの更新に失敗しました。", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Function Deleteお便りデータ(adoObj As cAdo) As Boolean
        For Each ado As cAdo In New SelectUpdate(cデータ_おたより帳._TBL名 _
                    , String.Format("[対象年月日] = '{0}' And [FK_利用者] = '{1}'", fc.d日付関係.西暦YMD(対象年月日), s_SqlText(利用者データ.利用者キャッシュ.PK_Key)), adoObj)
            ado.Delete()
            ado.Update()
        Next
        Return True
    End Function
    Private Function is記録_〆が存在する() As Boolean
        Return is記録が存在する(en.サービス開始終了記録.〆)
    End Function

    Private Function is記録が存在する(ByVal kbn As en.サービス開始終了記録) As Boolean
        Return Convert.ToBoolean(m記録データ_リスト.Where(
                        Function(dat As cデータ_サービス開始終了記録) dat._p記録区分 = kbn).Count)
    End Function

    Private Shared Function s_SqlText(ByVal value As Object) As String
        Return Replace(CStr(value), "'", "''")
    End Function

    Public Sub New()


        ' この呼び出しはデザイナーで必要です。
        Me.InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

End Class
