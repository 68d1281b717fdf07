' Validates fixed-width, 120-byte automatic-debit text files in two modes chosen by a flag: the
' transfer-request file and the transfer-result file used for clearing. A public entry point
' stores the mode on the c集金代行業者_0基本 object and first runs a pass that checks only record order
' and length. It then sends each line, by its first character, to the header, data, trailer or end
' check and stops at the first failure. Each check moves a field cursor held in a
' c集金代行業者_エラーチェック情報 across the record and tests each field with is項目チェックOK against a rule the
' agency object supplies. The trailer check reads the mode flag back from the agency object, and
' the data check has the agency object derive a user key from the customer number.
Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本


    ''' <summary>
    ''' Checks only the order and length of records, not their fields. Each line is classed by its
    ''' first character (1 header, 2 data, 8 trailer, 9 end), and four flags record which kinds have
    ''' been seen so far. The first out-of-order, unknown or wrong-length line returns NG at once.
    ''' An empty array skips the loop and returns OK.
    ''' </summary>
    Public Shared Function f_Verfiyファイルのレコード整合性(i読込み直後のレコード() As String, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        Dim r As New c集金代行業者_エラーチェック情報
        Dim isヘッダ As Boolean = False
        Dim isデータ As Boolean = False
        Dim isトレーラ As Boolean = False
        Dim isエンド As Boolean = False

        Dim iPコードList As Integer
        Dim iPコード As String
        Dim wrk項目名 As String
        For iPコードList = 0 To i読込み直後のレコード.Length - 1
            iPコード = i読込み直後のレコード(iPコードList)
            ' The name starts as (不明) so that a line matching no record kind is reported under
            ' that name in the NG message.
            wrk項目名 = "(不明)"

            ' Called with blanks before each line is classed. Each branch then calls it again with
            ' the kind, the line text and its 1-based line number, so that NG messages point at
            ' the right line.
            r.s_チェック開始("", "", 0, 0, 0, 0)
            If "1" = Mid(iPコード, 1, 1) Then
                wrk項目名 = "ヘッダ・レコード"
                r.s_チェック開始(wrk項目名, iPコード, iPコードList + 1, 0, 0, 0)   'PGID報告用
                ' A header is accepted only as the very first record. Any flag already set means
                ' either a second header or a header after other records.
                If isヘッダ OrElse isデータ OrElse isトレーラ OrElse isエンド Then
                    '二重チェック拒否
                    r.NG("の整合性が取れていません。" & _
                         " ヘッダ:" & IIf(isヘッダ, "あり", "なし") & _
                         " データ:" & IIf(isデータ, "あり", "なし") & _
                         " トレーラ:" & IIf(isトレーラ, "あり", "なし") & _
                         " エンド:" & IIf(isエンド, "あり", "なし"), isメッセージ表示)
                    Return r
                End If
                isヘッダ = True
            ElseIf "2" = Mid(iPコード, 1, 1) Then
                wrk項目名 = "データ・レコード"
                r.s_チェック開始(wrk項目名, iPコード, iPコードList + 1, 0, 0, 0)   'PGID報告用
                ' Data lines need a header before them and are refused once a trailer or end has
                ' appeared. As a result, all data lines sit in one unbroken run straight after the
                ' header.
                If isヘッダ = False OrElse isトレーラ OrElse isエンド Then
                    'ヘッダが先行していないか、トレーラ・エンドの後のデータは拒否
                    r.NG("の整合性が取れていません。" & _
                         " ヘッダ:" & IIf(isヘッダ, "あり", "なし") & _
                         " データ:" & IIf(isデータ, "あり", "なし") & _
                         " トレーラ:" & IIf(isトレーラ, "あり", "なし") & _
                         " エンド:" & IIf(isエンド, "あり", "なし"), isメッセージ表示)
                    Return r
                End If
                isデータ = True
            ElseIf "8" = Mid(iPコード, 1, 1) Then
                wrk項目名 = "トレーラ・レコード"
                r.s_チェック開始(wrk項目名, iPコード, iPコードList + 1, 0, 0, 0)   'PGID報告用
                ' A trailer needs a header and at least one data line, and only one trailer is
                ' allowed. Example: a header followed directly by a trailer fails, with データ:なし in
                ' the message.
                If isヘッダ = False OrElse isデータ = False OrElse isトレーラ OrElse isエンド Then
                    '二重チェック拒否
                    r.NG("の整合性が取れていません。" & _
                         " ヘッダ:" & IIf(isヘッダ, "あり", "なし") & _
                         " データ:" & IIf(isデータ, "あり", "なし") & _
                         " トレーラ:" & IIf(isトレーラ, "あり", "なし") & _
                         " エンド:" & IIf(isエンド, "あり", "なし"), isメッセージ表示)
                    Return r
                End If
                isトレーラ = True
            ElseIf "9" = Mid(iPコード, 1, 1) Then
                wrk項目名 = "エンド・レコード"
                r.s_チェック開始(wrk項目名, iPコード, iPコードList + 1, 0, 0, 0)   'PGID報告用
                ' The end record must come after all three other kinds and may appear only once.
                If isヘッダ = False OrElse isデータ = False OrElse isトレーラ = False OrElse isエンド Then
                    '二重チェック拒否
                    r.NG("の整合性が取れていません。" & _
                         " ヘッダ:" & IIf(isヘッダ, "あり", "なし") & _
                         " データ:" & IIf(isデータ, "あり", "なし") & _
                         " トレーラ:" & IIf(isトレーラ, "あり", "なし") & _
                         " エンド:" & IIf(isエンド, "あり", "なし"), isメッセージ表示)
                    Return r
                End If

                isエンド = True
                wrk項目名 = "エンド・レコード"
            ElseIf isエンド AndAlso 1 = Len(iPコード) AndAlso 26 = Asc(iPコード) Then
                'MS-ShiftJISのEOFコードです。
                '無視します。
                r.OK()
            Else
                ' Reached for any line not starting with 1, 2, 8 or 9, including an empty line. It
                ' is also reached for a Chr(26) line that comes before the end record or is longer
                ' than one character. Len is tested before Asc, so an empty string never reaches
                ' Asc.
                r.s_チェック開始(wrk項目名, iPコード, iPコードList + 1, 0, 0, 0)   'PGID報告用
                r.NG("なレコードが存在します。" & vbCr & "<" & iPコード & ">", isメッセージ表示)
                Return r
            End If

            ' The length check is skipped only when r.isチェックOK is true at this point. The Chr(26)
            ' branch calls r.OK(), which keeps the one-byte end-of-file line out of the 120-byte
            ' rule.
            If r.isチェックOK Then
                'OK。
            Else
                ' Length is measured with FCLib's LenB rather than Len, so the rule counts bytes.
                ' Every record kind, the end record included, must be exactly 120 bytes.
                If 120 <> FCLib.fc.s文字関係.LenB(iPコード) Then
                    r.s_チェック開始(wrk項目名, iPコード, iPコードList + 1, 0, 0, 0)   'PGID報告用
                    Dim wrk行情報 As String = ""
                    ' For a data line, the 0-based index doubles as its data count, because the
                    ' single header sits at index 0 and data follows it without gaps. For example,
                    ' index 3 is reported as the third data record.
                    If "2" = Mid(iPコード, 1, 1) Then
                        wrk行情報 = " (データレコード " & iPコードList & " 件目)"
                    End If
                    r.NG(String.Format("レコード長が120バイトではありません。 - {0}バイト" & wrk行情報, FCLib.fc.s文字関係.LenB(iPコード)), isメッセージ表示)
                    Return r
                End If
            End If
        Next

        Return r.OK()

    End Function


    '■ 自動引落し振替依頼書用Text
    Public Shared Function f_Verify自動引落し_振替依頼出力用Textファイル(i集金代行業者 As c集金代行業者_0基本, i振替データList() As String, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        ' Request-file variant: passes False, so the trailer's result fields are judged by the
        ' agency object's own rules.
        Return f_verifySub振替用または消込用Textファイル(i集金代行業者, i振替データList, False, isメッセージ表示)
    End Function
    '■ 自動引落し振替結果消込み用Text
    Public Shared Function f_Verify自動引落し_振替結果消込用Textファイル(i集金代行業者 As c集金代行業者_0基本, i振替データList() As String, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        ' Result-file variant: passes True, so the trailer's result counts and amounts must be all
        ' digits and must add up to the totals.
        Return f_verifySub振替用または消込用Textファイル(i集金代行業者, i振替データList, True, isメッセージ表示)
    End Function


    ''' <summary>
    ''' Runs the structural check first, then the field check for each line according to its kind.
    ''' It returns the first failure, or otherwise the result of the last line checked.
    ''' </summary>
    Private Shared Function f_verifySub振替用または消込用Textファイル(i集金代行業者 As c集金代行業者_0基本, i振替データList() As String, _
                                       is消込み用Text書き出し As Boolean, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        ' Set before any check because the trailer check reads this flag from the agency object
        ' rather than from a parameter. It stays set on the object after this call returns,
        ' including when the header, data or trailer checks are later called directly.
        i集金代行業者.Is消込みTextの処理中 = is消込み用Text書き出し

        Dim r As New c集金代行業者_エラーチェック情報
        r = f_Verfiyファイルのレコード整合性(i振替データList, isメッセージ表示)
        If r.isチェックOK = False Then
            Return r
        End If

        Dim iPコード As Integer
        ' Line numbers passed on are 1-based. A line starting with none of 1, 2, 8 or 9 (only the
        ' Chr(26) line can get past the structural check) leaves r holding the previous line's
        ' result.
        For iPコード = 0 To i振替データList.Length - 1
            Dim wrkコード As String = i振替データList(iPコード)

            If "1" = Mid(wrkコード, 1, 1) Then
                r = f_Verify自動引落し振替用Textファイル_1_Header部(i集金代行業者, iPコード + 1, wrkコード, isメッセージ表示)
            ElseIf "2" = Mid(wrkコード, 1, 1) Then
                r = f_Verify自動引落し振替用Textファイル_2_Data部(i集金代行業者, iPコード + 1, wrkコード, isメッセージ表示)
            ElseIf "8" = Mid(wrkコード, 1, 1) Then
                ' Every line whose first character is 2 is counted as a data record. Example: a
                ' header, 3 data lines, a trailer, an end and a Chr(26) line make 3.
                Dim iデータ_レコード数 As Integer = 0
                For Each wrk行 As String In i振替データList
                    If "2" = Mid(wrk行, 1, 1) Then
                        iデータ_レコード数 += 1
                    End If
                Next
                ' The trailer receives the count of data lines across the whole list, which it
                ' compares with its own total-count field.
                r = f_Verify自動引落し振替用Textファイル_8_Trailer部(i集金代行業者, iPコード + 1, wrkコード, iデータ_レコード数, isメッセージ表示)
            ElseIf "9" = Mid(wrkコード, 1, 1) Then
                ' The end check takes no agency object, because it looks only at the record type.
                r = f_Verify自動引落し振替用Textファイル_9_End部(iPコード + 1, wrkコード, isメッセージ表示)
            End If

            If r.isチェックOK = False Then
                Exit For
            End If
        Next

        Return r

    End Function

    ''' <summary>
    ''' Walks the header fields from left to right. s_チェック開始 places the cursor on the first field
    ''' after the record type, and each f_Forward次のフィールドへ call moves to the next field; its argument
    ''' is the width of the field about to be checked (4 for the four-digit bank code). Each field
    ''' is tested by is項目チェックOK against the rule the agency object gives for it, and the first
    ''' failure returns NG with the field name and its value.
    ''' </summary>
    Public Shared Function f_Verify自動引落し振替用Textファイル_1_Header部(ByVal i集金代行業者 As c集金代行業者_0基本, ByVal i行番号 As Integer, ByVal iレコード As String, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        Dim r As New c集金代行業者_エラーチェック情報
        Dim iPosition As Integer

        iPosition = 2
        r.s_チェック開始("【ヘッダ・レコード】", iレコード, i行番号, 2, 2, iPosition)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_種別コード, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《種別コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(1)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_コード区分, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《コード区分》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(10)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_委託者コード, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《委託者コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(20)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_委託者名カナ上, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《委託者名カナ(上)》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(20)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_委託者名カナ下, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《委託者名カナ(下)》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(4)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_振替日, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《引落日》が「月日(数字)」ではありません。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(4)   '4桁の金融機関コードを取得する
        ' The bank code is kept here because, at the end, it decides whether a non-blank trailing
        ' area is allowed.
        Dim w金融機関コード As String = Mid(r.f_Getフィールド値(False), 1, iPosition)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_銀行コード, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("4桁の《銀行コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(15)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_銀行名カナ, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《銀行名カナ》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(3)
        ' A branch code of 000 passes even when the agency's rule rejects it.
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_支店コード, i集金代行業者) Then
            'OK
        ElseIf "000" = r.f_Getフィールド値(False) Then
            'OK
        Else
            Return r.NG(String.Format("3桁の《支店コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(15)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_支店名カナ, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《支店名カナ》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(1)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_預金種目, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《預金種目》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(7)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_ヘッダ_自社_口座番号, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《口座番号》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        ' f_Getフィールド値(True) returns the rest of the record after the last field. That remainder
        ' must be blank, unless the bank code is 9900, in which case any content is accepted.
        If "" <> Trim(r.f_Getフィールド値(True)) Then     '最終項目の場合全てを取得する
            If "9900" = w金融機関コード Then
                'OK
            Else
                Return r.NG(String.Format("最終の《余白》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(True)), isメッセージ表示)
            End If
        End If

        Return r.OK()

    End Function

    ''' <summary>
    ''' Checks a data record field by field, using the same cursor style as the header. It then asks
    ''' the agency object to derive a user key from the customer number. A record can pass with a
    ''' warning when its branch code is 000.
    ''' </summary>
    Public Shared Function f_Verify自動引落し振替用Textファイル_2_Data部(ByVal i集金代行業者 As c集金代行業者_0基本, ByVal i行番号 As Integer, ByVal iレコード As String, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        Dim r As New c集金代行業者_エラーチェック情報
        Dim iPosition As Integer

        iPosition = 4
        r.s_チェック開始("【データ・レコード】", iレコード, i行番号, 2, 2, iPosition)
        ' Kept for the branch-code rule below, where bank 9900 with branch 000 passes without a
        ' warning.
        Dim w金融機関コード As String = r.f_Getフィールド値(False)
        If is項目チェックOK(w金融機関コード, iPosition, i集金代行業者.f_Check_データ_利用者_銀行コード, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《銀行コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(15)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_銀行名カナ, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《銀行名カナ》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        Dim is支店コード000指定あり As Boolean = False
        iPosition = r.f_Forward次のフィールドへ(3)
        ' There are four outcomes. The agency rule passes. The rule fails but bank 9900 with
        ' branch 000 passes quietly. The rule fails with branch 000 under any other bank, which
        ' passes but sets a flag that adds a warning at the end. Any other value is NG.
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_支店コード, i集金代行業者) Then
            'OK
        ElseIf "9900" = w金融機関コード AndAlso "000" = r.f_Getフィールド値(False) Then
            'OK
        ElseIf "000" = r.f_Getフィールド値(False) Then
            is支店コード000指定あり = True
        Else
            Return r.NG(String.Format("《支店コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(15)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_支店名カナ, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《支店名カナ》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(4)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_余白, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《余白》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(1)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_預金種目, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《預金種目コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(7)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_口座番号, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《口座番号》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(30)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_預金者名カナ, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《預金者名カナ》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(10)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_引落金額, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《引落し金額》が「数字10桁」でないか「0」です。" & _
                                       " " & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(1)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_新規コード, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《新規コード》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(20)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_顧客番号, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《顧客番号》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        ' The agency object is handed the whole record, and the key is read from its property
        ' straight afterwards, so this call must come before that read.
        i集金代行業者.f_Invoke消込み用Text_項目チェック_2データ部(iレコード)
        Dim w利用者Key As String = Trim(i集金代行業者._p消込み用Text_FK_利用者を顧客番号から取得)
        ' Only the shape of the key is checked. It must start with KY and the rest must convert to
        ' a number above zero, so KY17 passes and KY0 fails.
        If "KY" = Mid(w利用者Key, 1, 2) AndAlso 0 < FCLib.fc.ToInt(Mid(w利用者Key, 3), False) Then '利用者の Keyが正しいパターンで認識されたことを確認する（存在の確認は上位で行う）
            'OK
        Else
            Return r.NG(String.Format("《顧客番号》から利用者Keyが抽出できませんでした。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(1)
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, i集金代行業者.f_Check_データ_利用者_振替結果コード, i集金代行業者) Then
            'OK
        Else
            Return r.NG(String.Format("《振替結果コード》が不正です。" & vbCr & " エラー<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If


        ' Any non-blank text after the result code fails the record. The 000-branch warning is
        ' added only to a record that has passed every field.
        If "" <> Trim(r.f_Getフィールド値(True)) Then     '最終項目の場合全てを取得する
            Return r.NG(String.Format("最終の《余白》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(True)), isメッセージ表示)
        Else
            If is支店コード000指定あり Then
                r.WARNING("支店コードに<000>が指定されている利用者が含まれています。" & vbCr & "実在する支店コードかご確認ください。" & vbCr & "振替請求データはこのまま出力します。")
            End If
            Return r.OK()
        End If

    End Function

    ''' <summary>
    ''' Checks the trailer's six numeric areas in order: total count, total amount, then the
    ''' transferred and failed counts and amounts. The total count must equal the number of data
    ''' lines passed in. How the four result fields are judged depends on the agency object's
    ''' Is消込みTextの処理中 flag. In result-file mode they must be all digits and must sum to the totals;
    ''' otherwise the agency's own rule decides, and the sums are not compared.
    ''' </summary>
    Public Shared Function f_Verify自動引落し振替用Textファイル_8_Trailer部(ByVal i集金代行業者 As c集金代行業者_0基本, ByVal i行番号 As Integer, ByVal iレコード As String, _
                                   iデータ_レコード数 As Integer, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        Dim r As New c集金代行業者_エラーチェック情報
        Dim iPosition As Integer

        '消込み用のTextの場合、すべて数字で通常の形式と異なる形式。
        Dim w総件数 As Integer = 0
        Dim w総金額 As Integer = 0
        Dim 消込み用text_振替済み_件数 As Integer = 0
        Dim 消込み用text_振替済み_金額 As Integer = 0
        Dim 消込み用text_振替不能_件数 As Integer = 0
        Dim 消込み用text_振替不能_金額 As Integer = 0


        iPosition = 6
        r.s_チェック開始("【トレーラ・レコード】", iレコード, i行番号, 2, 2, iPosition)
        '総件数
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, c集金代行業者_0基本.en項目チェック.全て数字のみOK, i集金代行業者) Then
            w総件数 = FCLib.fc.ToInt(r.f_Getフィールド値(False), False)
            ' Example: three data lines with a total-count field of 000004 fail here, with 件数4 and
            ' データレコード数3 in the message.
            If iデータ_レコード数 <> w総件数 Then
                Return r.NG(String.Format("《合計件数》が「データ・レコード」 件数と一致しません。" & vbCr & " エラー値 件数{0}に対しデータレコード数{1}", _
                                          w総件数, iデータ_レコード数), isメッセージ表示)
            End If
        Else
            Return r.NG(String.Format("《合計件数》が「数字」ではありません。" & vbCr & " エラー値{0}", _
                                      r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        '総金額
        iPosition = r.f_Forward次のフィールドへ(12)
        ' The total amount is not compared with the sum of the data amounts. It is used only in
        ' the result-file sum check below.
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, c集金代行業者_0基本.en項目チェック.全て数字のみOK, i集金代行業者) Then
            w総金額 = FCLib.fc.ToInt(r.f_Getフィールド値(False), False)
        Else
            Return r.NG(String.Format("《合計金額》が「数字」ではありません。" & vbCr & " エラー値{0}", _
                                      r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        Dim En判定 As c集金代行業者_0基本.en項目チェック
        iPosition = r.f_Forward次のフィールドへ(6)
        'Text種別自動
        '   消込用Text は数字。振替用は空白。
        '   消込用Text　実際は該当フィールドに値が入っている
        '   振替用Text 実際は該当フィールドはすべて空白。


        En判定 = c集金代行業者_0基本.en項目チェック.全て数字のみOK
        ' En判定 starts as the all-digits rule and is replaced by the agency rule only outside
        ' result-file mode. In result-file mode it keeps the all-digits rule for all four result
        ' fields.
        If i集金代行業者.Is消込みTextの処理中 Then
            '振替済み件数
            '消込み用Textは計算する。
        Else
            En判定 = i集金代行業者.f_Check_フッタ_振替済み_件数
        End If
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, En判定, i集金代行業者) Then
            消込み用text_振替済み_件数 = FCLib.fc.ToInt(r.f_Getフィールド値(False), False)
        Else
            ' The message wording follows En判定: it names 数字 for the all-digits rule and 空白 for any
            ' agency-supplied rule.
            Return r.NG(String.Format("《振替済件数》が「" & IIf(En判定 = c集金代行業者_0基本.en項目チェック.全て数字のみOK, "数字", "空白") & _
                                      "」ではありません。" & vbCr & " エラー値{0}", _
                                      r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(12)
        If i集金代行業者.Is消込みTextの処理中 Then
            '振替済み件数金額
            '消込み用Textは計算する。
        Else
            En判定 = i集金代行業者.f_Check_フッタ_振替済み_金額
        End If
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, En判定, i集金代行業者) Then
            消込み用text_振替済み_金額 = FCLib.fc.ToInt(r.f_Getフィールド値(False), False)
        Else
            Return r.NG(String.Format("《振替済金額》が「" & IIf(En判定 = c集金代行業者_0基本.en項目チェック.全て数字のみOK, "数字", "空白") & _
                                      "」ではありません。" & vbCr & " エラー値{0}", _
                                      r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(6)
        If i集金代行業者.Is消込みTextの処理中 Then
            '振替不能件数は計算する。
            '＜消込みデータについて＞
            '前回作成した振替請求データが、
            '登録ミス等で該当データが存在せず「振替不能」に
            'なった件数を表す項目です。
        Else
            En判定 = i集金代行業者.f_Check_フッタ_振替不能_件数
        End If
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, En判定, i集金代行業者) Then
            消込み用text_振替不能_件数 = FCLib.fc.ToInt(r.f_Getフィールド値(False), False)
        Else
            Return r.NG(String.Format("《振替不能件数》が「" & IIf(En判定 = c集金代行業者_0基本.en項目チェック.全て数字のみOK, "数字", "空白") & _
                                      "」ではありません。" & vbCr & " エラー値{0}", _
                                      r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        iPosition = r.f_Forward次のフィールドへ(12)
        If i集金代行業者.Is消込みTextの処理中 Then
            '振替不能金額は計算する。
            '＜消込みデータについて＞
            '前回作成した振替請求データが、
            '登録ミス等で該当データが存在せず「振替不能」に
            'なった金額を表す項目です。
        Else
            En判定 = i集金代行業者.f_Check_フッタ_振替不能_金額
        End If
        If is項目チェックOK(r.f_Getフィールド値(False), iPosition, En判定, i集金代行業者) Then
            消込み用text_振替不能_金額 = FCLib.fc.ToInt(r.f_Getフィールド値(False), False)
        Else
            Return r.NG(String.Format("《振替不能金額》が「" & IIf(En判定 = c集金代行業者_0基本.en項目チェック.全て数字のみOK, "数字", "空白") & _
                                      "」ではありません。" & vbCr & " エラー値{0}", _
                                      r.f_Getフィールド値(False)), isメッセージ表示)
        End If

        If i集金代行業者.Is消込みTextの処理中 Then
            ' Example: a total count of 5 with 3 transferred and 2 failed passes. With 1 failed
            ' instead, it returns NG listing 5, 3 and 1.
            If w総件数 <> 消込み用text_振替済み_件数 + 消込み用text_振替不能_件数 Then
                Return r.NG(String.Format("《合計件数》が「振替済 ＋ 振替不能」件数と一致しません。" & vbCr & " エラー値 " & _
                                          "合計件数{0}に対し、振替済み{1}件、振替不能{2}件", _
                                          w総件数, 消込み用text_振替済み_件数, 消込み用text_振替不能_件数), isメッセージ表示)
            End If
            ' Amounts follow the same rule. In the message they are shown with thousands
            ' separators, e.g. 12,000円.
            If w総金額 <> 消込み用text_振替済み_金額 + 消込み用text_振替不能_金額 Then
                Return r.NG(String.Format("《合計金額》が「振替済 ＋ 振替不能」金額と一致しません。" & vbCr & " エラー値 " & _
                                          "合計金額{0:#,0}円に対し、振替済み{1:#,0}円、振替不能{2:#,0}円", _
                                          w総金額, 消込み用text_振替済み_金額, 消込み用text_振替不能_金額), isメッセージ表示)
            End If
        End If

        ' Whatever follows the last amount must be blank in either mode.
        If "" <> Trim(r.f_Getフィールド値(True)) Then     '最終項目の場合全てを取得する
            Return r.NG(String.Format("最終の《余白》が不正です。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(True)), isメッセージ表示)
        Else
            Return r.OK()
        End If

    End Function

    ''' <summary>
    ''' Checks only that the first character is 9. The other bytes of the end record are not
    ''' examined here, and its length was already checked by the structural pass.
    ''' </summary>
    Public Shared Function f_Verify自動引落し振替用Textファイル_9_End部(ByVal i行番号 As Integer, ByVal iレコード As String, isメッセージ表示 As Boolean) As c集金代行業者_エラーチェック情報
        Dim r As New c集金代行業者_エラーチェック情報
        Dim iPosition As Integer

        iPosition = 1
        r.s_チェック開始("【エンド・レコード】", iレコード, i行番号, 1, 1, iPosition)
        If "9" = r.f_Getフィールド値(False) Then
            'OK
        Else
            Return r.NG(String.Format("《エンドレコード》ではありません。" & vbCr & " エラー値<{0}>", r.f_Getフィールド値(False)), isメッセージ表示)
        End If


        Return r.OK()

    End Function
End Class
