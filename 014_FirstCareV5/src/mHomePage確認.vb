' Shows a homepage notice to admin users when trial mode is on or FTP updates are turned off. The
' date of the last notice is kept through PropDB. A first run only records today. Later runs
' compare the 日付D_Int values of today and that date by band, so the notice comes at most once per
' band.
Imports FCLib
Module mHomePage確認
    Sub HomePageの確認()
        If PropRes.IsUserAdmin = False Then Exit Sub
        Dim d最終確認日付 As Date = PropDB.Isバージョンアップ確認メッセージ出力日付
        Dim blnメッセージ出力OK As Boolean

        ' With no stored date, today is recorded and nothing is shown.
        If FCLib.mAdo.isNullDate(d最終確認日付) Then
            PropDB.Isバージョンアップ確認メッセージ出力日付 = fc.d日付関係.当日(False)
        Else
            blnメッセージ出力OK = False
            Dim n明日日付Int As Integer = fc.d日付関係.日付D_Int(fc.d日付関係.当日(False))
            Dim n確認日付Int As Integer = fc.d日付関係.日付D_Int(d最終確認日付)
            ' Values fall into three bands: under 5 or 25 and up, 5 to 14, and 15 to 24. The
            ' notice is due when the stored value lies in another band; for example, today 7 and
            ' stored 20 gives True.
            If n明日日付Int >= 25 Or n明日日付Int < 5 Then
                If 5 <= n確認日付Int And n確認日付Int < 25 Then
                    blnメッセージ出力OK = True
                End If
            ElseIf 5 <= n明日日付Int And n明日日付Int < 15 Then
                If 15 <= n確認日付Int Or n確認日付Int < 5 Then
                    blnメッセージ出力OK = True
                End If
            Else
                ' This branch is reached only for 15 to 24, so this test always holds.
                If 15 <= n明日日付Int Or n明日日付Int < 25 Then
                    If 25 <= n確認日付Int Or n確認日付Int < 15 Then
                        blnメッセージ出力OK = True
                    End If
                End If
            End If

            If fc_.Is体験版モード Or PropIni.IsFTPによる自動バージョンアップを行わない Then ' 2014.04.28 UPD
                If blnメッセージ出力OK Then
                    Dim dホームページのご案内 As New dホームページのご案内
                    dホームページのご案内.バージョン表示._My文字列 = "Ver " & fc.aシステム関係.バージョン番号_簡易()
                    If dホームページのご案内.ShowDialog = Windows.Forms.DialogResult.OK Then
                        fc.aシステム関係.URLまたはMailで開く("http://www.vendor.example/support/1522.html")
                    End If

                    ' Recorded whether or not OK was pressed, so the next notice waits for a band
                    ' change.
                    PropDB.Isバージョンアップ確認メッセージ出力日付 = fc.d日付関係.当日(False)
                End If
            End If
        End If
    End Sub

End Module
