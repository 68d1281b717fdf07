' Gathers copied rental-item price records during a schedule copy. If any records exist, the show
' method shows a message box and writes them to a text file beside the executable, grouped by user
' and then by price category, and opens the file in Notepad. is一括複写 must be set before the show
' method is called, because it chooses the file name. User names are looked up through
' mCashManager by each record's FK_利用者.
Option Explicit On

Imports System.Collections.Generic
Imports System.IO
Imports FCLib
Imports FCLib.fc
Imports FCLib.CommonConst

Public Class c福祉用具_前月からのスケジュール複写Manager
    Public 出力リスト As New List(Of c福祉用具_複写データ)
    Public is一括複写 As Boolean = False

    Private Const 福祉用具出力ファイル名_個別複写 As String = "令和元年10月福祉用具貸与品価格チェックリスト_月間個人予定"
    Private Const 福祉用具出力ファイル名_一括複写 As String = "令和元年10月福祉用具貸与品価格チェックリスト_一括複写"

    Private Const 福祉用具複写_新価格未設定MSG As String = _
                        "令和元年10月以降の価格が未設定のため、9月の「貸与品の価格」を複写しました。"

    Private Const 福祉用具複写_個別価格設定MSG As String = _
                        "貸与品の価格に、個別の価格が設定されています。"
    ''' <summary>
    ''' The declaration order of this enum sets the section order in the file, so 新価格未設定 lines
    ''' always come before 個別価格設定 lines for a user.
    ''' </summary>
    Public Enum 複写価格区分
        新価格未設定
        個別価格設定
    End Enum


    Public Sub AddData(ByVal CopyData As c福祉用具_複写データ)
        出力リスト.Add(CopyData)
    End Sub
    ''' <summary>
    ''' 直前に福祉用具の貸与品価格を複写し、価格を要チェックの福祉用具が存在する旨と、要チェックの福祉用具を出力する為、テキストを表示する
    ''' </summary>
    Public Sub show令和元年10月改正_9月から10月複写時の注意メッセージ()
        '福祉用具の注意メッセージを表示した際は、一括複写完了メッセージを表示しない
        If 出力リスト IsNot Nothing AndAlso
            出力リスト.Count > 0 Then
            MsgBox("複写後の福祉用具の「貸与品価格」を確認してください。" & vbCrLf & "「OK」ボタンで、対象の福祉用具をテキスト出力します。")
            Writeチェックリスト()
        End If
    End Sub

    Private Sub Writeチェックリスト()
        'ファイ名を決める
        Dim 出力ファイル名 As String = String.Empty
        If is一括複写 Then
            出力ファイル名 = 福祉用具出力ファイル名_一括複写
        Else
            出力ファイル名 = 福祉用具出力ファイル名_個別複写
        End If
        '窓を開く
        Dim sw福祉用具_複写チェック先 As New StreamWriter(実行時のEXEパスを追加した完全パスを作成(String.Format("{0}.txt", 出力ファイル名)), False)
        Using (sw福祉用具_複写チェック先)
            ' GroupBy keeps users in first-appearance order and records in insertion order, so,
            ' unlike the non-insurance list, one user's records need not be adjacent.
            Dim 利用者別出力リスト = 出力リスト.GroupBy(Function(p) p.FK_利用者)
            'リストに入った利用者分、処理を行う
            For Each g1 In 利用者別出力リスト
                Dim g1別出力リスト As List(Of c福祉用具_複写データ) = g1.ToList()

                '利用者
                Dim c利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(g1.Key)

                sw福祉用具_複写チェック先.WriteLine(String.Format("{0} 様", c利用者情報.simei))
                '新価格未設定→個別に複写された福祉用具がある場合、それの一覧を出す
                'もう一つは全部の新価格未設定を羅列して出す

                For Each 価格区分 As 複写価格区分 In System.Enum.GetValues(GetType(複写価格区分))
                    ' A category with no records for this user gets no heading, no lines and no
                    ' trailing blank line.
                    Dim 出力対象 = g1別出力リスト.Where(Function(p) p.区分 = 価格区分)
                    If 出力対象.Count > 0 Then
                        If 価格区分 = 複写価格区分.新価格未設定 Then
                            sw福祉用具_複写チェック先.WriteLine(福祉用具複写_新価格未設定MSG)
                        Else
                            sw福祉用具_複写チェック先.WriteLine(福祉用具複写_個別価格設定MSG)
                        End If

                        For Each fd As c福祉用具_複写データ In 出力対象
                            If 価格区分 = 複写価格区分.新価格未設定 Then
                                sw福祉用具_複写チェック先.WriteLine(福祉用具貸与品情報_出力行編集_新価格未設定(fd))
                            Else
                                sw福祉用具_複写チェック先.WriteLine(福祉用具貸与品情報_出力行編集_個別価格設定(fd))
                            End If
                        Next
                        sw福祉用具_複写チェック先.WriteLine(String.Empty)
                    End If
                Next
            Next

            sw福祉用具_複写チェック先.Flush()

        End Using

        'テキストファイルを開く
        プログラムの起動("notepad.exe " & """" & 実行時のEXEパスを追加した完全パスを作成(String.Format("{0}.txt", 出力ファイル名)) & """", False, AppWinStyle.NormalFocus)

    End Sub

    Private Function 福祉用具貸与品情報_出力行編集_新価格未設定(fd As c福祉用具_複写データ) As String
        Dim retString As String = "・商品コード：{0} 商品名：{1} 令和元年9月以前：{2}円 令和元年10月以降：{3}円"
        ' An empty 価格_201910 becomes two spaces, so the line ends "：  円"; IIf returns Object,
        ' hence the ToString call.
        Return String.Format(retString, fd.商品コード, fd.商品名, fd.価格, IIf(fd.価格_201910 = String.Empty, "  ", fd.価格_201910).ToString())
    End Function
    Private Function 福祉用具貸与品情報_出力行編集_個別価格設定(fd As c福祉用具_複写データ) As String
        Dim retString As String = "・商品コード：{0} 商品名：{1} 複写元の価格：{2}円 令和元年9月以前：{3}円 令和元年10月以降：{4}円"
        ' This line also shows the integer 複写元の価格, between the code and name and the two stored
        ' price strings.
        Return String.Format(retString, fd.商品コード, fd.商品名, fd.複写元の価格.ToString(), fd.価格, IIf(fd.価格_201910 = String.Empty, "  ", fd.価格_201910).ToString())
    End Function


End Class
''' <summary>
''' 区分 chooses both the section and the line format for a record; the two prices are strings, while
''' 複写元の価格 is an Integer.
''' </summary>
Public Class c福祉用具_複写データ
    Public FK_利用者 As String
    Public 商品コード As String '値段を取得する為の基本となるコード
    Public 商品名 As String
    Public 価格 As String
    Public 価格_201910 As String
    Public 複写元の価格 As Integer
    Public 区分 As c福祉用具_前月からのスケジュール複写Manager.複写価格区分

End Class
