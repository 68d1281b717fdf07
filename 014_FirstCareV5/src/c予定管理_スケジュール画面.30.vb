' Helpers for the schedule screen's insurance, medical and sorting logic. They read the chosen
' month from the month combo and build a warning text for service-type-99 (保険外) rows that lack a
' registered charge or a price. They also show or hide the medical visiting-nursing controls and
' fill the instruction-period label. The 療養費明細 button opens a dialog, and the dialog gets back a
' callback that checks medical rows against the instruction periods. Is実績 chooses actual or plan
' data in every method that reads it, and the comparer classes give the sort orders for monthly
' and period schedule rows.
Option Strict Off
Option Explicit On

Imports FCLib
Imports System.Data.SqlClient
Imports FirstCareV5.構成IniFile
Imports FirstCareV5.Sub_Log

Partial Public Class c予定管理_スケジュール画面
    Inherits c画面_基本

    ''' <summary>
    ''' Returns DateTime.MinValue when the form is missing, nothing is selected, or the item has no
    ''' display text. Otherwise the first display text goes through DateJp.元To01, its first 8
    ''' characters are kept and "1日" is appended, so DateJp.CDate yields a day-1 date.
    ''' </summary>
    Private Function Get選択年月() As DateTime
        If クライアントForm Is Nothing OrElse クライアントForm.cmb対象年月.SelectedItem Is Nothing Then
            Return DateTime.MinValue
        End If
        Dim sd = DirectCast(クライアントForm.cmb対象年月.SelectedItem, FCLib.cComboData)
        If sd.表示テキスト情報 Is Nothing OrElse sd.表示テキスト情報.Count = 0 Then
            Return DateTime.MinValue
        End If
        Dim str = sd.表示テキスト情報(0).表示テキスト
        ' Guards the Mid call below, which needs 8 characters to cut a full year-month.
        If str.Length < 8 Then
            Return DateTime.MinValue
        End If
        Return FCLib.DateJp.CDate(Mid(FCLib.DateJp.元To01(str), 1, 8) & "1日")
    End Function
    ''' <summary>
    ''' YM is a yyyymm integer: 201910 or later uses the _201910 lookup, so 201909 goes to the older
    ''' one and 201910 to the newer one.
    ''' </summary>
    Private Function get保険外サービス(ByVal cd As String, ByVal YM As Integer) As cデータ_登録_保険外サービスBase
        If YM >= 201910 Then
            Return mCashManager.Get保険外サービス情報_201910(cd)
        Else
            Return mCashManager.Get保険外サービス情報(cd)
        End If
    End Function
    ''' <summary>
    ''' Collects two lists over service-type-99 rows. s1 gathers rows whose charge code lookup comes
    ''' back blank (not registered), and s2 gathers rows whose unit code starts with "3" but have no
    ''' unit price. In 実績 only monthly actual rows are checked; otherwise weekly plan rows and then
    ''' monthly plan rows are checked. An empty string means nothing was found.
    ''' </summary>
    Private Function createMsg保険外サービス(ByVal chkDataList As c請求_利用者情報, ByVal YM As Integer) As String
        Dim s As String
        Dim s1 = ""
        Dim s2 = ""
        Dim hani1 = ""
        If Is実績 Then
            For Each sd As c月間DB_データ In chkDataList.DB月間実績_リスト
                With sd
                    If .Intサービス種類 = 99 Then
                        Dim sd1 = get保険外サービス(.対象_サービスコード, YM)
                        Dim sv1 = .対象_99_時間指定区分
                        ' Reset for each row, so a 時間指定区分 other than "1.なし" or "2.あり" adds no
                        ' schedule line after that row's messages.
                        hani1 = ""
                        If sv1 = "1.なし" Then
                            hani1 = "スケジュール内容：" & .サービス開始日時.ToString("yyyy/MM/dd") & " 時間指定なし" & vbCrLf
                        ElseIf sv1 = "2.あり" Then
                            hani1 = "スケジュール内容：" & .サービス開始日時.ToString("yyyy/MM/dd") & " " & FCLib.fc.d日付関係.時間HM(.サービス開始日時, False) & "～" & FCLib.fc.d日付関係.時間HM(.サービス終了日時, False) & vbCrLf
                        End If
                        If sd1.課金コード = "" Then
                            s1 = s1 & "月間スケジュールの保険外サービス(" & .対象_99_保険外コード & ")が登録されていません" & vbCrLf
                            s1 = s1 & hani1
                        End If
                        ' Only the first character of the unit code matters; a price is required
                        ' just for unit "3".
                        Dim fg単位 = Left(.対象_99_サービス単位, 1)
                        If fg単位 = "3" Then
                            If .対象_99_単価 = "" Then
                                s2 = s2 & "月間スケジュールの保険外サービス(" & .対象_99_保険外コード & ")の料金を設定してください" & vbCrLf
                                s2 = s2 & hani1
                            End If
                        End If
                    End If
                End With
            Next
        Else
            For Each sd As c週間DB_データ In chkDataList.DB週間プラン_リスト
                With sd
                    If .Intサービス種類 = 99 Then
                        Dim sd1 = get保険外サービス(.対象_サービスコード, YM)
                        Dim sv1 = .対象_99_時間指定区分
                        hani1 = ""
                        If sv1 = "1.なし" Then
                            ' Weekly rows have no calendar day, so the weekday text takes the
                            ' place of the date used in monthly rows.
                            hani1 = "スケジュール内容：" & .対象_曜日 & " 時間指定なし" & vbCrLf
                        ElseIf sv1 = "2.あり" Then
                            hani1 = "スケジュール内容：" & .対象_曜日 & " " & FCLib.fc.d日付関係.時間HM(.サービス開始日時, False) & "～" & FCLib.fc.d日付関係.時間HM(.サービス終了日時, False) & vbCrLf
                        End If
                        If sd1.課金コード = "" Then
                            s1 = s1 & "週間スケジュールの保険外サービス(" & .対象_99_保険外コード & ")が登録されていません" & vbCrLf
                            s1 = s1 & hani1
                        End If
                        Dim fg単位 = Left(.対象_99_サービス単位, 1)
                        If fg単位 = "3" Then
                            If .対象_99_単価 = "" Then
                                s2 = s2 & "週間スケジュールの保険外サービス(" & .対象_99_保険外コード & ")の料金を設定してください" & vbCrLf
                                s2 = s2 & hani1
                            End If
                        End If
                    End If
                End With
            Next
            For Each sd As c月間DB_データ In chkDataList.DB月間プラン_リスト
                With sd
                    If .Intサービス種類 = 99 Then
                        Dim sd1 = get保険外サービス(.対象_サービスコード, YM)
                        Dim sv1 = .対象_99_時間指定区分
                        hani1 = ""
                        If sv1 = "1.なし" Then
                            hani1 = "スケジュール内容：" & .サービス開始日時.ToString("yyyy/MM/dd") & " 時間指定なし" & vbCrLf
                        ElseIf sv1 = "2.あり" Then
                            hani1 = "スケジュール内容：" & .サービス開始日時.ToString("yyyy/MM/dd") & " " & FCLib.fc.d日付関係.時間HM(.サービス開始日時, False) & "～" & FCLib.fc.d日付関係.時間HM(.サービス終了日時, False) & vbCrLf
                        End If
                        If sd1.課金コード = "" Then
                            s1 = s1 & "月間スケジュールの保険外サービス(" & .対象_99_保険外コード & ")が登録されていません" & vbCrLf
                            s1 = s1 & hani1
                        End If
                        Dim fg単位 = Left(.対象_99_サービス単位, 1)
                        If fg単位 = "3" Then
                            If .対象_99_単価 = "" Then
                                s2 = s2 & "月間スケジュールの保険外サービス(" & .対象_99_保険外コード & ")の料金を設定してください" & vbCrLf
                                s2 = s2 & hani1
                            End If
                        End If
                    End If
                End With
            Next
        End If
        ' The registration hint heads s1 only, and each nonempty section ends with a blank line;
        ' if both lists are empty the result is "".
        s = ""
        If s1 <> "" Then
            s = s & "《各種登録情報》〈保険外情報〉で保険外サービスを登録してください" & vbCrLf
            s = s & s1
            s = s & vbCrLf
        End If
        If s2 <> "" Then
            s = s & s2
            s = s & vbCrLf
        End If
        Return s
    End Function
    ''' <summary>
    ''' With the debug flag on, the 療養費明細 button and the medical group are shown only when the
    ''' office entry at key 26 is nonempty; with the flag off both are always hidden.
    ''' </summary>
    Private Sub show訪問看護_医療保険_Welnolio()

        If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 = True Then
            クライアントForm.btn_療養費明細情報.Visible = If(mCashManager.認証適用後のサービス種類別自社FK_事業所List(26) = "", False, True)
            クライアントForm.grp医療訪問看護情報.Visible = If(mCashManager.認証適用後のサービス種類別自社FK_事業所List(26) = "", False, True)
        Else
            クライアントForm.btn_療養費明細情報.Visible = False
            クライアントForm.grp医療訪問看護情報.Visible = False
        End If

    End Sub
    Private Sub disp医療訪問看護情報()

        With クライアントForm
            ' Cleared first, so when the chosen month info is Nothing the label stays blank
            ' instead of keeping a previous user's period.
            .lbl指示書期間.Text = ""
            Dim data As c医療_請求_月単位情報 = m請求計算情報_医療.DB月単位情報_予定
            If Is実績 Then
                data = m請求計算情報_医療.DB月単位情報_実績
            End If
            If data IsNot Nothing Then
                .lbl指示書期間.Text = data.make最新の指示期間_スケジュール画面表示用()
            End If

        End With

    End Sub
    ''' <summary>
    ''' Each call adds another handler, so calling it twice would run the click, and open the
    ''' dialog, twice per press.
    ''' </summary>
    Private Sub AddHandler_Sub_Welnolio()
        AddHandler クライアントForm.btn_療養費明細情報._MyClick, AddressOf クライアントForm_btn_療養費明細情報_ボタン_Click

    End Sub

    ''' <summary>
    ''' Opens the 療養費明細書 info of the month on the medical month info being edited (the actual one in 実績, the
    ''' plan one otherwise). On OK the dialog has copied its entries into it; it is marked changed, so the screen's
    ''' save writes it (InvokeSaveDataExtractedFor医療).
    ''' </summary>
    Private Sub クライアントForm_btn_療養費明細情報_ボタン_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim w月単位 As c医療_請求_月単位情報 = If(Is実績, m請求計算情報_医療.DB月単位情報_実績, m請求計算情報_医療.DB月単位情報_予定)
        ' The month info is assigned through the dialog type's name before the instance is
        ' created, so the dialog edits this same object.
        dlg療養費明細書情報.d月単位Data = w月単位
        Using dlg As New dlg療養費明細書情報
            dlg.d対象年月 = fc.d日付関係.西暦YM_Int(m請求計算情報.請求年月_月初)
            dlg.dSelected利用者Key = mSelected利用者Key
            dlg.dIs実績 = Is実績
            dlg.dIsプラン = Not Is実績
            ' The dialog calls back into Is医療スケジュールが指示書期間内 to check rows against the periods it is
            ' editing.
            dlg.Is指示書期間チェック = AddressOf Is医療スケジュールが指示書期間内
            ' Only OK sets the flags; on cancel the month info and IsUpdate stay as they were.
            If dlg.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                w月単位.Is療養費明細Update = True
                Me.IsUpdate = True
            End If
        End Using
    End Sub

    ''' <summary>
    ''' True when every medical row of the month (actual rows when is実績, plan rows otherwise) starts on a day within
    ''' one of the instruction periods of w月単位, the regular ones or the psychiatric ones.
    ''' </summary>
    Private Function Is医療スケジュールが指示書期間内(ByVal w月単位 As c医療_請求_月単位情報, ByVal is実績 As Boolean) As Boolean
        ' The range runs from the first day of the billing month to its end time, so only
        ' instruction periods that overlap this month count.
        Dim 月初 As Date = fc.d日付関係.月初(m請求計算情報.請求年月_月初)
        Dim 月末 As Date = fc.d日付関係.月末_最終時間(月初)
        ' Two checkers are used: one for the regular and special instructions, one for the
        ' psychiatric ones. A row passes if either accepts its start date and time.
        Dim c指示 As New c医療_スケジュール指示期間内Checker
        c指示.check月展開後の月に指示期間存在(月初, 月末, w月単位.指示期間_開始, w月単位.指示期間_終了, w月単位.指示期間２_開始, w月単位.指示期間２_終了, w月単位.特別指示１_開始, w月単位.特別指示１_終了, w月単位.特別指示２_開始, w月単位.特別指示２_終了)
        Dim c精神 As New c医療_スケジュール指示期間内Checker
        c精神.check月展開後の月に指示期間存在(月初, 月末, w月単位.精神指示期間_開始, w月単位.精神指示期間_終了, w月単位.精神指示期間２_開始, w月単位.精神指示期間２_終了, w月単位.精神特別指示１_開始, w月単位.精神特別指示１_終了, w月単位.精神特別指示２_開始, w月単位.精神特別指示２_終了)
        For Each d As c医療_月間DB_データ In If(is実績, m請求計算情報_医療.DB月間実績_リスト, m請求計算情報_医療.DB月間予定_リスト)
            ' Nothing rows are skipped; an empty list gives True.
            If d Is Nothing Then Continue For
            If Not (c指示.isスケジュールが指示期間内(d.サービス開始日時) OrElse c精神.isスケジュールが指示期間内(d.サービス開始日時)) Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Copies each month-level addition only when the source has it (ToInt above 0, or True). So an
    ''' addition already set on toSd is never cleared. For example, a source 特別管理加算 of "0" leaves
    ''' toSd's value as it is.
    ''' </summary>
    Private Sub s_SetOn医療_月単位加算(ByVal toSd As c医療_月間DB_データ, ByVal fromSd As c医療_月間DB_データ)

        '＊＊　　月単位　　仮追加　＊＊

        If 0 < FCLib.fc.ToInt(fromSd.体制加算_２４時間, False) Then
            toSd.体制加算_２４時間 = fromSd.体制加算_２４時間
        End If

        If 0 < FCLib.fc.ToInt(fromSd.特別管理加算, False) Then
            toSd.特別管理加算 = fromSd.特別管理加算
        End If
        If 0 < FCLib.fc.ToInt(fromSd.特別管理加算特例, False) Then
            toSd.特別管理加算特例 = fromSd.特別管理加算特例
        End If

        If 0 < FCLib.fc.ToInt(fromSd.退院時共同指導加算, False) Then
            toSd.退院時共同指導加算 = fromSd.退院時共同指導加算
        End If
        If fromSd.特別管理指導加算 = True Then
            toSd.特別管理指導加算 = fromSd.特別管理指導加算
        End If
        If fromSd.在宅患者連携指導加算 = True Then
            toSd.在宅患者連携指導加算 = fromSd.在宅患者連携指導加算
        End If
        If fromSd.退院支援指導加算 = True Then
            toSd.退院支援指導加算 = fromSd.退院支援指導加算
        End If

        If fromSd.在宅患者緊急時カンファレンス加算 = True Then
            toSd.在宅患者緊急時カンファレンス加算 = fromSd.在宅患者緊急時カンファレンス加算
        End If

        If 0 < FCLib.fc.ToInt(fromSd.精神科重症患者早期集中支援管理連携加算, False) Then
            toSd.精神科重症患者早期集中支援管理連携加算 = fromSd.精神科重症患者早期集中支援管理連携加算
        End If
        If fromSd.看護介護職員連携強化加算 = True Then
            toSd.看護介護職員連携強化加算 = fromSd.看護介護職員連携強化加算
        End If
    End Sub

    Private Class c居住サービス_Data
        ''' <summary>
        ''' Collects the update keys gathered for this charge entry, next to its code, name, count,
        ''' unit price and charge unit.
        ''' </summary>
        Public 更新キーList As New FCLib.cSqlString
        Public 課金コード As String
        Public 名称 As String
        Public 回数 As Integer
        Public 単価 As Integer
        Public _課金単位 As cデータ_登録_有料サービスBase.en課金単位
    End Class

    ''' <summary>
    ''' Orders monthly rows with Nothing first, then by a string key of the start time in 西暦YMDHMS
    ''' form plus "." and the service type. The same time then sorts by type. For example, a 09:00
    ''' row comes before a 10:00 row on the same day.
    ''' </summary>
    Private Class cソート_月間_値比較
        Implements IComparer(Of c月間DB_データ)

        Public Function Compare(ByVal o1 As c月間DB_データ, ByVal o2 As c月間DB_データ) As Integer Implements IComparer(Of c月間DB_データ).Compare
            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                Else
                    Return -1
                End If
            ElseIf o2 Is Nothing Then
                If o1 Is Nothing Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                Dim s1 As String = FCLib.fc.d日付関係.西暦YMDHMS(o1.サービス開始日時) & "." & o1.対象_サービス種類
                Dim s2 As String = FCLib.fc.d日付関係.西暦YMDHMS(o2.サービス開始日時) & "." & o2.対象_サービス種類
                If s1 > s2 Then
                    Return 1
                ElseIf s1 = s2 Then
                    Return 0
                Else
                    Return -1
                End If
            End If
        End Function
    End Class

    ''' <summary>
    ''' Orders period rows with Nothing first, then by office key, the first two characters of the
    ''' service type, and the service code joined to the product code. All parts are compared as one
    ''' string, so a longer office key can change the order.
    ''' </summary>
    Private Class cソート_月間_期間スケジュール
        Implements IComparer(Of c表示用スケジュール_共通)

        Public Function Compare(ByVal o1 As c表示用スケジュール_共通, ByVal o2 As c表示用スケジュール_共通) As Integer Implements IComparer(Of c表示用スケジュール_共通).Compare
            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                Else
                    Return -1
                End If
            ElseIf o2 Is Nothing Then
                If o1 Is Nothing Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                Dim s1 As String
                Dim s2 As String
                ' Service code and product code are joined with no separator, so different pairs
                ' can yield the same key and compare equal.
                s1 = o1.FK_サービス事業所 & "." & Mid(o1.対象_サービス種類, 1, 2) & "." & o1.サービスコード & o1.福祉用具_商品コード
                s2 = o2.FK_サービス事業所 & "." & Mid(o2.対象_サービス種類, 1, 2) & "." & o2.サービスコード & o2.福祉用具_商品コード
                If s1 > s2 Then
                    Return 1
                ElseIf s1 = s2 Then
                    Return 0
                Else
                    Return -1
                End If
            End If
        End Function
    End Class

    ''' <summary>
    ''' Same rule as cソート_月間_値比較, applied to medical monthly rows: Nothing first, then start time in
    ''' 西暦YMDHMS form plus service type, compared as one string.
    ''' </summary>
    Private Class cソート_医療_月間_値比較
        Implements IComparer(Of c医療_月間DB_データ)

        Public Function Compare(ByVal o1 As c医療_月間DB_データ, ByVal o2 As c医療_月間DB_データ) As Integer Implements IComparer(Of c医療_月間DB_データ).Compare
            If o1 Is Nothing Then
                If o2 Is Nothing Then
                    Return 0
                Else
                    Return -1
                End If
            ElseIf o2 Is Nothing Then
                If o1 Is Nothing Then
                    Return 0
                Else
                    Return 1
                End If
            Else
                Dim s1 As String = FCLib.fc.d日付関係.西暦YMDHMS(o1.サービス開始日時) & "." & o1.対象_サービス種類
                Dim s2 As String = FCLib.fc.d日付関係.西暦YMDHMS(o2.サービス開始日時) & "." & o2.対象_サービス種類
                If s1 > s2 Then
                    Return 1
                ElseIf s1 = s2 Then
                    Return 0
                Else
                    Return -1
                End If
            End If
        End Function
    End Class

End Class
