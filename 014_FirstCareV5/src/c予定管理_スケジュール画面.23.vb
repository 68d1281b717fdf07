' Handles edits from the schedule screen's balloon (吹き出し) against the month's plan or actual rows
' held in m請求計算情報, with Is実績 choosing which list is used. One routine marks the status as
' provisional when no status button is selected. Another reports whether any other row's dates
' overlap a given period, and a third keeps the first-visit addition on only the earliest matching
' row. The main routine rebuilds the edited schedule's rows through a class chosen by service
' kind, merges the first row into the list by update key, and can remove overlapping rows. That
' removal is governed by two Run flags, which the routine reads once and then clears.
Imports System.Linq
Imports System.Linq.Enumerable
Imports System.Collections.Generic
Imports FCLib
Imports Newtonsoft.Json
Imports FCDB
Imports System.Data.OleDb
Imports FirstCareV5.FCDB.ModFunctions
Imports GrapeCity.ActiveReports

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    '吹き出しデータ

    Private Sub set状態ボタンを暫定にする()
        ' Works only in plan mode. In actual mode it returns at once and leaves the status buttons
        ' untouched.
        If Isプラン = False Then Return

        With クライアントForm
            ' Acts only when none of the three status buttons is selected. If any one is already
            ' selected, neither the buttons nor the month entry change.
            If .btn状態_試算._MyIs選択状態 = False _
                AndAlso .btn状態_暫定._MyIs選択状態 = False _
                    AndAlso .btn状態_確定._MyIs選択状態 = False Then
                .btn状態_暫定._MyIs選択状態 = True
                ' Repaints the button so the new selection shows at once.
                .btn状態_暫定.Refresh()
                ' Takes the month entry at the combo's current index, so it relies on the combo
                ' having a selection whose index lines up with mCmb対象年月リスト.
                Dim iDB月単位 = mCmb対象年月リスト(.cmb対象年月.SelectedIndex)
                iDB月単位.XX_状態 = "暫定"
            End If
        End With
    End Sub

    ''' <summary>
    ''' Returns True as soon as one row in the plan list (or the actual list when Is実績) overlaps
    ''' kaisiBi..syuryoBi by date. The row being edited in the balloon, welfare-equipment rows and
    ''' 7X initial-addition rows are never counted.
    ''' </summary>
    Public Overrides Function 短期系スケジュール_期間重複スケジュール削除確認(ByVal kaisiBi As Date, ByVal syuryoBi As Date) As Boolean
        Dim iList = m請求計算情報.DB月間プラン_リスト
        If Me.Is実績 = True Then iList = m請求計算情報.DB月間実績_リスト
        ' Both ends are formatted as a date and parsed back, which drops the time of day, so a
        ' stay ending at 10:00 and one starting at 18:00 on the same day compare as the same date.
        Dim i計画開始 = DateJp.CDate(fc.d日付関係.西暦YMD(kaisiBi))
        Dim i計画終了 = DateJp.CDate(fc.d日付関係.西暦YMD(syuryoBi))
        For Each iDB月間データ In iList
            With iDB月間データ
                If .Is福祉用具 Then Continue For
                If .Is地域密着型_7X_初期加算行 Then Continue For

                Dim i開始 = DateJp.CDate(fc.d日付関係.西暦YMD(.サービス開始日時))
                Dim i終了 = DateJp.CDate(fc.d日付関係.西暦YMD(.サービス終了日時))

                ' Rows whose update key equals the balloon data's key are skipped, so a schedule
                ' being edited is never reported as overlapping itself.
                If m吹き出し表示用データ.更新キー <> .更新キー Then
                    '画面で開いている「吹き出しレコード」で無いものに対してチェックを行う。

                    If i計画開始 <= i開始 AndAlso i開始 <= i計画終了 Then
                    ElseIf i計画開始 <= i終了 AndAlso i終了 <= i計画終了 Then
                    Else
                        ' A row counts as overlapping when its start date or its end date falls
                        ' inside the period, ends included. Example: for a period of the 10th to
                        ' the 15th, a row from the 12th to the 20th gives True, and a row from the
                        ' 5th to the 8th moves on to the next row.
                        Continue For
                    End If
                    Return True 'and それぞれのスケジと重複している場合
                End If
            End With
        Next
        ' Reached when no row qualifies, which includes an empty list.
        Return False

    End Function

    ''' <summary>
    ''' If a new row carries initial addition 2 and shares the balloon's service-kind prefix, then
    ''' among the listed rows with that same prefix and that row's office, only the earliest start
    ''' keeps "2.あり" and every other row becomes "1.なし". Rows are changed in place and the list
    ''' itself is not reassigned.
    ''' </summary>
    Private Sub check訪問介護_初回加算(wNewList As List(Of c月間DB_データ), ByRef wプランまたは実績スケジュールリスト As List(Of c月間DB_データ))
        Dim i初回加算対象レコード = False
        Dim i吹き出し_開始日時 As Date = Nothing
        Dim i事業所 = ""
        For Each iNew月間データ In wNewList
            ' Compares only the first two characters of each service-kind code. The first new row
            ' that matches is the one whose office is used, because the loop stops there.
            If 2 = fc.ToInt(iNew月間データ.対象_11_初回加算, False) _
                AndAlso Microsoft.VisualBasic.Mid(iNew月間データ.対象_サービス種類, 1, 2) = Microsoft.VisualBasic.Mid(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, 1, 2) Then
                i初回加算対象レコード = True
                i吹き出し_開始日時 = iNew月間データ.サービス開始日時
                i事業所 = iNew月間データ.FK_サービス事業所
                Exit For
            End If
        Next

        ' When no new row qualifies, nothing in the schedule list is changed.
        If i初回加算対象レコード Then
            Dim iFirstRecord As c月間DB_データ = Nothing
            For Each iDB月間データ In wプランまたは実績スケジュールリスト
                Dim i吹き出し_サービス種類 = Microsoft.VisualBasic.Mid(Run.サービス種類吹き出し_スケジュールデータ.サービス種類, 1, 2)
                Dim iDB月間_対象_サービス種類 = Microsoft.VisualBasic.Mid(iDB月間データ.対象_サービス種類, 1, 2)
                If i吹き出し_サービス種類 <> iDB月間_対象_サービス種類 Then Continue For
                If i事業所 <> iDB月間データ.FK_サービス事業所 Then Continue For

                ' Ties in start time keep the row found first, because it is replaced only on a
                ' strictly earlier start. The other rows are set to "なし" as they are met, and
                ' only the earliest one is marked after the loop.
                If (iFirstRecord Is Nothing) Then
                    iFirstRecord = iDB月間データ
                Else
                    ' Example: matching rows start on the 3rd, the 1st and the 5th, in that order.
                    ' The 1st replaces the 3rd, which becomes なし, and the 5th becomes なし as it is
                    ' met. After the loop the 1st is set to あり.
                    If iFirstRecord.サービス開始日時 > iDB月間データ.サービス開始日時 Then
                        iFirstRecord.対象_11_初回加算 = "1.なし"
                        iFirstRecord = iDB月間データ
                    Else
                        iDB月間データ.対象_11_初回加算 = "1.なし"
                    End If
                End If
            Next
            ' Guards the case where the list has no row of that kind and office.
            If iFirstRecord IsNot Nothing Then
                iFirstRecord.対象_11_初回加算 = "2.あり"
            End If
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the rows for the period-type schedule edited in the balloon and writes the first
    ''' one back into the plan or actual list. A row with the same update key is replaced, and if
    ''' none exists the row is added. When the overlap-delete flag was set on entry, other rows
    ''' whose dates overlap the new one are then removed.
    ''' </summary>
    Private Sub サービス種類吹き出し_期間ありスケジュールの更新(ByRef iスケジュールデータ_基本 As c請求_基本)

        ' Each flag is copied to a local and then cleared. The copies decide the deletion step at
        ' the end, and nothing here sets the Run flags back, so they stay False after return.
        Dim i吹き出し_サービス重複STOP = Run.サービス種類吹き出し_短期系_期間重複スケジュールの削除
        Run.サービス種類吹き出し_短期系_期間重複スケジュールの削除 = False '一時的なSTOP

        Dim i吹き出し_短期系_期間最終初日オプション = Run.サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション
        Run.サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション = False '一時的なSTOP

        Dim iDB月単位情報 = m請求計算情報.DB月単位情報_プラン
        If Me.Is実績 Then iDB月単位情報 = m請求計算情報.DB月単位情報_実績

        ' Numeric service kinds are handled by the integer branches below. The 2A and 2B kinds are
        ' not numeric, so they are matched by string prefix instead.
        Dim iサービス種類 = fc.ToInt(iスケジュールデータ_基本.サービス種類, False)

        Dim iページ地域密着期間スケジュールリスト As System.Collections.Generic.List(Of c月間DB_データ) = Nothing
        Dim iページ地域密着期間スケジュール As c月間DB_データ = Nothing

        Dim iDB月間データリスト = m請求計算情報.DB月間プラン_リスト
        If Me.Is実績 Then iDB月間データリスト = m請求計算情報.DB月間実績_リスト

        ' If the list already holds a row with the balloon's key, that key is kept. Otherwise
        ' i更新キー stays empty, and the branch below fills it with the key of the first generated
        ' row.
        Dim i更新キー = ""
        For Each iDB月間データ In iDB月間データリスト
            If iDB月間データ.更新キー = iスケジュールデータ_基本.更新キー Then
                i更新キー = iスケジュールデータ_基本.更新キー
                Exit For
            End If
        Next

        iページ地域密着期間スケジュールリスト = Nothing
        Dim i吹き出しのサービスコード = ""

        ' Each branch casts the balloon data to its service-specific class and builds rows for the
        ' month's user and main key. Only element (0) is used afterwards. The later steps read
        ' that element, so the service kind is expected to match one of these branches.
        If iサービス種類 = 17 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール17_福祉用具)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：17.福祉用具" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If
        If iサービス種類 = 67 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール67_予防福祉用具)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：67.予防福祉用具" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        If iサービス種類 = 21 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール21_短期生活)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：21.短期生活" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If
        If iサービス種類 = 24 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール24_予防短期生活)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：24.予防短期生活" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 22 Then
            Dim i = TryCast(iスケジュールデータ_基本, cNew月間スケジュール22_短期老健)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：22.短期老健" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        If iサービス種類 = 25 Then
            Dim i = TryCast(iスケジュールデータ_基本, cNew月間スケジュール25_予防短期老健)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：25.予防短期老健" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        If iサービス種類 = 23 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール23_短期医療)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：23.短期医療" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        If iサービス種類 = 26 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール26_予防短期医療)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：26.予防短期医療" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        ' Matched on the first two characters of the code string, since "2A" does not come out of
        ' the integer conversion above.
        If "2A" = Microsoft.VisualBasic.Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール2A_短期介護院)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：2A.短期医療" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If
        If "2B" = Microsoft.VisualBasic.Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール2B_予防短期介護院)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If

            Debug.Print("Catch サービス種類：2B.予防短期医療" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        If iサービス種類 = 27 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール27_特定施設短期)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：27.特定短期" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If
        If iサービス種類 = 28 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール28_地域密着特定施設短期)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：27.特定短期" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 38 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール38_GH短期)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：38.GH短期" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 39 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール39_予防GH短期)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：39.予防GH短期" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 76 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール76_定期巡回随時訪問介護看護)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：76.定期巡回随時訪問介護看護_更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        If iサービス種類 = 77 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール77_複合型サービス)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：77.複合型サービス_更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)

        End If

        If iサービス種類 = 73 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール73_小規模多機能)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：73.小規模多機能" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 75 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール75_予防小規模多機能)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：75.小規模多機能" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 68 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール68_小規模多機能_短期利用)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：68.小規模多機能(短期利用)_更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 69 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール69_予防小規模多機能_短期利用)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：69.予防小規模(短期利用)_更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        If iサービス種類 = 79 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール79_看護小規模多機能_短期利用)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：79.看護小規模(短期利用)_更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If

        ' For kinds 73, 75, 76 and 77, and only when the balloon data is day-prorated, the
        ' month-level info is recalculated from the whole row list. The order is post-close setup
        ' first, then the proration, then the re-set.
        If iサービス種類 = 73 OrElse iサービス種類 = 75 OrElse
            iサービス種類 = 76 OrElse
            iサービス種類 = 77 Then
            If Run.サービス種類吹き出し_スケジュールデータ.Is日割タイプ Then
                With iDB月単位情報
                    .Set月単位情報_吹き出しClosed直後(iスケジュールデータ_基本, iDB月間データリスト) 'サービス12:定期巡回随時訪問介護看護（月額固定）
                    If (Run.サービス種類吹き出し_スケジュールデータ.Is日割タイプ) Then
                        .Make日割1_3(iサービス種類, m請求計算情報, iDB月間データリスト) '複合型
                    End If
                    .Set月単位情報_再設定(iDB月間データリスト) '表示調査用です。DBには不要
                End With
            End If
        End If

        ' For welfare equipment (17 or 67), the mountainous-area office and user flags from the
        ' balloon are copied to every row of the same service kind and office. This keeps all of
        ' that office's equipment rows consistent with the edit.
        If (iサービス種類 = 17 OrElse iサービス種類 = 67) Then
            For Each i請求項目 In iDB月間データリスト
                If i請求項目.Intサービス種類 <> iサービス種類 Then Continue For
                If i請求項目.FK_サービス事業所 <> iスケジュールデータ_基本.FK_事業所 Then Continue For
                i請求項目.対象_XX_中山間地域事業所加算 = iスケジュールデータ_基本.対象_XX_中山間地域事業所
                i請求項目.対象_XX_中山間地域利用者加算 = iスケジュールデータ_基本.対象_XX_中山間地域利用者
            Next

        End If
        If iサービス種類 = 71 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール71_夜間訪問介護)
            ' The period defaults to the whole billing month, from the first day to the last day
            ' at 23:59:59.
            i.サービス開始_日時 = m請求計算情報.請求年月_月初
            i.サービス終了_日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.月末(m請求計算情報.請求年月_月初)) & " 23:59:59")

            If i.Is夜間訪問_基本_スケジュール Then
                If i.Is日割タイプ Then
                    ' A prorated base schedule is narrowed to its prorate days within the billing
                    ' month. Example: with days 10 and 20, the period runs from the 10th to the
                    ' 20th at 23:59:59.
                    i.サービス開始_日時 = fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, i.日割_サービス開始日付)
                    i.サービス終了_日時 = DateJp.CDate(fc.d日付関係.西暦YMD(fc.d日付関係.西暦YMD_Date日指定(m請求計算情報.請求年月_月初, i.日割_サービス終了日付)) & " 23:59:59")
                Else
                    ' A base schedule that is not prorated clears the month's proration fields to
                    ' Integer.MinValue. It then spans month start to month end, which the existing
                    ' comments say category 3 needs.
                    iDB月単位情報.対象_71_給付単位_日割有無 = False
                    iDB月単位情報.対象_71_給付単位_日割1_開始日 = Integer.MinValue   '### 重要
                    iDB月単位情報.対象_71_給付単位_日割1_終了日 = Integer.MinValue   '### 重要
                    iDB月単位情報.対象_71_給付単位_日割日数 = Integer.MinValue
                    i.サービス開始_日時 = m請求計算情報.請求年月_月初     '日割り区分３内の判定に必要
                    i.サービス終了_日時 = m請求計算情報.請求年月_月末     '日割り区分３内の判定に必要
                End If
            End If
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            i吹き出しのサービスコード = i.サービスコード
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：71.夜間訪問＜基本＞" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If


        If iサービス種類 = 99 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール99_保険外)
            iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
            FCLib.fc._Assert(iページ地域密着期間スケジュールリスト(0) IsNot Nothing, "期間スケジュールなし<必ず存在する必要あり>")
            If i更新キー = "" Then
                i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
            End If
            Debug.Print("Catch サービス種類：99.保険外サービス" & " 更新キー=" & iページ地域密着期間スケジュールリスト(0).更新キー)
        End If
        ' For visiting nursing (63 here, 13 below), the first row takes the medical nursing
        ' schedule, its service code and a single-day span. That span runs from the start date at
        ' 00:00 to 23:59:59 on the same day. The cast is checked, so when the data is another
        ' class this branch changes nothing.
        If iサービス種類 = 63 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール63_予防訪問看護)
            If i IsNot Nothing Then
                iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
                iページ地域密着期間スケジュールリスト(0)._医療_月間DB_データ = i._医療_訪問看護スケジュール
                iページ地域密着期間スケジュールリスト(0).対象_サービスコード = i._医療_訪問看護スケジュール.対象_サービスコード
                iページ地域密着期間スケジュールリスト(0).サービス開始日時 = fc.d日付関係.西暦YMD_Date(i._医療_訪問看護スケジュール.サービス開始日時)
                iページ地域密着期間スケジュールリスト(0).サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(i._医療_訪問看護スケジュール.サービス開始日時) & " 23:59:59")
                If i更新キー = "" Then
                    i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
                End If
            End If
        End If
        If iサービス種類 = 13 Then
            Dim i = TryCast(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)
            If i IsNot Nothing Then
                iページ地域密着期間スケジュールリスト = i.スケジュールから月間DBデータリスト作成(iDB月単位情報.FK_利用者, iDB月単位情報.PK_XXメイン)
                iページ地域密着期間スケジュールリスト(0)._医療_月間DB_データ = i._医療_訪問看護スケジュール
                iページ地域密着期間スケジュールリスト(0).対象_サービスコード = i._医療_訪問看護スケジュール.対象_サービスコード
                iページ地域密着期間スケジュールリスト(0).サービス開始日時 = fc.d日付関係.西暦YMD_Date(i._医療_訪問看護スケジュール.サービス開始日時)
                iページ地域密着期間スケジュールリスト(0).サービス終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(i._医療_訪問看護スケジュール.サービス開始日時) & " 23:59:59")
                If i更新キー = "" Then
                    i更新キー = iページ地域密着期間スケジュールリスト(0).更新キー
                End If
            End If
        End If

        ' Only the first match is replaced. A night-visit base row is matched by office, since
        ' both sides being base rows is the test, while every other row is matched by update key.
        Dim i既存あり = False
        '更新キーでレコードの検索
        For i = 0 To iDB月間データリスト.Count - 1

            '訪問看護Viewの場合　或いは　夜間訪問？　 基本スケジュール
            If iDB月間データリスト(i).Is夜間訪問_基本 AndAlso iページ地域密着期間スケジュールリスト(0).Is夜間訪問_基本 _
                AndAlso iページ地域密着期間スケジュールリスト(0).FK_サービス事業所 = iDB月間データリスト(i).FK_サービス事業所 Then

                Debug.Print("Found Orginal <71.kihon> Schedule")
                i既存あり = True
                ' The night-visit base row is replaced whole, so it does not carry over the old
                ' row's IsLoad or PK_XX居宅月間.
                iDB月間データリスト(i) = iページ地域密着期間スケジュールリスト(0)
                Exit For

            ElseIf iDB月間データリスト(i).更新キー = i更新キー Then
                Debug.Print("Found Orginal Schedule")
                ' The replacement inherits the old row's load flag and record key, so it still
                ' stands for the same stored record and does not look new. The key is written back
                ' for the same reason.
                Dim iIsLoad As Boolean = iDB月間データリスト(i).IsLoad
                Dim iPK_XX居宅月間 = iDB月間データリスト(i).PK_XX居宅月間
                iDB月間データリスト(i) = iページ地域密着期間スケジュールリスト(0)
                iDB月間データリスト(i).IsLoad = iIsLoad
                iDB月間データリスト(i).PK_XX居宅月間 = iPK_XX居宅月間

                iDB月間データリスト(i).更新キー = i更新キー
                i既存あり = True
                '181204　再読込の為　既存の正しい判定が必要
                Exit For
            End If
        Next

        If i既存あり = False Then
            ' With no match, the first generated row is appended as a new entry.
            iDB月間データリスト.Add(iページ地域密着期間スケジュールリスト(0))
        End If

        ' Overlap removal runs only if the delete flag was on when the method was entered.
        If i吹き出し_サービス重複STOP Then

            Dim i開始日時 = DateJp.CDate(fc.d日付関係.西暦YMD(iページ地域密着期間スケジュールリスト(0).サービス開始日時))
            Dim i終了日時 = DateJp.CDate(fc.d日付関係.西暦YMD(iページ地域密着期間スケジュールリスト(0).サービス終了日時))

            ' With the first/last-day option, a span of at most one day skips removal entirely.
            ' Example: the 10th to the 11th gives DateDiff 1, so the method returns here.
            If (DateDiff(DateInterval.Day, i開始日時, i終了日時) <= 1) AndAlso i吹き出し_短期系_期間最終初日オプション <> False Then
                'オプションは1泊毎にチェックを行う
                Return
            End If

            '登録済の同一サービス種類を削除する
            For i = iDB月間データリスト.Count - 1 To 0 Step -1
                ' The loop walks backwards so that removing a row does not shift the rows still to
                ' be visited.
                Dim iDB As c月間DB_データ = iDB月間データリスト(i)
                With iDB
                    If i更新キー = .更新キー Then
                        '更新キーが同じの場合を省いている（重複を許可する）
                        Continue For
                    End If

                    ' Welfare equipment, night-visit base and 7X initial-addition rows are never
                    ' removed, matching the rows the overlap check skips.
                    If .Is福祉用具 Then Continue For
                    If .Is夜間訪問_基本 Then Continue For
                    If .Is地域密着型_7X_初期加算行 Then Continue For

                    Dim i開始 = DateJp.CDate(fc.d日付関係.西暦YMD(.サービス開始日時))
                    Dim i終了 = DateJp.CDate(fc.d日付関係.西暦YMD(.サービス終了日時))

                    ' With the first/last-day option on, a row ending on the new first day or
                    ' starting on the new last day is kept, so a stay can begin on the day another one ends.
                    If i吹き出し_短期系_期間最終初日オプション AndAlso i終了 = i開始日時 Then Continue For
                    ' Example: for a new stay from the 10th to the 15th, a row from the 5th to the
                    ' 10th is kept when the option is on. When the option is off, its end falls
                    ' inside the range and the row is removed.
                    If i吹き出し_短期系_期間最終初日オプション AndAlso i開始 = i終了日時 Then Continue For

                    If i開始日時 <= i開始 AndAlso i開始 <= i終了日時 Then
                    ElseIf i開始日時 <= i終了 AndAlso i終了 <= i終了日時 Then
                    Else
                        ' The same rule as the overlap check applies: a row is removed when its
                        ' start date or end date lies inside the new period. Example: for the 10th
                        ' to the 15th, a row from the 14th to the 18th goes.
                        Continue For
                    End If
                    ' Removes the row from the same plan or actual list that the screen and the
                    ' merge step above use.
                    iDB月間データリスト.Remove(iDB)
                End With
            Next

        End If

    End Sub


End Class
