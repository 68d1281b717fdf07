' Creates a batch of recipients for short-term medical-care stays under one surname. Each allowed
' combination of service name, care level, shortage variant, entry of w処遇改善_提供体制加算リスト and 未 flag
' becomes one new recipient, with an insurance card and a monthly plan header. Under each
' recipient, each allowed pairing of the ⅰ/ⅱ variant with a night-shift variant becomes one
' monthly schedule row, and its service code is looked up from a name assembled from those
' choices. The header key PK_利用者_年月_0 is reused as the foreign key of the rows, so the header is
' written first. When a d請求計算_進行状況 is passed, it shows progress and the name being created.
Option Strict Off
Option Explicit On

Imports FCLib
Imports System.Windows.Forms


Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Staff member whose SyokuinCode, 氏名 and SenmonCode are stamped onto each created recipient
    ''' and plan header; the method reads it without a null check, so it must be set beforehand.
    ''' </summary>
    Private mデータ_職員 As cデータ_ログイン
    ''' <summary>
    ''' Overwritten with each new recipient's PK_利用者, so after the method it holds the last one
    ''' created.
    ''' </summary>
    Private mFK_利用者_新規追加後 As String


    ''' <summary>
    ''' Walks service name, level and shortage variant in nested cFor loops and drops disallowed
    ''' pairs. For each kept pair it creates the recipient, insurance card and plan header, then the
    ''' single-day schedule rows. io利用者連続登録時の基数 is ByRef and grows per recipient, so consecutive
    ''' calls continue the sequence. i事業所情報List is indexed by service-name position, so it needs at
    ''' least as many entries as serviceName, in the same order. dlg may be Nothing.
    ''' </summary>
    Private Sub create23_26短期医療スケジュール(ByVal adoObj As cAdo, ByVal i作成年月 As Integer, ByVal i事業所情報List() As cデータ_登録_事業所, ByRef io利用者連続登録時の基数 As Integer, ByVal i居宅介護支援事業所キャッシュ As cCashJigyosyo, ByVal is予防 As Boolean,
                                                            ByVal i姓 As String, ByVal i姓_カナ As String,
                                                            ByVal dlg As d請求計算_進行状況)
        ' Added to the running 基数 once per recipient, just before the insurance card is created
        ' with it.
        Dim 基数の増分 As Integer = 13
        ' Positions here line up with serviceName3 and i事業所情報List; reordering one without the
        ' others mismatches the given-name short forms and the business assigned to each row.
        Dim serviceName() As String = New String() {
             "病院療養短期Ⅰ", "病院療養短期Ⅱ", "病院療養短期Ⅲ",
             "ユ病院療養短期",
             "病院経過短期Ⅰ", "病院経過短期Ⅱ",
             "ユ病院経過短期",
             "診療所短期Ⅰ", "診療所短期Ⅱ",
             "ユ診療所短期",
             "認知症型短期Ⅰ", "認知症型短期Ⅱ", "認知症型短期Ⅲ", "認知症型短期Ⅳ", "認知症型短期Ⅴ",
             "ユ認知症型短期Ⅰ", "ユ認知症型短期Ⅱ",
            "認知症経過型短期"
        }
        ' Two schedule variants per recipient; ⅱ moves the row's day forward by 14 and also
        ' becomes part of the service-code name.
        Dim serviceName2() As String = New String() {"ⅰ", "ⅱ"}
        ' Levels appended to 要介護 or 要支援 for the insurance card; support has only two.
        Dim 段数 As String() = New String() {"１", "２", "３", "４", "５"}
        If is予防 Then
            段数 = New String() {"１", "２"}
        End If
        ' Shortage variants; サービス数_名称 holds the short form for the given name at the same
        ' position, e.g. 欠３ at position 3 becomes a.
        Dim サービス数 = New String() {"", "定超", "欠１", "欠３", "欠４", "欠５"}
        ' Night-shift variants, combined only with hospital service names; each maps to a day
        ' offset further down.
        Dim 夜勤 = New String() {"", "夜勤減", "夜勤Ⅰ", "夜勤Ⅱ", "夜勤Ⅲ", "夜勤Ⅳ"}
        Dim 未実施 As String() = New String() {"", "未"}
        ' Short forms for the recipient's given name, parallel to serviceName.
        Dim serviceName3() As String = New String() {
            "療Ⅰ", "療Ⅱ", "療Ⅲ",
            "ユ療",
            "経Ⅰ", "経Ⅱ",
            "ユ経",
            "診Ⅰ", "診Ⅱ",
            "ユ診",
            "認Ⅰ", "認Ⅱ", "認Ⅲ", "認Ⅳ", "認Ⅴ",
            "ユⅠ", "ユⅡ",
            "認過"
        }
        Dim 処遇体制 As String() = New String() {"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""}
        Dim サービス数_名称() As String = New String() {"", "超", "欠", "a", "b", "c"}

        If (dlg IsNot Nothing) Then
            dlg.pbar進行状況.Value = 0
            ' Total is the product of five array lengths, e.g. 18 × 2 × 5 × 6 × 6 = 6480 for care
            ' or 2592 for support, while the bar advances only once per newly created recipient.
            dlg.Total利用者数 = serviceName.Length * serviceName2.Length * 段数.Length * サービス数.Length * 夜勤.Length
            dlg.pbar進行状況.Maximum = dlg.Total利用者数
        End If

        ' 23 for care or 26 for support is passed to Getサービス種類名称; the resulting text is later
        ' converted with fc.ToInt for the service-code lookup.
        Dim 開始週 As Integer = 23
        Dim タイトル要支援要介護 As String = "要介護"
        If is予防 Then
            開始週 = 26
            タイトル要支援要介護 = "要支援"
        End If
        Dim サービス種類名称 As String = c請求_基本.Getサービス種類名称(開始週, en.Getサービス種類名称_オプション.番号つき, False)

        Dim i利用者 As Integer = 0


        ' cFor exposes _pInt処理中Index, the position of the current item, which the body uses to
        ' index the parallel arrays instead of searching by value.
        Dim forServiceName As New cFor(Of String)(serviceName, cFor(Of String).en処理順.先頭から)
        For Each colServiceName As String In forServiceName
            Dim for段数 As New cFor(Of String)(段数, cFor(Of String).en処理順.先頭から)
            For Each colDanSu As String In for段数
                Dim forサービス数 As New cFor(Of String)(サービス数, cFor(Of String).en処理順.先頭から)
                For Each colService As String In forサービス数
                    '◆処遇改善
                    For Each iItem In w処遇改善_提供体制加算リスト
                        ' Any 欠 variant is dropped for 診療所 names, including ユ診療所短期; Continue For
                        ' here moves to the next iItem.
                        If InStr(colService, "欠") > 0 AndAlso InStr(colServiceName, "診療所") > 0 Then
                            Continue For
                        End If
                        ' For 欠１, hospital transitional names without Ⅰ are kept (病院経過短期Ⅱ,
                        ' ユ病院経過短期), hospital care names drop Ⅰ and Ⅱ, and dementia names keep ユ
                        ' types plus those with Ⅰ, Ⅳ or Ⅴ, so 認知症経過型短期 is skipped. Ⅲ is its own
                        ' character, so 病院療養短期Ⅲ survives.
                        If InStr(colService, "欠１") > 0 Then
                            If 0 < InStr(colServiceName, "病院") Then
                                If 0 < InStr(colServiceName, "経") Then
                                    If 0 < InStr(colServiceName, "Ⅰ") Then
                                        Continue For
                                    End If
                                Else
                                    If 0 < InStr(colServiceName, "Ⅰ") OrElse 0 < InStr(colServiceName, "Ⅱ") Then
                                        Continue For
                                    End If
                                End If
                            Else
                                If 0 < InStr(colServiceName, "ユ") Then
                                Else
                                    If 0 < InStr(colServiceName, "Ⅰ") OrElse 0 < InStr(colServiceName, "Ⅳ") OrElse 0 < InStr(colServiceName, "Ⅴ") Then
                                    Else
                                        Continue For
                                    End If
                                End If
                            End If
                        End If
                        If 0 < InStr(colService, "欠４") Then
                        End If
                        ' For 欠３ and 欠５, hospital names keep only 病院経過短期Ⅱ and 病院療養短期Ⅲ; other names
                        ' with ユ or 経 are kept, the rest only with Ⅰ, Ⅳ or Ⅴ. 定超 and 欠４ pass
                        ' unfiltered.
                        If 0 < InStr(colService, "欠３") OrElse 0 < InStr(colService, "欠５") Then
                            If 0 < InStr(colServiceName, "病院") Then
                                If 0 < InStr(colServiceName, "経") Then
                                    If 0 < InStr(colServiceName, "Ⅱ") Then
                                    Else
                                        Continue For
                                    End If
                                Else
                                    If 0 < InStr(colServiceName, "Ⅲ") Then
                                    Else
                                        Continue For
                                    End If
                                End If
                            Else
                                If 0 < InStr(colServiceName, "ユ") OrElse 0 < InStr(colServiceName, "経") Then
                                Else
                                    If 0 < InStr(colServiceName, "Ⅰ") OrElse 0 < InStr(colServiceName, "Ⅳ") OrElse 0 < InStr(colServiceName, "Ⅴ") Then
                                    Else
                                        Continue For
                                    End If
                                End If
                            End If
                        End If


                        Dim for未実施 As New cFor(Of String)(未実施, cFor(Of String).en処理順.先頭から)
                        For Each colService3 As String In for未実施
                            ' Continue For here skips only the 未 variant and stays inside the 未実施
                            ' loop.
                            If "" <> colService3 Then
                                If 0 < InStr(colServiceName, "ユ") Then
                                Else
                                    Continue For
                                End If
                            End If

                            Dim 必要サービス As String = ""
                            ' The reading is the zero-padded service position followed by the
                            ' shortage, 未 and level positions, each after a fixed marker, e.g.
                            ' positions 2, 3, 0, 0 give 02ｹﾞﾝ3ﾕ0ｶ0.
                            Dim サービス提供者 As String = ""

                            サービス提供者 &= Format(forServiceName._pInt処理中Index, "00")
                            サービス提供者 &= "ｹﾞﾝ" & forサービス数._pInt処理中Index
                            サービス提供者 &= "ﾕ" & for未実施._pInt処理中Index
                            サービス提供者 &= "ｶ" & for段数._pInt処理中Index

                            必要サービス &= serviceName3(forServiceName._pInt処理中Index)
                            必要サービス &= 段数(for段数._pInt処理中Index)
                            ' Example: 病院療養短期Ⅲ, level １, 欠３ and no 未 give 療Ⅲ１a, followed by 処 and
                            ' 提 with the first character of iItem(0) and iItem(1).
                            If "" <> colService Then 必要サービス &= サービス数_名称(forサービス数._pInt処理中Index)
                            If "" <> colService3 Then 必要サービス &= 未実施(for未実施._pInt処理中Index)
                            必要サービス &= "処" & Mid(iItem(0), 1, 1)
                            必要サービス &= "提" & Mid(iItem(1), 1, 1)

                            Dim p As cデータ_利用者_基本 = Nothing
                            ' When a recipient with this name already exists, the assertion fires
                            ' and this combination is skipped, because the steps below read p.PK_利用者.
                            If (find利用者By氏名(i姓, 必要サービス) Is Nothing) Then
                                p = New cデータ_利用者_基本
                                With p
                                    .姓 = i姓
                                    .名 = 必要サービス
                                    .姓_ﾌﾘｶﾞﾅ = i姓_カナ
                                    .名_ﾌﾘｶﾞﾅ = サービス提供者
                                    ' Sex and birth date are fixed for every recipient; only the
                                    ' name fields vary.
                                    .性別 = "女性"
                                    .生年月日 = FCLib.DateJp.CDate("昭和5年6月1日")
                                    .担当者コード_利用者 = mデータ_職員.SyokuinCode
                                    ' Service start is derived from the first day of i作成年月 with an
                                    ' offset of -1 through 翌月または前月.
                                    .サービス開始日 = fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), -1)
                                End With
                                ' Every later step keys on p.PK_利用者 once s_create利用者基本情報 has saved
                                ' p.
                                s_create利用者基本情報(adoObj, p)
                                ' Raised before the card call, so the first card of a run uses the
                                ' passed-in value plus 13.
                                io利用者連続登録時の基数 += 基数の増分
                                ' Level text is 要介護 or 要支援 plus the current level, e.g. 要介護３.
                                s_create被保険者証情報(adoObj, p.PK_利用者, False, タイトル要支援要介護 & colDanSu, i居宅介護支援事業所キャッシュ, False, False, io利用者連続登録時の基数, False, False)

                                mFK_利用者_新規追加後 = p.PK_利用者


                                If (dlg IsNot Nothing) Then
                                    With dlg
                                        ' Value is raised only while below Maximum, because
                                        ' ProgressBar throws when Value is set outside its range.
                                        If dlg.pbar進行状況.Value + 1 > dlg.pbar進行状況.Maximum Then
                                        Else
                                            dlg.pbar進行状況.Value += 1
                                        End If
                                        dlg.Refresh()
                                        dlg.lblMsg.Text = サービス種類名称 & "　" & p.姓 & " " & p.名 & " を作成中..."
                                        dlg.lblMsg.Refresh()
                                        _DoEvents()
                                    End With
                                End If
                            Else
                                _Assert(False, "同一利用者が存在 - " & i姓 & " " & 必要サービス)
                                Continue For
                            End If
                            ' Plan header for the month; its key is rebuilt as FK_XXメイン below, and
                            ' both strings must stay identical for the rows to link to it.
                            Dim a請求_月単位情報 As New c請求_月単位情報(p.PK_利用者, i作成年月)
                            With a請求_月単位情報
                                .PK_XXメイン = p.PK_利用者 & "_" & i作成年月 & "_0"
                                .XX_状態 = "暫定"
                                .ケアプラン_担当者コード = mデータ_職員.SyokuinCode
                                .ケアプラン_担当者名 = mデータ_職員.氏名
                                .ケアプラン_専門員番号 = mデータ_職員.SenmonCode
                                For Each dr As cAdo In New SelectAppend("T_予定管理_月単位情報", adoObj)
                                    dr.Append()
                                    .SaveData_Ado(adoObj, en.プランまたは実績.プラン)
                                Next dr
                            End With


                            Dim forServiceName2 As New cFor(Of String)(serviceName2, cFor(Of String).en処理順.先頭から)
                            For Each colServiceName2 As String In forServiceName2
                                Dim for夜勤 As New cFor(Of String)(夜勤, cFor(Of String).en処理順.先頭から)
                                For Each colJyoifentyou As String In for夜勤
                                    ' Non-empty night-shift variants are used only with hospital
                                    ' names; the empty variant is kept for every name.
                                    If "" <> colJyoifentyou Then
                                        If 0 < InStr(colServiceName, "病院") Then
                                        Else
                                            Continue For
                                        End If

                                        ' For support, or when a shortage variant is set, 夜勤 is
                                        ' shortened to 夜 (夜勤Ⅱ becomes 夜Ⅱ); the day offsets still
                                        ' match because they test only 減 and the numeral.
                                        If is予防 OrElse "" <> colService Then colJyoifentyou = Replace(colJyoifentyou, "夜勤", "夜")
                                    End If
                                    Dim dat As New c月間DB_データ
                                    With dat
                                        .更新キー = System.Guid.NewGuid().ToString()
                                        .FK_XXメイン = p.PK_利用者 & "_" & i作成年月 & "_0"
                                        .PK_XX居宅月間 = .FK_XXメイン & "_" & Format(i利用者, "0000")
                                        .FK_利用者 = p.PK_利用者
                                        ' Each row gets the business at the same position as its
                                        ' service name.
                                        .FK_サービス事業所 = i事業所情報List(forServiceName._pInt処理中Index).PK_サービス事業者

                                        ' Both additions come straight from the current iItem,
                                        ' whose first characters are already in the given name.
                                        .対象_XX_介護職員処遇改善加算 = iItem(0)
                                        .対象_XX_サービス提供体制強化加算 = iItem(1)

                                        .対象_サービス種類 = サービス種類名称

                                        Dim j開始日時 As Integer = 1
                                        Dim j終了日時 As Integer = 1

                                        '利用日数
                                        If "ⅱ" = serviceName2(forServiceName2._pInt処理中Index) Then
                                            j開始日時 += 14 : j終了日時 += 14
                                        End If

                                        If 0 < InStr(colJyoifentyou, "減") Then
                                            j開始日時 += 2 : j終了日時 += 2
                                        ElseIf 0 < InStr(colJyoifentyou, "Ⅰ") Then
                                            j開始日時 += 4 : j終了日時 += 4
                                        ElseIf 0 < InStr(colJyoifentyou, "Ⅱ") Then
                                            j開始日時 += 6 : j終了日時 += 6
                                        ElseIf 0 < InStr(colJyoifentyou, "Ⅲ") Then
                                            j開始日時 += 8 : j終了日時 += 8
                                        ElseIf 0 < InStr(colJyoifentyou, "Ⅳ") Then
                                            j開始日時 += 10 : j終了日時 += 10
                                        End If

                                        ' ユ types other than ユ認知症型, and 認知症経過型, take the
                                        ' upper-case numerals Ⅰ/Ⅱ in the code name. Reassigning
                                        ' the loop variable leaves serviceName2 unchanged, so the
                                        ' day check above still sees ⅱ.
                                        If (0 < InStr(colServiceName, "ユ") OrElse 0 < InStr(colServiceName, "認知症経過型")) Then
                                            If (0 < InStr(colServiceName, "ユ認知症型")) Then
                                            Else
                                                colServiceName2 = Replace(colServiceName2, "ⅰ", "Ⅰ")
                                                colServiceName2 = Replace(colServiceName2, "ⅱ", "Ⅱ")
                                            End If
                                        End If

                                        ' The name is service, variant and level, then prefixed
                                        ' with 予 for support or with ユ widened to ユ型 for care, and
                                        ' shortened when a shortage is set. Suffixes follow in a
                                        ' fixed order: 夜勤減, shortage, 未, then other night levels.
                                        ' Example: 病院療養短期Ⅲ, ⅰ, １, 欠３, 夜勤Ⅱ for care gives
                                        ' 病院療短Ⅲⅰ１・欠３・夜Ⅱ.
                                        .対象_サービスコード名称 = colServiceName & colServiceName2 & colDanSu
                                        If (is予防) Then
                                            .対象_サービスコード名称 = "予" & .対象_サービスコード名称
                                        Else
                                            .対象_サービスコード名称 = Replace(.対象_サービスコード名称, "ユ", "ユ型")
                                        End If

                                        If "" <> colService Then
                                            .対象_サービスコード名称 = Replace(.対象_サービスコード名称, "療養短期", "療短")
                                            .対象_サービスコード名称 = Replace(.対象_サービスコード名称, "経過短期", "経短")
                                        End If

                                        If "" <> colJyoifentyou Then
                                            If 0 < InStr(colJyoifentyou, "減") Then
                                                .対象_サービスコード名称 &= "・" & colJyoifentyou
                                            End If
                                        End If
                                        If "" <> colService Then
                                            .対象_サービスコード名称 &= "・" & colService
                                        End If
                                        If "" <> colService3 Then
                                            .対象_サービスコード名称 &= "・" & colService3
                                        End If

                                        If "" <> colJyoifentyou Then
                                            If 0 < InStr(colJyoifentyou, "減") Then
                                            Else
                                                .対象_サービスコード名称 &= "・" & colJyoifentyou
                                            End If
                                        End If
                                        .サービス開始日時 = fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, j開始日時)
                                        ' End falls on the same day as start, at 23:59:59.
                                        .サービス終了日時 = set指定日を23時59分59秒付きにする(fc.d日付関係.西暦YM_Int2Date日指定(i作成年月, j終了日時))
                                        ' The lookup uses the assembled name, the first day of the
                                        ' month and the numeric service kind; an empty result only
                                        ' raises an assertion, and the row is still saved.
                                        .対象_サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(fc.d日付関係.西暦YM_Int2Date月初(i作成年月), fc.ToInt(.対象_サービス種類, False), .対象_サービスコード名称)
                                        If "" = .対象_サービスコード Then
                                            _Assert(False, .対象_サービス種類 & "　サービスコード取得不可 - " & .対象_サービスコード名称)
                                        End If

                                        ' Every short-stay add-on is set to cVal._1なし, leaving the
                                        ' two additions from iItem as the ones that vary between
                                        ' rows.
                                        .対象_短期_送迎 = cVal._1なし
                                        .対象_短期_緊急短期入所受入加算 = cVal._1なし
                                        .対象_短期_認知症行動心理症状緊急対応 = cVal._1なし
                                        .対象_短期_夜勤職員配置 = cVal._1なし
                                        .対象_短期_療養食 = cVal._1なし

                                        ' For each record SelectAppend yields, the row is
                                        ' appended, filled from dat and committed with Update.
                                        For Each dr As cAdo In New SelectAppend("T_予定管理_居宅月間", adoObj)
                                            dr.Append()
                                            .SaveData_Ado(dr, en.プランまたは実績.プラン)
                                            dr.Update()
                                        Next dr
                                    End With
                                Next
                            Next
                        Next
                    Next
                Next
            Next
        Next
    End Sub


End Class
