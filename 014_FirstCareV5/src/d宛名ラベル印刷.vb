' Builds the list of service users shown on the address-label form, taking only users with a
' schedule or actual record in a chosen month or multi-month period. GetData支援提供 resets the
' tables, checks the period combos, and queries four schedule/actual tables, two care and two
' medical. It folds the result rows into one DataRow per user through dcRiyosha, filling billing,
' user and three contact addresses. It then copies the result into tblRiyoshaORG, calls
' SelectRiyoshaBaseData, SetTantoshaList and SelectRiyoshaData in that order, and binds vwRiyosha
' to the grid. sサービス区分設定 sorts each two-character service code into the 予防, 事業 or 居宅 column as a
' comma list.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.fc
Imports FCLib.DBCls
Imports System.Data.SqlClient
Imports System.Text


Partial Public Class d宛名ラベル印刷
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one row per user. The first result row for a user adds it, and later rows for that
    ''' user only add service codes or the medical flag.
    ''' </summary>
    Dim tblRiyosha As DataTable
    ''' <summary>
    ''' Holds the copy of tblRiyosha taken right after loading, before SelectRiyoshaBaseData and
    ''' SelectRiyoshaData are called.
    ''' </summary>
    Dim tblRiyoshaORG As DataTable
    ''' <summary>
    ''' Is rebuilt over tblRiyosha on every load, on the early-exit paths as well as the full path,
    ''' and is what DgvRiyosha displays.
    ''' </summary>
    Dim vwRiyosha As DataView
    ''' <summary>
    ''' Is keyed by FK_利用者, so the many result rows for one user (one per table, office, service
    ''' type and month) land on a single DataRow.
    ''' </summary>
    Dim dcRiyosha As Dictionary(Of String, DataRow)

    ''' <summary>
    ''' Gets one row per staff code found on users' assigned-staff join; duplicates are kept out
    ''' with tantoshaList.
    ''' </summary>
    Dim tblTantosha As DataTable

    '提供表示で月初～月末までの利用者を抽出
    Private Sub GetData支援提供()
        ' The reader is cursor style: GetRs opens the result, then EOF, the typed getters and
        ' MoveNext walk it.
        Dim cAdo As FCLib.cAdo = fc.AdoObj_Seq
        Dim cRiyosya As cCashRiyosya

        Dim dr As DataRow
        Dim drTantosha As DataRow
        Dim KikanFrom As Date
        Dim KikanTo As Date
        Dim cHokensyo As cCashHokensyo
        Dim tantoshaList As List(Of String)  '職員マスタ用の担当者一覧

        Dim sql As String
        sql = ""
        ' Runs before the selection checks, so an incomplete selection still shows an emptied grid
        ' rather than the previous result.
        InitializeTable()  'テーブルの初期化をこっちでも走らせる
        If RbtnNengetsu.Checked Then
            ' Index 0 and no selection (-1) both count as "no month chosen". The grid gets the
            ' freshly reset table, and the counter shows zeros.
            If CmbKijunNengetsu.SelectedIndex < 1 Then
                vwRiyosha = New DataView(tblRiyosha)
                '画面表示処理
                DgvRiyosha.DataSource = vwRiyosha
                SetTantoshaList(False)
                btnSelect.Text = "全員にチェックを入れる"
                LblKensu.Text = String.Format("選択済み{0}件 未選択{1}件 /全{2}件", "0", "0", "0")
                Exit Sub
            End If
        End If

        If RbtnKikan.Checked Then
            ' Period mode needs both a base date and a length. If either one is unset, the method
            ' takes the same empty-result path.
            If CmbKijunbi.SelectedIndex < 1 OrElse CmbKikan.SelectedIndex < 1 Then
                vwRiyosha = New DataView(tblRiyosha)
                '画面表示処理
                DgvRiyosha.DataSource = vwRiyosha
                SetTantoshaList(False)
                btnSelect.Text = "全員にチェックを入れる"
                LblKensu.Text = String.Format("選択済み{0}件 未選択{1}件 /全{2}件", "0", "0", "0")
                Exit Sub
            End If
        End If

        ' 期間終了月をセット
        If RbtnNengetsu.Checked Then
            ' KikanTo is the 1st of the following month and works as an exclusive end. A key
            ' falling on the 15th of a month gives a range from the 1st of that month to the 1st
            ' of the next.
            KikanFrom = fc.d日付関係.月初(CDate(CType(CmbKijunNengetsu.SelectedItem, FCLib.cComboData).内部キー))
            KikanTo = DateAdd(DateInterval.Month, 1, KikanFrom)
        Else
            KikanFrom = fc.d日付関係.月初(CDate(CType(CmbKijunbi.SelectedItem, FCLib.cComboData).内部キー))
            ' The period combo key is a month count. A key of 3 makes KikanTo the 1st of the month
            ' three months after the base month, covering three whole months.
            KikanTo = DateAdd(DateInterval.Month, CInt(CType(CmbKikan.SelectedItem, FCLib.cComboData).内部キー), KikanFrom)
        End If

        '提供ありの予定実績データを取得 ※予定実績のフラグ
        sql = String.Format("SELECT Q予定実績.FK_利用者, Q予定実績.FK_サービス事業所, Q予定実績.対象_サービス種類, Q予定実績.予定実績, Q予定実績.医療, " _
                             & "Q予定実績.年, Q予定実績.月, M_登録情報_職員.職員コード, M_登録情報_職員.職員名称_姓, M_登録情報_職員.職員名称_名, M_登録情報_職員.職員名称_姓F, M_登録情報_職員.職員名称_名F " _
                             & "FROM (SELECT FK_利用者, FK_サービス事業所, 対象_サービス種類, 0 AS 予定実績, 0 AS 医療, YEAR(サービス終了日時) AS 年, MONTH(サービス終了日時) AS 月 " _
                             & "FROM T_予定管理_居宅月間 WHERE (レコード削除情報 IS NULL) AND (サービス開始日時 < '{0}') AND (サービス終了日時 >= '{1}') " _
                             & "GROUP BY FK_サービス事業所, FK_利用者, 対象_サービス種類, YEAR(サービス終了日時), MONTH(サービス終了日時) " _
                             & "UNION " _
                             & "SELECT FK_利用者, FK_サービス事業所, 対象_サービス種類, 1 AS 予定実績, 0 AS 医療, YEAR(サービス終了日時) AS 年, MONTH(サービス終了日時) AS 月 " _
                             & "FROM T_実績管理_居宅_月間 WHERE (レコード削除情報 IS NULL) AND (サービス開始日時 < '{0}') AND (サービス終了日時 >= '{1}') " _
                             & "GROUP BY FK_サービス事業所, FK_利用者, 対象_サービス種類, YEAR(サービス終了日時), MONTH(サービス終了日時) " _
                             & "UNION " _
                             & "SELECT FK_利用者, '9999999999' AS FK_サービス事業所, '03' AS 対象_サービス種類, 0 AS 予定実績, 1 AS 医療, YEAR(サービス終了日時) AS 年, MONTH(サービス終了日時) AS 月 " _
                             & "FROM T_予定管理_医療_月間 WHERE (サービス開始日時 < '{0}') AND (サービス終了日時 >= '{1}') AND (レコード削除情報 IS NULL) " _
                             & "GROUP BY FK_利用者, YEAR(サービス終了日時), MONTH(サービス終了日時) " _
                             & "UNION " _
                             & "SELECT FK_利用者, '9999999999' AS FK_サービス事業所, '03' AS 対象_サービス種類, 1 AS 予定実績, 1 AS 医療, YEAR(サービス終了日時) AS 年, MONTH(サービス終了日時) AS 月 " _
                             & "FROM T_実績管理_医療_月間 WHERE (サービス開始日時 < '{0}') AND (サービス終了日時 >= '{1}') AND (レコード削除情報 IS NULL) " _
                             & "GROUP BY FK_利用者, YEAR(サービス終了日時), MONTH(サービス終了日時)) " _
                             & "AS Q予定実績 INNER JOIN " _
                             & "M_利用者_個人 ON Q予定実績.FK_利用者 = M_利用者_個人.PK_利用者 LEFT OUTER JOIN " _
                             & "M_登録情報_職員 ON M_利用者_個人.担当者コード_利用者 = M_登録情報_職員.職員コード AND (M_登録情報_職員.レコード削除情報 IS NULL) " _
                             & "WHERE (M_利用者_個人.レコード削除情報 IS NULL) ORDER BY Q予定実績.FK_利用者, Q予定実績.対象_サービス種類, Q予定実績.FK_サービス事業所",
                             KikanTo.ToString("yyyy/MM/dd"), KikanFrom.ToString("yyyy/MM/dd"))

        cAdo.GetRs(sql)


        '予定実績の件数分ループをまわす
        tantoshaList = New List(Of String)          '既に追加していれば登録済みフラグにする
        dcRiyosha = New Dictionary(Of String, DataRow)
        Do Until cAdo.EOF = True
            ' Insurance info is looked up as of the 1st of each row's month. The date string has
            ' an unpadded month, so year 2023 and month 4 give "2023/4/1".
            cRiyosya = mCashManager.Get利用者情報(cAdo.GetString("FK_利用者"))
            cHokensyo = cRiyosya.GetHokensyoInf(cAdo.GetInt("年").ToString & "/" & cAdo.GetInt("月") & "/1", False, "")
            '事業所モードで他事業所を除外する
            '事業は000表示でも利用者に新規追加させる
            If fc.Is居宅支援モード Then
                ' The skip is per result row, not per user. A user whose row is dropped for one
                ' month can still be added by a row for another month.
                If cHokensyo.IsTajigyosyo OrElse cHokensyo.HihoNo.Equals("") Then  '被保番がないものも表示しない
                    cAdo.MoveNext()
                    Continue Do
                End If
            End If

            ' Only the first surviving row for a user builds the full row. Addresses are read from
            ' the cached user info, not from the query.
            If dcRiyosha.ContainsKey(cAdo.GetString("FK_利用者")) = False Then

                dr = tblRiyosha.NewRow()
                dr("選択") = False         '選択
                dr("FK_利用者") = cAdo.GetString("FK_利用者") '利用者ID
                dr("利用者名") = cRiyosya.simei                    '利用者名
                dr("カナ名") = cRiyosya.simeiKana                 '利用者カナ名
                '請求先情報設定
                Select Case fc.ToInt(cRiyosya.請求書_送付先, False)
                    Case 1
                        dr("宛名_請求先") = cRiyosya.Renraku1_Simei
                        dr("郵便番号_請求先") = cRiyosya.Renraku1_YubinNo
                        ' With ChkTodofuken checked, the prefecture is left out of the print
                        ' address only. The separate prefecture column still keeps it. The same
                        ' rule holds for every 印刷住所 column below.
                        dr("印刷住所_請求先") = IIf(ChkTodofuken.Checked, "", cRiyosya.Renraku1_JusyoKen).ToString & cRiyosya.Renraku1_JusyoSiku & cRiyosya.Renraku1_JusyoSonota1 & cRiyosya.Renraku1_JusyoSonota2
                        dr("都道府県_請求先") = cRiyosya.Renraku1_JusyoKen
                        dr("市区町村_請求先") = cRiyosya.Renraku1_JusyoSiku
                        dr("住所1_請求先") = cRiyosya.Renraku1_JusyoSonota1
                        dr("住所2_請求先") = cRiyosya.Renraku1_JusyoSonota2
                    Case 2
                        dr("宛名_請求先") = cRiyosya.Renraku2_Simei
                        dr("郵便番号_請求先") = cRiyosya.Renraku2_YubinNo
                        dr("印刷住所_請求先") = IIf(ChkTodofuken.Checked, "", cRiyosya.Renraku2_JusyoKen).ToString & cRiyosya.Renraku2_JusyoSiku & cRiyosya.Renraku2_JusyoSonota1 & cRiyosya.Renraku2_JusyoSonota2
                        dr("都道府県_請求先") = cRiyosya.Renraku2_JusyoKen
                        dr("市区町村_請求先") = cRiyosya.Renraku2_JusyoSiku
                        dr("住所1_請求先") = cRiyosya.Renraku2_JusyoSonota1
                        dr("住所2_請求先") = cRiyosya.Renraku2_JusyoSonota2
                    Case 3
                        dr("宛名_請求先") = cRiyosya.Renraku3_Simei
                        dr("郵便番号_請求先") = cRiyosya.Renraku3_YubinNo
                        dr("印刷住所_請求先") = IIf(ChkTodofuken.Checked, "", cRiyosya.Renraku3_JusyoKen).ToString & cRiyosya.Renraku3_JusyoSiku & cRiyosya.Renraku3_JusyoSonota1 & cRiyosya.Renraku3_JusyoSonota2
                        dr("都道府県_請求先") = cRiyosya.Renraku3_JusyoKen
                        dr("市区町村_請求先") = cRiyosya.Renraku3_JusyoSiku
                        dr("住所1_請求先") = cRiyosya.Renraku3_JusyoSonota1
                        dr("住所2_請求先") = cRiyosya.Renraku3_JusyoSonota2
                    Case Else
                        dr("宛名_請求先") = cRiyosya.simei
                        dr("郵便番号_請求先") = cRiyosya.yubinNo
                        dr("印刷住所_請求先") = IIf(ChkTodofuken.Checked, "", cRiyosya.JusyoKen).ToString & cRiyosya.JusyoSiku & cRiyosya.JusyoSonota1 & cRiyosya.JusyoSonota2
                        dr("都道府県_請求先") = cRiyosya.JusyoKen
                        dr("市区町村_請求先") = cRiyosya.JusyoSiku
                        dr("住所1_請求先") = cRiyosya.JusyoSonota1
                        dr("住所2_請求先") = cRiyosya.JusyoSonota2
                End Select
                '利用者の住所はすべての請求先を印刷する
                dr("宛名_利用者") = cRiyosya.simei
                dr("郵便番号_利用者") = cRiyosya.yubinNo
                dr("印刷住所_利用者") = IIf(ChkTodofuken.Checked, "", cRiyosya.JusyoKen).ToString & cRiyosya.JusyoSiku & cRiyosya.JusyoSonota1 & cRiyosya.JusyoSonota2
                dr("都道府県_利用者") = cRiyosya.JusyoKen
                dr("市区町村_利用者") = cRiyosya.JusyoSiku
                dr("住所1_利用者") = cRiyosya.JusyoSonota1
                dr("住所2_利用者") = cRiyosya.JusyoSonota2

                dr("宛名_連絡先１") = cRiyosya.Renraku1_Simei
                dr("郵便番号_連絡先１") = cRiyosya.Renraku1_YubinNo
                dr("印刷住所_連絡先１") = IIf(ChkTodofuken.Checked, "", cRiyosya.Renraku1_JusyoKen).ToString & cRiyosya.Renraku1_JusyoSiku & cRiyosya.Renraku1_JusyoSonota1 & cRiyosya.Renraku1_JusyoSonota2
                dr("都道府県_連絡先１") = cRiyosya.Renraku1_JusyoKen
                dr("市区町村_連絡先１") = cRiyosya.Renraku1_JusyoSiku
                dr("住所1_連絡先１") = cRiyosya.Renraku1_JusyoSonota1
                dr("住所2_連絡先１") = cRiyosya.Renraku1_JusyoSonota2

                dr("宛名_連絡先２") = cRiyosya.Renraku2_Simei
                dr("郵便番号_連絡先２") = cRiyosya.Renraku2_YubinNo
                dr("印刷住所_連絡先２") = IIf(ChkTodofuken.Checked, "", cRiyosya.Renraku2_JusyoKen).ToString & cRiyosya.Renraku2_JusyoSiku & cRiyosya.Renraku2_JusyoSonota1 & cRiyosya.Renraku2_JusyoSonota2
                dr("都道府県_連絡先２") = cRiyosya.Renraku2_JusyoKen
                dr("市区町村_連絡先２") = cRiyosya.Renraku2_JusyoSiku
                dr("住所1_連絡先２") = cRiyosya.Renraku2_JusyoSonota1
                dr("住所2_連絡先２") = cRiyosya.Renraku2_JusyoSonota2

                dr("宛名_連絡先３") = cRiyosya.Renraku3_Simei
                dr("郵便番号_連絡先３") = cRiyosya.Renraku3_YubinNo
                dr("印刷住所_連絡先３") = IIf(ChkTodofuken.Checked, "", cRiyosya.Renraku3_JusyoKen).ToString & cRiyosya.Renraku3_JusyoSiku & cRiyosya.Renraku3_JusyoSonota1 & cRiyosya.Renraku3_JusyoSonota2
                dr("都道府県_連絡先３") = cRiyosya.Renraku3_JusyoKen
                dr("市区町村_連絡先３") = cRiyosya.Renraku3_JusyoSiku
                dr("住所1_連絡先３") = cRiyosya.Renraku3_JusyoSonota1
                dr("住所2_連絡先３") = cRiyosya.Renraku3_JusyoSonota2

                ' Service columns start empty and are filled only through sサービス区分設定. 医療 starts
                ' False and is set True by a medical row.
                dr("居宅") = ""                      '居宅
                dr("予防") = ""                      '予防
                dr("事業") = ""                      '事業
                dr("医療") = False                     '医療
                dr("担当者") = cRiyosya.TantosyaSimei                  '担当者
                dr("担当者コード") = cRiyosya.TantosyaId           '担当者コード
                dr("有効") = cRiyosya.IsYuko                      '有効データ
                ' Every floor flag and note starts False or empty; nothing in this method sets
                ' them to anything else.
                dr("本館1階") = False                   '本館1階
                dr("本館2階") = False                   '本館2階
                dr("本館3階") = False                   '本館3階
                dr("本館4階") = False                   '本館4階
                dr("本館5階") = False                   '本館5階
                dr("本館6階") = False                   '本館6階
                dr("本館7階") = False                   '本館7階
                dr("本館8階") = False                   '本館8階
                dr("本館9階") = False                   '本館9階
                dr("別館1階") = False                   '別館1階
                dr("別館2階") = False                   '別館2階
                dr("別館3階") = False                   '別館3階
                dr("別館4階") = False                   '別館4階
                dr("別館5階") = False                   '別館5階
                dr("別館6階") = False                   '別館6階
                dr("別館7階") = False                   '別館7階
                dr("別館8階") = False                   '別館8階
                dr("別館9階") = False                   '別館9階
                dr("本館1階備考") = ""                '本館1階
                dr("本館2階備考") = ""                '本館2階
                dr("本館3階備考") = ""                '本館3階
                dr("本館4階備考") = ""                '本館4階
                dr("本館5階備考") = ""                '本館5階
                dr("本館6階備考") = ""                '本館6階
                dr("本館7階備考") = ""                '本館7階
                dr("本館8階備考") = ""                '本館8階
                dr("本館9階備考") = ""                '本館9階
                dr("別館1階備考") = ""                '別館1階
                dr("別館2階備考") = ""                '別館2階
                dr("別館3階備考") = ""                '別館3階
                dr("別館4階備考") = ""                '別館4階
                dr("別館5階備考") = ""                '別館5階
                dr("別館6階備考") = ""                '別館6階
                dr("別館7階備考") = ""                '別館7階
                dr("別館8階備考") = ""                '別館8階
                dr("別館9階備考") = ""                '別館9階
                dr("全フロア備考") = ""               '全フロア備考
                dr("本館全フロア備考") = ""           '本館全フロア備考
                dr("別館全フロア備考") = ""           '別館全フロア備考

                'サービス種類は利用者ごとに重複する可能性がある

                If cAdo.GetInt("医療").Equals(0) Then
                    ' In service-provision mode, care rows that fc自社判定 rejects are skipped. On a
                    ' user's first row this happens before Rows.Add, so the half-built row is
                    ' dropped and a later row for that user can create it again.
                    If fc.Isサービス提供モード Then
                        If fc自社判定(cAdo.GetString("対象_サービス種類").Substring(0, 2), cAdo.GetString("FK_サービス事業所")) = False Then
                            cAdo.MoveNext()
                            Continue Do
                        End If
                    End If
                    ' Only the first two characters of the service type are used as the code, so
                    ' the value must be at least two characters long.
                    Call sサービス区分設定(cAdo.GetString("対象_サービス種類").Substring(0, 2), dr)
                Else
                    dr("医療") = True
                End If


                ' The row goes into the table and the dictionary together, so a dictionary hit
                ' always refers to a row that is already shown.
                tblRiyosha.Rows.Add(dr)
                dcRiyosha.Add(cAdo.GetString("FK_利用者"), dr)

                '職員マスタ用データ作成
                If cAdo.GetString("職員コード").Equals("") = False Then
                    ' Staff rows are collected only on a user's first kept row and only when the
                    ' staff join matched. The name comes from the user cache and the kana from the
                    ' joined staff master.
                    If tantoshaList.Contains(cAdo.GetString("職員コード")) = False Then
                        drTantosha = tblTantosha.NewRow

                        drTantosha("職員コード") = cAdo.GetString("職員コード")
                        drTantosha("氏名") = cRiyosya.TantosyaSimei         '氏名は利用者マスタから
                        drTantosha("カナ名") = cAdo.GetString("職員名称_姓F") & Space(1) & cAdo.GetString("職員名称_名F")

                        tblTantosha.Rows.Add(drTantosha)
                        tantoshaList.Add(cAdo.GetString("職員コード"))
                    End If
                End If
            Else
                '既存の利用者データに書き込む
                dr = dcRiyosha(cAdo.GetString("FK_利用者"))

                ' Later rows for an existing user only merge service codes or set the medical
                ' flag. Addresses and staff stay as they were first written.
                If cAdo.GetInt("医療").Equals(0) Then
                    If fc.Isサービス提供モード Then
                        If fc自社判定(cAdo.GetString("対象_サービス種類").Substring(0, 2), cAdo.GetString("FK_サービス事業所")) = False Then
                            cAdo.MoveNext()
                            Continue Do
                        End If
                    End If
                    Call sサービス区分設定(cAdo.GetString("対象_サービス種類").Substring(0, 2), dr)
                Else
                    dr("医療") = True
                End If

            End If
            ' Every path that stays in the loop reaches this MoveNext. The Continue Do paths call
            ' MoveNext themselves; without it the loop would never advance.
            cAdo.MoveNext()
        Loop

        ' The copy is taken before SelectRiyoshaBaseData runs, so tblRiyoshaORG keeps the whole
        ' loaded list.
        tblRiyoshaORG = tblRiyosha.Copy   '利用者一覧の取得
        SelectRiyoshaBaseData()           '事業所で表示する結果の利用者を選択
        SetTantoshaList(True)             '担当者はマスタで表示する

        ' A new view is built after the table was changed above, then SelectRiyoshaData is called
        ' on it before binding.
        vwRiyosha = New DataView(tblRiyosha)
        SelectRiyoshaData()
        '画面表示処理
        DgvRiyosha.DataSource = vwRiyosha
        btnSelect.Text = "全員にチェックを入れる"
    End Sub

    ''' <summary>
    ''' Appends the code to the matching column as a comma list and skips codes already in the list.
    ''' Codes "11", "13", then "11" again give a 居宅 value of "11,13". Code "99" changes nothing, and
    ''' any code not listed goes to 居宅.
    ''' </summary>
    Private Sub sサービス区分設定(ByVal pService As String, ByVal pAddRow As DataRow)
        Select Case pService
            Case "24", "25", "26", "2B", "34", "35", "37", "39",
                 "44", "45", "46", "61", "62", "63", "64",
                 "65", "66", "67", "69", "74", "75"
                If pAddRow("予防").ToString.Contains(pService) = False Then
                    If pAddRow("予防").ToString.Equals("") Then
                        pAddRow("予防") = pService
                    Else
                        pAddRow("予防") = pAddRow("予防").ToString & "," & pService
                    End If
                End If
            Case "A1", "A2", "A3", "A4", "A5", "A6", "A7", "A8", "A9", "AA",
                 "AB", "AC", "AD", "AE", "AF"
                If pAddRow("事業").ToString.Contains(pService) = False Then
                    If pAddRow("事業").ToString.Equals("") Then
                        pAddRow("事業") = pService
                    Else
                        pAddRow("事業") = pAddRow("事業").ToString & "," & pService
                    End If
                End If
            Case "99"
            Case Else  '新規事業も新規利用者リストに加えたい  可能性のある利用者であれば加える
                If pAddRow("居宅").ToString.Contains(pService) = False Then
                    If pAddRow("居宅").ToString.Equals("") Then
                        pAddRow("居宅") = pService
                    Else
                        pAddRow("居宅") = pAddRow("居宅").ToString & "," & pService
                    End If
                End If
        End Select
    End Sub


End Class
