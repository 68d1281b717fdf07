' Keeps only one PC at a time on the 請求_売掛入金管理 tab by storing a tab-separated lock record
' (timestamp, unique ID, computer name, login user ID) in the 画面ロック情報_売掛入金管理画面 column of K_管理情報.
' Is画面遷移可能 checks the target tab and refuses entry while the stored record is under five minutes
' old. Update画面ロック情報 then either writes a fresh lock through lockScreenProc or, for any other tab,
' clears the record only if it carries this PC's ID. While the form is loaded, its timer rewrites
' the lock every minute so the timestamp stays current for other PCs. The shared _pユニークID ties
' these together: lockScreenProc reuses it across refreshes and needToUnlockScreen compares
' against it.
Imports FCLib

Public Class MyLockScreen_売掛入金管理画面用
    ''' <summary>
    ''' Prefix of the lock column name; m画面ID is appended to it wherever the column is read or
    ''' written.
    ''' </summary>
    Private Shared m管理情報TBL_画面ロック用項目名の一部 As String = "画面ロック情報"
    Private Shared m画面ID As String = "_売掛入金管理画面"

    ''' <summary>
    ''' ID written into field 1 of the lock record; empty means this PC currently holds no lock of
    ''' its own.
    ''' </summary>
    Private Shared mユニークID As String
    Private Shared Property _pユニークID As String
        Get
            Return mユニークID
        End Get
        Set(value As String)
            mユニークID = value
        End Set
    End Property

    ''' <summary>
    ''' タイマー制御に関する設定
    ''' </summary>
    Private Sub MyLockScreen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '------------------------------
        '　デザイナの時は動かない
        If fc._Isデザインモード() Then Return
        '------------------------------

        With Me.Timer1
            ' 60000 ms, so the lock timestamp is refreshed well inside the five-minute window that
            ' Is画面遷移可能 treats as active.
            .Interval = (1000 * 60) '(※この時は１分)

            ' タイマー開始
            .Enabled = True
        End With

        '　画面に表示しない
        Me.Width = 0
        ' Zero size keeps the form invisible; it exists only to host the timer.
        Me.Height = 0

    End Sub
    '''------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 一定時間ごとの画面上のロック制御
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' タイマーが呼ばれた時の処理 
        '------------------------------
        '　デザイナの時は動かない
        If fc._Isデザインモード() Then
            Return
        End If
        '------------------------------
        If cAdo.Isロック中 Then Exit Sub

        ' ロック中なら処理はやめる。

        ' データを更新する。
        fc.AdoObj_Upd.LockありのDB更新(AddressOf lockScreenProc)

    End Sub
    '''-----------------------------------------
    ''' <summary>
    ''' 画面遷移できるかのチェック
    ''' </summary>
    ''' <param name="i遷移しようとしているタブシートID"></param>
    ''' <returns></returns>
    Public Shared Function Is画面遷移可能(ByVal i遷移しようとしているタブシートID As en.タブシート_番号, ByRef oロック中のPC As String) As Boolean
        ' Every other tab is allowed without touching the database.
        If i遷移しようとしているタブシートID <> en.タブシート_番号.請求_売掛入金管理 Then Return True

        m画面ID = "_売掛入金管理画面"
        '----------------------------


        Dim ret As Boolean = True
        Dim now As Date = fc.d日付関係.当日(False)
        Dim log種類 As String = ""
        Dim logタイトル As String = ""
        Dim logログ As String = ""
        Dim adoObj As cAdo = Nothing

        ' The lock taken here is released by UnLockDB on a normal finish or by CancelLockDB in the
        ' Catch.
        adoObj = mLock.LockDB(FCLib.en.LOCK_TYPE.UpdateLock)

        Try

            '---------------------------------------------
            '　管理情報テーブルを検索する
            '---------------------------------------------
            For Each chkアドオブジェクト In New SelectUpdate("K_管理情報", "[" & m管理情報TBL_画面ロック用項目名の一部 & m画面ID & "] Is Not Null", adoObj)

                ' Column name is the prefix plus m画面ID, the same name lockScreenProc writes.
                Dim value As String = chkアドオブジェクト.GetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID)

                ' An empty value only shows a message; the branch below then skips it, so entry
                ' stays allowed.
                If value = "" Then
                    MsgBox("ロック情報が読み取れませんでした。", MsgBoxStyle.Critical)
                End If

                ' tab区切り
                Dim items As String() = Split(value, vbTab)

                ' 長さが短いとデフォルトの値で初期化しておく。
                ReDim Preserve items(10)
                If value = "" Then
                Else
                    If DateJpModule.IsDate(items(0)) Then
                        Dim otherPCのロック時刻 As Date = DateJp.CDate(items(0))


                        'lockしてから5分経過したら無条件に自動的にロックを外す。2015.6.26 add
                        Dim lockしてから_強制的に_ロック解除時刻 As Integer = 5
                        ' DateDiff counts minute boundaries crossed: a lock at 10:00:00 checked at
                        ' 10:04:59 gives 4 and blocks entry, while at 10:05:00 it gives 5 and
                        ' entry is allowed.
                        If lockしてから_強制的に_ロック解除時刻 <= DateDiff(DateInterval.Minute,
                                                         otherPCのロック時刻, now) Then

                            ' ret stays True here, so an expired lock is only logged and entry
                            ' proceeds.
                            log種類 = "I"
                            logタイトル = "強制画面ロック"
                            logログ = "他PCでのロック時間がタイムオーバーのため当画面がロックする。" +
                                          " - " & items(0) + " " + items(1) + " " + items(2) + " " + items(3) 'msg 

                            '■乗っ取らない場合_タイムオーバーでも乗っ取らない。

                        Else
                            ret = False
                            log種類 = "E"
                            logタイトル = "強制画面ロック"
                            logログ = "他のPCでロック中。 - " & items(0) + " " + items(1) + " " + items(2) + " " + items(3) +
                                          " このPCの日時:" & fc.d日付関係.西暦YMDHMS(now) 'msg 
                            ' Field 2 is the computer name that lockScreenProc writes third,
                            ' handed back so the caller can say which PC holds the screen.
                            oロック中のPC = items(2)
                        End If
                    Else
                        log種類 = "I"
                        logタイトル = "強制画面ロック"
                        ' An unparseable timestamp is logged but does not block entry.
                        logログ = "ロック内容が不正。 - " & items(0) + " " + items(1) + " " + items(2) + " " + items(3) 'msg 
                    End If
                End If

            Next

            mLock.UnLockDB(adoObj, "", Date.MinValue)

        Catch ex As Exception
            mLock.CancelLockDB(adoObj)
            ' A read error is only logged; entry stays allowed, as in MyLockScreen.
            log種類 = "E"
            logタイトル = "強制画面ロック"
            logログ = "ロック情報の読み取りに失敗。 - " & ex.Message
        End Try
        '---------------------------
        '　ログに書く。
        '---------------------------
        If "" <> log種類 Then
            ' Only written when one of the branches above set a log type.
            PropLog.PutLog(log種類, logタイトル, logログ, "")
        End If

        If ret Then
        Else
            Return False
        End If

        '--------------

        Return True
    End Function

    '''-----------------------------------------
    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="i遷移予定のタブシートID"></param>
    ''' <returns></returns>
    Public Shared Function Update画面ロック情報(ByVal i遷移予定のタブシートID As en.タブシート_番号) As Boolean
        ' Entering the locked tab takes the lock; leaving to any other tab releases it.
        If i遷移予定のタブシートID = en.タブシート_番号.請求_売掛入金管理 Then
            ' 次回遷移でロック情報を見れるようにここでクリア。
            _pユニークID = ""

            ' データを更新する。
            fc.AdoObj_Upd.LockありのDB更新(AddressOf MyLockScreen_売掛入金管理画面用.lockScreenProc)
        Else
            ' データを更新する。
            ' そのまま画面遷移するときはロック情報そのものを消す。
            fc.AdoObj_Upd.LockありのDB更新(AddressOf MyLockScreen_売掛入金管理画面用.needToUnlockScreen, AddressOf MyLockScreen_売掛入金管理画面用.unlockScreenProc)
        End If

        ' Always True; the outcome of the database update is not reported.
        Return True
    End Function

    Private Shared Function needToUnlockScreen(ByVal adoObj As cAdo) As Boolean
        ' Only the first row is examined because of the Exit For below.
        For Each chkアドオブジェクト In New SelectUpdate("K_管理情報", "", adoObj)
            Dim chk As String = chkアドオブジェクト.GetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID)

            If chk <> "" Then
                ' tab区切り
                Dim k As String() = Split(chk, vbTab)
                ' 長さが短いとデフォルトの値で初期化しておく。
                ReDim Preserve k(10)

                ' このPCがロックしているなら解除。
                If _pユニークID = k(1) Then
                    Return True
                End If
            End If

            Exit For
        Next

        Return False
    End Function

    ''' <summary>
    ''' Empties the lock column and clears _pユニークID so the next lockScreenProc starts with a fresh
    ''' GUID.
    ''' </summary>
    Private Shared Function unlockScreenProc(ByVal adoObj As cAdo) As Boolean
        ' データを更新する。
        ' 強制的にロック解除する。
        adoObj.GetRs_Update("K_管理情報", "")
        adoObj.SetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID, "")
        adoObj.Update()
        ' 現在このPCでロックしている人がプロパティにある場合はクリア。
        _pユニークID = ""

        Return True
    End Function
    ''' <summary>
    ''' ロックをする箇所のデータ更新。
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <returns></returns>
    Private Shared Function lockScreenProc(ByVal adoObj As cAdo) As Boolean
        Dim my_PC As String = ""
        Dim my_ユーザー名 As String = ""
        Dim my_日時 As String = ""
        ' データを更新する。
        For Each chkアドオブジェクト In New SelectUpdate("K_管理情報", "", adoObj)
            '■管理情報テーブルは既にある。
            Dim uid As String

            ' A new GUID is used only when _pユニークID is empty; otherwise the existing ID is kept so
            ' timer refreshes do not change this PC's identity.
            uid = Guid.NewGuid.ToString
            If "" <> _pユニークID Then
                uid = _pユニークID
            End If
            Dim now As Date = fc.d日付関係.当日(False)
            '' ロック作句
            Dim value As String = ""
            ' Fields are joined with tabs in the order timestamp, ID, computer name, user ID,
            ' which is the order Is画面遷移可能 and needToUnlockScreen read back.
            value = fc.s文字関係.connect文字列(value, fc.d日付関係.西暦YMDHMS(now), vbTab)
            value = fc.s文字関係.connect文字列(value, uid, vbTab)
            value = fc.s文字関係.connect文字列(value, fc.nネットワーク関係.コンピュータ名, vbTab)
            value = fc.s文字関係.connect文字列(value, PropRes.LoginUserId, vbTab)

            'ロック関連の情報を一旦フィールドにいれますか。
            ' 不正データは一旦初期化できる
            chkアドオブジェクト.SetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID, value)

            chkアドオブジェクト.Update()

            ' Stored only after Update returns, so a failed write leaves the previous ID in place.
            _pユニークID = uid
            Exit For
        Next

        Return True
    End Function

End Class
