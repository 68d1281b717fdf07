' Binds a welfare-equipment service plan record (mData) to its form (クライアントForm) in both
' directions. Load利用者情報 seeds user, insurance, address and office fields from the cache manager,
' and bcInitCombo fills combo boxes chosen by keywords in their Tag. InvokeData2Screen and
' InvokeScreen2Data copy values to and from the controls around the base class's own transfer. The
' record's エディション (0, 1 or 2) picks which layout is built and which of two parallel control sets,
' the plain ones or the _New ones, carries the shared fields. 新規作成のデータ複写後の処理 turns a copied record
' into a fresh edition-2 plan, while InvokeClearData empties the same four lists that both paths
' load.
Option Explicit On

Imports FCLib
Imports FcLib.FCConvert
Imports FirstCareV5.C定数

Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' 画面クラスにデータを設定する
    ''' </summary>
    Public Sub Load利用者情報(ByVal 利用者Key As String)
        Dim oRiyosya As cCashRiyosya = mCashManager.Get利用者情報(利用者Key)
        Dim oHoken As cCashHokensyo = oRiyosya.GetHokensyoInf(Nothing)
        Dim cm As cComboData
        Dim sジギョウシャPK As String = ""
        Dim sジギョウシャ名 As String = ""
        With クライアントForm
            '2017/04/07 従来は.要介護度_介護保険証をそのまま表示していたが、変更履歴から帳票印字日時での要介護度を取得し表示する修正
            .cmb要介護度.Text = oHoken.Yokaigodo
            .Date有効FROM._My日付 = oHoken.kaisiBi
            ' An open-ended insurance period leaves the end date control empty.
            If Nothing = oHoken.syuryoBi Then
                .Date有効TO._My日付 = Nothing
            Else
                .Date有効TO._My日付 = oHoken.syuryoBi
            End If

            .zip本人.Text = oRiyosya.yubinNo
            .hist都道府県_本人._Myデータ取得または設定() = oRiyosya.JusyoKen
            .hist市区町村_本人._Myデータ取得または設定() = oRiyosya.JusyoSiku
            ' Both address-remainder parts are joined and then cut to the text box's MaxLength;
            ' with MaxLength 10, "1-2-3" and "ABCDEFGH" become "1-2-3ABCDE".
            .txt利用者_住所_番地以下.Text = Strings.Left(oRiyosya.JusyoSonota1 & oRiyosya.JusyoSonota2, .txt利用者_住所_番地以下.MaxLength)

            .MyTel1.Text = oRiyosya.TEL
            .MyTel2.Text = oRiyosya.FAX

            '支援事業所
            For Each cm In .cmb支援事業所名.Items
                ' Cleared on every pass before the lookups fill them from the insurance card's
                ' designated office number.
                sジギョウシャPK = ""
                sジギョウシャ名 = ""
                mCashManager.Get_サービス事業所情報_JigyosyoNo(43, oHoken.SiteiJigyosyoNo43_Jno, sジギョウシャPK, sジギョウシャ名)
                If sジギョウシャPK = cm.内部キー Then
                    .cmb支援事業所名.SelectedItem = cm
                    Exit For
                ' The service-46 lookup only runs while no item is selected; if it also misses,
                ' sジギョウシャPK keeps the 46 result after the loop ends.
                ElseIf .cmb支援事業所名.SelectedItem Is Nothing Then
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(46, oHoken.SiteiJigyosyoNo43_Jno, sジギョウシャPK, sジギョウシャ名)
                    If sジギョウシャPK = cm.内部キー Then
                        .cmb支援事業所名.SelectedItem = cm
                        Exit For
                    End If
                End If
            Next


            ' sジギョウシャPK holds whatever the last lookup left: the matched item's PK, the 46 result
            ' after a 43 miss, or "" when the combo had no items. An own-company office (43 or 46)
            ' takes the user's care manager, another non-empty PK takes the name on the insurance
            ' card, and an empty PK leaves the combo untouched.
            If mCashManager.Get自社情報.自己_PK_事業所_43 = sジギョウシャPK Then
                .cmb担当ケアマネ._Myデータ取得または設定 = oRiyosya.TantosyaSimei
            ElseIf mCashManager.Get自社情報.自己_PK_事業所_46 = sジギョウシャPK Then
                .cmb担当ケアマネ._Myデータ取得または設定 = oRiyosya.TantosyaSimei
            ElseIf sジギョウシャPK <> "" Then
                .cmb担当ケアマネ._Myデータ取得または設定 = oHoken.SiteiJigyosyoNo43_Tanto
            End If

            ' The creation date and the plan change date both start at NewDate.
            mData.作成日 = NewDate
            .DateS計画変更日._My日付 = NewDate

        End With

    End Sub

    Public Overrides Sub 新規作成のデータ複写後の処理()
        With クライアントForm
            ' A copied record always becomes edition 2, the third-edition layout, and its FAX is
            ' blanked, matching what InvokeScreen2Data stores for editions 1 and 2.
            mData.エディション = 2
            mData.利用者_FAX = ""
            ' Moves an older single walking value into both the outdoor and indoor fields, but
            ' only when neither is filled; 歩行 "自立" with both empty gives 屋外 "自立" and 屋内 "自立",
            ' after which 歩行 is blanked regardless.
            If mData.身体状況ADL_歩行 <> "" AndAlso mData.身体状況ADL_屋外歩行 = "" AndAlso mData.身体状況ADL_屋内歩行 = "" Then
                mData.身体状況ADL_屋外歩行 = mData.身体状況ADL_歩行
                mData.身体状況ADL_屋内歩行 = mData.身体状況ADL_歩行
            End If
            ' Per-plan free text and the delivery date are not carried into the new plan.
            mData.身体状況ADL_歩行 = ""
            mData.身体状況ADL_その他 = ""
            mData.生活全般の解決すべき課題 = ""
            mData.福祉用具利用目標 = ""
            mData.納入予定日 = Nothing
            'V7.0.1 2017/04/25 初期転記時に、訪問時の状況のご本人の気持ちの値を適切に転記するよう修正
            If mData.ご本人の気持ち_確認状態 = "確認" Then
                mData.ご本人の気持ち_確認状態 = "利用者から確認できた"
            ElseIf mData.ご本人の気持ち_確認状態 = "確認できない" Then
                mData.ご本人の気持ち_確認状態 = "利用者から確認できなかった"
            ElseIf mData.ご本人の気持ち_確認状態 = "不明" Then
                mData.ご本人の気持ち_確認状態 = ""
            End If
            ' Builds the edition-2 layout here, and InvokeData2Screen below builds it again
            ' because エディション is now 2.
            makeThirdEditionScreen()
            ' A detached house (戸建) carries no elevator or floor count.
            If mData.住環境_住居 = "戸建" Then
                mData.住環境_エレベーター_有無 = ""
                mData.住環境_階数 = ""
            End If
            mData.作成日 = NewDate
            .DateS計画変更日._My日付 = NewDate

            選定福祉用具_採番()
            課題と目標_採番()
            必要な理由_採番()
            提案福祉用具_採番()

            ' Renumbering runs first so the lists shown here carry the new numbers; IsUpdate is
            ' cleared only after the controls have been refilled.
            InvokeData2Screen()
            IsUpdate = False

        End With
    End Sub

    Public Overrides Sub bcInitCombo(combo As ComboBox)
        ' The base class fills the combo first, and each block below clears and replaces its
        ' items. Tags are matched by substring, so a tag containing several keywords runs several
        ' blocks and the last matching block wins.
        MyBase.bcInitCombo(combo)

        ' A combo without a Tag keeps only what the base class set.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        Dim sタグ As String = CType(combo.Tag, String)
        Dim s名称 As String = combo.Name
        Dim c As cCashJigyosyo
        Dim w() As String = Nothing

        With combo

            '要介護度の設定
            If InStr(sタグ, "介護度") > 0 Then
                .Items.Clear()
                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("事業対象者", "事業対象者"))
                .Items.Add(New cComboData("要支援１", "要支援１"))
                .Items.Add(New cComboData("要支援２", "要支援２"))
                .Items.Add(New cComboData("要介護１", "要介護１"))
                .Items.Add(New cComboData("要介護２", "要介護２"))
                .Items.Add(New cComboData("要介護３", "要介護３"))
                .Items.Add(New cComboData("要介護４", "要介護４"))
                .Items.Add(New cComboData("要介護５", "要介護５"))
            End If

            '支援事業所名　当月の契約支援情報を参照
            If InStr(sタグ, "支援事業所_PK_事業所キー") > 0 Then

                ' Lists each cached office with a non-empty PK that handles service 43 or 46 and
                ' has a non-empty 有効フラグ. Each is shown as its office number, a full-width space
                ' and its service-43 name, keyed by PK; unlike the other lists, no blank entry is
                ' added.
                .Items.Clear()
                '事業所名を設定
                For Each c In mCashManager.mJigyosyoJoho_V2
                    If c IsNot Nothing AndAlso c.PK_サービス事業者 <> "" Then
                        If c.GetTantoService(43) = True OrElse c.GetTantoService(46) = True Then
                            If c.有効フラグ <> "" Then
                                .Items.Add(New cComboData(c.事業所番号 & "　" & c.GetKobetuMeisyo(43), c.PK_サービス事業者))
                            End If
                        End If
                    End If
                Next

            End If

            '自立度別設定
            If InStr(sタグ, "日常生活自立度_障害") > 0 Then

                .Items.Clear()

                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("自立", "自立"))
                .Items.Add(New cComboData("不明", "不明"))
                .Items.Add(New cComboData("Ｊ１", "Ｊ１"))
                .Items.Add(New cComboData("Ｊ２", "Ｊ２"))
                .Items.Add(New cComboData("Ａ１", "Ａ１"))
                .Items.Add(New cComboData("Ａ２", "Ａ２"))
                .Items.Add(New cComboData("Ｂ１", "Ｂ１"))
                .Items.Add(New cComboData("Ｂ２", "Ｂ２"))
                .Items.Add(New cComboData("Ｃ１", "Ｃ１"))
                .Items.Add(New cComboData("Ｃ２", "Ｃ２"))

            End If

            '自立度別設定
            If InStr(sタグ, "日常生活自立度_認知症") > 0 Then

                .Items.Clear()

                .Items.Add(New cComboData("", ""))
                .Items.Add(New cComboData("不明", "不明"))
                .Items.Add(New cComboData("自立", "自立"))
                .Items.Add(New cComboData("Ⅰ", "Ⅰ"))
                .Items.Add(New cComboData("Ⅱa", "Ⅱa"))
                .Items.Add(New cComboData("Ⅱb", "Ⅱb"))
                .Items.Add(New cComboData("Ⅲa", "Ⅲa"))
                .Items.Add(New cComboData("Ⅲb", "Ⅲb"))
                .Items.Add(New cComboData("Ⅳ", "Ⅳ"))
                .Items.Add(New cComboData("Ｍ", "Ｍ"))

            End If

            '作成者設定
            If InStr(sタグ, "作成者") > 0 Then

                ' Offers only staff marked as welfare-equipment specialist counsellors whose
                ' cached login info exists and has IsYuko True, shown as surname, space and given
                ' name, keyed by staff code.
                .Items.Clear()

                For Each o As cデータ_登録_職員 In cデータ_基本.MakeリストOf基本データ(Of cデータ_登録_職員)("M_登録情報_職員", "", "", "")
                    If o.担当業務_訪福祉用具専門相談員 Then
                        Dim t As cデータ_ログイン = mCashManager.Get職員情報(o.職員コード)
                        If t IsNot Nothing AndAlso t.IsYuko = True Then
                            .Items.Add(New cComboData(t.Sei & " " & t.Mei, t.SyokuinCode))
                        End If
                    End If
                Next

            End If

            '説明担当者名設定（基準緩和対応）
            If InStr(sタグ, "説明担当者名") > 0 Then
                ' Uses the same staff filter, display text and key as the 作成者 list.
                .Items.Clear()
                For Each o As cデータ_登録_職員 In cデータ_基本.MakeリストOf基本データ(Of cデータ_登録_職員)("M_登録情報_職員", "", "", "")
                    If o.担当業務_訪福祉用具専門相談員 Then
                        Dim t As cデータ_ログイン = mCashManager.Get職員情報(o.職員コード)
                        If t IsNot Nothing AndAlso t.IsYuko = True Then
                            .Items.Add(New cComboData(t.Sei & " " & t.Mei, t.SyokuinCode))
                        End If
                    End If
                Next
            End If
        End With

    End Sub

#Region "バイタル数値設定"
    Private Sub s_InitVitalCmb()
        Dim iFrom As Integer = 0
        Dim iTo As Integer = 0
        Dim i As Integer = 0

        '体重
        With クライアントForm.cmb体重
            ' The weight list runs 5 past each bound, from 75 down to 30 in steps of 1, giving 46
            ' values after the blank entry.
            iFrom = 70 : iTo = 35 : .Items.Clear() : .Items.Add(New cComboData("", ""))
            For i = iFrom + 5 To iTo - 5 Step -1 : .Items.Add(New cComboData(CStr(i), CStr(i))) : Next
        End With

        '体重小数点第一位
        With クライアントForm.cmb体重_小数点第一位
            ' Tenths are offered as 90, 80 … 00, two digits each, giving ten values.
            iFrom = 90 : iTo = 0 : .Items.Clear() : .Items.Add(New cComboData("", ""))
            For i = iFrom To iTo Step -10 : .Items.Add(New cComboData(i.ToString("00"), i.ToString("00"))) : Next
        End With

        '身長
        With クライアントForm.cmb身長
            ' Height has no margin: 180 down to 140, giving 41 values.
            iFrom = 180 : iTo = 140 : .Items.Clear() : .Items.Add(New cComboData("", ""))
            For i = iFrom To iTo Step -1 : .Items.Add(New cComboData(CStr(i), CStr(i))) : Next
        End With

        '身長小数点第一位
        With クライアントForm.cmb身長_小数点第一位
            iFrom = 90 : iTo = 0 : .Items.Clear() : .Items.Add(New cComboData("", ""))
            For i = iFrom To iTo Step -10 : .Items.Add(New cComboData(i.ToString("00"), i.ToString("00"))) : Next
        End With

    End Sub

#End Region

#Region "クリア"

    Public Overrides Function InvokeClearData() As Boolean
        ' A failed base clear returns False before the four lists are touched.
        If MyBase.InvokeClearData = False Then Return False

        ' Each list is emptied in place and its view is reloaded from the empty list, so screen
        ' and record stay in step.
        mData.選定福祉用具リスト.Clear()
        選定福祉用具_Load(mData.選定福祉用具リスト)

        mData.課題と目標リスト.Clear()
        課題と目標_Load(mData.課題と目標リスト)

        mData.必要な理由リスト.Clear()
        必要な理由_Load(mData.必要な理由リスト)

        mData.提案福祉用具リスト.Clear()
        提案福祉用具_Load(mData.提案福祉用具リスト)

        Return True
    End Function

#End Region

#Region "表示処理"

    Public Overrides Sub InvokeData2Screen()

        ' Height and weight are held as separate integer and tenth strings and go straight into
        ' the combo Text.
        With mData

            クライアントForm.cmb身長.Text = .身体状況ADL_身長_整数
            クライアントForm.cmb身長_小数点第一位.Text = .身体状況ADL_身長_小数
            クライアントForm.cmb体重.Text = .身体状況ADL_体重_整数
            クライアントForm.cmb体重_小数点第一位.Text = .身体状況ADL_体重_小数

            'エディションによる表示制御
            If .エディション <> 0 AndAlso _
                .エディション <> 1 AndAlso _
                .エディション <> 2 Then .エディション = 2

            ' Any edition other than 0, 1 or 2 has just been forced to 2 in the record itself; 2,
            ' 1 and 0 then build the third, second and first edition layouts.
            If .エディション = 2 Then
                makeThirdEditionScreen()
            ElseIf .エディション = 1 Then
                makeSecondEditionScreen()
            Else
                makeFirstEditionScreen()
            End If

            選定福祉用具_Load(mData.選定福祉用具リスト)

            課題と目標_Load(mData.課題と目標リスト)

            必要な理由_Load(mData.必要な理由リスト)

            提案福祉用具_Load(mData.提案福祉用具リスト)

            ' The base transfer runs after the layout and the four lists are in place.
            MyBase.InvokeData2Screen()


            ' These fields are set after the base call, so they are what the controls hold on
            ' return. Editions 1 and 2 fill the _New controls and blank the retired inputs, and
            ' edition 0 does the reverse.
            If .エディション = 2 Then
                クライアントForm.cmb日常生活自立度_認知症_New.Text = .日常生活自立度_認知症
                クライアントForm.cmb日常生活自立度_障害_New.Text = .日常生活自立度_障害
                クライアントForm.txt_意欲意向_ご本人の気持ち_内容.Text = .ご本人の気持ち_内容

                '入力欄は削除されて空文字列固定
                クライアントForm.txtご本人の気持ち_内容.Text = ""
                クライアントForm.txt留意事項_New.Text = .留意点
                '入力欄は削除されて空文字列固定
                クライアントForm.txt留意点.Text = ""
           

            ElseIf .エディション = 1 Then
                クライアントForm.cmb日常生活自立度_認知症_New.Text = .日常生活自立度_認知症
                クライアントForm.cmb日常生活自立度_障害_New.Text = .日常生活自立度_障害
                クライアントForm.txt_意欲意向_ご本人の気持ち_内容.Text = .ご本人の気持ち_内容

                '入力欄は削除されて空文字列固定
                クライアントForm.txtご本人の気持ち_内容.Text = ""
                クライアントForm.txt留意事項_New.Text = .留意点
                '入力欄は削除されて空文字列固定
                クライアントForm.txt留意点.Text = ""

            Else

                ' 2023/09/04 日常生活自立度_認知症またはご本人の気持ち_内容が未入力でも、ユーザーが入力した文字列を表示してください
                クライアントForm.cmb日常生活自立度_認知症.Text = .日常生活自立度_認知症
                クライアントForm.cmb日常生活自立度_障害.Text = .日常生活自立度_障害
                クライアントForm.txtご本人の気持ち_内容.Text = .ご本人の気持ち_内容

                クライアントForm.txt_意欲意向_ご本人の気持ち_内容.Text = ""
                クライアントForm.txt留意事項_New.Text = ""
                クライアントForm.txt留意点.Text = .留意点
            End If

        End With

    End Sub

#End Region

#Region "入力チェック"

    ''' <summary>
    ''' データ保存処理
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        ' A failed base transfer returns False before any field of mData is written here.
        If MyBase.InvokeScreen2Data = False Then Return False

        With クライアントForm

            'コンボの値を転記
            mData.身体状況ADL_身長_小数 = .cmb身長_小数点第一位.Text
            mData.身体状況ADL_身長_整数 = .cmb身長.Text
            mData.身体状況ADL_体重_小数 = .cmb体重_小数点第一位.Text
            mData.身体状況ADL_体重_整数 = .cmb体重.Text

            ' Editions 1 and 2 read the _New controls and blank the FAX; any other value, 0 or
            ' not, reads the old controls and leaves the FAX as it is.
            If mData.エディション = 2 Then
                mData.日常生活自立度_認知症 = .cmb日常生活自立度_認知症_New.Text
                mData.日常生活自立度_障害 = .cmb日常生活自立度_障害_New.Text
                '2021/10/05 オミクロン株対策改修
                mData.ご本人の気持ち_内容 = .txt_意欲意向_ご本人の気持ち_内容.Text
                mData.留意点 = .txt留意事項_New.Text
                mData.利用者_FAX = ""
            ElseIf mData.エディション = 1 Then
                mData.日常生活自立度_認知症 = .cmb日常生活自立度_認知症_New.Text
                mData.日常生活自立度_障害 = .cmb日常生活自立度_障害_New.Text
                mData.ご本人の気持ち_内容 = .txt_意欲意向_ご本人の気持ち_内容.Text
                mData.留意点 = .txt留意事項_New.Text
                mData.利用者_FAX = ""
            Else
                mData.日常生活自立度_認知症 = .cmb日常生活自立度_認知症.Text
                mData.日常生活自立度_障害 = .cmb日常生活自立度_障害.Text
                mData.ご本人の気持ち_内容 = .txtご本人の気持ち_内容.Text
                mData.留意点 = .txt留意点.Text

            End If

        End With

        Return True

    End Function
#End Region

End Class
