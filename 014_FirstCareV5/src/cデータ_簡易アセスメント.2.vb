' Builds the face-sheet page of the simple assessment printout by appending positioned c印刷_Cell
' objects to the caller's pdList, filling them with this object's own fields and with the user,
' office and regional-centre records fetched from mCashManager. A few cells are placed at absolute
' coordinates: the title, the creation date, the two grey section bars and the first text row of
' each section. Nearly every other cell is made with CellCopy from an anchor cell (pd, pdLeft,
' pdLeftSama, pdSiteni, pdKeyaku) in a direction, then has its left, top and text overridden. Each
' row is therefore positioned relative to the one before it, and moving or removing a block shifts
' everything drawn after it. Rows are separated by zero-height rule cells that always end at
' printWidth.
Partial Public Class cデータ_簡易アセスメント
    Inherits cデータ_基本

    ''' <summary>
    ''' Fills pdList with the face-sheet cells in drawing order; printWidth is the right edge that
    ''' every separator rule and title bar is stretched to.
    ''' </summary>
    Private Sub print簡易アセスメント_フェースシート1(ByRef pdList As List(Of c印刷_Cell), ByVal printWidth As Integer)

        ' 1-1 Title
        Dim titleBackColor As Color = Color.FromArgb(212, 212, 212)

        '文字列のコピー用領域
        Dim cpStr(0) As String
        Dim cpStrDr() As String
        Dim cpStrJigyosyo() As String
        Dim cpStrCm() As String
        Dim cpStrAddr() As String
        Dim cpStrChiiki() As String

        '見出し
        Dim pd As c印刷_Cell
        ' Title cell, placed at absolute coordinates rather than copied, so it does not depend on
        ' any earlier cell.
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = True
            .WithUnderLine = 4
            .Text1 = "   フェースシート   "
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.中央
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True

            .left = 0 'タイトルに異様な箇所に罫線がつくため
            .top = 170 'タイトル位置
            .height = 0
            .width = printWidth
        End With

        'タイトル右側に日付
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "作成日：" & FCLib.fc.d日付関係.和暦YMD(作成年月日, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.上下中央
            .NoFrame = True
            .left = printWidth - 450
            .top = 70
            .height = 50
            .width = 0
        End With
        ' Records the date cell; pdLeft is reassigned many times below, and each time it is the
        ' anchor for the next row or rule.
        Dim pdLeft As c印刷_Cell = pd

        'タイトル右側下に作成者を表示
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "作成者：" & 作成者
            .NoFrame = True
        End With

        ' 1-2 Contents
        'Top位置
        Dim leftTop As Integer = 50
        Dim leftHead As Integer = 30
        Dim leftContents As Integer = 90
        Dim col2 As Integer = 400
        Dim col3 As Integer = 900
        Dim col4 As Integer = 1400
        Dim top2 As Integer = 200

        '線表示位置
        Dim col1Head As Integer = printWidth - leftHead

        ''////////////////////////////////////////////////////////////////////
        '利用者基本情報表示（タイトルバー）
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .NoFrame = True
            .BackColor = titleBackColor
            .left = leftHead
            .top = top2
            .height = 30
            .width = col1Head
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            ' A near-white fill lets the label appear as a light box over the grey bar instead of
            ' taking the bar's colour.
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【基本情報】"
            .left = 90
            .top = top2
            .height = 30
            .width = 200
        End With

        ''////////////////////////////////////////////////////////////////////
        '基本情報
        Dim ri As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            ' Furigana line in 7-point type, set 35 units below the bar and just above the larger
            ' name line at top2 + 50.
            .Text1 = " （フリガナ）          " & ri.KanaSei & "　　" & ri.KanaMei
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = leftContents
            .top = top2 + 35
            .height = 15
            .width = 0
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' The size is chosen from this object's 氏名 field, while the printed name comes from
            ' ri.simei; a value longer than eight characters drops the name line to 8 points.
            If Len(氏名) > 8 Then
                .Fontsize = 8
            End If
            .Text1 = "利用者氏名：　　" & ri.simei
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = leftContents
            .top = top2 + 50
            .height = 50
            .width = 0
        End With

        ' Honorific cell right-aligned to end at col3: with width 75 its left edge is 900 - 75 =
        ' 825, so it always sits just before the birth-date column.
        Dim pdSama As c印刷_Cell = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        pdList.Add(pdSama)
        With pdSama
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "様"

            .width = 75
            .left = col3 - .width
        End With

        ' This copy is not passed to pdList.Add here; it is held as pdLeftSama, the anchor that
        ' the address row is later copied below.
        pdLeft = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pdLeft
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
        End With
        Dim pdLeftSama As c印刷_Cell = pdLeft

        ' Birth date goes in col3. A null date prints only the label, so a missing birth date
        ' leaves the value blank.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .left = col3
            If FCLib.mAdo.isNullDate(ri.birth) = True Then
                .Text1 = "生年月日："
            Else
                .Text1 = "生年月日：" & FCLib.fc.d日付関係.和暦YMD(ri.birth, False)
            End If
        End With

        ' The age is worked out as of the creation date 作成年月日, not today, so a reprint shows the
        ' same age the sheet was made with.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col4
            .Text1 = "年齢：" & FCLib.fc.d日付関係.年齢(ri.birth, 作成年月日) & "歳"
        End With
        ''////////////////////////////////////////////
        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        ''////////////////////////////////////////////

        Dim phoneNumber() As String = New String() {"TEL", "携帯", "FAX"}
        Dim telLine As String = String.Empty
        Dim telCount As Integer = 0
        For Each telName As String In phoneNumber
            Dim tel As String = String.Empty
            Select Case telName
                Case "TEL"
                    tel = ri.TEL
                Case "携帯"
                    tel = ri.TEL_keitai
                Case "FAX"
                    tel = ri.FAX
            End Select
            If Not String.IsNullOrEmpty(tel) Then
                If Not String.IsNullOrEmpty(telLine) Then
                    telLine += "　　"
                End If
                telLine += String.Format("{0}：{1}", telName, tel)
                telCount += 1
            End If
        Next

        ' Address row, placed under the name row's honorific anchor; from here on pdLeft and
        ' pdLeftSama both point at it.
        pd = pd.CellCopy(pdLeftSama, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .Text1 = "住所：　　　　　〒" & ri.yubinNo
        End With

        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col3
            ' When all three numbers are empty, a bare "TEL：" label is still printed so the column
            ' is never blank.
            If String.IsNullOrEmpty(telLine) Then
                telLine = "TEL："
            End If
            .Text1 = telLine

            ' With all three numbers present the line is too long for col3. It drops to 9 points,
            ' every double full-width separator is cut to one, and it starts 100 units earlier
            ' (800 instead of 900).
            If telCount > 2 Then
                .Fontsize = 9
                .Text1 = Replace(.Text1, "　　", "　")
                .left = col3 - 100
            End If
        End With

        pd = pd.CellCopy(pdLeftSama, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            ' Continuation lines are pulled up 10 units so a multi-line entry reads as one block
            ' instead of separate rows.
            .top = .top - 10
            .width = 0

            .Text1 = "　　　　　　　　　" & ri.jusyo
        End With
        pdLeft = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            ' A null first-contact date prints only the label and padding.
            If FCLib.mAdo.isNullDate(初回受付日) Then
                .Text1 = "初回受付：　　　"
            Else
                .Text1 = "初回受付：　　　" & FCLib.fc.d日付関係.和暦YMD(初回受付日, False)
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col3
            .Text1 = "受付対応者：" & 受付対応者
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With
        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)

        ' The consultant's name is passed through append敬称_様など; a result longer than 15 characters
        ' gets one fewer full-width space after the label to save room.
        Dim s2 As String = m印刷処理.append敬称_様など(相談者_氏名, "", True)
        With pd
            If s2.Length > 15 Then
                .Text1 = "相談者氏名：　" & s2
            Else
                .Text1 = "相談者氏名：　　" & s2
            End If
        End With
        ' The font is set after the With block so the consultant row is 10 points whatever the
        ' copied anchor carried.
        pd.Fontsize = 10
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col3
            .Text1 = "続柄：" & 相談者_続柄
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col4
            .Text1 = "受付方法：" & 受付方法
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        ' The emergency family contact spans several lines: the postal code in col3, the
        ' relationship under the label, then two address lines in col3, then the name.
        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .Text1 = "緊急連絡先：　　家族等："
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col3
            .Text1 = "〒" & 緊急_住所_郵便
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　続柄：" & 緊急_続柄
        End With

        ' Copied below pdLeft (the 緊急連絡先 label row), not below the postal-code cell, and then
        ' moved to col3; the -10 keeps it close to the postal code.
        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = col3
            .Text1 = "　" & 緊急_住所_都道府県 & 緊急_住所_市区町村
        End With

        pdLeft = pd
        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = col3
            .Text1 = "　" & 緊急_住所
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　氏名：" & m印刷処理.append敬称_様など(緊急_氏名, "", True)
        End With

        ' Only the non-empty emergency numbers are printed. A single number starts at col3 + 300
        ' (1200); both numbers are longer and start at col3 + 100 (1000). If both are empty, the
        ' first branch prints "TEL:" with nothing after it.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            If String.IsNullOrEmpty(緊急_携帯TEL) Then
                .left = col3 + 300
                .Text1 = "TEL:" & 緊急_TEL
            Else
                If String.IsNullOrEmpty(緊急_TEL) Then
                    .left = col3 + 300
                    .Text1 = "携帯:" & 緊急_携帯TEL
                Else
                    .left = col3 + 100
                    .Text1 = "TEL:" & 緊急_TEL & "　　携帯:" & 緊急_携帯TEL
                End If
            End If
        End With
        pdLeft = pd

        ' This rule is anchored on the phone cell, which is the lowest cell of the emergency
        ' block, and its left edge is reset to leftContents so it spans the full row.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        ' The doctor's postal code, prefecture, city and street are joined into one string and
        ' then wrapped at 35 characters.
        Dim sStr() As String = New String() {"〒", 緊急_主治医住所_郵便, " ", 緊急_主治医住所_都道府県, 緊急_主治医住所_市区町村, 主治医住所}

        cpStrDr = m印刷処理.MakeSentence(String.Concat(sStr), 35, vbCrLf, False)

        ' ReDim Preserve forces indices 0 to 2. A missing index 2 becomes Nothing, which VB string
        ' comparison treats as "", so the check below skips it; any third or later wrapped line is
        ' discarded.
        ReDim Preserve cpStrDr(2)

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "緊急連絡先：　　主治医：" & cpStrDr(1)
        End With
        pdLeft = pd
        pdLeftSama = pd

        ' A right-hand copy whose left edge is reset to leftContents; it becomes the anchor that
        ' the second address line and the institution, name, TEL and FAX rows are stacked under.
        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
        End With
        pdLeft = pd

        ' The second address line is printed only when the wrapped address actually needed a
        ' second line; otherwise the institution row moves up by one row.
        If cpStrDr(2) <> "" Then
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pdList.Add(pd)
            pd.Text1 = "　　　　　　　　　　　　" & cpStrDr(2)
        End If

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　医療機関名：" & 主治医施設
        End With

        Dim 主治医s As String = m印刷処理.append敬称_様など(主治医師名, "", True)

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　医師名："
        End With

        ' The doctor's name is a separate cell at leftContents + 465 (555), so it sits after the
        ' padded label instead of being joined to it.
        Dim pdDoctor As c印刷_Cell = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        pdList.Add(pdDoctor)
        With pdDoctor
            .left = leftContents + 465
            .Text1 = 主治医s
            ' The name's byte length is measured rather than its character count; at 36 bytes or
            ' more it is set one point smaller and 2 units lower so it stays inside the row.
            If FCLib.fc.s文字関係.ByteLengthFromString(主治医s) >= 36 Then
                '36バイト以上は右はみ出し解消
                .Fontsize = .Fontsize - 1
                .top = .top + 2
            End If
        End With

        ' Doctor TEL sits at col3 + 300 (1200), and FAX is copied directly below it with the same
        ' left edge.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col3 + 300
            .Text1 = "TEL:" & 主治医TEL
        End With
        pdLeft = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = col3 + 300
            .Text1 = "FAX:" & 主治医FAX
        End With
        pdLeft = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        ' Top of the rule under the doctor block. It is used later, together with topKazokuzu, to
        ' size the family-diagram area.
        Dim topDoriokeikato As Integer = pd.top
        Dim JigyosyoNo As String = ""
        Dim jigyosyoInfo As String = ""

        ' Goes through the support-service types and stops at the first one after which JigyosyoNo
        ' is non-empty. If none yields a number, JigyosyoNo keeps whatever the last call left in
        ' it.
        For Each サービス種類 As String In mCashManager.支援事業サービス種類群
            Call mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, 支援事業所_番号, JigyosyoNo, jigyosyoInfo, False, "", "", True)
            If String.IsNullOrEmpty(JigyosyoNo) = False Then Exit For
        Next

        Dim sj As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(JigyosyoNo)
        Dim shienJigyosyo As String = sj.KobetuMeisyo(43)

        ' In VB, = "" is also true for Nothing, so both an empty and a missing KobetuMeisyo(43)
        ' fall back to the office's 名称. The next line turns a missing 名称 into "" so the Length
        ' checks below work.
        If shienJigyosyo = "" Then shienJigyosyo = sj.名称
        If shienJigyosyo Is Nothing Then shienJigyosyo = ""

        Dim kl As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(地域包括支援センター事業者番号)
        Dim chiikikatsuyou As String = kl.GetKobetuMeisyo(46)   '地域包括
        ' A missing regional-centre text becomes "", which later hides the whole regional-centre
        ' block.
        If chiikikatsuyou Is Nothing Then chiikikatsuyou = ""

        ' Office name at leftContents + 280 (370). A name longer than 23 characters is set at 9
        ' points and wrapped at 25; otherwise it is wrapped at 23 at 10 points, so the smaller
        ' font fits more characters per line.
        Dim pdSiteni As c印刷_Cell = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pdSiteni)
        With pdSiteni
            .left = leftContents + 280
            .Fontsize = 10
            If shienJigyosyo.Length > 23 Then
                .Fontsize = 9
                cpStrJigyosyo = m印刷処理.MakeSentence(shienJigyosyo, 25, vbCrLf, False)
            Else
                cpStrJigyosyo = m印刷処理.MakeSentence(shienJigyosyo, 23, vbCrLf, False)
            End If
            ReDim Preserve cpStrJigyosyo(2)
            .Text1 = cpStrJigyosyo(1)
            ' A second wrapped line goes into Text2 and the cell moves down 10 units, so the two
            ' lines stay centred on the row.
            If cpStrJigyosyo(2) <> "" Then
                .Text2 = cpStrJigyosyo(2)
                .top = .top + 10
            End If
        End With

        pd = pd.CellCopy(pdSiteni, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Fontsize = 10
            .Text1 = "居宅支援事業者："
        End With

        ' Care-manager name at col3 + 420 (1320); the same font and wrap trade-off applies with 12
        ' and 15 characters. The 担当者 label is placed to its left at col3 + 300.
        Dim pdKeyaku As c印刷_Cell = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pdKeyaku)
        With pdKeyaku
            .left = col3 + 420
            .Fontsize = 10
            If 支援事業所_ケアマネ.Length > 12 Then
                cpStrCm = m印刷処理.MakeSentence(支援事業所_ケアマネ, 15, vbCrLf, False)
                .Fontsize = 9
            Else
                cpStrCm = m印刷処理.MakeSentence(支援事業所_ケアマネ, 12, vbCrLf, False)
            End If
            ReDim Preserve cpStrCm(2)
            .Text1 = cpStrCm(1)
            If cpStrCm(2) <> "" Then
                .Text2 = cpStrCm(2)
                .top = .top + 10
            End If
        End With

        pd = pd.CellCopy(pdKeyaku, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        pdList.Add(pd)
        With pd
            .left = col3 + 300
            .Fontsize = 10
            .Text1 = "担当者:"
        End With

        Dim pd2 As c印刷_Cell = New c印刷_Cell
        ' The address row goes under whichever of the office-name and care-manager cells sits
        ' lower; when both have the same top, pdSiteni is used.
        If pdKeyaku.top > pdSiteni.top Then
            pd2 = pd.CellCopy(pdKeyaku, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        Else
            pd2 = pd.CellCopy(pdSiteni, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        End If
        pdList.Add(pd2)
        With pd2
            .left = leftContents + 315
            .Fontsize = 10
            ' A 〒 mark is added only when the street address does not already contain one (InStr
            ' returns 0), so the mark never appears twice.
            sStr = New String() {CStr(IIf(InStr(支援事業所_住所, "〒") > 0, "", "〒")), 支援事業所_郵便番号, " ", 支援事業所_都道府県, 支援事業所_市区町村, 支援事業所_住所}
            Dim s5 As String = String.Concat(sStr)
            ' The address is set at 9 points and wrapped at 45 when longer than 43 characters;
            ' otherwise it is wrapped at 43.
            If s5.Length > 43 Then
                cpStrAddr = m印刷処理.MakeSentence(s5, 45, vbCrLf, False)
                .Fontsize = 9
            Else
                cpStrAddr = m印刷処理.MakeSentence(s5, 43, vbCrLf, False)
            End If
            ReDim Preserve cpStrAddr(2)
            .Text1 = cpStrAddr(1)
            ' The address row moves down another 10 units if either the office name or the
            ' care-manager name wrapped. A second address line adds 10 more, so two wrapped rows
            ' above plus a wrapped address give +20.
            If cpStrJigyosyo(2) <> "" Or cpStrCm(2) <> "" Then .top = .top + 10
            If cpStrAddr(2) <> "" Then
                .Text2 = cpStrAddr(2)
                .top = .top + 10
            End If
        End With

        pd = pd.CellCopy(pd2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = col3 + 100
            .Fontsize = 10
            ' With no TEL, the gap after "TEL:" is filled with spaces so FAX still lands near the
            ' same horizontal position.
            If String.IsNullOrEmpty(支援事業所_TEL) Then
                .Text1 = "TEL:            　　 FAX:" & 支援事業所_FAX
            Else
                .Text1 = "TEL:" & 支援事業所_TEL & "　　 FAX:" & 支援事業所_FAX
            End If
            ' The phone row follows the address down by 10 when the address wrapped, so the two
            ' rows do not overlap.
            If cpStrAddr(2) <> "" Then
                .top = .top + 10
            End If
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents + 315
            .Fontsize = 10
            .Text1 = "事業所番号:" & 支援事業所_番号
        End With
        ' pdLeft now points at the office-number cell; it stays there as the anchor if the
        ' regional-centre block below is skipped.
        pdLeft = pd

        '包括支援センターにデータがある場合には表示する
        If Not String.IsNullOrEmpty(chiikikatsuyou) Then
            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            pdList.Add(pd)
            With pd
                .left = leftContents
                .Text1 = "地域包括情報　："
                .Fontsize = 10
            End With

            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
            pdList.Add(pd)
            With pd
                .left = leftContents + 280
                If chiikikatsuyou.Length > 23 Then
                    .Fontsize = 9
                    cpStrChiiki = m印刷処理.MakeSentence(chiikikatsuyou, 25, vbCrLf, False)
                Else
                    cpStrChiiki = m印刷処理.MakeSentence(chiikikatsuyou, 23, vbCrLf, False)
                End If
                ReDim Preserve cpStrChiiki(2)

                .Text1 = cpStrChiiki(1)
                If cpStrChiiki(2) <> "" Then
                    .Text2 = cpStrChiiki(2)
                    .top = .top + 10
                End If
            End With

            pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
            pdList.Add(pd)
            With pd
                .left = col3 + 300
                .Fontsize = 10
                .Text1 = "事業所番号:" & kl.事業所番号
                If cpStrChiiki(2) <> "" Then .top = .top + 10
            End With

            pdLeft = pd
        End If

        ' This rule closes the support section. Its top is kept as topKazokuzu, the upper edge of
        ' the family-diagram and route-map area.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        '家族構成図描画
        Dim topKazokuzu As Integer = pd.top

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "家族構成図（介護者の状況等）"
        End With

        ' Draws the family diagram into pdList, starting 25 units below and 15 units right of the
        ' heading cell.
        PrintCell家族図(pdList, 家族図, pd.top + 25, pd.left + 15, 8, 36)
        pdLeft = pd
        pdLeftSama = pd

        ' Heading for the route-map column at col3; the area under it is left empty for the map.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        pdList.Add(pd)
        With pd
            .left = col3
            .Text1 = "居宅経路図"
        End With
        pdLeft = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            ' Places the lower rule so the diagram area's bottom does not depend on how tall the
            ' support section was. topKazokuzu - topDoriokeikato is that section's height, so a
            ' section 200 units tall moves the cell 900 - 150 = 750 down, and a taller section
            ' moves it less by the same amount.
            .top = .top + 900 - (topKazokuzu - topDoriokeikato - 50)
            .left = leftContents
            .Text1 = ""
        End With
        pdLeft = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        Dim bottomKazokuzu As Integer = pd.top

        ' Vertical divider at x = 880, just left of col3, running between the rules above and
        ' below the diagram area and splitting the family diagram from the route map.
        Dim pdBorder As c印刷_Cell = pd.CellCopy(pdLeftSama, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pdBorder
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = 880
            .width = 0
            .height = topKazokuzu - bottomKazokuzu
        End With

        ''////////////////////////////////////////////
        ''////////////////////////////////////////////////////////////////////
        '生活の状況に対する見出し
        top2 = pd.top + 70 - 50
        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .NoFrame = True
            .BackColor = titleBackColor
            .left = leftHead
            .top = top2
            .height = 30
            .width = col1Head
        End With

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .NoFrame = True
            .BackColor = Color.FromArgb(254, 254, 254)
            .Text1 = "【生活状況】"
            .left = 90
            .top = top2
            .height = 30
            .width = 200
        End With

        cpStr = m印刷処理.MakeSentence(生活状況_入院, 34, vbCrLf, False)
        ReDim Preserve cpStr(4)

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = "入院・入所歴：　　" & cpStr(1)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左詰め
            .NoFrame = True
            .left = leftContents
            .top = top2 + 50
            .height = 50
            .width = 0
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .Text1 = "　　　　　　　　　" & cpStr(2)
        End With

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .Text1 = "　　　　　　　　　" & cpStr(3)
        End With
        pdLeft = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "住居の状況　　　　"
            ' Radio-style marks: ● for the chosen housing type and ○ for the rest. A value that
            ' matches none of them leaves every mark empty.
            If 生活状況_住居の状況 = "一戸建" Then
                .Text1 = .Text1 & "●一戸建　"
            Else
                .Text1 = .Text1 & "○一戸建　"
            End If
            If 生活状況_住居の状況 = "アパート" Then
                .Text1 = .Text1 & "●アパート"
            Else
                .Text1 = .Text1 & "○アパート"
            End If
            ' Right("   " & x, 3) right-aligns the floor number in three characters: "2" becomes "
            ' 2", and a longer value such as "1234" keeps only "234".
            .Text1 = .Text1 & "(" & Right("   " & 生活状況_アパート, 3) & "階)　"
            If 生活状況_住居の状況 = "マンション" Then
                .Text1 = .Text1 & "●ﾏﾝｼｮﾝ・ﾋﾞﾙ"
            Else
                .Text1 = .Text1 & "○ﾏﾝｼｮﾝ・ﾋﾞﾙ"
            End If
            .Text1 = .Text1 & "(" & Right("   " & 生活状況_マンション, 3) & "階)　"
            ' The elevator uses filled and empty squares. Any value other than True shows "none"
            ' as selected.
            If 生活状況_エレベータ = True Then
                .Text1 = .Text1 & "ｴﾚﾍﾞｰﾀ(■有・□無)"
            Else
                .Text1 = .Text1 & "ｴﾚﾍﾞｰﾀ(□有・■無)"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .Text1 = "　　　　　　　　　"
            If 生活状況_住居の状況 = "間借り" Then
                .Text1 = .Text1 & "●間借り　"
            Else
                .Text1 = .Text1 & "○間借り　"
            End If

            If 生活状況_住居の状況 = "その他" Then
                .Text1 = .Text1 & "●その他"
            Else
                .Text1 = .Text1 & "○その他"
            End If
            ' The "other" text is padded with full-width spaces and cut to exactly 15 characters,
            ' so the closing bracket stays in a fixed position.
            .Text1 = .Text1 & "(" & Mid(生活状況_その他 & "　　　　　　　　　　　　　　　", 1, 15) & ")"
        End With
        pdLeft = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "　居室　　　　　　"
            .Text1 = .Text1 & "専用居室："
            ' The room-size field is printed in the 有 bracket whichever of 有 or 無 is selected; it
            ' is right-aligned to three characters the same way as the floor numbers.
            If 居室_専用居室 = "有" Then
                .Text1 = .Text1 & "●有"
            Else
                .Text1 = .Text1 & "○有"
            End If
            .Text1 = .Text1 & "(" & Right("   " & 居室_専用居_テキスト, 3) & "畳)・"
            If 居室_専用居室 = "無" Then
                .Text1 = .Text1 & "●無　　"
            Else
                .Text1 = .Text1 & "○無　　"
            End If

            ' Each yes/no item has three states: 有, 無, or anything else (including empty), which
            ' prints both options unfilled instead of assuming one.
            If 居室_冷暖房 = "有" Then
                .Text1 = .Text1 & "冷暖房：●有・○無　　"
            ElseIf 居室_冷暖房 = "無" Then
                .Text1 = .Text1 & "冷暖房：○有・●無　　"
            Else
                .Text1 = .Text1 & "冷暖房：○有・○無　　"
            End If

            If 居室_段差 = "有" Then
                .Text1 = .Text1 & "段差：●有・○無　　"
            ElseIf 居室_段差 = "無" Then
                .Text1 = .Text1 & "段差：○有・●無　　"
            Else
                .Text1 = .Text1 & "段差：○有・○無　　"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "　トイレ　　　　　"
            ' The toilet type is tested against each of three values separately, so at most one
            ' mark is filled; the handrail and step items follow the three-state rule.
            If トイレ = "和式" Then
                .Text1 = .Text1 & "●和式・"
            Else
                .Text1 = .Text1 & "○和式・"
            End If

            If トイレ = "洋式" Then
                .Text1 = .Text1 & "●洋式・"
            Else
                .Text1 = .Text1 & "○洋式・"
            End If
            If トイレ = "ウォシュレット" Then
                .Text1 = .Text1 & "●ｳｫｼｭﾚｯﾄ　　"
            Else
                .Text1 = .Text1 & "○ｳｫｼｭﾚｯﾄ　　"
            End If
            .Text1 = .Text1 & "手すり："
            If トイレ_手すり = "有" Then
                .Text1 = .Text1 & "●有・○無　　"
            ElseIf トイレ_手すり = "無" Then
                .Text1 = .Text1 & "○有・●無　　"
            Else
                .Text1 = .Text1 & "○有・○無　　"
            End If

            .Text1 = .Text1 & "段差："
            If トイレ_段差 = "有" Then
                .Text1 = .Text1 & "●有・○無"
            ElseIf トイレ_段差 = "無" Then
                .Text1 = .Text1 & "○有・●無"
            Else
                .Text1 = .Text1 & "○有・○無"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "　浴室　　　　　　"
            If 浴室 = "有" Then
                .Text1 = .Text1 & "●有・○無　　"
            ElseIf 浴室 = "無" Then
                .Text1 = .Text1 & "○有・●無　　"
            Else
                .Text1 = .Text1 & "○有・○無　　"
            End If

            .Text1 = .Text1 & "手すり："
            If 浴室_手すり = "有" Then
                .Text1 = .Text1 & "●有・○無　　"
            ElseIf 浴室_手すり = "無" Then
                .Text1 = .Text1 & "○有・●無　　"
            Else
                .Text1 = .Text1 & "○有・○無　　"
            End If

            .Text1 = .Text1 & "段差："
            If 浴室_段差 = "有" Then
                .Text1 = .Text1 & "●有・○無"
            ElseIf 浴室_段差 = "無" Then
                .Text1 = .Text1 & "○有・●無"
            Else
                .Text1 = .Text1 & "○有・○無"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "　寝室　　　　　　"
            ' The bed type is chosen from one of four complete strings; an unknown value prints
            ' all three options unfilled.
            If 寝室 = "畳" Then
                .Text1 = .Text1 & "●畳・○ベッド・○リクライニングベッド　　"
            ElseIf 寝室 = "ベッド" Then
                .Text1 = .Text1 & "○畳・●ベッド・○リクライニングベッド　　"
            ElseIf 寝室 = "リクライニングベッド" Then
                .Text1 = .Text1 & "○畳・○ベッド・●リクライニングベッド　　"
            Else
                .Text1 = .Text1 & "○畳・○ベッド・○リクライニングベッド　　"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .left = leftContents
            .Text1 = "介護の状況　　　　主介護者："

            ' Every branch pads or cuts the primary carer's free text to exactly 10 characters, so
            ' the bracket width stays the same whichever option is marked.
            If 主介護者 = "家族" Then
                .Text1 = .Text1 & "●家族・○親戚・○友人・○在宅ｻｰﾋﾞｽ(" & Mid(主介護者_テキスト & "　　　　　　　　　　", 1, 10) & ")"
            ElseIf 主介護者 = "親戚" Then
                .Text1 = .Text1 & "○家族・●親戚・○友人・○在宅ｻｰﾋﾞｽ(" & Mid(主介護者_テキスト & "　　　　　　　　　　", 1, 10) & ")"
            ElseIf 主介護者 = "友人" Then
                .Text1 = .Text1 & "○家族・○親戚・●友人・○在宅ｻｰﾋﾞｽ(" & Mid(主介護者_テキスト & "　　　　　　　　　　", 1, 10) & ")"
            ElseIf 主介護者 = "在宅サービス" Then
                .Text1 = .Text1 & "○家族・○親戚・○友人・●在宅ｻｰﾋﾞｽ(" & Mid(主介護者_テキスト & "　　　　　　　　　　", 1, 10) & ")"
            Else
                .Text1 = .Text1 & "○家族・○親戚・○友人・○在宅ｻｰﾋﾞｽ(" & Mid(主介護者_テキスト & "　　　　　　　　　　", 1, 10) & ")"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　主介護者が家族等の場合："
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　　主介護者の健康状態："
            If 主介護者_健康状態 = "良好" Then
                .Text1 = .Text1 & "●良好・○普通・○やや悪い・○悪い"
            ElseIf 主介護者_健康状態 = "普通" Then
                .Text1 = .Text1 & "○良好・●普通・○やや悪い・○悪い"
            ElseIf 主介護者_健康状態 = "やや悪い" Then
                .Text1 = .Text1 & "○良好・○普通・●やや悪い・○悪い"
            ElseIf 主介護者_健康状態 = "悪い" Then
                .Text1 = .Text1 & "○良好・○普通・○やや悪い・●悪い"
            Else
                .Text1 = .Text1 & "○良好・○普通・○やや悪い・○悪い"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        cpStr = m印刷処理.MakeSentence(主介護者_備考, 32, vbCrLf, False)

        ReDim Preserve cpStr(4)

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　　備考："
            .Text1 = .Text1 & cpStr(1)      '主介護者_備考
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　　　　　"
            .Text1 = .Text1 & cpStr(2)      '主介護者_備考
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　　　　　"
            .Text1 = .Text1 & cpStr(3)      '主介護者_備考
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　　　　　"
            .Text1 = .Text1 & cpStr(4)      '主介護者_備考
        End With
        pdLeft = pd
        pdLeftSama = pd

        pd = pd.CellCopy(pdLeft, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        pdList.Add(pd)
        With pd
            .top = .top - 10
            .left = leftContents
            .Text1 = "　　　　　　　　　　主介護者の仕事の有無："
            If 主介護者_仕事 = "有" Then
                ' The job description appears inside the 有 bracket in every branch, padded or cut
                ' to 10 characters, so the layout does not shift between answers.
                .Text1 = .Text1 & "●有(" & Mid(主介護者_仕事_テキスト & "　　　　　　　　　　", 1, 10) & ")・○無"
            ElseIf 主介護者_仕事 = "無" Then
                .Text1 = .Text1 & "○有(" & Mid(主介護者_仕事_テキスト & "　　　　　　　　　　", 1, 10) & ")・●無"
            Else
                .Text1 = .Text1 & "○有(" & Mid(主介護者_仕事_テキスト & "　　　　　　　　　　", 1, 10) & ")・○無"
            End If
        End With
        pdLeft = pd
        pdLeftSama = pd

        ' A final rule closes the last carer row; nothing is drawn after it.
        pd = pd.CellCopy(pd, pdList, FCLib.en.印刷セル_コピー方向.左, 1)
        With pd
            .AttrLine = True
            .FrameBold = 4  '0:none 1:点線　2:実線(細)　3:実線(普通)　4:実線(太)
            .left = leftContents
            .width = printWidth - .left
            .top = .top + .height
            .height = 0 '罫線だけ必要であれば、ｾﾙの高さは0にする
        End With

    End Sub

End Class
