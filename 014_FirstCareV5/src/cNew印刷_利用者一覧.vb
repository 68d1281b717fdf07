''' <summary>
''' Builds and prints the user list report. s_一覧印刷 shows the filter dialog and rebuilds the month's
''' room schedule, then f_Make利用者データ_リスト filters the cached users and sorts them into list利用者一覧データ.
''' The print sheet then calls the header, detail, post-detail and footer handlers. Those handlers
''' read that list by row index and read the filter settings shared on dNew利用者一覧印刷. The schedule and
''' list fields are replaced on every print run.
''' </summary>
Public Class cNew印刷_利用者一覧
    Inherits cデータ_基本

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' One printable row: the cached user and the insurance card chosen for the target month. It
    ''' also holds the months until that card ends (-1 unless 0 to 2) and the matched reduction
    ''' certificate, which may be Nothing.
    ''' </summary>
    Private Class Cls利用者一覧データ
        Public clCashRiyosyaデータ As cCashRiyosya
        Public cl被保険者証 As cCashHokensyo
        Public int期限切れ月数 As Integer
        Public cl負担額減額認定証 As cデータ_利用者_負担

        ''' <summary>
        ''' Sort order read by Cls利用者一覧_ソート. Because it is shared, it must be set from the filter
        ''' settings before Sort is called.
        ''' </summary>
        Private Shared enソート順 As dNew利用者一覧印刷.enum印刷順序

        Public Function ToString() As String
            Return clCashRiyosyaデータ.ToString
        End Function
