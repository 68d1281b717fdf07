' Keeps a database-held screen lock so that only one PC at a time works in the two billing
' data-output tabs. The lock is a single tab-separated value in a K_管理情報 column holding a
' timestamp, a unique ID, the computer name and the login user ID. Is画面遷移可能 reads it before a tab
' change, Update画面ロック情報 writes or clears it after the change, and a one-minute timer on this
' invisible control rewrites it. Shared fields hold the column-name parts and this process's
' unique ID, which ties the stored lock to its owner between calls.
Imports FCLib

Public Class MyLockScreen

    ''' <summary>
    ''' Empty means this process holds no lock. lockScreenProc fills it; unlockScreenProc and
    ''' Update画面ロック情報 clear it.
    ''' </summary>
    Private Shared mユニークID As String

    ''' <summary>
    ''' The lock column name is this value followed by m画面ID.
    ''' </summary>
    Private Shared m管理情報TBL_画面ロック用項目名の一部 As String = "画面ロック情報"
    Private Shared m画面ID As String = "_国保連or包括請求画面"

    Private Shared Property _pユニークID() As String
        Get
            Return mユニークID
        End Get
        Set(ByVal value As String)
            mユニークID = value
        End Set
    End Property

    Private Sub MyLockScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If fc._Isデザインモード() Then
            Exit Sub
        End If

        With Me.Timer1
            ' 60000 ms is one minute. Each tick rewrites the lock with a fresh timestamp, which
            ' keeps it younger than the five-minute limit that Is画面遷移可能 treats as stale.
            .Interval = 60000
            .Enabled = True
        End With

        ' The control is sized to zero so that it shows nothing and only hosts the timer.
        Me.Width = 0 : Me.Height = 0

    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If fc._Isデザインモード() Then
            Exit Sub
        End If

        ' The refresh is skipped when a database lock is already in progress.
        If cAdo.Isロック中 = True Then
            Exit Sub
        End If

        Dim b As Boolean = fc.AdoObj_Upd.LockありのDB更新(AddressOf lockScreenProc)

    End Sub

    ''' <summary>
    ''' 【国保連or包括契約】画面が遷移可能かどうか判定して返す。
    ''' </summary>
    ''' <param name="i遷移しようとしているタブシートID">遷移しようとしているタブシートID</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Is画面遷移可能(ByVal i遷移しようとしているタブシートID As en.タブシート_番号, ByRef oロック中のPC As String) As Boolean

        ' Targets other than the two billing output tabs are allowed without any database access.
        If i遷移しようとしているタブシートID <> en.タブシート_番号.請求_包括支援_データ出力 AndAlso _
           i遷移しようとしているタブシートID <> en.タブシート_番号.請求_国保連_データ出力 _
           Then
            Return True

        End If

        m画面ID = "_国保連or包括請求画面"

        ' When the current tab is already one of the two billing tabs, the stored lock is not
        ' checked.
        If Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力 Then
            Return True
        ElseIf Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力 Then
            Return True
        End If

        Dim loc画面遷移可能 As Boolean = True
        Dim curr As DateTime = FCLib.fc.d日付関係.当日(False)
        Dim mode As String = "", caption As String = "", log As String = ""

        ' c is released by UnLockDB after the read, or by CancelLockDB if the read throws.
        Dim c As cAdo = mLock.LockDB(CType(0, FCLib.en.LOCK_TYPE))

        Try
            '排他中のタブシートIDの数だけループを行う。
            For Each adoObj As cAdo In New SelectUpdate("K_管理情報", "[" & m管理情報TBL_画面ロック用項目名の一部 & m画面ID & "] Is Not Null", c)
                Dim s As String = adoObj.GetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID)
                If s = "" Then
                    MsgBox("ロック情報が読み取れませんでした。", MsgBoxStyle.Critical)
                End If
                Dim ss() As String = Split(s, vbTab)

                ' Pads the array to 11 elements so that ss(1) to ss(3) can be read even from a
                ' short value. For example, a value of "abc" alone leaves ss(1) to ss(3) as
                ' Nothing and falls to the invalid-content branch.
                ReDim Preserve ss(10)
                If s = "" Then

                ElseIf DateJpModule.IsDate(ss(0)) = True Then
                    Dim 日 As DateTime = FCLib.DateJp.CDate(ss(0))
                    Dim タイムオーバー時間 As Integer = 5

                    ' A lock stamped 3 minutes before curr gives 5 <= 3 as False, so the
                    ' transition is blocked and ss(2) is returned as the locking PC. At 7 minutes
                    ' the lock counts as stale: it is logged as information and the transition is
                    ' allowed.
                    If タイムオーバー時間 <= DateDiff(DateInterval.Minute, 日, curr) Then
                        '５分以上経過していたら
                        '保留 強制的に画面ロック はずす。ユニークIDはmユニークIDにて判定している。 2016/09/13
                        mode = "I"
                        caption = "強制画面ロック"
                        log = "他PCでのロック時間がタイムオーバーのため当画面がロックする。 - " & ss(0) & " " & ss(1) & " " & ss(2) & " " & ss(3)

                    Else
                        '５分以内の他PCでのロック

                        loc画面遷移可能 = False
                        mode = "E"
                        caption = "強制画面ロック"
                        log = "他のPCでロック中。 - " & ss(0) & " " & ss(1) & " " & ss(2) & " " & ss(3) & " このPCの日時:" & fc.d日付関係.西暦YMDHMS(curr)
                        oロック中のPC = ss(2)
                    End If
                Else
                    mode = "I"
                    caption = "強制画面ロック"
                    log = "ロック内容が不正。 - " & ss(0) & " " & ss(1) & " " & ss(2) & " " & ss(3)
                End If
            Next
            mLock.UnLockDB(c, "", DateTime.MinValue)
        Catch ex As Exception
            mLock.CancelLockDB(c)
        End Try


        ' Only the last row's message is logged, but a blocked result from any row still makes the
        ' method return False.
        If "" <> mode Then
            PropLog.PutLog(mode, caption, log, "")
        End If

        If loc画面遷移可能 = False Then
            Return False

        End If

        Return True
    End Function

    ''' <summary>
    ''' (画面遷移したタイミングで)ロックを解除する。
    ''' </summary>
    ''' <param name="i遷移予定のタブシートID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Update画面ロック情報(ByVal i遷移予定のタブシートID As en.タブシート_番号) As Boolean

        If i遷移予定のタブシートID = en.タブシート_番号.請求_包括支援_データ出力 OrElse _
           i遷移予定のタブシートID = en.タブシート_番号.請求_国保連_データ出力 _
           Then
            'ロックチェック / ロックする
            If Run.MinorNo = en.タブシート_番号.請求_包括支援_データ出力 _
            OrElse Run.MinorNo = en.タブシート_番号.請求_国保連_データ出力 Then
                ' Entering or staying in a billing tab rewrites the lock while keeping this
                ' process's existing unique ID.
                fc.AdoObj_Upd.LockありのDB更新(AddressOf lockScreenProc)
            Else
                'ユニークIDを初期化する(画面を移動したので再度ロックＯＫ)
                _pユニークID = "" : fc.AdoObj_Upd.LockありのDB更新(AddressOf lockScreenProc)

            End If
        Else
            'ロックチェックはせず、ロック解除 / ロック解除する場合はユニークIDも空に初期化する。
            fc.AdoObj_Upd.LockありのDB更新(AddressOf needToUnlockScreen, AddressOf unlockScreenProc)

        End If
        ' Always returns True, whatever the lock update did.
        Return True

    End Function


    ''' <summary>
    ''' ロックを解除する必要があるかどうか判定する
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function needToUnlockScreen(ByVal adoObj As cAdo) As Boolean

        For Each adoObj1 As cAdo In New SelectUpdate("K_管理情報", "", adoObj)
            Dim s As String = adoObj1.GetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID)
            If s <> "" Then
                Dim ss() As String = Split(s, vbTab)

                ReDim Preserve ss(10)

                If _pユニークID = ss(1) Then
                    'ユニークIDが異なる場合は更新しない
                    Return True
                End If
            End If
            Exit For
        Next

        Return False

    End Function

    ''' <summary>
    ''' Empties the lock column, then drops the held ID so that the next lock gets a fresh GUID.
    ''' </summary>
    Private Shared Function unlockScreenProc(ByVal adoObj As cAdo) As Boolean
        adoObj.GetRs_Update("K_管理情報", "")
        adoObj.SetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID, "")

        adoObj.Update()

        'ユニークIDをクリア
        _pユニークID = ""

        Return True
    End Function


    ''' <summary>
    ''' Checking for other PCs' locks happens in Is画面遷移可能; this procedure writes the first row
    ''' whatever the column held, and it returns True.
    ''' </summary>
    Private Shared Function lockScreenProc(ByVal adoObj As cAdo) As Boolean
        Dim curr As DateTime, mode As String = "", caption As String = "", log As String = ""
        Dim s As String = ""

        For Each adoObj1 As cAdo In New SelectUpdate("K_管理情報", "", adoObj)
            Dim robj As cAdo = adoObj1
            ' A new GUID is used only when the process holds no ID yet; otherwise the held ID
            ' replaces it.
            Dim sMyユニークID As String = System.Guid.NewGuid.ToString()
            If _pユニークID <> "" Then
                '自分のユニークID
                sMyユニークID = _pユニークID
            End If

            curr = fc.d日付関係.当日(False)
            s = ""
            ' The field order must match the readers: ss(0) is the date parsed for the timeout,
            ' ss(1) the ID compared on unlock, and ss(2) the PC name reported to a blocked user.
            Dim sText As String = fc.s文字関係.connect文字列(s, fc.d日付関係.西暦YMDHMS(curr), vbTab)
            sText = fc.s文字関係.connect文字列(sText, sMyユニークID, vbTab)
            sText = fc.s文字関係.connect文字列(sText, fc.nネットワーク関係.コンピュータ名(), vbTab)
            sText = fc.s文字関係.connect文字列(sText, PropRes.LoginUserId, vbTab)

            robj.SetString(m管理情報TBL_画面ロック用項目名の一部 & m画面ID, sText)
            robj.Update()
            '自分のユニークID 保持
            _pユニークID = sMyユニークID
            Exit For
        Next

        Return True

    End Function

End Class
