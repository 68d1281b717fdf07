' Drives the screen for a welfare-equipment service plan by adapting a shared plan-document base
' class to one form and one data object. Each saved plan appears in the plan list as its two-digit
' plan number plus its era-formatted creation date, keyed by its update key. When the user list is
' updated, the user record's latest plan number and date are refreshed before the base update
' runs. A new plan loads the selected user's data, preselects the logged-in staff member, then
' fills four list sections from mData. makeFirstEditionScreen reshapes the shared form for this
' edition: it reorders tabs, repositions or hides ADL rows, and widens storage lengths for two
' long text items.
Imports System.Data.SqlClient
Imports FCLib
Imports FCLib.fc
Imports FCLib.fc.d日付関係
Imports FCLib.fc.date_func
Imports FCLib.cls_Clipboard_func
Imports FCLib.num_func
Imports FCLib.img_func
Imports FCLib.str_func
Imports FCLib.con_ctl_func
Imports FCLib.DateOp
Imports FcStandardReports
Imports FcStandardReports.mdlRoudouKasanyou


Partial Public Class cサービス計画_提供サービス計画書_福祉用具
    Inherits Abstract画面_基本_計画書関連

    ''' <summary>
    ''' Form whose controls every method here reads and rewrites; WithEvents lets this class handle
    ''' its events.
    ''' </summary>
    Private WithEvents クライアントForm As fサービス計画_提供サービス計画書_福祉用具

    ''' <summary>
    ''' Also reused as the Y position of the その他 row in the ADL layout, where 300 continues the
    ''' 25-pixel row step.
    ''' </summary>
    Private Const Const_Pnl選定福祉用具一覧_Height As Integer = 300

    ''' <summary>
    ''' Plan data that the screen methods read; makeFirstEditionScreen also changes field lengths in
    ''' its ItemList.
    ''' </summary>
    Private mData As cデータ_サービス計画_提供サービス計画書_福祉用具

    ''' <summary>
    ''' Shared X offsets for the ADL rows: each label sits at 17 and its input at 100, so the rows
    ''' line up in two columns.
    ''' </summary>
    Private Const X_身体状況_Label As Integer = 17
    Private Const X_身体状況_Panel As Integer = 100

#Region " GUI MENUS... 親クラスをオーバーライドする画面毎の設定項目.. "
    ''' <summary>
    ''' 計画書リストスプレッドに表示される文字列を返します。
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function InvokeMakeListData(ByVal d As FirstCareV5.cデータ_基本) As FCLib.cComboData

        ' The base-typed argument is converted implicitly; a Nothing argument stays Nothing and is
        ' handled next.
        Dim wData As cデータ_サービス計画_提供サービス計画書_福祉用具 = d

        ' A Nothing record yields an empty text/key pair instead of failing on the field reads
        ' below.
        If wData Is Nothing Then Return New FCLib.cComboData("", "")

        ' For example, plan number 3 shows as "03" followed by the era-format creation date, and
        ' the update key becomes the entry's internal key.
        Return New cComboData(wData.計画書番号.ToString("00") & " " & 和暦YMD(wData.作成日, False), wData.更新キー)

    End Function
