' Generates sample users for short-stay service types 23 and 22, one user per combination of
' variants. Each new user gets a basic record, an insured-person record, a provisional monthly
' plan header and one plan row per service-code variant, each row on its own day of the month. A
' given name already present under the surname is asserted and skipped. io利用者連続登録時の基数 advances by
' 13 before each insured-person record, so a caller chaining these methods must pass the running
' value on. An optional dialog's bar steps once per new user.
Imports FCLib

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs at least three entries in i事業所情報List, because add-on settings are read by short-stay
    ''' type index 0–2 while the row's provider is always entry 0.
    ''' </summary>
    Private Sub create23_医療_日帰りショート( _
            ByVal adoObj As cAdo, _
            ByVal i作成年月 As Integer, _
            ByVal i事業所情報List() As cデータ_登録_事業所, _
            ByRef io利用者連続登録時の基数 As Integer, _
            ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, _
            ByVal i姓 As String, _
            ByVal i姓_カナ As String, _
            ByVal dlg As d請求計算_進行状況 _
    )

        Const 利用者連続登録時に必要となるグループ単位数 As Integer = 13

        Dim _短 = New String() {"病院療養短期", "診療所短期", "認知症型短期"}
        Dim _期 = New String() {"１", "２", "３"}
        Dim _他 = New String() {"", "定超", "欠１", "欠３", "欠４", "欠５"}
        Dim _夜勤減 = New String() {"", "夜勤減"}

        Dim 連番 As Integer

        Dim サービス種類_コード As Integer = 23
        Dim サービス種類_名称 As String = c請求_基本.Getサービス種類名称(サービス種類_コード, en.Getサービス種類名称_オプション.番号つき, False)
        Dim サービス種類数 As Integer = 0

        Dim cFor短 As New cFor(Of String)(_短, cFor(Of String).en処理順.先頭から)
        For Each 短期類型 As String In cFor短
            Dim cFor他 As New cFor(Of String)(_他, cFor(Of String).en処理順.先頭から)
            For Each 他 As String In cFor他
                ' Absence variants (欠) apply only to the hospital and dementia types; the clinic
                ' type skips them. That gives 6 + 2 + 6 = 14 users.
                If 0 < InStr(他, "欠") Then
                    If 0 < InStr(短期類型, "病院") Then
                    ElseIf 0 < InStr(短期類型, "認知症") Then
                    Else
                        Continue For
                    End If
                End If

                ' Given names encode the loop indexes. For example, 認知症型短期 with 欠３ (index 3) gives
                ' kanji 名 "認a" and kana 名 "23".
                Dim 漢字氏名 As String = ""
                Dim カナ氏名 As String = ""

                カナ氏名 &= CStr(cFor短._pInt処理中Index)
                カナ氏名 &= CStr(cFor他._pInt処理中Index)

                漢字氏名 &= New String() {"病", "診", "認"}(cFor短._pInt処理中Index)
                漢字氏名 &= New String() {"", "超", "欠", "a", "b", "c"}(cFor他._pInt処理中Index)

                Dim 利用者 As cデータ_利用者_基本 = Nothing
                ' A user is created only when the surname plus generated name is not found;
                ' otherwise the Else branch asserts and moves to the next variant.
                If find利用者By氏名(i姓, 漢字氏名) Is Nothing Then
                    利用者 = New cデータ_利用者_基本()
                    With 利用者
                        .姓 = i姓
                        .名 = 漢字氏名
                        .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                        .名_ﾌﾘｶﾞﾅ = カナ氏名
                        .性別 = "女性"
                        .生年月日 = DateJp.CDate("昭和5年6月1日")
                        .担当者コード_利用者 = mデータ_職員.SyokuinCode
                        ' The service start date is the first day of the month before 作成年月.
                        .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                    End With
                    s_create利用者基本情報(adoObj, 利用者)

                    ' The base is raised before the insured-person record is created, so the first
                    ' user already receives the original value plus 13.
                    io利用者連続登録時の基数 += 利用者連続登録時に必要となるグループ単位数
                    s_create被保険者証情報( _
                        adoObj, _
                        利用者.PK_利用者, _
                        False, _
                        "要介護３", _
                        i居宅介護支援事業所キャッシュ,
                        False, False, io利用者連続登録時の基数,
                        False, False)

                    mFK_利用者_新規追加後 = 利用者.PK_利用者

                    If dlg IsNot Nothing Then
                        With dlg
                            ' The bar is stepped only while below Maximum; an overflow asserts
                            ' instead of throwing.
                            If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                                _Assert(False, "利用者カウンタ オーバー？")
                            Else
                                .pbar進行状況.Value += 1
                            End If
                            .Refresh()
                            .lblMsg.Text = サービス種類_名称 & "　" & 利用者.姓 & " " & 利用者.名 & " を作成中..."
                            .lblMsg.Refresh()
                            ' Lets the dialog repaint while the generation loop holds the UI
                            ' thread.
                            _DoEvents()
                        End With
                    End If
                Else
                    _Assert(False, "同一利用者が存在 - " & i姓 & " " & 漢字氏名)
                    Continue For
                End If

                ' The header key 利用者_年月_0 is the same value every plan row below uses as FK_XXメイン.
                With New c請求_月単位情報(利用者.PK_利用者, i作成年月)
                    .PK_XXメイン = 利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                    .XX_状態 = "暫定"
                    .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                    .ケアプラン_担当者名 = mデータ_職員.氏名
                    .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
                    For Each cm As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                        cm.Append()
                        .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                    Next
                End With

                For Each 食事 As String In New cFor(Of String)(_夜勤減, cFor(Of String).en処理順.先頭から)
                    ' 夜勤減 rows are produced only for the hospital type; other types get only the
                    ' plain rows.
                    If "" = 食事 OrElse 0 < InStr(短期類型, "病院") Then
                    Else
                        Continue For
                    End If

                    For Each 期 As String In New cFor(Of String)(_期, cFor(Of String).en処理順.先頭から)
                        Dim データ As New c月間DB_データ
                        With データ
                            .更新キー = Guid.NewGuid.ToString
                            .FK_XXメイン = 利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                            .PK_XX居宅月間 = .FK_XXメイン & "_" & Format(連番, "0000")
                            .FK_利用者 = 利用者.PK_利用者
                            .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                            ' Add-on settings come from the entry matching the short-stay type's
                            ' index.
                            .対象_XX_サービス提供体制強化加算 = i事業所情報List(cFor短._pInt処理中Index).詳細_短期医療_サービス提供体制強化加算
                            .対象_XX_介護職員処遇改善加算 = i事業所情報List(cFor短._pInt処理中Index).詳細_短期医療_介護職員処遇改善加算

                            .対象_サービス種類 = サービス種類_名称
                            Dim 翌月加算 As Integer = 1
                            Dim 単位数 As Integer = 1

                            ' For example, the hospital type with 期 "２", 夜勤減 and 定超 builds
                            ' "特定病院療養短期２・夜勤減・定超". The replacements below then turn it into
                            ' "特定病院療短２・夜減・定超".
                            .対象_サービスコード名称 =
                            "特定" & _短(cFor短._pInt処理中Index) & 期
                            翌月加算 = fc.ToInt(StrConv(期, VbStrConv.Narrow))
                            単位数 = 翌月加算

                            If "" = 食事 Then
                            Else
                                翌月加算 += 10
                                単位数 += 10

                                .対象_サービスコード名称 &= "" & "・" & 食事
                            End If

                            If "" = 他 Then
                            Else
                                .対象_サービスコード名称 &= "" & "・" & 他
                                ' The abbreviations are applied only when 他 is non-empty, so
                                ' "特定病院療養短期２・夜勤減" keeps its long form.
                                .対象_サービスコード名称 = Replace(.対象_サービスコード名称, "療養短期", "療短")
                                .対象_サービスコード名称 = Replace(.対象_サービスコード名称, "夜勤減", "夜減")
                            End If

                            .サービス開始日時 = fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 翌月加算)
                            ' 翌月加算 and 単位数 always hold the same day, so each row starts and ends
                            ' on one day, ending at 23:59:59.
                            .サービス終了日時 = set指定日を23時59分59秒付きにする(fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 単位数))
                            .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(
                                fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類), .対象_サービスコード名称)
                            ' When the name has no matching code, the method asserts, but the row
                            ' is still saved with an empty code.
                            If "" = .対象_サービスコード Then
                                _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                            Else
                            End If
                            ' Optional short-stay add-ons are all set to "none", so each row bills
                            ' only the base code.
                            .対象_短期_送迎 = cVal._1なし()
                            .対象_短期_緊急短期入所受入加算 = cVal._1なし()
                            .対象_短期_認知症行動心理症状緊急対応 = cVal._1なし()
                            .対象_短期_夜勤職員配置 = cVal._1なし()
                            .対象_短期_療養食 = cVal._1なし()

                            For Each cm As cAdo In New SelectAppend("T_予定管理_居宅月間", adoObj)
                                cm.Append()
                                .SaveData_Ado(cm, FCLib.en.プランまたは実績.プラン)
                                cm.Update()
                            Next

                        End With
                    Next
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' Creates three users, one per 外泊他 variant, each with 要介護１. All add-on settings come from
    ''' i事業所情報List(0), so a single entry is enough.
    ''' </summary>
    Private Sub create22_老健_日帰りショート( _
            ByVal adoObj As cAdo, _
            ByVal i作成年月 As Integer, _
            ByVal i事業所情報List() As cデータ_登録_事業所, _
            ByRef io利用者連続登録時の基数 As Integer, _
            ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, _
            ByVal i姓 As String, _
            ByVal i姓_カナ As String, _
            ByVal dlg As d請求計算_進行状況 _
    )

        Const 利用者連続登録時に必要となるグループ単位数 As Integer = 13

        Dim _短 = New String() {"１", "２", "３"}
        Dim _他 = New String() {"", "夜"}
        Dim _外泊他 = New String() {"", "超", "欠"}

        Dim 連番 As Integer

        Dim サービス種類_コード As Integer = 22
        Dim サービス種類_名称 As String = c請求_基本.Getサービス種類名称(サービス種類_コード, en.Getサービス種類名称_オプション.番号つき, False)
        Dim サービス種類数 As Integer = 0

        Dim cFor外泊他 As New cFor(Of String)(_外泊他, cFor(Of String).en処理順.先頭から)
        For Each 期 As String In cFor外泊他
            Dim 漢字氏名 As String = ""
            Dim カナ氏名 As String = ""

            漢字氏名 &= _外泊他(cFor外泊他._pInt処理中Index)
            カナ氏名 &= Format(cFor外泊他._pInt処理中Index, "0")

            Dim 利用者 As cデータ_利用者_基本 = Nothing
            If find利用者By氏名(i姓, 漢字氏名) Is Nothing Then
                利用者 = New cデータ_利用者_基本()
                With 利用者
                    .姓 = i姓
                    .名 = 漢字氏名
                    .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                    .名_ﾌﾘｶﾞﾅ = カナ氏名
                    .性別 = "女性"
                    .生年月日 = DateJp.CDate("昭和5年6月1日")
                    .担当者コード_利用者 = mデータ_職員.SyokuinCode
                    .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                End With
                s_create利用者基本情報(adoObj, 利用者)

                io利用者連続登録時の基数 += 利用者連続登録時に必要となるグループ単位数
                s_create被保険者証情報( _
                    adoObj, _
                    利用者.PK_利用者, _
                    False, _
                    "要介護１", _
                    i居宅介護支援事業所キャッシュ,
                    False, False, io利用者連続登録時の基数,
                    False, False)

                mFK_利用者_新規追加後 = 利用者.PK_利用者

                If dlg IsNot Nothing Then
                    With dlg
                        ' Unlike type 23, a full bar is silently left unchanged.
                        If .pbar進行状況.Value + 1 > .pbar進行状況.Maximum Then
                        Else
                            .pbar進行状況.Value += 1
                        End If
                        .Refresh()
                        .lblMsg.Text = サービス種類_名称 & "　" & 利用者.姓 & " " & 利用者.名 & " を作成中..."
                        .lblMsg.Refresh()
                        _DoEvents()
                    End With
                End If
            Else
                _Assert(False, "同一利用者が存在 - " & i姓 & " " & 漢字氏名)
                Continue For
            End If

            With New c請求_月単位情報(利用者.PK_利用者, i作成年月)
                .PK_XXメイン = 利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                .XX_状態 = "暫定"
                .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                .ケアプラン_担当者名 = mデータ_職員.氏名
                .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
                For Each cm As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                    cm.Append()
                    .SaveData_Ado(adoObj, FCLib.en.プランまたは実績.プラン)
                Next
            End With


            ' Each user gets 2 × 3 = 6 rows: stages 1–3 with and without the 夜 suffix.
            For Each 夜勤減 As String In New cFor(Of String)(_他, cFor(Of String).en処理順.先頭から)
                For Each 段階 As String In New cFor(Of String)(_短, cFor(Of String).en処理順.先頭から)
                    Dim データ As New c月間DB_データ
                    With データ
                        .更新キー = Guid.NewGuid.ToString
                        .FK_XXメイン = 利用者.PK_利用者 & "_" & i作成年月 & "_" & "0"
                        .PK_XX居宅月間 = .FK_XXメイン & "_" & Format(連番, "0000")
                        .FK_利用者 = 利用者.PK_利用者
                        .FK_サービス事業所 = i事業所情報List(0).PK_サービス事業者

                        .対象_XX_サービス提供体制強化加算 = i事業所情報List(0).詳細_短期老健_サービス提供体制強化加算
                        .対象_XX_介護職員処遇改善加算 = i事業所情報List(0).詳細_短期老健_介護職員処遇改善加算

                        .対象_サービス種類 = サービス種類_名称
                        Dim 翌月加算 As Integer = 1
                        Dim 単位数 As Integer = 1

                        ' For example, stage "３" with 夜 and 外泊他 "超" gives "特定老短３・夜・超" on day 13.
                        .対象_サービスコード名称 =
                            "特定" & "老短" & 段階

                        翌月加算 = fc.ToInt(StrConv(段階, VbStrConv.Narrow))
                        単位数 = 翌月加算

                        If "" = 夜勤減 Then
                        Else
                            翌月加算 += 10
                            単位数 += 10

                            .対象_サービスコード名称 &= "" & "・" & 夜勤減
                        End If

                        ' 期 here holds the 外泊他 variant of the outer loop, not a stage number.
                        If "" = 期 Then
                        Else
                            .対象_サービスコード名称 &= "" & "・" & 期
                        End If

                        .サービス開始日時 = fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 翌月加算)
                        .サービス終了日時 = set指定日を23時59分59秒付きにする(fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, 単位数))
                        .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(
                            fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類), .対象_サービスコード名称)
                        If "" = .対象_サービスコード Then
                            _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                        Else
                        End If
                        .対象_短期_送迎 = cVal._1なし()
                        .対象_短期_緊急短期入所受入加算 = cVal._1なし()
                        ' Type 22 clears its own optional add-ons instead of the type 23
                        ' night-staff and therapeutic-meal fields.
                        .対象_22_個別リハ = cVal._1なし()
                        .対象_22_重度療養管理加算 = cVal._1なし()
                        .対象_22_療養体制維持特別加算Ⅰ = cVal._1なし()
                        .対象_22_認知症ケア = cVal._1なし()

                        For Each cm As cAdo In New SelectAppend("T_予定管理_居宅月間", adoObj)
                            cm.Append()
                            .SaveData_Ado(cm, FCLib.en.プランまたは実績.プラン)
                            cm.Update()
                        Next

                    End With
                Next
            Next
        Next
    End Sub
End Class
