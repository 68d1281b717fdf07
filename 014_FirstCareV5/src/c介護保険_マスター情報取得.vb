''' <summary>
''' Fills in the master service code and service name of a care-insurance record by building a
''' lookup name from the record's flags and finding that name in the master list for its service
''' kind. s_Get介護保険情報_コードと名称 is the only public entry point: it uses the record's service kind as an
''' index into a shared table of handlers and calls the handler stored there. Each handler casts the
''' record to a concrete subclass, clears the error message, and loads the master entries for the
''' service start date and kind. It then assembles a key string piece by piece and scans the
''' entries, comparing the text after each entry's last comma with the key. On a hit it writes the
''' code and name and returns; on a miss or missing care level it leaves a message in _pエラーメッセージ, so
''' callers must check that field.
''' </summary>
Public Class c介護保険_マスター情報取得

    ''' <summary>
    ''' Signature shared by every handler: each one reads flags from the record and writes the
    ''' result back into the same object.
    ''' </summary>
    Private Delegate Sub f_getマスターコードと名称Sub(io介護保険情報 As c介護保険_00基本)

    ''' <summary>
    ''' Table indexed directly by the numeric service kind, five slots per row, so positions 0 to
    ''' 100 exist. Only slots 13, 68, 69, 73, 75, 77 and 79 hold a handler; every other slot is
    ''' Nothing. Slot 69 points to the handler that casts to the preventive short-term class.
    ''' </summary>
    Private Shared m介護保険マスター_コードと名称取得メソッドList() As f_getマスターコードと名称Sub =
    {
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing, 'F相当のため[00_介護保険_10_()_住宅改修については,サービスコードマスターは必要なし。
        Nothing, Nothing,        Nothing,               New f_getマスターコードと名称Sub(AddressOf s_get介護保険情報_コードと名称_13訪問看護_定期巡回), Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               New f_getマスターコードと名称Sub(AddressOf s_get介護保険情報_コードと名称_68小規模多機能_短期利用) , New f_getマスターコードと名称Sub(AddressOf s_get介護保険情報_コードと名称_69小規模多機能_短期利用),
        Nothing, Nothing,        Nothing,               New f_getマスターコードと名称Sub(AddressOf s_get介護保険情報_コードと名称_73小規模多機能)          , Nothing,
        New f_getマスターコードと名称Sub(AddressOf s_get介護保険情報_コードと名称_75予防小規模多機能)          , Nothing,                                                             New f_getマスターコードと名称Sub(AddressOf s_get介護保険情報_コードと名称_77複合型サービス), Nothing, New f_getマスターコードと名称Sub(AddressOf s_get介護保険情報_コードと名称_79看護小規模多機能_短期利用),
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing, Nothing,        Nothing,               Nothing,          Nothing,
        Nothing 'F相当のため[00_介護保険_10_()_住宅改修については,サービスコードマスターは必要なし。
        }

    Public Shared Sub s_Get介護保険情報_コードと名称(io介護保険情報 As c介護保険_00基本)
        ' Precondition: _pサービス種類 must be a kind whose slot in the table holds a handler, because
        ' the entry is invoked with no check for Nothing or range.
        m介護保険マスター_コードと名称取得メソッドList(io介護保険情報._pサービス種類).Invoke(io介護保険情報)
    End Sub
    ''' <summary>
    ''' Key starts as "定期巡回訪看" and gets suffixes in a fixed order: assistant nurse, care level 5,
    ''' then per-day. With all three set the key becomes "定期巡回訪看・准１・介５・日割", which must equal a
    ''' master name exactly.
    ''' </summary>
    Private Shared Sub s_get介護保険情報_コードと名称_13訪問看護_定期巡回(ByVal io介護保険情報 As c介護保険_00基本)

        With DirectCast(io介護保険情報, c介護保険_13訪問看護_定期巡回)
            Dim wMサービスコードList() As String
            ._pエラーメッセージ = ""
            wMサービスコードList = Ver4対応_サービスコード.Get介護保険マスタ(.dbサービス開始日時, CType(._pサービス種類, Integer).ToString) '2017年7月以前は3桁コード。以降は4桁コード

            Dim wキー As String = "定期巡回訪看"

            ' The terminal-care-only key is chosen before the care-level check, so it still
            ' resolves when no care level is set.
            If ._pIsターミナルケアのみ算定 = True Then
                wキー = "訪問看護ターミナルケア加算"
            Else
                ' An empty care level stops here with only the error message set; the code and
                ' name fields are left unchanged.
                If "" = ._pM要介護度 Then
                    ._pエラーメッセージ = "要介護度が未設定"
                    Exit Sub
                End If
                If ._t訪問看護_サービス種別 = en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算 Then
                    wキー = "訪問看護特別指示減算"
                Else
                    'さらに細かく
                    Dim w要介護度 As String : w要介護度 = ""
                    ' Only a full-width "５" anywhere in the care level adds a suffix; every other
                    ' level adds nothing.
                    If InStr(._pM要介護度, "５") > 0 Then w要介護度 = w要介護度 & "・介５"
                    Dim w准看護師 As String : w准看護師 = ""
                    If ._pIs月内で准看護師スケジュールあり Then w准看護師 = "・准１"
                    Dim w日割 As String : w日割 = ""
                    If ._pIs日割タイプ = True Then w日割 = "・日割"

                    wキー = wキー & w准看護師 & w要介護度 & w日割
                End If
            End If

            Dim w要件 As String
            Dim w名称 As String
            ' Entries are comma-separated text, and only the part after the last comma is
            ' compared. The first matching entry in list order wins.
            For Each w要件 In wMサービスコードList
                w名称 = Mid(w要件, InStrRev(w要件, ",") + 1)
                If wキー = w名称 Then
                    ' The code is the first four characters of the matched entry.
                    .dbMサービスコード = Mid(w要件, 1, 4)
                    .dbMサービス名称 = wキー
                    Exit Sub
                End If
            Next
            ' Reached only when no entry matched; the code and name fields keep whatever they held
            ' before.
            ._pエラーメッセージ = "コード不正"
        End With

    End Sub

    Private Shared Sub s_get介護保険情報_コードと名称_77複合型サービス(ByVal io介護保険情報 As c介護保険_00基本)

        With DirectCast(io介護保険情報, c介護保険_77複合型サービス)
            Dim wMサービスコードList() As String
            ._pエラーメッセージ = ""
            wMサービスコードList = Ver4対応_サービスコード.Get介護保険マスタ(.dbサービス開始日時, CType(._pサービス種類, Integer).ToString) '2017年7月以前は3桁コード。以降は4桁コード


            Dim wキー As String = "看護小規模"
            Dim w同一建物１or２ As String

            ' Terminal care and initial addition are checked before the care level, so both keys
            ' resolve even with an empty care level.
            If ._pIsターミナルケアのみ算定 = True Then
                wキー = "看護小規模ターミナルケア加算"
            ElseIf ._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.初期加算 Then
                wキー = "看護小規模初期加算"
            Else
                ' Suffix "２" when cVal.Isあり reports a value in dbM同一居住減算, otherwise "１". The
                ' special-instruction and medical-reduction keys below discard this prefix
                ' entirely.
                w同一建物１or２ = "１" : If cVal.Isあり(.dbM同一居住減算) = True Then w同一建物１or２ = "２"
                wキー = wキー & w同一建物１or２

                If "" = ._pM要介護度 Then
                    ._pエラーメッセージ = "要介護度が未設定"
                    Exit Sub
                End If

                If ._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.訪問看護特別指示減算 Then
                    ' Mid with start Len gives the last character of the care level, so "要介護３"
                    ' contributes "３".
                    wキー = "看護小規模訪問看護特別指示減算" & Mid(._pM要介護度, Len(._pM要介護度))
                ElseIf ._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.医療訪問看護減算日割 Then
                    wキー = "看護小規模医療訪問看護減算" & Mid(._pM要介護度, Len(._pM要介護度)) & "日割"
                Else
                    'さらに細かく
                    '看護小規模初期加算,看護小規模訪問看護特別指示減算,看護小規模ターミナルケア加算

                    wキー = wキー & Mid(._pM要介護度, Len(._pM要介護度))
                    ' Only one of over-capacity ("超") and staff shortage ("欠") is used, and "超"
                    ' wins when dbM減算区分 contains both.
                    Dim w定員超人員欠員 As String : w定員超人員欠員 = ""
                    If InStr(.dbM減算区分, "超") > 0 Then
                        w定員超人員欠員 = "・定超"
                    ElseIf InStr(.dbM減算区分, "欠") > 0 Then
                        w定員超人員欠員 = "・人欠"
                    End If

                    Dim w過少 As String : w過少 = ""

                    If cVal.Isあり(.dbM過少サービス減算) = True Then
                        w過少 = "・過少"
                    End If


                    Dim wサテ未 As String : wサテ未 = ""
                    If cVal.Isあり(.dbMサテライト体制未整備減算) = True Then
                        wサテ未 = "・サ未"
                    End If


                    ' Per-day names in the master use shortened suffixes. For example, level
                    ' "要介護３", over capacity, under-service and per-day gives "看護小規模１３・超・少・日割"
                    ' rather than "・定超・過少".
                    Dim w日割 As String : w日割 = ""
                    If ._pIs日割タイプ = True Then
                        w日割 = "・日割"
                        If "" <> w過少 Then
                            w過少 = "・少"
                        End If
                        If 0 < InStr(w定員超人員欠員, "超") Then
                            w定員超人員欠員 = "・超"
                        ElseIf 0 < InStr(w定員超人員欠員, "欠") Then
                            w定員超人員欠員 = "・欠"
                        End If
                    End If

                    ' Suffix order is capacity, under-service, satellite, per-day; any other order
                    ' would miss the master name.
                    wキー = wキー & w定員超人員欠員 & w過少 & wサテ未 & w日割
                End If
            End If

            Dim w要件 As String
            Dim w名称 As String
            For Each w要件 In wMサービスコードList
                w名称 = Mid(w要件, InStrRev(w要件, ",") + 1)
                If wキー = w名称 Then
                    .dbMサービスコード = Mid(w要件, 1, 4)
                    .dbMサービス名称 = wキー
                    Exit Sub
                End If

            Next
            ._pエラーメッセージ = "コード不正"
        End With

    End Sub

    ''' <summary>
    ''' Key is "短期看護小規模" plus the last care-level character and an optional "・定超" or "・人欠"; there
    ''' are no per-day or under-service suffixes here.
    ''' </summary>
    Private Shared Sub s_get介護保険情報_コードと名称_79看護小規模多機能_短期利用(ByVal io介護保険情報 As c介護保険_00基本)

        With DirectCast(io介護保険情報, c介護保険_79看護小規模多機能_短期利用)
            Dim wMサービスコードList() As String
            ._pエラーメッセージ = ""
            wMサービスコードList = Ver4対応_サービスコード.Get介護保険マスタ(.dbサービス開始日時, CType(._pサービス種類, Integer).ToString) '2017年7月以前は3桁コード。以降は4桁コード

            Dim wキー As String = "短期看護小規模"

            ' No early exit: the Else branch holds the whole lookup, so an empty care level skips
            ' the search and keeps only this message.
            If "" = ._pM要介護度 Then
                ._pエラーメッセージ = "要介護度が未設定"
            Else
                wキー = wキー & Mid(._pM要介護度, Len(._pM要介護度))
                Dim w定員超人員欠員 As String : w定員超人員欠員 = ""
                If InStr(.dbM減算区分, "超") > 0 Then
                    w定員超人員欠員 = "・定超"
                ElseIf InStr(.dbM減算区分, "欠") > 0 Then
                    w定員超人員欠員 = "・人欠"
                End If
                wキー = wキー & w定員超人員欠員


                Dim w要件 As String
                Dim w名称 As String
                For Each w要件 In wMサービスコードList
                    w名称 = Mid(w要件, InStrRev(w要件, ",") + 1)
                    If wキー = w名称 Then
                        .dbMサービスコード = Mid(w要件, 1, 4)
                        .dbMサービス名称 = wキー
                        Exit Sub
                    End If

                Next
                ._pエラーメッセージ = "コード不正"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Key is "小規模多機能", then "１" or "２" for same-building, then the last care-level character, then
    ''' the capacity, under-service and per-day suffixes. Initial addition and end-of-life
    ''' coordination use fixed names and skip the care-level check.
    ''' </summary>
    Private Shared Sub s_get介護保険情報_コードと名称_73小規模多機能(ByVal io介護保険情報 As c介護保険_00基本)

        With DirectCast(io介護保険情報, c介護保険_73小規模多機能)
            Dim wMサービスコードList() As String
            ._pエラーメッセージ = ""
            wMサービスコードList = Ver4対応_サービスコード.Get介護保険マスタ(.dbサービス開始日時, CType(._pサービス種類, Integer).ToString) '2017年7月以前は3桁コード。以降は4桁コード


            Dim wキー As String : wキー = "小規模多機能"
            If ._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.初期加算 Then
                wキー = "小規模多機能型居宅介護初期加算"
            ElseIf ._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.看取り Then
                wキー = "小多機能型看取り連携体制加算"
            Else

                ' Same-building suffix is appended before the care-level check, but an empty level
                ' exits immediately, so it has no effect then.
                Dim w同一建物１or２ As String : w同一建物１or２ = "１" : If cVal.Isあり(.dbM同一居住減算) = True Then w同一建物１or２ = "２"
                wキー = wキー & w同一建物１or２

                If "" = ._pM要介護度 Then
                    ._pエラーメッセージ = "要介護度が未設定"
                    Exit Sub
                End If
                wキー = wキー & Mid(._pM要介護度, Len(._pM要介護度))


                Dim w定員超人員欠員 As String : w定員超人員欠員 = ""
                If InStr(.dbM減算区分, "超") > 0 Then
                    w定員超人員欠員 = "・定超"
                ElseIf InStr(.dbM減算区分, "欠") > 0 Then
                    ' Full forms "・定超" and "・人欠" apply only to monthly keys; the per-day branch
                    ' below shortens them to "・超" and "・欠".
                    w定員超人員欠員 = "・人欠"
                End If

                Dim w過少 As String : w過少 = ""

                If cVal.Isあり(.dbM過少サービス減算) = True Then
                    w過少 = "・過少"
                End If

                Dim w日割 As String : w日割 = ""
                If ._pIs日割タイプ = True Then
                    w日割 = "・日割"
                    If "" <> w過少 Then
                        w過少 = "・少"
                    End If
                    If 0 < InStr(w定員超人員欠員, "超") Then
                        w定員超人員欠員 = "・超"
                    ElseIf 0 < InStr(w定員超人員欠員, "欠") Then
                        w定員超人員欠員 = "・欠"
                    End If
                End If
                wキー = wキー & w定員超人員欠員 & w過少 & w日割
            End If

            '照合がちょっと異なる場合があったため。
            Dim w要件 As String
            ' Unlike the other handlers, this search also accepts a Like pattern match when the
            ' key contains "*".
            Dim w名称 As String
            For Each w要件 In wMサービスコードList
                w名称 = Mid(w要件, InStrRev(w要件, ",") + 1)
                If wキー = w名称 OrElse (0 < InStr(wキー, "*") AndAlso w名称 Like wキー) Then
                    .dbMサービスコード = Mid(w要件, 1, 4)
                    ' Stores the master's own name rather than the key, so a pattern match records
                    ' the real entry text.
                    .dbMサービス名称 = w名称
                    Exit Sub
                End If

            Next
            ._pエラーメッセージ = "コード不正"
        End With

    End Sub

    ''' <summary>
    ''' Casts to the same class used for kind 73 and reads the same fields, but builds keys with the
    ''' "予" names.
    ''' </summary>
    Private Shared Sub s_get介護保険情報_コードと名称_75予防小規模多機能(ByVal io介護保険情報 As c介護保険_00基本)

        With DirectCast(io介護保険情報, c介護保険_73小規模多機能)
            Dim wMサービスコードList() As String
            ._pエラーメッセージ = ""
            wMサービスコードList = Ver4対応_サービスコード.Get介護保険マスタ(.dbサービス開始日時, CType(._pサービス種類, Integer).ToString) '2017年7月以前は3桁コード。以降は4桁コード

            Dim wキー As String : wキー = "予小規模多機能"
            If ._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.初期加算 Then
                wキー = "予小多機能居宅介護初期加算"
            Else

                Dim w同一建物１or２ As String : w同一建物１or２ = "１" : If cVal.Isあり(.dbM同一居住減算) = True Then w同一建物１or２ = "２"
                wキー = wキー & w同一建物１or２

                If "" = ._pM要介護度 Then
                    ._pエラーメッセージ = "要介護度が未設定"
                    Exit Sub
                End If
                wキー = wキー & Mid(._pM要介護度, Len(._pM要介護度))


                ' Short suffixes "・超" and "・欠" are used even for monthly keys here, unlike kind
                ' 73.
                Dim w定員超人員欠員 As String : w定員超人員欠員 = ""
                If InStr(.dbM減算区分, "超") > 0 Then
                    w定員超人員欠員 = "・超"
                ElseIf InStr(.dbM減算区分, "欠") > 0 Then
                    w定員超人員欠員 = "・欠"
                End If

                Dim w過少 As String : w過少 = ""

                If cVal.Isあり(.dbM過少サービス減算) = True Then
                    w過少 = "・過少"
                End If

                Dim w日割 As String : w日割 = ""
                If ._pIs日割タイプ = True Then
                    w日割 = "・日割"
                    If "" <> w過少 Then
                        w過少 = "・少"
                    End If
                    If 0 < InStr(w定員超人員欠員, "超") Then
                        w定員超人員欠員 = "・超"
                        ' Per-day with over capacity or shortage also shortens the prefix. For
                        ' example, level "要支援２", shortage, under-service and per-day gives
                        ' "予小多機能１２・欠・少・日割".
                        wキー = Replace(wキー, "予小規模多機能", "予小多機能")
                    ElseIf 0 < InStr(w定員超人員欠員, "欠") Then
                        w定員超人員欠員 = "・欠"
                        wキー = Replace(wキー, "予小規模多機能", "予小多機能")
                    End If
                End If
                ' The per-day branch can already have rewritten the prefix, so the suffixes are
                ' appended to that rewritten key.
                wキー = wキー & w定員超人員欠員 & w過少 & w日割
            End If

            Dim w要件 As String
            Dim w名称 As String
            For Each w要件 In wMサービスコードList
                w名称 = Mid(w要件, InStrRev(w要件, ",") + 1)
                If wキー = w名称 Then
                    .dbMサービスコード = Mid(w要件, 1, 4)
                    .dbMサービス名称 = wキー
                    Exit Sub
                End If
            Next
            ._pエラーメッセージ = "コード不正"
        End With

    End Sub

    ''' <summary>
    ''' Key is "短期小規模多機能" plus the last care-level character and an optional "・定超" or "・人欠". For
    ''' example, "要介護２" with shortage gives "短期小規模多機能２・人欠".
    ''' </summary>
    Private Shared Sub s_get介護保険情報_コードと名称_68小規模多機能_短期利用(ByVal io介護保険情報 As c介護保険_00基本)

        With DirectCast(io介護保険情報, c介護保険_68小規模多機能_短期利用)
            Dim wMサービスコードList() As String
            ._pエラーメッセージ = ""
            wMサービスコードList = Ver4対応_サービスコード.Get介護保険マスタ(.dbサービス開始日時, CType(._pサービス種類, Integer).ToString) '2017年7月以前は3桁コード。以降は4桁コード


            Dim wキー As String : wキー = "短期小規模多機能"
            ' An empty care level skips the search and leaves only this message, without an early
            ' exit.
            If "" = ._pM要介護度 Then
                ._pエラーメッセージ = "要介護度が未設定"
            Else
                wキー = wキー & Mid(._pM要介護度, Len(._pM要介護度))

                Dim w定員超人員欠員 As String : w定員超人員欠員 = ""
                If InStr(.dbM減算区分, "超") > 0 Then
                    w定員超人員欠員 = "・定超"
                ElseIf InStr(.dbM減算区分, "欠") > 0 Then
                    w定員超人員欠員 = "・人欠"
                End If
                wキー = wキー & w定員超人員欠員

                Dim w要件 As String
                Dim w名称 As String
                For Each w要件 In wMサービスコードList
                    w名称 = Mid(w要件, InStrRev(w要件, ",") + 1)
                    If wキー = w名称 Then
                        .dbMサービスコード = Mid(w要件, 1, 4)
                        .dbMサービス名称 = wキー
                        Exit Sub
                    End If

                Next
                ._pエラーメッセージ = "コード不正"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Handler for slot 69; it builds "予短期小規模多機能" keys and casts to the preventive short-term
    ''' class.
    ''' </summary>
    Private Shared Sub s_get介護保険情報_コードと名称_69小規模多機能_短期利用(ByVal io介護保険情報 As c介護保険_00基本)

        With DirectCast(io介護保険情報, c介護保険_69予防小規模多機能_短期利用)
            Dim wMサービスコードList() As String
            ._pエラーメッセージ = ""
            wMサービスコードList = Ver4対応_サービスコード.Get介護保険マスタ(.dbサービス開始日時, CType(._pサービス種類, Integer).ToString) '2017年7月以前は3桁コード。以降は4桁コード

            Dim wキー As String : wキー = "予短期小規模多機能"
            If "" = ._pM要介護度 Then
                ._pエラーメッセージ = "要介護度が未設定"
            Else
                wキー = wキー & Mid(._pM要介護度, Len(._pM要介護度))
                Dim w定員超人員欠員 As String : w定員超人員欠員 = ""
                If InStr(.dbM減算区分, "超") > 0 Then
                    ' This kind uses the short suffixes "・超" and "・欠", not the "・定超" and "・人欠" of
                    ' kind 68.
                    w定員超人員欠員 = "・超"
                ElseIf InStr(.dbM減算区分, "欠") > 0 Then
                    w定員超人員欠員 = "・欠"
                End If
                wキー = wキー & w定員超人員欠員

                Dim w要件 As String
                Dim w名称 As String
                For Each w要件 In wMサービスコードList
                    w名称 = Mid(w要件, InStrRev(w要件, ",") + 1)
                    If wキー = w名称 Then
                        .dbMサービスコード = Mid(w要件, 1, 4)
                        .dbMサービス名称 = wキー
                        Exit Sub
                    End If

                Next
                ._pエラーメッセージ = "コード不正"
            End If
        End With
    End Sub
End Class
