' Collects two lists of caution records about non-insurance services during a schedule copy. It
' then shows one message box and writes both lists to a text file beside the executable, then
' opens that file in Notepad. Callers fill the lists through the two Add methods, or directly
' because the lists are public, and then call the show method. Writeチェックリスト runs only from the
' show method, and only when at least one list has entries. Each record becomes one bullet line
' under its user's name.
Option Explicit On

Imports System.Collections.Generic
Imports System.IO
Imports FCLib
Imports FCLib.fc
Imports FCLib.CommonConst

Public Class c保険外_前月からのスケジュール複写Manager
    Public 保険外コード注意リスト As New List(Of c保険外チェック注意データ)
    Public 保険外料金設定注意リスト As New List(Of c保険外チェック注意データ)

    Private Const 保険外出力ファイル名_一括複写 As String = "保険外チェックリスト_一括複写"

    Private Const boxMsg As String = _
                        "複写後の保険外サービスを確認してください" & vbCrLf & _
                        "OKボタンで対象者、保険外サービス情報をテキスト出力します"

    Private Const 保険外コード注意MSG As String = _
                      "保険外サービスが登録されていません" & vbCrLf & _
                      "《各種登録情報》〈TOP〉画面「保険外サービス一括登録」ボタンより速やかに" & vbCrLf & _
                      "一括登録を行ってください"

    Private Const 保険外料金設定注意MSG As String = _
                      "保険外サービスの料金設定が必要な利用者がいます" & vbCrLf & _
                      "週間スケジュールで保険外サービスの料金を設定してください"

    Public Sub AddData保険外コード注意(ByVal CopyData As c保険外チェック注意データ)
        保険外コード注意リスト.Add(CopyData)
    End Sub
    Public Sub AddData保険外料金設定注意(ByVal CopyData As c保険外チェック注意データ)
        保険外料金設定注意リスト.Add(CopyData)
    End Sub
    ''' <summary>
    ''' 直前に保険外サービスの料金を自動複写し、保険外のコードの登録や、料金設定が必要な人が居る際の注意メッセージを表示する
    ''' </summary>
    Public Sub show令和元年10月改正_9月から10月複写時の注意メッセージ()
        '保険外サービスが登録されていない
        '保険外サービス料金が自動設定された人がいる

        '保険外コードがスケジュールに登録されていた
        Dim before_保険外コード注意 As Integer = 0
        If 保険外コード注意リスト Is Nothing = False AndAlso
           保険外コード注意リスト.Count > 0 Then
            before_保険外コード注意 = 1
        End If
        '保険外料金設定が必要な人がいる
        Dim before_保険外料金設定注意 As Integer = 0
        If 保険外料金設定注意リスト Is Nothing = False AndAlso
           保険外料金設定注意リスト.Count > 0 Then
            before_保険外料金設定注意 = 1
        End If

        ' Both flags are Integer 0 or 1, so the bitwise Or is nonzero when either list has
        ' entries, and VB treats that as True; for example 0 Or 1 gives 1, so the message and file
        ' follow.
        If (before_保険外コード注意 Or before_保険外料金設定注意) Then
            MsgBox(boxMsg)
            Writeチェックリスト()
        End If
    End Sub

    Private Sub Writeチェックリスト()
        '窓を開く
        Dim sw保険外_複写チェック先 As New StreamWriter(実行時のEXEパスを追加した完全パスを作成(String.Format("{0}.txt", 保険外出力ファイル名_一括複写)), False)

        Using (sw保険外_複写チェック先)
            '保険外サービスを登録していない人がいないかチェックする
            If 保険外コード注意リスト Is Nothing = False AndAlso
                保険外コード注意リスト.Count > 0 Then

                sw保険外_複写チェック先.WriteLine(保険外コード注意MSG)

                ' The user heading is written only when the name differs from the previous record,
                ' so records of one user must be added one after another; the order A, A, B, A
                ' prints A様 twice.
                Dim before利用者 As String = ""
                For Each fb As c保険外チェック注意データ In 保険外コード注意リスト
                    If before利用者 <> fb.利用者名 Then
                        sw保険外_複写チェック先.WriteLine(fb.利用者名 & "様")
                        before利用者 = fb.利用者名
                    End If
                    sw保険外_複写チェック先.WriteLine(保険外サービス情報_出力行編集(fb))
                Next
                ' This blank line separates the first section from the second and is written only
                ' when the first section exists.
                sw保険外_複写チェック先.WriteLine(String.Empty)
            End If

            '保険外サービスの適切な料金設定の為に料金設定が必要な利用者チェック
            If 保険外料金設定注意リスト Is Nothing = False AndAlso
                保険外料金設定注意リスト.Count > 0 Then
                sw保険外_複写チェック先.WriteLine(保険外料金設定注意MSG)

                Dim before利用者 As String = ""
                For Each fa As c保険外チェック注意データ In 保険外料金設定注意リスト
                    If before利用者 <> fa.利用者名 Then
                        sw保険外_複写チェック先.WriteLine(fa.利用者名 & "様")
                        before利用者 = fa.利用者名
                    End If
                    sw保険外_複写チェック先.WriteLine(保険外サービス情報_出力行編集(fa))
                Next
            End If

            sw保険外_複写チェック先.Flush()
        End Using

        'テキストファイルを開く
        プログラムの起動("notepad.exe " & """" & 実行時のEXEパスを追加した完全パスを作成(String.Format("{0}.txt", 保険外出力ファイル名_一括複写)) & """", False, AppWinStyle.NormalFocus)

    End Sub


    Private Function 保険外サービス情報_出力行編集(fd As c保険外チェック注意データ) As String
        Return String.Format("・{0} {1} {2}", fd.曜日, fd.時間, fd.保険外情報)
    End Function

End Class
Public Class c保険外チェック注意データ
    Public 利用者名 As String
    Public 曜日 As String
    Public 時間 As String
    Public 保険外情報 As String

End Class
