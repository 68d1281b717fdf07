' Lays out the printed blocks of a per-user day-service daily sheet: an activity record with bath,
' meals, snacks, fluids and functional training, a notices block with two notebook texts, and a
' next-visit header. It also handles date navigation and checks whether attendance records have
' changed. Every printed cell is appended to the shared pdList, and each new cell is placed by
' CellCopy from an earlier one, so the order of copies decides the layout. The two block functions
' return the bottom Y of their last cell so the caller can stack blocks below it. Flags in
' mCashManager.m初期値情報 decide which rows appear.
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.fc.s文字関係

Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス

    ''' <summary>
    ''' NeedToReload compares this against the newest update time of the selected day's service
    ''' start/end records written by other users.
    ''' </summary>
    Private Shared _p出欠席記録_最終更新日時 As Date
    ''' <summary>
    ''' Its date control holds the target date that the date property and the navigation handlers
    ''' read and write.
    ''' </summary>
    Private クライアントForm As f日常業務_サービス提供_通所日付別設定

    Public Property _p全利用者データ_リスト As List(Of c通所系日付別設定DataSet)
    Public Property _p表示用_利用者データ_リスト As List(Of c通所系日付別設定DataSet)
    Public Shared Property _p通所系保険外サービス_リスト As New List(Of cデータ_登録_保険外サービスBase)
    Public Shared Property _p通所系保険外サービス_リスト_旧 As New List(Of cデータ_登録_保険外サービスBase)
    Public Shared Property _p通所系保険外サービス_リスト_新 As New List(Of cデータ_登録_保険外サービスBase)

    ''' <summary>
    ''' Builds the activity block starting at the given left/top and returns the bottom Y of the
    ''' last record cell. A gray marker, a title and a band come first. Each later row is copied
    ''' downward from a left-column anchor cell, with its value cell copied to the right of that
    ''' anchor.
    ''' </summary>
    Private Function f_printブロック_活動記録(pdList As List(Of c印刷_Cell), _
                                                i利用者データ As c通所系日付別設定DataSet,
                                                i印刷_Left As Integer, i印刷_Top As Integer, i印刷_Width As Integer,
                                                grayColor As Color) As Integer
        Dim i印刷_Y As Integer = i印刷_Top
        Dim s As New c印刷_Cell(pdList, False, i印刷_Left, i印刷_Top, 40, 50, Color.White)
        Const 印刷_fontsize_大見出し As Integer = 9
        With s
            .NoFrame = True
            .FontColor = grayColor
            .Text1 = "■"
        End With
        s = s.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With s
            .width = 150
            .FontColor = Color.Black
            .Text1 = "活動記録"
        End With
        Dim s活動 As c印刷_Cell = s
        ' The band runs from the title's right edge to 20 short of the print width, and its top is
        ' offset by height/2 - 4 to centre an 8-high strip. For a 50-high title, the band spans
        ' offsets 21 to 29 around the centre line at 25.
        s.Create帯Cell(pdList, s.left + s.width, i印刷_Top + CInt(s.height / 2 - 4), i印刷_Width - s.left - s.width - 20, 8, grayColor)

        '-------------------------------------------------------------------------
        ' 入浴記録
        s = s活動.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With s
            .FontSet(印刷_fontsize_大見出し, "ＭＳ ゴシック", False, False)
            .height = 60
            .Text1 = "入浴："
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
        End With

        Dim s入浴記録 As c印刷_Cell = s
        ' When bath records are hidden, the label is blanked and moved up by its own height. The
        ' next row copied downward then takes the place the bath row would have used.
        If mCashManager.m初期値情報.通所日付別設定_表示有無_入浴記録 = False Then
            s入浴記録.Text1 = ""
            s入浴記録.top -= s入浴記録.height
        End If

        s = s.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With s
            .width = 0
            If mCashManager.m初期値情報.通所日付別設定_表示有無_入浴記録 Then
                Dim s式 = c通所系日付別設定DataSet.f_Find入浴記録リスト(i利用者データ.利用者キャッシュ.PK_Key)
                If 0 < s式.Count Then
                    Dim st() As String = Split(i利用者データ.f_Get入浴記録_印刷用_入浴方法(50, True), vbCr)
                    ReDim Preserve st(2)
                    .Text1 = st(1)
                    If st(2) <> "" OrElse st(0) <> "" Then
                        .Text1 = .Text1 & "（" & st(2) & " " & st(0) & "）"
                    End If
                Else
                    .Text1 = "(記録なし)"
                End If
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
        End With

        ' 食事記録
        Dim lst食事 As List(Of cデータ_食事摂取) = New List(Of cデータ_食事摂取)
        ' Meal priority is dinner, then lunch, then breakfast. Each search runs only if its flag
        ' is on and the earlier searches found nothing, and snacks are never searched here.
        If mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_夕食 Then
            lst食事 = c通所系日付別設定DataSet.f_Find食事摂取記録リスト(i利用者データ.利用者キャッシュ.PK_Key, "夕食")
        End If
        If lst食事.Count = 0 AndAlso mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_昼食 Then
            lst食事 = c通所系日付別設定DataSet.f_Find食事摂取記録リスト(i利用者データ.利用者キャッシュ.PK_Key, "昼食")
        End If
        If lst食事.Count = 0 AndAlso mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_朝食 Then
            lst食事 = c通所系日付別設定DataSet.f_Find食事摂取記録リスト(i利用者データ.利用者キャッシュ.PK_Key, "朝食")
        End If

        ' The meal row appears if any of the five meal flags is on, even when only snack flags are
        ' set, in which case the list is empty and "(記録なし)" is printed.
        If mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_朝食 OrElse mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_amおやつ OrElse _
           mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_昼食 OrElse mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_pmおやつ OrElse _
           mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_夕食 Then

            s = s入浴記録.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With s
                .Text1 = "食事："
            End With
            ' s入浴記録 now serves as the left-column anchor, so the next row is copied below the meal
            ' row rather than the bath row.
            s入浴記録 = s

            s = s入浴記録.CellCopy(pdList, en.印刷セル_コピー方向.右)
            If 0 < lst食事.Count Then
                ' Only the last record in the list is printed, with the first two characters of
                ' its category in brackets.
                Dim s食 = lst食事.Item(lst食事.Count - 1)
                With s
                    .Text1 &= "(" & Mid(lst食事.Item(lst食事.Count - 1).食事摂取_区分, 1, 2) & ")"
                    .Text1 &= "   主食：" & s食.食事_主食 & "%"
                    .Text1 &= " 副食：" & s食.食事_副食 & "%"
                    .Text1 &= " 汁物：" & s食.食事_汁物 & "ml"
                    .Text1 &= " お茶類：" & s食.食事_お茶類 & "ml"
                End With
            Else
                s.Text1 = "(記録なし)"
            End If
        End If
        ' s水分 tracks the left-column cell below which the training row goes, starting at the
        ' latest anchor.
        Dim s水分 As c印刷_Cell = s入浴記録, sおやつ As c印刷_Cell = Nothing, sおやつ内容 As c印刷_Cell = Nothing
        If mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_amおやつ OrElse mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_pmおやつ Then

            sおやつ = s入浴記録.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With sおやつ
                .Text1 = "おやつ："
            End With

            sおやつ内容 = sおやつ.CellCopy(pdList, en.印刷セル_コピー方向.右)
            ' Line breaks are replaced by spaces so that the snack text prints on one line before
            ' it is narrowed.
            sおやつ内容.Text1 = StrConv(Replace(i利用者データ.f_食事摂取記録_おやつ_Forお便りノート(), vbCr, "　"), vbNarrow)
            If sおやつ内容.Text1 = "" Then sおやつ内容.Text1 = "(記録なし)"

            s = sおやつ内容
            s水分 = sおやつ
        End If

        If mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_水分 Then
            ' When a snack row exists, fluids share that row to the right of the snack label
            ' instead of taking a new row. The offset is 200 when the snack text contains "記録",
            ' such as the "(記録なし)" placeholder, and 630 otherwise.
            If sおやつ IsNot Nothing Then
                s = sおやつ.CellCopy(pdList, en.印刷セル_コピー方向.右)
                If InStr(sおやつ内容.Text1, "記録") > 0 Then
                    s.left += 200
                Else
                    s.left += 630
                End If
            Else
                s = s入浴記録.CellCopy(pdList, en.印刷セル_コピー方向.下)
            End If

            With s
                .Text1 = "水分："
                If sおやつ IsNot Nothing Then
                    .Text1 = "その他水分："
                    ' The label is widened by 50 to fit the longer "その他水分：" text.
                    .width += 50
                End If
            End With

            s入浴記録 = s
            s = s入浴記録.CellCopy(pdList, en.印刷セル_コピー方向.右)

            s.Text1 = StrConv(Replace(i利用者データ.食事摂取記録_水分, vbCr, "　"), vbNarrow)
            If s.Text1 = "" Then s.Text1 = "(記録なし)"

            ' The training row goes below whichever row holds the fluid label: the snack row or
            ' its own new row.
            If sおやつ IsNot Nothing Then
                s水分 = sおやつ
            Else
                s水分 = s入浴記録
            End If
        End If

        ' With training hidden, the returned Y is the bottom of the last value cell printed above.
        Dim s記録 As c印刷_Cell = s
        If mCashManager.m初期値情報.通所日付別設定_表示有無_機能訓練記録 Then
            '-----------------------------------------------------------------------------
            s = s水分.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With s
                .FontSet(印刷_fontsize_大見出し, "ＭＳ ゴシック", False, False)
                .height = 60
                .width = 160
                .Text1 = "機能訓練："
                .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            End With

            Dim s機能訓練記録 As c印刷_Cell = s
            s = s.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With s
                .width = 0
                Dim l実施 As New List(Of String)

                Dim r機能訓練基本 = c通所系日付別設定DataSet.f_Find機能訓練記録リスト(i利用者データ.利用者キャッシュ.PK_Key)
                ' A record counts only if the list is non-empty and its first entry has a positive
                ' key. Only that first entry's details are printed.
                If 0 < r機能訓練基本.Count AndAlso 0 < r機能訓練基本.Item(0).PK_機能訓練記録_基本 Then
                    Dim i訓練名称幅 As Integer = 30
                    Dim i強度_桁数 As Integer = 4
                    Dim i量_桁数 As Integer = 4
                    Dim iセット_桁数 As Integer = 6
                    Dim s機能訓練記録_詳細01 As New List(Of cデータ_機能訓練記録02_詳細)
                    Dim sロゴ As New List(Of cデータ_機能訓練記録02_詳細)

                    For Each r記録詳細 As cデータ_機能訓練記録02_詳細 In r機能訓練基本.Item(0)._p詳細02データ_リスト.ToArray
                        s機能訓練記録_詳細01.Add(r記録詳細)
                    Next

                    For Each r記録詳細 As cデータ_機能訓練記録02_詳細 In s機能訓練記録_詳細01

                        Dim r機能訓練_詳細01 = r記録詳細._p機能訓練マスター
                        Dim s機能訓練は As String = ""
                        ' Numbers 1001 to 2999 become a group numeral plus item number through
                        ' setFormatDispNumber, so 1005 becomes "Ⅰ5" padded to width 3. Other
                        ' numbers are right-aligned in width 2.
                        If (r記録詳細.表示SEQ番号 >= 1001 AndAlso r記録詳細.表示SEQ番号 <= 2999) Then
                            s機能訓練は &= String.Format("{0,3} ", setFormatDispNumber(r記録詳細.表示SEQ番号))
                        Else
                            s機能訓練は &= String.Format("{0,2} ", r記録詳細.表示SEQ番号)
                        End If
                        ' Only the "実施する" and "中止する" statuses add a line, and details with any
                        ' other status are left out of the list.
                        If ToInt(r記録詳細.実施状況, False) = cデータ_機能訓練記録02_詳細.enum実施状況.実施する Then
                            If mCashManager.m初期値情報.通所日付別設定_表示有無_機能訓練記録 AndAlso PropIni.Is印刷_通所日付別_機能訓練記録の達成度を印刷 Then
                                Dim s達成度 As String = r記録詳細.達成度
                                ' Achievement is padded so that an empty value prints as " -- "
                                ' and a single character prints as " x ". Longer values are
                                ' printed as they are.
                                If s達成度 = "" Then
                                    s達成度 = " -- "
                                ElseIf Len(s達成度) = 1 Then
                                    s達成度 = " " & s達成度 & " "
                                End If
                                s機能訓練は &= "【" & s達成度 & "】 "
                            End If

                            ' Each field is cut to a half-width character count: 30 for the
                            ' training name, 4 for each result value, 4 for the strength and
                            ' amount units, and 6 for the set unit.
                            s機能訓練は &= Mid_半角文字数指定(r機能訓練_詳細01.訓練内容名, i訓練名称幅, True)
                            If r記録詳細.結果_強度 <> "" Then
                                s機能訓練は &= " " & Mid_半角文字数指定(r記録詳細.結果_強度, i強度_桁数, True) & Mid_半角文字数指定(r機能訓練_詳細01.単位_強度, i量_桁数, True)
                            End If
                            If r記録詳細.結果_量 <> "" Then
                                s機能訓練は &= " " & Mid_半角文字数指定(r記録詳細.結果_量, i強度_桁数, True) & Mid_半角文字数指定(r機能訓練_詳細01.単位_量, i量_桁数, True)
                            End If
                            If r記録詳細.結果_セット <> "" Then
                                s機能訓練は &= " " & Mid_半角文字数指定(r記録詳細.結果_セット, i強度_桁数, True) & Mid_半角文字数指定(r機能訓練_詳細01.単位_セット, iセット_桁数, True)
                            End If
                            l実施.Add(s機能訓練は)

                        ElseIf ToInt(r記録詳細.実施状況, False) = cデータ_機能訓練記録02_詳細.enum実施状況.中止する Then

                            s機能訓練は &= "《中止》 "
                            s機能訓練は &= Mid_半角文字数指定(r機能訓練_詳細01.訓練内容名, i訓練名称幅, True)
                            l実施.Add(s機能訓練は)
                        End If
                    Next

                    Dim s実施 As String = ""
                    ' A lone "(実施なし)" entry ensures at least one line is printed under the
                    ' training label.
                    If l実施.Count = 0 Then
                        s実施 = "(実施なし)"
                        l実施.Add("(実施なし)")
                    Else
                        s実施 = l実施.Item(0)
                        If 1 < l実施.Count Then s実施 &= " (他 " & l実施.Count - 1 & " 件)"
                    End If
                    ' The value cell stays empty, and the training lines go into separate cells
                    ' below it.
                    .Text1 = ""

                    Const 印刷_最大訓練名表示数 As Integer = 9
                    Dim s訓練名 As c印刷_Cell = Nothing

                    For i As Integer = 0 To Math.Min(印刷_最大訓練名表示数 - 1, l実施.Count - 1)
                        If i = 0 Then
                            s訓練名 = s.CellCopy(pdList, en.印刷セル_コピー方向.下)
                            With s訓練名
                                .left -= 130
                            End With
                        Else
                            s訓練名 = s訓練名.CellCopy(pdList, en.印刷セル_コピー方向.下)
                            If i = 1 Then
                                s訓練名.height = 45
                                s訓練名.top -= 4
                            End If
                        End If
                        s訓練名.Text1 = Mid_半角文字数指定(l実施.Item(i), 66, True)
                        ' s記録 follows the lowest line so that the returned Y lands below the
                        ' training list.
                        s記録 = s訓練名
                        Dim s区切線 As c印刷_Cell = s訓練名.CellCopy(pdList, en.印刷セル_コピー方向.下)
                        With s区切線
                            .AttrLine = True
                            .height = 0
                            .FrameBold = 2
                            .top -= 2
                            .width = i印刷_Width - .left - 20
                            .FontColor = Color.FromArgb(128, 128, 128)
                        End With
                    Next
                    If 印刷_最大訓練名表示数 < l実施.Count Then
                        s訓練名 = s訓練名.CellCopy(pdList, en.印刷セル_コピー方向.下)
                        s訓練名.Text1 = "　　(他 " & l実施.Count - 印刷_最大訓練名表示数 & " 件)"
                        s記録 = s訓練名
                    End If

                Else
                    .Text1 = "(記録なし)"
                    s記録 = s
                End If
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            End With

        End If

        i印刷_Y = s記録.top + s記録.height
        Return i印刷_Y
    End Function

    ''' <summary>
    ''' Builds the notices block: a gray marker, a title and a band, then two groups of four text
    ''' lines. The first group holds this user's notebook entry and the second holds the day's note
    ''' for the user's service type. Returns the bottom Y of the last line.
    ''' </summary>
    Private Function f_printブロック_お知らせ(pdList As List(Of c印刷_Cell), _
                                                i利用者データ As c通所系日付別設定DataSet,
                                                i印刷_Left As Integer, i印刷_Top As Integer, i印刷_Width As Integer,
                                                grayColor As Color) As Integer
        Dim i印刷_Y As Integer = i印刷_Top
        Const 印刷_fontsize_大見出し As Integer = 10

        ' Despite its name, this value is the font size passed to FontSet for every text line,
        ' equal to the heading size of 10.
        Dim s全行数 As Integer = 印刷_fontsize_大見出し
        Dim s行高さ As Integer = 50
        Dim s As New c印刷_Cell(pdList, False, i印刷_Left, i印刷_Top, 40, 50, Color.White)
        With s
            .NoFrame = True
            .FontColor = grayColor
            .Text1 = "■"
        End With
        s = s.CellCopy(pdList, en.印刷セル_コピー方向.右)
        With s
            .width = 150
            .FontColor = Color.Black
            .Text1 = "お知らせ"
        End With

        Dim s活動 As c印刷_Cell = s
        s.Create帯Cell(pdList, s.left + s.width, i印刷_Top + CInt(s.height / 2 - 4), i印刷_Width - s.left - s.width - 20, 8, grayColor)

        '-------------------------------------------------------------------------
        ' おたより帳
        Const i全角文字数 As Integer = 30
        Dim s文字数 As Integer = 8
        Dim wk文字列() As String
        Dim sw As cデータ_おたより帳

        sw = c通所系日付別設定DataSet.f_Findおたより帳データ(i利用者データ.利用者キャッシュ.PK_Key)
        ' A missing entry is replaced by a new empty object, so the four lines are still laid out.
        If sw Is Nothing Then sw = New cデータ_おたより帳
        wk文字列 = fc.s文字関係.MakeSentence(DecodeChar(sw.内容, True), i全角文字数, vbCrLf, False, False)
        Dim i As Integer

        ' The array is forced to five elements and printing starts at index 1, so exactly four
        ' lines are emitted. Element 0 and anything past index 4 are not printed, and missing
        ' lines keep empty slots.
        ReDim Preserve wk文字列(4)
        For i = 1 To wk文字列.Length - 1
            s = s.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With s
                .FontSet(s全行数, "ＭＳ ゴシック", False, False)
                .height = s行高さ
                .Text1 = wk文字列(i)
            End With
        Next

        ' The second group fetches the note for the service type returned by f_Get記録用_サービス種類,
        ' passing Date.MinValue as the date.
        sw = c通所系日付別設定DataSet.find対象サービスの本日のおたよりデータ(i利用者データ.f_Get記録用_サービス種類(), Date.MinValue)
        If sw Is Nothing Then sw = New cデータ_おたより帳
        wk文字列 = fc.s文字関係.MakeSentence(DecodeChar(sw.内容, True), i全角文字数, vbCrLf, False, False)
        ReDim Preserve wk文字列(4)
        For i = 1 To wk文字列.Length - 1
            s = s.CellCopy(pdList, en.印刷セル_コピー方向.下)
            With s
                .FontSet(s全行数, "ＭＳ ゴシック", False, False)
                .height = s行高さ
                .Text1 = wk文字列(i)
            End With
        Next
        i印刷_Y = s.top + s.height
        Return i印刷_Y

    End Function


    ''' <summary>
    ''' Lays out the next-visit header: an invisible 40-high cell at top 30, then the "(お客様→事業所)"
    ''' label at the given header position. The next-appointment text is added when a start date
    ''' exists. Then comes a band, the notices block with a second band when training display is on,
    ''' and finally the prompt text.
    ''' </summary>
    Private Sub s_print次回の予定_Part(pdList As List(Of c印刷_Cell), i印刷開始_Left As Integer, i印刷_Width As Integer,
                                        i利用者データ As c通所系日付別設定DataSet,
                                        iヘッダTop As Integer, iヘッダHeight As Integer, iヘッダ帯Top As Integer, iヘッダ帯Height As Integer)

        Dim i全行数 As Integer = 13
        Dim i機能訓練_見出し文字数 As Integer = 12
        Dim i機能訓練_項目見出し文字数 As Integer = 9
        Dim i次回予定_文字数 As Integer = 7
        Dim c37度One As Color = Color.FromArgb(215, 215, 215)
        Dim i出力Top As Integer = 30

        Dim s As New c印刷_Cell(pdList, False, i印刷開始_Left, i出力Top, i印刷_Width, 40, Color.White)
        s.NoFrame = True
        s = s.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With s
            .left = i印刷開始_Left
            .top = iヘッダTop
            .height = iヘッダHeight
            .width = 0
            .NoFrame = True
            .TextAlignV = en.印刷セル_テキスト印刷位置.Center
            .TextAlignH = en.印刷セル_テキスト印刷位置.Left
            .FontSet(i次回予定_文字数, "ＭＳ ゴシック", False, False)
            .Text1 = "(お客様→事業所) "
        End With
        Dim sヘッダ As c印刷_Cell = s
        Dim 次回の予定_開始日時 As Date = i利用者データ.次回の予定_開始日時, 次回の予定_終了日時 As Date = i利用者データ.次回の予定_終了日時
        If Not mAdo.isNullDate(次回の予定_開始日時) Then
            s = s.CellCopy(pdList, en.印刷セル_コピー方向.右)
            With s
                .left = i印刷開始_Left + 200
                .FontSet(i機能訓練_項目見出し文字数, "ＭＳ Ｐゴシック", True, False)
                .TextAlignH = en.印刷セル_テキスト印刷位置.Left
                .Text1 = "　【次回の予定：" & __和暦YMD_MyDate内部用(次回の予定_開始日時, "") & 曜日_カッコつき1文字(次回の予定_開始日時) & " " & 時間HM(次回の予定_開始日時, False) & "～" & 時間HM(次回の予定_終了日時, False) & "】"
                ' Replacing "年0" and "月0" with a space blanks leading zeros in the month and day.
                ' The whole string is then widened to full-width characters.
                .Text1 = StrConv(Replace(Replace(.Text1, "年0", "年 "), "月0", "月 "), vbWide)
            End With
        End If

        Dim s次回ご利用までの様子 As c印刷_Cell = s.Create帯Cell(pdList, i印刷開始_Left, iヘッダ帯Top, i印刷_Width - i印刷開始_Left - 20, iヘッダ帯Height, c37度One)

        Dim i範囲開始Left As Integer = i印刷開始_Left
        Dim i範囲開始Top As Integer = iヘッダ帯Top + iヘッダHeight

        ' The notices block is printed only when the training-record flag is on. Its start is
        ' pulled up 40, followed by a 10 gap, a 10-high band, and the band height plus 10 again
        ' before the prompt.
        If mCashManager.m初期値情報.通所日付別設定_表示有無_機能訓練記録 Then
            i範囲開始Top = i範囲開始Top - 40
            i範囲開始Top = f_printブロック_お知らせ(pdList, i利用者データ, i範囲開始Left, i範囲開始Top, i印刷_Width, c37度One)
            i範囲開始Top = i範囲開始Top + 10
            s次回ご利用までの様子 = s.Create帯Cell(pdList, i印刷開始_Left, i範囲開始Top, i印刷_Width - i印刷開始_Left - 20, 10, c37度One)
            i範囲開始Top = i範囲開始Top + (s次回ご利用までの様子.height + 10)
        End If

        ' The prompt is copied from the header label, shifted 50 right, and placed at the computed
        ' range start.
        s = sヘッダ.CellCopy(pdList, en.印刷セル_コピー方向.下)
        With s
            .left += 50
            .top = i範囲開始Top
            .FontSet(i機能訓練_項目見出し文字数, "ＭＳ ゴシック", False, False)
            .TextAlignV = en.印刷セル_テキスト印刷位置.Top
            .Text1 = "次回ご利用までの様子をお知らせください。"
        End With
    End Sub

    ''' <summary>
    ''' Splits a display number into a group digit and a three-digit item number. Group 1 becomes
    ''' "Ⅰ", group 2 becomes "Ⅱ", and other digits are kept, so 2010 gives "Ⅱ10". The number needs
    ''' at least four digits for Substring(1, 3), and digits after the fourth are ignored.
    ''' </summary>
    Private Function setFormatDispNumber(p表示番号 As Integer) As String

        Dim s As String = p表示番号.ToString("d")
        Dim WK表示グループ名 As String = s.Substring(0, 1)
        Dim 表示項目番号 As Integer = Integer.Parse(s.Substring(1, 3))
        Select Case WK表示グループ名
            Case "1"
                WK表示グループ名 = "Ⅰ"
            Case "2"
                WK表示グループ名 = "Ⅱ"
        End Select
        s = WK表示グループ名 & 表示項目番号.ToString("d")
        Return s
    End Function

    ''' <summary>
    ''' Selects the day's service start/end records last updated by a user other than the current
    ''' one, newest first, with single quotes in the user info doubled. It returns True after
    ''' showing a message when the newest update is later than the stored timestamp.
    ''' </summary>
    Public Shared Function NeedToReload(i対象年月日 As Date) As Boolean
        Dim m As FCLib.cAdo = fc.AdoObj_Seq
        Dim t As String = m.Get更新ユーザー情報()
        m.GetRs_SelectAll(cデータ_サービス開始終了記録._TBL名, _
                            mV4_Ado.SQL_検索_日時を年月日で絞込み("", i対象年月日) & " AND 更新ユーザー情報 <> '" & Replace(t, "'", "''") & "'", "[レコード更新情報] DESC")

        ' No rows from other users means there is no conflicting change.
        If m Is Nothing OrElse m.EOF = True Then Return False

        Dim d As Date = m.GetDate("レコード更新情報")
        If d > _p出欠席記録_最終更新日時 Then
            MsgBox("出欠席記録が変更されているため、登録できません。一覧を最新の状態に更新します。")
            Return True
        End If

        Return False

    End Function

    Public Shared Function デイ日別設定_画面設定ID() As String
        Return "7"
    End Function

    Private Property _p対象年月日 As Date
        Get
            ' With no form attached, the getter yields the default Date, which is MinValue.
            If クライアントForm Is Nothing Then Return Nothing
            Return クライアントForm.date対象年月日._My日付
        End Get
        Set(ByVal value As Date)
            クライアントForm.date対象年月日._My日付 = value
        End Set
    End Property

    ''' <summary>
    ''' Moves the target date back one day. The three navigation handlers only write the form's date
    ''' control.
    ''' </summary>
    Private Sub evBtn前日へClick(sender As Object, e As EventArgs)
        クライアントForm.date対象年月日._My日付 = fc.d日付関係.翌日または前日(クライアントForm.date対象年月日._My日付, -1)
    End Sub
    Private Sub evBtn今日へClick(sender As Object, e As EventArgs)
        クライアントForm.date対象年月日._My日付 = fc.d日付関係.当日(False)
    End Sub
    Private Sub evBtn翌日へClick(sender As Object, e As EventArgs)
        クライアントForm.date対象年月日._My日付 = fc.d日付関係.翌日または前日(クライアントForm.date対象年月日._My日付, 1)
    End Sub
    ''' <summary>
    ''' When the month changes, the service-type list and view are rebuilt first. Day data is always
    ''' rebuilt, and the chosen date is stored as the shared base date for attached services.
    ''' </summary>
    Private Sub クライアントForm_cmb対象年月日Click(sender As Object, e As EventArgs)
        Dim b As Boolean = 年月変更検出()
        If b Then
            s_initCmbサービス種類選択()
            s_initView()
        End If
        s_create対象年月日_データ()

        mFirstCare_共通情報.Selected付帯サービス_基準年月日 = CType(sender, MyDate)._My日付

        ' view再描画のため、スクロールバーを左に一旦スクロールしてから戻します
        If b AndAlso クライアントForm.view日付別利用者一覧.HorizontalScrollingOffset > 0 Then
            クライアントForm.view日付別利用者一覧.HorizontalScrollingOffset -= 1
            クライアントForm.view日付別利用者一覧.HorizontalScrollingOffset += 1
        End If
    End Sub

    ''' <summary>
    ''' The Static variable keeps the previous date between calls, so the first call always returns
    ''' False. Later calls compare month starts: moving from the last day of one month to the first
    ''' of the next returns True, while two days in the same month return False.
    ''' </summary>
    Private Function 年月変更検出() As Boolean
        Static s前回対象年月日 As Date
        Dim b As Boolean = False
        If s前回対象年月日 <> System.DateTime.MinValue Then
            Dim wk対象年月 As Date = fc.d日付関係.月初(_p対象年月日)
            Dim wk保存年月 As Date = fc.d日付関係.月初(s前回対象年月日)
            b = wk対象年月 <> wk保存年月
        End If
        s前回対象年月日 = _p対象年月日
        Return b
    End Function

End Class
