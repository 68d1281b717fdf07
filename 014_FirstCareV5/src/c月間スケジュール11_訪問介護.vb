' Builds one home-care (訪問介護) visit as a billing entry: it checks the office, service category,
' times and service code, and looks up the service name and unit count from the care master. It
' then creates the detail rows for the main visit and adds a separate option row for each chosen
' add-on. Option rows go into _オプション行リスト, which Getオプション行リスト reads by index. The two Overrides
' functions copy the stored flags into weekly or monthly DB records. Validation has two modes,
' chosen by isErrAssertなし: return early with a message, or record error codes and keep building.
Option Strict On
Option Explicit On

Imports FCLib

''' <summary>
''' 訪問介護
''' </summary>
Public Class c月間スケジュール11_訪問介護
    Inherits c請求_基本

    ''' <summary>
    ''' Shared codes used as the names and key suffixes of option rows; the constructor reads only
    ''' Code緊急時訪問介護加算, Code初回加算 and the two 生活機能向上連携加算 codes.
    ''' </summary>
    Public Shared Code特別地域加算 As String
    Public Shared Code中山間地域事業所加算 As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code緊急時訪問介護加算 As String
    Public Shared Code初回加算 As String
    Public Shared Code生活機能向上連携加算Ⅰ As String
    Public Shared Code生活機能向上連携加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code共生型サービス居宅介護１ As String
    Public Shared Code共生型サービス居宅介護２ As String
    Public Shared Code共生型サービス重度訪問介護 As String
    Public Shared Code同一建物減算１ As String
    Public Shared Code同一建物減算２ As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' Flag strings are compared by their first character only, and a leading "2" selects the
    ''' matching add-on.
    ''' </summary>
    Public _sサービス区分 As String = ""
    Public _s有無_2人訪問 As String = ""
    Public _s特定事業所加算 As String = ""
    Public _s有無_初回加算 As String
    Public _s有無_緊急時訪問加算 As String
    Public _s有無_サービス提供責任者減算 As String
    Public _s生活機能向上連携加算 As String
    Public _週間データ用_曜日 As String = ""
    ''' <summary>
    ''' Filled by the constructor in a fixed order (emergency visit, first visit, life-function
    ''' linkage), so an index depends on which add-ons were chosen.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, i公費リスト As List(Of c請求_公費情報),
    iサービス開始_日時 As Date, iサービス終了_日時 As Date, iサービスコード As String, iサービス区分 As String, i特定事業所加算 As String, i2人訪問 As String, i緊急時訪問加算 As String,
    i初回加算 As String, i実サービス時間数 As Integer,
    iサービス提供責任者減算 As String, i生活機能向上連携加算 As String, iIs中山間地域事業所 As Boolean, iIs中山間地域利用者 As Boolean, i処遇改善加算 As String, i同一建物居住減算 As String, i共生型 As String, i特定処遇改善加算 As String)

        ' The address goes to the base as the four address parts joined with no separator.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                     iCash事業所情報.GetMeisyoByService,
                     iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                     iCash事業所情報.名称,
                     iCash事業所情報.住所_郵便番号,
                     iCash事業所情報.住所_都道府県 &
                     iCash事業所情報.住所_市区町村 &
                     iCash事業所情報.住所_その他 &
                     iCash事業所情報.住所_その他2,
                     iCash事業所情報.TEL,
                     iCash事業所情報.FAX,
                     iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号),
                     "",
                     iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                     iIs中山間地域事業所, iIs中山間地域利用者, "", False, i処遇改善加算, i特定処遇改善加算, i同一建物居住減算, en.送迎減算.不明, "", CStr(iサービス種類_番号),
                     "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)


        Dim サービス種類名称 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

        サービス開始_日時 = iサービス開始_日時
        サービス終了_日時 = iサービス終了_日時
        サービスコード = iサービスコード

        Dim sサービス名称 As String = ""
        Dim sサービスコード As String = ""
        Dim s全体種類 As String = ""
        Dim 単位数 As Integer = 0
        Dim 意味 As String = ""

        _sサービス区分 = iサービス区分
        ' Only the first character of the category string is tested.
        If "2" = Mid(_sサービス区分, 1, 1) Then Is通院乗降 = True '＊通院訪問介護は送迎対象

        _s特定事業所加算 = i特定事業所加算
        _s有無_2人訪問 = i2人訪問
        _s有無_初回加算 = i初回加算
        _s有無_緊急時訪問加算 = i緊急時訪問加算
        訪問介護_実サービス時間数 = i実サービス時間数
        _s有無_サービス提供責任者減算 = iサービス提供責任者減算
        _s生活機能向上連携加算 = i生活機能向上連携加算
        _s共生型 = i共生型

        ErrMsg = ""


        Dim is番号_事業所ID_不明 As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
        Dim s = Mid(iサービス区分, 1, 1)
        ' Any category whose first character is not "1" or "2", including an empty string, is an
        ' error.
        Dim isKubun_Err As Boolean = (s <> "1") And (s <> "2")

        Dim is_iサービス開始_日時がNullDate As Boolean = mAdo.isNullDate(iサービス開始_日時)
        ' The end-time check applies only when the category starts with "1"; an end equal to the
        ' start also counts as missing.
        Dim is通院介護で_iサービス終了_日時がNullDate_And_iサービス開始_日時段上である As Boolean = (s = "1") And (mAdo.isNullDate(iサービス終了_日時) Or (iサービス開始_日時 >= iサービス終了_日時))

        Dim is実サービス時間数_iサービス開始_日時は10分単位まで = False
        Dim iサービス提供時間数 As Long = 0
        If ("1" = s) Then
            If Not is_iサービス開始_日時がNullDate Then
                If Not is通院介護で_iサービス終了_日時がNullDate_And_iサービス開始_日時段上である Then
                    ' For example, 10:00 to 11:00 gives 60 minutes, so a real service time of 70
                    ' sets the flag.
                    iサービス提供時間数 = DateDiff(DateInterval.Minute, iサービス開始_日時, iサービス終了_日時)
                    If 訪問介護_実サービス時間数 > CInt(iサービス提供時間数) Then
                        is実サービス時間数_iサービス開始_日時は10分単位まで = True
                    End If
                End If
            End If
        End If

        ' An empty add-on value is read as "1"; only first characters "1" to "5" are accepted.
        s = Mid(i特定事業所加算, 1, 1) : If s = "" Then s = "1"
        Dim isKasan_Err As Boolean = (s <> "1") And (s <> "2") And (s <> "3") And (s <> "4") And (s <> "5")

        Dim isサービスコード_Err As Boolean = (サービスコード = "")



        ' With isErrAssertなし set, the first failed check sets ErrMsg and returns before the master
        ' lookup and before any rows are built. Otherwise every failed check is recorded as an
        ' error code and construction goes on.
        If isErrAssertなし Then
            If is番号_事業所ID_不明 Then
                ErrMsg = "事業所を指定してください"
                Exit Sub
            End If
            If isKubun_Err Then
                ErrMsg = "サービス区分を指定してください"
                Exit Sub
            End If
            If is_iサービス開始_日時がNullDate Then
                ErrMsg = "開始時間を指定してください"
                Exit Sub
            End If
            If is通院介護で_iサービス終了_日時がNullDate_And_iサービス開始_日時段上である Then
                ErrMsg = "終了時間を指定してください"
                Exit Sub
            End If
            If isサービスコード_Err Then
                ErrMsg = "サービス項目を選択してください"
                Exit Sub
            End If
            If is実サービス時間数_iサービス開始_日時は10分単位まで Then
                ' Unlike the checks above, this one does not return; construction continues, and
                ' the next check may replace the message.
                ErrMsg = "実サービス時間数が開始時間～終了時間よりも、大きい (サービス提供時間数:" & CStr(iサービス提供時間数) & "分)"
            End If

            If (2 = fc.ToInt(i特定事業所加算, False)) AndAlso (2 = fc.ToInt(iサービス提供責任者減算, False)) Then ErrMsg = "特定事業所加算が 2.加算Ⅰ のときは サービス提供者減算を チェックできません"
        Else
            If is番号_事業所ID_不明 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            If isKubun_Err Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_訪問介護_サービス区分)
            If is_iサービス開始_日時がNullDate Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If is通院介護で_iサービス終了_日時がNullDate_And_iサービス開始_日時段上である Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            If isKasan_Err Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_訪問介護_特定事業所加算)
            If isサービスコード_Err Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If


        ' The master key is the service type joined with the service code; the real time and both
        ' times are passed so the lookup can choose a time-based entry.
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu_訪問介護専用(
            サービス種類 & サービスコード,
            訪問介護_実サービス時間数,
            サービス開始_日時,
            サービス終了_日時,
            sサービス名称, 単位数)
        ' These checks run in both validation modes, since they come after the mode branch.
        If "" = sサービス名称 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        If 0 = 単位数 Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)

        サービス名称 = sサービス名称
        サービス単位数 = 単位数

        ' Minutes are recomputed from the stored times, which the keys and 摘要 use below.
        Dim iサービス提供時間数_分 As Long = DateDiff(DateInterval.Minute, サービス開始_日時, サービス終了_日時)

        Dim wari As String = String.Empty
        摘要 = ""
        ' For services whose name contains the full-width "９", 摘要 holds minutes, and a positive
        ' real time replaces the scheduled span. With a real time of 45, the setting value 2 gives
        ' "45"; any other value gives "44".
        If 0 < InStr(sサービス名称, "９") Then

            If 0 < 訪問介護_実サービス時間数 Then
                iサービス提供時間数_分 = 訪問介護_実サービス時間数
            End If

            If 2 = fc.ToInt(mCashManager.m初期値情報.時間区切り_11_未満_以上, False) Then
                摘要 = CStr(iサービス提供時間数_分)
            Else
                摘要 = CStr(iサービス提供時間数_分 - 1)
            End If
        End If
        ' The discount percentage is added after a "/" only if 摘要 already holds minutes. For
        ' example, "45" with a discount of 10 becomes "45/10%".
        If 0 <> iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) Then
            If "" <> 摘要 Then 摘要 &= "/"
            wari = CStr(iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号)) & "%"
            摘要 &= wari
        End If

        Dim 公費リスト = Adj公費リスト(iサービス種類_番号, i公費リスト)
        '２）明細行を作る （公費が無い場合　１つで済む）
        Add明細行_日付リスト(Me, サービス開始_日時, サービス終了_日時, Integer.MinValue,
                                 公費リスト,
                                 True, 1, False, Nothing, "", "")


        利用提供票用集計キー = 事業所番号 & ".1.1." & サービス種類 & "." & サービスコード & "." &
            fc.d日付関係.時間HM(Me.サービス開始_日時, False) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時, False) & "." & Format(iサービス提供時間数_分, "0000")
        画面表示用ソートキー = "1." & fc.d日付関係.時間HM(Me.サービス開始_日時, False) & "." & fc.d日付関係.時間HM(Me.サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード & "." & Format(iサービス提供時間数_分, "0000")
        ' Option-row keys use ".1.2." and carry no times. Every visit with the same add-on
        ' therefore gets the same key, unlike the main row's ".1.1." key.
        Const 周期コード = ".1.2." '＊単に重複チェックだけに使う

        Dim option行_名称 As String

        option行_名称 = ""
        ' Each add-on row is built from Me with its own billing unit, gets the same date span and
        ' public-funding list as the main row, and keeps only the discount text in 摘要, not the
        ' minutes.
        If "2" = (Mid(_s有無_緊急時訪問加算, 1, 1)) Then
            option行_名称 = Code緊急時訪問介護加算
            _オプション行リスト.Add(New c請求_基本(Me, option行_名称, 事業所番号 & 周期コード & サービス種類 & "." & option行_名称, en.スケジュール_算定単位.一回につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, 公費リスト,
                                  True, 1, False, Nothing, "", "")
            _オプション行リスト(_オプション行リスト.Count - 1).摘要 = wari
        End If
        If "2" = Mid(_s有無_初回加算, 1, 1) Then
            option行_名称 = Code初回加算
            _オプション行リスト.Add(New c請求_基本(Me, option行_名称, 事業所番号 & 周期コード & サービス種類 & "." & option行_名称, en.スケジュール_算定単位.月1回限度))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, 公費リスト,
                                  True, 1, False, Nothing, "", "")
            _オプション行リスト(_オプション行リスト.Count - 1).摘要 = wari
        End If

        ' Any value of 2 or more other than 3 selects Ⅱ, so 4 would also give Ⅱ.
        If fc.ToInt(Me._s生活機能向上連携加算, False) >= 2 Then  ' ・2.生活機能向上連携加算Ⅱ及び　3.生活機能向上連携加算Ⅰ
            option行_名称 = Code生活機能向上連携加算Ⅱ
            If fc.ToInt(Me._s生活機能向上連携加算, False) = 3 Then
                option行_名称 = Code生活機能向上連携加算Ⅰ
            End If

            _オプション行リスト.Add(New c請求_基本(Me, option行_名称,
                                                    事業所番号 & 周期コード & サービス種類 & "." & option行_名称,
                                                    en.スケジュール_算定単位.一月につき))
            Add明細行_日付リスト(_オプション行リスト(_オプション行リスト.Count - 1), サービス開始_日時, サービス終了_日時, Integer.MinValue, 公費リスト,
                                  True, 1, False, Nothing, "", "")
            _オプション行リスト(_オプション行リスト.Count - 1).摘要 = wari
        End If

    End Sub

    ''' <summary>
    ''' Any index outside the list, including a negative one, returns Nothing instead of throwing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(ByVal i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' The target month comes from the start date. The emergency-visit flag is not copied into the
    ''' weekly record, although the monthly record copies it.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim mx As New c週間DB_データ
        With mx
            ._対象年月 = fc.d日付関係.西暦YM_Int(サービス開始_日時)
            .対象_サービス種類 = サービス種類
            .対象_11_介護内容区分 = _sサービス区分
            .対象_11_初回加算 = _s有無_初回加算
            .対象_11_実サービス時間数 = 訪問介護_実サービス時間数
            .対象_XX_中山間地域事業所加算 = 対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上
            .対象_11_生活機能向上連携加算 = _s生活機能向上連携加算
            .対象_11_共生型 = _s共生型
        End With
        Return mx
    End Function

    ''' <summary>
    ''' The start and end are rebuilt on day i日付 of the start's year and month, at the same clock
    ''' times. DateSerial rolls a day past the month's end into the next month.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim mx As New c月間DB_データ
        With mx
            .対象_サービス種類 = サービス種類

            Dim i月 As Integer
            Dim s時間 As String
            Dim i年 As Integer

            i年 = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            i月 = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            s時間 = ""
            s時間 = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .サービス開始日時 = DateJp.CDate(DateSerial(i年, i月, i日付) & " " & s時間)
            s時間 = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = DateJp.CDate(DateSerial(i年, i月, i日付) & " " & s時間)

            .対象_11_介護内容区分 = _sサービス区分
            .対象_11_緊急時訪問加算 = _s有無_緊急時訪問加算
            .対象_11_初回加算 = _s有無_初回加算
            .対象_11_実サービス時間数 = 訪問介護_実サービス時間数
            .対象_XX_中山間地域事業所加算 = 対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上
            .対象_11_生活機能向上連携加算 = _s生活機能向上連携加算
            .対象_11_共生型 = _s共生型
        End With
        Return mx
    End Function
End Class
