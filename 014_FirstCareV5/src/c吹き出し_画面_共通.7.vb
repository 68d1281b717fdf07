' Handles the popup screen's provider choice, rebuilds the schedule from the days picked on the
' calendar, and runs the OK, delete, title-drag and tooltip handlers. Clicking checks the provider
' the list is about to select. Click writes that provider into the base schedule.
' クライアントForm_スケジュール再作成と単位数計算 then turns the selected days into a c請求_基本 through
' Createサービス種類別スケジュール and Add明細行_日付リスト, and shows its error or its units. jjv2 and mOld_PK_Key
' carry the chosen provider between the click handlers. OK and delete store their result and the
' schedule data before closing the form through btnCancel_Click.
Option Explicit On

Partial Public MustInherit Class c吹き出し_画面_共通
  Inherits c画面_基本

  '-----------------------------------
  'カレンダに表示された日付の情報
  '-----------------------------------


  ''' <summary>
  ''' Debug trace of the provider the click is about to choose (kept for tracing one site's old
  ''' schedules; it changes nothing).
  ''' </summary>
  <System.Diagnostics.Conditional("DEBUG")>
  Private Sub 若葉台特定旧ソースデバック()
    ' jjv2 can still be Nothing when nothing has been chosen, so the trace prints a placeholder
    ' instead of dereferencing it.
    System.Diagnostics.Debug.WriteLine(String.Format("吹き出し 事業所選択: {0}", If(jjv2 Is Nothing, "(なし)", jjv2.PK_サービス事業者)))
  End Sub

  ''' <summary>
  ''' Runs before the list changes its selection. Setting isCancel to True keeps the current
  ''' selection. A mismatch found by 事業所情報_プロパティ_確認 only warns and never cancels.
  ''' </summary>
  Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)

    ' Marks that a selection is in progress; カテゴリ別共通リスト_Click clears the flag again once the
    ' screen has been refreshed.
    is未選択から最初の事業所情報を選択 = True 'フラグON

    ' Looks up the provider the list is about to select, not the one currently selected, so the
    ' checks below judge the new choice.
    jjv2 = mCashManager.Get_サービス事業所情報_PK_Key(m事業所リスト.GetClickingされようとしている事業所Key値())

    若葉台特定旧ソースデバック()

    If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 Then

      If Is医療訪問看護処理中 Then
        ' During medical home nursing, only the provider registered in slot 13 of the own-provider
        ' list may be chosen. An empty slot blocks every choice.
        If "" = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13) OrElse
           jjv2.PK_サービス事業者 <> mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(13) Then
          MsgBox("医療 訪問看護のスケジュール中は、自社以外は指定できません。")
          isCancel = True
          Exit Sub
        End If
      End If
    End If


    'スケジュールと異なる事業所を指定している場合にはアラートを出す
    Dim msg As New List(Of String)

    ' 事業所情報_プロパティ_確認 returns False and fills msg when the provider's properties differ from the
    ' schedule, so ret is True on a mismatch.
    Dim ret As Boolean = Not Me.事業所情報_プロパティ_確認(jjv2, msg)

    If ret Then
      Dim s As String = "選択したサービス事業所情報との条件が一致しません"

      For i As Integer = 0 To msg.Count - 1
        ' Lists at most six reasons (indexes 0 to 5). With 10 messages, items 0 to 5 are shown,
        ' and at i = 6 the remaining count 10 - 6 = 4 is appended.
        If i > 5 Then
          s &= ControlChars.Cr & ControlChars.Cr & "　　" & "... 以下、" & msg.Count - i & "件"
          Exit For
        End If
        s &= ControlChars.Cr & ControlChars.Cr & "　　" & msg(i)
      Next

      ShowMsg(s, MsgBoxStyle.OkOnly)

    End If

  End Sub

  ''' <summary>
  ''' Applies the chosen provider to the base schedule and refreshes the screen. The selected key is
  ''' published to mFirstCare_共通情報 before the same-key check, so it is updated even when the rest is
  ''' skipped.
  ''' </summary>
  Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
    MyBase.カテゴリ別共通リスト_Click(PK_Key)    'イベントやタイマー動作中の表示灯処理など画面を更新

    mFirstCare_共通情報.Selected事業所Key = PK_Key
    jjv2 = mCashManager.Get_サービス事業所情報_PK_Key(PK_Key)

    With Me.スケジュール_請求_基本()

      'サービス種類と事業所番号から、事業所リストの選択と、サービスコード、単位数などをセットする

      If mOld_PK_Key = PK_Key Then
        ' Leaves the whole sub, so re-clicking the current provider also skips InvokeScreen2Data
        ' and leaves is未選択から最初の事業所情報を選択 as it was; s_ClearOldJigyosya resets this guard.
        Exit Sub
      End If
      mOld_PK_Key = PK_Key

      .FK_事業所 = PK_Key

      ' The display name depends on the schedule's service type, so the same provider can show
      ' different names on different popups.
      .サービス種類用_事業所名 = jjv2.GetKobetuMeisyo(.サービス種類)

      画面_lbl事業所名称.Text = .サービス種類用_事業所名
      画面_lbl事業所名称.ForeColor = Color.Blue

      ' While initial display is running, provider defaults are not pushed, so values loaded with
      ' the schedule are not overwritten.
      If mIs初期表示_共通処理中のため事業所デフォルトをセットしない Then
        'フォーム初期処理中は、クライアントフォームでは事業所のデフォルトを設定しない。
      Else
        事業所選択後の共通の事業所情報セット()


        'サービス種類別事業所名を登録し、サービス種類別の事業所情報を設定する（訪看※医i・訪看※介i）
        クライアントForm_事業所選択後のデフォルト値を設定(jjv2)
      End If


    End With

    ' Copies the updated screen values into the data only after the provider fields above are set.
    InvokeScreen2Data()   'フォームの情報に応じて更新
    is未選択から最初の事業所情報を選択 = False

    画面_base背景.Focus()

  End Sub

  ''' <summary>
  ''' Forgets the last applied provider key, so the next Click runs fully even for the same key.
  ''' </summary>
  Public Sub s_ClearOldJigyosya()
    mOld_PK_Key = ""
  End Sub


  ''' <summary>
  ''' Base version only remembers the provider in m_jjV2; derived screens override it to set their
  ''' own defaults.
  ''' </summary>
  Public Overridable Sub クライアントForm_事業所選択後のデフォルト値を設定(ByRef jigyosyoV2 As cCashJigyosyo)
    m_jjV2 = jigyosyoV2
  End Sub

  ''' <summary>
  ''' Builds a schedule from the calendar's selected days for the displayed month and updates the
  ''' message, unit and OK-button state. It returns the new schedule, or the current base schedule
  ''' when nothing could be built.
  ''' </summary>
  Public Overridable Function クライアントForm_スケジュール再作成と単位数計算() As c請求_基本

    '------------------------------------
    '１． スケジュール再作成 
    '------------------------------------

    Dim tYYYY_Int As Integer = FCLib.fc.d日付関係.西暦Y_Int(Me.画面_dateカレンダー._Myデフォルト年月)
    Dim tM_Int As Integer = FCLib.fc.d日付関係.西暦M_Int(Me.画面_dateカレンダー._Myデフォルト年月)

    カレンダ_日付List = Me.画面_dateカレンダー._My選択日リスト


    Dim err As Boolean = False

    Dim s As c請求_基本 = Nothing
    Me.画面_lblMsg.Text = ""

    Dim スケジュール_請求_基本 As c請求_基本 = Me.スケジュール_請求_基本()

    ' True only for night home care when the first character of 訪問介護費区分 is "1" and that of サービス区分
    ' is "0"; that case builds one schedule spanning the whole month.
    Dim tTypeは月間かCmnDataRiyosya_基本か = False
    If TypeOf スケジュール_請求_基本 Is c月間スケジュール71_夜間訪問介護 Then
      If "1" <> Mid(DirectCast(スケジュール_請求_基本, c月間スケジュール71_夜間訪問介護)._s訪問介護費区分, 1, 1) OrElse
         "0" <> Mid(DirectCast(スケジュール_請求_基本, c月間スケジュール71_夜間訪問介護)._sサービス区分, 1, 1) Then
      Else
        tTypeは月間かCmnDataRiyosya_基本か = True
      End If
    End If

    Dim jjv2 As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(スケジュール_請求_基本.FK_事業所)

    ' 同一建物減免で日付黒塗り対応
    ' （但し「同一建物区分１」と「２」は除外する＝今までと同じ吹き出し）
    Dim tTypeは同一建物減免日割 As Boolean = False
    ' For type 76, only 通所利用減算, 同一建物減算日割１ and 同一建物減算日割２ reach the flag assignment; any other
    ' subtype jumps past it.
    If TypeOf スケジュール_請求_基本 Is c月間スケジュール76_定期巡回随時訪問介護看護 Then
      If DirectCast(スケジュール_請求_基本, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 _
      OrElse DirectCast(スケジュール_請求_基本, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ Then
      ElseIf DirectCast(スケジュール_請求_基本, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
      Else
        GoTo EndOfHantei
      End If
      tTypeは同一建物減免日割 = True
    ElseIf TypeOf スケジュール_請求_基本 Is c月間スケジュール77_複合型サービス Then

      ' 通所サービス減算の「医療訪問看護減算日割」にも対応 2020/02/21
      Dim tA As c月間スケジュール77_複合型サービス = DirectCast(スケジュール_請求_基本, c月間スケジュール77_複合型サービス)
      ' For type 77, the two reduction subtypes are treated like the same-building daily split, so
      ' each selected day becomes its own all-day row below.
      If tA._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.訪問看護特別指示減算 OrElse
         tA._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.医療訪問看護減算日割 Then
        tTypeは同一建物減免日割 = True
      End If

      ' 以下、柔軟な吹き出しの日付が黒塗りするように 2020/08/07
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = DirectCast(スケジュール_請求_基本, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.訪問
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_訪問_看護 = DirectCast(スケジュール_請求_基本, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.複合型サービス_訪問看護
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_通い = DirectCast(スケジュール_請求_基本, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.通所
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 = DirectCast(スケジュール_請求_基本, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.宿泊
      スケジュール_請求_基本.Is小規模多機能_宿泊サービス_スケジュール = スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_宿泊
      ' 以上、追記 2020/08/07

    ElseIf TypeOf スケジュール_請求_基本 Is c月間スケジュール73_小規模多機能 Then

      ' 以下、柔軟な吹き出しの日付が黒塗りするように 2020/08/07
      Dim tA As c月間スケジュール73_小規模多機能 = DirectCast(スケジュール_請求_基本, c月間スケジュール73_小規模多機能)
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_訪問_介護 = tA._s介護保険情報_73小規模多機能._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.訪問
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_通い = tA._s介護保険情報_73小規模多機能._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.通所
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 = tA._s介護保険情報_73小規模多機能._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.宿泊
      スケジュール_請求_基本.Is小規模多機能_宿泊サービス_スケジュール = スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_宿泊
      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_看取り = tA._s介護保険情報_73小規模多機能._t小規模多機能系_サービス種別() = en.小規模多機能サービス種別.看取り
      ' 以上、追記 2020/08/07

    ElseIf TypeOf スケジュール_請求_基本 Is c月間スケジュール68_小規模多機能_短期利用 OrElse
           TypeOf スケジュール_請求_基本 Is c月間スケジュール69_予防小規模多機能_短期利用 OrElse
           TypeOf スケジュール_請求_基本 Is c月間スケジュール79_看護小規模多機能_短期利用 Then

      スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_宿泊 = True
      スケジュール_請求_基本.Is小規模多機能_宿泊サービス_スケジュール = スケジュール_請求_基本.Is小規模多機能_提供票ビュー用_サービス種別_宿泊

    Else
      GoTo EndOfHantei
    End If
EndOfHantei:

    ' Checks which branch builds the schedule, in order: whole month, one row per selected day, a
    ' single period, or timed rows per day.
    If tTypeは月間かCmnDataRiyosya_基本か Then

      If 画面_給付単位_日割り IsNot Nothing AndAlso 画面_給付単位_日割り.Checked Then
        If 画面_cmb日割_開始日.SelectedIndex < 1 Then
          画面_lblMsg.Text = "日割り期間の開始日を指定してください。"
          err = True
        ElseIf 画面_cmb日割_終了日.SelectedIndex < 1 Then
          画面_lblMsg.Text = "日割り期間の終了日を指定してください。"
          err = True
        End If
      End If

      If Not err Then
        ' Day 0 of the next month is the last day of this month, so the range covers the full
        ' month; month 2 of a leap year ends on day 29.
        s = Me.Createサービス種類別スケジュール(DateSerial(tYYYY_Int, tM_Int, 1), DateSerial(tYYYY_Int, tM_Int + 1, 0), jjv2)
      End If

    ElseIf スケジュール_請求_基本.Is保険外_一回単位_スケジュール _
    OrElse スケジュール_請求_基本.Is小規模多機能_宿泊サービス_スケジュール _
    OrElse tTypeは同一建物減免日割 Then '2020/01/28_a

      '22-23は、日単位のサービス（日割りを指定できない）
      '　２－３．　保険外サービス（一回単位）
      '　　22．　瞬間湯沸かし
      '　　23．　身体介助（５分
      For d As Integer = 1 To 31
        ' The selection list is indexed by day of month, 1 to 31.
        If カレンダ_日付List(d) Then
          Dim 日付 As String = FCLib.fc.d日付関係.西暦YMD(DateSerial(tYYYY_Int, tM_Int, d)) '26/8/26 + 1日する？
          Dim 開始_時間 As String = ""
          ' For these day-unit services the date is kept and the start is midnight. For other
          ' one-time services without a stored start time, the date is blanked.
          If Not FCLib.mAdo.isNullDate(スケジュール_請求_基本.サービス開始_日時) OrElse スケジュール_請求_基本.Is小規模多機能_宿泊サービス_スケジュール OrElse tTypeは同一建物減免日割 Then
            開始_時間 = "0:00"
          Else
            日付 = ""
            開始_時間 = "0:00"

          End If

          Dim 終了_日付 As String = FCLib.fc.d日付関係.西暦YMD(DateSerial(tYYYY_Int, tM_Int, d))    '26/8/26 + 1日する？
          Dim 終了_時間 As String = ""
          If Not FCLib.mAdo.isNullDate(スケジュール_請求_基本.サービス終了_日時) OrElse スケジュール_請求_基本.Is小規模多機能_宿泊サービス_スケジュール OrElse tTypeは同一建物減免日割 Then
            終了_時間 = "23:59:59"
          Else
            終了_日付 = ""
            終了_時間 = "0:00"
          End If
          ' The first selected day creates the schedule; each later day adds a detail row to it
          ' with the same times.
          If s Is Nothing Then
            s = Me.Createサービス種類別スケジュール(FCLib.DateJp.CDate(日付 & " " & 開始_時間), FCLib.DateJp.CDate(終了_日付 & " " & 終了_時間), jjv2)
            s.Is保険外_一回単位_スケジュール = スケジュール_請求_基本.Is保険外_一回単位_スケジュール
          Else
            c請求_基本.Add明細行_日付リスト(s, FCLib.DateJp.CDate(日付 & " " & 開始_時間), FCLib.DateJp.CDate(終了_日付 & " " & 終了_時間), Integer.MinValue, Me.請求_利用者情報().公費リスト, True, 1, False, Nothing, "", "")
          End If

        End If
      Next

      ' The daily-split period is checked after the rows are built, and an incomplete period
      ' discards the schedule.
      If スケジュール_請求_基本.Is小規模多機能_宿泊サービス_スケジュール OrElse tTypeは同一建物減免日割 Then

        If 画面_給付単位_日割り IsNot Nothing AndAlso 画面_給付単位_日割り.Checked Then
          If 画面_cmb日割_開始日.SelectedIndex < 1 Then
            画面_lblMsg.Text = "日割り期間の開始日を指定してください。"
            err = True
          ElseIf 画面_cmb日割_終了日.SelectedIndex < 1 Then
            画面_lblMsg.Text = "日割り期間の終了日を指定してください。"
            err = True
          End If

          If err Then
            s = Nothing
          End If
        End If

      End If


    ElseIf スケジュール_請求_基本.Is期間あり_スケジュール Then

      Dim f期間複数指定 As Boolean = False    '連続していない指定

      ' Treats the first selected day as the start and the second as the end; a third selected day
      ' marks the choice as invalid. Days 3 and 10 give a period from day 3 to day 10 at 23:59.
      ' Day 3 alone gives day 3 to day 3.
      Dim n開始日 As Integer = 0  '指定された終了日が昇順になっていることを期待する
      Dim n終了日 As Integer = 0
      For d As Integer = 1 To 31
        If カレンダ_日付List(d) Then
          If 0 = n開始日 Then
            n開始日 = d
          ElseIf 0 = n終了日 Then
            n終了日 = d
          Else
            f期間複数指定 = True
          End If
        End If
      Next
      If Not f期間複数指定 Then
        If 0 < n開始日 Then
          If 0 = n終了日 Then
            n終了日 = n開始日
          End If

          s = Me.Createサービス種類別スケジュール(FCLib.DateJp.CDate(DateSerial(tYYYY_Int, tM_Int, n開始日)), FCLib.DateJp.CDate(CStr(DateSerial(tYYYY_Int, tM_Int, n終了日)) + " 23:59"), jjv2)
          ' When the schedule reports an error code but no message, the enum name minus its first
          ' four characters becomes the message.
          If "" = s.ErrMsg AndAlso s.エラーコード <> en.請求_基本_エラーコード.エラー_なし Then
            s.ErrMsg = Mid(s.エラーコード.ToString, 5) + " エラー"

          End If
        Else
          画面_lblMsg.Text = "開始日を指定してください"
        End If
      Else
        画面_lblMsg.Text = "開始日と終了日のみ指定してください。"
      End If

    Else    '１日指定を含め基本

      ' The daily-split range uses the combo indexes as day numbers; index 0 means nothing chosen.
      If 画面_給付単位_日割り IsNot Nothing AndAlso 画面_給付単位_日割り.Checked Then
        If 画面_cmb日割_開始日.SelectedIndex < 1 Then
          画面_lblMsg.Text = "日割り期間の開始日を指定してください。"
          err = True
        ElseIf 画面_cmb日割_終了日.SelectedIndex < 1 Then
          画面_lblMsg.Text = "日割り期間の終了日を指定してください。"
          err = True
        Else

          If スケジュール_請求_基本.日割_月間リスト IsNot Nothing Then
            For d As Integer = 画面_cmb日割_開始日.SelectedIndex To 画面_cmb日割_終了日.SelectedIndex
              If "" = スケジュール_請求_基本.日割_月間リスト(d) OrElse スケジュール_請求_基本.更新キー = スケジュール_請求_基本.日割_月間リスト(d) Then
                Continue For  'OK
              End If
            Next
          End If
        End If
      End If

      If err = False Then

        '26/3/22
        If 71 = FCLib.fc.ToInt(スケジュール_請求_基本.サービス種類, False) AndAlso InStr(スケジュール_請求_基本.サービス名称, "基本") > 0 Then
          'キャンセル
        Else

          ' Stops at the first selected day that fails an insurance check, leaving the message on
          ' the label and, if a schedule already exists, on its ErrMsg.
          For d As Integer = 1 To 31

            If カレンダ_日付List(d) Then

              If Is医療訪問看護処理中 Then

                Dim tDate = FCLib.fc.d日付関係.西暦YMD_Date日指定(医療_請求_利用者情報.請求年月_月初, d)

                Dim L医療_Kokuho_list = mCashManager.Get利用者情報(医療_請求_利用者情報.FK_利用者).Get医療公費_n件分リスト(tDate, tDate)
                Dim t公費無し As Boolean = (0 = L医療_Kokuho_list.Count)

                ' A medical day needs either an insurance card number or at least one public
                ' funding entry for that date. The check applies only in the monthly view.
                If 医療_請求_利用者情報.保険証情報(d) Is Nothing OrElse "" = 医療_請求_利用者情報.保険証情報(d).記号_番号 Then
                  Dim t保険番号無し As Boolean = True
                  If t保険番号無し Then
                    If t公費無し AndAlso データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間 Then
                      画面_lblMsg.Text = d & "日は、医療の被保険者証または公費が存在しません"
                      If s IsNot Nothing Then s.ErrMsg = 画面_lblMsg.Text
                      Exit For
                    End If
                  End If

                End If
              Else

                ' An empty care level for the day means no valid certificate. The message shows
                ' the certificate's valid period.
                If "" = Me.請求_利用者情報().保険証情報.要介護リスト(d) AndAlso データ_週間or月間 = FCLib.en.吹き出し_週間or月間.月間 Then

                  If mWelnolio_PropIni.IsDebug_訪問看護_医療保険 AndAlso
                      スケジュール_請求_基本.Is保険外サービス Then

                    'デバッグ用

                  Else
                    画面_lblMsg.Text = d & "日は、被保険者証が存在しません(期間：" & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(Me.請求_利用者情報().保険証情報.認定有効期間_開始, "") & " ～ " & FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(Me.請求_利用者情報().保険証情報.認定有効期間_終了, "") & ")"
                    If s IsNot Nothing Then s.ErrMsg = 画面_lblMsg.Text
                    Exit For
                  End If

                End If
              End If

              '----------------------------------------------------------------------------------------
              Dim 日付 As String = FCLib.fc.d日付関係.西暦YMD(DateSerial(tYYYY_Int, tM_Int, d)) '26/8/26 + 1日する？

              Dim 開始_時間 As String = ""
              'データ_基本_月間でも指定されていれば
              If Not FCLib.mAdo.isNullDate(スケジュール_請求_基本.サービス開始_日時) Then

                '【04 15:00】
                開始_時間 = FCLib.fc.d日付関係.時間HM(スケジュール_請求_基本.サービス開始_日時, False)   '26/8/26 + 1日する？
              Else
                日付 = ""
                開始_時間 = "0:00"
              End If

              Dim 終了_日付 As String = FCLib.fc.d日付関係.西暦YMD(DateSerial(tYYYY_Int, tM_Int, d))
              Dim 終了_時間 As String = ""
              'データ_基本_月間でも指定されていれば
              If Not FCLib.mAdo.isNullDate(スケジュール_請求_基本.サービス終了_日時) Then
                終了_時間 = FCLib.fc.d日付関係.時間HM(スケジュール_請求_基本.サービス終了_日時, False)

                '15:00 - 10:00　の場合
                If 終了_時間 < 開始_時間 Then
                  '指定する終了日付を１日進める
                  終了_日付 = FCLib.fc.d日付関係.西暦YMD(DateSerial(tYYYY_Int, tM_Int, d + 1))
                End If
              Else
                終了_日付 = ""
                終了_時間 = "0:00"
              End If

              If Is医療訪問看護処理中 Then

                Dim t医療yos As c月間スケジュール13_訪問看護 = DirectCast(スケジュール_請求_基本, c月間スケジュール13_訪問看護)

                Dim t = t医療yos._医療_訪問看護スケジュール

                ' Information-provision and terminal-care charges take their date and times from
                ' the medical schedule itself, not from the calendar day.
                If t.is情報提供療養費orターミナルケア療養費 Then

                  開始_時間 = "0:00"

                  日付 = ""
                  終了_日付 = ""
                  終了_時間 = "0:00"

                  If Not FCLib.mAdo.isNullDate(t.サービス開始日時) Then
                    日付 = FCLib.fc.d日付関係.西暦YMD(t.サービス開始日時)
                    開始_時間 = FCLib.fc.d日付関係.時間HM(t.サービス開始日時, False)
                  End If
                  If Not FCLib.mAdo.isNullDate(t.サービス終了日時) Then
                    終了_日付 = FCLib.fc.d日付関係.西暦YMD(t.サービス終了日時)
                    終了_時間 = FCLib.fc.d日付関係.時間HM(t.サービス終了日時, False)
                  End If
                End If
              End If

              ' In the weekly view, preventive services keep only days with 要支援１, 要支援２ or 事業対象者.
              ' Other insured services skip exactly those days.
              If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
                If Not Is医療訪問看護処理中 Then

                  If Not スケジュール_請求_基本.Is保険外サービス Then
                    If c請求_基本.Is予防サービス種類(スケジュール_請求_基本.サービス種類) Then
                      '予防かつ要支援1.2
                      If "要支援１" <> Me.請求_利用者情報().保険証情報.要介護リスト(d) AndAlso
                         "要支援２" <> Me.請求_利用者情報().保険証情報.要介護リスト(d) AndAlso
                         "事業対象者" <> Me.請求_利用者情報().保険証情報.要介護リスト(d) Then
                        Continue For
                      End If
                    Else
                      '　介護サービス+要支援
                      If "要支援１" = Me.請求_利用者情報().保険証情報.要介護リスト(d) OrElse
                         "要支援２" = Me.請求_利用者情報().保険証情報.要介護リスト(d) OrElse
                         "事業対象者" = Me.請求_利用者情報().保険証情報.要介護リスト(d) Then
                        Continue For
                      End If
                    End If
                  End If
                End If

              End If

              If スケジュール_請求_基本.Is地域密着型_7X_減算独立行 Then
                '開始時間　〜　終了時間　の単位数が取得できない（＝０となる）計算の不都合
                '終了時間を　開始日付　∧　終了日付　に変えて単位数を計算する

                日付 = FCLib.fc.d日付関係.西暦YMD(DateSerial(tYYYY_Int, tM_Int, d))
                開始_時間 = "0:00"
                終了_日付 = 日付
                終了_時間 = "23:59"

              End If

              If s Is Nothing Then
                ' An all-day start and end on the first row is sent as blank dates at 0:00 unless
                ' the rehabilitation-management add-on stands alone.
                If "00:00" = 開始_時間 AndAlso "23:59" = 終了_時間 And
                  Not スケジュール_請求_基本.Isリハビリマネジメント加算_単独 Then

                  日付 = ""
                  終了_日付 = ""
                  開始_時間 = "0:00"
                  終了_時間 = "0:00"
                End If

                s = Me.Createサービス種類別スケジュール(FCLib.DateJp.CDate(日付 & " " & 開始_時間), FCLib.DateJp.CDate(終了_日付 & " " & 終了_時間), jjv2)

              Else
                'スケジュールのパラメタをセット後に日割り計算を行う

                c請求_基本.Add明細行_日付リスト(s, FCLib.DateJp.CDate(日付 & " " & 開始_時間), FCLib.DateJp.CDate(終了_日付 & " " & 終了_時間), Integer.MinValue, Me.請求_利用者情報().公費リスト, True, 1, False, Nothing, "", "")
              End If
            End If
          Next
        End If
      End If
    End If


    ' With no schedule built, the message explains what is missing: a provider first, then days or
    ' weekdays if no other message was set.
    If s Is Nothing Then
      If "" = Me.スケジュール_請求_基本().FK_事業所 Then
        If TypeOf Me Is c吹き出し_月間_99_保険外 Then
          画面_lblMsg.Text = "保険外サービスを指定してください"
        Else
          画面_lblMsg.Text = "事業所を指定してください"
        End If
      ElseIf "" = 画面_lblMsg.Text Then
        If データ_週間or月間 = FCLib.en.吹き出し_週間or月間.週間 Then
          画面_lblMsg.Text = "曜日を選択してください"
        Else
          画面_lblMsg.Text = "日付を選択してください"
        End If
      End If

      If Me.mLblサービスコードと名称 IsNot Nothing Then
        mLblサービスコードと名称.Text = ""
        画面_lbl単位数.Text = ""
      End If
      ' Returns the unchanged base schedule instead of Nothing, so callers always receive an
      ' object.
      Return Me.スケジュール_請求_基本()
    End If

    If TypeOf Me Is c吹き出し_月間_99_保険外 Then
      If s.サービスコード = "" Then
        s.ErrMsg = "保険外サービスをリストから選択してください"
      End If
    End If

    ' A medical error found elsewhere overrides the schedule's own message.
    If "" <> 医療_エラー情報 Then
      s.ErrMsg = 医療_エラー情報
    End If

    'クライアント固有エラーチェック済

    画面_lblMsg.Text = s.ErrMsg
    画面_lbl単位数.Text = ""

    If "" = 画面_lblMsg.Text Then
      ' Units are shown only when there is no error. For medical home nursing the units and title
      ' are cleared again right after.
      Me.クライアントForm_Show単位数(s)  'ラベル表示用データ作成を兼ねる

      If Is医療訪問看護処理中 Then
        画面_lbl単位数.Text = ""
        If Me.mLblサービスコードと名称 IsNot Nothing Then

          タイトル_サービスコードと名称 = ""
          mLblサービスコードと名称.Text = ""
        End If
      End If
    Else
      If Me.mLblサービスコードと名称 IsNot Nothing Then
        mLblサービスコードと名称.Text = ""
      End If
    End If

    画面_OK_ボタン.Enabled = (s.ErrMsg = "")


    ' The OK button was enabled above only when ErrMsg is empty.
    Return s

  End Function
  ''' <summary>
  ''' Accepts every input here; derived screens may override it to block OK.
  ''' </summary>
  Public Overrides Function IsDataOK(isNew As Boolean) As Boolean
    Return True
  End Function
  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    If IsDataOK(isNew:=False) = False Then
      Exit Sub
    End If

    ' For short-stay schedules, the user decides whether other schedules inside the period are
    ' deleted. The dialog only sets whether the first and last days are kept. Deletion is flagged
    ' whenever the user answered Yes, even if the dialog was not confirmed with OK.
    If Me.スケジュール_請求_基本.Is短期系 Then

      サービス種類吹き出し_短期系_期間重複スケジュールの削除 = False
      サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション = False

      With Me.スケジュール_請求_基本

        Dim tDuplicat As Boolean = クライアントClass_短期系スケジュール重複確認(.サービス開始_日時, .サービス終了_日時)
        If tDuplicat Then

          Dim tCancelFlg As Boolean = False
          If MsgBox("期間内に含まれるスケジュールが存在します。" & vbCr & "そのスケジュールを削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            tCancelFlg = True
          End If

          If tCancelFlg Then
            '終了処理には行かない
          Else
            '処理タイプ（全て削除する、初日、終了日を削除しない）を選択する
            Dim dlg As New dlg短期系に包含されるスケジュールの削除方法
            If dlg.ShowDialog(クライアントForm) = System.Windows.Forms.DialogResult.OK Then
              サービス種類吹き出し_短期系_期間重複スケジュールの初日と最終日オプション = dlg.CheckBox1.Checked
            End If

            サービス種類吹き出し_短期系_期間重複スケジュールの削除 = True
          End If

        End If

      End With

    End If

    ' The hook runs before the result and data are stored, so overrides can still change the
    ' schedule.
    btnOK_Click_Extra()

    サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.OK
    サービス種類吹き出し_スケジュールデータ = DirectCast(Me.Getデータ_基本(), c吹き出し_データ_共通).スケジュールデータ

    ' Closing goes through btnCancel_Click, but the OK result is already stored.
    btnCancel_Click(sender, e)
  End Sub

  ''' <summary>
  ''' Both OK and delete close through here, so Closedサービス種類吹き出し(False) runs after every outcome.
  ''' </summary>
  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    クライアントForm.Close()
    Closedサービス種類吹き出し(False)
  End Sub

  Public Overridable Sub btnOK_Click_Extra()

  End Sub
  Private Sub btn削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    Dim dd As c請求_基本 = DirectCast(Me.Getデータ_基本(), c吹き出し_データ_共通).スケジュールデータ


    '２．　記録が〆に変わっていた場合
    If MajorNo = en.タブボタン_番号.実績管理 Then

      ' In the results tab, own-provider day-service schedules cannot be deleted if any selected
      ' day has a closing record. The first such day is named in the message.
      If dd.Is通所系スケジュール AndAlso dd.Is自社事業所() Then

        For d As Integer = 1 To 31
          If Me.画面_dateカレンダー._My選択日リスト(d) Then

            Dim tDate As DateTime = FCLib.fc.d日付関係.西暦YMD_Date日指定(請求_利用者情報().請求年月_月初, d)

            Dim s終了記録 As cデータ_サービス開始終了記録 = 請求_利用者情報().f_Findサービス〆記録(tDate)

            If Not s終了記録 Is Nothing Then

              MsgBox(String.Format("「〆({0})」記録があるので、削除できません。({1})", (en.サービス開始終了記録.終了.ToString), FCLib.fc.d日付関係.和暦MD(tDate, False)), MsgBoxStyle.Exclamation)

              Exit Sub
            End If
          End If
        Next
      End If

    End If


    ' Only after confirmation are the Delete result and the schedule data stored and the form
    ' closed.
    If MsgBox("削除しますか？", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
      Exit Sub
    End If

    サービス種類吹き出し_戻り値 = FCLib.en.吹き出し_戻り値.Delete
    サービス種類吹き出し_スケジュールデータ = DirectCast(Me.Getデータ_基本(), c吹き出し_データ_共通).スケジュールデータ

    btnCancel_Click(sender, e)

  End Sub
  Public Overridable Sub btn削除_Click_Extra()

  End Sub


  Private Sub picタイトル_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)

    Dim g As Graphics = e.Graphics
    If Not FCLib.fc._Isデザインモード() Then

      ' Each repaint also copies タイトル_サービスコードと名称 into the label, so clearing that field takes
      ' effect on the next paint.
      FCLib.fc.gグラフィック関係.draw文字列(g, 3, 3, 画面_lblサービス種類タイトル.Text, Color.Black, "ＭＳ ゴシック", 10, True)

      Me.mLblサービスコードと名称.Text = タイトル_サービスコードと名称
    End If

  End Sub

  Private Sub picタイトル_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
    ' Remembers where in the title the mouse was pressed; MouseMove shifts the form by the
    ' distance from this point.
    mIsタイトル_ドラッグ = True
    mタイトルXY.X = e.Location.X
    mタイトルXY.Y = e.Location.Y
  End Sub
  Private Sub picタイトル_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
    If mIsタイトル_ドラッグ Then
      Dim クライアントForm As Form = Getフォーム_クライアント()
      With クライアントForm
        .Left += (e.Location.X - mタイトルXY.X)
        .Top += (e.Location.Y - mタイトルXY.Y)
        ' Saves the new position per list option type, so popups of that type reopen where they
        ' were left.
        mFirstCare_共通情報.サービス種類吹き出し_XY座標(m事業所リスト.JigyosyoListOptionSyurui) = New Point(.Left, .Top)
      End With
    End If
  End Sub
  Private Sub picタイトル_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
    mIsタイトル_ドラッグ = False
  End Sub
  Private Sub Showツールチップ(ByVal x As Integer, ByVal y As Integer, ByVal text As String)

    ' Converts label-relative mouse coordinates to form coordinates by adding the parent and
    ' grandparent offsets plus a small margin.
    x += 画面_lbl事業所名称.Parent.Left + 画面_lbl事業所名称.Parent.Parent.Left + 12
    y += 画面_lbl事業所名称.Parent.Top + 画面_lbl事業所名称.Parent.Parent.Top + 15

    ' The welfare-equipment screens nest the label one level deeper, so one more offset is added.
    If TypeOf Me Is c吹き出し_月間_17_福祉用具 OrElse
       TypeOf Me Is c吹き出し_月間_67_予防福祉用具 Then
      x += 画面_lbl事業所名称.Parent.Parent.Parent.Left
      y += 画面_lbl事業所名称.Parent.Parent.Parent.Top
    End If

    画面_lbl事業所名称.Focus()
    画面_ツールチップ.Show(text, Getフォーム_クライアント(), x, y, 30 * 1000)
  End Sub

  Private Sub lbl事業所名称_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
    ' Only a real position change reshows the tooltip, which avoids redisplaying it on repeated
    ' move events at the same point. Outside the two cases below the text stays empty.
    If mToolTipXY.X <> e.X OrElse mToolTipXY.Y <> e.Y Then
      mToolTipXY.X = e.X
      mToolTipXY.Y = e.Y

      Dim s As String = ""

      If TypeOf Me Is c吹き出し_月間_99_保険外 Then
        s = "保険外サービス情報をお選びください"
      ElseIf FCLib.fc.Is居宅支援モード Then
        s = "事業所リストからお選びください"
      End If

      Me.Showツールチップ(e.X, e.Y, s)
    End If
  End Sub

  Private Sub lbl事業所名称_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
    画面_ツールチップ.Hide(Getフォーム_クライアント())
  End Sub
End Class
