''' <summary>
''' Builds one schedule and billing row for a 要支援 visiting-bath service, plus its add-on rows. The
''' constructor passes office data to the base class and validates only the office, start and end.
''' It derives the service code from the partial-bath and two-staff flags with Get_62_ServiceCode
''' and gets the unit count from the master. It then adds one detail row over the start-to-end span
''' and builds the aggregation and sort keys. サービス提供体制強化加算 add-on rows are stored in _オプション行リスト for
''' Getオプション行リスト. The weekly and monthly DB methods copy the base-class add-on selections.
''' </summary>
Public Class c月間スケジュール62_予防訪問入浴
    Inherits c請求_基本

    ''' <summary>
    ''' The constructor reads only Codeサービス提供体制強化加算Ⅰイ and Ⅰロ as add-on codes; they must be assigned
    ''' before an instance selecting them is built.
    ''' </summary>
    Public Shared Codeサービス提供体制強化加算Ⅰイ As String
    Public Shared Codeサービス提供体制強化加算Ⅰロ As String
    Public Shared Code特別地域加算 As String
    Public Shared Code中山間地域事業所加算 As String
    Public Shared Code中山間地域利用者加算 As String
    Public Shared Code処遇改善加算Ⅰ  As String
    Public Shared Code処遇改善加算Ⅱ   As String
    Public Shared Code処遇改善加算Ⅲ   As String
    Public Shared Code処遇改善加算Ⅳ   As String
    Public Shared Code処遇改善加算Ⅴ   As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    ''' <summary>
    ''' Selection strings whose first character "2" means yes; they are reduced to booleans when the
    ''' service code is chosen.
    ''' </summary>
    Public _s有無_清拭_部分浴 As String = ""
    Public _s有無_2人職員 As String = ""
    Public _週間データ用_曜日 As String = ""

    Public _オプション行リスト As New List(Of c請求_基本)

    Sub New(iサービス種類_番号 As Integer,
            ByVal isErrAssertなし As Boolean, i更新キー As String,
            iCash事業所情報 As cCashJigyosyo, ByVal i公費リスト As List(Of c請求_公費情報),
            iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime,
            ByVal i清拭_部分浴 As String,
            ByVal i2人職員 As String,
            ByVal iサービス提供体制強化加算 As String, ByVal iIs中山間地域事業所 As Boolean, ByVal iIs中山間地域利用者 As Boolean, ByVal i処遇改善加算 As String, ByVal i同一建物居住減算 As String, ByVal i特定処遇改善加算 As String)

        ' Unlike the home-visit care row, this row passes the 体制強化, 特定処遇改善 and 同一建物居住減算 selections
        ' on to the base class.
        MyBase.New(i更新キー,
                    iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                    iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX,
                    iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), "", iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                    iIs中山間地域事業所, iIs中山間地域利用者, iサービス提供体制強化加算, False, i処遇改善加算, i特定処遇改善加算, i同一建物居住減算, en.送迎減算.不明, "", CStr(iサービス種類_番号),
                    "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)

        Dim s種類 As String = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
        Dim bIs事業所_Err As Boolean
        Dim bIsサービス開始_Err As Boolean
        Dim bIsサービス終了_Err As Boolean

        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時
        Dim sSERVICE_NAME As String = ""
        Dim sSERVICE_CODE As String = ""
        Dim sTOKUTEI_SERVICE_CODE As String = ""
        Dim iSERVICE_TANISUU As Integer = 0
        Dim sサービス開始時間 As String = ""

        Me._s有無_清拭_部分浴 = i清拭_部分浴
        Me._s有無_2人職員 = i2人職員

        Me.ErrMsg = ""
        ' No care-level or fee-category check is made for this service.
        bIs事業所_Err = ("" = iCash事業所情報.PK_サービス事業者)
        bIsサービス開始_Err = (mAdo.isNullDate(iサービス開始_日時))
        bIsサービス終了_Err = (mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時)

        ' As in the home-visit care row, the first error ends construction when asserts are off;
        ' otherwise error codes are recorded and construction goes on.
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
        End If

        ' Each flag becomes True only when its first character is "2"; an empty selection gives
        ' False.
        Call Ver4対応_サービスコード.Get_62_ServiceCode("2" = Mid(Me._s有無_清拭_部分浴, 1, 1), "2" = Mid(Me._s有無_2人職員, 1, 1),
                                                         Me.サービス開始_日時, Me.サービス終了_日時,
                                                         sSERVICE_NAME, sSERVICE_CODE, sTOKUTEI_SERVICE_CODE)
        ' The third output becomes the user message and stops construction only when asserts are
        ' off.
        If isErrAssertなし And sTOKUTEI_SERVICE_CODE <> "" Then
            Me.ErrMsg = sTOKUTEI_SERVICE_CODE
            Exit Sub
        End If

        If "" = sSERVICE_CODE Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If

        Me.サービス名称 = sSERVICE_NAME
        Me.サービスコード = sSERVICE_CODE

        ' A blank master name or zero units is recorded as an error, but the row is still built
        ' with the zero count.
        Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & sSERVICE_CODE,
                                                                  sSERVICE_NAME, iSERVICE_TANISUU, Date.MinValue, "")
        If "" = sSERVICE_NAME Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        End If
        If 0 = iSERVICE_TANISUU Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
        End If
        Me.サービス単位数 = iSERVICE_TANISUU

        ' The discount percentage, such as "10%", goes into 摘要, and each add-on row copies it
        ' below.
        If iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) <> 0 Then
            Me.摘要 = iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) & "%"
        End If

        Dim i公費リストToBeAdded = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)

        ' The single detail row always spans the actual start and end, since this service has no
        ' proration.
        Me.Add明細行_日付リスト(Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リストToBeAdded, True)

        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." & Me.サービス種類 & "." & Me.サービスコード & "." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False)
        ' Unlike the home-visit care row, the sort key ends with the office key and the service
        ' code instead of a prorated day.
        Me.画面表示用ソートキー = "1." & fc.d日付関係.時間HM(サービス開始_日時, False) & "." & fc.d日付関係.時間HM(サービス終了_日時, False) & "." & iサービス種類_番号 & "." & Me.FK_事業所 & "." & Me.サービスコード
        Dim kyotaku1 As String = ".1.2."

        Dim sCodeオプション As String = ""

        ' The first character selects the add-on: "3" gives Ⅰイ and "2" gives Ⅰロ, so at most one is
        ' added, charged per visit.
        If "3" = Mid(iサービス提供体制強化加算, 1, 1) Then
            sCodeオプション = Codeサービス提供体制強化加算Ⅰイ
            Me._オプション行リスト.Add(New c請求_基本(Me, sCodeオプション, Me.事業所番号 & kyotaku1 & Me.サービス種類 & "." & sCodeオプション, en.スケジュール_算定単位.一回につき))
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).Add明細行_日付リスト(Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リストToBeAdded, True)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要
        End If

        If "2" = Mid(iサービス提供体制強化加算, 1, 1) Then
            sCodeオプション = Codeサービス提供体制強化加算Ⅰロ
            Me._オプション行リスト.Add(New c請求_基本(Me, sCodeオプション, Me.事業所番号 & kyotaku1 & Me.サービス種類 & "." & sCodeオプション, en.スケジュール_算定単位.一回につき))
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).Add明細行_日付リスト(Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, i公費リストToBeAdded, True)
            Me._オプション行リスト(Me._オプション行リスト.Count - 1).摘要 = 摘要
        End If


    End Sub

    ''' <summary>
    ''' Zero-based index; Nothing is returned for any index outside the list.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' No year-month or service-specific flags are set here; only the base-class add-on selections
    ''' are copied.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim d As New c週間DB_データ
        d.対象_サービス種類 = サービス種類
        With d
            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上
        End With
        Return d
    End Function


    ''' <summary>
    ''' The record is rebuilt on day i日付 of the start month with the original hours and minutes.
    ''' DateSerial carries a day past month end into the next month.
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

            .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_XX_同一建物居住減算_20人以上or50人以上 = Me.対象_XX_同一建物居住減算_20人以上or50人以上
        End With
        Return d
    End Function


End Class
