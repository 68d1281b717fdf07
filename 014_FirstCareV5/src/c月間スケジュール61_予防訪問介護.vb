''' <summary>
''' Builds one schedule and billing row for a 要支援 home-visit care service, plus its add-on rows. The
''' constructor passes the office data to the base class and validates the office, start, end, care
''' level and fee category. It then gets the service code from Get_61_ServiceCode and the unit count
''' from the master, adds detail rows over the prorated or full date range, and builds the
''' aggregation and sort keys. Add-on rows for 初回加算 and 生活機能向上連携加算 go into _オプション行リスト, which
''' Getオプション行リスト reads by index. The two DB-data methods copy the stored selections into weekly and
''' monthly records.
''' </summary>
Public Class c月間スケジュール61_予防訪問介護
    Inherits c請求_基本

    ''' <summary>
    ''' The constructor reads Code初回加算 and Code生活機能向上加算 as the add-on service codes, so they must be
    ''' assigned before an instance with those flags selected is built.
    ''' </summary>
    Public Shared Code特別地域加算 As String
    Public Shared Code特別地域加算_日割 As String
    Public Shared Code中山間地域事業所加算 As String
    Public Shared Code中山間地域事業所加算_日割 As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code中山間地域利用者加算_日割 As String
    Public Shared Code初回加算 As String
    Public Shared Code生活機能向上加算 As String
    Public Shared Code処遇改善加算Ⅰ As String
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String

    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String

    ''' <summary>
    ''' Fee category selection; a value whose first character is "3" is rejected when the care level
    ''' is 要支援１.
    ''' </summary>
    Public _s訪問介護費区分 As String = ""
    Public _s有無_3級ヘルパー As String = ""
    Public _s有無_初回加算 As String = ""
    Public _s有無_生活機能向上連携加算 As String = ""
    Public _s有無_サービス提供責任者減算 As String = ""
    Public _週間データ用_曜日 As String = ""

    ''' <summary>
    ''' Add-on rows created by the constructor; each is built from this row and shares its 公費 list
    ''' and 摘要.
    ''' </summary>
    Public _オプション行リスト As New List(Of c請求_基本)

    Sub New(iサービス種類_番号 As Integer,
            ByVal isErrAssertなし As Boolean, i更新キー As String,
            iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報),
            ByVal i要介護度 As String, _
            iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime,
            ByVal i訪問介護費区分 As String, ByVal i有無_初回加算 As String,
            ByVal i有無_給付単位_日割り As Boolean, ByVal i日割_開始日 As Integer, ByVal i日割_終了日 As Integer,
            ByRef i日割_月間リスト() As String,
            ByVal iIs中山間地域事業所 As Boolean, ByVal iIs中山間地域利用者 As Boolean,
            ByVal iサービス提供責任者減算 As String, ByVal i生活機能向上連携加算 As String, ByVal i処遇改善加算 As String, ByVal iIs同一建物居住減算 As Boolean)

        ' This service passes an empty string for the サービス提供体制強化 selection and False for the flag
        ' after it, unlike the bath service.
        MyBase.New(i更新キー,
                    iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                    iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX,
                    iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), "", iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                    iIs中山間地域事業所, iIs中山間地域利用者, "", False, i処遇改善加算, iIs同一建物居住減算, en.送迎減算.不明, "", CStr(iサービス種類_番号),
                    "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)

        Dim s種類 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        Dim bIs事業所_Err As Boolean
        Dim bIsサービス開始_Err As Boolean
        Dim bIsサービス終了_Err As Boolean
        Dim bIs要介護度_Err As Boolean
        Dim bIs介護費区分_Err As Boolean

        ' Billed at most once per month, whatever the number of visits.
        Me.算定単位 = en.スケジュール_算定単位.月1回限度
        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時
        Dim sSERVICE_NAME As String = ""
        Dim sSERVICE_CODE As String = ""
        Dim sTOKUTEI_SERVICE_CODE As String = ""
        Dim iSERVICE_TANISUU As Integer = 0
        Dim sサービス開始時間 As String = ""
        Me._s訪問介護費区分 = i訪問介護費区分


        'サービス計画とかの場合
        If "" = Me.サービス名称 AndAlso "" <> Me.サービスコード Then
            Dim m名称 As String = ""
            Dim mT数 As Integer = 0
            Dim m時間 As Date
            Dim s全サービスコード As String = ""
            s全サービスコード = "" & FCLib.fc.ToInt(Me.サービス種類, False) & Me.サービスコード
            m時間 = Date.MinValue '(見てない）
            Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, s全サービスコード, m名称, mT数, m時間, "")

            Me.サービス名称 = m名称
        End If
        ' The name is mapped back to a code with "・３級" removed, so both name variants give one
        ' code; both values are replaced later by Get_61_ServiceCode's result.
        If "" <> Me.サービス名称 Then
            Me.サービスコード = Ver4対応_サービスコード.Getサービス名称からサービスコード(Me.サービス開始_日時, FCLib.fc.ToInt(Me.サービス種類, False), Replace(Me.サービス名称, "・３級", ""))
        End If
        Me._s有無_初回加算 = i有無_初回加算
        Me._s有無_生活機能向上連携加算 = i生活機能向上連携加算
        Me._s有無_サービス提供責任者減算 = iサービス提供責任者減算

        Me.Is日割タイプ = i有無_給付単位_日割り
        If Me.Is日割タイプ = True Then
            ' Inclusive day count: days 10 through 20 give 11; a start day of 0 means no start
            ' date, so the count becomes 0.
            Me.日割_日数 = i日割_終了日 - i日割_開始日 + 1
            If i日割_開始日 = 0 Then
                Me.日割_日数 = 0
            End If
            Me.日割_サービス開始日付 = i日割_開始日
            Me.日割_サービス終了日付 = i日割_終了日
        End If
        ' The array is received ByRef and stored as the same reference, not a copy.
        Me.日割_月間リスト = i日割_月間リスト

        Me.ErrMsg = ""
        ' Only the exact strings 要支援１ and 要支援２ pass; any other care level is an error.
        bIs要介護度_Err = (CBool("要支援１" <> i要介護度 And "要支援２" <> i要介護度))
        bIs事業所_Err = ("" = iCash事業所情報.PK_サービス事業者)
        bIsサービス開始_Err = (mAdo.isNullDate(iサービス開始_日時))
        bIsサービス終了_Err = (mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時)
        ' An empty category fails, and so does a category starting with "3" when the care level is
        ' 要支援１.
        bIs介護費区分_Err = ("" = i訪問介護費区分 _
                        OrElse (i要介護度 = "要支援１" AndAlso "3" = Mid(i訪問介護費区分, 1, 1)))

        ' Without asserts, the first failing check sets ErrMsg and construction stops. Otherwise
        ' error codes are recorded for office, start, end and fee category, and construction goes
        ' on.
        If isErrAssertなし Then
            If bIs事業所_Err Then
                Me.ErrMsg = "事業所を指定してください"
                Exit Sub
            ElseIf bIsサービス開始_Err Then
                Me.ErrMsg = "開始時間を指定してください"
                Exit Sub
            ElseIf bIsサービス終了_Err Then
                Me.ErrMsg = "終了時間を指定してください"
                Exit Sub
            ElseIf bIs要介護度_Err Then
                Me.ErrMsg = "指定の日付は、要介護度が異なるため「" & c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                Exit Sub
            ElseIf bIs介護費区分_Err Then
                If "" = i訪問介護費区分 Then
                    Me.ErrMsg = "訪問介護費区分を選択してください"
                Else
                    Me.ErrMsg = "訪問介護費区分と要介護度の関係が不正です"
                End If
                Exit Sub
            End If
        Else
            If bIs事業所_Err Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            End If
            If bIsサービス開始_Err Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If bIsサービス終了_Err Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If
            If bIs介護費区分_Err Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_予防訪問_訪問介護費区分と要介護度の関連)
            End If
        End If

        ' The code depends on the fee category, the prorated day count (0 when not prorated), the
        ' reduction flag and the times; the third output carries a message.
        Call Ver4対応_サービスコード.Get_61_ServiceCode(Me._s訪問介護費区分, Me.日割_日数, Me._s有無_サービス提供責任者減算, Me.サービス開始_日時, Me.サービス終了_日時,
            sSERVICE_NAME, sSERVICE_CODE, sTOKUTEI_SERVICE_CODE)

        ' A non-empty message is shown and construction stops only in the no-assert mode; in the
        ' other mode it is ignored.
        If isErrAssertなし And sTOKUTEI_SERVICE_CODE <> "" Then
            Me.ErrMsg = sTOKUTEI_SERVICE_CODE
            Exit Sub
        End If

        If "" = sSERVICE_CODE Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If

        Me.サービス名称 = sSERVICE_NAME
        Me.サービスコード = sSERVICE_CODE

        ' The unit count is looked up by service type plus the new code; a blank name or zero
        ' units is recorded as an error, and the zero count is still stored.
        Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & sSERVICE_CODE,
                                                                  sSERVICE_NAME, iSERVICE_TANISUU, Date.MinValue, "")
        If "" = sSERVICE_NAME Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        End If
        If 0 = iSERVICE_TANISUU Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        End If
        Me.サービス単位数 = iSERVICE_TANISUU

        ' The office's discount rate goes into 摘要; for example, 10 becomes "10%". The add-on rows
        ' copy this text later.
        If iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) <> 0 Then
            Me.摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
        End If

        Dim 公費List = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)

        Dim i年 As Integer = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
        Dim i月 As Integer = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
        Dim i開始 As DateTime = Me.サービス開始_日時
        Dim i終了 As DateTime = Me.サービス終了_日時
        ' For proration, the day numbers are placed in the start date's year and month, so start
        ' day 5 in that month becomes the 5th. A day of 0 leaves that end of the range open.
        If Me.Is日割タイプ = True Then
            If mAdo.Null2Int(i日割_開始日) = 0 Then
                '　開始日付の情報がない場合、サービス提供票なら前月最終日からのデータであり、スケジュール上の開始日付は空白なので、開始日時を設定しないでください
                i開始 = Nothing
            Else
                i開始 = DateSerial(i年, i月, i日割_開始日)
            End If
            If mAdo.Null2Int(i日割_終了日) = 0 Then
                '　終了日付の情報がない（次月１日サービスの）場合
                i終了 = Nothing
            Else
                i終了 = DateSerial(i年, i月, i日割_終了日)
            End If
        End If
        Me.Add明細行_日付リスト(i開始, i終了, Integer.MinValue, 公費List, False)

        ' Main rows use ".1.1." and add-on rows ".1.2.", so the two aggregate apart. The sort key
        ' pads the prorated start day to two digits, for example 5 becomes "05".
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Me.サービス種類 & "." & Me.サービスコード & "." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False)
        Me.画面表示用ソートキー = "1." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Format(mAdo.Null2Int(i日割_開始日), "00") & "." & Me.FK_事業所
        Dim kyotaku1 As String = ".1.2."

        Dim sCodeオプション As String = ""

        ' Only a first character of "2" enables the add-on, and its detail row spans the full
        ' start and end times, not the prorated range.
        If "2" = Mid(i有無_初回加算, 1, 1) Then
            sCodeオプション = Code初回加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sCodeオプション, Me.事業所番号 & kyotaku1 & Me.サービス種類 & "." & sCodeオプション, en.スケジュール_算定単位.月1回限度))
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).Add明細行_日付リスト(Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, 公費List, True)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要
        End If

        ' Same pattern with 一月につき as the unit; when both add-ons apply, 初回加算 comes first in the
        ' list.
        If "2" = Mid(i生活機能向上連携加算, 1, 1) Then
            sCodeオプション = Code生活機能向上加算
            Me._オプション行リスト.Add(New c請求_基本(Me, sCodeオプション, Me.事業所番号 & kyotaku1 & Me.サービス種類 & "." & sCodeオプション, en.スケジュール_算定単位.一月につき))
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).Add明細行_日付リスト(Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, 公費List, True)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要
        End If

    End Sub


    ''' <summary>
    ''' Zero-based index; Nothing is returned for a negative or too-large index, including when no
    ''' add-ons were added.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' The year-month comes from the start date; the proration settings are not carried into the
    ''' weekly record.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim d As New c週間DB_データ
        d._対象年月 = fc.d日付関係.西暦YM_Int(サービス開始_日時)
        d.対象_サービス種類 = サービス種類
        With d
            .対象_61_予防訪問介護_介護費区分 = Me._s訪問介護費区分
            .対象_11_初回加算 = Me._s有無_初回加算
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s有無_生活機能向上連携加算
        End With
        Return d
    End Function


    ''' <summary>
    ''' The record is rebuilt on day i日付 of the start month with the original hours and minutes. A
    ''' start at 09:00 with i日付 15 gives 09:00 on the 15th. DateSerial rolls a day past month end
    ''' into the next month.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
        Dim d As New c月間DB_データ
        d.対象_サービス種類 = サービス種類
        Dim iYear As Integer
        Dim iMonth As Integer
        Dim s時間 As String

        With d
            iYear = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            iMonth = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)

            s時間 = ""
            s時間 = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .サービス開始日時 = DateJp.CDate(DateSerial(iYear, iMonth, i日付) & " " & s時間)
            s時間 = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = DateJp.CDate(DateSerial(iYear, iMonth, i日付) & " " & s時間)

            .対象_61_予防訪問介護_介護費区分 = Me._s訪問介護費区分
            .対象_61_月単位_訪問介護費区分 = Me._s訪問介護費区分
            .対象_61_月単位_給付単位_日割有無 = Me.Is日割タイプ
            .対象_XX_日割開始日 = Me.日割_サービス開始日付
            .対象_XX_日割終了日 = Me.日割_サービス終了日付
            .対象_11_初回加算 = Me._s有無_初回加算
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s有無_生活機能向上連携加算
        End With
        Return d
    End Function

End Class
