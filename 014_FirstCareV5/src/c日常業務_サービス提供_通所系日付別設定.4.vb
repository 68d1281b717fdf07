' Lays out one day-service user's note as print cells appended to pdList, for a single date. It
' prints an office-name line, then a header row of title, era year, date, service hours and a
' direction label over a shaded band. Below that come the user's name, birth date and address, a
' fixed message line, and body blocks chosen by display flags. Most cells are made with CellCopy
' in a given direction from an earlier cell, and only some of their properties are then set. Each
' body-block helper returns the next top, which is passed into the following block, while the
' closing contact line uses a fixed top instead.
Option Strict On
Option Explicit On
Imports FcLibView
Imports FCLib
Imports System.Data.SqlClient
Imports FCCommon
Imports FCCommon.ExtensionMethod
'Imports fc.cReportSectionが先頭にあると呼び出し先でうまく動かないため

Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス

    '**************************************
    '*
    '*   お便りノート部分の印刷
    '*
    '***************************************
    Private Sub s_printお便りノート_Part(ByVal pdList As List(Of c印刷_Cell), _
                                         ByVal i印刷開始_Left As Integer, i印刷_Width As Integer, _
                                         ByVal i対象年月日 As Date, _
                                         ByVal i利用者データ As c通所系日付別設定DataSet, _
                                         ByVal i自社_事業所情報 As cCashJigyosyo, _
                                         ByVal iサービス種類 As String, _
                                         ByVal iヘッダTop As Integer, ByVal iヘッダHeight As Integer, _
                                         ByVal iヘッダ帯Top As Integer, ByVal iヘッダ帯Height As Integer)
        ' Only read as the title cell's NoFrame value.
        Dim b塗りつぶし有無 As Boolean = True
        Dim sTmp As String
        Dim c As c印刷_Cell
        Dim y As Integer
        Dim cお名前 As c印刷_Cell
        Dim c名 As c印刷_Cell
        Dim sJusyo() As String
        Dim iタイトルフォントサイズ As Integer = 12
        Dim i署名フォントサイズ As Integer = 13
        Dim i日付のフォントサイズ As Integer = iタイトルフォントサイズ - 3
        Dim i事業所のフォントサイズ As Integer = iタイトルフォントサイズ - 4
        Dim i住所1行目フォントサイズ As Integer = iタイトルフォントサイズ - 5
        Dim i塗りの色 As System.Drawing.Color
        Dim s生年月日 As String
        Const iセルの高さ As Integer = 50
        ' Light grey fill shared by the header band and the contact band.
        i塗りの色 = Color.FromArgb(215, 215, 215)

        y = 50

        ' Office-name line at y = 50, widened to the printable width and right-aligned, with the
        ' name cut by Mid_半角文字数指定 at 70.
        c = New c印刷_Cell(pdList, False, i印刷開始_Left, y, i印刷_Width, 40, Color.White)
        With c
            .NoFrame = True
            .width = i印刷_Width - i印刷開始_Left
            .FontSet(i事業所のフォントサイズ, "ＭＳ ゴシック", False, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .Text1 = "事業所名：" & FCLib.fc.s文字関係.Mid_半角文字数指定(i自社_事業所情報.GetKobetuMeisyo(iサービス種類), 70, True) & " "
        End With
        ' The title cell is copied downward but then given explicit header top, left and size, so
        ' the offset from the office line does not matter.
        c = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.直下コピー)

        With c
            .left = i印刷開始_Left
            .top = iヘッダTop
            .height = iヘッダHeight
            .width = 370
            .NoFrame = b塗りつぶし有無
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .FontSet(iタイトルフォントサイズ, "ＭＳ ゴシック", True, False)
            .Text1 = FCLib.PropIni.PrintOption通所日付別_お便りノート_タイトル
            ' A title of 7 or more characters drops one point to 11 and gets a half-width leading
            ' space instead of a full-width one.
            If Len(FCLib.PropIni.PrintOption通所日付別_お便りノート_タイトル) >= 7 Then
                .FontSet(iタイトルフォントサイズ - 1, "ＭＳ ゴシック", True, False)
                .Text1 = " " & .Text1
            Else
                .Text1 = "　" & .Text1
            End If
        End With

        ' cTemp keeps the title cell as the anchor for the name row and the message line.
        Dim cTemp As c印刷_Cell = c
        sTmp = FCLib.fc.d日付関係.和暦Y(i対象年月日, False)
        Dim sDate As String = StrConv(FCLib.fc.d日付関係.和暦MD(i対象年月日, False), VbStrConv.Wide)
        sDate = Replace(sDate, "月０", "月　")
        If Mid(sDate, 1, 1) = "０" Then
            sDate = "　" & Mid(sDate, 2)
        End If

        c = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へコピー)
        With c
            .NoFrame = True
            .width = 110
            .FontSet(i住所1行目フォントサイズ, "ＭＳ ゴシック", False, False)
            .Text1 = sTmp
        End With
        c = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へコピー)
        With c
            .NoFrame = True
            .width = 210
            .FontSet(i日付のフォントサイズ, "ＭＳ ゴシック", False, False)
            .Text1 = sDate
        End With
        ' Hours text: carriage returns are removed and zeros after "-" and at the start become
        ' spaces. "08:30-09:45" becomes " 8:30- 9:45", and after the "～" swap and widening it is
        ' full-width.
        Dim s開始終了時間 As String = Replace(i利用者データ.開始終了時間, vbCr, "")
        s開始終了時間 = Replace(s開始終了時間, "-0", "- ")

        If Mid(s開始終了時間, 1, 1) = "0" Then
            s開始終了時間 = " " & Mid(s開始終了時間, 2)
        End If
        s開始終了時間 = StrConv(Replace(s開始終了時間, "-", "～"), VbStrConv.Wide)
        c = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へコピー)
        With c
            .width = 370
            .Text1 = s開始終了時間
        End With

        c = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へコピー)

        With c
            ' Zero width at the right edge with right alignment puts the label's end at i印刷_Width.
            .left = i印刷_Width
            .width = 0
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.右
            .FontSet(i住所1行目フォントサイズ, "ＭＳ ゴシック", False, False)
            .Text1 = "(事業所→お客様) "
        End With
        ' Shaded band 20 short of the printable width, drawn at the header band position passed in
        ' by the caller.
        c = c.Create帯Cell(pdList, i印刷開始_Left, iヘッダ帯Top, i印刷_Width - i印刷開始_Left - 20, iヘッダ帯Height, i塗りの色)

        ' Name cell: 60 below the title anchor, 230 right of the left margin, with the name cut at
        ' 13.
        c = cTemp.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.直下コピー)
        With c
            .top += 60
            .left = i印刷開始_Left + 230
            .height = iセルの高さ
            .FontSet(i署名フォントサイズ, "ＭＳ ゴシック", False, False)
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(i利用者データ.利用者キャッシュ.simei, 13, False)
        End With

        ' cお名前 anchors the label, underline, suffix, birth date, address and message.
        cお名前 = c
        '利用者名
        c = cお名前.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左へコピー)
        With c
            .left -= 150
            .width = 150
            .FontSet(i日付のフォントサイズ, "ＭＳ ゴシック", False, False)
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .Text1 = "お名前　"
        End With

        c名 = c
        ' Underline 4 units below the name cell and as wide as it.
        c = cお名前.CellCreate直線(pdList, cお名前.left, cお名前.top + cお名前.height + 4, cお名前.width, 4, FCLib.en.印刷セル_線色.黒)

        c = cお名前.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へコピー)
        With c
            .width = 50
            .FontSet(i日付のフォントサイズ, "ＭＳ ゴシック", False, False)
            .Text1 = " 様"
        End With


        s生年月日 = FCLib.fc.d日付関係.和暦YMD(i利用者データ.利用者キャッシュ.birth, False)
        ' A zero in the third character becomes a space, as does a zero after "年" or "月", before
        ' widening.
        If Mid(s生年月日, 3, 1) = "0" Then
            s生年月日 = Mid(s生年月日, 1, 2) & " " & Mid(s生年月日, 4)
        End If
        s生年月日 = Replace(Replace(s生年月日, "年0", "年 "), "月0", "月 ")
        s生年月日 = StrConv(s生年月日, VbStrConv.Wide)
        c = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.右へコピー)
        With c
            .FontSet(i日付のフォントサイズ, "ＭＳ ゴシック", False, False)
            .Text1 = "　　生年月日　" & s生年月日
        End With
        ' The address parts are joined and split at 28 by MakeSentence. ReDim Preserve forces
        ' indices 0 to 2, dropping extras, and only 1 and 2 are read. A new slot is Nothing, which
        ' equals "" in the test below.
        sJusyo = FCLib.fc.s文字関係.MakeSentence(i利用者データ.利用者キャッシュ.JusyoSiku & i利用者データ.利用者キャッシュ.JusyoSonota1 & i利用者データ.利用者キャッシュ.JusyoSonota2, 28, vbCrLf, False, False)
        ReDim Preserve sJusyo(2) '2行に固定する
        c = cお名前.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.直下コピー)
        With c
            .top += 10
            .FontSet(i事業所のフォントサイズ, "ＭＳ ゴシック", False, False)
            If i利用者データ.利用者キャッシュ.yubinNo <> "" Then
                .Text1 = "〒" & i利用者データ.利用者キャッシュ.yubinNo
            End If
            ' A one-line address follows the postcode in this cell. For two lines, two cells
            ' shifted 180 right are stacked, one above the other.
            If sJusyo(2) = "" Then
                .Text1 &= " " & sJusyo(1)
                .height = 50
            Else
                Dim c住所１行目 As c印刷_Cell
                c住所１行目 = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左へコピー)
                With c住所１行目
                    .left += 180
                    .height = 50
                    .Text1 = sJusyo(1)
                End With
                c住所１行目 = c住所１行目.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.直下コピー)
                c住所１行目.Text1 = sJusyo(2)
            End If
        End With

        ' The "ご住所" label takes the left and font size of the "お名前" label so both line up.
        c = c.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左へコピー)
        With c
            .left = c名.left
            .FontSet(c名.Fontsize, "ＭＳ ゴシック", False, False)
            .Text1 = "ご住所"
        End With

        c = cお名前.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.直下コピー)
        With c
            .top += 120
            .left = cTemp.left + 50
            .height = 60
            .FontSet(i日付のフォントサイズ, "ＭＳ ゴシック", False, False)
            .Text1 = "ご利用者様の様子をお知らせします。"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
        End With

        'ここから本文記載ブロック

        Dim irはじめ1行目_Left As Integer
        irはじめ1行目_Left = c名.left
        ' Body blocks start 20 below the message line.
        Dim irブロック上端 As Integer = c.top + c.height + 20

        'バイタル記録タイトル
        If mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_体温 OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_血圧 OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_脈拍 OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_バイタル記録_SpO2 Then
            ' Only printed if at least one vital flag is set; the helper returns the top for the
            ' next block.
            irブロック上端 = f_printブロック_バイタル(pdList, i利用者データ, irはじめ1行目_Left, irブロック上端, i印刷_Width, i塗りの色)
        End If

        '食事摂取量記録タイトル
        If mCashManager.m初期値情報.通所日付別設定_表示有無_入浴記録 OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_朝食 OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_amおやつ OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_昼食 OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_pmおやつ OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_食事摂取記録_夕食 OrElse _
                    mCashManager.m初期値情報.通所日付別設定_表示有無_機能訓練記録 Then
            ' 10-unit gap before the activity block.
            irブロック上端 += 10
            irブロック上端 = f_printブロック_活動記録(pdList, i利用者データ, irはじめ1行目_Left, irブロック上端, i印刷_Width, i塗りの色)
        End If

        ' This check ignores the activity flags, so the notice block can appear even when no
        ' activity block was printed.
        If Not (mCashManager.m初期値情報.通所日付別設定_表示有無_機能訓練記録) Then
            '活動記録、お知らせ両方を選んでいる場合には機能訓練記録を優先する
            '片方のみ設定している場合には表示を行う。
            irブロック上端 += 10
            irブロック上端 = f_printブロック_お知らせ(pdList, i利用者データ, irはじめ1行目_Left, irブロック上端, i印刷_Width, i塗りの色)
        End If

        'お問い合せ
        '列数の指定にEndcellの指定を行っているので、左端と縦位置の設定を強制的に行った。
        irブロック上端 = 1670
        Dim c中見出し As c印刷_Cell
        c中見出し = c.Create帯Cell(pdList, i印刷開始_Left, irブロック上端 + 10, i印刷_Width - i印刷開始_Left - 20, 15, i塗りの色)


        ' The contact line sits 4 below the band. TEL and FAX are each added only when non-empty.
        c = c名.CellCopy(pdList, FCLib.en.印刷セル_コピー方向.左へコピー)
        With c
            .FontSet(i事業所のフォントサイズ, "ＭＳ ゴシック", False, False)
            .top = c中見出し.top + c中見出し.height + 4
            .height = 40
            .Text1 = "お問い合せ：　" & CStr(IIf(i自社_事業所情報.TEL <> "", "Tel:" & i自社_事業所情報.TEL & "     ", "")) & CStr(IIf(i自社_事業所情報.FAX <> "", "Fax:" & i自社_事業所情報.FAX & "     ", ""))

        End With
    End Sub

End Class
