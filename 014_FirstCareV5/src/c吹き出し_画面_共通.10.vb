' Screen logic shared by the speech-balloon editing screens for visit-type and small multifunction
' services. It maps a service type code to the labels for the service provision system
' strengthening addition, and warns when a same-building deduction and a transport deduction are
' both chosen. It also narrows which calendar days can be picked, and sets the insurer labels and
' the target insurer number. The calendar methods share one pattern: read the calendar's day flag
' array, where index = day of month and True = selectable, clear some days, then write the array
' and the default month back. The base class returns Nothing for screen controls; derived screens
' override the properties for the controls they actually show.
Imports FCLib

Partial Public MustInherit Class c吹き出し_画面_共通
    Inherits c画面_基本



#Region "訪問系"
#Region "サービス提供体制強化加算チェック"
    ''' <summary>
    ''' For types "27"/"28" the value must convert to 5, for the listed group it is always False,
    ''' and for any other type it must convert to 4. For example, type "13" with value "4" gives
    ''' True, while type "27" with "4" gives False.
    ''' </summary>
    Private Shared Function isサービス提供体制強化加算_Ⅲ(ByVal iサービス種類 As String, ByVal i体制_加算値 As String) As Boolean
        Select Case iサービス種類
            Case "27", "28"
                Return 5 = fc.ToInt(i体制_加算値, False)

            Case "16", "66" _
                , "65" _
                , "A5" _
                , "71" _
                , "72", "74"
                Return False
        End Select
        Return 4 = fc.ToInt(i体制_加算値, False)
    End Function
    ''' <summary>
    ''' Returns the label text for tier Ⅰイ by service type; the leading digit differs by group. For
    ''' "71" the label depends on whether the care fee category text contains "Ⅱ". For example,
    ''' "夜間Ⅱ" gives "5.加算Ⅱイ" and "" gives "4.加算Ⅰイ". The first matching Case wins, so "71" never
    ''' reaches the later group list.
    ''' </summary>
    Private Shared Function toサービス提供体制強化加算_Ⅰイ(ByVal iサービス種類 As String, Optional ByVal i71夜間訪問_介護費区分 As String = "") As String
        Select Case iサービス種類
            Case "27", "28"
                Return "2.加算Ⅰ"

            Case "71"
                If 0 < InStr(i71夜間訪問_介護費区分, "Ⅱ") Then
                    Return "5.加算Ⅱイ"
                End If
                Return "4.加算Ⅰイ"

            Case "12", "62"
                Return "3.加算Ⅰ"

            Case "16", "66" _
                , "65" _
                , "A5" _
                , "A6" _
                , "71" _
                , "72", "74"
                Return "4.加算Ⅰ"
        End Select
        '
        Return "5.加算Ⅰ"
    End Function
    ''' <summary>
    ''' Same shape as the Ⅰイ mapping. Only "27"/"28" and "71" differ from the default "2.加算Ⅱ"; "71"
    ''' checks the care fee category for "Ⅱ" the same way.
    ''' </summary>
    Private Shared Function toサービス提供体制強化加算_Ⅰロ(ByVal iサービス種類 As String, Optional ByVal i71夜間訪問_介護費区分 As String = "") As String
        Select Case iサービス種類
            Case "27", "28"
                Return "3.加算Ⅱ"

            Case "71"
                If 0 < InStr(i71夜間訪問_介護費区分, "Ⅱ") Then
                    Return "3.加算Ⅱロ"
                End If
                Return "2.加算Ⅰロ"

            Case "12", "62"
                Return "2.加算Ⅱ"

            Case "16", "66" _
                , "65" _
                , "A5" _
                , "71" _
                , "72", "74"
                Return "2.加算Ⅱ"
        End Select
        '
        Return "2.加算Ⅱ"
    End Function
    ''' <summary>
    ''' Tier Ⅱ maps to the "加算Ⅲ" label, numbered 4 for "27"/"28" and 3 for every other type.
    ''' </summary>
    Private Shared Function toサービス提供体制強化加算_Ⅱ(ByVal iサービス種類 As String) As String
        Select Case iサービス種類

            Case "27", "28"
                Return "4.加算Ⅲ"

            Case "16", "66" _
                , "65" _
                , "A5" _
                , "71" _
                , "72", "74"
                Return "3.加算Ⅲ"

        End Select
        '
        Return "3.加算Ⅲ"
    End Function
    ''' <summary>
    ''' Tier Ⅲ maps to the "加算Ⅳ" label, numbered 5 for "27"/"28" and 4 for every other type.
    ''' </summary>
    Private Shared Function toサービス提供体制強化加算_Ⅲ(ByVal iサービス種類 As String) As String
        Select Case iサービス種類

            Case "27", "28"
                Return "5.加算Ⅳ"

            Case "16", "66" _
                , "65" _
                , "A5" _
                , "71" _
                , "72", "74"
                Return "4.加算Ⅳ"

        End Select
        Return "4.加算Ⅳ"
    End Function
#End Region

    ''' <summary>
    ''' [同一建物居住者減算]と[送迎減算]の排他関係にチェックを入れる(排他関係にあるからチェックする必要有)
    ''' </summary>
    ''' <param name="iクリック対象_コントロール">[同一建物居住者減算]と[送迎減算]系コントロール以外はtrueを返却する事</param>
    ''' <returns>true:排他関係OK</returns>
    ''' <remarks>通所介護</remarks>
    Public Function f_CheckOK_同一建物減算と送迎減算の排他関係(ByVal iクリック対象_コントロール As Object) As Boolean
        '
        If iクリック対象_コントロール Is Nothing OrElse Me.画面_同一建物居住減算 Is Nothing OrElse Me.画面_同一建物居住減算_なし Is Nothing Then Return True
        ' The base class returns Nothing for these controls, so screens without them skip the
        ' check entirely.
        If Me.画面_通所_送迎減算_なし Is Nothing Then Return True
        ' Only a change that turns a deduction on can create a conflict, so unchecking or
        ' deselecting returns at once.
        If iクリック対象_コントロール.Equals(Me.画面_同一建物居住減算) Then
            If Me.画面_同一建物居住減算.Checked Then
            Else
                Return True
            End If
        ElseIf iクリック対象_コントロール.Equals(Me.画面_同一建物居住減算_なし) OrElse _
               iクリック対象_コントロール.Equals(Me.画面_同一建物居住減算_20人以上) OrElse _
               iクリック対象_コントロール.Equals(Me.画面_同一建物居住減算_50人以上) Then
            ' A radio button raises its change event both when it is selected and when it is
            ' deselected; only the newly selected one goes on to the conflict test.
            If DirectCast(iクリック対象_コントロール, RadioButton).Checked Then
            Else
                Return True
            End If
        ElseIf iクリック対象_コントロール.Equals(Me.画面_通所_送迎減算_迎えのみ) OrElse _
               iクリック対象_コントロール.Equals(Me.画面_通所_送迎減算_送りのみ) OrElse _
               iクリック対象_コントロール.Equals(Me.画面_通所_送迎減算_送迎) Then
            If DirectCast(iクリック対象_コントロール, RadioButton).Checked Then
            Else
                Return True
            End If
        Else
            Return True
        End If
        ' Conflict means any same-building option other than none is on while any transport
        ' deduction option is on. The message is informational: every path, including this one,
        ' returns True.
        If Me.画面_同一建物居住減算.Checked OrElse _
           Me.画面_同一建物居住減算_20人以上.Checked OrElse _
           Me.画面_同一建物居住減算_50人以上.Checked Then
            If Me.画面_通所_送迎減算_迎えのみ.Checked OrElse _
               Me.画面_通所_送迎減算_送りのみ.Checked OrElse _
               Me.画面_通所_送迎減算_送迎.Checked Then
                ShowMsg("「" & Me.画面_同一建物居住減算.Text & "」と「送迎減算」が同時に指定されています。" & vbCr & _
                        "どちらか一方を指定してください。", MsgBoxStyle.OkOnly)
                Return True
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' A name containing "イ" (tested first) or "ロ" is wrapped as the matching tier control's text
    ''' plus "&lt;name&gt;". For example, "加算Ⅰロ" becomes the Ⅰロ control text followed by
    ''' "&lt;加算Ⅰロ&gt;". Any other name is returned unchanged.
    ''' </summary>
    Private Function f_convertサービス提供体制強化加算_事業所の加算名からコードの加算名(ByVal i事業所の加算名 As String) As String
        Dim mData As c請求_基本 = スケジュール_請求_基本()
        Const C_号括弧_START As String = "<"
        Const C_号括弧_END As String = ">"
        Dim s号 As String = ""
        '
        If (0 < InStr(i事業所の加算名, "イ")) Then
            Return Me.画面_サービス提供強化加算_Ⅰイ.Text & C_号括弧_START & i事業所の加算名 & C_号括弧_END
        ElseIf (0 < InStr(i事業所の加算名, "ロ")) Then
            Return Me.画面_サービス提供強化加算_Ⅰロ.Text & C_号括弧_START & i事業所の加算名 & C_号括弧_END
        End If
        Return i事業所の加算名
    End Function

    Public Sub s_Setカレンダー無効日_自社の居宅支援事業所の期間(ByVal is小規模系短期利用 As Boolean, ByVal i自社給付管理 As Boolean)
        Dim iMap As Boolean() = Me.請求_利用者情報().保険証情報.月内_自社の居宅支援事業所マップ
        Dim i As Integer
        ' Day of the month-end date, i.e. the number of days in the billing month; loops run 1 to
        ' this value.
        Dim idx As Integer = fc.d日付関係.日付D_Int(Me.請求_利用者情報().請求年月_月末)
        Dim iEnable日付リスト As Boolean() = Me.画面_dateカレンダー._My無効日付リスト
        Dim bF As Boolean
        Dim b As Boolean
        '
        If iEnable日付リスト Is Nothing Then
            ' No list yet: a 32-slot array (index 0 unused) with every day of the month
            ' selectable.
            ReDim iEnable日付リスト(31)
            For i = 1 To idx
                iEnable日付リスト(i) = True
            Next
        End If
        For i = 1 To idx
            '-----------------------------
            '訪問介護　用               
            '-----------------------------
            If iEnable日付リスト(i) Then
                ' The map flag says whether that day falls in the in-house care support office's
                ' period.
                b = iMap(i)
                bF = b
                If fc_.Is複合型サービス版_認証済み OrElse _
                   fc.Is小規模多機能版_認証済み Then
                    ' On composite or small multifunction editions the map is inverted for
                    ' short-term use. Otherwise a day is cleared only when it is outside the
                    ' in-house period and the office does not do its own benefit management. For
                    ' example, with a map flag of False and self management True, the day stays
                    ' selectable.
                    If is小規模系短期利用 Then
                        bF = Not b
                        '小規模多機能ではサービスの予定にかかわらず給付管理を行なっていないものは除く
                    ElseIf b = False AndAlso i自社給付管理 = False Then
                        bF = False
                    Else
                        bF = True
                    End If
                End If
                iEnable日付リスト(i) = bF
            End If
        Next
        '
        Me.画面_dateカレンダー._My無効日付リスト = iEnable日付リスト
        Me.画面_dateカレンダー._Myデフォルト年月 = Me.請求_利用者情報().請求年月_月初
        Me.画面_dateカレンダー._My選択日リスト = Me.画面_dateカレンダー._My選択日リスト
    End Sub
    ''' <summary>
    ''' 事業所情報を考慮した無効日をセット
    ''' </summary>
    Protected Sub s_Setカレンダー無効日_小規模多機能系_事業所()
        ' Only runs on the certified small multifunction edition.
        If fc.Is小規模多機能版_認証済み = False Then Exit Sub
        '
        Dim iMap As Boolean()
        Dim iMaxDay As Integer = fc.d日付関係.日付D_Int(Me.請求_利用者情報().請求年月_月末)
        '

        Dim mData As c請求_基本 = スケジュール_請求_基本()
        Dim iCash保険証 As cCashHokensyo = mCashManager.Get利用者情報(Me.請求_利用者情報.FK_利用者).GetHokensyoInf(Me.請求_利用者情報.請求年月_月初, False, "")
        '
        Dim iEnable日付() As Boolean
        Dim iBK_選択日() As Boolean
        Dim i As Integer

        ' Starts from a fully open month so that earlier restrictions are discarded before
        ' recalculating.
        ReDim iEnable日付(31)
        For i = 1 To iMaxDay
            iEnable日付(i) = True
        Next
        ' Keeps the current selections so that days that become unselectable can be deselected
        ' below.
        iBK_選択日 = Me.画面_dateカレンダー._My選択日リスト

        ' The care-level method reads and writes the calendar list, so the open array is pushed
        ' first and the narrowed result is read back.
        Me.画面_dateカレンダー._My無効日付リスト = iEnable日付
        Me.s_Setカレンダー無効日_指定要介護度の期間外(mData.サービス種類)
        iEnable日付 = Me.画面_dateカレンダー._My無効日付リスト
        iCash保険証 = mCashManager.Get利用者情報(Me.請求_利用者情報.FK_利用者).GetHokensyoInf(Me.請求_利用者情報.請求年月_月初, False, "")
        iMap = Me.請求_利用者情報.保険証情報.月内_自社の居宅支援事業所マップ
        Dim bIs自社 As Boolean
        '
        For i = 1 To iMaxDay
            If iEnable日付(i) Then
                bIs自社 = Me.jjv2 IsNot Nothing AndAlso _
                          Me.jjv2.PK_サービス事業者 = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(mData.サービス種類)
                '
                If iMap(i) OrElse (iCash保険証.IsTajigyosyo = False AndAlso bIs自社 = False) Then
                    iEnable日付(i) = True
                Else
                    iEnable日付(i) = False
                End If
                '
                If iEnable日付(i) = False Then iBK_選択日(i) = False
            End If
        Next
        '
        Me.画面_dateカレンダー._My無効日付リスト = iEnable日付
        Me.画面_dateカレンダー._My選択日リスト = iBK_選択日
        '
        Me.クライアントForm_スケジュール再作成と単位数計算()
    End Sub
    Public Sub s_Setカレンダー無効日_指定要介護度の期間外(ByVal iサービス種類 As String)
        ' Only the first two characters of the service type are used from here on.
        iサービス種類 = Mid(iサービス種類, 1, 2)
        If iサービス種類 = "99" Then
            Exit Sub '99:認定マスター要介護度空指定考慮
        End If
        If Mid(iサービス種類, 1, 1) = "A" Then Exit Sub '法人設定切り替え　
        '
        Dim sKey要介護度 As String = ""
        ' Preventive service types need a day whose care level starts with "要支援"; all others need
        ' "要介護". For example, "要介護3" passes for a non-preventive type.
        If c請求_基本.Is予防サービス種類(iサービス種類) Then
            sKey要介護度 = "要支援"
        Else
            sKey要介護度 = "要介護"
        End If
        '
        Dim iMap_要介護_Strings As String() = 請求_利用者情報().保険証情報.要介護リスト
        Dim iMaxDay As Integer = fc.d日付関係.日付D_Int(Me.請求_利用者情報.請求年月_月末)
        Dim iEnable日付() As Boolean = Me.画面_dateカレンダー._My無効日付リスト()
        Dim i As Integer

        If iEnable日付 Is Nothing Then
            ReDim iEnable日付(31)
            For i = 1 To iMaxDay
                iEnable日付(i) = True
            Next
        End If
        For i = 1 To iMaxDay
            '-----------------------------
            '訪問介護　用               
            '-----------------------------
            If iEnable日付(i) Then
                If sKey要介護度 = Mid(iMap_要介護_Strings(i), 1, 3) Then
                Else
                    iEnable日付(i) = False
                End If
            End If
        Next
        '
        '訪問看護・訪問リハビリの月末近くの医療保険利用無効日対応
        Dim mySchedule As c請求_基本 = Me.スケジュール_請求_基本
        ' For home-visit nursing with a medical schedule, the care-level result is replaced
        ' entirely by the span of medical insurance and public expense coverage.
        If TypeOf (mySchedule) Is c月間スケジュール13_訪問看護 Then
            Dim mySchedule_看護 As c月間スケジュール13_訪問看護 = DirectCast(mySchedule, c月間スケジュール13_訪問看護)
            If mySchedule_看護._医療_訪問看護スケジュール IsNot Nothing Then
                ' Start at the latest and end at the earliest possible day, so each entry can only
                ' widen the span.
                Dim s1日 As Integer = 31
                Dim e末日 As Integer = 1
                Dim H期間 As Integer
                Dim av_Kand As cCashRiyosya = mCashManager.Get利用者情報(Me.請求_利用者情報.FK_利用者)
                Dim av_hokenList As List(Of cデータ_利用者_医療保険_被保)
                av_hokenList = av_Kand.GetHokensyoInf_IryoN(Me.請求_利用者情報.請求年月_月末)
                Dim av As cデータ_利用者_医療保険_被保
                If av_hokenList IsNot Nothing Then
                    For Each av In av_hokenList
                        H期間 = fc.d日付関係.日付D_Int(av.有効期間_開始)
                        ' An entry that began in an earlier month counts from day 1; one that ends
                        ' in a later month counts to the last day of the month.
                        If fc.d日付関係.西暦YM_Int(av.有効期間_開始) < fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月末) Then H期間 = 1
                        If H期間 < s1日 Then s1日 = H期間
                        H期間 = fc.d日付関係.日付D_Int(av.有効期間_終了)
                        If fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月末) < fc.d日付関係.西暦YM_Int(av.有効期間_終了) Then H期間 = iMaxDay
                        If e末日 < H期間 Then e末日 = H期間
                    Next
                End If
                ' Public expense entries widen the same span in the same way as insurance entries.
                Dim av_Kouhi As List(Of cデータ_利用者_医療保険_公費) = av_Kand.GetKohiInf_IryoN(Me.請求_利用者情報.請求年月_月末, Date.MinValue, 190001)
                Dim av_k As cデータ_利用者_医療保険_公費
                If av_Kouhi IsNot Nothing Then
                    For Each av_k In av_Kouhi
                        H期間 = fc.d日付関係.日付D_Int(av_k.有効期間_開始)
                        If fc.d日付関係.西暦YM_Int(av_k.有効期間_開始) < fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月末) Then H期間 = 1
                        If H期間 < s1日 Then s1日 = H期間
                        H期間 = fc.d日付関係.日付D_Int(av_k.有効期間_終了)
                        If fc.d日付関係.西暦YM_Int(Me.請求_利用者情報.請求年月_月末) < fc.d日付関係.西暦YM_Int(av_k.有効期間_終了) Then H期間 = iMaxDay
                        If e末日 < H期間 Then e末日 = H期間
                    Next
                End If
                ' All days are cleared and then only the combined span is reopened. For example,
                ' coverage from the 15th into next month opens the 15th through the month end.
                ' With no entries the span stays 31..1 and every day is closed.
                For i = 1 To iMaxDay
                    iEnable日付(i) = False
                Next
                For i = s1日 To e末日
                    iEnable日付(i) = True
                Next
            End If
        End If
        '訪問看護・訪問リハビリの月末近くの医療保険利用無効日対応
        '
        Me.画面_dateカレンダー._My無効日付リスト = iEnable日付
        Me.画面_dateカレンダー._Myデフォルト年月 = Me.請求_利用者情報().請求年月_月初
        Me.画面_dateカレンダー._My選択日リスト = Me.画面_dateカレンダー._My選択日リスト
    End Sub

    ''' <summary>
    ''' Sets the label for the insurer on the insurance card and the target insurer number used by
    ''' mData, both based on the insurance card valid on the given date.
    ''' </summary>
    Protected Sub set保険者情報(ByRef mData As c請求_基本, ByVal iサービス種類 As String, ByVal i年月日 As Date, _
                                ByVal iLbl証記載保険者 As Label, _
                                ByVal iLbl事業所所在地保険者 As Label, ByVal iGrp事業所所在地保険者 As GroupBox)
        Dim iCash利用者 As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
        Dim mySchedule As c請求_基本 = Me.スケジュール_請求_基本
        Dim iCash保険証 As cCashHokensyo = iCash利用者.GetHokensyoInf(i年月日, False, "")
        '
        Dim iCash保険者 As cデータ_保険者 = mCashManager.Get保険者情報(iCash保険証.HokensyaNo)
        iLbl証記載保険者.Text = iCash保険者.保険者番号 & " " & iCash保険者.保険者名
        '
        Dim iCash住所地 As Listデータ_利用者_住所地特例 = Listデータ_利用者_住所地特例.キャッシュList.getList_利用者請求用(mFirstCare_共通情報.Selected利用者Key, i年月日)
        ' Without an address special-case record, the card's insurer is the target and the
        ' facility-location insurer group is hidden.
        If iCash住所地.Count = 0 Then
            iLbl事業所所在地保険者.Text = ""
            iGrp事業所所在地保険者.Visible = False
            mData._対象_総合事業_保険者番号 = iCash保険証.HokensyaNo
        Else
            Dim iCash保険者住所地 As cデータ_保険者
            ' Otherwise the first record's facility-location insurer becomes the target and is
            ' shown.
            Dim bk_対象_総合事業_保険者番号 As String = iCash住所地.Item(0).施設所在保険者番号
            iCash保険者住所地 = mCashManager.Get保険者情報(bk_対象_総合事業_保険者番号)
            iLbl事業所所在地保険者.Text = iCash保険者住所地.保険者番号 & " " & iCash保険者住所地.保険者名
            iGrp事業所所在地保険者.Visible = True
            mData._対象_総合事業_保険者番号 = bk_対象_総合事業_保険者番号
        End If
    End Sub
#End Region

#Region "小規模多機能系"


    ''' <summary>
    ''' This and the following properties default to Nothing; a small multifunction screen overrides
    ''' the ones it shows, and callers must test for Nothing before use.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_小規模多機能系_過少サービスに対する減算 As CheckBox
        Get
            Return Nothing
        End Get
    End Property

