Imports FCLib

''' <summary>
''' Schedule row for the A2 self-run visit service. It keeps the same fields as A1 plus pattern
''' numbers that pick which of five code sets the first-visit and function-improvement add-ons use.
''' </summary>
Public Class c月間スケジュールA2_訪問型サービス独自
    Inherits c請求_基本
    Public Shared Code特別地域加算 As String               '特別地域加算 15% 
    Public Shared Code特別地域加算_日割 As String '特別地域加算 日割り計算を行う場合 15%
    Public Shared Code特別地域加算_回数 As String '特別地域加算 日割り計算を行う場合 15%
    Public Shared Code中山間地域事業所加算 As String             '中山間地域等における小規模事業所加算 10%
    Public Shared Code中山間地域事業所加算_日割 As String
    Public Shared Code中山間地域事業所加算_回数 As String    '中山間地域等における小規模事業所加算 10%
    Public Shared Code中山間地域利用者加算 As String             '中山間地域等に居住する者へのサービス提供加算 5%
    Public Shared Code中山間地域利用者加算_日割 As String
    Public Shared Code中山間地域利用者加算_回数 As String    '中山間地域等に居住する者へのサービス提供加算 5%

    Public Shared Code初回加算 As String
    Public Shared Code生活機能向上連携加算Ⅰ As String
    Public Shared Code生活機能向上連携加算Ⅱ As String
    ''' <summary>
    ''' These are the codes for patterns 2 to 5. The unnumbered codes above serve pattern 1.
    ''' </summary>
    Public Shared Code初回加算2 As String
    Public Shared Code生活機能向上連携加算Ⅰ2 As String
    Public Shared Code生活機能向上連携加算Ⅱ2 As String
    Public Shared Code初回加算3 As String
    Public Shared Code生活機能向上連携加算Ⅰ3 As String
    Public Shared Code生活機能向上連携加算Ⅱ3 As String
    Public Shared Code初回加算4 As String
    Public Shared Code生活機能向上連携加算Ⅰ4 As String
    Public Shared Code生活機能向上連携加算Ⅱ4 As String
    Public Shared Code初回加算5 As String
    Public Shared Code生活機能向上連携加算Ⅰ5 As String
    Public Shared Code生活機能向上連携加算Ⅱ5 As String

    Public Shared Code処遇改善加算Ⅰ As String        '次のサービスコードに加算率計をかける。
    Public Shared Code処遇改善加算Ⅱ As String
    Public Shared Code処遇改善加算Ⅲ As String
    Public Shared Code処遇改善加算Ⅳ As String
    Public Shared Code処遇改善加算Ⅴ As String
    Public Shared Code処遇改善加算Ⅰ_H2903 As String
    Public Shared Code処遇改善加算Ⅱ_H2903 As String
    Public Shared Code処遇改善加算Ⅲ_H2903 As String
    Public Shared Code処遇改善加算Ⅳ_H2903 As String
    Public Shared Code特定処遇改善加算Ⅰ As String
    Public Shared Code特定処遇改善加算Ⅱ As String

    Public _要介護度 As String = ""    ' DB用
    Public _sパターン As Integer
    Public _s訪問介護費区分 As String = ""    ' DB用
    Public _s有無_初回加算 As String = ""
    Public _s生活機能向上連携加算 As String
    Public _s有無_サービス提供責任者減算 As String = ""


    Public _sパターン_初回加算 As Integer
    Public _sパターン_生活機能向上加算 As Integer
    Public _週間データ用_曜日 As String = ""
    Public _オプション行リスト As New List(Of c請求_基本)

    ''' <summary>
    ''' Collects the base code and every add-on code the settings call for, then returns the names
    ''' of those not found in the master for the month and insurer number. An empty list means all
    ''' were found. チェックコードList is always replaced with a new list, so the caller gets back the
    ''' codes that were checked.
    ''' </summary>
    Public Shared Function getサービスコードエラー(ByVal i基準年月 As Date _
                                                    , ByVal iサービスコード As String _
                                                    , ByVal i保険者番号 As String _
                                                    , ByVal iIs特別地域_事業所加算 As Boolean _
                                                    , ByVal iIs中山間地域_事業所加算 As Boolean _
                                                    , ByVal iIs中山間地域_利用者加算 As Boolean _
                                                    , ByVal i訪問介護費区分 As String _
                                                    , ByVal i対象_XX_介護職員処遇改善加算 As String _
                                                    , ByVal i有無_初回加算 As String _
                                                    , ByVal iパターン_初回加算 As Integer _
                                                    , ByVal i生活機能向上連携加算 As String _
                                                    , ByVal iパターン_生活機能向上連携加算 As Integer _
                                                    , Optional ByRef チェックコードList As List(Of String) = Nothing
                                                    ) As List(Of String)
        チェックコードList = New List(Of String)
        Dim errMsgList As New List(Of String)
        ' As in A1, classes Ⅰ to Ⅲ use the plain regional add-on codes and every other class uses
        ' the _回数 codes.
        Dim in月間ソース As Boolean = True
        If Mid(i訪問介護費区分, 2, 1) = "Ⅰ" _
                        OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅱ" _
                        OrElse Mid(i訪問介護費区分, 2, 1) = "Ⅲ" _
                        Then
            in月間ソース = False 'スケジュールA1_訪問型サービス.vbと同じ
        End If
        チェックコードList.Add(iサービスコード)
        If iIs特別地域_事業所加算 Then
            Dim in日割 As String = ""
            If in月間ソース Then
                チェックコードList.Add(Code特別地域加算_回数)
            Else
                チェックコードList.Add(Code特別地域加算)
            End If
        End If
        If iIs中山間地域_事業所加算 Then
            If in月間ソース Then
                チェックコードList.Add(Code中山間地域事業所加算_回数)
            Else
                チェックコードList.Add(Code中山間地域事業所加算)
            End If
        End If
        If iIs中山間地域_利用者加算 Then
            If in月間ソース Then
                チェックコードList.Add(Code中山間地域利用者加算_回数)
            Else
                チェックコードList.Add(Code中山間地域利用者加算)
            End If
        End If
        ' Values of 1 or less add no code. From 201704 onward the stored value is converted before
        ' the code is looked up, while 201703 is used as is.
        If 1 < fc.ToInt(i対象_XX_介護職員処遇改善加算) Then
            If fc.d日付関係.西暦YM_Int(i基準年月) >= 201704 Then
                i対象_XX_介護職員処遇改善加算 = c介護職員処遇改善加算_算定値.convert処遇改善加算算定値_H2904以降(i対象_XX_介護職員処遇改善加算)
            End If
            チェックコードList.Add(c介護職員処遇改善_加算率.f_Getサービス区分指定_介護職員処遇改善加算コード("A2", i対象_XX_介護職員処遇改善加算, i基準年月))
        End If
        Dim py訪問型サービス独自パターンコード As New cA2訪問型サービス_パターン別コード
        ' Patterns 1 to 5 map to indexes 0 to 4. A pattern of 0 or below falls back to pattern 1,
        ' and a pattern above 5 throws an index error.
        If "2" = Mid(i有無_初回加算, 1, 1) Then
            チェックコードList.Add(py訪問型サービス独自パターンコード.初回加算List(Math.Max(0, iパターン_初回加算 - 1)))
        End If
        If fc.ToInt(i生活機能向上連携加算) >= 2 Then
            If fc.ToInt(i生活機能向上連携加算) = 3 Then
                チェックコードList.Add(py訪問型サービス独自パターンコード.生活機能向上加算ListⅠ(Math.Max(0, iパターン_生活機能向上連携加算 - 1)))
            Else
                チェックコードList.Add(py訪問型サービス独自パターンコード.生活機能向上加算ListⅡ(Math.Max(0, iパターン_生活機能向上連携加算 - 1)))
            End If
        End If
        ' Names are looked up only for codes missing from the master.
        For Each s As String In チェックコードList
            If Not isサービスマスタ存在(i基準年月, "A2", s, i保険者番号) Then
                errMsgList.Add(getサービス名称(i基準年月, "A2", s))
            End If
        Next
        Return errMsgList

    End Function


    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < _オプション行リスト.Count Then
            Return _オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Unlike A1, the weekly record also carries the insurer number, its start month and both
    ''' pattern numbers.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim _週間_データ As New c週間DB_データ
        _週間_データ._対象年月 = fc.d日付関係.西暦YM_Int(Me.サービス開始_日時)
        _週間_データ.対象_サービス種類 = Me.サービス種類
        With _週間_データ
            .対象_A2_訪問型サービス_介護費区分 = Me._s訪問介護費区分
            .対象_11_初回加算 = Me._s有無_初回加算
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_総合事業_保険者番号 = Me._対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = Me._対象_総合事業_適用開始年月
            .対象_訪問_初回加算_パターン = _sパターン_初回加算
            .対象_訪問_生活機能向上加算_パターン = _sパターン_生活機能向上加算
        End With
        Return _週間_データ
    End Function
    ''' <summary>
    ''' This follows the same day and time rule as A1's monthly record, plus the pattern numbers and
    ''' insurer fields.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(ByVal i日付 As Integer) As c月間DB_データ
        Dim _月間_データ As New c月間DB_データ
        _月間_データ.対象_サービス種類 = Me.サービス種類
        With _月間_データ
            Dim iNen = fc.d日付関係.西暦Y_Int(Me.サービス開始_日時)
            Dim iTuki = fc.d日付関係.西暦M_Int(Me.サービス開始_日時)
            Dim strHHMMSS = ""
            strHHMMSS = fc.d日付関係.時間HM(Me.サービス開始_日時, False)
            .サービス開始日時 = DateJp.CDate(DateSerial(iNen, iTuki, i日付) & " " & strHHMMSS)
            strHHMMSS = fc.d日付関係.時間HM(Me.サービス終了_日時, False)
            .サービス終了日時 = DateJp.CDate(DateSerial(iNen, iTuki, i日付) & " " & strHHMMSS)

            .対象_61_予防訪問介護_介護費区分 = Me._s訪問介護費区分
            .対象_61_月単位_訪問介護費区分 = Me._s訪問介護費区分
            .対象_61_月単位_給付単位_日割有無 = Me.Is日割タイプ
            .対象_XX_日割開始日 = Me.日割_サービス開始日付
            .対象_XX_日割終了日 = Me.日割_サービス終了日付
            .対象_11_初回加算 = Me._s有無_初回加算
            .対象_訪問_初回加算_パターン = _sパターン_初回加算
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者
            .対象_11_生活機能向上連携加算 = Me._s生活機能向上連携加算
            .対象_訪問_生活機能向上加算_パターン = _sパターン_生活機能向上加算

            .対象_総合事業_保険者番号 = Me._対象_総合事業_保険者番号
            .対象_総合事業_適用開始年月 = Me._対象_総合事業_適用開始年月
        End With
        Return _月間_データ
    End Function

End Class
''' <summary>
''' The arrays copy the shared codes when an instance is made, so later changes to those codes are
''' not seen. The codes must therefore be set first.
''' </summary>
Public Class cA2訪問型サービス_パターン別コード
    Public 初回加算List As String() = New String() {c月間スケジュールA2_訪問型サービス独自.Code初回加算, c月間スケジュールA2_訪問型サービス独自.Code初回加算2, c月間スケジュールA2_訪問型サービス独自.Code初回加算3, c月間スケジュールA2_訪問型サービス独自.Code初回加算4, c月間スケジュールA2_訪問型サービス独自.Code初回加算5}
    Public 生活機能向上加算ListⅠ As String() = New String() {c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ2, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ3, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ4, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅰ5}
    Public 生活機能向上加算ListⅡ As String() = New String() {c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ2, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ3, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ4, c月間スケジュールA2_訪問型サービス独自.Code生活機能向上連携加算Ⅱ5}
End Class
