' Builds one monthly billing row for a welfare equipment rental from cached office data, dates,
' care level, service code and the rented item's details. The constructor copies the item data
' into its own fields and into the base class's 福祉用具用_ properties, checks the input in one of two
' modes, derives the unit count from the rental price, adds the detail lines per public-funding
' entry and builds the aggregation and sort keys. The monthly DB export later reads the stored
' item fields back, while the weekly export carries only the service kind.
Option Strict Off
Option Explicit On
Imports FirstCareV5
Imports FCLib

''' <summary>
''' 福祉用具貸与
''' </summary>
''' <remarks>
''' サービス種類番号 "17"
''' </remarks>
Public Class c月間スケジュール17_福祉用具
    Inherits c請求_基本

    ''' <summary>
    ''' These _s fields hold the item as entered; the constructor mirrors them into the base 福祉用具用_
    ''' properties, and スケジュールから月間DBデータ設定 copies them into the monthly DB row.
    ''' </summary>
    Public _s貸与品の種類 As String = ""        '対象項目用
    Public _s貸与品の価格 As Integer = 0        '対象項目用
    Public _s運搬費 As Integer = 0              '課金項目用
    Public _s商品コード As String = ""          '対象項目用
    Public _s連番 As Integer = 0                '対象項目用
    Public _s登録コード As String = ""          '対象項目用
    Public _s商品名 As String = ""              '対象項目用
    ''' <summary>
    ''' Set only in 国保連 billing mode, for the own office, from 201810 on, when a cap is registered
    ''' for the product code; otherwise it stays 0, which turns the overrun check off.
    ''' </summary>
    Public _s上限価格 As Integer = 0            '対象項目用（厚労省の上限価格。201810月～）
    Public _オプション行リスト As New List(Of c請求_基本)

    Public Sub New(iサービス種類_番号 As Integer,
        isErrAssertなし As Boolean,
        i更新キー As String,
        iCash事業所情報 As cCashJigyosyo,
        i公費リスト As List(Of c請求_公費情報),
        iサービス開始_日時 As Date, iサービス終了_日時 As Date,
        i開始日_要介護度 As String,
        iサービスコード As String,
        i貸与品の種類 As String, i貸与品の価格 As Integer, i運搬費 As Integer, i商品コード As String, i連番 As Integer, iIs中山間地域事業所 As Boolean, iIs中山間地域利用者 As Boolean, i用具貸与_登録コード As String, Optional is国保連請求 As Boolean = False)


        ' The base constructor receives the office identity and per-service discount and
        ' special-area addition from the cache; the address is the prefecture, city and two extra
        ' lines joined without separators, and the service kind number is passed as a string.
        MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分, iCash事業所情報.GetMeisyoByService(), iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号), iCash事業所情報.名称, iCash事業所情報.住所_郵便番号, iCash事業所情報.住所_都道府県 & iCash事業所情報.住所_市区町村 & iCash事業所情報.住所_その他 & iCash事業所情報.住所_その他2, iCash事業所情報.TEL, iCash事業所情報.FAX, iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), "", iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号), iIs中山間地域事業所, iIs中山間地域利用者, "", False, "", "", False, en.送迎減算.不明, "", CStr(iサービス種類_番号), "", Date.MinValue, "", Date.MinValue, Nothing, Integer.MinValue)

        ' False only for kind 17; it decides which care levels may schedule this row.
        Dim is福祉用具以外 As Boolean = Not (17 = iサービス種類_番号)

        算定単位 = en.スケジュール_算定単位.一月につき
        サービス開始_日時 = iサービス開始_日時
        サービス終了_日時 = iサービス終了_日時
        サービスコード = iサービスコード

        Me._s貸与品の種類 = i貸与品の種類
        Me._s貸与品の価格 = i貸与品の価格
        Me._s運搬費 = i運搬費

        Me.福祉用具用_特地加算のための運搬費 = Me._s運搬費
        Me.福祉用具用_単価 = i貸与品の価格

        ' A zero serial is replaced by the current timestamp minus its first six characters (year
        ' and month), so "…15143025" becomes the integer 15143025: day, hour, minute, second.
        If i連番 = 0 Then
            i連番 = fc.ToInt(Mid(fc.d日付関係.__西暦YYYYMMDDHHMMSS_内部用(fc.d日付関係.当日(False)), 7), False)
        End If
        Me.福祉用具用_連番 = i連番
        Me._s連番 = i連番

        Me.福祉用具用_商品コード = i商品コード
        Me._s商品コード = i商品コード
        ' The product code also serves as the remarks text.
        Me.摘要 = Me._s商品コード

        Me._s登録コード = i用具貸与_登録コード
        Me.福祉用具用_登録コード = Me._s登録コード
        ' The product name comes from the registered rental record for the registration code; the
        ' cap is reset to 0 here and set later only in 国保連 mode.
        Dim cls用具貸与 As cデータ_登録_用具貸与 = mCashManager.Get用具貸与情報(Me._s登録コード)
        With cls用具貸与
            Me._s商品名 = .商品名
            Me.福祉用具用_商品名 = Me._s商品名
            Me.福祉用具用_上限価格 = 0
            Me._s上限価格 = 0
        End With

        ErrMsg = ""

        ' Blocking flag: with a start date, any care level other than 要支援１/２ blocks, including an
        ' empty one, since "" matches neither.
        Dim bBk_主治医 As Boolean = Not mAdo.isNullDate(iサービス開始_日時) AndAlso i開始日_要介護度 <> "要支援１" And i開始日_要介護度 <> "要支援２"

        '201810改正にて、福祉用具の貸与品の種類別に「自己負担の上限額」が設定されることになった。代行入力では、データは全て上限価格で入力される。
        '前提：福祉用具サービス開始～(福祉用具の月次予算作成時にチェック仕込み)
        '１．上限額に設定されている商品の場合
        '（１）月次予算作成時：月次予算作成時に貸与金額が上限額を超えている場合は、エラーの確認をする
        '（２）国保連請求時：月次予算作成時に貸与金額が上限額を超えている場合は「A級エラー」
        '２．上限額がない商品の場合（ない時点ではエラーではない。）
        '（１）事業所向け画面にて、自己負担上限額が記述された商品リストを表示する。
        '（２）事業所画面からは積極的には更新させないように、代行入力時のリストには表示しない
        '（３）個人台帳から、個別の区分支給限度基準額の中で入力操作を行えるようにしておく。（貸与品目別）

        If Not is福祉用具以外 Then
            ' For kind 17 the rule is replaced: only 要介護１ to 要介護５ pass.
            bBk_主治医 = Not mAdo.isNullDate(iサービス開始_日時) AndAlso i開始日_要介護度 <> "要介護１" And i開始日_要介護度 <> "要介護２" And i開始日_要介護度 <> "要介護３" And i開始日_要介護度 <> "要介護４" And i開始日_要介護度 <> "要介護５"
        End If

        Dim isBk_事業所未 As Boolean = "" = iCash事業所情報.PK_サービス事業者
        Dim isBk_開始_日付 As Boolean = mAdo.isNullDate(iサービス開始_日時)
        Dim isBk_終了_日付 As Boolean = mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時
        Dim isBk_貸与品の種類 As Boolean = (i貸与品の種類 = "")
        Dim isBk_貸与品の価格 As Boolean = (i貸与品の価格 <= 0)
        Dim isエラー_上限超過 As Boolean = False
        Dim isBk_連番 As Boolean = False
        ' When isErrAssertなし is True, the first failed check sets ErrMsg and leaves at once, so
        ' the row gets no service name, units, detail lines or keys; otherwise each failure is
        ' recorded as an error code and construction goes on. The care-level check exists only in
        ' this first mode.
        If isErrAssertなし = True Then
            If bBk_主治医 Then
                Dim str As String = "要介護度が異なる"
                If "" = i開始日_要介護度 Then
                    str = "被保険者証が存在しない"
                End If
                ErrMsg = "開始日付は、" & str & "ため「" & c請求_基本.Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
                Exit Sub
            Else
                If isBk_事業所未 Then
                    ErrMsg = "事業所を指定してください"
                    Exit Sub
                ElseIf isBk_開始_日付 Then
                    ErrMsg = "開始日を指定してください"
                    Exit Sub
                ElseIf isBk_終了_日付 Then
                    ErrMsg = "終了日を指定してください"
                    Exit Sub
                ElseIf isBk_貸与品の種類 Then
                    ErrMsg = "貸与品の種類を選択してください"
                    Exit Sub
                ElseIf isBk_貸与品の価格 Then
                    ' From 201910 on, if the registered record has no 201910 price and the office
                    ' is the own company, the message names the missing price setting instead of
                    ' asking for a price.
                    If fc.d日付関係.西暦YM_Int(iサービス開始_日時) >= 201910 Then
                        If String.IsNullOrEmpty(cls用具貸与.価格_201910) Then
                            '2019年10月以降の場合、歯抜けが出やすくなる。次善の対応として。
                            If mCashManager.Get自社情報().Is指定FK_事業所は自社か(iCash事業所情報.PK_サービス事業者) Then
                                ErrMsg = "自社の提供事業所の10月以降の価格が未設定です"
                            Else
                                ErrMsg = "価格を指定してください"
                            End If
                        Else
                            ErrMsg = "価格を指定してください"
                        End If
                    Else
                        ErrMsg = "価格を指定してください"
                    End If
                    Exit Sub
                End If
            End If
        Else
            If isBk_事業所未 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_事業所未指定)
            End If
            If mAdo.isNullDate(iサービス開始_日時) Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
            End If
            If mAdo.isNullDate(iサービス終了_日時) Or iサービス開始_日時 >= iサービス終了_日時 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
            End If
            If isBk_貸与品の種類 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_福祉用具_貸与品の種類)
            End If
            If isBk_貸与品の価格 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_福祉用具_貸与品の価格)
            End If
            If isBk_連番 Then
                Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_福祉用具_連番)
            End If

            ' The price cap check runs only for 国保連 billing, a start month of 201810 or later and
            ' the own office.
            If is国保連請求 Then
                If fc.d日付関係.西暦YM_Int(iサービス開始_日時) >= 201810 Then

                    If mCashManager.Get自社情報().Is指定FK_事業所は自社か(iCash事業所情報.PK_サービス事業者) Then

                        ' Only the first returned entry's cap is used; no entry leaves the cap at
                        ' 0.
                        Dim _cls品目リスト As List(Of cデータ_上限価格) = cデータ_上限価格.価格設定取得(i商品コード, fc.d日付関係.西暦YM_Int(iサービス開始_日時).ToString())          'その品目の上限価格を設定する
                        If _cls品目リスト Is Nothing OrElse _cls品目リスト.Count = 0 Then
                            '登録なし
                        Else
                            '一致データあり
                            Me._s上限価格 = _cls品目リスト(0).貸与価格の上限
                            Me.福祉用具用_上限価格 = Me._s上限価格
                        End If

                        ' Example: cap 5000 with price 6000 is an error; a cap of 0 never is.
                        isエラー_上限超過 = (0 < _s上限価格) AndAlso (i貸与品の価格 > _s上限価格)
                        If isエラー_上限超過 Then
                            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_福祉用具_貸与品の価格上限)
                            ' The message lists kind, name, code, price and cap on separate lines,
                            ' kept alongside the error code for display.
                            Me.福祉用具用_上限価格_エラーMsg = "商品種類:" & Me._s貸与品の種類 & vbNewLine &
                                    "商品名:" & Me._s商品名 & vbNewLine &
                                    "商品コード:" & Me._s商品コード & vbNewLine &
                                    "貸与品の価格:" & Me._s貸与品の価格 & vbNewLine &
                                    "厚労省上限金額:" & Me._s上限価格 & vbNewLine
                        End If
                    End If
                End If
            End If

        End If

        Dim service_name As String = ""
        Dim unit As Integer = 0
        Dim kansanti As String = ""
        'サービスマスタからサービス名取得=============
        Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(Me.サービス開始_日時, Me.サービス種類 & Me.サービスコード, service_name, unit, Date.MinValue, "")

        ' The name comes from the service master by start date and kind plus code; a missing name
        ' only records an error code, and construction continues.
        If "" = service_name Then
            Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
        End If
        Me.サービス名称 = service_name
        ' Units are the price divided by 単位数単価/100, rounded half up by adding 0.5 and truncating;
        ' e.g. price 12000 with 単位数単価 1072 gives 12000/10.72 = 1119.40, +0.5 = 1119.90, so 1119.
        Me.サービス単位数 = CInt(Fix(0.5 + i貸与品の価格 / (単位数単価 / 100.0)))

        '=================================================================================================
        '明細行（公費含む）
        '=================================================================================================
        公費含む回数(0) = 1                                                  '（１）全ての行の行数を確定する
        ' The public-funding list is adjusted for the service kind before detail lines are added.
        Dim cls公費情報 As List(Of c請求_公費情報) = c請求_基本.Adj公費リスト(iサービス種類_番号, i公費リスト)

        ' Detail lines span the whole start-to-end period. The keys that follow pad the price to
        ' seven digits (12000 gives "0012000") so rows with equal office, kind, code and price
        ' aggregate together. The sort key orders by "3.", two-digit kind, start day, end day,
        ' office, code, price and serial.
        c請求_基本.Add明細行_日付リスト(Me, Me.サービス開始_日時, Me.サービス終了_日時, Integer.MinValue, cls公費情報, True, 1, False, Nothing, "", "")

        '=================================================================================================
        '利用提供票用集計キー--------------------------------------------------------------------
        '=================================================================================================
        Me.利用提供票用集計キー = 事業所番号 & ".7.1." & サービス種類 & "." & サービスコード & "." & Format(i貸与品の価格, "0000000")

        '=================================================================================================
        'ソートキー--------------------------------------------------------------------
        '=================================================================================================
        Me.画面表示用ソートキー = "3." & Format(fc.ToInt(Me.サービス種類, False), "00") & "." & Format(fc.d日付関係.日付D_Int(Me.サービス開始_日時), "00") & "." & Format(fc.d日付関係.日付D_Int(Me.サービス終了_日時), "00") & "." & Me.事業所番号 & "." & Me.サービスコード & "." & Format(Me.福祉用具用_単価, "0000000") & "." & CStr(Me.福祉用具用_連番)
    End Sub

    ''' <summary>
    ''' Returns the option row at the index, or Nothing when the index is negative or past the end.
    ''' </summary>
    Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
        If 0 <= i行番号 AndAlso i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Weekly data carries only the service kind.
    ''' </summary>
    Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
        Dim week As New c週間DB_データ
        With week
            .対象_サービス種類 = Me.サービス種類
        End With

        Return week
    End Function

    ''' <summary>
    ''' Copies the stored item fields and the mountain-area flags into a new monthly row,
    ''' independent of the day passed in.
    ''' </summary>
    Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ

        Dim month As New c月間DB_データ
        With month
            .対象_サービス種類 = Me.サービス種類

            '個別サービス情報
            .対象_17_貸与品の種類 = Me._s貸与品の種類
            .対象_17_貸与品の価格 = Me._s貸与品の価格
            .対象_17_商品コード = Me._s商品コード
            .課金_17_運搬費 = Me._s運搬費
            .対象_17_連番 = Me._s連番
            .対象_XX_中山間地域事業所加算 = Me.対象_XX_中山間地域事業所
            .対象_XX_中山間地域利用者加算 = Me.対象_XX_中山間地域利用者

            .対象_17_登録コード = Me._s登録コード
            .対象_17_商品名 = Me._s商品名
        End With

        Return month
    End Function

End Class
