' Handles the account-transfer (direct debit) cycle for receivable/payment records. It writes the
' request text file through a collection-agency object and checks it after writing. It reads the
' agency's result text back to clear matching receivables. It saves the changed records under a
' database lock. Helpers normalise strings to the bank-format character set and check the
' company's debit settings. The clearing function passes its list to the update callback through
' the shared field m更新用_売掛入金データ_リスト, which is only valid while the locked update runs. User and
' company data come from mCashManager.
Imports FcLicense
Imports FCLib
Imports System.IO

Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

#Region "口座振替Text出力"


#Region "口座振替引落し消込み処理"

    ''' <summary>
    ''' 利用者ごとの消込み用テキストによる消込み
    ''' </summary>
    ''' <param name="iテキストデータ_リスト"></param>
    ''' <param name="i集金代行業者データ"></param>
    ''' <param name="io売掛入金データリスト"></param>
    ''' <returns></returns>
    Private Shared Function set利用者ごとの消込み用テキストによる消込み(iテキストデータ_リスト As List(Of String), i集金代行業者データ As c集金代行業者_0基本, io売掛入金データリスト As List(Of cV4_データ_売掛入金)) As Boolean
        ' Holds the auto-debit records whose request file has already been output. Each one
        ' matched below is removed, and whatever is left at the end is marked as impossible to
        ' clear.
        Dim i口座自動引落し用データリスト = New List(Of cV4_データ_売掛入金)

        For Each io口座引落し用データ In io売掛入金データリスト
            'Get口座引落しが必要な利用者_FromDB()リストには、全てのパターンの利用者が含まれている
            If io口座引落し用データ._p支払い方法 = en支払い方法.口座自動引落 AndAlso
                    io口座引落し用データ._p状態 = en状態.振替依頼情報出力済み Then

                i口座自動引落し用データリスト.Add(io口座引落し用データ)
            End If
        Next

        For Each iデータレコード In iテキストデータ_リスト

            ' Only records starting with "2" are data records. Header, trailer and end lines are
            ' skipped here.
            If (Mid(iデータレコード, 1, 1) <> "2") Then Continue For 'データレコード以外は、実行しない

            Dim i集金代行業者 = i集金代行業者データ

            ' The amount, customer number, result code and bank fields are read from the agency
            ' object after this per-record check. So the call must run first for each record, and
            ' a failed check leaves the record unmatched.
            Dim iIsデータ検査OK As Boolean = i集金代行業者.f_Invoke消込み用Text_項目チェック_2データ部(iデータレコード)
            Dim i消込み完了 As Boolean = False

            If iIsデータ検査OK Then
                Dim i引落し金額 = ToInt(i集金代行業者.mF24D_引落金額, False)
                ' The customer number is compared directly with FK_利用者 to find the receivable
                ' record.
                Dim i顧客番号 = i集金代行業者._p消込み用Text_FK_利用者を顧客番号から取得

                '対象者かを検査
                For Each io口座引落し用データ In io売掛入金データリスト
                    '検索項目≒Keyが、利用者と売掛金のKeyなので、predicate指定が使えない。
                    Dim iチェック対象 As Boolean = True
                    ' The edition is taken from the customer number. A facility build skips lines
                    ' tagged as home-care, and a home-care build skips lines tagged as facility,
                    ' so neither clears the other's receivables.
                    If fc.Is施設系 Then
                        If i集金代行業者._pIs居宅版_消込み用Text_顧客番号内のエディション情報から Then
                            iチェック対象 = False
                        End If
                    Else
                        If i集金代行業者._pIs施設版_消込み用Text_顧客番号内のエディション情報から Then
                            iチェック対象 = False
                        End If
                    End If

                    If iチェック対象 Then
                        ' The first record for this user that is not yet cleared is taken. If a
                        ' user has two records and one is already cleared, a second result line
                        ' for that user clears the other.
                        If (io口座引落し用データ.FK_利用者 = i顧客番号) Then
                            'あり
                            If (io口座引落し用データ._p状態 = en状態.振替依頼情報消し込み済み) Then
                                Continue For
                            End If

                            With io口座引落し用データ
                                Dim i振替結果コード = i集金代行業者._p消込み用Text_振替結果コード
                                ' A result other than 不明 means this record was cleared before. The
                                ' run still goes ahead, but it logs the earlier result.
                                If (c集金代行業者_0基本.en振替結果.不明 <> ._p自動引落し_振替結果) Then
                                    '[2015/09/20] Add 前回処理状態が「不明」以外だった場合、
                                    ._p処理ログ = en売掛入金処理ログ.複数回の引落し処理です
                                    .ログ設定(" - 前回の振替結果 (" & ._p自動引落し_振替結果.ToString & ")")
                                End If

                                ' The first character of the result code decides the outcome. "0"
                                ' means transferred. Each listed letter maps to an agency-specific
                                ' error value. Any other code is converted to an integer and cast
                                ' to the enum, so "3" becomes enum value 3.
                                If ("0" = Mid(i振替結果コード, 1, 1)) Then
                                    ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.振替済み
                                Else
                                    ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.不明
                                    If "E" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.MBSさま等_エラーコード_E
                                    ElseIf "N" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.SMBCさま_エラーコード_N
                                    ElseIf "A" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_A
                                    ElseIf "B" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_B
                                    ElseIf "C" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_C
                                    ElseIf "D" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_D
                                    ElseIf "F" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_F
                                    ElseIf "G" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_G
                                    ElseIf "H" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_H
                                    ElseIf "I" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_I
                                    ElseIf "J" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_J
                                    ElseIf "Z" = Mid(i振替結果コード, 1, 1) Then
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.ニコスさま_エラーコード_Z

                                    Else
                                        ._p自動引落し_振替結果 = CType(ToInt(i振替結果コード, False), c集金代行業者_0基本.en振替結果)

                                    End If
                                End If

                                ' The state is saved before it is overwritten, because the
                                ' forced-clear decision below depends on what it was before this
                                ' run.
                                Dim io今回の引落し処理状態 = ._p状態
                                ._p状態 = en状態.振替依頼情報消し込み済み

                                ' Only a successful transfer moves money. Failed results only
                                ' change the state, the result value and the bank fields.
                                If (._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.振替済み) Then

                                    io口座引落し用データ.自動引落し_消込みText引落し金額 = i引落し金額

                                    ' The amount is still recorded, but the result becomes the
                                    ' mismatch value. Example: billed 5000 and withdrawn 4800 logs
                                    ' a difference of 200.
                                    If i引落し金額 <> ._p当月_請求金額 Then
                                        ._p処理ログ = en売掛入金処理ログ.金額不一致
                                        .ログ設定("" & String.Format(" 差額あり(売掛{0:C}-引落{1:C}={2:C})", ._p当月_請求金額, i引落し金額, ._p当月_請求金額 - i引落し金額))
                                        ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.口座振替_引落し金額不一致
                                    End If

                                    ' For auto-debit records the collected amount is replaced by
                                    ' the withdrawn amount. The other payment methods below add to
                                    ' their own collected totals instead.
                                    If io口座引落し用データ._p支払い方法 = en支払い方法.口座自動引落 Then
                                        ._p自動引落し_回収済み金額 = i引落し金額

                                        ' The method is already known to be auto-debit here, so
                                        ' this only tests the earlier state. A record cleared from
                                        ' any state other than request-output is flagged as
                                        ' force-cleared.
                                        If io口座引落し用データ._p支払い方法 = en支払い方法.口座自動引落 AndAlso
                                                    io今回の引落し処理状態 = en状態.振替依頼情報出力済み Then
                                        Else
                                            '[2015/05/01] 口座自動引落し以外の状態だった場合
                                            io口座引落し用データ.自動引落し_強制消込みフラグ = True
                                        End If

                                        .更新抑止フラグ = True  '支払い名目が「口座自動引落し」の場合、更新制限フラグがSetされる。異なる場合、消込まれた状態にならず、「請求金額 = 回収済み金額 = 0」のままと区別をするため
                                    Else
                                        '[2015/10/04] 支払い方法が口座自動引落しでない場合は、強制消込みフラグを立てる。
                                        '既に検針処理で、支払い方法が口座自動引落しかと思われる利用者の売掛データをもとにテキストを出力している為
                                        If io口座引落し用データ._p支払い方法 = en支払い方法.その他 Then
                                            ' Both その他 and 無指定 add the withdrawal to the その他
                                            ' totals. Any payment method not listed here adds no
                                            ' amount but is still force-cleared.
                                            .その他_回収済み金額 += i引落し金額
                                            .その他_未回収フラグ = False
                                        ElseIf io口座引落し用データ._p支払い方法 = en支払い方法.現金集金 Then
                                            .現金集金_回収済み金額 += i引落し金額
                                            .現金集金_未回収フラグ = False
                                        ElseIf io口座引落し用データ._p支払い方法 = en支払い方法.指定口座振込 Then
                                            .口座振込み_回収済み金額 += i引落し金額
                                            .口座振込み_未回収フラグ = False
                                        ElseIf io口座引落し用データ._p支払い方法 = en支払い方法.無指定 Then
                                            .その他_回収済み金額 += i引落し金額
                                            .その他_未回収フラグ = False
                                        End If
                                        io口座引落し用データ.自動引落し_強制消込みフラグ = True

                                        .ログ設定("支払い方法「" & io口座引落し用データ._p支払い方法.ToString & "」も《強制消込み》")
                                    End If

                                    ' The totals are recalculated from the per-method amounts, and
                                    ' today's date is stamped as the collection date.
                                    .Set合計_回収済み金額()
                                    .Set支払い方法_回収日(fc.d日付関係.当日(False))
                                End If

                                ' The record is removed even when the transfer failed. Any result
                                ' line counts as a match and keeps it from being marked impossible
                                ' to clear.
                                i口座自動引落し用データリスト.Remove(io口座引落し用データ)

                                ' The bank details from the result line are kept on the record.
                                ' The update callback compares them with the user's registered
                                ' account.
                                .m消込み後の銀行コード = Trim(i集金代行業者データ._p消込み用Text_銀行コード)
                                .m消込み後の銀行名カナ = Trim(i集金代行業者データ._p消込み用Text_銀行名_カナ)
                                .m消込み後の支店コード = Trim(i集金代行業者データ._p消込み用Text_支店コード)
                                .m消込み後の支店名カナ = Trim(i集金代行業者データ._p消込み用Text_支店名_カナ)
                                .m消込み後の預金科目 = Trim(i集金代行業者データ._p消込み用Text_預金種目)
                                .m消込み後の口座番号 = Trim(i集金代行業者データ._p消込み用Text_口座番号)

                                ' Is更新あり is what selects a record for writing in
                                ' db消込み処理用UpdateProc.
                                .Is更新あり = True
                            End With

                            i消込み完了 = True
                            ' Each result line clears at most one record.
                            Exit For
                        End If
                    Else
                        Continue For
                    End If
                Next
            End If

            If Not i消込み完了 Then
                Continue For
            End If

            i集金代行業者 = Nothing
        Next

        With FCLib.fc.AdoObj_Upd
            ' The list is put in a shared field because the update callback receives only the
            ' database object. It is cleared again after the locked update.
            m更新用_売掛入金データ_リスト = io売掛入金データリスト

            ' This list is built before unmatched records are flagged below. It holds only the
            ' records matched by result lines.
            m口座振替消込み_売掛入金データリスト = New List(Of cV4_データ_売掛入金)
            For Each io計算用データ In m更新用_売掛入金データ_リスト
                If io計算用データ.Is更新あり Then
                    m口座振替消込み_売掛入金データリスト.Add(io計算用データ)
                End If
            Next

            '再処理一覧で表示されなかった売掛入金処理データ
            If i口座自動引落し用データリスト.Count > 0 Then
                ' These are the same objects as in the update list. Flagging them here makes the
                ' locked update save them with the impossible-to-clear result and a log entry.
                For Each i更新用売掛入金データ In i口座自動引落し用データリスト
                    i更新用売掛入金データ._p自動引落し_振替結果 = c集金代行業者_0基本.en振替結果.消込不能
                    i更新用売掛入金データ.ログ設定(en売掛入金処理ログ.消込不能.ToString)
                    i更新用売掛入金データ.Is更新あり = True
                Next

            End If

            ' The callback runs inside the locked update, and its outcome is returned as this
            ' function's result.
            Dim i消込ミエラーの為の再更新 = .LockありのDB更新(AddressOf db消込み処理用UpdateProc)

            m更新用_売掛入金データ_リスト = Nothing

            Return i消込ミエラーの為の再更新
        End With

    End Function

    ''' <summary>
    ''' Writes every flagged record in the shared list to its row, matched by 更新キー. It then clears
    ''' the flags so that a later call does not save the same records again.
    ''' </summary>
    Private Shared Function db消込み処理用UpdateProc(adoObj As cAdo) As Boolean
        Dim sql As New cSqlString
        ' The 更新キー of flagged records are joined into a quoted, comma-separated list that selects
        ' the rows to update.
        For Each io更新用_売掛入金データ In m更新用_売掛入金データ_リスト
            If io更新用_売掛入金データ.Is更新あり Then
                sql.Add(io更新用_売掛入金データ.更新キー, "'", ",", "")
            End If
        Next

        Dim imsg As New List(Of cV4_データ_売掛入金)
        Dim iIsUpd As Boolean = False

        For Each ado売掛入金データ行 As cAdo In New FCLib.SelectUpdate(_TBL名, sql.Text("更新キー", False, False), adoObj)

            With ado売掛入金データ行

                Dim i更新キー As String = .GetString("更新キー")

                ' Each selected row is matched to its record by a linear search over the shared
                ' list.
                For Each io更新用_売掛入金データ In m更新用_売掛入金データ_リスト
                    If io更新用_売掛入金データ.更新キー = i更新キー Then

                        ' Only the fields in _MyPublicFieldList are saved to the row.
                        .Save_1レコード(io更新用_売掛入金データ, _MyPublicFieldList) : iIsUpd = True
                        ' The cleared bank details are compared with the user's registered debit
                        ' account. An empty field from the result text counts as a match, and any
                        ' differing field adds the record to imsg.
                        If "" <> io更新用_売掛入金データ.FK_利用者 Then
                            Dim iCashRiyosyaInfo As cCashRiyosya = mCashManager.Get利用者情報(io更新用_売掛入金データ.FK_利用者)
                            If "" <> iCashRiyosyaInfo.PK_Key Then
                                If "" = io更新用_売掛入金データ.m消込み後の銀行コード OrElse io更新用_売掛入金データ.m消込み後の銀行コード = iCashRiyosyaInfo.引落とし銀行番号 Then
                                    If "" = io更新用_売掛入金データ.m消込み後の銀行名カナ OrElse io更新用_売掛入金データ.m消込み後の銀行名カナ = iCashRiyosyaInfo.引落とし銀行名_カナ Then
                                        If "" = io更新用_売掛入金データ.m消込み後の支店コード OrElse io更新用_売掛入金データ.m消込み後の支店コード = iCashRiyosyaInfo.引落とし銀行支店番号 Then
                                            If "" = io更新用_売掛入金データ.m消込み後の支店名カナ OrElse io更新用_売掛入金データ.m消込み後の支店名カナ = iCashRiyosyaInfo.引落とし銀行支店名_カナ Then
                                                If "" = io更新用_売掛入金データ.m消込み後の預金科目 OrElse io更新用_売掛入金データ.m消込み後の預金科目 = iCashRiyosyaInfo.預金科目 Then
                                                    If "" = io更新用_売掛入金データ.m消込み後の口座番号 OrElse io更新用_売掛入金データ.m消込み後の口座番号 = iCashRiyosyaInfo.口座番号 Then
                                                        'No Op
                                                    Else
                                                        imsg.Add(io更新用_売掛入金データ)
                                                    End If
                                                Else
                                                    imsg.Add(io更新用_売掛入金データ)
                                                End If
                                            Else
                                                imsg.Add(io更新用_売掛入金データ)
                                            End If
                                        Else
                                            imsg.Add(io更新用_売掛入金データ)
                                        End If
                                    Else
                                        imsg.Add(io更新用_売掛入金データ)
                                    End If
                                Else
                                    imsg.Add(io更新用_売掛入金データ)
                                End If

                            End If
                        End If

                        Exit For
                    End If
                Next

            End With
        Next

        ' The flags are reset on every record in the shared list, not only on those whose row was
        ' found.
        For Each io計算用データ In m更新用_売掛入金データ_リスト
            io計算用データ.Is更新あり = False
        Next

        If 0 < imsg.Count Then
        End If

        ' The result is True whether or not rows were found or bank details differed.
        Return True
    End Function

    ''' <summary>
    ''' Uppercases the string and turns small half-width kana into their full-size half-width forms.
    ''' It also turns the long-vowel mark into "-" and the middle dot into ".". Example: "ｷｬｯﾁ"
    ''' becomes "ｷﾔﾂﾁ". Every replacement produces a character that Find全銀フォーマット上での無効な文字 accepts.
    ''' </summary>
    Public Shared Function Convert一部の有効な文字列(i文字列 As String) As String
        Convert一部の有効な文字列 = UCase(i文字列)
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｧ", "ｱ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｨ", "ｲ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｩ", "ｳ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｪ", "ｴ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｫ", "ｵ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｯ", "ﾂ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｬ", "ﾔ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｭ", "ﾕ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｮ", "ﾖ")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "ｰ", "-")
        Convert一部の有効な文字列 = Replace(Convert一部の有効な文字列, "･", ".")
    End Function

    ''' <summary>
    ''' 全銀フォーマット上で、無効な文字であればTrue
    '''全銀フォーマット上で、使用可能なのは　
    ''' 数値文字：0123456789
    ''' 　 カナ：ｱｲｳｴｵ...ハヒフ...の50音 
    ''' 　 英字：大文字26文字
    ''' 　 記号：()-./　空白
    ''' 小文字は、大文字になおせば使える。
    ''' </summary>
    ''' <param name="i文字列"></param>
    ''' <returns></returns>
    Public Shared Function Find全銀フォーマット上での無効な文字(i文字列 As String,
                                                          Optional is英字と数字のみ As Boolean = False,
                                                          Optional is空白を許可する As Boolean = False) As Integer
        ' Without options the set holds digits, uppercase letters, half-width kana with the
        ' voicing marks, brackets, space, hyphen, period and slash. Lowercase is not in it, so
        ' "abc" returns 1.
        Dim i有効な文字集合 As String = "1234567890ABCDEFGHIJKLMNOPQRSTUVWXYZ"

        ' The kana set already includes a space, so this option only matters together with
        ' is英字と数字のみ.
        If is空白を許可する Then
            i有効な文字集合 &= " "
        End If

        If is英字と数字のみ Then
        Else
            i有効な文字集合 &= "ｱｲｳｴｵｶｷｸｹｺｻｼｽｾｿﾀﾁﾂﾃﾄﾅﾆﾇﾈﾉﾊﾋﾌﾍﾎﾏﾐﾑﾒﾓﾔﾕﾖﾗﾘﾙﾚﾛﾜｦﾝﾟﾞ() -./"
        End If

        ' Returns the 1-based position of the first invalid character, or 0 when every character
        ' is valid or the string is empty. Example: "ABC$" returns 4.
        For i_ = 1 To Len(i文字列)
            If 0 = InStr(i有効な文字集合, Mid(i文字列, i_, 1)) Then
                Return i_
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Returns True only after the file has been written, read back and passed the check, or after
    ''' the user forces it through. A failure or an exception returns the False set at the start.
    ''' </summary>
    Public Shared Function Write口座振替用テキストデータ(i売掛入金データリスト As List(Of cV4_データ_売掛入金), i振替年月日 As Date, fullPath As String) As Boolean

        Write口座振替用テキストデータ = False
        Dim i出力データリスト = New List(Of String)
        Try
            If fc.fファイル関係.Isファイルが存在(fullPath) Then
            End If

            ' The agency type comes from the shared company info, and the transfer date is passed
            ' in so that the records carry it.
            Dim i集金代行業者 As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, i振替年月日, False)
            If i集金代行業者 Is Nothing Then
                MsgBox("未知の集金代行会社「" & mCashManager.mJisyaJoho.集金代行会社 & "」です。処理を中止します。")
                Return False
            End If

            With i集金代行業者
                Dim i出力用Text_ヘッダーレコード As String = .f_Make口座自動引落し用Text出力_1ヘッダレコード()
                Dim i出力用Text_データレコード As String = ""
                ' Data records are joined with CRLF, one per receivable, each with that user's
                ' info and the month's total billed amount. An empty list leaves a blank line
                ' between header and trailer.
                For Each i振替依頼者データ In i売掛入金データリスト
                    If "" <> i出力用Text_データレコード Then
                        i出力用Text_データレコード &= vbCrLf
                    End If
                    i出力用Text_データレコード &= .f_Make口座自動引落し用Text出力_2データレコード(mCashManager.Get利用者情報(i振替依頼者データ.FK_利用者), i振替依頼者データ.合計_当月請求金額)
                Next
                Dim i出力用Text_トレーラーレコード As String = .f_Make口座自動引落し用Text出力_8トレーラレコード()
                Dim i出力用Text_エンドレコード As String = .f_Make口座自動引落し用Text出力_9エンドレコード()

                ' Append is False, so any existing file at the path is overwritten. The file is
                ' written in Shift_JIS.
                Using sw As New StreamWriter(fullPath, False, System.Text.Encoding.GetEncoding("shift_jis"))
                    sw.Write(i出力用Text_ヘッダーレコード & vbCrLf)
                    sw.Write(i出力用Text_データレコード & vbCrLf)
                    sw.Write(i出力用Text_トレーラーレコード & vbCrLf)
                    sw.Write(i出力用Text_エンドレコード & vbCrLf)
                End Using

                ' The file is read back from disk so that the check covers the bytes actually
                ' written, not the strings in memory.
                Dim io出力用Textファイルの内容 = File.ReadAllLines(fullPath, System.Text.Encoding.GetEncoding("shift_jis"))

                Dim ret As cV4_データ_売掛入金.c集金代行業者_エラーチェック情報 = f_Verify自動引落し_振替依頼出力用Textファイル(i集金代行業者, io出力用Textファイルの内容, True)

                If Not ret.isチェックOK Then

                    MsgBox("振替依頼用Textファイルの検査中にエラーが見つかりました。")
                    ' Continuing after a failed check needs the Shift key held and then a Yes
                    ' answer. Otherwise the function returns False and leaves the file on disk.
                    If Not My.Computer.Keyboard.ShiftKeyDown Then
                        Return False
                    End If
                    If MsgBoxResult.No = MsgBox("処理を強行しますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.Critical) Then
                        Return False
                    End If
                End If

                MsgBox(.p出力用Text_合計件数Text() & " 名分の振替依頼テキストデータを出力しました")
            End With

            Write口座振替用テキストデータ = True
        Catch ex As Exception
                    MsgBox("口座振替テキスト出力でエラーが発生しました。 - " & ex.Message & Chr(13) & ex.StackTrace)
        End Try
    End Function

#End Region

#End Region


    Public Property _p保険者番号 As String
        Get
            Return m保険者番号
        End Get
        Set(value As String)
            m保険者番号 = value
        End Set
    End Property

    Public Property _p被保険者番号 As String
        Get
            Return m被保険者番号
        End Get
        Set(value As String)
            m被保険者番号 = value
        End Set
    End Property

    ''' <summary>
    ''' Checks the company's debit settings and collects every problem before reporting. It returns
    ''' True only when debiting is enabled, the agency is known and no problem was found.
    ''' </summary>
    Public Shared Function Check自社_自動引落し情報(jj As cデータ_登録_自社情報) As Boolean
        If Not jj.自動引落しを行う Then
            MsgBox("自社で、自動引落しを行っていません")
            Return False
        End If

        Dim i不足Info As New List(Of String)
        ' For the ゆうちょ銀行 agency value, messages say 事業主 and 口座記号 instead of 委託者 and 取引支店番号.
        Dim iコードの名前 As String = CStr(IIf(jj.集金代行会社 = c集金代行業者_0基本.en集金代行業者.ゆうちょ銀行.ToString, "事業主", "委託者"))
        Dim i支店名 As String = CStr(IIf(jj.集金代行会社 = c集金代行業者_0基本.en集金代行業者.ゆうちょ銀行.ToString, "口座記号", "取引支店番号"))
        If "" = jj.委託者コード Then
            i不足Info.Add("「" & iコードの名前 & "コード」が未設定")
        ElseIf 10 < Len(jj.委託者コード) Then
            i不足Info.Add("「" & iコードの名前 & "コード」が不正 <" & jj.委託者コード & ">")
        End If
        If 0 = jj.振替日 Then
            i不足Info.Add("「振替日」が未設定")
        End If

        ' The agency object is built from the shared company info, not from jj. Its f_IsDataOK_
        ' checks, when they return True, replace the generic checks below.
        Dim i集金代行業者 As c集金代行業者_0基本 = c集金代行業者_0基本._CreateInstance(mCashManager.mJisyaJoho, 0, Nothing, True)
        If i集金代行業者 Is Nothing Then
            MsgBox("未知の集金代行会社「" & mCashManager.mJisyaJoho.集金代行会社 & "」です。処理を中止します。")
            Return False
        End If

        With i集金代行業者
            If Not .f_IsDataOK_自社情報_委託者名_上() Then
                If "" = jj.委託者名上 Then
                    i不足Info.Add("「" & iコードの名前 & "名」が未設定")
                End If
            End If
            If Not .f_IsDataOK_自社情報_取引銀行番号() Then
                If "" = jj.取引銀行番号 Then
                    i不足Info.Add("「取引銀行番号」が未設定")
                Else
                    ' A bank number must be exactly 4 digits, so "0123" passes and "123" fails.
                    If Not fc.s文字関係.Is全部数字(jj.取引銀行番号) OrElse 4 <> Len(jj.取引銀行番号) Then
                        i不足Info.Add("「取引銀行番号」が不正 <" & jj.取引銀行番号 & ">")
                    End If
                End If
            End If
            If Not .f_IsDataOK_自社情報_取引支店番号() Then
                If "" = jj.取引支店番号 Then
                    i不足Info.Add("「" & i支店名 & "」が未設定")
                Else
                    ' A branch number must be exactly 3 digits.
                    If Not fc.s文字関係.Is全部数字(jj.取引支店番号) OrElse 3 <> Len(jj.取引支店番号) Then
                        i不足Info.Add("「" & i支店名 & "」が不正 <" & jj.取引支店番号 & ">")
                    End If
                End If
            End If
            If Not .f_IsDataOK_自社情報_預金科目() Then
                If c集金代行業者_0基本.en集金代行業者.ゆうちょ銀行.ToString = jj.集金代行会社 Then
                    ' For that agency the deposit type is set on jj itself, so the caller's object
                    ' changes.
                    jj.預金科目 = "1.普通預金"
                Else
                    If "" = jj.預金科目 Then
                        i不足Info.Add("「預金科目」が未設定")
                    Else
                        ' After integer conversion the deposit type must be 1 or 2.
                        If 1 <> ToInt(jj.預金科目, False) AndAlso 2 <> ToInt(jj.預金科目, False) Then
                            i不足Info.Add("「預金科目」が不正 <" & jj.預金科目 & ">")
                        End If
                    End If
                End If
            End If
            If Not .f_IsDataOK_自社情報_口座番号() Then
                If "" = jj.口座番号 Then
                    i不足Info.Add("「口座番号」が未設定")
                Else
                    ' An account number must be all digits and at most 7 long.
                    If Not fc.s文字関係.Is全部数字(jj.口座番号) OrElse 7 < Len(jj.口座番号) Then
                        i不足Info.Add("「口座番号」が不正 <" & jj.口座番号 & ">")
                    End If
                End If
            End If
            If 0 < i不足Info.Count Then
                MsgBox("自社情報の自動引落し情報に誤りがあります。" & vbCr & "各種登録情報の「自社情報」タブ画面で設定してください。")
                ' The detailed problem list is shown only if Shift is held. Otherwise only the
                ' general message appears.
                If My.Computer.Keyboard.ShiftKeyDown Then
                    Dim iエラー詳細 = ""
                    For Each i不足 In i不足Info
                        iエラー詳細 &= vbCr & i不足
                    Next
                    MsgBox(iエラー詳細)
                End If
            End If

            Return 0 = i不足Info.Count
        End With
    End Function

    Public Shared Property エラー詳細_利用者_自動引落し情報 As String

End Class
