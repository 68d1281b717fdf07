' Writes the prepared billing records (m伝送データ_リスト) to the output target picked by the radio
' buttons on クライアントForm: a CD-R staging folder, an MO/floppy drive, the C:\kaigo\Kaigo_d\DataSend
' folders, or the folder used by the radioファーストケア伝送へ引き継ぎ and radioTMSへ引き継ぎ handoffs. Each branch
' first clears or renumbers earlier output and then writes one file per record through
' c伝送データ_フォーマット.Save_File. When every write succeeds, it flags the matching T_請求管理_請求履歴一覧 rows
' with a per-target status column. It then runs the follow-up step for the chosen target: opening
' the claim page, uploading, or opening the folder. Any branch failure sets IsErr, which skips the
' status update and returns False.
Imports System.IO

Partial Public Class c画面_国保連or包括
    Inherits c画面_基本

    ''' <summary>
    ''' Returns True only when output and its follow-up finish. Each validation failure, user "No"
    ''' or cancellation returns False. Several of these exits happen after files have already been
    ''' written or deleted.
    ''' </summary>
    Private Function Output請求ファイル() As Boolean

        ' Before the first of the month, output is refused unless the Shift key is held down when
        ' the message box closes, which lets the run continue.
        If Me.mIs請求データ出力可能 = False Then
            MsgBox("請求データは１日以降に作成します。")
            If My.Computer.Keyboard.ShiftKeyDown = False Then Return False
        End If

        ' Picks the prefix for the confirmation prompt. The flag is cleared straight away, so the
        ' merged-output wording applies to this call only, whatever the outcome.
        Dim s給付管理マージ後の出力_名称部分 As String = IIf(Me.mIs給付管理マージ後の出力, "給付管理マージ後の", "")
        Me.mIs給付管理マージ後の出力 = False

        Dim IsErr As Boolean = False

        ' When this is checked, the MO/FD branch asks for a fresh medium and may clear it for
        ' every office. Otherwise only the first office gets the prompt and the clear.
        Dim IsMedia分割出力 As Boolean = クライアントForm.chk複数メディア分割.Checked

        Dim Is1枚目 As Boolean = False
        Dim sDir As String = ""
        Dim i請求対象年月 As Integer = 0

        With クライアントForm

            If IsNothing(.cmb請求対象年月.SelectedItem) Then
                MsgBox("請求対象年月が選択されていません。")
                Return False
            Else
                ' i請求対象年月 is set from the selected combo item's internal key; it is not read again
                ' in the code shown.
                i請求対象年月 = FCLib.fc.ToInt(DirectCast(.cmb請求対象年月.SelectedItem, FCLib.cComboData).内部キー, False)

                If fc_.Is期間限定の体験版 = False Then
                    If FCLib.fc.Is体験版ボタン押下による体験版モード Then
                        MsgBox("体験版では、この操作を行うことが出来ません")
                        Return False
                    End If
                End If
            End If

            ' Exactly one output target must be chosen. Each later branch tests these same radio
            ' buttons in this order, so at most one branch runs.
            If Not .radioCD_R用データ作成.Checked AndAlso
               Not .radioMOフロッピィ.Checked AndAlso
               Not .radio国保連伝送ソフトへ引継ぎ.Checked AndAlso
               Not .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked AndAlso
               Not .radioファーストケア伝送へ引き継ぎ.Checked AndAlso
               Not .radioTMSへ引き継ぎ.Checked Then
                MsgBox("国保連伝送ソフトへ引継ぎか、" & vbCr &
                       "MO/フロッピィか、" & vbCr &
                       "でんそう君ソフト/スマート伝送/TMSへ引き継ぎかを選択してください")
                Return False
            End If

            Me.disp作成済み国保連データ()
            ' Declining here leaves nothing changed, because the settings below are saved only
            ' after the user confirms.
            If MsgBox(s給付管理マージ後の出力_名称部分 & "データを出力します。よろしいですか？", vbYesNo) = vbNo Then Return False

            ' The transfer options are saved to the settings only on the 国保連 tab. On the 包括支援 tab
            ' they keep their earlier saved values.
            If Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力 Then
                FCLib.PropIni.請求オプション_伝送による請求 = .radio国保連伝送ソフトへ引継ぎ.Checked
                FCLib.PropIni.請求オプション_インターネット請求 = .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked
                FCLib.PropIni.請求オプション_ファーストケア伝送へ引継ぎ = .radioファーストケア伝送へ引き継ぎ.Checked
                FCLib.PropIni.請求オプション_TMSへ引継ぎ = .radioTMSへ引き継ぎ.Checked
            End If
            If IsNothing(.cmbドライブ_国保連.SelectedItem) = False Then
                ' Stores only the first character of the drive key, for example "F" from "F:\".
                FCLib.PropIni.請求オプション_FDまたはMO = _
                                Mid(CType(DirectCast(.cmbドライブ_国保連.SelectedItem, FCLib.cComboData).内部キー, String), 1, 1)
            Else
                FCLib.PropIni.請求オプション_FDまたはMO = ""
            End If
            FCLib.PropIni.請求オプション_MOに出力 = .chkMOに出力.Checked
            FCLib.PropIni.請求オプション_CD_Rに出力 = .radioCD_R用データ作成.Checked

            ' CD-R branch. Files are placed under the configured root, in a per-period folder, in
            ' a J+office-number subfolder for each office.
            If .radioCD_R用データ作成.Checked Then
                '================================================================================
                'CD-R用データ作成

                'CD-R出力フォルダ名を取得
                If FCLib.fc.fファイル関係.Isフォルダが存在(FCLib.PropIni.請求オプション_CD_R出力フォルダ) = False Then
                    ' A saved folder that no longer exists is treated as unset, so the user is
                    ' asked to create a new one.
                    FCLib.PropIni.請求オプション_CD_R出力フォルダ = ""
                End If
                If "" = FCLib.PropIni.請求オプション_CD_R出力フォルダ Then
                    '未設定時=============
                    If MsgBox("出力フォルダが指定されていません。新規作成しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        MsgBox("キャンセルされました。")
                        Return False
                    End If
                    Dim sTemp As String = GetCD_R出力フォルダ名()
                    If FCLib.fc.fファイル関係.Isフォルダが存在(sTemp) = False Then
                        If FCLib.fc.fファイル関係.フォルダを作成(sTemp) = False Then
                            MsgBox("「" & sTemp & "」フォルダを作成できませんでした。")
                            Return False
                        End If
                    End If
                    FCLib.PropIni.請求オプション_CD_R出力フォルダ = sTemp
                End If
                '既存データクリア
                mCD_R用の年月Folder = FCLib.PropIni.請求オプション_CD_R出力フォルダ
                ' The helper derives the base path. An empty result means it failed, so the run
                ' stops before any folder is cleared.
                mCD_R用の年月Folder = _
                        Me.MakeCD_R出力ファルダ名_年月以前フォルダ直前まで(mCD_R用の年月Folder)
                If "" = mCD_R用の年月Folder Then Return False

                ' iYM始 is seeded with 0 and keeps the larger value; iYM終 is seeded with 999999 and
                ' keeps the smaller. After the loop iYM始 holds the latest month and iYM終 the
                ' earliest, so the label below reads earliest～latest.
                Dim iYM始 As Integer = 0
                Dim iYM終 As Integer = 999999
                For Each m請求JOB As cデータ_請求手順定義 In Me.m請求JOBリスト
                    If iYM始 < m請求JOB.対象年月 Then iYM始 = m請求JOB.対象年月
                    If iYM終 > m請求JOB.対象年月 Then iYM終 = m請求JOB.対象年月
                Next
                Dim sYM As String = ""
                ' With two or more jobs the folder name is a range such as earliest～latest
                ' followed by 分. With one job it is that job's single month, both as Japanese-era
                ' year/month.
                If 2 <= Me.m請求JOBリスト.Length Then
                    sYM = FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(iYM終), False) & _
                          "～" & _
                          FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(iYM始), False)
                Else
                    sYM = FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(iYM終), False)
                End If
                mCD_R用の年月Folder = mCD_R用の年月Folder & "\" & sYM & "分"
                If FCLib.fc.fファイル関係.Isフォルダが存在(mCD_R用の年月Folder) = False Then
                    If FCLib.fc.fファイル関係.フォルダを作成(mCD_R用の年月Folder) = False Then
                        MsgBox("「" & mCD_R用の年月Folder & "」フォルダを作成できませんでした。")
                        Return False
                    End If
                End If
                ' Clears every subfolder of the period folder. Confirmation is asked once, at the
                ' first file found; answering No aborts with the folder untouched. Subfolders that
                ' hold no files are removed without any prompt.
                Dim IsClear As Boolean = False
                Dim IsErrClear As Boolean = False
                Dim FolderNames() As String = FCLib.fc.fファイル関係.フォルダ名の全取得(mCD_R用の年月Folder, "*.*")
                Dim fnames() As String
                For Each Folder As String In FolderNames
                    If "" = Folder Then Continue For
                    fnames = FCLib.fc.fファイル関係.ファイル名の全取得(Folder, "*.*")
                    For Each fname As String In fnames
                        If "" = fname Then Continue For
                        If IsClear = False Then
                            IsClear = True
                            If MsgBox("既にデータが存在します。クリアして続行しますか?" & vbCr & _
                                      " - " & fname, MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                Return False
                            End If
                        End If
                        FCLib.fc.fファイル関係.ファイルを削除(fname)
                    Next
                    FCLib.fc.fファイル関係.フォルダを削除(Folder)
                Next

                ' sJNo_pre tracks the previous office, so the cleanup below runs once per run of
                ' records that share an office number. This relies on the list being grouped by
                ' office.
                Dim sJNo_pre As String = ""
                For Each objFmt As c画面_国保連or包括.c伝送データ_フォーマット In Me.m伝送データ_リスト
                    '事業所番号が変わった場合[給付管理票結合]
                    If sJNo_pre <> objFmt.事業所番号 Then   'ファイル単位でチェックするため事業所単位にする
                        sJNo_pre = objFmt.事業所番号
                        ' Deletes only the first file in the pre-three-month 給付管理 list that still
                        ' exists, because of the Exit For. The other listed files are left in
                        ' place for this office.
                        If 0 < Me.d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト.Count Then
                            For Each sFile_p_Pre As String In _
                                       Me.d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト
                                If FCLib.fc.fファイル関係.Isファイルが存在(sFile_p_Pre) Then
                                    FCLib.fc.fファイル関係.ファイルを削除(sFile_p_Pre)
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                    Dim sUpFolder As String = "\J" & objFmt.事業所番号
                    ' The subfolder is created on every record; the result is ignored, and any
                    ' failure surfaces when Save_File cannot write.
                    FCLib.fc.fファイル関係.フォルダを作成(mCD_R用の年月Folder & sUpFolder)
                    Dim sUpFName As String = mCD_R用の年月Folder & sUpFolder & "\" & objFmt.ファイル名

                    ' For 包括支援 output from a non-包括支援 licence, the file name is rebuilt as first
                    ' letter + office number + "_" + the rest of the name after its first letter.
                    ' For example, "Kabc.csv" with office 1234567890 becomes
                    ' "K1234567890_abc.csv".
                    If Not m認証.Is包括支援版 AndAlso
                        Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力 Then
                        sUpFName = mCD_R用の年月Folder & sUpFolder & "\" & Mid(objFmt.ファイル名, 1, 1) & objFmt.事業所番号 & "_" & Mid(sUpFName, InStrRev(sUpFName, "\") + 2)
                    End If

                    'MOかFDに出力するものはクラス＆メソッドを分ける
                    Dim sTemp As String = "4"
                    ' The first failed write stops the loop. Files already written stay on disk,
                    ' and IsErr leads to the cancel message at the end.
                    If False = c伝送データ_フォーマット.Save_File(False, Me.get国保連仕様のファイル名(sUpFName), sTemp, objFmt) Then
                        IsErr = True
                        Exit For
                    End If
                Next

                '================================================================================
            ElseIf .radioMOフロッピィ.Checked Then
                'MO/FDの場合
                If .cmbドライブ_国保連.SelectedItem Is Nothing Then
                    ' Same drive check as the one saved to settings above, but enforced only for
                    ' this branch.
                    MsgBox("ドライブを選択してください。")
                    Return False
                End If

                Dim sJNo_pre As String = ""

                For Each objFmt As c画面_国保連or包括.c伝送データ_フォーマット In Me.m伝送データ_リスト

                    '事業所番号が変わった場合[給付管理票結合]
                    If sJNo_pre <> objFmt.事業所番号 Then   'ファイル単位でチェックするため事業所単位にする

                        ' Is1枚目 stays False until one office has been handled (when not
                        ' splitting). So without splitting, only the first office is asked to
                        ' prepare media and all offices share one medium.
                        If Is1枚目 = False Then
                            If MsgBox("事業所 <" & objFmt.事業所番号 & "> のデータを出力します。メディアの準備はよろしいですか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                                MsgBox("処理を中断しました。")
                                Return False
                            End If
                        End If
                        sJNo_pre = objFmt.事業所番号

                        Dim Selected As FCLib.cComboData = DirectCast(.cmbドライブ_国保連.SelectedItem, FCLib.cComboData)
                        ' IsReady is re-read on each pass, so Retry polls the drive again after
                        ' the user inserts a medium. Cancel sets IsErr, and the loop over records
                        ' ends right after.
                        Dim objDriveInfo As New System.IO.DriveInfo(Selected.内部キー)
                        Do Until objDriveInfo.IsReady
                            If MsgBox("ドライブの準備ができていません。", MsgBoxStyle.RetryCancel) = MsgBoxResult.Cancel Then
                                IsErr = True  ' キャンセル　抜ける
                                Exit Do
                            End If
                        Loop
                        If IsErr Then Exit For

                        'データのクリア
                        sDir = Selected.内部キー
                        Dim IsClear As Boolean = False
                        ' IsClear becomes True if the root contains any file with a non-empty
                        ' name. It only decides whether the delete-all prompt is shown.
                        Dim FileNames() As String = FCLib.fc.fファイル関係.ファイル名の全取得(Selected.内部キー, "*.*")
                        Dim cFiles As Integer = 0
                        For cFiles = 0 To FileNames.Length - 1
                            If FileNames(cFiles) <> "" Then IsClear = True      'ファイルが存在するか？
                        Next

                        '合成されたデータを１つ目の事業所の場合にでも常にF;\に存在があれば削除------------------
                        If 0 < Me.d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト.Count Then
                            For Each sFile_p As String In Me.d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト
                                If FCLib.fc.fファイル関係.Isファイルが存在(sFile_p) Then
                                    FCLib.fc.fファイル関係.ファイルを削除(sFile_p)
                                    Exit For
                                End If
                                If FCLib.fc.fファイル関係.Isファイルが存在(get国保連仕様のファイル名(sFile_p)) Then
                                    FCLib.fc.fファイル関係.ファイルを削除(get国保連仕様のファイル名(sFile_p))
                                    Exit For
                                End If
                            Next
                        Else
                            ' Without pre-three-month files, the first office for each medium can
                            ' have the drive root wiped after a Yes. A delete failure stops the
                            ' run.
                            If Is1枚目 = False Then
                                If IsClear Then
                                    If MsgBox(Selected.内部キー & " にファイルが存在します。全て削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                        For Each Fname As String In FileNames
                                            If "" = Fname Then Continue For
                                            If Not FCLib.fc.fファイル関係.ファイルを削除(Fname) Then
                                                IsErr = True ' キャンセル　抜ける
                                                Exit For
                                            End If
                                        Next
                                    End If
                                End If
                            End If
                        End If
                        ' With split output Is1枚目 never becomes True, so every new office gets the
                        ' media prompt and the clear logic again.
                        If Not IsMedia分割出力 Then Is1枚目 = True
                        If IsErr Then Exit For
                    End If

                    '請求データフォーマットをコピー
                    Dim sNewFName As String = sDir & objFmt.ファイル名

                    ' Same 包括支援 renaming rule as in the CD-R branch, applied to a name rooted at
                    ' the drive.
                    If Not m認証.Is包括支援版 And
                        Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力 Then
                        sNewFName = sDir & Mid(objFmt.ファイル名, 1, 1) & objFmt.事業所番号 & "_" & _
                                    Mid(sNewFName, InStrRev(sNewFName, "\") + 2)
                    End If

                    Dim i As Integer
                    ' Avoids overwriting a file already on the medium. The two characters before
                    ' the final dot are read as a sequence number, increased by one and written
                    ' back zero-padded, until the name is free. For example, a name ending 01.csv
                    ' is tried next as 02.csv.
                    Do While FCLib.fc.fファイル関係.Isファイルが存在(sNewFName)
                        i = FCLib.fc.ToInt(Mid(sNewFName, InStrRev(sNewFName, ".") - 2), False)
                        i = i + 1
                        '拡張子の前の２バイトを除き、数値は0で揃える
                        sNewFName = Mid(sNewFName, 1, InStrRev(sNewFName, ".") - 2 - 1) & Format(i, "00") & ".csv"
                    Loop


                    'MOかFDに出力するものはクラス＆メソッドを分ける
                    Dim sTemp As String = "4"
                    ' The MO option changes the format code passed to Save_File, but only for the
                    ' 国保連 tab. 包括支援 output always uses "4".
                    If Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力 Then
                        If FCLib.PropIni.請求オプション_MOに出力 Then sTemp = "2"
                    End If

                    ' The file is saved under its 国保連-spec name, not sNewFName itself, so the
                    ' existence check above compares the pre-conversion name.
                    If False = c伝送データ_フォーマット.Save_File(False, Me.get国保連仕様のファイル名(sNewFName), sTemp, objFmt) Then
                        IsErr = True
                        Exit For
                    End If
                Next

            ' Transfer-software branch. Each office's data is staged in a temp folder under the
            ' EXE path, numbered, and then put into DataSend\<prefix><office number>. It is
            ' compressed to .lzh for the standard option or copied as .csv for the internet
            ' option.
            ElseIf .radio国保連伝送ソフトへ引継ぎ.Checked OrElse .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                '国保連データ用プレ作業

                If Not FCLib.fc.fファイル関係.Isフォルダが存在("C:\kaigo") Then
                    ' Only a failure to create the root folder aborts. Failures on the two
                    ' subfolders are ignored here and show up later when the office folders cannot
                    ' be created.
                    If Not FCLib.fc.fファイル関係.フォルダを作成("C:\kaigo") Then
                        Return False
                    End If
                End If
                If Not FCLib.fc.fファイル関係.Isフォルダが存在("C:\kaigo\Kaigo_d") Then
                    FCLib.fc.fファイル関係.フォルダを作成("C:\kaigo\Kaigo_d")
                End If
                If Not FCLib.fc.fファイル関係.Isフォルダが存在("C:\kaigo\Kaigo_d\DataSend") Then
                    FCLib.fc.fファイル関係.フォルダを作成("C:\kaigo\Kaigo_d\DataSend")
                End If
                ' True when any record is a 様式第十一 (benefit-management) record. Only then can the
                ' "existing 給付管理 data" delete prompt appear.
                Dim IsExistDataKyufu As Boolean = False
                For Each objFmt As c画面_国保連or包括.c伝送データ_フォーマット In Me.m伝送データ_リスト
                    If objFmt.Is様式第十一 Then
                        IsExistDataKyufu = True
                        Exit For
                    End If
                Next

                Dim IsDelExistKyufuData As Boolean = False
                Dim IsDelExistKyufuDataDisp As Boolean = False
                ' i_Max becomes one above the highest sequence number among existing K files whose
                ' first five characters match the record's name. It starts at 1 and is shared
                ' across all offices in this run.
                Dim i_Max As Integer = 1
                Dim CsvCounter As New 請求CsvCounter()
                Dim sJ As String = ""
                Dim sKjMark As String = "0"

                Dim FolderNames() As String = FCLib.fc.fファイル関係.フォルダ名の全取得("C:\kaigo\Kaigo_d\DataSend", "*.*")
                ' Makes sure each office has a DataSend folder. Standard transfer uses "J" +
                ' office number + "0". Internet transfer uses "KJ" + the first two digits of the
                ' office number + the office number, with no trailing "0".
                For Each objFmt As c画面_国保連or包括.c伝送データ_フォーマット In Me.m伝送データ_リスト
                    sJ = "J"
                    If .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                        sJ = "KJ" + Mid(objFmt.事業所番号, 1, 2)
                        sKjMark = ""
                    End If

                    Dim IsFind As Boolean = False
                    For Each sFolder_ps As String In FolderNames
                        If "" = sFolder_ps Then Continue For
                        If Is国保連伝送データ用のフォルダ名(sFolder_ps) Then Else Continue For
                        Dim sBufFolder As String = Mid(sFolder_ps, InStrRev(sFolder_ps, "\") + 1)
                        ' Takes the 10 characters just before the optional "0" suffix. For
                        ' example, "J12345678900" (length 12, suffix length 1) starts at 12-9-1=2
                        ' and yields "1234567890". "KJ121234567890" (length 14, no suffix) starts
                        ' at 5 and yields the same.
                        sBufFolder = Mid(sBufFolder, Len(sBufFolder) - 9 - Len(sKjMark), 10)
                        If 0 < InStrRev(sFolder_ps, "\" & sJ) AndAlso
                           objFmt.事業所番号 = sBufFolder Then
                            IsFind = True
                            Exit For
                        End If
                    Next
                    If Not IsFind Then
                        ' Creating a missing office folder is required; a failure aborts before
                        ' any data is written.
                        If Not FCLib.fc.fファイル関係.フォルダを作成("C:\kaigo\Kaigo_d\DataSend\" & sJ & objFmt.事業所番号 & sKjMark) Then
                            Return False
                        End If
                    End If
                Next
                Dim IsDelExistData As Boolean = False
                ' The folder list is re-read, so folders created just above are included in the
                ' per-office pass below.
                FolderNames = FCLib.fc.fファイル関係.フォルダ名の全取得("C:\kaigo\Kaigo_d\DataSend", "*.*")
                For Each sFolder_ps As String In FolderNames
                    If "" = sFolder_ps Then Continue For
                    Dim IsFind As Boolean = False
                    For Each objFmt As c画面_国保連or包括.c伝送データ_フォーマット In Me.m伝送データ_リスト
                        ' sJ selects which folders match the current mode; sJ_KJ is kept
                        ' separately for building the copy destination at the end.
                        sJ = "KJ" + Mid(objFmt.事業所番号, 1, 2)
                        If .radio国保連伝送ソフトへ引継ぎ.Checked Then
                            sJ = "J"
                        End If
                        Dim sJ_KJ = ""

                        If .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                            sJ_KJ = "KJ" + Mid(objFmt.事業所番号, 1, 2)
                        End If

                        Dim sBufFolder As String = Mid(sFolder_ps, InStrRev(sFolder_ps, "\") + 1)
                        If Is国保連伝送データ用のフォルダ名(sFolder_ps) Then Else Continue For

                        ' Uses sKjMark as the first loop left it: "" when the internet option is
                        ' checked, otherwise "0". So the office number is cut out the same way as
                        ' above.
                        sBufFolder = Mid(sBufFolder, Len(sBufFolder) - 9 - Len(sKjMark), 10)
                        If 0 < InStrRev(sFolder_ps, "\" & sJ) AndAlso
                           sBufFolder = objFmt.事業所番号 Then
                            IsFind = True
                            ' Existing .lzh files take priority. The .csv files are scanned only
                            ' when the folder holds no archive, so one folder is treated either as
                            ' lzh output or as csv output.
                            Dim Fnames() As String = FCLib.fc.fファイル関係.ファイル名の全取得(sFolder_ps, "*.lzh")
                            Dim IsExistLzh As Boolean = False
                            For Each Fname As String In Fnames
                                If "" <> Fname Then
                                    IsExistLzh = True
                                    Exit For
                                End If
                            Next
                            If IsExistLzh Then
                            Else
                                Fnames = FCLib.fc.fファイル関係.ファイル名の全取得(sFolder_ps, "*.csv")
                            End If
                            For Each Fname As String In Fnames
                                If "" = Fname Then Continue For
                                ' Files starting with K are benefit-management files. Any other
                                ' file whose five-character prefix matches the record is counted
                                ' by CsvCounter, which later supplies that file's sequence number.
                                If Mid(Fname, InStrRev(Fname, "\") + 1, 1) = "K" Then
                                    '給付関係連番チェック-------
                                    If 0 < Me.d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト.Count Then
                                        Dim IsDel_p As Boolean = False
                                        For Each sFile_p_Pre As String In Me.d給付管理票の結合1.三月以前_給付管理データ_ファイル名_リスト
                                            ' Compared without case, against both the plain and
                                            ' 国保連-spec names. A match deletes the file and sets
                                            ' IsDelExistData, which later forces 様式第十一 output to
                                            ' number 99.
                                            If LCase(sFile_p_Pre) = LCase(Fname) Then
                                                IsDel_p = True
                                                IsDelExistData = True
                                                Exit For
                                            End If
                                            If LCase(sFile_p_Pre) = LCase(get国保連仕様のファイル名(Fname)) Then
                                                IsDel_p = True
                                                IsDelExistData = True
                                                Exit For
                                            End If
                                        Next
                                        If IsDel_p Then
                                            FCLib.fc.fファイル関係.ファイルを削除(Fname)
                                            Continue For
                                        End If
                                        '------
                                    End If
                                    ' The delete prompt is shown once per run, at the first K file
                                    ' met. Answering Yes deletes every later K file without asking
                                    ' again.
                                    If IsExistDataKyufu Then
                                        If Not IsDelExistKyufuData Then
                                            IsDelExistKyufuData = True
                                            If MsgBox("給付管理に関する請求データが既に存在します。削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                                IsDelExistKyufuDataDisp = True
                                            End If
                                        End If
                                    End If
                                    If IsDelExistKyufuDataDisp Then
                                        If Not FCLib.fc.fファイル関係.ファイルを削除(Fname) Then
                                            Return False
                                        End If
                                    Else
                                        ' When K files are kept, i_Max is raised past any matching
                                        ' file's number. For example, an existing file numbered 03
                                        ' makes the next number 4.
                                        If Mid(objFmt.ファイル名, 1, 5) = Mid(Fname, InStrRev(Fname, "\") + 1, 5) Then
                                            If i_Max <= FCLib.fc.ToInt(Mid(Fname, InStrRev(Fname, ".") - 2), False) Then
                                                i_Max = FCLib.fc.ToInt(Mid(Fname, InStrRev(Fname, ".") - 2), False) + 1
                                            End If
                                        End If
                                    End If
                                ElseIf Mid(objFmt.ファイル名, 1, 5) = Mid(Fname, InStrRev(Fname, "\") + 1, 5) Then
                                    '請求
                                    CsvCounter.count請求CSVファイル(Path.GetFileName(Fname))
                                End If
                            Next

                            ' Staging folder inside the application folder. Save_File writes here
                            ' with True as its first argument before the file is renamed and
                            ' moved.
                            Dim sFolder As String = FCLib.fc.aシステム関係.実行時のEXEパス & "\請求temp\J" & objFmt.事業所番号 & "0\"
                            Dim sMedia As String = "1"
                            If .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                                sMedia = "7"
                            End If
                            If Not c伝送データ_フォーマット.Save_File(True, sFolder & objFmt.ファイル名, sMedia, objFmt) Then
                                IsErr = True
                                Exit For
                            End If
                            ' 様式第十一 output gets number 99 when an older pre-three-month file was
                            ' removed, or when the generated name already contains "_99.";
                            ' otherwise it gets i_Max. Other forms take their number from
                            ' CsvCounter and keep their own first letter.
                            Dim i_Kjj As Integer = i_Max

                            If objFmt.Is様式第十一 Then
                                If IsDelExistData Then '給付管理連番調整
                                    i_Kjj = 99
                                Else
                                    If 0 < InStr(objFmt.ファイル名, "_99.") Then
                                        i_Kjj = 99
                                    End If
                                End If
                            End If

                            Dim locS As String = "K"

                            If Not objFmt.Is様式第十一 Then
                                i_Kjj = CsvCounter.getCount(objFmt.ファイル名)
                                locS = Left(objFmt.ファイル名, 1)
                            End If

                            Dim NewName_Path As String = sFolder & objFmt.ファイル名
                            ' If the sequence number in the generated name differs from i_Kjj, the
                            ' file is renamed to the letter + the integer year-month of 対象年月_開始 +
                            ' the two-digit number + ".csv". Any file already holding that name is
                            ' deleted first, and a failed rename stops the run.
                            If FCLib.fc.ToInt(Mid(objFmt.ファイル名, InStrRev(objFmt.ファイル名, ".") - 2), False) <> i_Kjj Then
                                NewName_Path = _
                                    sFolder & locS & CStr(FCLib.fc.d日付関係.西暦YM_Int(objFmt.対象年月_開始)) & _
                                    Format(i_Kjj, "00") & ".csv"
                                If sFolder & objFmt.ファイル名 = NewName_Path Then
                                Else
                                    If FCLib.fc.fファイル関係.Isファイルが存在(NewName_Path) Then
                                        FCLib.fc.fファイル関係.ファイルを削除(NewName_Path)
                                    End If
                                    If Not FCLib.fc.fファイル関係.ファイルの変名(sFolder & objFmt.ファイル名, NewName_Path) Then
                                        IsErr = True
                                        Exit For
                                    End If
                                End If
                            End If

                            ' The destination uses sJ from the folder scan. Internet transfer
                            ' rebuilds it from sJ_KJ, so it matches the folder created in the
                            ' first pass.
                            Dim sCopyFolder As String = "C:\kaigo\Kaigo_d\DataSend\" & sJ & objFmt.事業所番号 & sKjMark
                            If .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                                sCopyFolder = "C:\kaigo\Kaigo_d\DataSend\" & sJ_KJ & objFmt.事業所番号 & sKjMark
                            End If
                            If Not FCLib.fc.fファイル関係.Isフォルダが存在(sCopyFolder) Then
                                If Not FCLib.fc.fファイル関係.フォルダを作成(sCopyFolder) Then
                                    IsErr = True
                                    Exit For
                                End If
                            End If
                            ' The staged file is renamed to its 国保連-spec name, replacing any
                            ' existing file with that name. The rename result is not checked, so
                            ' NewName_Path is updated either way.
                            Dim sKokuFileName As String = get国保連仕様のファイル名(NewName_Path)
                            If NewName_Path <> sKokuFileName Then
                                If FCLib.fc.fファイル関係.Isファイルが存在(sKokuFileName) Then
                                    FCLib.fc.fファイル関係.ファイルを削除(sKokuFileName)
                                End If
                                FCLib.fc.fファイル関係.ファイルの変名(NewName_Path, sKokuFileName)
                                NewName_Path = sKokuFileName
                            End If
                            If .radio国保連伝送ソフトへ引継ぎ.Checked Then
                                '圧縮ファイルを作成
                                Dim sTempLzhFile As String = Mid(NewName_Path, InStrRev(NewName_Path, "\") + 1)
                                Dim sPassWord As String = FCLib.fc.s文字関係.To文字列_半角文字数桁固定("", 1024, True)

                                sTempLzhFile = Mid(sTempLzhFile, 1, InStrRev(sTempLzhFile, ".")) & "lzh"
                                sTempLzhFile = sCopyFolder & "\" & sTempLzhFile
                                Dim objLZH As cLZH = New cLZH(0, sTempLzhFile, NewName_Path, sPassWord)
                                objLZH.do圧縮()
                                IsErr = objLZH.IsFailed
                                objLZH = Nothing

                            ElseIf .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                                ' Internet transfer copies the .csv into the office folder without
                                ' compression. sTempLzhFile here is just the file name.
                                Dim sTempLzhFile As String = Mid(NewName_Path, InStrRev(NewName_Path, "\") + 1)
                                FCLib.fc.fファイル関係.ファイルを複写(NewName_Path, sCopyFolder & "\" & sTempLzhFile)
                            End If
                            If IsErr Then Exit For
                        End If
                    Next
                    If IsErr Then Exit For
                Next
            ElseIf .radioファーストケア伝送へ引き継ぎ.Checked OrElse
         .radioTMSへ引き継ぎ.Checked Then

                ' 伝送用ファイル格納フォルダに請求データファイルを生成する.
                If MakeFilesForValderia(getファーストケア伝送フォルダ名(), "7") = False Then
                    Return False
                End If
            End If

            ' On error no history row is flagged, though files written before the failure stay in
            ' place.
            If IsErr Then
                MsgBox("キャンセルされました。")
                Return False
            Else
                ' Picks the boolean column of T_請求管理_請求履歴一覧 to set. MO/FD output falls through to
                ' the default "FD出力済み".
                Dim sTarget As String = "FD出力済み"
                If .radio国保連伝送ソフトへ引継ぎ.Checked OrElse .radio国保連伝送ソフトへ引継ぎ_インターネット請求.Checked Then
                    sTarget = "伝送データ出力済み"

                ElseIf .radioCD_R用データ作成.Checked Then
                    sTarget = "CD_R出力済み"
                ElseIf .radioファーストケア伝送へ引き継ぎ.Checked Then
                    sTarget = "ファーストケア伝送出力済み"
                ElseIf .radioTMSへ引き継ぎ.Checked Then
                    sTarget = "TMS出力済み"
                End If

                ' Each 国保連 record can hold up to three update keys (様式第二, 第七, 第十一). Each non-empty
                ' key flags its row. Single quotes are doubled so the key stays a valid string
                ' literal in the filter, and a key with no row is skipped.
                Dim Adotan As FCLib.cAdo = FCLib.fc.AdoObj_Upd
                With Adotan
                    Dim sSelect As String
                    For Each o国保連データ As cデータ_請求_国保連 In Me.m国保連データ_リスト
                        If o国保連データ.請求履歴_様式第二_更新キー <> "" Then
                            sSelect = String.Format("[更新キー] = '{0}'", Replace(o国保連データ.請求履歴_様式第二_更新キー, "'", "''"))

                            .GetRs_Update("T_請求管理_請求履歴一覧", sSelect)
                            If .EOF = False Then
                                .SetBoolean(sTarget, True)
                                .Update()
                            End If
                        End If
                        If o国保連データ.請求履歴_様式第七_更新キー <> "" Then
                            sSelect = String.Format("[更新キー] = '{0}'", Replace(o国保連データ.請求履歴_様式第七_更新キー, "'", "''"))

                            .GetRs_Update("T_請求管理_請求履歴一覧", sSelect)
                            If .EOF = False Then
                                .SetBoolean(sTarget, True)
                                .Update()
                            End If
                        End If
                        If o国保連データ.請求履歴_様式第十一_更新キー <> "" Then
                            sSelect = String.Format("[更新キー] = '{0}'", Replace(o国保連データ.請求履歴_様式第十一_更新キー, "'", "''"))

                            .GetRs_Update("T_請求管理_請求履歴一覧", sSelect)
                            If .EOF = False Then
                                .SetBoolean(sTarget, True)
                                .Update()
                            End If
                        End If
                    Next
                End With

                ' These status flags are already stored before the sending steps below run, so a
                ' later failure or cancel does not clear them.
                If .radioファーストケア伝送へ引き継ぎ.Checked Then
                    Try

                        ' 伝送処理を行う. 
                        Dim valderia As SeltaLor.ValderiaFacade = CreateValderiaFacade()
                        ' Every .csv under the handoff folder, including subfolders, is passed to
                        ' the claim page. Files left from earlier runs are included too.
                        Dim enumerator As IEnumerable(Of String) = Directory.EnumerateFiles(getファーストケア伝送フォルダ名(), "*.csv", SearchOption.AllDirectories)
                        Dim files As String()
                        ' 通常フローでは平文を暗号化せずにそのまま使用する.
                        files = enumerator.ToArray

                        ' The Finally restores the cursor even when ShowClaimPage throws. Only a
                        ' ValderiaException is caught, logged in full and shown; other exceptions
                        ' propagate to the caller.
                        Cursor.Current = Cursors.WaitCursor
                        Try
                            valderia.ShowClaimPage(files)
                        Finally
                            Cursor.Current = Cursors.Default
                        End Try

                    Catch ex As DalveRia.ValderiaException
                        FCLib.PropLog.WriteTextLog(ex.ToString)
                        MsgBox(ex.Message)
                        Return False
                    End Try
                ElseIf .radioTMSへ引き継ぎ.Checked Then
                    ' The upload stops before any file is gathered if the TMS licence check fails.
                    If Not m認証.ValidateTmsLicense() Then
                        Return False
                    End If

                    Dim infos As New List(Of FcTmgProvider.TmgUploaderValderiaFileInfo)
                    Dim folderPath As String = getファーストケア伝送フォルダ名()
                    Dim jigyoshoList = cデータ_ログイン.GetFC伝送事業所番号Array(FCLib.PropRes.LoginUserId)

                    ' Only files whose office number appears in the login user's allowed list are
                    ' uploaded; others are skipped without a message.
                    For Each filePath As String In Directory.EnumerateFiles(folderPath, "*.csv", SearchOption.AllDirectories)
                        Dim jigyoshoNumber = DalveRia.Utilities.ClaimFileUtility.GetOfficeNumber(filePath)
                        If Not jigyoshoList.Contains(jigyoshoNumber) Then
                            Continue For
                        End If
                        Dim months() As Date = New Date() {}
                        ' Service months come from the first billing record for that office. If
                        ' none matches, the file is still sent with an empty month list.
                        Dim fmt = m伝送データ_リスト.FirstOrDefault(Function(f) f.事業所番号 = jigyoshoNumber)
                        Debug.Assert(fmt IsNot Nothing)
                        If fmt IsNot Nothing Then
                            months = fmt.対象年月List.ToArray()
                        End If
                        Dim jigyoshoName As String = mCashManager.GetFirst事業所名(jigyoshoNumber)

                        Dim info = New FcTmgProvider.TmgUploaderValderiaFileInfo With {
                            .FilePath = filePath,
                            .JigyoshoNumber = jigyoshoNumber,
                            .JigyoshoName = jigyoshoName,
                            .ShinsaMonth = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False)),
                            .TeikyoMonths = months
                        }
                        infos.Add(info)
                    Next

                    ' If every file was filtered out, nothing is uploaded and the method returns
                    ' False. The history flags set above stay set.
                    If Not infos.Any Then
                        MsgBox("伝送権限のある事業所のファイルがありません。")
                        Return False
                    End If

                    ' データの送信を行う
                    Dim uploader As New FcTmgProvider.TmgUploader
                    ' The upload result is only shown to the user. Success or failure, the method
                    ' continues to the refresh and returns True.
                    Dim result = uploader.UploadValderiaFiles(infos)
                    If result.IsSuccess Then
                        MsgBox(result.GetMessage(), MsgBoxStyle.Information)
                    Else
                        MsgBox(result.GetMessage(), MsgBoxStyle.Critical)
                    End If

                ElseIf .radioCD_R用データ作成.Checked Then
                    ' Choosing No here returns False after a successful copy. That skips the
                    ' screen refresh and the button changes below.
                    If MsgBox("ファイルのコピーが終わりました。CD-R出力用フォルダを開きますか？", _
                               MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return False
                    FCLib.fc.aシステム関係.URLまたはMailで開く(mCD_R用の年月Folder)
                Else
                    MsgBox("ファイルのコピーが終わりました。")
                End If

                クライアントForm_btn再表示_Click(Nothing, Nothing)
                ' After the refresh, the output-state group is enabled and file deletion is
                ' disabled until the screen changes that state again.
                .grp請求データ出力先の状態.Enabled = True
                .btnファイル削除.Enabled = False
            End If
        End With

        ' Reached only after a successful output. The TMS branch gets here even when the upload
        ' itself reported failure.
        Return True

    End Function

End Class
