' Builds one monthly schedule entry for a service billed outside insurance. The constructor fills
' the base billing record from the provider cache, keeps the raw settings strings in the public
' fields, and checks them. It then adds date rows and builds aggregation and sort keys. If no
' error code was set, it reads the service record and derives the unit price from the record's
' pricing mode. The two DB-data overrides copy the same stored strings back out, so a schedule can
' be rebuilt from weekly or monthly data.
Imports FCLib

Public Class c月間スケジュール99_保険外
    Inherits c請求_基本


    ' ===============================================================================================================================
#Region "コンストラクタ"
    ' *******************************************************************************************************************************
    Public Sub New(ByVal iサービス種類_番号 As Integer _
                        , ByVal isErrAssertなし As Boolean _
                        , ByVal i更新キー As String _
                        , ByVal iCash事業所情報 As cCashJigyosyo _
                        , ByVal i公費リスト As List(Of c請求_公費情報) _
                        , ByVal iサービス開始_日時 As Date _
                        , ByVal iサービス終了_日時 As Date _
                        , ByVal i保険外コード As String _
                        , ByVal iサービス単位 As String _
                        , ByVal i有無_時間指定 As String _
                        , ByVal i有無_時間重複チェック As String _
                        , ByVal i単価本体 As String _
                        , ByVal i単価 As String _
                        , ByVal i保険外事業所名 As String _
                        )
        ' Provider fields come from the cache, with the four address parts joined into one string.
        ' The service type number is passed as a string, and every remaining argument is a fixed
        ' empty, False, MinValue or Nothing.
        MyBase.New(i更新キー _
                    , iCash事業所情報.PK_サービス事業者 _
                    , iCash事業所情報.事業所番号 _
                    , iCash事業所情報.地域区分 _
                    , iCash事業所情報.事業区分 _
                    , iCash事業所情報.GetMeisyoByService _
                    , iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号) _
                    , iCash事業所情報.名称 _
                    , iCash事業所情報.住所_郵便番号 _
                    , iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2 _
                    , iCash事業所情報.TEL _
                    , iCash事業所情報.FAX _
                    , iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) _
                    , "" _
                    , iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号) _
                    , False _
                    , False _
                    , "" _
                    , False _
                    , "" _
                    , False _
                    , en.送迎減算.不明 _
                    , "" _
                    , CStr(iサービス種類_番号) _
                    , "" _
                    , Date.MinValue _
                    , "" _
                    , Date.MinValue _
                    , Nothing _
                    , Integer.MinValue)
        Dim サービス種類名称 As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)

        Me.サービス開始_日時 = iサービス開始_日時
        Me.サービス終了_日時 = iサービス終了_日時

        ' The year-month is a fixed-width "yyyyMM" string, so the string comparisons with "201910"
        ' below order months correctly: for example, "201909" < "201910" <= "202001".
        Dim strサービス年月 As String = Me.サービス開始_日時.ToString("yyyyMM")

        Dim str料金種類 As String = ""
        Dim str時間数 As String = ""
        Dim str数量 As String = ""
        Dim int単価 As Integer = 0
        Dim str単位 As String = ""
        Dim obj As cデータ_登録_保険外サービスBase

        Me.サービスコード = i保険外コード
        Me.保険外コード = i保険外コード

        Me._sサービス単位 = iサービス単位
        Me._s有無_時間指定 = i有無_時間指定
        Me._s有無_時間重複チェック = i有無_時間重複チェック
        ' Prices are normalized by chgPrice so that the later checks only need to test for "" and
        ' "-".
        Me._s単価本体 = chgPrice(i単価本体)
        Me._s単価 = chgPrice(i単価)
        Me.保険外事業所名 = i保険外事業所名

        ErrMsg = ""

        Dim blnエラー_事業所指定なし As Boolean = ("" = iCash事業所情報.PK_サービス事業者)
        ' Only a first character of "1" or "2" is accepted; an empty setting gives "" from Mid and
        ' is flagged.
        Dim blnエラー_提供時間なし As Boolean = ("1" <> Mid(Me._s有無_時間指定, 1, 1) And "2" <> Mid(Me._s有無_時間指定, 1, 1))
        Dim blnエラー_開始時間指定なし As Boolean = ("2" = Mid(Me._s有無_時間指定, 1, 1) And isNullDate(iサービス開始_日時))
        ' This applies only in mode "2". The end must be non-null and strictly later than the
        ' start, so 10:00 to 10:00 is flagged.
        Dim blnエラー_終了時間指定なし As Boolean = ("2" = Mid(Me._s有無_時間指定, 1, 1) And Not (Not isNullDate(iサービス終了_日時) AndAlso iサービス開始_日時 < iサービス終了_日時))
        Dim blnエラー_単価指定なし As Boolean = False
        ' A price is required only when the service unit starts with "3". From 201910 the body
        ' price is checked, and before that the plain price.
        If strサービス年月 >= "201910" Then
            blnエラー_単価指定なし = ("3" = Mid(iサービス単位, 1, 1) And (("" = Me._s単価本体) Or ("-" = Me._s単価本体)))
        Else
            blnエラー_単価指定なし = ("3" = Mid(iサービス単位, 1, 1) And (("" = Me._s単価) Or ("-" = Me._s単価)))
        End If
        Dim blnエラー_サービス指定なし As Boolean = False
        Dim blnエラー_事業所名指定なし As Boolean = False
        Dim strサービス名称 As String = ""

        ' With an empty code no lookup happens, so the service and provider-name flags stay False.
        If "" <> i保険外コード Then
            If strサービス年月 >= "201910" Then
                obj = Get保険外サービス情報_201910(i保険外コード)
            Else
                obj = Get保険外サービス情報(i保険外コード)
            End If

            ' An empty charge code on the returned record means the code was not found; otherwise
            ' its name is kept for the price message.
            If "" = obj.課金コード Then
                blnエラー_サービス指定なし = True
            Else
                strサービス名称 = obj.課金名称
            End If
            ' The provider-name check fails only when the record's provider key equals this fixed
            ' value and no name was passed.
            If obj.FK_サービス事業者 = "000000000000_0" AndAlso 保険外事業所名 = "" Then
                blnエラー_事業所名指定なし = True
            End If
        End If

        ' In the first mode, only the first failing check sets ErrMsg, in the fixed order below,
        ' and the constructor leaves before any rows or keys are built. Otherwise only three of
        ' the checks set error codes, and construction goes on.
        If isErrAssertなし Then
            If blnエラー_事業所指定なし Then
                ErrMsg = "保険外サービスを指定してください"
                Exit Sub
            ElseIf blnエラー_提供時間なし Then
                ErrMsg = "提供時間のあり・なしを指定してください"
                Exit Sub
            ElseIf blnエラー_開始時間指定なし Then
                ErrMsg = "開始時間を指定してください"
                Exit Sub
            ElseIf blnエラー_終了時間指定なし Then
                ErrMsg = "終了時間を指定してください"
                Exit Sub
            ElseIf blnエラー_サービス指定なし Then
                ErrMsg = "保険外サービスが登録されていません (" & i保険外コード & ")"
                Exit Sub
            ElseIf blnエラー_単価指定なし Then
                ErrMsg = "単価を入力してください (" & i保険外コード & ":" & strサービス名称 & ")"
                Exit Sub
            ElseIf blnエラー_事業所名指定なし Then
                ErrMsg = "事業所名を入力してください"
                Exit Sub
            End If
        Else
            ' 下記のエラーチェックを行う
            If blnエラー_事業所指定なし Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_保険外サービス事業所)
            If blnエラー_開始時間指定なし Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            If blnエラー_終了時間指定なし Then Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
        End If

        ' Detail rows are added for the span from the start to the end time.
        Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, Nothing, True, 1, False, Nothing, "", "")

        ' The key has the form provider.1.1.type.code.start.end. When the time mode is not "2",
        ' the literal "30:00" takes the place of the start time.
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." _
                                        & Me.サービス種類 & "." _
                                        & Me.サービスコード & "." _
                                        & IIf("2" = Mid(Me._s有無_時間指定, 1, 1), fc.d日付関係.時間HM(サービス開始_日時, False), "30:00") & "." _
                                        & fc.d日付関係.時間HM(サービス終了_日時, False)

        ' The price is appended straight after the code with no separator, zero-padded to seven
        ' digits: for example, 1500 gives "0001500".
        Me.画面表示用ソートキー = "1." _
                & IIf("2" = Mid(Me._s有無_時間指定, 1, 1), fc.d日付関係.時間HM(サービス開始_日時, False), "30:00") & "." _
                & fc.d日付関係.時間HM(サービス終了_日時, False) & "." _
                & CStr(iサービス種類_番号) & "." _
                & Me.FK_事業所 & "." _
                & Me.保険外コード & Format(fc.ToInt(_s単価, False), "0000000") & "." _
                & Me.保険外事業所名

        ' Pricing runs only for entries without an error code. This includes the first mode, which
        ' has already exited on any error.
        If Me.エラーコード = en.請求_基本_エラーコード.エラー_なし Then

            Dim 保険外_単価変換後 As Integer = 0
            Dim 保険外_本体単価変換後 As Integer = 0

            ' The record is read again because the earlier read happened only for a non-empty
            ' code.
            If strサービス年月 >= "201910" Then
                obj = Get保険外サービス情報_201910(保険外コード)
            Else
                obj = Get保険外サービス情報(保険外コード)
            End If


            ' Calc金額 returns the converted price and the converted body price through its last two
            ' arguments, based on the start, end, amount, pricing unit and step.
            c吹き出し_月間_99_保険外.Calc金額(サービス開始_日時, サービス終了_日時, obj.金額, obj.料金計算単位, obj.刻み単位, 保険外_単価変換後, 保険外_本体単価変換後)


            ' The first character of the pricing unit picks the source: "1" uses the computed
            ' price, "2" the record's amount, and "3" the price entered by the user. A null value
            ' leaves 保険外_単価 unchanged.
            If "1" = Mid(obj.料金計算単位, 1, 1) Then
                If Not isNullInt(保険外_単価変換後) Then
                    保険外_単価 = 保険外_単価変換後
                End If
            ElseIf "2" = Mid(obj.料金計算単位, 1, 1) Then
                If Not isNullInt(obj.金額) Then
                    保険外_単価 = obj.金額
                End If
            ElseIf "3" = Mid(obj.料金計算単位, 1, 1) Then
                保険外_単価 = fc.ToInt(Me._s単価, True)
            End If

            Me.サービス名称 = obj.課金名称
            ' This is true only when the first character of the setting is "1".
            Me.Is保険外_一回単位_スケジュール = ("1" = Mid(Me._s有無_時間指定, 1, 1))

            ' From 201910 the same selection is repeated for the body price, using the record's
            ' 金額_本体. The outputs are reset first, and the cast requires the 201910 lookup to
            ' return that record type.
            If strサービス年月 >= "201910" Then
                保険外_単価変換後 = 0
                保険外_本体単価変換後 = 0
                Dim int単価本体 As Integer = CType(obj, cデータ_登録_保険外サービス_201910).金額_本体
                c吹き出し_月間_99_保険外.Calc金額(サービス開始_日時, サービス終了_日時, int単価本体, obj.料金計算単位, obj.刻み単位, 保険外_単価変換後, 保険外_本体単価変換後)
                If "1" = Mid(obj.料金計算単位, 1, 1) Then
                    If Not isNullInt(保険外_単価変換後) Then
                        保険外_本体単価 = 保険外_単価変換後
                    End If
                ElseIf "2" = Mid(obj.料金計算単位, 1, 1) Then
                    If Not isNullInt(int単価本体) Then
                        保険外_本体単価 = int単価本体
                    End If
                ElseIf "3" = Mid(obj.料金計算単位, 1, 1) Then
                    保険外_本体単価 = fc.ToInt(Me._s単価本体, True)
                End If

            End If
        End If
    End Sub


