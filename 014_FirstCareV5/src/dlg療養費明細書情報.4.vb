' Loads the monthly medical statement record d月単位Data into this dialog, wires the control events,
' and checks the entered values before they are accepted. set画面エリア copies each field of the record
' into text boxes, date controls, check boxes and radio groups, and turns the special-area inputs
' on or off from the cached service-office record. checkコントロール入力値 first asks a checker object for
' an error message built from every control's value, then compares the chosen 基準告示第２の１ category
' with the main disease names and asks the user to confirm any mismatch. Event handlers keep the
' end-of-visit "other" text, the occupational-reason choice and the special-area address in step
' with the controls. Several members are Protected Overridable so a derived form can change the
' radio mapping or add controls to the checks.
Option Explicit On
Imports FCLib
Imports FCLib.fc.s文字関係
Imports System.Collections.Generic

Partial Public Class dlg療養費明細書情報
    Inherits System.Windows.Forms.Form


#Region "addHandler"
    ''' <summary>
    ''' The end-of-visit radios are attached to both CheckedChanged and Click, so rdo訪問終了の状況_Click
    ''' can run more than once for a single user action. The four 基準告示 radios share one
    ''' CheckedChanged handler, which therefore fires both for the button being cleared and for the
    ''' one being set.
    ''' </summary>
    Protected Overridable Sub addHandlerToControls()

        AddHandler txt備考.TextChanged, AddressOf Event_TextBox_値変更
        AddHandler txt備考.KeyDown, AddressOf txtKeyDown
        AddHandler btn住所取得.Click, AddressOf btn住所取得_Click
        AddHandler btnクリア_訪問終了の状況.Click, AddressOf btnクリア_訪問終了の状況_ボタン_Click
        AddHandler rdo基準告示第２の１に規定する疾病等の有無_0.CheckedChanged, AddressOf rdo基準2の1_Click
        AddHandler rdo基準告示第２の１に規定する疾病等の有無_1.CheckedChanged, AddressOf rdo基準2の1_Click
        AddHandler rdo訪問終了の状況_1.CheckedChanged, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_2.CheckedChanged, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_3.CheckedChanged, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_4.CheckedChanged, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_5.CheckedChanged, AddressOf rdo訪問終了の状況_Click

        AddHandler rdo訪問終了の状況_1.Click, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_2.Click, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_3.Click, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_4.Click, AddressOf rdo訪問終了の状況_Click
        AddHandler rdo訪問終了の状況_5.Click, AddressOf rdo訪問終了の状況_Click

        AddHandler rdo職務上の事由_0.Click, AddressOf rdo職務上の事由_Click
        AddHandler rdo職務上の事由_1.Click, AddressOf rdo職務上の事由_Click
        AddHandler rdo職務上の事由_2.Click, AddressOf rdo職務上の事由_Click
        AddHandler rdo職務上の事由_3.Click, AddressOf rdo職務上の事由_Click

        AddHandler btn公費負担額編集.Click, AddressOf btn公費負担額編集_Click
        AddHandler rdo基準告示第２の１に規定する疾病等の有無_2.CheckedChanged, AddressOf rdo基準2の1_Click
        AddHandler rdo基準告示第２の１に規定する疾病等の有無_3.CheckedChanged, AddressOf rdo基準2の1_Click

        AddHandler btn疾病コード一覧.Click, AddressOf btn疾病コード一覧_ボタン_Click

        AddHandler chk特記事項１０_GAF家族への訪問.Click, AddressOf chk特記事項１０_GAF家族への訪問_Click
    End Sub

    ''' <summary>KeyDown of the notes box: keeps the text selected when the key went down for Event_TextBox_値変更 (no line limit).</summary>
    Private Sub txtKeyDown(sender As Object, e As KeyEventArgs)
        mKeyDownイベント発生時の範囲選択の文字列 = c画面_基本.f_KeyDown_テキストボックス_最大行数(sender, e, 0)
    End Sub
#End Region
#Region "set値_画面エリア"
    Protected Overridable Sub set画面エリア()
        Dim s As c医療_請求_月単位情報
        ' s refers to the same object as d月単位Data, so the lines below that read Me.d月単位Data see
        ' the same values. Setting s to Nothing at the end clears only this local reference.
        s = d月単位Data

        Dim cap As FirstCareV5.cCashJigyosyo

        ' Null2Int turns a null amount into 0. A zero or null amount leaves the box as it was, so
        ' the box never shows "0" from this step.
        If 0 <> FCLib.mAdo.Null2Int(s.負担金額_一部負担金) Then
            txt負担金額_一部負担金.Text = s.負担金額_一部負担金.ToString
        End If

        If 0 <> FCLib.mAdo.Null2Int(s.負担金額_公費分) Then
            txt負担金額_公費分.Text = s.負担金額_公費分.ToString
        End If
        txt備考.Text = DecodeChar(s.備考, True)

        '2.3.1　変更・追加
        rdo職務上の事由_0.Checked = False
        rdo職務上の事由_1.Checked = False
        rdo職務上の事由_2.Checked = False
        rdo職務上の事由_3.Checked = False

        ' All four buttons are cleared first. A stored value that matches none of the four cases
        ' therefore leaves no button selected.
        Select Case s.職務上の理由
            Case "0.なし"
                rdo職務上の事由_0.Checked = True
            Case "1.職上"
                rdo職務上の事由_1.Checked = True
            Case "2.下３"
                rdo職務上の事由_2.Checked = True
            Case "3.通災"
                rdo職務上の事由_3.Checked = True
        End Select


        ' These 特記 boxes are only set to True here and never cleared, so a box that was already
        ' checked stays checked even when the record's flag is False.
        If s.特記_01公 Then chk特記_01公.Checked = True

        If s.特記_02長 Then chk特記_02長.Checked = True
        If s.特記_04後保 Then chk特記_04後保.Checked = True
        If s.特記_10第三 Then chk特記_10第三.Checked = True
        If s.特記_16長２ Then chk特記_16長２.Checked = True
        If s.特記_17上位 Then chk特記_17上位.Checked = True
        If s.特記_18一般 Then chk特記_18一般.Checked = True
        If s.特記_19低所 Then chk特記_19低所.Checked = True

        If s.特記_20二割 Then chk特記_20二割.Checked = True
        If s.特記_21高半 Then chk特記_21高半.Checked = True

        txt特記_その他.Text = s.特記_その他

        txt心身の状態.Text = DecodeChar(s.心身の状態, True)
        hist主たる傷病名１._Myデータ取得または設定 = s.主たる傷病名１
        hist主たる傷病名２._Myデータ取得または設定 = s.主たる傷病名２
        hist主たる傷病名３._Myデータ取得または設定 = s.主たる傷病名３
        txt主たる傷病名_別途.Text = s.主たる傷病名_別途

        hist主たる傷病名１._Myデータ読込み("")

        rdo基準告示第２の１に規定する疾病等の有無_0.Checked = False
        rdo基準告示第２の１に規定する疾病等の有無_1.Checked = False
        rdo基準告示第２の１に規定する疾病等の有無_2.Checked = False
        rdo基準告示第２の１に規定する疾病等の有無_3.Checked = False
        ' For "1.別表7" or "4.別表7と8", the list of listed diseases is added as history to all three
        ' main-disease inputs and flg疾病s is set. For any value outside the four cases, flg疾病s
        ' keeps whatever value it already had.
        Select Case Me.d月単位Data.基準告示第２の１に規定する疾病等の有無
            Case "1.別表7", "4.別表7と8"
                hist主たる傷病名１._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病, False)
                hist主たる傷病名２._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病, False)
                hist主たる傷病名３._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病, False)
                flg疾病s = True
            Case "2.別表8", "0.なし"
                flg疾病s = False
        End Select
        txt該当する疾病等.Text = DecodeChar(s.該当する疾病等, True)


        MyD指示期間_開始._My日付 = s.指示期間_開始
        MyD指示期間_終了._My日付 = s.指示期間_終了
        MyD指示期間2_開始._My日付 = s.指示期間２_開始
        MyD指示期間2_終了._My日付 = s.指示期間２_終了
        MyD特別指示１_開始._My日付 = s.特別指示１_開始
        MyD特別指示１_終了._My日付 = s.特別指示１_終了

        MyD特別指示２_開始._My日付 = s.特別指示２_開始
        MyD特別指示２_終了._My日付 = s.特別指示２_終了

        MyD訪問開始年月日._My日付 = s.訪問開始年月日
        MyD訪問終了年月日._My日付 = s.訪問終了年月日
        ' Date.MinValue means no end time is stored. In that case the time box is left untouched
        ' instead of showing a formatted minimum time.
        If Date.MinValue <> s.訪問終了時刻 Then
            MyT訪問終了時刻.Text = FCLib.fc.d日付関係.時間HM(s.訪問終了時刻, False)
        End If
        MyD指示期間_前月跨ぎ_開始._My日付 = s.特別指示３_開始
        MyD指示期間_前月跨ぎ_終了._My日付 = s.特別指示３_終了

        ' The radios and the "other" text are reset first, so only the "5.その他" case refills the
        ' text from the record.
        rdo訪問終了の状況_1.Checked = False
        rdo訪問終了の状況_2.Checked = False
        rdo訪問終了の状況_3.Checked = False
        rdo訪問終了の状況_4.Checked = False
        rdo訪問終了の状況_5.Checked = False
        txt訪問終了の状況_その他.Text = ""

        Select Case s.訪問終了の状況
            Case "1.軽快"
                rdo訪問終了の状況_1.Checked = True
            Case "2.施設"
                rdo訪問終了の状況_2.Checked = True
            Case "3.医療機関"
                rdo訪問終了の状況_3.Checked = True
            Case "4.死亡"
                rdo訪問終了の状況_4.Checked = True
            Case "5.その他"
                rdo訪問終了の状況_5.Checked = True
                txt訪問終了の状況_その他.Text = s.訪問終了の状況_その他
        End Select


        txt主治医の属する医療機関の名称.Text = s.主治医の属する医療機関の名称
        txt主治医の氏名.Text = s.主治医の氏名

        txt特記事項４_特地_片道時間.Text = s.特別地域訪問看護加算_時間

        MyD主治医への直近報告年月日._My日付 = s.主治医への直近報告年月日
        ' Only 特記事項 is trimmed after decoding; the other decoded fields keep their surrounding
        ' spaces.
        txt特記事項.Text = Trim(DecodeChar(s.特記事項, True))
        chk特記事項１_他１.Checked = False
        If s.特記事項１_他１ Then chk特記事項１_他１.Checked = True
        txt特記事項１_他１_所在地及び名称.Text = s.特記事項１_他１_所在地及び名称

        chk特記事項２_他２.Checked = False
        If s.特記事項２_他２ Then chk特記事項２_他２.Checked = True
        txt特記事項２_他２_所在地及び名称.Text = s.特記事項２_他２_所在地及び名称

        chk特記事項３_従.Checked = False
        If s.特記事項３_従 Then chk特記事項３_従.Checked = True

        chk特記事項４_特地.Checked = False
        ' Looks up the service-office record for the list returned by the authorised-office call
        ' with argument 13. Its 詳細_訪問看護_医療_特別地域 value decides whether the special-area controls
        ' can be used.
        cap = mCashManager.Get_サービス事業所情報_PK_Key _
            (mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13))
        If "2.あり" = cap.詳細_訪問看護_医療_特別地域 Then
            chk特記事項４_特地.Enabled = True
            txt特記事項４_特地_利用者の住所.Enabled = True
            txt特記事項４_特地_片道時間.Enabled = True
            btn住所取得.Enabled = True
            lbl特地１.Enabled = True
            lbl特地２.Enabled = True

            If s.特記事項４_特地 Then chk特記事項４_特地.Checked = True
            ' When the box is checked but no address is stored, the address button handler is
            ' called directly to fetch the user's address. That handler also blanks the stored
            ' string and may fill FK_利用者 in the record.
            If chk特記事項４_特地.Checked = True AndAlso "" = s.特記事項４_特地_利用者の住所及び片道時間 Then
                btn住所取得_Click(btn住所取得, Nothing)
            Else
                txt特記事項４_特地_利用者の住所.Text = s.特記事項４_特地_利用者の住所及び片道時間
            End If

        Else
            ' With no special-area setting, the inputs are greyed and emptied on screen. The
            ' stored address and time in the record are not changed here.
            chk特記事項４_特地.Enabled = False
            txt特記事項４_特地_利用者の住所.Enabled = False
            txt特記事項４_特地_片道時間.Enabled = False
            txt特記事項４_特地_利用者の住所.ForeColor = Color.Gray
            txt特記事項４_特地_片道時間.ForeColor = Color.Gray
            txt特記事項４_特地_利用者の住所.Text = ""
            txt特記事項４_特地_片道時間.Text = ""
            btn住所取得.Enabled = False
            lbl特地１.Enabled = False
            lbl特地２.Enabled = False
        End If
        chk特記事項５_介.Checked = False
        If s.特記事項５_介 Then chk特記事項５_介.Checked = True

        chk特記事項６_支援.Checked = False
        If s.特記事項６_支援 Then chk特記事項６_支援.Checked = True

        chk特記事項１０_GAF.Checked = False
        ' d対象年月 is compared as a number; at 202004 or above the GAF panel is shown and labels 7 to
        ' 10 use the newer numbering. Below that, the GAF check stays cleared and the panel is
        ' hidden.
        If Me.d対象年月 >= 202004 Then
            If s.特記事項１０_GAF Then chk特記事項１０_GAF.Checked = True
            ' The text "家族への訪問" stored in the GAF value field stands for the family-visit choice.
            ' The box is checked and the value and date inputs are disabled instead of being
            ' filled.
            If s.特記事項１０_GAF判定値 = "家族への訪問" Then
                chk特記事項１０_GAF家族への訪問.Checked = True

                txt特記事項１０_GAF判定値.Enabled = False
                MyD特記事項１０_GAF判定日.Enabled = False

            Else
                txt特記事項１０_GAF判定値.Text = s.特記事項１０_GAF判定値
                MyD特記事項１０_GAF判定日._My日付 = s.特記事項１０_GAF判定日
            End If
            lbl特記7.Text = "※7同一緊急：緊急訪問看護加算のみ算定時には加算算定の詳細情報より自動反映します"
            lbl特記8.Text = "※8退支　　：退院支援指導加算　死亡日または再入院日は算定日より自動反映します"
            lbl特記9.Text = "※9連　　　：看護・介護職員連携強化加算　訪問日は自動反映します"
            lbl特記10.Text = ""
            pnl特記_GAF.Visible = True
        Else
            lbl特記7.Text = "※7同一日　：基本療養費Ⅱ又は精神科基本療養費Ⅲを算定時には自動反映します"
            lbl特記8.Text = "※8同一緊急：緊急訪問看護加算のみ算定時には加算算定の詳細情報より自動反映します"
            lbl特記9.Text = "※9退支　　：退院支援指導加算　死亡日または再入院日は算定日より自動反映します"
            lbl特記10.Text = "※10連　　 ：看護・介護職員連携強化加算　訪問日は自動反映します"


            pnl特記_GAF.Visible = False
        End If
        MyD精神指示期間1_開始._My日付 = s.精神指示期間_開始
        MyD精神指示期間1_終了._My日付 = s.精神指示期間_終了
        MyD精神指示期間2_開始._My日付 = s.精神指示期間２_開始
        MyD精神指示期間2_終了._My日付 = s.精神指示期間２_終了
        MyD精神特別指示1_開始._My日付 = s.精神特別指示１_開始
        MyD精神特別指示1_終了._My日付 = s.精神特別指示１_終了

        MyD精神特別指示2_開始._My日付 = s.精神特別指示２_開始
        MyD精神特別指示2_終了._My日付 = s.精神特別指示２_終了
        MyD精神指示期間_前月跨ぎ_開始._My日付 = s.精神特別指示３_開始
        MyD精神指示期間_前月跨ぎ_終了._My日付 = s.精神特別指示３_終了


        ' As with the earlier 特記 boxes, these are only ever set to True here.
        If s.特記_26区ア Then chk特記_26区ア.Checked = True
        If s.特記_27区イ Then chk特記_27区イ.Checked = True
        If s.特記_28区ウ Then chk特記_28区ウ.Checked = True
        If s.特記_29区エ Then chk特記_29区エ.Checked = True
        If s.特記_30区オ Then chk特記_30区オ.Checked = True


        ' The radios are set at the end, after the disease-name history and flg疾病s were settled.
        ' The mapping is _0 = 1.別表7, _1 = 2.別表8, _2 = 0.なし and _3 = 4.別表7と8. Setting Checked
        ' raises CheckedChanged, so rdo基準2の1_Click runs when handlers are already attached.
        Select Case s.基準告示第２の１に規定する疾病等の有無
            Case "1.別表7"
                rdo基準告示第２の１に規定する疾病等の有無_0.Checked = True
            Case "2.別表8"
                rdo基準告示第２の１に規定する疾病等の有無_1.Checked = True
            Case "0.なし"
                rdo基準告示第２の１に規定する疾病等の有無_2.Checked = True
            Case "4.別表7と8"
                rdo基準告示第２の１に規定する疾病等の有無_3.Checked = True
        End Select
        Me.changeVisible_lbl公費負担額編集_設定状況()
        s = Nothing
    End Sub
    ''' <summary>
    ''' An alternative two-choice mapping ("0.なし" to _0, "1.有" to _1) for derived forms. It clears
    ''' only buttons _0 and _1, and only "1.有" adds the disease history and sets flg疾病s.
    ''' </summary>
    Protected Overridable Sub set画面エリア_基準告示第２の１に規定する疾病等の有無()
        Dim s As c医療_請求_月単位情報
        s = Me.d月単位Data

        rdo基準告示第２の１に規定する疾病等の有無_0.Checked = False
        rdo基準告示第２の１に規定する疾病等の有無_1.Checked = False

        Select Case s.基準告示第２の１に規定する疾病等の有無
            Case "0.なし"
                rdo基準告示第２の１に規定する疾病等の有無_0.Checked = True
            Case "1.有"
                rdo基準告示第２の１に規定する疾病等の有無_1.Checked = True

                hist主たる傷病名１._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病, False)
                hist主たる傷病名２._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病, False)
                hist主たる傷病名３._Myヒストリデータの追加(基準告示2の1厚生労働大臣の定める疾病, False)
                flg疾病s = True
        End Select
        s = Nothing
    End Sub


    ''' <summary>
    ''' Replaces the special-area address box with the user's registered address. The travel-time
    ''' box is left as it is.
    ''' </summary>
    Private Sub btn住所取得_Click(sender As Object, e As EventArgs)

        Dim s As c医療_請求_月単位情報 = d月単位Data
        ' The stored combined string is blanked first, so it no longer shadows the fetched
        ' address.
        s.特記事項４_特地_利用者の住所及び片道時間 = ""

        ' When the record has no user key, it takes the dialog's selected user key. This write
        ' stays in d月単位Data.
        If "" = s.FK_利用者 Then
            s.FK_利用者 = Me.dSelected利用者Key
        End If

        Dim r As String
        r = mCashManager.Get利用者情報(s.FK_利用者).jusyo

        txt特記事項４_特地_利用者の住所.Text = r
        s = Nothing
    End Sub


#End Region
#Region "チェック_コントロール値"

    ''' <summary>
    ''' Returns False after showing the error text system-modal when the checker reports anything.
    ''' Only when the text is empty does it go on to the disease check, which may itself return
    ''' False after asking the user.
    ''' </summary>
    Private Function checkコントロール入力値() As Boolean
        Dim errMsg As String
        errMsg = Me.create入力値エラーメッセージ()

        If "" <> errMsg Then
            MsgBox(errMsg, MsgBoxStyle.SystemModal)
            Return False
        End If

        Return Me.checkError基準告示第２の１に規定する疾病等の有無
    End Function

    ''' <summary>
    ''' Passes every checked control value to c医療_月単位情報_入力値Checker in one call. The caller treats an
    ''' empty result as no error. The end-of-visit status is taken from d月単位Data, not from the radio
    ''' buttons.
    ''' </summary>
    Protected Overridable Function create入力値エラーメッセージ() As String
        Dim userCheck As New c医療_月単位情報_入力値Checker

        Return userCheck.check月単位情報(txt心身の状態.Text, hist主たる傷病名１._Myデータ取得または設定, MyD指示期間_開始._My日付, MyD指示期間_終了._My日付, MyD指示期間2_開始._My日付, MyD指示期間2_終了._My日付, MyD特別指示１_開始._My日付, MyD特別指示１_終了._My日付, MyD特別指示２_開始._My日付, MyD特別指示２_終了._My日付, MyD指示期間_前月跨ぎ_開始._My日付, MyD指示期間_前月跨ぎ_終了._My日付, MyD精神指示期間1_開始._My日付, MyD精神指示期間1_終了._My日付, MyD精神指示期間2_開始._My日付, MyD精神指示期間2_終了._My日付, MyD精神特別指示1_開始._My日付, MyD精神特別指示1_終了._My日付, MyD精神特別指示2_開始._My日付, MyD精神特別指示2_終了._My日付, MyD精神指示期間_前月跨ぎ_開始._My日付, MyD精神指示期間_前月跨ぎ_終了._My日付, txt主治医の属する医療機関の名称.Text, txt主治医の氏名.Text, MyD訪問開始年月日._My日付, chk特記事項４_特地.Checked, txt特記事項４_特地_利用者の住所.Text, txt特記事項４_特地_片道時間.Text, d対象年月, chk特記事項１０_GAF.Checked, txt特記事項１０_GAF判定値.Text, MyD特記事項１０_GAF判定日._My日付, MyD訪問終了年月日._My日付, MyT訪問終了時刻.Text, d月単位Data.訪問終了の状況, txt訪問終了の状況_その他.Text, txt負担金額_一部負担金.Text, txt負担金額_公費分.Text, chk特記事項１０_GAF家族への訪問.Checked)

    End Function


    Protected Overridable Function checkError基準告示第２の１に規定する疾病等の有無() As Boolean
        Dim isSelectedOkFlg As Boolean
        isSelectedOkFlg = Me.selected基準2の1疾病at主たる傷病名()
        Dim currValue As String
        currValue = d月単位Data.基準告示第２の１に規定する疾病等の有無
        ' This reads the stored category, not the radios. For "0.なし" or "2.別表8", a listed disease
        ' among the main names triggers a Yes/No prompt, and No blocks saving.
        If Me.d月単位Data.基準告示第２の１に規定する疾病等の有無 = "0.なし" OrElse d月単位Data.基準告示第２の１に規定する疾病等の有無 = "2.別表8" Then
            If isSelectedOkFlg Then
                If vbNo = MsgBox(String.Format("「基準告示第2の1に規定する疾病等」に該当する疾病がありますが、" &
                    Chr(13) & Chr(10) & "「{0}」に設定されています。このまま登録しますか？",
                        currValue), MsgBoxStyle.YesNo) Then

                    Return False
                End If
            End If

        ElseIf d月単位Data.基準告示第２の１に規定する疾病等の有無 = "1.別表7" _
            OrElse d月単位Data.基準告示第２の１に規定する疾病等の有無 = "4.別表7と8" Then

            ' For "1.別表7" or "4.別表7と8", the prompt appears when none of the main names is a listed
            ' disease.
            If Not isSelectedOkFlg Then
                If vbNo = MsgBox(String.Format("「基準告示第2の1に規定する疾病等」に該当する疾病が見つかりませんが、" &
                    Chr(13) & Chr(10) & "「{0}」に設定されています。このまま登録しますか？", currValue),
                        MsgBoxStyle.YesNo) Then

                    Return False
                End If
            End If

        End If
        ' Any other category value, or a Yes answer, lets saving continue.
        Return True
    End Function
    ''' <summary>
    ''' Returns True when any non-empty main disease name, after trimming, equals an entry of
    ''' 基準告示2の1厚生労働大臣の定める疾病.
    ''' </summary>
    Protected Function selected基準2の1疾病at主たる傷病名() As Boolean
        Dim largestList As New List(Of String)

        If "" <> hist主たる傷病名１._Myデータ取得または設定 Then
            largestList.Add(hist主たる傷病名１._Myデータ取得または設定)
        End If

        If "" <> hist主たる傷病名２._Myデータ取得または設定 Then
            largestList.Add(hist主たる傷病名２._Myデータ取得または設定)
        End If

        If "" <> hist主たる傷病名３._Myデータ取得または設定 Then
            largestList.Add(hist主たる傷病名３._Myデータ取得または設定)
        End If

        Dim is存在する As Boolean = False
        For Each s As String In largestList
            ' The index counts up to the table length when no entry matches. For example, with a
            ' table of 3 entries, a name that matches entry 1 exits with index 1 and counts as
            ' found, while an unmatched name ends at 3, which equals Length, and does not count.
            Dim i_ValueIDX As Integer = 0
            For Each v_targetValue As String In 基準告示2の1厚生労働大臣の定める疾病
                If Trim(s) = Trim(v_targetValue) Then
                    Exit For
                End If
                i_ValueIDX += 1

            Next
            If Not i_ValueIDX = 基準告示2の1厚生労働大臣の定める疾病.Length Then is存在する = True

        Next
        Return is存在する
    End Function
    ''' <summary>
    ''' Returns True only when every text is empty, every check or radio is off, and every date is
    ''' Date.MinValue, meaning the dialog holds no input after a clear.
    ''' </summary>
    Private Function checkクリア後_コントロール値入力有無() As Boolean

        Dim strList As New List(Of String)

        strList.Add(txt心身の状態.Text)
        strList.Add(hist主たる傷病名１._Myデータ取得または設定)
        strList.Add(hist主たる傷病名２._Myデータ取得または設定)
        strList.Add(hist主たる傷病名３._Myデータ取得または設定)
        strList.Add(txt主たる傷病名_別途.Text)
        strList.Add(txt特記_その他.Text)
        strList.Add(txt特記事項１_他１_所在地及び名称.Text)
        strList.Add(txt特記事項.Text)
        strList.Add(txt特記事項２_他２_所在地及び名称.Text)
        strList.Add(txt特記事項４_特地_利用者の住所.Text)
        strList.Add(txt特記事項４_特地_片道時間.Text)
        strList.Add(txt訪問終了の状況_その他.Text)
        strList.Add(txt主治医の属する医療機関の名称.Text)
        strList.Add(txt主治医の氏名.Text)
        strList.Add(MyT訪問終了時刻.Text)
        strList.Add(txt該当する疾病等.Text)
        strList.Add(txt特記事項１０_GAF判定値.Text)

        Dim chkList As New List(Of Boolean)

        chkList.Add(rdo職務上の事由_0.Checked)
        chkList.Add(rdo職務上の事由_1.Checked)
        chkList.Add(rdo職務上の事由_2.Checked)
        chkList.Add(rdo職務上の事由_3.Checked)
        chkList.Add(rdo基準告示第２の１に規定する疾病等の有無_0.Checked)
        chkList.Add(rdo基準告示第２の１に規定する疾病等の有無_1.Checked)
        chkList.Add(chk特記_01公.Checked)
        chkList.Add(chk特記_02長.Checked)
        chkList.Add(chk特記_04後保.Checked)
        chkList.Add(chk特記_10第三.Checked)
        chkList.Add(chk特記_16長２.Checked)
        chkList.Add(chk特記_17上位.Checked)
        chkList.Add(chk特記_18一般.Checked)
        chkList.Add(chk特記_19低所.Checked)
        chkList.Add(chk特記_20二割.Checked)
        chkList.Add(chk特記_21高半.Checked)
        chkList.Add(chk特記事項１_他１.Checked)
        chkList.Add(chk特記事項２_他２.Checked)
        chkList.Add(chk特記事項３_従.Checked)
        chkList.Add(chk特記事項４_特地.Checked)
        chkList.Add(chk特記事項５_介.Checked)
        chkList.Add(chk特記事項６_支援.Checked)

        chkList.Add(rdo訪問終了の状況_1.Checked)
        chkList.Add(rdo訪問終了の状況_2.Checked)
        chkList.Add(rdo訪問終了の状況_3.Checked)
        chkList.Add(rdo訪問終了の状況_4.Checked)
        chkList.Add(rdo訪問終了の状況_5.Checked)

        chkList.Add(chk特記事項１０_GAF.Checked)
        chkList.Add(chk特記事項１０_GAF家族への訪問.Checked)

        ' The overridable hooks add their controls before the loops run, so any controls a derived
        ' form adds are included in the emptiness test.
        Me.コントロール値確認_add_check配列(chkList)


        Dim dateList As New List(Of DateTime)

        dateList.Add(MyD指示期間_開始._My日付)
        dateList.Add(MyD指示期間_終了._My日付)
        dateList.Add(MyD指示期間2_開始._My日付)
        dateList.Add(MyD指示期間2_終了._My日付)
        dateList.Add(MyD特別指示１_開始._My日付)
        dateList.Add(MyD特別指示１_終了._My日付)
        dateList.Add(MyD特別指示２_開始._My日付)
        dateList.Add(MyD特別指示２_終了._My日付)
        dateList.Add(MyD指示期間_前月跨ぎ_開始._My日付)
        dateList.Add(MyD指示期間_前月跨ぎ_終了._My日付)

        dateList.Add(MyD主治医への直近報告年月日._My日付)
        dateList.Add(MyD訪問開始年月日._My日付)
        dateList.Add(MyD訪問終了年月日._My日付)
        dateList.Add(MyD特記事項１０_GAF判定日._My日付)

        Me.コントロール値確認_add_date配列(dateList)

        Dim mainstr As String
        ' Stops at the first non-empty text; the check and date loops below are reached only when
        ' all texts are empty.
        For Each mainstr In strList
            If "" <> mainstr Then Return False
        Next


        Dim m As Boolean
        For Each m In chkList
            If m = True Then Return False
        Next

        Dim f As DateTime
        For Each f In dateList
            If Date.MinValue <> f Then Return False
        Next


        Return True
    End Function

    ''' <summary>
    ''' Base version adds radio _2, which the fixed list above leaves out. An override can add other
    ''' buttons.
    ''' </summary>
    Protected Overridable Sub コントロール値確認_add_check配列(rdo_chk配列 As List(Of Boolean))
        rdo_chk配列.Add(rdo基準告示第２の１に規定する疾病等の有無_2.Checked)
    End Sub
    ''' <summary>
    ''' Adds the ten psychiatric instruction dates to the list that must all be Date.MinValue.
    ''' </summary>
    Protected Overridable Sub コントロール値確認_add_date配列(date配列 As List(Of Date))
        date配列.Add(MyD精神指示期間1_開始._My日付)
        date配列.Add(MyD精神指示期間1_終了._My日付)
        date配列.Add(MyD精神指示期間2_開始._My日付)
        date配列.Add(MyD精神指示期間2_終了._My日付)
        date配列.Add(MyD精神特別指示1_開始._My日付)
        date配列.Add(MyD精神特別指示1_終了._My日付)
        date配列.Add(MyD精神特別指示2_開始._My日付)
        date配列.Add(MyD精神特別指示2_終了._My日付)
        date配列.Add(MyD精神指示期間_前月跨ぎ_開始._My日付)
        date配列.Add(MyD精神指示期間_前月跨ぎ_終了._My日付)
    End Sub
