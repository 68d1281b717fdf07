' Runs a monthly-license activation once, one second after the form opens. The Load handler resets
' the shared result fields and starts Timer1. The first tick stops the timer, checks the stored
' 認証番号, builds a server file name from it and downloads that file into a download folder under the
' executable's path. It then reads the file's text into New認証番号 and deletes the local copy. Every
' path ends with Close(), so callers read the Shared Isアクティベーション成功 and New認証番号 after the form has
' closed.
Imports FirstCareV5
Imports FCLib

Public Class dFTPによる月額利用型アクティベーション

    Dim licenseGenrator As New FcLicense.LicenseGenerater

    '・アクティベーション成功
    Public Shared Isアクティベーション成功 As Boolean

    '・取得された新しい認証番号(使わない)
    Public Shared New認証番号 As String

    '・入力された事業所番号
    Public Shared 入力_認証時の事業所番号 As String

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer first keeps the activation from being run again on later ticks.
        Timer1.Enabled = False

        Dim Download成功 As Boolean
        Dim サーバーにあるモノイズファイル名 As String
        Dim EXE自動アップデート専用DownloadPath As String

        EXE自動アップデート専用DownloadPath = fc.aシステム関係.実行時のEXEパス() & "\download"
        mローカルのEXE自動アップデート.空のDownloadフォルダを作成(EXE自動アップデート専用DownloadPath)

        ' Splitting on "-" and then ReDim Preserve to seven elements makes indexes 1 and 2 always
        ' exist. A number such as "A-0304" leaves Set申請系(2) as Nothing, which then fails the
        ' checks below.
        Dim Set申請系 = Split(PropDB.FC_認証番号, "-")
        ReDim Preserve Set申請系(6)
        'NG 数字じゃない
        If Not (fc.s文字関係.Is数値(Set申請系(1), True, True) AndAlso fc.s文字関係.Is全部数字(Set申請系(2))) Then GoTo アクティベーション失敗
        'NG #-Yymm-serial#  桁数
        If 7 = Len(Set申請系(1)) Then
        Else
            ' The second hyphen-separated part must be exactly 7 characters long.
            GoTo アクティベーション失敗
        End If
        'NG #-Yymm-serial#  桁数
        If 6 = Len(Set申請系(2)) Then
        Else
            ' The third part must be exactly 6 characters long.
            GoTo アクティベーション失敗
        End If

        'FTPサーバー上にあるファイル名を生成する
        サーバーにあるモノイズファイル名 = licenseGenrator.generateMonthlyActivationFileName(PropDB.FC_認証時の事業所番号(False), Set申請系(1), Set申請系(2))

        '入力された認証番号がオンラインされていれば
        If "" <> 入力_認証時の事業所番号 Then
            サーバーにあるモノイズファイル名 = licenseGenrator.generateMonthlyActivationFileName(入力_認証時の事業所番号, Set申請系(1), Set申請系(2))
        End If

        'FTPから認証番号を呼び出す。
        Download成功 = mダウンロード_アップロード.DownloadFile(
            "http://activation.example/soft/activate_v7/activate_data/",
            サーバーにあるモノイズファイル名,
            "YOUR_USER",
            "YOUR_PASSWORD",
            EXE自動アップデート専用DownloadPath & "\" & サーバーにあるモノイズファイル名)
        ' A failed download closes the form without a message and leaves Isアクティベーション成功 False.
        If Not Download成功 Then
            Close()
            Exit Sub
        End If

        'Download出来ていれば。
        Dim FullPath As String
        FullPath = EXE自動アップデート専用DownloadPath & "\" & サーバーにあるモノイズファイル名
        '指定されたファイルが存在すれば
        If Not fc.fファイル関係.Isファイルが存在(FullPath) Then
            GoTo アクティベーション失敗
        End If

        ''''''ファイル内容を読み込み,保存する
        Dim strTextMsg As String
        ' The downloaded file is read, then overwritten with this date stamp, and finally deleted
        ' below.
        strTextMsg = String.Format("日付：{0}", fc.d日付関係.和暦YMDHMS(fc.d日付関係.当日(False)))
        Try
            'カレントの文字コードで読み込む場合
            New認証番号 = My.Computer.FileSystem.ReadAllText(FullPath)
            'UTF-8で書き込む場合
            My.Computer.FileSystem.WriteAllText(FullPath, strTextMsg, False)
        Catch ex As Exception
            MsgBox("ファイルが書込めません")
            Close()
            Exit Sub
        End Try

        '確認ファイルを削除する
        If fc.fファイル関係.Isファイルが存在(FullPath) Then
            fc.fファイル関係.ファイルを削除(FullPath)
        End If
        ' This is set only after the downloaded text has been read successfully.
        Isアクティベーション成功 = True
        Close()
        Exit Sub
アクティベーション失敗:
        MsgBox("アクティベーション(認証)が失敗しました。")
        Close()
        Exit Sub
    End Sub

    ''' <summary>
    ''' The fields are Shared and outlive each form instance, so they are reset on every load.
    ''' 入力_認証時の事業所番号 is not reset here.
    ''' </summary>
    Private Sub dFTPによる月額利用型アクティベーション_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Isアクティベーション成功 = False
        New認証番号 = ""

        ' The activation work starts one second after the form loads.
        Timer1.Interval = 1000
        Timer1.Enabled = True
    End Sub
End Class
