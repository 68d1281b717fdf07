' Shifts the dates in test data by a number of months and extends lapsed insurance certificates,
' for the user-add dialog. For each ticked table descriptor, updateトータルテスト用データの年月 walks that
' table's rows. In each row it moves the year-month inside the main key, the integer year-month
' columns and the date columns by the month count in txt複写月数, then saves and counts the row,
' stepping the progress dialog when one is shown. A toggle button sets every check box that
' chooses which descriptors run. The certificate handler moves each lapsed end date to a month end
' six months ahead, then runs the dialog's post-registration step.
Option Strict Off
Option Explicit On

Imports System.Math
Imports FCLib
Imports FCLib.DateJp

Partial Public Class dlg利用者追加
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True in every case. Each descriptor's 更新レコード件数 is reset before the tick test, so
    ''' unticked tables report zero.
    ''' </summary>
    Private Function updateトータルテスト用データの年月(adoObj As cAdo) As Boolean

        Dim i複写月数 As Integer = fc.ToInt(txt複写月数.Text, True)

        For Each targetObj In mトータルテスト年月更新データ
            targetObj.更新レコード件数 = 0
            If targetObj.Is更新チェックあり = False Then Continue For
            If dlg進行状況 IsNot Nothing Then
                With dlg進行状況.pbar進行状況
                    ' Clamped because setting ProgressBar.Value above Maximum throws.
                    .Value = Math.Min(.Maximum, .Value + 1)
                    .Refresh()
                End With
                dlg進行状況.lblMsg.Text = "(" & dlg進行状況.pbar進行状況.Value & "/" & dlg進行状況.pbar進行状況.Maximum & ") " & targetObj.画面表示_名称 & "を更新しています..."
                dlg進行状況.lblMsg.Refresh()
            End If

            For Each row As cAdo In New SelectUpdate(targetObj.テーブル名, "", adoObj)

                If "" <> targetObj.メインキー_DB名 Then
                    With row

                        Dim sval = .GetString(targetObj.メインキー_DB名)
                        ' Characters 10 to 15 of the key are read as a yyyymm integer.
                        Dim ymInt = fc.ToInt(Mid(sval, 10, 6), False)
                        If ymInt < 200004 Then
                            Debug.Print(targetObj.テーブル名 & " " & sval)
                            ' This Continue For moves on to the next row, so the row is neither
                            ' saved nor counted.
                            Continue For '' 2000年　４月未満はスキップ
                        End If

                        ymInt = fc.d日付関係.西暦YM_Int翌月または前月(ymInt, i複写月数)
                        ' The key is rebuilt from its first nine characters, the shifted yyyymm,
                        ' "_" and its last character. For example, "ABCDEFGHI200512_1" becomes
                        ' "ABCDEFGHI" & new yyyymm & "_1". Any characters between position 16 and
                        ' the last one are dropped.
                        .SetString(targetObj.メインキー_DB名, Mid(sval, 1, 9) & ymInt & "_" & Mid(sval, Len(sval)))
                    End With
                End If

                If Not targetObj.年月Int_DB名List Is Nothing Then
                    For Each yearMonthDBフィールド名 In targetObj.年月Int_DB名List
                        Dim ymInt As Integer
                        Dim 更新年月Intの中にある As Boolean
                        Dim tmpInt As Integer

                        ymInt = row.GetInt(yearMonthDBフィールド名)
                        ' Zero or negative values are not shifted, but they are still recorded in
                        ' the list below.
                        If ymInt > 0 Then
                            ymInt = fc.d日付関係.西暦YM_Int翌月または前月(ymInt, i複写月数)
                            row.SetInt(yearMonthDBフィールド名, ymInt)
                        End If

                        更新年月Intの中にある = False
                        For Each tmpInt In targetObj.更新年月Int_リスト
                            If ymInt = tmpInt Then
                                更新年月Intの中にある = True
                                Exit For
                            End If
                        Next
                        ' Each resulting value is kept only once.
                        If 更新年月Intの中にある = False Then
                            targetObj.更新年月Int_リスト.Add(ymInt)
                        End If
                    Next
                End If

                If Not targetObj.年月日_DB名List Is Nothing Then
                    For Each DBフィールド名 In targetObj.年月日_DB名List

                        Dim sval As String = row.GetString(DBフィールド名)
                        Dim dataPrefix As String = ""
                        Dim tmpStr As String
                        Dim icolon As Integer

                        ' '' 管理者通知カラムの場合は、先頭に文字があり、「：」で連結されている
                        ' ''　「：」前文字　＝　prefix
                        ' ''　「：」後文字　＝　処理対象データ
                        icolon = InStr(sval, "：")
                        If icolon > 0 Then
                            ' The prefix includes the colon itself, so prefix & sval restores the
                            ' original layout.
                            dataPrefix = Mid(sval, 1, icolon)
                            sval = Mid(sval, icolon + 1)
                        End If

                        ' '' カラムデータが「０００１年１月１日」または「２０９９年１２月３１日」の場合は何もしない
                        If sval = "0001-01-01" OrElse (DateJpModule.IsDate(sval) AndAlso DateJp.CDate(sval) = #12/31/2099#) Then
                            ' The 0001-01-01 and 2099-12-31 sentinel values are left untouched.
                            Continue For
                        End If

                        If DateJpModule.IsDate(sval) = True Then
                            ' The time of day is taken before the date shift and appended
                            ' afterwards, so it survives the shift.
                            tmpStr = fc.d日付関係.時間HMS(DateJp.CDate(sval), False)
                            sval = fc.d日付関係.西暦YMD(fc.d日付関係.翌月または前月(DateJp.CDate(sval), i複写月数))
                            sval = sval & " " & tmpStr

                            ' Prefixed values must go back as text; plain ones are written as
                            ' dates.
                            If "" = dataPrefix Then
                                row.SetDate(DBフィールド名, DateJp.CDate(sval))
                            Else
                                row.SetString(DBフィールド名, dataPrefix & sval)
                            End If
                        End If
                    Next
                End If
                Call row.Update()

                targetObj.更新レコード件数 += 1
            Next
        Next

        Return True
    End Function
    Private Sub update年月日(adoObj As cAdo, iDBフィールド名List() As String, i月数 As Integer)
        Dim DBフィールド名 As String
        For Each DBフィールド名 In iDBフィールド名List
            Dim sval As Date = adoObj.GetDate(DBフィールド名)
            ' Null dates are written back unchanged.
            If mAdo.isNullDate(sval) Then
                'NULL
            Else
                sval = fc.d日付関係.翌月または前月(sval, i月数)
            End If

            adoObj.SetDate(DBフィールド名, sval)
        Next

    End Sub

    Private Sub btn更新テーブル_全チェック_Click(sender As Object, e As EventArgs) Handles btn更新テーブル_全チェック.Click
        ' If the label contains "あり", this click ticks everything; the label then flips to offer
        ' the opposite. Only check boxes that are direct children of the group change.
        Dim chk As Boolean = (0 < InStr(btn更新テーブル_全チェック.Text, "あり"))
        If chk Then
            btn更新テーブル_全チェック.Text = "全チェックなし"
        Else
            btn更新テーブル_全チェック.Text = "全チェックあり"
        End If

        Dim ctrl As Control
        For Each ctrl In grpトータルテスト年月更新.Controls
            If TypeOf ctrl Is CheckBox Then
                DirectCast(ctrl, CheckBox).Checked = chk
            End If
        Next
    End Sub

    Private Sub 被保険者証の期限延長_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim rsList As New cSqlString()

        Dim i更新レコード件数 As Integer = 0
        Me.mFK_利用者_新規追加後 = ""

        Dim cRiyosya As cCashRiyosya
        Dim cHokensyo As cCashHokensyo

        For Each cRiyosya In mCashManager.mRiyosya
            If cRiyosya Is Nothing OrElse Not cRiyosya.IsYuko Then Continue For
            ' Fetches the certificate in force as of 2099-12-31. An empty HihoNo is treated as
            ' having no certificate.
            cHokensyo = cRiyosya.GetHokensyoInf(#12/31/2099#, False, "")
            If "" <> cHokensyo.HihoNo Then
                ' Compares yyyymm values, so a certificate ending in the current month is not
                ' extended.
                If fc.d日付関係.西暦YM_Int(cHokensyo.syuryoBi(False)) < fc.d日付関係.西暦YM_Int(fc.d日付関係.当日(False)) Then
                    rsList.Add(cHokensyo.更新キー, "'", ",", "")
                    Debug.Print(cRiyosya.simei)
                End If
            End If
        Next

        If rsList.IsEmpty = False Then
            ' Takes the first of this month, shifts it six months and takes that month's end. For
            ' example, 15 March gives 1 March, then 1 September, then 30 September.
            Dim 更新後の終了日 As Date = fc.d日付関係.月末(fc.d日付関係.翌月または前月(fc.d日付関係.月初(fc.d日付関係.当日(False)), 6))
            For Each xAdo As cAdo In New SelectUpdate("M_利用者情報_被保険者証", rsList.Text("更新キー", False, False), fc.AdoObj_Upd)
                With xAdo
                    ' Holds only the last row's FK. A non-empty value later signals that at least
                    ' one row was updated.
                    mFK_利用者_新規追加後 = .GetString("FK_利用者")
                    .SetDate("認定の有効期間_終了", 更新後の終了日)
                    .SetDate("表示_有効期間_終了", 更新後の終了日)
                    .Update()
                End With
                i更新レコード件数 += 1
            Next
        End If

        If "" <> mFK_利用者_新規追加後 Then
            Call Me.s_doデータ登録後の処理(fc.AdoObj_Upd)
            MsgBox("" & i更新レコード件数 & " 名分を更新しました。")
        End If
    End Sub

    ''' <summary>
    ''' Per-table settings: which date, year-month and key columns to shift, whether the table is
    ''' ticked, and the results of the run.
    ''' </summary>
    Private Class cトータルテスト年月更新
        Public 画面表示_名称 As String
        Public テーブル名 As String
        Public 年月日_DB名List() As String
        Public 年月Int_DB名List() As String
        Public メインキー_DB名 As String
        Public Is更新チェックあり As Boolean
        Public 更新レコード件数 As Integer

        Public 更新年月Int_リスト As List(Of Integer)
        Public Sub New(i画面表示_名称 As String,
                       iテーブル名 As String,
                       i年月日_DB名List() As String,
                       i年月Int_DB名List() As String,
                       iメインキー_DB名 As String)

            画面表示_名称 = i画面表示_名称
            テーブル名 = iテーブル名
            年月日_DB名List = i年月日_DB名List
            年月Int_DB名List = i年月Int_DB名List
            メインキー_DB名 = iメインキー_DB名
        End Sub
    End Class

End Class
