' Turns one guidance-service entry (a qualifier class, a fee class and option flags for a start
' and end time) into a billing line on top of c請求_基本. The constructor does all the work in order.
' It fills the base from the cached office record, validates office and times, and looks up the
' service code for type 31 or for any other type. It then reads the name and unit count from the
' master for the start date, sets the monthly visit limit, adds per-date detail rows, and builds
' the aggregation and sort keys. The stored option fields are later copied into weekly and monthly
' DB records by the two override functions.
Option Strict Off
Option Explicit On
Imports FCLib

Public Class c月間スケジュール31_療養指導
    Inherits c請求_基本

    Public Shared Code特別地域加算 As String
    Public Shared Code中山間地域事業所加算 As String
    Public Shared Code中山間地域利用者加算 As String

    ''' <summary>
    ''' These are copies of the constructor's option strings; the service-code lookup reads them
    ''' back through Me, and _sサポート薬局 is also written into the weekly and monthly DB records.
    ''' </summary>
    Public _s資格者区分 As String = ""
    Public _s指導費区分 As String = ""
    Public _s医療機関または薬局の薬剤師 As String = ""
    Public _s薬学的管理指導 As String = ""
    Public _s情報未提供減算 As String = ""
    Public _sがん患者 As String = ""
    Public _s准看護師 As String = ""
    Public _sサポート薬局 As String = ""
    Public _週間データ用_曜日 As String = ""
    '< summary >
    '今回は1種類のサービスコードを前提にしている
    '< /summary >
    Public Sub New(ByVal iサービス種類_番号 As Integer, ByVal isErrAssertなし As Boolean, ByVal i更新キー As String, ByVal iCash事業所情報 As cCashJigyosyo _
                     , ByVal i公費リスト As List(Of c請求_公費情報) _
                     , ByVal iサービス開始_日時 As Date _
                     , ByVal iサービス終了_日時 As Date _
                     , ByVal i資格者区分 As String _
                     , ByVal i指導費区分 As String _
                     , ByVal i薬学的管理指導 As String _
                     , ByVal iがん患者 As String _
                     , ByVal i医療機関または薬局の薬剤師 As String _
                     , ByVal i准看護師 As String _
                     , ByVal i同一建物居住減算 As String _
                     , ByVal iサポート薬局 As String _
                     , ByVal iIs中山間地域事業所 As Boolean _
                     , ByVal iIs中山間地域利用者 As Boolean _
        )
        ' Most base parameters come from the cached office record. The address is the prefecture,
        ' city and two other-address parts joined with no separator. The remaining slots get fixed
        ' values: empty strings, False, Date.MinValue, Integer.MinValue, Nothing or en.送迎減算.不明.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, _
                       iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService _
                       , iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号) _
                       , iCash事業所情報.名称 _
                       , iCash事業所情報.住所_郵便番号, _
                      (iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2) _
                       , iCash事業所情報.TEL _
                       , iCash事業所情報.FAX _
                       , iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号) _
                       , "" _
                       , iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号) _
                       , iIs中山間地域事業所 _
                       , iIs中山間地域利用者 _
                       , "", False, "" _
                       , i同一建物居住減算 _
                       , en.送迎減算.不明 _
                       , "", CStr(iサービス種類_番号), "" _
                       , Date.MinValue, "", Date.MinValue _
                       , Nothing, Integer.MinValue)
        ' True for every type number except 31; it only chooses the lookup below, with 31 going to
        ' Get_31 and any other number, such as 34, going to Get_34.
        Dim オプションandレコードのチェック As Boolean
        オプションandレコードのチェック = Not (iサービス種類_番号 = 31)

        Dim tmpserviceCode As String
        tmpserviceCode = c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)


        ' Monthly limit by the first character of 資格者区分. 1, 2 and 4 give twice a month and 5 gives
        ' four times. 3 gives four times when the pharmacist field converts to 2, raised to eight
        ' when the cancer field also converts to 2 (for example "3", "2", "2" gives 月8回限度), and
        ' twice otherwise. Any other first character leaves 算定単位 as it was.
        Select Case Mid(i資格者区分, 1, 1)
            Case "1" : 算定単位 = en.スケジュール_算定単位.月2回限度
            Case "2" : 算定単位 = en.スケジュール_算定単位.月2回限度
            Case "3" : If fc.ToInt(i医療機関または薬局の薬剤師, False) = 2 Then
                    算定単位 = en.スケジュール_算定単位.月4回限度
                    If fc.ToInt(iがん患者, False) = 2 Then 算定単位 = en.スケジュール_算定単位.月8回限度
                Else
                    算定単位 = en.スケジュール_算定単位.月2回限度
                End If

            Case "4" : 算定単位 = en.スケジュール_算定単位.月2回限度
            Case "5" : 算定単位 = en.スケジュール_算定単位.月4回限度
        End Select

        サービス開始_日時 = iサービス開始_日時
        サービス終了_日時 = iサービス終了_日時
        Dim tItem As String = ""
        Dim tCode As String = ""
        Dim tErr As String = ""
        Dim tTanni As Integer = 0
        Dim tRemark As String = ""
        Me._s資格者区分 = i資格者区分
        Me._s指導費区分 = i指導費区分
        Me._s薬学的管理指導 = i薬学的管理指導
        Me._sがん患者 = iがん患者
        Me._s医療機関または薬局の薬剤師 = i医療機関または薬局の薬剤師
        Me._s准看護師 = i准看護師
        Me._sサポート薬局 = iサポート薬局

        ' Cleared first so that, in message mode, an empty ErrMsg after construction means every
        ' check passed.
        Me.ErrMsg = ""

        ' The end time also fails when it is not after the start, so a 10:00 to 10:00 entry is
        ' rejected like a missing end time.
        Dim エラー_事業所未指定 As Boolean
        Dim エラー_サービス開始_日時 As Boolean
        Dim エラー_サービス終了_日時 As Boolean

        エラー_事業所未指定 = ("" = iCash事業所情報.PK_サービス事業者)
        エラー_サービス開始_日時 = mAdo.isNullDate(iサービス開始_日時)
        エラー_サービス終了_日時 = (mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時)

        ' Message mode stops at the first failed check, in the order office, start, end, and
        ' leaves the line unfinished; the other mode records an error code for each failed check
        ' and goes on building the line.
        If isErrAssertなし Then
            If エラー_事業所未指定 Then
                ErrMsg = "事業所を指定してください" : Exit Sub
            End If
            If エラー_サービス開始_日時 Then
                ErrMsg = "開始時間を指定してください" : Exit Sub
            End If
            If エラー_サービス終了_日時 Then
                ErrMsg = "終了時間を指定してください" : Exit Sub
            End If

        Else
            If エラー_事業所未指定 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            End If
            If エラー_サービス開始_日時 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If エラー_サービス終了_日時 Then
                Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If
        End If

        ' Option strings become flags by testing whether their first character is "2"; 資格者区分,
        ' 指導費区分, the pharmacist field and i同一建物居住減算 go through as text. The lookup returns name,
        ' code and error text through tItem, tCode and tErr.
        If Not オプションandレコードのチェック Then
            '介護
            Call Ver4対応_サービスコード.Get_31_ServiceCode(Me._s資格者区分, Me._s指導費区分, Mid(Me._s薬学的管理指導, 1, 1) = "2", _
                                                           Mid(Me._sがん患者, 1, 1) = "2", Me._s医療機関または薬局の薬剤師, Mid(Me._s准看護師, 1, 1) = "2", i同一建物居住減算, _
                                                           Me.サービス開始_日時, Me.サービス終了_日時, tItem, tCode, tErr)
        Else
            '予防
            Call Ver4対応_サービスコード.Get_34_ServiceCode(Me._s資格者区分, Me._s指導費区分, Mid(Me._s薬学的管理指導, 1, 1) = "2", _
                                                           Mid(Me._sがん患者, 1, 1) = "2", Me._s医療機関または薬局の薬剤師, Mid(Me._s准看護師, 1, 1) = "2", i同一建物居住減算, _
                                                           Me.サービス開始_日時, Me.サービス終了_日時, tItem, tCode, tErr)
        End If


        ' The lookup's error text stops construction only in message mode; in the other mode it is
        ' ignored and only an empty code is flagged. In message mode an empty code with no error
        ' text is flagged as well.
        If isErrAssertなし And tErr <> "" Then
            ErrMsg = tErr
            Exit Sub
        ElseIf tCode = "" Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
        End If

        Me.サービス名称 = tItem
        Me.サービスコード = tCode
        Me.摘要 = ""

        ' The master is keyed by start date and type plus code. The name it writes into tItem is
        ' only tested for emptiness, since サービス名称 was already set from the code lookup. A missing
        ' name or zero units each add their own error code, and the zero is still stored below.
        Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & tCode, tItem, tTanni, Nothing, "")
        If "" = tItem Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        If 0 = tTanni Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)

        Me.サービス単位数 = tTanni

        算定単位 = en.スケジュール_算定単位.一回につき
        ' Same limits as the Select above, but keyed on the integer value of the whole 資格者区分
        ' rather than its first character. It starts from 一回につき, so a value outside 1 to 5 ends as
        ' per-visit.
        If 1 = fc.ToInt(Me._s資格者区分, False) Then 算定単位 = en.スケジュール_算定単位.月2回限度
        If 2 = fc.ToInt(Me._s資格者区分, False) Then 算定単位 = en.スケジュール_算定単位.月2回限度
        If 3 = fc.ToInt(Me._s資格者区分, False) Then
            If 2 = fc.ToInt(i医療機関または薬局の薬剤師, False) Then
                算定単位 = en.スケジュール_算定単位.月4回限度
                If 2 = fc.ToInt(iがん患者, False) Then 算定単位 = en.スケジュール_算定単位.月8回限度
            Else
                算定単位 = en.スケジュール_算定単位.月2回限度
            End If
        End If

        If 4 = fc.ToInt(Me._s資格者区分, False) Then 算定単位 = en.スケジュール_算定単位.月2回限度
        If 5 = fc.ToInt(Me._s資格者区分, False) Then 算定単位 = en.スケジュール_算定単位.月4回限度

        Dim t公費 As List(Of c請求_公費情報)
        ' The public-expense list is adjusted for this type number before detail rows are made for
        ' the dates from start to end.
        t公費 = Adj公費リスト(iサービス種類_番号, i公費リスト)


        Call Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, t公費, True, 1, False, Nothing, "", "")

        '11/24 サービスコードの時間指定、被保険者負担額差額用に、キーを追加
        'サービスコード　事業所番号．事業区分．サービス種類．サービスコード．開始時間HM
        Me.利用提供票用集計キー = Me.事業所番号 & ".1.1." _
                                 & Me.サービス種類 & "." & Me.サービスコード _
                                 & "." & fc.d日付関係.時間HM(サービス開始_日時, False) _
                                 & "." & fc.d日付関係.時間HM(サービス終了_日時, False)


        ' Begins with start and end time so entries sort by time of day, then by type number,
        ' office key and code, with an empty field between office key and code.
        Me.画面表示用ソートキー = "1." _
                                & fc.d日付関係.時間HM(サービス開始_日時, False) _
                                & "." & fc.d日付関係.時間HM(サービス終了_日時, False) _
                                & "." & iサービス種類_番号 _
                                & "." & Me.FK_事業所 _
                                & ".." & Me.サービスコード


    End Sub
    ''' <summary>
    ''' This service has no option rows, so every row number gives Nothing.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        Return Nothing
    End Function

    ''' <summary>
    ''' Weekly and monthly records get the same four values: the support-pharmacy option kept by the
    ''' constructor and the base's 中山間地域 and 同一建物居住減算 flags.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        スケジュールから週間DBデータ設定 = New c週間DB_データ
        スケジュールから週間DBデータ設定.対象_サービス種類 = サービス種類
        With スケジュールから週間DBデータ設定
            .対象_3X_療養管理_サポート薬局 = _sサポート薬局
            .対象_XX_中山間地域事業所加算 = 対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上
        End With
    End Function

    ''' <summary>
    ''' Mirrors the weekly version field for field, so a change to one should be made in both.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        スケジュールから月間DBデータ設定 = New c月間DB_データ
        スケジュールから月間DBデータ設定.対象_サービス種類 = サービス種類
        With スケジュールから月間DBデータ設定
            .対象_3X_療養管理_サポート薬局 = _sサポート薬局
            .対象_XX_中山間地域事業所加算 = 対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = 対象_XX_中山間地域利用者
            .対象_XX_同一建物居住減算_20人以上or50人以上 = 対象_XX_同一建物居住減算_20人以上or50人以上
        End With
    End Function


    '同一建物居住者訪問減算
    Public MustInherit Class 同一建物減算
        ''' <summary>
        ''' Values for i同一建物居住減算, which the constructor passes both to the base and to the
        ''' service-code lookup; they cover one resident, two to nine residents, and all other
        ''' cases.
        ''' </summary>
        Public Const 一_単一建物居住者１人に対して行う場合 As String = "1"
        Public Const 二_単一建物居住者２人以上９人以下に対して行う場合 As String = "2"
        Public Const 三_一及び二以外の場合 As String = "3"
    End Class

End Class
