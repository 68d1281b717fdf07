' Builds and looks up long-term care service codes for service kinds 72, 73, 74 and 68 from the
' care-insurance master returned by Get介護保険マスタ. In that master each row starts with a
' four-character code, and its service name begins at character 12. The InitServiceCodeTable_
' routines scan a kind's rows to the first addition row and copy codes, in a fixed order, into the
' shared Code fields of the matching c月間スケジュール class, so they must run before anything reads those
' fields. Get_74_ServiceCode instead assembles a service name from facility class, minutes,
' support level and reduction marks, then matches it against the master for the start date. The 73
' and 75 lookups only report failure, and s_Get_73_75_プロパティ parses a service name back into its
' attributes.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FcServCommon

Partial Module Ver4対応_サービスコード

    '#####################################################################################################
    '###
    '###     72 認知症対応型通所介護
    '###
    '#####################################################################################################
    Public Sub InitServiceCodeTable_72()

        ' K holds every master row for kind 72 as of the fixed date, and each field below takes
        ' the first four characters of one row.
        Dim K() As String
        K = Get介護保険マスタ(#12/31/2099#, "72")

        Dim i As Integer

        '加算
        For i = 0 To K.Length - 1
            ' Leaves i at the first row containing 加算, and every assignment after this depends on
            ' the master listing the additions in exactly this order, one row per field. If no row
            ' matches, i equals K.Length and the first K(i) raises an index error.
            If 0 < InStr(K(i), "加算") Then Exit For
        Next
        ' Each line reads row i and then advances i, so inserting or removing a field shifts every
        ' later code by one row.
        c月間スケジュール72_認知症通所介護.Code入浴介助加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code生活機能向上連携加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code生活機能向上連携加算２ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code個別機能訓練加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code若年性認知症利用者受入加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code栄養改善加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code栄養スクリーニング加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code口腔機能向上加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code同一建物減算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code送迎減算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Codeサービス提供体制加算Ⅰイ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Codeサービス提供体制加算Ⅰロ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Codeサービス提供体制加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅲ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅳ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅴ = Mid(K(i), 1, 4) : i = i + 1
        ' The _H2903 fields reuse codes already read, shifted one grade (Ⅰ_H2903 gets Ⅱ's code,
        ' Ⅳ_H2903 gets Ⅴ's). They do not advance i, so 特定処遇改善加算Ⅰ reads the row right after
        ' 処遇改善加算Ⅴ.
        c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅱ : c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅲ
        c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅳ : c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール72_認知症通所介護.Code処遇改善加算Ⅴ
        c月間スケジュール72_認知症通所介護.Code特定処遇改善加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール72_認知症通所介護.Code特定処遇改善加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1

    End Sub

    '#####################################################################################################
    '###
    '###     74 介護予防認知症対応型通所介護
    '###
    '#####################################################################################################
    Public Sub Get_74_ServiceCode(ByVal iGenzanKubun As String, ByVal iIsNitijo As Boolean, ByVal iYokaigodo As String,
                                  ByVal iStartTime As DateTime, ByVal iEndTime As DateTime, ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String, ByVal jjV2_詳細_介護予防地域密着通所介護_施設区分 As String)

        ' All outputs start empty, so after an early return the caller sees only oMsg.
        oMeisyo = "" : oCode = "" : oMsg = ""
        Dim Msg As String = ""

        '事業所毎の情報
        Dim ShisetsuKubun As String = jjV2_詳細_介護予防地域密着通所介護_施設区分
        ' Accepts only facility class 1, 2 or 3, and anything else, including text fc.ToInt cannot
        ' read as a number, is rejected before any time check.
        If 1 <> FCLib.fc.ToInt(ShisetsuKubun, False) AndAlso 2 <> FCLib.fc.ToInt(ShisetsuKubun, False) AndAlso 3 <> FCLib.fc.ToInt(ShisetsuKubun, False) Then
            oMsg = "事業所情報の施設区分が未設定か不正(" & ShisetsuKubun & ")"
            Exit Sub
        End If

        '時間数(分)
        Dim iJikan As Integer = Get時間分数_未満か以上(74, iStartTime, iEndTime)
        ' A null start or end date returns with oCode and oMsg both empty, unlike the other early
        ' exits, which set a message.
        If mAdo.isNullDate(iStartTime) Or mAdo.isNullDate(iEndTime) Then Exit Sub
        If iStartTime = iEndTime Then
            oMsg = "開始時間と終了時間が矛盾しています"
            Exit Sub
        End If
        ' Unless iIsNitijo is set, nine hours or more is capped at 539 minutes, which lands in the
        ' ６ band with no extension suffix, so only daily-rate calls reach the ・延 bands.
        If 540 <= iJikan AndAlso Not iIsNitijo Then iJikan = 539 '延長加算以降に日割が該当しないよう制御

        'サービス種類名の取得
        Dim W_Isitekuretakodoka As String = "予防認知通所介護"
        ' Extension or short-time suffix, appended last, after any reduction mark.
        Dim W_Enchoukasan As String = ""

        '施設区分
        If 1 = FCLib.fc.ToInt(ShisetsuKubun, False) Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "Ⅰⅰ"
        ElseIf 2 = FCLib.fc.ToInt(ShisetsuKubun, False) Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "Ⅰⅱ"
        ElseIf 3 = FCLib.fc.ToInt(ShisetsuKubun, False) Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "Ⅱ"
        End If

        '時間区分
        If 120 <= iJikan AndAlso iJikan < 180 Then
            ' Minute bands map to the time digit, and the 2-to-3-hour band reuses digit ２ but adds
            ' ・時減 at the very end. Example: class 3, 150 minutes, 要支援２ and no reduction gives
            ' 予防認知通所介護Ⅱ２２・時減.
            W_Isitekuretakodoka = W_Isitekuretakodoka & "２" : W_Enchoukasan = "・時減"
        ElseIf 180 <= iJikan AndAlso iJikan < 240 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "１"
        ElseIf 240 <= iJikan AndAlso iJikan < 300 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "２"
        ElseIf 300 <= iJikan AndAlso iJikan < 360 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "３"
        ElseIf 360 <= iJikan AndAlso iJikan < 420 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "４"
        ElseIf 420 <= iJikan AndAlso iJikan < 480 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "５"
        ElseIf 480 <= iJikan AndAlso iJikan < 540 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "６"
        ElseIf 540 <= iJikan AndAlso iJikan < 600 Then
            ' From 540 minutes the digit stays ６ and each further hour picks the next ・延 suffix,
            ' from ・延１ up to ・延５ at 780 minutes and above.
            W_Isitekuretakodoka = W_Isitekuretakodoka & "６" : W_Enchoukasan = "・延１"
        ElseIf 600 <= iJikan AndAlso iJikan < 660 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "６" : W_Enchoukasan = "・延２"
        ElseIf 660 <= iJikan AndAlso iJikan < 720 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "６" : W_Enchoukasan = "・延３"
        ElseIf 720 <= iJikan AndAlso iJikan < 780 Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "６" : W_Enchoukasan = "・延４"
        ElseIf 780 <= iJikan Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "６" : W_Enchoukasan = "・延５"
        Else
            ' Reached only below 120 minutes, since the last band has no upper bound.
            oMsg = "指定可能な時間数は２時間以上、１４時間未満です"
            Exit Sub
        End If

        '要介護度
        Select Case iYokaigodo
            ' Only the two support levels are valid, and a care level such as 要介護１ is rejected
            ' here.
            Case "要支援１"
                W_Isitekuretakodoka = W_Isitekuretakodoka & "１"
            Case "要支援２"
                W_Isitekuretakodoka = W_Isitekuretakodoka & "２"
            Case Else
                oMsg = "要介護度が不正(" & iYokaigodo & ")"
                Exit Sub
        End Select

        '人欠,定超
        If 0 < InStr(iGenzanKubun, "欠") Then
            ' 欠 is checked first, so a kubun containing both marks yields only ・人欠, and either
            ' mark also shortens 予防認知 to 予認. Example: class 2, 250 minutes, 要支援１ with 欠 gives
            ' 予認通所介護Ⅰⅱ２１・人欠.
            W_Isitekuretakodoka = W_Isitekuretakodoka & "・人欠"
            W_Isitekuretakodoka = Replace(W_Isitekuretakodoka, "予防認知", "予認")
        ElseIf 0 < InStr(iGenzanKubun, "超") Then
            W_Isitekuretakodoka = W_Isitekuretakodoka & "・定超"
            W_Isitekuretakodoka = Replace(W_Isitekuretakodoka, "予防認知", "予認")
        End If

        '延長
        W_Isitekuretakodoka = W_Isitekuretakodoka & W_Enchoukasan

        ' The master is read as of the start date, so the same name can resolve to a different
        ' code in another period.
        Dim iInfo() As String = Get介護保険マスタ(iStartTime, "74")
        For Each S As String In iInfo
            ' Compares the built name with the whole row text from character 12, so it must match
            ' exactly, and the first matching row wins.
            If W_Isitekuretakodoka = Mid(S, 12) Then
                oCode = Mid(S, 1, 4)
                oMeisyo = W_Isitekuretakodoka
                Exit Sub
            End If
        Next

        ' No row matched, so oCode stays empty and oMsg reports failure.
        Msg = "サービスコード取得不可" : oMsg = Msg
        Exit Sub

    End Sub

    ''' <summary>
    ''' Loads nothing, so calling it changes no table.
    ''' </summary>
    Public Sub InitServiceCodeTable_74()
    End Sub

    '#####################################################################################################
    '###
    '###     73 小規模多機能型居宅介護  75 介護予防小規模多機能型居宅介護
    '###
    '#####################################################################################################
    '### サービス種類に応じてプロパティの情報を設定
    Private Sub s_Get_73_75_プロパティ(ByVal iサービス種類 As Integer, ByVal iサービス名称 As String, _
                                       ByRef o要介護度 As String, ByRef o人欠_定超 As String, ByRef o同一建物居住減算 As String, ByRef o過少サービス減算 As String, ByRef o日割 As String)
        ' These defaults stand when a mark is absent. A service kind other than 73 or 75 returns
        ' with o要介護度 empty and the rest at their defaults.
        o要介護度 = ""
        o人欠_定超 = ""
        o同一建物居住減算 = "1.なし"
        o過少サービス減算 = "1.なし"
        o日割 = "1.なし"
        If iサービス種類 = en.サービス種類.小規模多機能型居宅介護 Then
            o要介護度 = "要介護"
        ElseIf iサービス種類 = en.サービス種類.介護予防小規模多機能型居宅介護 Then
            o要介護度 = "要支援"
        Else
            Exit Sub
        End If

        ' The level digit is the character just before the first ・, or the last character when the
        ' name has none. Example: for kind 73 a name ending in ３・同 gives 要介護３ and 同一建物居住減算 2.あり.
        Dim 位置 As Integer = InStr(iサービス名称, "・")
        Dim iW As String = ""
        If 0 < 位置 Then
            o要介護度 = o要介護度 & Mid(iサービス名称, 位置 - 1, 1)
            iW = Mid(iサービス名称, 位置 - 1 - 1, 1)
        Else
            o要介護度 = o要介護度 & Mid(iサービス名称, Len(iサービス名称), 1)
            iW = Mid(iサービス名称, Len(iサービス名称) - 1, 1)
        End If

        ' Here 超 wins over 欠, the reverse of the order used when building a 74 name.
        If 0 < InStr(iサービス名称, "超") Then
            o人欠_定超 = "定超"
        ElseIf 0 < InStr(iサービス名称, "欠") Then
            o人欠_定超 = "人欠"
        End If

        If 0 < InStr(iサービス名称, "・同") Then
            o同一建物居住減算 = "2.あり"
        End If

        ' A 少 anywhere in the name counts, not only one after a ・.
        If 0 < InStr(iサービス名称, "少") Then
            o過少サービス減算 = "2.あり"
        End If

        If 0 < InStr(iサービス名称, "・日割") Then
            o日割 = "2.あり"
        End If

    End Sub

    ''' <summary>
    ''' Always fails: it calls fc._Assert with False and returns the failure message with empty
    ''' outputs, and none of its input parameters are read.
    ''' </summary>
    Public Sub Get_73_ServiceCode(ByVal isSyokiKasan As Boolean, ByVal iYokaigodo As String,
                              ByVal iGenzanKubun As String,
                              ByVal iHiwariNissu As Integer,
                              ByVal iStartTime As DateTime, ByVal iEndTime As DateTime, ByVal iServiceGenzan As Boolean,
                              ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)

        oMeisyo = "" : oCode = "" : oMsg = ""

        oMsg = ""

        fc._Assert(False, "廃止メソッド Get_73_ServiceCode()を呼び出しました。")
        oMsg = "サービスコード取得不可"

    End Sub

    Public Sub InitServiceCodeTable_73()

        Dim K() As String
        ' Same layout as kind 72, with rows consumed in this exact order from the first 加算 row.
        K = Get介護保険マスタ(#12/31/2099#, "73")

        Dim i As Integer

        '加算
        For i = 0 To K.Length - 1
            If 0 < InStr(K(i), "加算") Then Exit For
        Next
        c月間スケジュール73_小規模多機能.Code中山間地域利用者加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code初期加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code認知症加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code認知症加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code若年性認知症利用者受入加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code看護職員配置加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code看護職員配置加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code看護職員配置加算Ⅲ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code看取り連携体制加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code訪問体制強化加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code総合マネジメント体制強化加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code生活機能向上連携加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code生活機能向上連携加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code栄養スクリーニング加算 = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅰイ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅰロ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Codeサービス提供体制加算Ⅲ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅲ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅳ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅴ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅱ : c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅲ
        c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅳ : c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール73_小規模多機能.Code処遇改善加算Ⅴ
        c月間スケジュール73_小規模多機能.Code特定処遇改善加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code特定処遇改善加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        ' Twenty municipal addition codes follow in sequence, so the master must list all twenty
        ' before the next search.
        c月間スケジュール73_小規模多機能.Code市町村独自加算１ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算２ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算３ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算４ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算５ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算６ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算７ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算８ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算９ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１０ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１１ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１２ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１３ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１４ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１５ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１６ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１７ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１８ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算１９ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール73_小規模多機能.Code市町村独自加算２０ = Mid(K(i), 1, 4) : i = i + 1

        '日割
        For i = i To K.Length - 1
            If 0 < InStr(K(i), "加算") Then Exit For
        Next
        c月間スケジュール73_小規模多機能.Code中山間地域利用者加算日割 = Mid(K(i), 1, 4) : i = i + 1

    End Sub

    ''' <summary>
    ''' Like Get_73_ServiceCode, it always reports failure without reading its inputs.
    ''' </summary>
    Public Sub Get_75_ServiceCode(ByVal isSyokiKasan As Boolean, ByVal iYokaigodo As String,
                              ByVal iGenzanKubun As String,
                              ByVal iHiwariNissu As Integer,
                              ByVal iStartTime As DateTime, ByVal iEndTime As DateTime, ByVal iServiceGenzan As Boolean,
                              ByRef oMeisyo As String, ByRef oCode As String, ByRef oMsg As String)

        oMeisyo = "" : oCode = "" : oMsg = ""

        fc._Assert(False, "廃止メソッド Get_75_ServiceCode()を呼び出しました。")
        oMsg = "サービスコード取得不可"

    End Sub

    ''' <summary>
    ''' Loads nothing, so calling it changes no table.
    ''' </summary>
    Public Sub InitServiceCodeTable_75()
    End Sub

    '#####################################################################################################
    '###
    '###     68は          小規模多機能型居宅介護(短期利用)
    '###     69は 介護予防 小規模多機能型居宅介護(短期利用)
    '###
    '#####################################################################################################
    Public Sub InitServiceCodeTable_68()

        Dim K() As String
        ' Kind 68 rows are read as of the fixed date.
        K = Get介護保険マスタ(#12/31/2099#, "68")

        Dim i As Integer

        '加算
        For i = 0 To K.Length - 1
            ' Unlike 72 and 73, the scan also stops at a 減算 row, so whichever word appears first
            ' marks the start of the fixed sequence.
            If 0 < InStr(K(i), "加算") OrElse 0 < InStr(K(i), "減算") Then Exit For
        Next
        c月間スケジュール68_小規模多機能_短期利用.Code生活機能向上連携加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Code生活機能向上連携加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅰイ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅰロ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Codeサービス提供体制加算Ⅲ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅲ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅳ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅴ = Mid(K(i), 1, 4) : i = i + 1
        ' Same one-grade shift as the other tables, without consuming rows, so 特定処遇改善加算Ⅰ takes the
        ' row after 処遇改善加算Ⅴ.
        c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅰ_H2903 = c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅱ : c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅱ_H2903 = c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅲ
        c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅲ_H2903 = c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅳ : c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅳ_H2903 = c月間スケジュール68_小規模多機能_短期利用.Code処遇改善加算Ⅴ
        c月間スケジュール68_小規模多機能_短期利用.Code特定処遇改善加算Ⅰ = Mid(K(i), 1, 4) : i = i + 1
        c月間スケジュール68_小規模多機能_短期利用.Code特定処遇改善加算Ⅱ = Mid(K(i), 1, 4) : i = i + 1

    End Sub

    ''' <summary>
    ''' Loads nothing, so calling it changes no table.
    ''' </summary>
    Public Sub InitServiceCodeTable_69()
    End Sub

End Module
