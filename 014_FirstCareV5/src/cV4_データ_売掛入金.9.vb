' Holds the value lists and the field-validation helpers that this part of the class adds for
' receivable and payment data, including debit-request data for collection agents. is項目チェックOK
' judges one fixed-width field value against a rule from c集金代行業者_0基本.en項目チェック. c集金代行業者_エラーチェック情報
' keeps a cursor (record, row, column, character position and length) over one record. Its
' s_チェック開始 must run before its field reads, advances or NG/WARNING messages, since those use the
' stored record and position. OK, NG and WARNING return the same instance, so a check can end with
' a single Return of the result.
Imports FCLib
Imports FCLib.fc
Partial Public Class cV4_データ_売掛入金
    Inherits cデータ_基本

    Enum en状態 As Integer
        不明 = -1
        利用者請求書から作成済み = 0
        売掛入金管理画面で変更 = 1

        '以下は集金代行業者関係
        振替依頼情報出力済み = 2
        振替依頼情報消し込み済みから出力済みへ変更 = 3
        振替依頼情報消し込み済み = 4
    End Enum


    Enum en年額レポート_印刷タイプ As Integer
        全事業所 = 0
        全利用者 = 1
        指定利用者 = 2
    End Enum
    Enum en売掛入金処理ログ
        エラーなし = 0
        振替データ出力済み = 1
        予定の引落し金額よりも実際に引落された金額の方が大きい = 2
        引当てで顧客番号が一致したがその他の情報が不一致 = 3
        複数回の引落し処理です = 4
        金額不一致 = 5
        消込不能 = 6
    End Enum
    Enum en支払い方法 As Integer
        無指定 = 0
        現金集金 = 1
        指定口座振込 = 2
        口座自動引落 = 3
        その他 = 4
    End Enum

    ''' <summary>
    ''' Checks run in order and the first matching rule decides, so a rule kind listed twice only
    ''' ever reaches its first branch. The kinds that ask the agent object (45, 47, 48, 52, 54, 138)
    ''' need i集金代行業者 to be passed. Without it, reading a member of Nothing raises
    ''' NullReferenceException.
    ''' </summary>
    Private Shared Function is項目チェックOK(ByVal value As String, ByVal i文字数 As Integer, ByVal iチェック内容 As c集金代行業者_0基本.en項目チェック, Optional ByVal i集金代行業者 As c集金代行業者_0基本 = Nothing) As Boolean
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.チェックしない Then Return True
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.種別コード_91のみOK Then Return "91" = value
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.種別コード_出力時が17_消込時が91ならOK Then
            If i集金代行業者.Is消込みTextの処理中 Then Return "91" = value Else Return "17" = value
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.汎用_集金代行業者_コード区分_自社情報より Then Return i集金代行業者.f_コード区分Check_自社情報の汎用_コード区分と完全一致(value)
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.汎用_集金代行業者_新規コード_自社情報より Then Return i集金代行業者.f_新規コードCheck_自社情報の汎用_新規コードと完全一致(value)

        ' Any rule kind whose name holds "委託者コード_" within its first 10 characters falls into this
        ' branch, so new kinds named that way are covered without another If. A blank value fails
        ' before the agent-specific check runs.
        If 0 < InStr(Mid(iチェック内容.ToString, 1, 10), "委託者コード_") Then
            If "" = Trim(value) Then Return False
            Return i集金代行業者.f_委託者コードCheck_集金代行業者別(value)
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.集金代行業者固有の顧客番号 Then Return i集金代行業者.f_顧客番号Check_集金代行業者別(value)
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.全て数字のみOK Then
            ' Needs both digits only and the exact length. With i文字数 = 4, "0123" passes, while
            ' "123" and "12a4" fail.
            If s文字関係.Is全部数字(value) AndAlso i文字数 = Len(value) Then Return True Else Return False
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.数字の0のみOK Then
            If i文字数 = Len(value) Then
                ' With i文字数 = 3, only "000" passes; "00" fails the length test and "010" fails the
                ' comparison.
                If s文字関係.RepeatString(Len(value), "0") = value Then Return True Else Return False
            Else
                Return False
            End If
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.ゆうちょ銀行コード_9900 Then
            If "9900" = value Then Return True Else Return False
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.ゆうちょ銀行名カナ_ﾕｳﾁﾖｷﾞﾝｺｳ Then
            If "ﾕｳﾁﾖｷﾞﾝｺｳ" = Trim(value) Then Return True Else Return False
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.数字の1のみOK Then
            If "1" = value Then Return True Else Return False
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.数字の2のみOK Then
            If "2" = value Then Return True Else Return False
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.数字の1または2のみOK Then
            If "1" = value OrElse "2" = value Then Return True Else Return False
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.空白のみOK Then
            ' Blank here means spaces filling the whole field. Empty input passes only when i文字数
            ' is 0.
            If s文字関係.RepeatString(Len(value), " ") = value AndAlso i文字数 = Len(value) Then
                Return True
            Else
                Return False
            End If
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.使用可能文字ならOK Then
            ' The value must not be blank, must be exactly i文字数 long, and f_Find全銀フォーマット上での無効な文字
            ' must return 0.
            If "" <> Trim(value) AndAlso i文字数 = Len(value) Then
                If 0 = c集金代行業者_0基本.f_Find全銀フォーマット上での無効な文字(value) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.空白または使用可能文字ならOK Then
            ' A blank value of any length passes here. A non-blank value must meet the same length
            ' and character test as 使用可能文字ならOK.
            If "" = Trim(value) Then
                Return True
            Else
                If i文字数 = Len(value) Then
                    If 0 = c集金代行業者_0基本.f_Find全銀フォーマット上での無効な文字(value) Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            End If
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.空白以外OK Then
            If "" <> Trim(value) AndAlso i文字数 = Len(value) Then
                Return True
            Else
                Return False
            End If
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.空白または数字ならOK Then
            ' An all-space value must be exactly i文字数 long. An all-digit value is accepted by
            ' Is全部数字 alone, with no length test.
            If s文字関係.RepeatString(Len(value), " ") = value AndAlso i文字数 = Len(value) Then
                Return True
            Else
                If s文字関係.Is全部数字(value) Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.全て数字かつゼロ以外OK Then
            If s文字関係.Is全部数字(value) AndAlso i文字数 = Len(value) Then
                ' The value is converted with ToInt, and one that converts to 0 is rejected. So
                ' with i文字数 = 3, "000" fails.
                If 0 = ToInt(value, False) Then Return False Else Return True
            Else
                Return False
            End If
        End If
        ' The same field has opposite rules by direction. While reconciliation text is being
        ' processed, spaces filling the field fail; on output, only such spaces pass.
        If iチェック内容 = c集金代行業者_0基本.en項目チェック.振替結果_出力時は空白のみOK_入力時は空白NG Then
            If i集金代行業者.Is消込みTextの処理中 Then
                If s文字関係.RepeatString(Len(value), " ") = value AndAlso i文字数 = Len(value) Then
                    Return False
                Else
                    Return True
                End If
            Else
                If s文字関係.RepeatString(Len(value), " ") = value AndAlso i文字数 = Len(value) Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If
        ' Any rule kind not matched above is treated as passing.
        Return True
    End Function

    ''' <summary>
    ''' Pairs the fields inherited from cCashRiyosya with one receivable record, so records can be
    ''' ordered by user data and still be reached afterwards.
    ''' </summary>
    Private Class cソート用_売掛入金データ_利用者キャッシュを継承
        Inherits cCashRiyosya
        Public 売掛入金データ As cV4_データ_売掛入金
    End Class
    Public Class c集金代行業者_エラーチェック情報
        Public isチェックOK As Boolean
        Public エラー_行番号 As Integer
        Public エラー_列番号 As Integer
        Public エラーメッセージ As String
        Public 警告メッセージ As String
        Private mレコード区分 As String
        Private mレコード As String
        Private mレコード行番号 As Integer
        Private mレコード列番号 As Integer
        Private mレコードカラム位置 As Integer
        Private mレコードカラム長 As Integer
        ''' <summary>
        ''' Declared Shadows rather than Overrides, so this text is produced only when called
        ''' through a reference typed as this class. Row and column are padded to two digits, e.g.
        ''' row 5, column 12 gives " 行:05 列:12".
        ''' </summary>
        Public Shadows Function ToString() As String
            Dim s As String = ""
            s = s & "チェック：" & IIf(isチェックOK, "【●】", "【×】")
            If isチェックOK = False Then
                s = s & " 行:" & Format(エラー_行番号, "00") & " 列:" & Format(エラー_列番号, "00") & " ＞" & エラーメッセージ
            End If
            Return s
        End Function
        Public Sub s_チェック開始(ByVal iレコード区分 As String, ByVal iレコード As String, ByVal i行番号 As Integer, ByVal i開始_列番号 As Integer, ByVal i開始_カラム位置 As Integer, ByVal i開始_カラム長 As Integer)
            mレコード区分 = iレコード区分
            mレコード = iレコード
            mレコード行番号 = i行番号
            mレコード列番号 = i開始_列番号
            mレコードカラム位置 = i開始_カラム位置
            mレコードカラム長 = i開始_カラム長

        End Sub
        ''' <summary>
        ''' With the flag set, returns the rest of the record after the current field, e.g. position
        ''' 100 and length 20 give Mid from character 120. Position 101 and length 20 give b = 121
        ''' and an empty string.
        ''' </summary>
        Public Function f_Getフィールド値(Optional ByVal is次カラムは120バイト目までの余白 As Boolean = False) As String
            If is次カラムは120バイト目までの余白 Then
                Dim b = mレコードカラム位置 + mレコードカラム長
                If 120 < b Then Return ""
                Return Mid(mレコード, b)
            Else
                Return Mid(mレコード, mレコードカラム位置, mレコードカラム長)
            End If
        End Function
        ''' <summary>
        ''' Moves the start to just past the current field and counts one more column. From position
        ''' 1 with length 2, a next length of 8 gives position 3, length 8.
        ''' </summary>
        Public Function f_Forward次のフィールドへ(ByVal i次のフィールドの長さ As Integer) As Integer
            mレコードカラム位置 = mレコードカラム位置 + mレコードカラム長
            mレコード列番号 = mレコード列番号 + 1
            mレコードカラム長 = i次のフィールドの長さ
            Return mレコードカラム長
        End Function

        ''' <summary>
        ''' -1 marks that no row or column is attached to a passing result.
        ''' </summary>
        Public Function OK() As c集金代行業者_エラーチェック情報
            isチェックOK = True
            エラー_行番号 = -1
            エラー_列番号 = -1
            Return Me
        End Function
        ''' <summary>
        ''' Row, column and message come from the cursor set by s_チェック開始 and moved by
        ''' f_Forward次のフィールドへ. isメッセージ表示 = False records the error without showing a box.
        ''' </summary>
        Public Function NG(ByVal iメッセージ As String, Optional ByVal isメッセージ表示 As Boolean = True) As c集金代行業者_エラーチェック情報
            isチェックOK = False
            エラー_行番号 = mレコード行番号
            エラー_列番号 = mレコード列番号
            エラーメッセージ = String.Format("{0}行目：{1}{2}", エラー_行番号, mレコード区分, iメッセージ)
            If isメッセージ表示 Then
                MsgBox(エラーメッセージ, MsgBoxStyle.Exclamation)
            End If
            Return Me
        End Function

        ''' <summary>
        ''' Leaves isチェックOK and the error fields unchanged and always shows the message, so a
        ''' warning never turns a result into a failure.
        ''' </summary>
        Public Function WARNING(ByVal iメッセージ As String) As c集金代行業者_エラーチェック情報
            警告メッセージ = String.Format("{0}行目：{1}{2}", mレコード行番号, mレコード区分, iメッセージ)
            MsgBox(警告メッセージ, MsgBoxStyle.Exclamation)
            Return Me
        End Function
    End Class

End Class