#End Region
    ' *******************************************************************************************************************************

    ' ===============================================================================================================================
#Region "   "

    ' *******************************************************************************************************************************
#End Region
    ' *******************************************************************************************************************************
    Private Function chgPrice(ByVal price As String) As String
        ' Nothing becomes "", "" and "-" are kept as they are for the empty checks, and any other
        ' text is passed through fc.ToInt and back to a string.
        If price Is Nothing Then
            Return ""
        End If
        Select Case price
            Case ""
                Return price
            Case "-"
                Return price
            Case Else
                Return CStr(fc.ToInt(price, True))
        End Select
    End Function

    ''' <summary>
    ''' This entry never has option rows.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        Return Nothing
    End Function

    ''' <summary>
    ''' The raw settings strings are copied as they are, so a schedule built from this weekly data
    ''' gets the same inputs.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim ret As New c週間DB_データ()

        With ret
            .対象_サービス種類 = サービス種類
            .対象_サービスコード名称 = サービス名称
            .対象_99_保険外コード = 保険外コード
            .対象_99_サービス単位 = Me._sサービス単位
            .対象_99_時間指定区分 = Me._s有無_時間指定
            .対象_99_時間重複チェック = Me._s有無_時間重複チェック
            .対象_99_単価本体 = Me._s単価本体
            .対象_99_単価 = Me._s単価
            .対象_99_保険外事業所名 = Me.保険外事業所名
        End With
        Return ret
    End Function


    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim ret As New c月間DB_データ()
        ret.対象_サービス種類 = Me.サービス種類

        With ret
            ' Year and month always come from the start time, and i日付 supplies the day. For
            ' example, a start of 2020-03-05 09:00 with i日付 = 12 gives 2020-03-12 09:00.
            Dim iYear As Integer = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim iMonth As Integer = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim sTime As String = ""

            sTime = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .サービス開始日時 = DateJp.CDate(DateSerial(iYear, iMonth, i日付) & " " & sTime)
            ' The end time is also placed on the same given day, taking only its hour and minute.
            sTime = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = DateJp.CDate(DateSerial(iYear, iMonth, i日付) & " " & sTime)
            .対象_99_保険外コード = Me.保険外コード
            .対象_99_サービス単位 = Me._sサービス単位
            .対象_99_時間指定区分 = Me._s有無_時間指定
            .対象_99_時間重複チェック = Me._s有無_時間重複チェック
            .対象_99_単価本体 = Me._s単価本体
            .対象_99_単価 = Me._s単価
            .対象_99_保険外事業所名 = Me.保険外事業所名
        End With
        Return ret
    End Function

#Region "メンバー変数"

    ''' <summary>
    ''' These hold the settings as entered. The constructor and the key builders test only their
    ''' first character as a code.
    ''' </summary>
    Public _s有無_時間重複チェック As String
    Public _s有無_時間指定 As String
    Public _sサービス単位 As String = ""
    Public _s単価 As String
    Public _s単価本体 As String
    Public _週間データ用_曜日 As String = ""

#End Region
End Class
