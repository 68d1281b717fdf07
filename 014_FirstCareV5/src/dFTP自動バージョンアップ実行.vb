' Checks a download server for a newer build of the program and, once the user confirms, downloads
' its compressed executable. After Load, a one-shot timer fetches a version text file into a
' "download" folder, compares its first line with the local version, updates the label and OK
' button, and shows the change history. The timer also stores the target file path in the update
' module, and the OK handler downloads to that path. A failed download deletes any partial file
' and returns Cancel.
Imports FCLib
Imports FCLib.fc
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem

Public Class dFTP自動バージョンアップ実行

    Private msgTxt_Version As String

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        RunTOP画面.FTP_最新EXEのDownload開始日時 = fc.d日付関係.当日(False)
        ' The remote file name is the part of the stored path after its last backslash.
        If mダウンロード_アップロード.DownloadFile("http://download.example/fc_customer_download/v7/", Mid(mローカルのEXE自動アップデート.最新のFC圧縮EXE_パス, InStrRev(mローカルのEXE自動アップデート.最新のFC圧縮EXE_パス, "\") + 1), "YOUR_LOGIN_NAME", "YOUR_PASSWORD", mローカルのEXE自動アップデート.最新のFC圧縮EXE_パス) Then
            RunTOP画面.FTP_最新EXEのDownload終了日時 = fc.d日付関係.当日(False)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Else
            If fc.fファイル関係.Isファイルが存在(mローカルのEXE自動アップデート.最新のFC圧縮EXE_パス) Then fc.fファイル関係.ファイルを削除(mローカルのEXE自動アップデート.最新のFC圧縮EXE_パス)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dFTP自動バージョンアップ実行_Load(sender As Object, e As EventArgs) Handles Me.Load
        Timer1.Enabled = True
        ' OK stays disabled until the timer's version check decides whether an update can be
        ' installed.
        OK_Button.Enabled = False
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is disabled first so the check runs only once.
        Timer1.Enabled = False
        Dim ary As String()
        Dim Path最新ファイルのフォルダー As String = fc.aシステム関係.実行時のEXEパス & "\download"
        mローカルのEXE自動アップデート.空のDownloadフォルダを作成(Path最新ファイルのフォルダー)

        If mダウンロード_アップロード.DownloadFile("http://download.example/fc_customer_download/v7/", PropRes.DOWNLOAD_MESSAGE_TEXT, "YOUR_LOGIN_NAME", "YOUR_PASSWORD", Path最新ファイルのフォルダー & "\" & PropRes.DOWNLOAD_MESSAGE_TEXT) Then

        Else
            Return
        End If
        Dim path As String = Path最新ファイルのフォルダー & "\" & PropRes.DOWNLOAD_MESSAGE_TEXT
        Dim localFCVersion As String
        If Not fc.fファイル関係.Isファイルが存在(path) Then Return
        localFCVersion = fc.aシステム関係.バージョン番号_簡易

        '=======================================
        '更新履歴情報があるか　改行コードあるか
        '=======================================
        ary = Split(Replace(My.Computer.FileSystem.ReadAllText(path, System.Text.Encoding.Default), vbLf, vbCr), vbCr)
        If ary Is Nothing OrElse ary.Length = 0 Then Return

        ' The first line must share its first two characters with the local version and have a
        ' numeric build number in characters 5–7, for example "123.046" against a local "123.045".
        If Mid(localFCVersion, 1, 2) <> Mid(ary(0), 1, 2) OrElse
            Not fc.s文字関係.Is数値(Mid(ary(0), 5, 3), True, True) Then
            MsgBox("ダウンロード情報が不正のため更新できません。" & "バージョン番号が「" & Mid(localFCVersion, 1, 2) & "N.NNN」ではありません。- " & ary(0))
            Return
        End If

        ' The built path is shared with the OK handler through the update module, so OK downloads
        ' to a name made from the remote build number.
        msgTxt_Version = Mid(ary(0), 1, 7)

        'Download完了後の最新EXE圧縮ファイルの位置
        mローカルのEXE自動アップデート.最新のFC圧縮EXE_パス = String.Format("{0}\{1}{2}{3}", fc.aシステム関係.実行時のEXEパス, PropRes.DOWNLOAD_FC_PROJECT_PREFIX, Mid(ary(0), 5, 3), ".ex_")

        ' Only the three-digit builds are compared as integers: 45 < 46 in the example enables OK.
        If fc.ToInt(Mid(localFCVersion, 5, 3), False) < fc.ToInt(Mid(ary(0), 5, 3), False) Then
            lblVersion確認メッセージ.Text = "最新のバージョンに更新できます。" &
                " （現バージョン：Ver " & localFCVersion & " <  最新バージョン：Ver " & Mid(ary(0), 1, 7) & "）"
            lblVersion確認メッセージ.ForeColor = Color.FromArgb(0, 128, 0)

            OK_Button.Enabled = True
        Else
            lblVersion確認メッセージ.Text = "現在ご利用のバージョンは最新です。【現在のバージョン：Ver " & localFCVersion & "】"
            lblVersion確認メッセージ.ForeColor = Color.FromArgb(0, 0, 220)
            ' When the version is already current, holding Shift as the check finishes still
            ' enables OK.
            OK_Button.Enabled = My.Computer.Keyboard.ShiftKeyDown
        End If

        If ary.Length > 1 Then
            Dim mes変更履歴 As Boolean = False
            For i As Integer = 1 To ary.Length - 1
                ' Lines before the first "----<" marker are skipped. Later lines are appended,
                ' except marker lines, and the text is then saved to PropDB.
                If "----<" = Mid(ary(i), 1, 5) Then
                    mes変更履歴 = True
                ElseIf mes変更履歴 Then
                    txtメッセージ.Text &= ary(i) & vbCrLf
                Else                    'Do nothing.
                End If
            Next
            PropDB.更新履歴内容 = txtメッセージ.Text
        End If
    End Sub

    Private Sub My3Dパネル1_Load(sender As Object, e As EventArgs) Handles My3Dパネル1.Load

    End Sub
End Class