#Region "総合マネジメント体制強化加算"
    Public Overridable ReadOnly Property 画面_小規模多機能系_総合マネジメント体制強化加算 As CheckBox
        Get
            Return Nothing
        End Get
    End Property
#End Region


#Region "認知症加算"
    ''' <summary>
    ''' The "none", Ⅰ and Ⅱ radio buttons for the dementia addition form one choice group.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_小規模多機能系_認知症加算_なし As RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_認知症加算_Ⅰ As RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_認知症加算_Ⅱ As RadioButton
        Get
            Return Nothing
        End Get
    End Property
#End Region

    Public Overridable ReadOnly Property 画面_小規模多機能系_市町村独自加算 As ComboBox
        Get
            Return Nothing
        End Get
    End Property
#Region "看護職員配置加算"
    ''' <summary>
    ''' Radio group for none and tiers Ⅰ–Ⅲ of the nursing staff allocation addition; each override
    ''' returns its own button.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_小規模多機能系_看護職員配置加算_なし() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_看護職員配置加算_Ⅰ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_看護職員配置加算_Ⅱ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_看護職員配置加算_Ⅲ() As System.Windows.Forms.RadioButton
        Get
            Return Nothing
        End Get
    End Property
#End Region


#Region "訪問体制強化加算"
    Public Overridable ReadOnly Property 画面_小規模多機能系_訪問体制強化加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "事業開始加算"
    Public Overridable ReadOnly Property 画面_小規模多機能系_事業開始加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "訪問看護体制強化加算"
    ''' <summary>
    ''' The checkbox for the home-visit nursing system addition exists alongside a separate none/Ⅰ/Ⅱ
    ''' radio group; a screen may override either form.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_小規模多機能系_訪問看護体制強化加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_訪問看護体制強化加算_なし As RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_訪問看護体制強化加算_Ⅰ As RadioButton
        Get
            Return Nothing
        End Get
    End Property
    Public Overridable ReadOnly Property 画面_小規模多機能系_訪問看護体制強化加算_Ⅱ As RadioButton
        Get
            Return Nothing
        End Get
    End Property
#End Region

#Region "訪問看護体制減算"
    Public Overridable ReadOnly Property 画面_小規模多機能系_訪問看護体制減算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
#End Region


#Region "サテライト体制未整備減算"
    Public Overridable ReadOnly Property 画面_小規模多機能系_サテライト体制未整備減算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
#End Region
#Region "栄養スクリーニング加算"
    ''' <summary>
    ''' The nutrition screening addition checkbox, Nothing unless overridden.
    ''' </summary>
    Public Overridable ReadOnly Property 画面_小規模多機能系_栄養スクリーニング加算() As System.Windows.Forms.CheckBox
        Get
            Return Nothing
        End Get
    End Property
#End Region


#End Region

End Class
