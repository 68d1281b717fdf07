' Written from the callers in c画面_国保連or包括 (AddHandler_Sub, Output請求ファイル, the merge handler) and the form f請求_国保連or包括: the transmission-file holder, the folder and file-name helpers, and the handlers whose work follows from their names.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Public Class c画面_国保連or包括

    ''' <summary>The merge dialog's shared file lists are read through this member (it stays Nothing).</summary>
    Private d給付管理票の結合1 As d給付管理票の結合1

#Region "伝送データ（国保連へ渡す１ファイル分）"
    ''' <summary>
    ''' One claim file for one office: the data records of one kind (給付費明細書, 給付管理票, ...)
    ''' and the name it is written under. Save_File adds the control and end records.
    ''' </summary>
    Public Class c伝送データ_フォーマット
        Public 事業所番号 As String = ""
        ''' <summary>The file name without folder, e.g. "K" + 和暦YYYYMM + "01.csv".</summary>
        Public ファイル名 As String = ""
        ''' <summary>The kind code written in the control record (e.g. "7131" 給付管理票).</summary>
        Public データ種別 As String = ""
        Public Is様式第十一 As Boolean = False
        Public 対象年月_開始 As Date
        Public 対象年月List As New List(Of Date)
        ''' <summary>The data records, each a CSV line without record kind and number.</summary>
        Public データ行_リスト As New List(Of String)

        ''' <summary>
        ''' Writes the file in Shift_JIS: a control record ("1"), the data records ("2") and an end
        ''' record ("3"), each with its record number. s媒体区分 goes into the control record.
        ''' isTemp makes the folder first. False after a message when the file cannot be written.
        ''' </summary>
        Public Shared Function Save_File(ByVal isTemp As Boolean, ByVal fullPath As String, ByVal s媒体区分 As String, ByVal fmt As c伝送データ_フォーマット) As Boolean
            Try
                Dim sDir As String = Path.GetDirectoryName(fullPath)
                If "" <> sDir AndAlso Not Directory.Exists(sDir) Then Directory.CreateDirectory(sDir)
                If isTemp AndAlso File.Exists(fullPath) Then File.Delete(fullPath)

                Dim lines As New List(Of String)
                Dim n As Integer = 1
                lines.Add(String.Join(",", {"1", Format(n, "000000"), "0", CStr(fmt.データ行_リスト.Count), fmt.データ種別,
                                            "", "", fmt.事業所番号, Mid(fmt.事業所番号, 1, 2), s媒体区分,
                                            Format(fmt.対象年月_開始, "yyyyMM"), "0"}))
                For Each s As String In fmt.データ行_リスト
                    n += 1
                    lines.Add("2," & Format(n, "000000") & "," & s)
                Next
                n += 1
                lines.Add("3," & Format(n, "000000"))
                File.WriteAllLines(fullPath, lines, System.Text.Encoding.GetEncoding("shift_jis"))
                Return True
            Catch ex As Exception
                MsgBox("請求データファイルを作成できませんでした。 - " & fullPath & vbCr & ex.Message)
                Return False
            End Try
        End Function
    End Class
#End Region

#Region "フォルダ・ファイル名"
    ''' <summary>The 国保連-spec name of a claim file: the file part in upper case (the folder is kept).</summary>
    Private Shared Function get国保連仕様のファイル名(ByVal iファイル名 As String) As String
        Dim s As String = "" & iファイル名
        Dim p As Integer = InStrRev(s, "\")
        Return Mid(s, 1, p) & UCase(Mid(s, p + 1))
    End Function

    ''' <summary>The folder the files for the internet transmission (スマート伝送/TMS) are made in.</summary>
    Private Shared Function getファーストケア伝送フォルダ名() As String
        Return fc.aシステム関係.実行時のEXEパス & "\請求temp\スマート伝送"
    End Function

    ''' <summary>Where the previous version kept its transmission files, read by the merge dialog.</summary>
    Private Shared Function get前Verファーストケア伝送フォルダ名() As String
        Return fc.aシステム関係.実行時のEXEパス & "\請求temp\スマート伝送_前Ver"
    End Function

    ''' <summary>
    ''' True for an office folder of the transmission software: "J" + 10-digit office + "0", or
    ''' "KJ" + 2-digit prefecture + 10-digit office for internet claims.
    ''' </summary>
    Private Shared Function Is国保連伝送データ用のフォルダ名(ByVal iフォルダ As String) As Boolean
        Dim s As String = Mid("" & iフォルダ, InStrRev("" & iフォルダ, "\") + 1)
        Return System.Text.RegularExpressions.Regex.IsMatch(s, "^(J\d{10}0|KJ\d{2}\d{10})$")
    End Function

    ''' <summary>The default CD-R output folder, on the desktop.</summary>
    Private Shared Function GetCD_R出力フォルダ名() As String
        Return fc.fファイル関係.デスクトップ_フォルダ名取得() & "\国保連請求データ"
    End Function

    ''' <summary>
    ''' The base folder plus "国保連" or "包括支援" (by the tab), made when missing; "" when it
    ''' cannot be made. The month folder goes below it.
    ''' </summary>
    Private Function MakeCD_R出力ファルダ名_年月以前フォルダ直前まで(ByVal iFolder As String) As String
        Dim s As String = iFolder.TrimEnd("\"c) & "\" & IIf(mIs包括支援_データ出力, "包括支援", "国保連")
        If Not fc.fファイル関係.Isフォルダが存在(s) Then
            If Not fc.fファイル関係.フォルダを作成(s) Then
                MsgBox("「" & s & "」フォルダを作成できませんでした。")
                Return ""
            End If
        End If
        Return s
    End Function
#End Region

#Region "作成済みデータの表示"
    ''' <summary>Lists the claim files made by the last calculation, for the office chosen in cmb事業所番号.</summary>
    Private Sub disp作成済み国保連データ()
        With クライアントForm
            Dim s事業所 As String = ""
            If .cmb事業所番号.SelectedItem IsNot Nothing Then s事業所 = CType(.cmb事業所番号.SelectedItem, cComboData).内部キー
            .lst国保連ファイル.BeginUpdate()
            .lst国保連ファイル.Items.Clear()
            For Each f As c伝送データ_フォーマット In m伝送データ_リスト
                If "" <> s事業所 AndAlso s事業所 <> f.事業所番号 Then Continue For
                .lst国保連ファイル.Items.Add(f.事業所番号 & "  " & f.ファイル名 & "  (" & f.データ行_リスト.Count & "件)")
            Next
            .lst国保連ファイル.EndUpdate()
        End With
    End Sub

    ''' <summary>The offices of the claim files, for cmb事業所番号 ("" = all).</summary>
    Private Sub make事業所番号リスト()
        With クライアントForm.cmb事業所番号
            .Items.Clear()
            .Items.Add(New cComboData("全事業所", ""))
            For Each s As String In m伝送データ_リスト.Select(Function(f) f.事業所番号).Distinct
                .Items.Add(New cComboData(s & " " & mCashManager.GetFirst事業所名(s), s))
            Next
            .SelectedIndex = 0
        End With
    End Sub
#End Region

#Region "請求計算"
    Private Sub クライアントForm_btn請求計算対象の登録と計算Click(sender As Object, e As EventArgs)
        クライアントForm_btn請求対象として登録_Click(sender, e)
        クライアントForm_btn請求計算Click(sender, e)
    End Sub

    ''' <summary>
    ''' Calculates every registered job, keeps the 国保連 data and the claim files made from it, and
    ''' lists them. Output is allowed from the 1st of the month after the latest target month.
    ''' </summary>
    Private Sub クライアントForm_btn請求計算Click(sender As Object, e As EventArgs)
        If m請求JOBリスト Is Nothing OrElse 0 = m請求JOBリスト.Length Then
            MsgBox("請求計算の対象が登録されていません。")
            Exit Sub
        End If
        If Not is請求JOBチェックOK() Then Exit Sub

        m国保連データ_リスト = New List(Of cデータ_請求_国保連)
        m伝送データ_リスト = New List(Of c伝送データ_フォーマット)
        m請求計算結果_利用者リスト = New List(Of c請求_利用者情報)
        m請求計算エラー_利用者リスト = New List(Of cデータ_請求手順_利用者別)
        請求計算エラーメッセージ_リスト = New List(Of String)

        Dim i最終対象年月 As Integer = 0
        Using New cWaitカーソル(Run.メインフレームForm, True)
            Dim creator As New 国保連請求CSVCreator
            For Each job As cデータ_請求手順定義 In m請求JOBリスト
                creator.calc請求計算(job, m請求計算結果_利用者リスト, m請求計算エラー_利用者リスト, m国保連データ_リスト, 請求計算エラーメッセージ_リスト, mIs包括支援_データ出力)
                If i最終対象年月 < job.対象年月 Then i最終対象年月 = job.対象年月
            Next
            For Each d As cデータ_請求_国保連 In m国保連データ_リスト
                m伝送データ_リスト.AddRange(d.Make伝送データ_リスト(mIs包括支援_データ出力))
            Next
        End Using

        mIs請求データ出力可能 = (fc.d日付関係.翌月または前月(fc.d日付関係.西暦YM_Int2Date月初(i最終対象年月), 1) <= fc.d日付関係.当日(False))

        If 0 < 請求計算エラーメッセージ_リスト.Count Then
            MsgBox("請求計算でエラーがありました。" & vbCr & vbCr & String.Join(vbCr, 請求計算エラーメッセージ_リスト.Take(20)) &
                   IIf(20 < 請求計算エラーメッセージ_リスト.Count, vbCr & "...他 " & (請求計算エラーメッセージ_リスト.Count - 20) & " 件", ""), MsgBoxStyle.Exclamation)
        End If
        If 0 = m伝送データ_リスト.Count Then
            MsgBox("請求データはありませんでした。")
        End If

        make事業所番号リスト()
        disp作成済み国保連データ()
        With クライアントForm
            .lst国保連ファイル.Enabled = True
            .grpデータ出力先の選択.Enabled = (0 < m伝送データ_リスト.Count)
            .grp請求データ出力先の状態.Enabled = (0 < m伝送データ_リスト.Count)
            ' The prints and the commission list (greyed by dispページ) read the claim data made here.
            .btn請求データ印刷_様式.Enabled = (0 < m伝送データ_リスト.Count)
            .btn請求データ印刷_一覧.Enabled = (0 < m伝送データ_リスト.Count)
            .btn委託手数料.Enabled = (0 < m伝送データ_リスト.Count)
        End With
        クライアントForm_radio請求オプション_Click(Nothing, Nothing)
    End Sub
#End Region

#Region "データ出力先"
    Private Sub クライアントForm_cmb事業所番号_Click(sender As Object, e As EventArgs)
        disp作成済み国保連データ()
    End Sub

    ''' <summary>
    ''' The drive list and the MO options apply only to MO/floppy output; the output button needs a
    ''' destination (and a drive for MO/floppy).
    ''' </summary>
    Private Sub クライアントForm_radio請求オプション_Click(sender As Object, e As EventArgs)
        With クライアントForm
            Dim isMO As Boolean = .radioMOフロッピィ.Checked
            .cmbドライブ_国保連.Enabled = isMO
            .btnMO_フロッピィ再表示.Enabled = isMO
            .chkMOに出力.Enabled = isMO
            .chk複数メディア分割.Enabled = isMO
            Dim is選択 As Boolean = isMO OrElse .radioCD_R用データ作成.Checked OrElse .radio国保連伝送ソフトへ引継ぎ.Checked OrElse
                                   .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked OrElse .radioファーストケア伝送へ引き継ぎ.Checked OrElse .radioTMSへ引き継ぎ.Checked
            If isMO AndAlso .cmbドライブ_国保連.SelectedItem Is Nothing Then is選択 = False
            .btn選択先へ出力.Enabled = is選択 AndAlso 0 < m伝送データ_リスト.Count
        End With
        クライアントForm_btn再表示_Click(Nothing, Nothing)
    End Sub

    ''' <summary>The folder the chosen destination writes to; "" when there is none.</summary>
    Private Function get出力先フォルダ() As String
        With クライアントForm
            If .radioMOフロッピィ.Checked Then
                If .cmbドライブ_国保連.SelectedItem Is Nothing Then Return ""
                Return CType(.cmbドライブ_国保連.SelectedItem, cComboData).内部キー
            ElseIf .radioCD_R用データ作成.Checked Then
                Return FCLib.PropIni.請求オプション_CD_R出力フォルダ
            ElseIf .radio国保連伝送ソフトへ引継ぎ.Checked OrElse .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                Return "C:\kaigo\Kaigo_d\DataSend"
            ElseIf .radioファーストケア伝送へ引き継ぎ.Checked OrElse .radioTMSへ引き継ぎ.Checked Then
                Return getファーストケア伝送フォルダ名()
            End If
        End With
        Return ""
    End Function

    ''' <summary>Lists the files now in the destination folder (and its office folders).</summary>
    Private Sub クライアントForm_btn再表示_Click(sender As Object, e As EventArgs)
        With クライアントForm
            .lstフォルダ内容.ListClear()
            .btnファイル削除.Enabled = False
            Dim sFolder As String = get出力先フォルダ()
            If "" = sFolder OrElse Not Directory.Exists(sFolder) Then Exit Sub
            Try
                For Each f As String In Directory.GetFiles(sFolder, "*.*", SearchOption.AllDirectories)
                    .lstフォルダ内容.ListAdd(New cComboData(Mid(f, Len(sFolder.TrimEnd("\"c)) + 2), f))
                Next
            Catch ex As Exception
                ' An unreadable drive (no medium) simply shows no files.
            End Try
        End With
    End Sub

    ''' <summary>Fills the drive list with the removable drives that are ready.</summary>
    Private Sub クライアントForm_btnドライブ再表示_Click(sender As Object, e As EventArgs)
        With クライアントForm.cmbドライブ_国保連
            Dim s前回 As String = FCLib.PropIni.請求オプション_FDまたはMO
            .Items.Clear()
            For Each d As DriveInfo In DriveInfo.GetDrives()
                If d.DriveType <> DriveType.Removable Then Continue For
                .Items.Add(New cComboData(d.Name & IIf(d.IsReady, "", " (未挿入)"), d.Name))
                If "" <> s前回 AndAlso UCase(Mid(d.Name, 1, 1)) = UCase(s前回) Then .SelectedIndex = .Items.Count - 1
            Next
        End With
        クライアントForm_btn再表示_Click(Nothing, Nothing)
    End Sub

    Private m選択中_出力先ファイル As String = ""

    Private Sub クライアントForm_MyフォルダリストClick(ByVal Index As Integer, ByRef obj As cComboData)
        m選択中_出力先ファイル = If(obj Is Nothing, "", obj.内部キー)
        クライアントForm.btnファイル削除.Enabled = ("" <> m選択中_出力先ファイル)
    End Sub

    Private Sub クライアントForm_btnファイル削除_Click(sender As Object, e As EventArgs)
        If "" = m選択中_出力先ファイル Then Exit Sub
        If MsgBox("「" & m選択中_出力先ファイル & "」を削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        If Not fc.fファイル関係.ファイルを削除(m選択中_出力先ファイル) Then
            MsgBox("削除できませんでした。")
        End If
        m選択中_出力先ファイル = ""
        クライアントForm_btn再表示_Click(Nothing, Nothing)
    End Sub
#End Region

#Region "スマート伝送"
    Private Shared Function CreateValderiaFacade() As SeltaLor.ValderiaFacade
        Dim sCloud As String = FCLib.PropDB.FC_クラウドコード1.PadLeft(4, "0"c) & FCLib.PropDB.FC_クラウドコード2.PadLeft(4, "0"c)
        Return New SeltaLor.ValderiaFacade(sCloud, cデータ_ログイン.GetFC伝送事業所番号名称Dictionary(FCLib.PropRes.LoginUserId))
    End Function

    Private Sub クライアントForm_btnValderiaProgress_Click(sender As Object, e As EventArgs)
        Try
            CreateValderiaFacade().ShowProgressPage()
        Catch ex As DalveRia.ValderiaException
            FCLib.PropLog.WriteTextLog(ex.ToString)
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Empties the folder and writes every claim file under "J" + office + "0". False after a
    ''' message when a file cannot be written.
    ''' </summary>
    Private Function MakeFilesForValderia(ByVal iFolder As String, ByVal s媒体区分 As String) As Boolean
        Try
            If Directory.Exists(iFolder) Then Directory.Delete(iFolder, True)
            Directory.CreateDirectory(iFolder)
        Catch ex As Exception
            MsgBox("「" & iFolder & "」を準備できませんでした。 - " & ex.Message)
            Return False
        End Try
        For Each f As c伝送データ_フォーマット In m伝送データ_リスト
            Dim s As String = iFolder & "\J" & f.事業所番号 & "0\" & get国保連仕様のファイル名(f.ファイル名)
            If Not c伝送データ_フォーマット.Save_File(True, s, s媒体区分, f) Then Return False
        Next
        Return True
    End Function
#End Region

#Region "総括（様式第十一の集計）"
    ''' <summary>
    ''' Writes the summary of the benefit-management forms: one CSV line per office with the
    ''' number of 給付管理票, into 総括表.csv under the output folder.
    ''' </summary>
    Public Shared Sub writeCsv_様式第十一(ByVal i国保連データ_リスト As List(Of cデータ_請求_国保連), ByVal outputDirectoryPath As String, ByVal is包括支援 As Boolean)
        Dim lines As New List(Of String)
        lines.Add("""事業所番号"",""対象年月"",""給付管理票件数""," & IIf(is包括支援, """包括""", """居宅"""))
        For Each d As cデータ_請求_国保連 In i国保連データ_リスト
            If 0 = d.様式第十一_リスト.Count Then Continue For
            lines.Add(String.Format("""{0}"",""{1}"",""{2}"",""""", d.事業所番号, Format(d.請求対象年月, "yyyyMM"), d.様式第十一_リスト.Count))
        Next
        If Not Directory.Exists(outputDirectoryPath) Then Directory.CreateDirectory(outputDirectoryPath)
        File.WriteAllLines(Path.Combine(outputDirectoryPath, "総括表.csv"), lines, System.Text.Encoding.GetEncoding("shift_jis"))
    End Sub
#End Region

#Region "委託手数料"
    ''' <summary>
    ''' The commission list of the 包括 office: every 介護予防支援 statement (様式第七, type 46) of the last
    ''' calculation, its commission taken as the statement's claim amount, printed by office and
    ''' reading.
    ''' </summary>
    Private Sub クライアントForm_btn委託手数料計算Click(sender As Object, e As EventArgs)
        List包括委託手数料計算用_様式七データ = m国保連データ_リスト.SelectMany(Function(k) k.様式第七_リスト).Where(Function(d) "46" = d.サービス種類).ToList
        If 0 = List包括委託手数料計算用_様式七データ.Count Then
            MsgBox("委託手数料の対象となる介護予防支援のデータがありません。" & vbCr & "先に請求計算を行ってください。")
            Exit Sub
        End If
        For Each d As cデータ_様式第七 In List包括委託手数料計算用_様式七データ
            d.委託手数料 = d.請求金額
        Next
        Dim l印刷 = List包括委託手数料計算用_様式七データ.Select(Function(d) New cデータ_委託手数料_印刷用(d, fc.d日付関係.西暦YM_Int2Date月初(d.サービス提供年月))) _
                                                  .OrderBy(Function(x) x.包括事業所番号).ThenBy(Function(x) x.被保険者_フリガナ)
        Dim rpt As New rpt委託手数料(l印刷, True)
        Dim a As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.横, "委託手数料一覧", fcReport印刷.Get印刷設定(True, True), False, False)
        a.Show(rpt)
    End Sub
#End Region

#Region "請求データ印刷"
    Private Sub show請求データ印刷(ByVal is様式 As Boolean)
        If m国保連データ_リスト Is Nothing OrElse 0 = m国保連データ_リスト.Count Then
            MsgBox("印刷する請求データがありません。" & vbCr & "先に請求計算を行ってください。")
            Exit Sub
        End If
        Dim rpt As New rpt国保連請求データ(m国保連データ_リスト, is様式)
        Dim a As New BelriTix.c印刷プレビューActiveReports(BelriTix.AR_en.印刷_方向.横, IIf(is様式, "請求データ_様式", "請求データ_一覧"), fcReport印刷.Get印刷設定(True, True), False, False)
        a.Show(rpt)
    End Sub

    Private Sub クライアントForm_btn請求データ印刷_様式Click(sender As Object, e As EventArgs)
        show請求データ印刷(True)
    End Sub

    Private Sub クライアントForm_btn請求データ印刷_一覧Click(sender As Object, e As EventArgs)
        show請求データ印刷(False)
    End Sub
#End Region

End Class