#End Region
#Region ""
    ''' <summary>
    ''' When button 1, 2, 3 or 4 is on, the "other" text and its stored value are both cleared. When
    ''' 5 is on, or no button is on, it returns and keeps the text.
    ''' </summary>
    Private Sub rdo訪問終了の状況_Click(sender As Object, e As EventArgs)
        If rdo訪問終了の状況_1.Checked OrElse
            rdo訪問終了の状況_2.Checked OrElse
            rdo訪問終了の状況_3.Checked OrElse
            rdo訪問終了の状況_4.Checked Then

        Else
            Return
        End If
        txt訪問終了の状況_その他.Text = ""
        d月単位Data.訪問終了の状況_その他 = ""

    End Sub
    ''' <summary>
    ''' mInt職務上の理由 remembers the last choice, so the notice appears only on a change into 1 or 3.
    ''' For example, 0 to 1 shows it, 1 to 1 does not, and 1 to 3 shows it again. Choosing 2 updates
    ''' the value without any message.
    ''' </summary>
    Private Sub rdo職務上の事由_Click(sender As Object, e As EventArgs)
        Dim isシマッタ As Boolean = False
        If rdo職務上の事由_0.Checked Then
            mInt職務上の理由 = 0
        ElseIf rdo職務上の事由_1.Checked Then

            If 1 <> mInt職務上の理由 Then
                isシマッタ = True
                mInt職務上の理由 = 1
            End If

        ElseIf rdo職務上の事由_2.Checked Then
            If 2 <> mInt職務上の理由 Then
                mInt職務上の理由 = 2
            End If


        ElseIf rdo職務上の事由_3.Checked Then
            If 3 <> mInt職務上の理由 Then
                isシマッタ = True
                mInt職務上の理由 = 3
            End If

        End If

        ' A message box appears only when the choice has just changed to 1 or 3.
        If isシマッタ Then
            'システムメッセージ表示。
            MsgBox("災害発生時が平成21年12月31日以前のものに限り、対象となります", MsgBoxStyle.OkOnly)

        Else
            'メッセージ処理なし。ﾊﾟｽ
            Return

        End If

    End Sub

#End Region

End Class