#End Region

    '情報をロックテーブルに送る場合、以下をOverride
    Public Overrides Sub 利用者リスト更新()

        利用者個人_計画書作成日_update(DB_TBL_NAME,
                                   "計画書番号",
                                   "福祉用具貸与計画書_最新作成番号",
                                   "作成日",
                                   "福祉用具貸与計画書_最新作成日",
                                   False,
                                   "",
                                   Nothing)

        ' The user's plan columns are refreshed first, then the base class continues its own list
        ' update.
        MyBase.利用者リスト更新()

    End Sub

    ''' <summary>
    ''' Loads the selected user's information first, because the combo selection and the four list
    ''' loads below read the form and mData it fills.
    ''' </summary>
    Public Overrides Sub 新規作成時の処理()
        '読み込み（新規の場合は前回の情報を読み込む）
        Load利用者情報(mFirstCare_共通情報.Selected利用者Key)

        ' Untyped loop variable; each combo item is cast to cComboData, so the list must hold only
        ' that type.
        Dim buff

        For Each buff In クライアントForm.ComboBox1.Items
            ' Matches on the internal key but sets the visible text to the login name; if no item
            ' matches, the combo keeps its current text.
            If CType(buff, cComboData).内部キー = PropRes.LoginUserId Then
                クライアントForm.ComboBox1.Text = PropRes.LoginUserName
                Exit For
            End If
        Next

        Me.選定福祉用具_Load(mData.選定福祉用具リスト)
        Me.課題と目標_Load(mData.課題と目標リスト)
        Me.必要な理由_Load(mData.必要な理由リスト)
        Me.提案福祉用具_Load(mData.提案福祉用具リスト)

        ' Set last, after all loads, so the screen is flagged as updated for the new plan.
        IsUpdate = True

    End Sub

    Private Sub makeFirstEditionScreen()

        Dim selectTabpage As TabPage
        ' The current tab is remembered because removing and inserting pages can change the
        ' selection; it is restored after the reordering.
        selectTabpage = クライアントForm.Tab福祉用具計画書.SelectedTab
        クライアントForm.pnl身体状況ADL.AutoScrollPosition = New Point(0, 0)

        If クライアントForm.Tab福祉用具計画書.TabPages.Contains(クライアントForm.Tab意欲意向) Then
            クライアントForm.Tab福祉用具計画書.TabPages.Remove(クライアントForm.Tab意欲意向)
        End If

        If クライアントForm.Tab福祉用具計画書.TabPages.Contains(クライアントForm.Tab課題目標) Then
            クライアントForm.Tab福祉用具計画書.TabPages.Remove(クライアントForm.Tab課題目標)
        End If

        If クライアントForm.Tab福祉用具計画書.TabPages.Contains(クライアントForm.Tab必要な理由) Then
            クライアントForm.Tab福祉用具計画書.TabPages.Remove(クライアントForm.Tab必要な理由)
        End If

        If クライアントForm.Tab福祉用具計画書.TabPages.Contains(クライアントForm.Tab提案福祉用具) Then
            クライアントForm.Tab福祉用具計画書.TabPages.Remove(クライアントForm.Tab提案福祉用具)
        End If

        ' 住環境 is removed even when present, so the insert below always places it at index 5, with
        ' 福祉用具利用目標 following at index 6.
        If クライアントForm.Tab福祉用具計画書.TabPages.Contains(クライアントForm.Tab住環境) Then
            クライアントForm.Tab福祉用具計画書.TabPages.Remove(クライアントForm.Tab住環境)
        End If

        If Not クライアントForm.Tab福祉用具計画書.TabPages.Contains(クライアントForm.Tab住環境) Then

            クライアントForm.Tab福祉用具計画書.TabPages.Insert(5, クライアントForm.Tab住環境)

        End If

        If Not クライアントForm.Tab福祉用具計画書.TabPages.Contains(クライアントForm.Tab福祉用具利用目標) Then

            クライアントForm.Tab福祉用具計画書.TabPages.Insert(6, クライアントForm.Tab福祉用具利用目標)

        End If

        'テーブルサイズの調整
        クライアントForm.Tbl選定福祉用具一覧.ColumnStyles.Item(0).Width = 719.0F
        クライアントForm.Pnl選定福祉用具一覧.Width = 946


        ' Falls back to the first tab when the remembered page was one of those just removed, such
        ' as Tab課題目標.
        If クライアントForm.Tab福祉用具計画書.Contains(selectTabpage) Then
            クライアントForm.Tab福祉用具計画書.SelectedTab = selectTabpage
        Else
            クライアントForm.Tab福祉用具計画書.SelectedIndex = 0
        End If

        クライアントForm.grp福祉用具専門相談員.Text = "作成者"

        クライアントForm.lblTitle1.Text = "※福祉用具サービス計画書は、"
        クライアントForm.lblTitle2.Text = "『一般社団法人　全国福祉用具専門相談員協会』"
        クライアントForm.lblTitle3.Text = "「ふくせん福祉用具サービス計画書」"
        クライアントForm.lblTitle4.Text = "「ふくせんモニタリングシート」に準拠しています。"
        クライアントForm.lbl介護度.Text = "介護度"

        クライアントForm.lbl居宅介護支援事業所名.Text = "支援事業所"
        クライアントForm.lblFAX.Visible = True
        クライアントForm.MyTel2.Visible = True
        クライアントForm.MyTel2.Enabled = True

        ' ADL rows are stacked 25 pixels apart, with each panel 5 pixels above its label: 寝返り at
        ' label 70/panel 65, 起き上がり at 95/90, and so on down to 入浴 at 270/265.
        setControl(クライアントForm.lbl寝返り, X_身体状況_Label, 70, True)
        setControl(クライアントForm.p_寝返り, X_身体状況_Panel, 65, True)

        ' The two-argument setControl with False is applied to the 一部介助 button of 寝返り, 起き上がり,
        ' 立ち上がり and 歩行 only; 移乗 and later rows are left as they are.
        setControl(クライアントForm.rb_寝返り_一部介助, False)

        setControl(クライアントForm.lbl起き上がり, X_身体状況_Label, 95, True)
        setControl(クライアントForm.p_起き上がり, X_身体状況_Panel, 90, True)

        setControl(クライアントForm.rb_起き上がり_一部介助, False)

        setControl(クライアントForm.lbl立ち上がり, X_身体状況_Label, 120, True)
        setControl(クライアントForm.p_立ち上がり, X_身体状況_Panel, 115, True)

        setControl(クライアントForm.rb_立ち上がり_一部介助, False)

        setControl(クライアントForm.lbl歩行, X_身体状況_Label, 145, True)
        setControl(クライアントForm.p_歩行, X_身体状況_Panel, 140, True)

        setControl(クライアントForm.rb_歩行_一部介助, False)

        setControl(クライアントForm.lbl移乗, X_身体状況_Label, 170, True)
        setControl(クライアントForm.p_移乗, X_身体状況_Panel, 165, True)

        setControl(クライアントForm.lbl座位, X_身体状況_Label, 195, True)
        setControl(クライアントForm.p_座位, X_身体状況_Panel, 190, True)

        setControl(クライアントForm.lbl移動, X_身体状況_Label, 220, True)
        setControl(クライアントForm.p_移動, X_身体状況_Panel, 215, True)

        setControl(クライアントForm.lbl排泄, X_身体状況_Label, 245, True)
        setControl(クライアントForm.p_排泄, X_身体状況_Panel, 240, True)

        setControl(クライアントForm.lbl入浴, X_身体状況_Label, 270, True)
        setControl(クライアントForm.p_入浴, X_身体状況_Panel, 265, True)


        setControl(クライアントForm.lblその他, X_身体状況_Label, Const_Pnl選定福祉用具一覧_Height, True)
        ' From here the step widens to 40 pixels, placing the text inputs at 295, 335 and 375.
        setControl(クライアントForm.txt身体状況ADL_その他, X_身体状況_Panel, 295, True)

        setControl(クライアントForm.lbl疾病, X_身体状況_Label, 340, True)
        setControl(クライアントForm.txt身体状況ADL_疾病, X_身体状況_Panel, 335, True)

        クライアントForm.lbl麻痺.Text = "麻痺"
        setControl(クライアントForm.lbl麻痺, X_身体状況_Label, 380, True)
        setControl(クライアントForm.txt身体状況ADL_麻痺, X_身体状況_Panel, 375, True)

        '非表示
        setControl(クライアントForm.lbl屋内歩行, 0, 0, False)
        setControl(クライアントForm.p_屋内歩行, 0, 0, False)
        setControl(クライアントForm.lbl屋外歩行, 0, 0, False)
        setControl(クライアントForm.pnl屋外歩行, 0, 0, False)
        setControl(クライアントForm.lbl食事, 0, 0, False)
        setControl(クライアントForm.pnl食事, 0, 0, False)
        setControl(クライアントForm.lbl更衣, 0, 0, False)
        setControl(クライアントForm.pnl更衣, 0, 0, False)
        setControl(クライアントForm.lbl意思の伝達, 0, 0, False)
        setControl(クライアントForm.pnl意思の伝達, 0, 0, False)
        setControl(クライアントForm.lbl視覚聴覚, 0, 0, False)
        setControl(クライアントForm.txt身体状況ADL_視覚聴覚, 0, 0, False)

        クライアントForm.grp日常生活自立度判定基準.Enabled = False
        クライアントForm.grp日常生活自立度判定基準.Visible = False

        setControl(クライアントForm.lbl特記事項, 0, 0, False)
        setControl(クライアントForm.txt身体状況ADL_特記事項, 0, 0, False)

        ' SetTabStop is applied only to radio panels whose mData value is still empty, with one
        ' check per ADL item.
        If mData.身体状況ADL_寝返り = "" Then
            SetTabStop(クライアントForm.p_寝返り)
        End If
        If mData.身体状況ADL_起き上がり = "" Then
            SetTabStop(クライアントForm.p_起き上がり)
        End If
        If mData.身体状況ADL_立ち上がり = "" Then
            SetTabStop(クライアントForm.p_立ち上がり)
        End If
        If mData.身体状況ADL_歩行 = "" Then
            SetTabStop(クライアントForm.p_歩行)
        End If
        If mData.身体状況ADL_移乗 = "" Then
            SetTabStop(クライアントForm.p_移乗)
        End If
        If mData.身体状況ADL_座位 = "" Then
            SetTabStop(クライアントForm.p_座位)
        End If
        If mData.身体状況ADL_移動 = "" Then
            SetTabStop(クライアントForm.p_移動)
        End If
        If mData.身体状況ADL_排泄 = "" Then
            SetTabStop(クライアントForm.p_排泄)
        End If
        If mData.身体状況ADL_入浴 = "" Then
            SetTabStop(クライアントForm.p_入浴)
        End If

        クライアントForm.lbl本人との続柄.Text = "ご本人との続柄"
        クライアントForm.lbl相談内容.Text = "ご相談内容"

        ' Group boxes form two columns, the left at X 15 and the right at X 408; the TabIndex
        ' values below order the left column top to bottom before the right one.
        setControl(クライアントForm.grp他のサービス利用状況, 15, 21, True)
        setControl(クライアントForm.gb_家族主介護者, 15, 105, True)
        setControl(クライアントForm.gb_特記事項, 408, 105, True)
        setControl(クライアントForm.gb_利用福祉用具, 15, 171, True)
        setControl(クライアントForm.gb_自立度, 15, 254, True)
        setControl(クライアントForm.gb_本人の気持ち, 408, 205, True)

        クライアントForm.lbl特記事項_注意.Visible = False

        'TabIndexを設定
        クライアントForm.grp他のサービス利用状況.TabIndex = 1
        クライアントForm.gb_家族主介護者.TabIndex = 2
        クライアントForm.gb_利用福祉用具.TabIndex = 3
        クライアントForm.gb_自立度.TabIndex = 4
        クライアントForm.gb_特記事項.TabIndex = 5
        クライアントForm.gb_本人の気持ち.TabIndex = 6

        setControl(クライアントForm.gb_利用者の意欲意向, 0, 0, False)
        クライアントForm.gp_居住サービス計画_本人家族生活意向.Text = "ご本人及びご家族の生活に対する意向"
        クライアントForm.lbl居住サービス計画_本人.Text = "ご本人"
        クライアントForm.lbl居住サービス計画_家族.Text = "ご家族"


        setControl(クライアントForm.gb_生活全般の解決すべき課題, 471, 22, True)

        ' Uses the same empty-value rule as the ADL panels, here for the feelings, dwelling and
        ' elevator selections.
        If mData.ご本人の気持ち_確認状態 = "" Then
            SetTabStop(クライアントForm.p_本人の気持ち)
        End If
        If mData.住環境_住居 = "" Then
            SetTabStop(クライアントForm.p_住居)
        End If
        If mData.住環境_エレベーター_有無 = "" Then
            SetTabStop(クライアントForm.p_エレベーター有無)
        End If

        クライアントForm.grp納入予定日.Enabled = True
        クライアントForm.grp納入予定日.Visible = True

        クライアントForm.Btn提案福祉用具取り込み.Visible = False

        setControl(クライアントForm.pnl課題目標, 0, 0, False)

        setControl(クライアントForm.txt福祉用具利用目標, 15, 44, True)

        クライアントForm.txt留意点.Enabled = True
        クライアントForm.txt留意点.Visible = True

        クライアントForm.txt留意事項_New.Enabled = False
        クライアントForm.txt留意事項_New.Visible = False
        クライアントForm.txt留意事項_New.Text = ""

        クライアントForm.grp説明日.Enabled = False
        クライアントForm.grp説明日.Visible = False
        クライアントForm.grp説明担当者名.Enabled = False
        クライアントForm.grp説明担当者名.Visible = False

        ' Counts how many of the two target items have been adjusted, so the loop can stop once
        ' both are found.
        Dim count As Integer = 0

        For Each iData0 As cItemData In mData.ItemList
            If iData0.DB_項目名 = "ご本人の気持ち_内容" Then
                ' Stored text longer than the 168-character box limit set below gets 384;
                ' otherwise the length is 336, twice 168. For example, a 200-character entry gets
                ' 384.
                If mData.ご本人の気持ち_内容.Length > 168 Then
                    iData0.DB_長さ = 384
                Else
                    iData0.DB_長さ = 336
                End If
                count = count + 1
            ElseIf iData0.DB_項目名 = "留意点" Then
                ' Same rule for 留意点 with a limit of 486: longer text gives 1296, otherwise 972,
                ' twice 486.
                If mData.留意点.Length > 486 Then
                    iData0.DB_長さ = 1296
                Else
                    iData0.DB_長さ = 972
                End If
                count = count + 1
            End If

            ' count reaches 2 only after both names have matched, so the rest of ItemList is
            ' skipped.
            If count > 1 Then
                Exit For
            End If
        Next

        クライアントForm.txtご本人の気持ち_内容.MaxLength() = 168
        クライアントForm.txt留意点.MaxLength() = 486

        クライアントForm.lbl提案福祉用具の注意点.Visible = False
        クライアントForm.lbl選定福祉用具の注意点.Visible = False

    End Sub



End Class