#Region "静的メンバ参照系"
        ''' <summary>
        ''' Walks every cached user and applies each filter in turn with Continue For. It builds one
        ''' row for each user that passes, then sorts the rows.
        ''' </summary>
        Public Shared Function f_Make利用者データ_リスト(iCls一覧_絞り込み条件 As dNew利用者一覧印刷.Cls一覧_絞り込み条件やソート順, iCls部屋情報 As cデータ_利用者_スケジュール情報) As List(Of Cls利用者一覧データ)
            Dim list一覧 As New List(Of Cls利用者一覧データ)
            ' Holds certificates whose 制度 starts with 4 and whose validity period overlaps the
            ' target month: the period covers the first day, covers the last day, or starts inside
            ' the month.
            Dim list認定証 As New List(Of cデータ_利用者_負担)


            ' 今 余計なデータまで読み込んでいる・・・(that is bad. but can't avoid.)
            For Each ado As FCLib.cAdo In New FCLib.SelectAll("T_利用者情報_負担額",
                                                     String.Format("SubString([制度], 1, 1) = '4' And (('{0}' Between [有効期間_開始] And [有効期間_終了]) Or ('{1}' Between [有効期間_開始] And [有効期間_終了]) Or ([有効期間_開始] Between '{0}' And '{1}'))",
                                                                   FCLib.fc.d日付関係.西暦YMD(iCls一覧_絞り込み条件.date対象年月_初日),
                                                                   FCLib.fc.d日付関係.西暦YMD(FCLib.fc.d日付関係.月末(iCls一覧_絞り込み条件.date対象年月_初日))),
                                                     "", FCLib.fc.AdoObj_Seq)

                Dim c認定Temp As New cデータ_利用者_負担
                Call c認定Temp.LoadData_Ado(ado)

                list認定証.Add(c認定Temp)
            Next

            For Each c利用者 In mCashManager.mRiyosya
                If c利用者 Is Nothing Then
                    Continue For
                End If
                ' マスタ存在チェック 
                If c利用者.IsYuko = False AndAlso iCls一覧_絞り込み条件.is無効も含む = False Then
                    Continue For
                End If
                ' 誕生月絞込み
                If iCls一覧_絞り込み条件.is誕生月の利用者のみ = True Then
                    ' Only month numbers are compared, so any birth year passes when the birth
                    ' month equals the target month.
                    Dim km As Integer = FCLib.fc.d日付関係.西暦M_Int(iCls一覧_絞り込み条件.date対象年月_初日)
                    Dim rm As Integer = FCLib.fc.d日付関係.西暦M_Int(c利用者.birth)
                    If km <> rm Then
                        Continue For
                    End If

                    ' 応能負担額 絞込み
                End If

                ' これがないなら存在しない
                Dim c負担額 As cデータ_利用者_負担 = Nothing
                ' Takes the first certificate for this user in load order. A user with none keeps
                ' Nothing, which f_get第n段階 treats as stage 4.
                For Each c認定証 As cデータ_利用者_負担 In list認定証
                    If c利用者.PK_Key = c認定証.FK_利用者 Then
                        c負担額 = c認定証
                        Exit For
                    End If
                Next

                ' A filter of 1 to 3 keeps only that exact stage. A filter of 4 drops stage-4
                ' users, keeping stages 1 to 3. Zero or any value above 4 applies no stage filter.
                If 0 < iCls一覧_絞り込み条件.int認定証_第n段階 Then
                    Dim km As Integer = f_get第n段階(c負担額)
                    If 4 > iCls一覧_絞り込み条件.int認定証_第n段階 Then
                        If km <> iCls一覧_絞り込み条件.int認定証_第n段階 Then
                            Continue For
                        End If
                    ElseIf 4 = iCls一覧_絞り込み条件.int認定証_第n段階 Then
                        If 4 = km Then
                            Continue For
                        End If
                    End If
                End If
                ' --------------------------------------------------
                ' 対象月入所中で絞込み
                ' --------------------------------------------------
                Dim cDenso入所 As cデータ_予約情報 = Nothing
                ' Checks each day from day 1 to the month-end day and stops at the first day the
                ' schedule has room data for the user, so a 31-day month takes at most 31 lookups.
                For j = 1 To FCLib.fc.d日付関係.日付D_Int(FCLib.fc.d日付関係.月末(iCls一覧_絞り込み条件.date対象年月_初日))
                    cDenso入所 = iCls部屋情報.Find利用者_部屋情報データ(c利用者.PK_Key, FCLib.fc.d日付関係.西暦YMD_Date日指定(iCls一覧_絞り込み条件.date対象年月_初日, j))
                    If cDenso入所 IsNot Nothing Then Exit For
                Next

                ' Users with no room in the month are dropped only when the in-residence filter is
                ' on. Otherwise they stay, and the floor filter below is skipped for them.
                If cDenso入所 Is Nothing AndAlso iCls一覧_絞り込み条件.is対象月入所中 = True Then
                    Continue For
                End If

                ' フロア情報 絞込み
                If Nothing IsNot cDenso入所 AndAlso "" <> iCls一覧_絞り込み条件.strフロア情報 Then
                    Dim oRoom = mCashManager.Get部屋情報(cDenso入所.FK_部屋コード)
                    ' The setting is split on a tab, and fl(0) is compared with 棟名 and fl(1) with
                    ' フロア情報. ReDim Preserve forces two elements so fl(1) exists even with no tab.
                    ' The added element is Nothing, which VB string comparison treats as empty.
                    Dim fl As String() = Split(iCls一覧_絞り込み条件.strフロア情報, vbTab)
                    ReDim Preserve fl(1)
                    ' 対象でない場合は スキップ (２階、３階 混合利用の考慮)

                    If oRoom.棟名 <> fl(0) OrElse oRoom.フロア情報 <> fl(1) Then  ' 1Fなど
                        Continue For
                    End If
                End If

                ' 担当者 絞込み
                If "" <> iCls一覧_絞り込み条件.担当者コード AndAlso c利用者.TantosyaId <> iCls一覧_絞り込み条件.担当者コード Then
                    Continue For
                End If

                ' If the target month's card has an empty HihoNo, the card valid on the far-future
                ' date below is used instead.
                Dim c対象月の保険証 As cCashHokensyo = c利用者.GetHokensyoInf(iCls一覧_絞り込み条件.date対象年月_初日, False, "")
                If "" = c対象月の保険証.HihoNo Then
                    c対象月の保険証 = c利用者.GetHokensyoInf(New Date(2099, 12, 31), False, "")
                End If

                ' 要介護度 絞込み
                If "" <> iCls一覧_絞り込み条件.要介護度 AndAlso c対象月の保険証.Yokaigodo <> iCls一覧_絞り込み条件.要介護度 Then
                    Continue For
                End If

                Dim cl一覧データ As New Cls利用者一覧データ

                cl一覧データ.clCashRiyosyaデータ = c利用者
                cl一覧データ.cl被保険者証 = c対象月の保険証
                cl一覧データ.int期限切れ月数 = -1
                ' DateDiff counts month boundaries from the print date to the card end date, and
                ' only 0, 1 or 2 is stored. For example, a print date in month M and an end date
                ' in M+2 give 2. An end date already past gives a negative count and leaves -1.
                If False = FCLib.mAdo.isNullDate(c対象月の保険証.syuryoBi(False)) Then
                    If 0 <= DateDiff(DateInterval.Month, iCls一覧_絞り込み条件.date印刷日付, c対象月の保険証.syuryoBi(False)) _
                        AndAlso DateDiff(DateInterval.Month, iCls一覧_絞り込み条件.date印刷日付, c対象月の保険証.syuryoBi(False)) < 3 Then
                        cl一覧データ.int期限切れ月数 = DateDiff(DateInterval.Month, iCls一覧_絞り込み条件.date印刷日付, c対象月の保険証.syuryoBi(False))
                    End If
                End If
                cl一覧データ.cl負担額減額認定証 = c負担額
                Call list一覧.Add(cl一覧データ)
            Next

            '-----------------------------------------------------------------------------------------------------------------------------
            ' ソート
            '-----------------------------------------------------------------------------------------------------------------------------
            enソート順 = iCls一覧_絞り込み条件.enソート_印刷順

            ' The comparer reads enソート順, set just above, rather than taking the order as an
            ' argument.
            list一覧.Sort(New Cls利用者一覧_ソート)
            Return list一覧
        End Function
        Private Class Cls利用者一覧_ソート
            Implements IComparer(Of Cls利用者一覧データ)

            ''' <summary>
            ''' Nothing sorts before any row. The default key is the half-width kana name plus
            ''' PK_Key, so users with the same reading stay in key order. The other two orders use
            ''' 保険者番号, 被保険者番号 and PK_Key, or TantosyaId, an underscore and 要介護度.
            ''' </summary>
            Public Function Compare(x As Cls利用者一覧データ, y As Cls利用者一覧データ) As Integer Implements IComparer(Of Cls利用者一覧データ).Compare
                If x Is Nothing AndAlso y Is Nothing Then
                    Return 0
                ElseIf x IsNot Nothing AndAlso y Is Nothing Then
                    Return 1
                ElseIf x Is Nothing AndAlso y IsNot Nothing Then
                    Return -1
                End If

                Dim strX As String = StrConv(x.clCashRiyosyaデータ.simeiKana, VbStrConv.Narrow) & x.clCashRiyosyaデータ.PK_Key
                Dim strY As String = StrConv(y.clCashRiyosyaデータ.simeiKana, VbStrConv.Narrow) & y.clCashRiyosyaデータ.PK_Key
                If enソート順 = dNew利用者一覧印刷.enum印刷順序.保険者番号_被保険者番号順 Then
                    strX = x.cl被保険者証.HokensyaNo & x.cl被保険者証.HihoNo & x.clCashRiyosyaデータ.PK_Key
                    strY = y.cl被保険者証.HokensyaNo & y.cl被保険者証.HihoNo & y.clCashRiyosyaデータ.PK_Key
                ElseIf enソート順 = dNew利用者一覧印刷.enum印刷順序.担当者_要介護度順 Then
                    strX = x.clCashRiyosyaデータ.TantosyaId & "_" & x.cl被保険者証.Yokaigodo
                    strY = y.clCashRiyosyaデータ.TantosyaId & "_" & y.cl被保険者証.Yokaigodo
                End If

                If StrComp(strX, strY) < 0 Then
                    Return -1
                ElseIf StrComp(strX, strY) > 0 Then
                    Return 1
                Else
                    Return 0
                End If
            End Function
        End Class
#End Region

    End Class

    ''' <summary>
    ''' Nothing is built or printed unless the dialog returns OK.
    ''' </summary>
    Sub s_一覧印刷()
        Using frm = New dNew利用者一覧印刷()
        With frm
            ' The settings live in a shared field on the dialog class and survive between runs. On
            ' the first run only, the target month is set to the first day of the current month.
            ' For any login other than admin (case-insensitive), the staff filter is set to the
            ' login user.
            If dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順 Is Nothing Then
                dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順 = New dNew利用者一覧印刷.Cls一覧_絞り込み条件やソート順
                With dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順
                    .date対象年月_初日 = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False))

                    If LCase("admin") <> LCase(FCLib.PropRes.LoginUserId) Then
                        .担当者コード = FCLib.PropRes.LoginUserId
                    End If
                End With
            End If
            ' The print date is reset to today on every run, unlike the other settings.
            dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順.date印刷日付 = FCLib.fc.d日付関係.当日(False)

            If .ShowDialog(Run.クライアントForm) <> System.Windows.Forms.DialogResult.OK Then
                Return
            End If

        End With
        End Using

        Using New cWaitカーソル(Run.クライアントForm, True)
            '------------------------------------
            ' ①データを準備する
            '------------------------------------

            m利用者スケジュール情報 = Nothing
            ' Clearing the field first makes sInit rebuild the schedule for the chosen month,
            ' because sInit returns early when it is already set.
            sInit利用者スケジュール情報()
            list利用者一覧データ = Cls利用者一覧データ.f_Make利用者データ_リスト(dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順, m利用者スケジュール情報)

            report利用者一覧 = New rep印刷_利用者一覧

            With report利用者一覧

                ' ｲﾍﾞﾝﾄを設定する(任意の個所で使用する)
                '   書き込み単位ごとに呼ばれる
                AddHandler .My印刷用紙1._My印刷_ヘッダ_データ取得, AddressOf ev印刷_利用者一覧_ヘッダ処理
                AddHandler .My印刷用紙1._My印刷_明細行_データ取得, AddressOf ev印刷_利用者一覧_明細行処理
                AddHandler .My印刷用紙1._My印刷_明細行_後処理, AddressOf ev印刷_利用者一覧_明細行_後処理
                AddHandler .My印刷用紙1._My印刷_フッタ_データ取得, AddressOf ev印刷_利用者一覧_フッタ処理

                ' Prints the copy count from the settings, and the handlers wired above fill each
                ' header, detail row and footer as the sheet asks for them.
                Call .My印刷用紙1._My印刷_実行(m印刷処理.PrintDataListOfList, dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順.int部数, False)
                .Close()
            End With

        End Using
    End Sub

    ''' <summary>
    ''' Header values in order: the title with the sort order's name (underscores shown as ・), the
    ''' page number, and the print date in Japanese era form.
    ''' </summary>
    Private Sub ev印刷_利用者一覧_ヘッダ処理(sender As Object, ep As EventArgs)
        Dim ei As My印刷用紙.印刷EventArgs = CType(ep, My印刷用紙.印刷EventArgs)

        With ei
            .list印刷データ_値 = New List(Of String)(
                {"　利 用 者 一 覧 (" & Replace(dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順.enソート_印刷順.ToString, "_", "・") & ")",
                 "- " & ei.intページ番号 & " -",
                 "印刷日　" & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順.date印刷日付, "")
                }
            )
        End With

    End Sub

    ''' <summary>
    ''' 特定負担限度額_食費 of 300 or less gives 1, exactly 390 gives 2 and exactly 650 gives 3. Any other
    ''' amount, or no certificate, gives 4, so 500 returns 4.
    ''' </summary>
    Private Shared Function f_get第n段階(i減額認定証 As cデータ_利用者_負担) As Integer
        If i減額認定証 IsNot Nothing Then
            If 300 >= i減額認定証.特定負担限度額_食費 Then
                Return 1
            ElseIf 390 = i減額認定証.特定負担限度額_食費 Then
                Return 2
            ElseIf 650 = i減額認定証.特定負担限度額_食費 Then
                Return 3
            End If
        End If

        Return 4
    End Function
    ''' <summary>
    ''' Returns without setting values once the row index passes the last list entry.
    ''' </summary>
    Private Sub ev印刷_利用者一覧_明細行処理(sender As Object, ep As EventArgs)
        Dim ei As My印刷用紙.印刷EventArgs = CType(ep, My印刷用紙.印刷EventArgs)

        If list利用者一覧データ.Count <= ei.int明細_行相対番号 Then
            Return ' 終了
        End If

        With ei
            Dim clCash利用者スケジュール As Cls利用者一覧データ = list利用者一覧データ(.int明細_行相対番号)
            Dim c職員情報 As cデータ_ログイン
            Dim c対象月 As Date = dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順.date印刷日付

            If FCLib.mAdo.isNullDate(c対象月) Then
                c対象月 = FCLib.fc.d日付関係.当日(False)
            End If
            Dim int年齢 As Integer = FCLib.fc.d日付関係.年齢(clCash利用者スケジュール.clCashRiyosyaデータ.birth, c対象月)

            Dim str長寿お祝い As String = ""

            ' This is the year difference plus one, ignoring month and day. Born in year Y and
            ' printed in year Y+69 gives 70 and the 古希 label; only the listed ages get a label.
            Dim km As Integer = 1 + FCLib.fc.d日付関係.西暦Y_Int(c対象月) - FCLib.fc.d日付関係.西暦Y_Int(clCash利用者スケジュール.clCashRiyosyaデータ.birth)
            If 66 = km Then
                str長寿お祝い = "緑寿" & "(" & km & "歳)"
            ElseIf 70 = km Then
                str長寿お祝い = "古希" & "(" & km & "歳)"
            ElseIf 77 = km Then
                str長寿お祝い = "喜寿" & "(" & km & "歳)"
            ElseIf 80 = km Then
                str長寿お祝い = "傘寿" & "(" & km & "歳)"
            ElseIf 81 = km Then
                str長寿お祝い = "半寿" & "(" & km & "歳)"
            ElseIf 88 = km Then
                str長寿お祝い = "米寿" & "(" & km & "歳)"
            ElseIf 90 = km Then
                str長寿お祝い = "卒寿" & "(" & km & "歳)"
            ElseIf 99 = km Then
                str長寿お祝い = "白寿" & "(" & km & "歳)"
            ElseIf 108 = km Then
                str長寿お祝い = "茶寿" & "(" & km & "歳)"
            ElseIf 111 = km Then
                str長寿お祝い = "皇寿" & "(" & km & "歳)"
            End If

            c職員情報 = mCashManager.Get職員情報(clCash利用者スケジュール.clCashRiyosyaデータ.TantosyaId)

            ' Index 0 is unused and stage 4 maps to the last empty entry, so only stages 1 to 3
            ' print text.
            Dim str段階 As String = {"", "第一段階", "第二段階", "第三段階", ""}(f_get第n段階(clCash利用者スケジュール.cl負担額減額認定証))

            ' Sixteen columns in sheet order. The name and kana are cut to 15 half-width
            ' characters and the staff name to 11. The card end date is followed by the months
            ' left only when that count is 0 or more.
            .list印刷データ_値 = New List(Of String)(
                    {
                    (ei.int明細_行相対番号 + 1).ToString,
                     clCash利用者スケジュール.cl被保険者証.HokensyaNo,
                     clCash利用者スケジュール.cl被保険者証.HihoNo,
                     FCLib.fc.s文字関係.Mid_半角文字数指定(clCash利用者スケジュール.clCashRiyosyaデータ.simei, 15, False),
                     FCLib.fc.s文字関係.Mid_半角文字数指定(clCash利用者スケジュール.clCashRiyosyaデータ.simeiKana, 15, False),
                     Mid(clCash利用者スケジュール.clCashRiyosyaデータ.seibetu, 1, 1),
                     IIf(clCash利用者スケジュール.clCashRiyosyaデータ.Is中山間地域に居住, "山", ""),
                     clCash利用者スケジュール.cl被保険者証.認知症,
                     IIf(clCash利用者スケジュール.clCashRiyosyaデータ.Is独居高齢者, "独", ""),
                     FCLib.fc.d日付関係.和暦YMD(clCash利用者スケジュール.clCashRiyosyaデータ.birth, False),
                     int年齢,
                     str長寿お祝い,
                     clCash利用者スケジュール.cl被保険者証.Yokaigodo,
                     FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(clCash利用者スケジュール.cl被保険者証.syuryoBi(False), "") & " " & IIf(0 <= clCash利用者スケジュール.int期限切れ月数, clCash利用者スケジュール.int期限切れ月数, ""),
                     FCLib.fc.s文字関係.Mid_半角文字数指定(c職員情報.氏名, 11, False),
                     str段階
                     }
                    )
        End With

    End Sub
    ''' <summary>
    ''' Scans cells from the end and moves only the last cell tagged d99 (case-insensitive) to the
    ''' top of the next detail row.
    ''' </summary>
    Private Sub ev印刷_利用者一覧_明細行_後処理(sender As Object, ep As EventArgs)
        Dim ei As My印刷用紙.印刷EventArgs = CType(ep, My印刷用紙.印刷EventArgs)
        ' d99の下にセルげ追加されている場合は、d99の上に付けられるよう修正する。
        If 0 < ei.list印刷Cell.Count Then
            For j = ei.list印刷Cell.Count - 1 To 0 Step -1
                If LCase("d99") = LCase(ei.list印刷Cell(j).Tag) Then
                    ei.list印刷Cell(j).top = ei.int明細行の次行_Top座標

                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The total count prints only once the row index has reached the list count; before that the
    ''' footer is blank.
    ''' </summary>
    Private Sub ev印刷_利用者一覧_フッタ処理(sender As Object, ep As EventArgs)
        Dim ei As My印刷用紙.印刷EventArgs = CType(ep, My印刷用紙.印刷EventArgs)

        With ei
            .list印刷データ_値 = New List(Of String)(
                {
                 IIf(list利用者一覧データ.Count <= ei.int明細_行相対番号, list利用者一覧データ.Count & " 名", "")
                }
            )
        End With

    End Sub
#Region "メンバー変数"
    Private report利用者一覧 As rep印刷_利用者一覧

#End Region


    ''' <summary>
    ''' Builds schedule data from the first to the last day of the target month, only when none
    ''' exists yet.
    ''' </summary>
    Private Sub sInit利用者スケジュール情報()
        If m利用者スケジュール情報 IsNot Nothing Then Return
        Dim d初日 As Date = dNew利用者一覧印刷._cl一覧_絞り込み条件やソート順.date対象年月_初日
        m利用者スケジュール情報 = New cデータ_利用者_スケジュール情報(d初日, FCLib.fc.d日付関係.月末(d初日), "", False)
    End Sub

    ''' <summary>
    ''' Both fields are filled by s_一覧印刷 and read by the print handlers, whose detail row index is
    ''' the list index.
    ''' </summary>
    Private m利用者スケジュール情報 As cデータ_利用者_スケジュール情報
    Private list利用者一覧データ As List(Of Cls利用者一覧データ)


End Class
