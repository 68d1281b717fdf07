' Decides whether a value chosen for one add-or-subtract column may be stored on one row of the
' monthly schedule list, returning True to accept it and False to refuse it. The single function
' runs a chain of rule groups keyed on the row's service type, the service type selected on the
' screen, the column's heading and schedule property name, and the new value. It pulls office
' settings from mCashManager, bath and training records from the row, and sibling column values
' from the schedule by reflection. Each refusal is worded with a row label and either written to
' oMsg or shown in a message box. For some rehabilitation rules, holding Shift lets the value
' through after the message.
Imports FCLib

Partial Public Class c実績管理_サービス提供_V6_加算設定と表示
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' Callers that pass a string for oMsg receive the reason text and no dialog appears; when oMsg
    ''' is left out it stays Nothing and each refusal shows a MsgBox instead. Most checks read value
    ''' as a number through fc.ToInt, where 2 stands for 'あり' in the bath and strengthening rules,
    ''' and 1 or below takes the release path near the end.
    ''' </summary>
    Private Function f_is加算設定_可能(ByVal i一覧行データ As c一覧表示_データクラス, ByVal i列_加減算_項目 As c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目, Optional ByRef oMsg As String = Nothing, Optional value As String = Nothing) As Boolean
        ' Reset on every call, and no branch below sets it again, so after this function it is
        ' False whatever the outcome.
        mIs短期集中リハ加算_三ヶ月以内を強制で選択する = False   'その時（エラーになる時）の特殊設定（短期集中のエラー時に解消方法）
        Dim ret As Boolean = True
        ' Label that starts every message: the user's name with 'さん' on page 0, otherwise the era
        ' month/day of the service start. IIf evaluates both branches, so the date is formatted
        ' even when the name is used.
        Dim s日付 As String = CStr(IIf(0 = Run.PageNo, i一覧行データ.利用者キャッシュデータ.simei & " さん", FCLib.fc.d日付関係.和暦MD(i一覧行データ.月間スケジュール.サービス開始日時, False) & ""))

        ' Nothing compares equal to "" in Visual Basic, so this block runs only when a value is
        ' actually supplied. For service type 76 the three conditions are tested in order, and the
        ' first one that fails ends the call with its own reason.
        If value <> "" Then
            If i一覧行データ.月間スケジュール.Intサービス種類 = 76 Then
                Dim msg As String = ""
                ' Only 訪問介護看護費区分 2 passes; the reason words go into msg and are then wrapped with
                ' the row label and the column heading.
                If 2 = fc.ToInt(i一覧行データ.月間スケジュール.対象_76_訪問介護看護_訪問介護看護費区分, False) Then
                Else
                    msg &= "訪問介護看護費区分が <Ⅰ（２）> でない"
                    msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg & "ため設定できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                End If
                If 3 = fc.ToInt(i一覧行データ.月間スケジュール.対象_7X_小規模多機能_サービス種別, False) OrElse 1 = fc.ToInt(i一覧行データ.月間スケジュール.対象_7X_小規模多機能_サービス種別, False) Then
                Else
                    ' The enum name of the current サービス種別 is quoted so the message shows which
                    ' kind blocked the setting; only kinds 1 and 3 pass.
                    msg &= " サービスの種別が <" & en.enumToString(CType(fc.ToInt(i一覧行データ.月間スケジュール.対象_7X_小規模多機能_サービス種別, False), en.定期巡回随時訪問介護看護サービス種別), False) & "> の"
                    msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg & "ため設定できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                End If
                If i一覧行データ.月間スケジュール.対象_76_訪問介護看護_看護サービス Then
                Else
                    msg &= "サービス内容が <看護サービス> でない"
                    msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg & "ため設定できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                End If
            End If
        End If
        ' For service type 13 rows with a non-zero サービス種別, the 居住減算 and 複数名訪問 columns are refused
        ' for any value, including clearing, because this check runs before the value is looked
        ' at.
        If i一覧行データ.月間スケジュール.Intサービス種類 = 13 Then
            If 0 <> fc.ToInt(i一覧行データ.月間スケジュール.対象_13_サービス種別, False) Then
                If 0 < InStr(i列_加減算_項目.見出し名, "居住減算") Then
                    Dim msg As String = "「定期巡回の訪問看護サービス」"
                    msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg & "のため設定できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                End If
                If 0 < InStr(i列_加減算_項目.見出し名, "複数名訪問") Then
                    Dim msg As String = "「定期巡回の訪問看護サービス」"
                    msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg & "のため設定できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.Exclamation)
                    End If
                    Return False
                End If
            End If
        End If
        ' Bath columns are checked only when the selected service is 15, 72, 16 or 78 and the row
        ' itself is not type 65, not type 66 and not a 総合事業 day service.
        If 0 < InStr(i列_加減算_項目.見出し名, "入浴") Then
            If 15 = f_get選択中_サービス種類() OrElse 72 = f_get選択中_サービス種類() OrElse 16 = f_get選択中_サービス種類() OrElse 78 = f_get選択中_サービス種類() Then
                If 65 <> i一覧行データ.月間スケジュール.Intサービス種類 AndAlso c請求_基本.is総合事業_通所型(i一覧行データ.月間スケジュール.対象_サービス種類) = False AndAlso 66 <> i一覧行データ.月間スケジュール.Intサービス種類 Then
                    ' Only value 2 counts as 'あり'; every other value goes to the 'なし' rule below.
                    If 2 = fc.ToInt(value, False) Then 'あり
                        Dim b事業所体制なし As Boolean = False
                        Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                        ' The office's bath-assistance setting is looked up by the row's service
                        ' type and the service's year-month as an integer; any setting other than
                        ' 2 counts as no system.
                        If 2 <> fc.ToInt(c.f_Get事象優先_事業所体制_通所系_入浴介助体制(i一覧行データ.月間スケジュール.Intサービス種類, fc.d日付関係.西暦YM_Int(i一覧行データ.月間スケジュール.サービス開始日時), False), False) Then
                            b事業所体制なし = True
                        End If
                        ' Without a bath record the value is accepted even when the office has no
                        ' system. With a record, 'あり' needs both the system and a record of '実施'.
                        ' The system message replaces the record message when both apply.
                        If i一覧行データ.入浴記録データ Is Nothing OrElse (Not b事業所体制なし AndAlso i一覧行データ.入浴記録データ.入浴実施 = "実施") Then
                        Else
                            Dim msg As String = "記録「" & i一覧行データ.入浴記録データ.入浴実施 & "」"
                            If b事業所体制なし Then
                                msg = "事業所体制「なし」"
                            End If
                            msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg & "のため、<あり>に設定できません。"
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.Exclamation)
                            End If
                            Return False
                        End If
                    Else    'なし
                        ' Clearing is refused only when a bath record exists and says something
                        ' other than '未実施'.
                        If i一覧行データ.入浴記録データ Is Nothing OrElse i一覧行データ.入浴記録データ.入浴実施 = "未実施" Then
                        Else
                            Dim msg As String = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、記録「" & i一覧行データ.入浴記録データ.入浴実施 & "」のため、<なし>に設定できません。"
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.Exclamation)
                            End If
                            Return False
                        End If
                    End If
                End If
            End If
        End If
        ' Both strengthening additions share these rules, and values other than 2 are not checked.
        ' For selected service 15, 'あり' needs 施設区分 5; for 78, it needs the office to be 療養型通所介護.
        If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "個別送迎体制強化加算") OrElse 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "入浴介助体制強化加算") Then  '個別送迎体制強化加算 
            If 15 = f_get選択中_サービス種類() Then
                If 65 <> i一覧行データ.月間スケジュール.Intサービス種類 AndAlso c請求_基本.is総合事業_通所型(i一覧行データ.月間スケジュール.対象_サービス種類) = False Then
                    If 2 = fc.ToInt(value, False) Then 'あり
                        Dim b施設区分が規模型通所介護だから As Boolean = False
                        Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                        ' 施設区分 is taken at the service start; any value other than 5 is quoted in
                        ' the refusal.
                        Dim s施設等の区分 As String = c.詳細_通所介護_施設区分(i一覧行データ.月間スケジュール.サービス開始日時, False)
                        If fc.ToInt(s施設等の区分, False) = 5 Then
                        Else
                            b施設区分が規模型通所介護だから = True
                        End If
                        Dim msg As String = ""
                        If b施設区分が規模型通所介護だから Then
                            msg = "施設等の区分が「" & s施設等の区分 & "」のため設定できません。"
                        Else

                        End If
                        If msg <> "" Then
                            msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.Exclamation)
                            End If
                            Return False
                        End If
                    Else    'なし
                    End If
                End If
            End If
            If 78 = f_get選択中_サービス種類() Then
                If 2 = fc.ToInt(value, False) Then 'あり
                    Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                    Dim bは療養通所介護 As Boolean = c.詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護
                    Dim msg As String = ""
                    If bは療養通所介護 Then
                        msg = ""
                    Else
                        msg = "施設区分が「療養型通所介護」でないため設定できません。"
                    End If
                    If msg <> "" Then
                        msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg
                        If oMsg IsNot Nothing Then
                            oMsg = msg
                        Else
                            MsgBox(msg, MsgBoxStyle.Exclamation)
                        End If
                        Return False
                    End If
                Else    'なし
                End If
            End If
        End If
        ' This is the reverse of the rule above: 'あり' is refused when 施設区分 is 5 for service 15,
        ' and when the office is 療養型通所介護 for service 78.
        If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "中重度者ケア体制加算") Then  '中重度者ケア体制加算 
            If 15 = f_get選択中_サービス種類() Then
                If 65 <> i一覧行データ.月間スケジュール.Intサービス種類 AndAlso c請求_基本.is総合事業_通所型(i一覧行データ.月間スケジュール.対象_サービス種類) = False Then
                    If 2 = fc.ToInt(value, False) Then 'あり
                        Dim b規模型だから As Boolean = False
                        Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                        Dim s施設等の区分 As String = c.詳細_通所介護_施設区分(i一覧行データ.月間スケジュール.サービス開始日時, False)
                        If fc.ToInt(s施設等の区分, False) = 5 Then
                            b規模型だから = True
                        Else

                        End If
                        Dim msg As String = ""
                        If b規模型だから Then
                            msg = "施設等の区分が「" & s施設等の区分 & "」のため設定できません。"
                        Else

                        End If
                        If msg <> "" Then
                            msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.Exclamation)
                            End If
                            Return False
                        End If
                    Else    'なし
                    End If
                End If
            End If
            If 78 = f_get選択中_サービス種類() Then
                If 2 = fc.ToInt(value, False) Then 'あり
                    Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                    Dim b療養型通所介護なら As Boolean = c.詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護
                    Dim msg As String = ""
                    If b療養型通所介護なら Then
                        msg = "施設区分が「療養型通所介護」のため設定できません。"
                    Else
                        msg = ""
                    End If
                    If msg <> "" Then
                        msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg
                        If oMsg IsNot Nothing Then
                            oMsg = msg
                        Else
                            MsgBox(msg, MsgBoxStyle.Exclamation)
                        End If
                        Return False
                    End If
                Else    'なし
                End If
            End If
        End If

        ' Training columns: values of 2 or more must match the row's training record, and lower
        ' values are refused while that record shows a value above 1.
        If 0 < InStr(i列_加減算_項目.見出し名, "訓練") Then     '機能訓練
            If 15 = f_get選択中_サービス種類() OrElse 72 = f_get選択中_サービス種類() OrElse 78 = f_get選択中_サービス種類() Then
                If 65 <> i一覧行データ.月間スケジュール.Intサービス種類 AndAlso c請求_基本.is総合事業_通所型(i一覧行データ.月間スケジュール.対象_サービス種類) = False AndAlso 66 <> i一覧行データ.月間スケジュール.Intサービス種類 Then
                    If 2 <= fc.ToInt(value, False) Then
                        Dim b事業所体制なし As Boolean = False
                        Dim c As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                        ' A 個別機能訓練体制 setting of 1 or below counts as no system.
                        If 1 >= fc.ToInt(c.f_Get事象優先_事業所体制_通所介護_個別機能訓練体制(i一覧行データ.月間スケジュール.Intサービス種類, fc.d日付関係.西暦YM_Int(i一覧行データ.月間スケジュール.サービス開始日時), False), False) Then
                            b事業所体制なし = True
                        End If
                        Dim msg As String = ""
                        ' With no training record the value passes without any check. With a
                        ' record, a missing system refuses the value; otherwise it must equal
                        ' 機能訓練加算を算定 exactly, so value 3 against a record of 2 is refused.
                        If i一覧行データ.訓練記録データ Is Nothing Then
                        Else
                            If b事業所体制なし Then
                                msg = "事業所体制「なし」のため、<なし以外>に設定できません。"
                            Else
                                If fc.ToInt(value, False) <> fc.ToInt(i一覧行データ.訓練記録データ.機能訓練加算を算定, False) Then
                                    msg = "記録「" & i一覧行データ.訓練記録データ.機能訓練加算を算定 & "」と同じ値のみ設定できます。"
                                End If
                            End If
                        End If
                        If msg <> "" Then
                            msg = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.Exclamation)
                            End If
                            Return False
                        End If

                    Else    'なし
                        ' A record of 2 blocks setting 1, while a record of 1 or no record lets it
                        ' pass.
                        If i一覧行データ.訓練記録データ Is Nothing OrElse fc.ToInt(i一覧行データ.訓練記録データ.機能訓練加算を算定, False) <= 1 Then
                        Else
                            Dim msg As String = s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、記録「" & i一覧行データ.訓練記録データ.機能訓練加算を算定 & "」のため、<なし>に設定できません。"
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.Exclamation)
                            End If
                            Return False
                        End If
                    End If
                End If
            End If
        End If

        ' Values of 1 or below end the function here. Apart from the emergency case below, they
        ' are always accepted, and none of the later eligibility rules run.
        If 1 >= fc.ToInt(value, False) Then
            ' Home-visit emergency column on a service whose code name contains both the
            ' full-width '０' and '生'. The current value is read from the schedule property named
            ' by the column, and if it is 2 the column cannot be released. GetProperty returns
            ' Nothing for an unknown name, so スケジュール_プロパティ名 must name a public property of the
            ' schedule, or GetValue fails.
            If 11 = i列_加減算_項目.サービス種類_居宅 AndAlso 0 < InStr(i列_加減算_項目.見出し名, "緊急") AndAlso 0 < InStr(i一覧行データ.月間スケジュール.対象_サービスコード名称, "０") AndAlso 0 < InStr(i一覧行データ.月間スケジュール.対象_サービスコード名称, "生") Then
                Dim info As System.Reflection.PropertyInfo = i一覧行データ.月間スケジュール.GetType().GetProperty(i列_加減算_項目.スケジュール_プロパティ名)
                Dim s現在値 As String = CStr(info.GetValue(i一覧行データ.月間スケジュール, Nothing))
                If 2 = fc.ToInt(s現在値, False) Then
                    Dim msg As String = "" & s日付 & "の『" & FCLib.fc.d日付関係.時間HM(i一覧行データ.月間スケジュール.サービス開始日時, False) & "-" & FCLib.fc.d日付関係.時間HM(i一覧行データ.月間スケジュール.サービス終了日時, False) & " " & i一覧行データ.月間スケジュール.対象_サービスコード名称 & "』の「" & i列_加減算_項目.見出し名 & "」を解除できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.OkOnly)
                    End If
                    Return False
                End If
            End If
            Return True
        Else
            ' From here on, value is above 1. oMsg is cleared first so a caller reusing its
            ' variable gets an empty reason when the value is accepted.
            If oMsg IsNot Nothing Then
                oMsg = ""
            End If
            ' The next three checks only set ret. In MsgBox mode each failing check shows its own
            ' box; in oMsg mode the last failure's text is kept. The early return after them stops
            ' all further checks. A サービス種類_予防 of 0 refuses prevention users, judged from the row's
            ' 被保険者証データ.
            If 0 = i列_加減算_項目.サービス種類_予防 Then
                If i一覧行データ.被保険者証データ.IsYobo Then
                    Dim msg As String = "予防の" & s日付 & "に対しては「" & i列_加減算_項目.見出し名 & "」を設定できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.OkOnly)
                    End If
                    ret = False
                End If
            End If
            ' An empty 総合事業 entry refuses the item for 事業対象者.
            If "" = i列_加減算_項目.サービス種類_総合事業 Then
                If i一覧行データ.被保険者証データ.IsJigyoTaisyo Then
                    Dim msg As String = "事業対象者の" & s日付 & "に対しては「" & i列_加減算_項目.見出し名 & "」を設定できません。"
                    If oMsg IsNot Nothing Then
                        oMsg = msg
                    Else
                        MsgBox(msg, MsgBoxStyle.OkOnly)
                    End If
                    ret = False
                End If
            End If
            ' A 居宅 entry of 0 refuses the item unless the insurance card in force at the service
            ' start is prevention or 事業対象者. This card is fetched from the user cache by date
            ' rather than taken from the row.
            If 0 = i列_加減算_項目.サービス種類_居宅 Then
                If Not i一覧行データ.利用者キャッシュデータ.GetHokensyoInf(i一覧行データ.月間スケジュール.サービス開始日時, True, "").IsYobo Then
                    If Not i一覧行データ.利用者キャッシュデータ.GetHokensyoInf(i一覧行データ.月間スケジュール.サービス開始日時, True, "").IsJigyoTaisyo Then
                        Dim msg As String = "居宅の" & s日付 & "に対しては「" & i列_加減算_項目.見出し名 & "」を設定できません。"
                        If oMsg IsNot Nothing Then
                            oMsg = msg
                        Else
                            MsgBox(msg, MsgBoxStyle.OkOnly)
                        End If
                        ret = False
                    End If
                End If
            End If
            If ret = False Then Return ret
            ' 送迎減算 and 同一建物減算 may not both be above 1 on the same schedule for row types 15, 16,
            ' 72, 74 and 78. Every other such column in the selected service's item list is read
            ' by reflection and compared.
            If 0 < InStr(i列_加減算_項目.見出し名, "送迎減算") OrElse 0 < InStr(i列_加減算_項目.見出し名, "同一建物減算") Then
                If 15 = i一覧行データ.月間スケジュール.Intサービス種類 OrElse 16 = i一覧行データ.月間スケジュール.Intサービス種類 OrElse 72 = i一覧行データ.月間スケジュール.Intサービス種類 OrElse 74 = i一覧行データ.月間スケジュール.Intサービス種類 OrElse 78 = i一覧行データ.月間スケジュール.Intサービス種類 Then
                    If 1 < fc.ToInt(value, False) Then
                        Dim l加減算_項目_List As c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() = f_get加減算_項目List(f_get選択中_サービス種類())
                        For Each c加減算_項目 As c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目 In l加減算_項目_List
                            If 0 < InStr(c加減算_項目.見出し名, "送迎減算") OrElse 0 < InStr(c加減算_項目.見出し名, "同一建物減算") Then
                                If i列_加減算_項目.スケジュール_プロパティ名 <> c加減算_項目.スケジュール_プロパティ名 Then
                                    Dim info As System.Reflection.PropertyInfo = i一覧行データ.月間スケジュール.GetType().GetProperty(c加減算_項目.スケジュール_プロパティ名)
                                    Dim s設定値 As String
                                    s設定値 = CStr(info.GetValue(i一覧行データ.月間スケジュール, Nothing))
                                    ' A property value of Nothing is treated as not set.
                                    If s設定値 IsNot Nothing AndAlso 1 < fc.ToInt(s設定値, False) Then
                                        Dim msg As String = String.Format("「{0}」と「{1}」が同時に指定されています。", "同一建物減算", "送迎減算") & vbCrLf & "どちらか一方を指定してください。"
                                        ' Either way the value is refused. The loop keeps going
                                        ' after a hit, so each conflicting item can raise the message.
                                        If oMsg IsNot Nothing Then
                                            ' The oMsg text differs from the dialog text: it
                                            ' carries the row label and has no second line.
                                            oMsg = s日付 & "に対しては" & String.Format("「{0}」と「{1}」を同時に設定できません。", "同一建物減算", "送迎減算")
                                        Else
                                            MsgBox(msg, MsgBoxStyle.OkOnly)
                                        End If
                                        ret = False
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If
            End If
            ' For row type 15, an office that counts as 療養型通所介護 refuses bath, training, nutrition,
            ' oral and dementia columns. Bath is matched on the property name and the others on
            ' the heading.
            If 15 = i一覧行データ.月間スケジュール.Intサービス種類 Then
                '通所_入浴_種類_単独 , 個別機能訓練,栄養改善, 口腔機能, 認知症 
                If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "対象_通所_入浴") OrElse 0 < InStr(i列_加減算_項目.見出し名, "機能訓練") OrElse 0 < InStr(i列_加減算_項目.見出し名, "栄養改善") OrElse 0 < InStr(i列_加減算_項目.見出し名, "口腔機能") OrElse 0 < InStr(i列_加減算_項目.見出し名, "認知症加算") Then
                    Dim c事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                    If c事業所.詳細_通所介護_施設区分_優先_療養型通所介護 Then
                        If 1 < fc.ToInt(value, False) Then
                            Dim msg As String = "療養型通所介護に対しては「" & i列_加減算_項目.見出し名 & "」を設定できません。"
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.OkOnly)
                            End If
                            ret = False
                        End If
                    End If
                End If
            End If
            ' Same rule for row type 78, using the 地域密着型 form of the office's facility flag.
            If 78 = i一覧行データ.月間スケジュール.Intサービス種類 Then
                '通所_入浴_種類_単独 , 個別機能訓練,栄養改善, 口腔機能, 認知症 
                If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "対象_通所_入浴") OrElse 0 < InStr(i列_加減算_項目.見出し名, "機能訓練") OrElse 0 < InStr(i列_加減算_項目.見出し名, "栄養改善") OrElse 0 < InStr(i列_加減算_項目.見出し名, "口腔機能") OrElse 0 < InStr(i列_加減算_項目.見出し名, "認知症加算") Then
                    Dim c事業所 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(i一覧行データ.月間スケジュール.FK_サービス事業所)
                    If c事業所.詳細_78_地域密着型通所介護_施設区分_優先_療養型通所介護 Then
                        If 1 < fc.ToInt(value, False) Then
                            Dim msg As String = "療養型通所介護に対しては「" & i列_加減算_項目.見出し名 & "」を設定できません。"
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.OkOnly)
                            End If
                            ret = False
                        End If
                    End If
                End If
            End If
            ' Rules for selected service 11. A 通院乗降 schedule cannot take any column whose property
            ' name contains '二人'.
            If 11 = f_get選択中_サービス種類() Then
                If i一覧行データ.月間スケジュール.Is通院乗降 Then
                    If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "二人") Then
                        Dim msg As String = "" & s日付 & "の通院乗降のスケジュールには設定できません。"
                        If oMsg IsNot Nothing Then
                            oMsg = msg
                        Else
                            MsgBox(msg, MsgBoxStyle.OkOnly)
                        End If
                        ret = False
                    End If
                End If
                ' Emergency columns need '身' in the service code name. The message names 通院乗降 when
                ' the schedule is one and otherwise calls it 生活援助のみ.
                If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "緊急") Then
                    If 0 >= InStr(i一覧行データ.月間スケジュール.対象_サービスコード名称, "身") Then
                        Dim msg As String = "" & s日付 & "の" & CStr(IIf(i一覧行データ.月間スケジュール.Is通院乗降, "通院乗降", "生活援助のみ")) & "のスケジュールには設定できません。"
                        If oMsg IsNot Nothing Then
                            oMsg = msg
                        Else
                            MsgBox(msg, MsgBoxStyle.OkOnly)
                        End If
                        ret = False
                    End If
                End If
                ' For 総合事業 home-visit rows, value 3 of 居住減算 is refused. For target months below
                ' the threshold in the code, value 3 of 機能向上 is refused too. When both apply, the
                ' 機能向上 text wins because it is assigned last, and either way the call ends at
                ' once.
                If c請求_基本.is総合事業_訪問型(i一覧行データ.月間スケジュール.対象_サービス種類) Then
                    Dim s無効文字列 As String = ""
                    If 0 < InStr(i列_加減算_項目.見出し名, "居住減算") AndAlso 3 = fc.ToInt(value, False) Then
                        s無効文字列 = "居住減算「減算２」を設定できません。"
                    End If
                    If _p対象年月 < 201810 Then
                        If 0 < InStr(i列_加減算_項目.見出し名, "機能向上") AndAlso 3 = fc.ToInt(value, False) Then
                            s無効文字列 = "機能向上「Ⅰ」を設定できません。"
                        End If
                    End If
                    If s無効文字列 <> "" Then
                        Dim msg As String = "予防の" & s日付 & "に対しては、" & s無効文字列
                        If oMsg IsNot Nothing Then
                            oMsg = msg
                        Else
                            MsgBox(msg, MsgBoxStyle.Exclamation)
                        End If
                        Return False
                    End If
                End If
            ElseIf 13 = f_get選択中_サービス種類() OrElse 63 = f_get選択中_サービス種類() Then
                ' For selected service 13 or 63, a value containing '准' on a 資格者区分 column is
                ' refused when the schedule's 資格者区分 contains '療法士'.
                If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "資格者区分") AndAlso 0 < InStr(value, "准") Then
                    If 0 < InStr(i一覧行データ.月間スケジュール.対象_13_資格者区分, "療法士") Then
                        Dim msg As String = "" & s日付 & "の「理学療法士等」のスケジュールには設定できません。"
                        If oMsg IsNot Nothing Then
                            oMsg = msg
                        Else
                            MsgBox(msg, MsgBoxStyle.OkOnly)
                        End If
                        ret = False
                    End If
                End If
                ' The multi-person check runs only if nothing above has refused the value. Values
                ' 3 and 5 need at least 30 minutes, measured from the first two characters of the
                ' service type code and the start and end times. A schedule that measures 25 is
                ' refused; one that measures 30 passes.
                If ret = True Then
                    If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "複数名") Then
                        If 3 = fc.ToInt(value, False) OrElse 5 = fc.ToInt(value, False) Then
                            Dim 時間分数 As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(Mid(i一覧行データ.月間スケジュール.対象_サービス種類, 1, 2), i一覧行データ.月間スケジュール.サービス開始日時, i一覧行データ.月間スケジュール.サービス終了日時)
                            If 時間分数 >= 30 Then
                            Else
                                ' The text of value from its third character on is quoted as the
                                ' refused setting.
                                Dim msg As String = "" & s日付 & "の「３０分未満(" & FCLib.fc.d日付関係.H時M分(i一覧行データ.月間スケジュール.サービス開始日時, False) & "～" & FCLib.fc.d日付関係.H時M分(i一覧行データ.月間スケジュール.サービス終了日時, False) & ")」のスケジュールに<" & Mid(value, 3) & ">は設定できません。"
                                If oMsg IsNot Nothing Then
                                    oMsg = msg
                                Else
                                    MsgBox(msg, MsgBoxStyle.OkOnly)
                                End If
                                ret = False
                            End If
                        End If
                    End If
                End If
            Else    '短期集中
                ' Reached for selected services other than 11, 13 and 63. Short-term intensive
                ' rehab for 14 or 16 is counted from a discharge date in the monthly data: the
                ' field for 14 or 16 by selected service, replaced by the field for 64 when the
                ' row itself is type 64.
                If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "_短期集中") Then
                    If 14 = f_get選択中_サービス種類() OrElse 16 = f_get選択中_サービス種類() Then
                        Dim msg As String = ""

                        ' IIf reads both discharge fields before choosing one.
                        Dim d算定起算日 As DateTime = DateJp.CDate(IIf(14 = f_get選択中_サービス種類(), i一覧行データ.月単位情報.対象_14_退院日, i一覧行データ.月単位情報.対象_16_退院日))
                        If 64 = i一覧行データ.月間スケジュール.Intサービス種類 Then d算定起算日 = i一覧行データ.月単位情報.対象_64_退院日
                        ' Refusal reasons are tried in order: no start date, a prevention row of
                        ' type 66, then a service date after the day returned by 三ヶ月後の前日. Only the
                        ' first one that applies is reported.
                        If mAdo.isNullDate(d算定起算日) Then
                            msg = mConstリハビリ起算日_名 & "が未設定"
                        Else
                            If 66 = i一覧行データ.月間スケジュール.Intサービス種類 Then
                                msg = "<予防>の利用者"
                            Else
                                ' The service start is cut to its date before comparing, so its
                                ' time of day does not matter, and a service on the returned day
                                ' itself still passes.
                                If fc.d日付関係.三ヶ月後の前日(d算定起算日) < DateJp.CDate(fc.d日付関係.西暦YMD(i一覧行データ.月間スケジュール.サービス開始日時)) Then
                                    msg = mConstリハビリ起算日_名 & "<" & fc.d日付関係.和暦YMD(d算定起算日, False) & ">から３月超"
                                End If
                            End If
                        End If
                        If msg <> "" Then
                            msg = s日付 & "は、" & msg & "なので、「" & i列_加減算_項目.見出し名 & "」を設定できません。"
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else

                                MsgBox(msg, MsgBoxStyle.OkOnly)
                            End If
                            ' Holding Shift while the value is set keeps the message but lets the
                            ' value through; the two rules below use the same override.
                            If My.Computer.Keyboard.ShiftKeyDown = False Then  '総合リハは強制解除できるように
                                ret = False
                            End If
                        End If

                    End If
                ElseIf 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "_個別リハ") Then
                    With i一覧行データ.月間スケジュール
                        ' This call passes the numeric row type, unlike the two-character code
                        ' used in the multi-person check. Only services of 120 minutes or more are
                        ' limited.
                        Dim l個別リハ時間分数 As Integer = Ver4対応_サービスコード.Get時間分数_未満か以上(.Intサービス種類, .サービス開始日時, .サービス終了日時)
                        If l個別リハ時間分数 >= 120 Then
                            Dim msg As String = ""
                            ' Value 3 is refused unless 対象_16_短期集中リハ is 2. Values 4 and above are
                            ' refused outright, and the count shown is value minus one in
                            ' full-width digits, so value 4 gives '３回'.
                            If 3 = fc.ToInt(value, False) AndAlso 2 <> fc.ToInt(.対象_16_短期集中リハ, False) Then
                                msg = String.Format("{0}は短期集中リハビリ実施加算が「一月以内」でないので「{1}」を２回設定できません。", s日付, i列_加減算_項目.見出し名)
                            ElseIf 4 <= fc.ToInt(value, False) Then
                                msg = String.Format("{0}は２時間以上のサービスなので「{1}」を{2}回設定できません。", s日付, i列_加減算_項目.見出し名, StrConv(CStr(fc.ToInt(value, False) - 1), VbStrConv.Wide))
                            End If
                            If msg <> "" Then
                                If oMsg IsNot Nothing Then
                                    oMsg = msg
                                Else
                                    MsgBox(msg, MsgBoxStyle.OkOnly)
                                End If
                                If My.Computer.Keyboard.ShiftKeyDown = False Then  '総合リハは強制解除できるように
                                    ret = False
                                End If
                            End If
                        End If
                    End With
                ElseIf 15 = f_get選択中_サービス種類() OrElse (16 = f_get選択中_サービス種類() AndAlso 2 <= fc.ToInt(value, False)) Then
                    '栄養改善, 口腔機能, 運動器, 活動, 選択的
                    If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "栄養") OrElse 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "口腔") OrElse 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "運動器") OrElse 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "活動") OrElse 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, "選択的") Then
                        Dim l加減算_項目List As c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目() = f_get加減算_項目List(f_get選択中_サービス種類())
                        Dim c栄養 As c加減算_項目 = Nothing
                        Dim c口腔 As c加減算_項目 = Nothing
                        Dim c運動器 As c加減算_項目 = Nothing
                        Dim c活動 As c加減算_項目 = Nothing
                        Dim c選択的 As c加減算_項目 = Nothing
                        ' Each item is sorted by the first keyword its property name contains, in
                        ' this order; if several items share a keyword, the last one in the list
                        ' wins.
                        For Each c加減算_項目 As c実績管理_サービス提供_V6_加算設定と表示.c加減算_項目 In l加減算_項目List
                            If 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "栄養") Then
                                c栄養 = c加減算_項目
                            ElseIf 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "口腔") Then
                                c口腔 = c加減算_項目
                            ElseIf 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "運動器") Then
                                c運動器 = c加減算_項目
                            ElseIf 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "活動") Then
                                c活動 = c加減算_項目
                            ElseIf 0 < InStr(c加減算_項目.スケジュール_プロパティ名, "選択的") Then
                                c選択的 = c加減算_項目
                            End If
                        Next
                        Dim l比較項目 As List(Of c加減算_項目)
                        With i一覧行データ.月間スケジュール
                            l比較項目 = New List(Of c加減算_項目)
                            ' The column is matched by containing an item's property name. The
                            ' item list must hold 栄養, 口腔 and 運動器 items, because their names are
                            ' read here without a Nothing check, and every item placed in l比較項目
                            ' must exist as well. For service 16, the activity item is left out of
                            ' every comparison.
                            If 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, c栄養.スケジュール_プロパティ名) OrElse 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, c口腔.スケジュール_プロパティ名) OrElse 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, c運動器.スケジュール_プロパティ名) Then
                                l比較項目 = New List(Of c加減算_項目) From {c活動, c選択的}

                                If 16 = f_get選択中_サービス種類() Then
                                    l比較項目 = New List(Of c加減算_項目) From {c選択的}
                                End If
                            ElseIf 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, c選択的.スケジュール_プロパティ名) Then
                                l比較項目 = New List(Of c加減算_項目)() From {c栄養, c口腔, c運動器, c活動}

                                If 16 = f_get選択中_サービス種類() Then
                                    l比較項目 = New List(Of c加減算_項目)() From {c栄養, c口腔, c運動器}
                                End If
                            ElseIf 0 < InStr(i列_加減算_項目.スケジュール_プロパティ名, c活動.スケジュール_プロパティ名) Then
                                l比較項目 = New List(Of c加減算_項目)() From {c栄養, c口腔, c運動器, c選択的}

                                If 16 = f_get選択中_サービス種類() Then
                                    l比較項目 = New List(Of c加減算_項目)() From {c栄養, c口腔, c運動器}
                                End If
                            End If
                            ' Each other item in the set is read by reflection, and any value of 2
                            ' or more refuses the column. With Shift held, the loop goes on
                            ' instead and may show further messages.
                            For Each c加減算_項目 As c加減算_項目 In l比較項目
                                If c加減算_項目.スケジュール_プロパティ名 = i列_加減算_項目.スケジュール_プロパティ名 Then Continue For
                                Dim Info As System.Reflection.PropertyInfo = i一覧行データ.月間スケジュール.GetType().GetProperty(c加減算_項目.スケジュール_プロパティ名)
                                Dim s値 As String = CStr(Info.GetValue(i一覧行データ.月間スケジュール, Nothing))
                                If 2 <= fc.ToInt(s値, False) Then
                                    Dim msg As String = "" & s日付 & "の「" & i列_加減算_項目.見出し名 & "」は「" & c加減算_項目.見出し名 & "」と同時に設定できません。"
                                    If oMsg IsNot Nothing Then
                                        oMsg = msg
                                    Else
                                        MsgBox(msg, MsgBoxStyle.OkOnly)
                                    End If
                                    If My.Computer.Keyboard.ShiftKeyDown = False Then  '総合リハは強制解除できるように
                                        Return False
                                    End If
                                End If
                            Next
                        End With
                    End If
                ElseIf 31 = f_get選択中_サービス種類() Then

                    ' For selected service 31, 居住減算 value 3 is refused when the 療養管理 資格者区分 is 6,
                    ' which the message calls 看護職員.
                    If 0 < InStr(i列_加減算_項目.見出し名, "居住減算") AndAlso 6 = fc.ToInt(i一覧行データ.月間スケジュール.対象_3X_療養管理_資格者区分, False) AndAlso 3 = fc.ToInt(value, False) Then
                        Dim msg As String = "" & "資格者区分が「看護職員」のため、（三）を設定できません。"
                        If msg <> "" Then
                            msg = "" & "" & s日付 & "の「" & i列_加減算_項目.見出し名 & "」は、" & msg
                            If oMsg IsNot Nothing Then
                                oMsg = msg
                            Else
                                MsgBox(msg, MsgBoxStyle.Exclamation)
                            End If
                            Return False
                        End If
                    End If
                End If
            End If
            ' ret is True unless one of the checks that only mark failure refused the value; for
            ' the rehabilitation checks, that happens only when Shift was not held.
            Return ret

        End If
    End Function

End Class
