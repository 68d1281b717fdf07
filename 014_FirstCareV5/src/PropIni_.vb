''' <summary>
''' Exposes the program's settings as typed properties and functions. Almost every accessor reads or
''' writes one section and key through FCLib.PropIni, mostly in firstCare.ini, on each call, so a
''' write is seen by the next read. The few exceptions are noted where they occur: some 居宅介護支援
''' values come from mCashManager.m初期値情報 before the INI, the schedule colour functions look up a
''' colour.ini section built from a service-type code by getServiceSyuruiName, several print options
''' use separate keys depending on FCLib.fc.Is居宅支援モード, and a handful of properties hold values in
''' memory only. Boolean settings are mostly stored as "1", with various defaults for a missing key.
''' </summary>
Module PropIni_

    Public Property PrintOption利用者一覧_サービス種類str As String
        Get
            Return FCLib.PropIni.GetString("印刷オプション", "利用者一覧_サービス種類", "firstCare.ini")
        End Get
        Set(value As String)
            ' Only the first two characters are stored. For example "15_通所介護" is saved as "15", so
            ' the getter returns the two-character code and not the full display text that was
            ' assigned.
            Dim svcCodeKey As String = Mid(value, 1, 2)
            FCLib.PropIni.SetString("印刷オプション", "利用者一覧_サービス種類", svcCodeKey, "firstCare.ini")
        End Set
    End Property


    ''' <summary>
    ''' Builds the key 項目_&lt;two-digit type&gt;_&lt;idx&gt;. Format pads the integer, so syurui 5
    ''' with idx 3 gives 項目_05_3.
    ''' </summary>
    Public Function Get付帯サービス_コンボ項目(syurui As Integer, idx As Integer) As String
        Return FCLib.PropIni.GetString("付帯サービス", "項目_" & Format(syurui, "00") & "_" & idx, "firstCare.ini")
    End Function

    ''' <summary>
    ''' This string overload takes the first two characters instead of formatting. "15_通所介護" with
    ''' idx 3 gives 項目_15_3, the same key as the Integer overload for 15. A one-character string
    ''' such as "5" gives 項目_5_3, which differs from the Integer overload's 項目_05_3.
    ''' </summary>
    Public Function Get付帯サービス_コンボ項目(syurui As String, idx As Integer) As String
        Return FCLib.PropIni.GetString("付帯サービス", "項目_" & Mid(syurui, 1, 2) & "_" & idx, "firstCare.ini")
    End Function
    ''' <summary>
    ''' Writer matching the Integer reader above. It uses the same key format, so a value written
    ''' for (15, 2) is read back by either overload with 15 or "15…".
    ''' </summary>
    Public Sub Set付帯サービス_コンボ項目(syurui As Integer, idx As Integer, value As String)
        FCLib.PropIni.SetString("付帯サービス", "項目_" & Format(syurui, "00") & "_" & idx, value, "firstCare.ini")
    End Sub
    ''' <summary>
    ''' Writer matching the String reader. Only the first two characters of syurui go into the key.
    ''' </summary>
    Public Sub Set付帯サービス_コンボ項目(syurui As String, idx As Integer, value As String)
        FCLib.PropIni.SetString("付帯サービス", "項目_" & Mid(syurui, 1, 2) & "_" & idx, value, "firstCare.ini")
    End Sub

    '居宅介護支援
    Public Property 週当たりの常勤換算時間数 As Double
        Get
            ' A value present in 初期値情報 takes priority over the INI. The INI is consulted only when
            ' FCLib.mAdo.isNullInt reports the cached value as null.
            If FCLib.mAdo.isNullInt(mCashManager.m初期値情報.居宅介護支援_週当たりの常勤換算時間数) Then
                Dim strVal = FCLib.PropIni.GetString("居宅介護支援", "週当たりの常勤換算時間数", "firstCare.ini")
                ' An empty, non-numeric or ToInt-zero INI value falls back to 40. Otherwise Val
                ' converts the text so the result is a Double.
                If FCLib.fc.ToInt(strVal, False) = 0 OrElse Not FCLib.fc.s文字関係.Is数値(strVal, True, True) Then
                    Return 40
                End If
                Return Val(strVal)
            Else
                'Iniではなく初期値にあったら
                If mCashManager.m初期値情報.居宅介護支援_週当たりの常勤換算時間数 = 0 Then
                    ' A cached value of 0 is also replaced by 40, so this property never returns
                    ' 0.
                    Return 40
                Else
                    Return mCashManager.m初期値情報.居宅介護支援_週当たりの常勤換算時間数
                End If
            End If
        End Get
        Set(value As Double)
            '常勤換算時間数は定数40時間で変更するものではないとの事
        End Set
    End Property

    ''' <summary>
    ''' Unlike 週当たりの常勤換算時間数, a non-null cached value is returned as is, even 0. The default of 50
    ''' applies only on the INI path, when the text is empty or not numeric.
    ''' </summary>
    Public Property 係数_全要支援 As Integer
        Get
            If FCLib.mAdo.isNullInt(mCashManager.m初期値情報.居宅介護支援_係数_全要支援) Then
                Dim val = FCLib.PropIni.GetString("居宅介護支援", "全要支援の係数", "firstCare.ini")
                If "" = val OrElse Not FCLib.fc.s文字関係.Is数値(val, True, True) Then
                    Return 50
                End If
                Return FCLib.fc.ToInt(val, False)
            Else
                'Iniではなく初期値にあったら
                Return mCashManager.m初期値情報.居宅介護支援_係数_全要支援
            End If
        End Get
        Set(value As Integer)
            ' Integer-to-String conversion, for example 50 becomes "50". The setter writes only
            ' the INI, so while 初期値情報 holds a non-null value the getter keeps returning that value
            ' instead.
            Dim val As String = value
            FCLib.PropIni.SetString("居宅介護支援", "全要支援の係数", val, "firstCare.ini")
        End Set
    End Property

    ''' <summary>
    ''' Same rule as 係数_全要支援: the cached value is used when it is non-null, and otherwise the INI
    ''' key 暫定要介護の係数 is read with a default of 20.
    ''' </summary>
    Public Property 係数_暫定_要介護 As Integer
        Get
            If FCLib.mAdo.isNullInt(mCashManager.m初期値情報.居宅介護支援_係数_暫定_要介護) Then
                Dim val = FCLib.PropIni.GetString("居宅介護支援", "暫定要介護の係数", "firstCare.ini")
                If "" = val OrElse Not FCLib.fc.s文字関係.Is数値(val, True, True) Then
                    Return 20
                End If
                Return FCLib.fc.ToInt(val, False)
            Else
                'Iniではなく初期値にあったら
                Return mCashManager.m初期値情報.居宅介護支援_係数_暫定_要介護
            End If
        End Get
        Set(value As Integer)
            ' Writes only the INI key. A non-null cached value still takes priority in the getter.
            Dim val As String = value
            FCLib.PropIni.SetString("居宅介護支援", "暫定要介護の係数", val, "firstCare.ini")
        End Set
    End Property

    ''' <summary>
    ''' No 初期値情報 lookup here: the value always comes from the INI, with 10 when the key is empty or
    ''' not numeric.
    ''' </summary>
    Public Property 係数_暫定_要支援 As Integer
        Get
            Dim val = FCLib.PropIni.GetString("居宅介護支援", "暫定要支援の係数", "firstCare.ini")
            If "" = val OrElse Not FCLib.fc.s文字関係.Is数値(val, True, True) Then
                Return 10
            End If
            Return FCLib.fc.ToInt(val, False)
        End Get
        Set(value As Integer)
            Dim val As String = value
            FCLib.PropIni.SetString("居宅介護支援", "暫定要支援の係数", val, "firstCare.ini")
        End Set
    End Property
    ''' <summary>
    ''' Maps a service-type code to the text used in colour.ini section names, for example "サービス種類_"
    ''' &amp; "15_通所介護". The flag matters only for codes that match no case.
    ''' </summary>
    Private Function getServiceSyuruiName(ByVal serviceSyurui As String, is通所日付別専用の保険外単独サービス As Boolean) As String
        Dim result As String
        ' Codes containing letters are matched as strings first. Numeric codes are matched only
        ' after conversion with ToInt in the inner Select.
        Select Case serviceSyurui
            Case "A1", "A2", "A3"
                result = "11_訪問介護"
            Case "A4"
                result = "11_訪問介護"
            Case "A5", "A6", "A7"
                result = "15_通所介護"
            Case "A8"
                result = "15_通所介護"
            Case "2A", "2B"
                result = "23_短期医療"
            Case Else
                ' Numeric codes are grouped under one colour family. For example "61" gives 61,
                ' which maps to "11_訪問介護", and "72" maps to "15_通所介護". Codes 68, 69 and 79 share
                ' "38_GH短期" with 38 and 39.
                Select Case FCLib.fc.ToInt(serviceSyurui, False)
                    Case 11, 61, 71
                        result = "11_訪問介護"
                    Case 12, 62
                        result = "12_訪問入浴"
                    Case 13, 63
                        result = "13_訪問看護"
                    Case 14, 64
                        result = "14_訪問リハ"
                    Case 15, 65, 72, 74, 78
                        result = "15_通所介護"
                    Case 16, 66
                        result = "16_通所リハ"
                    Case 17, 67
                        result = "17_用具貸与"
                    Case 21, 24
                        result = "21_短期生活"
                    Case 22, 25
                        result = "22_短期老健"
                    Case 23, 26
                        result = "23_短期医療"
                    Case 27, 28
                        result = "27_特定短期"
                    Case 31, 34
                        result = "31_療養指導"
                    Case 32, 37
                        result = "32_痴呆共同"
                    Case 33, 35
                        result = "33_特定施設"
                    Case 38, 39
                        result = "38_GH短期"
                    Case 43, 46
                        result = "43_サービス計画"
                    Case 51
                        result = "51_老人福祉施設"
                    Case 73, 75, 76, 77
                        result = "73_小規模多機能"
                    Case 68, 69, 79
                        result = "38_GH短期"
                    Case Else
                        ' Any unlisted code lands here. With the flag set its colours come from
                        ' the 99_通所日付別専用 section, otherwise from 99_その他.
                        If is通所日付別専用の保険外単独サービス Then
                            '通所日付別専用の保険外単独サービス色
                            result = "99_通所日付別専用"
                        Else
                            result = "99_その他"
                        End If
                End Select
        End Select
        Return result
    End Function

    ''' <summary>
    ''' スケジュールのフェースカラーを返す
    ''' </summary>
    ''' <param name="serviceSyurui"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' デフォルトのフェースカラーはfirstCare.iniにあることに注意
    ''' ただし色の指定はRGBで指定してある
    ''' デフォルトの色を作り直したいときはスケジュール画面でExcelを貼り付け「デフォルト」を貼り付けたものを作ること
    ''' </remarks>
    Public Function SS_FaceColor(ByVal serviceSyurui As String, Optional ByVal 透明度 As FCLib.en.定義_透明度 = FCLib.en.定義_透明度.不透明 _
                        , Optional ByVal is通所日付別専用の保険外単独サービス As Boolean = False) As Color
        ' Lookup order: if the flag is set and firstCare.ini has a non-empty 表面色, that value wins.
        ' Otherwise 表面色 is read from colour.ini under the section for the service type.
        Dim iscolor As String
        'サービス種類単位で色の指定を変えられるようにする
        '通所日付別専用の保険外単独サービス
        If is通所日付別専用の保険外単独サービス Then
            iscolor = FCLib.PropIni.GetString("通所日付別専用の保険外単独サービス", "表面色", "firstCare.ini")
            If iscolor <> "" Then
                ' ToRGB receives the colour text plus the transparency enum converted to an
                ' Integer, which it uses as the alpha component.
                Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
            End If
        End If

        ' The flag is passed on here too, so when the firstCare.ini override is empty, an unknown
        ' code still resolves to the 99_通所日付別専用 section instead of 99_その他.
        iscolor = FCLib.PropIni.GetString("サービス種類_" & getServiceSyuruiName(serviceSyurui, is通所日付別専用の保険外単独サービス), "表面色", "color.ini")
        Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
    End Function

    ''' <summary>
    ''' サービス種類035_通所日付別専用の保険外単独サービス,0646_地域密着短期を指定しないこと
    ''' </summary>
    ''' <param name="serviceSyurui"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SS_BrightShadowColor(ByVal serviceSyurui As String, Optional ByVal 透明度 As FCLib.en.定義_透明度 = FCLib.en.定義_透明度.不透明 _
                        , Optional ByVal is通所日付別専用の保険外単独サービス As Boolean = False) As Color
        ' Same two-step lookup as SS_FaceColor, but for the 明影色 key: the firstCare.ini override is
        ' used only when the flag is set and the value is non-empty.
        Dim iscolor As String
        '通所日付別専用の保険外単独サービス
        If is通所日付別専用の保険外単独サービス Then
            iscolor = FCLib.PropIni.GetString("通所日付別専用の保険外単独サービス", "明影色", "firstCare.ini")
            If iscolor <> "" Then
                Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
            End If
        End If
        ' Fallback to colour.ini, keyed by the section name from getServiceSyuruiName.
        iscolor = FCLib.PropIni.GetString("サービス種類_" & getServiceSyuruiName(serviceSyurui, is通所日付別専用の保険外単独サービス), "明影色", "color.ini")
        Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
    End Function

    ''' <summary>
    ''' サービス種類035_通所日付別専用の保険外単独サービス,0646_地域密着短期を指定しないこと
    ''' </summary>
    ''' <param name="serviceSyurui"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SS_DarkShadowColor(ByVal serviceSyurui As String, Optional ByVal 透明度 As FCLib.en.定義_透明度 = FCLib.en.定義_透明度.不透明 _
                        , Optional ByVal is通所日付別専用の保険外単独サービス As Boolean = False) As Color

        ' Same two-step lookup as SS_FaceColor, for the 暗影色 key.
        Dim iscolor As String
        '通所日付別専用の保険外単独サービス
        If is通所日付別専用の保険外単独サービス Then
            iscolor = FCLib.PropIni.GetString("通所日付別専用の保険外単独サービス", "暗影色", "firstCare.ini")
            If iscolor <> "" Then
                Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
            End If
        End If
        ' Fallback to colour.ini under the service-type section.
        iscolor = FCLib.PropIni.GetString("サービス種類_" & getServiceSyuruiName(serviceSyurui, is通所日付別専用の保険外単独サービス), "暗影色", "color.ini")
        Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
    End Function

    ''' <summary>
    ''' No firstCare.ini override exists for 文字色1. The colour always comes from colour.ini, and the
    ''' flag only affects which section an unknown code maps to.
    ''' </summary>
    Public Function SS_Text1Color(ByVal serviceSyurui As String, Optional ByVal 透明度 As FCLib.en.定義_透明度 = FCLib.en.定義_透明度.不透明 _
                        , Optional ByVal is通所日付別専用の保険外単独サービス As Boolean = False) As Color
        Dim iscolor As String
        iscolor = FCLib.PropIni.GetString("サービス種類_" & getServiceSyuruiName(serviceSyurui, is通所日付別専用の保険外単独サービス), "文字色1", "color.ini")
        Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
    End Function

    ''' <summary>
    ''' Unlike the other colour functions, 透明度 is a plain Integer defaulting to 255, so the CInt
    ''' below leaves it unchanged.
    ''' </summary>
    Public Function SS_Text2Color(ByVal serviceSyurui As String, Optional ByVal 透明度 As Integer = 255 _
                        , Optional ByVal is通所日付別専用の保険外単独サービス As Boolean = False) As Color
        Dim iscolor As String
        iscolor = FCLib.PropIni.GetString("サービス種類_" & getServiceSyuruiName(serviceSyurui, is通所日付別専用の保険外単独サービス), "文字色2", "color.ini")
        Return FCLib.PropIni.ToRGB(iscolor, CInt(透明度))
    End Function


    ''' <summary>
    ''' The firstCare.ini value wins when it is non-empty. Otherwise the colour.ini section specific
    ''' to this screen is read. Alpha is fixed at 255.
    ''' </summary>
    Public Function SS_文字色_通所日付別専用の保険外単独サービス_月間個人XX画面() As Color
        Dim iscolor As String
        iscolor = FCLib.PropIni.GetString("通所日付別専用の保険外単独サービス", "月間個人XX画面_文字色", "firstCare.ini")
        If iscolor <> "" Then
            Return FCLib.PropIni.ToRGB(iscolor, 255)
        End If
        iscolor = FCLib.PropIni.GetString("通所日付別専用の保険外単独サービス_月間個人XX画面", "表示文字色", "color.ini")
        Return FCLib.PropIni.ToRGB(iscolor, 255)
    End Function

    ''' <summary>
    ''' Same override-then-colour.ini order as the 月間個人XX画面 variant, but with this screen's own key
    ''' and section.
    ''' </summary>
    Public Function SS_文字色_通所日付別専用の保険外単独サービス_通所日付別画面() As Color
        Dim iscolor As String
        iscolor = FCLib.PropIni.GetString("通所日付別専用の保険外単独サービス", "通所日付別画面_文字色", "firstCare.ini")
        If iscolor <> "" Then
            Return FCLib.PropIni.ToRGB(iscolor, 255)
        End If
        iscolor = FCLib.PropIni.GetString("通所日付別専用の保険外単独サービス_通所日付別画面", "表示文字色", "color.ini")
        Return FCLib.PropIni.ToRGB(iscolor, 255)
    End Function


    ''' <summary>
    ''' 暗影色とフェースカラーの中間色を返す
    ''' </summary>
    ''' <param name="iサービス種類"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' 例：ログイン済み利用者 or ログイン済み他担当者の名前を表示する欄の背景色を作成する場合に使用
    ''' </remarks>
    Public Function SS_FaceColorの薄くした色(ByVal iサービス種類 As String, Optional ByVal is通所日付別専用の保険外単独サービス As Boolean = False) As Color
        ' SS_FaceColor is called three times, once per channel, so the lookup runs three times.
        ' The literal 255 passed as 透明度 only affects alpha, which is not used here.
        Dim r, g, b As Byte
        r = SS_FaceColor(iサービス種類, 255, is通所日付別専用の保険外単独サービス).R
        g = SS_FaceColor(iサービス種類, 255, is通所日付別専用の保険外単独サービス).G
        b = SS_FaceColor(iサービス種類, 255, is通所日付別専用の保険外単独サービス).B
        ' Pure white would mix to white again. Instead it gets a light grey, so the background
        ' still differs from a white face colour.
        If (&HFF = r AndAlso &HFF = g AndAlso &HFF = b) Then
            Return Color.FromArgb(&HF3, &HF3, &HF3)
        End If
        ' Each channel moves halfway toward 255. For r = 100: (255 − 100) / 2 = 77.5, and CInt
        ' rounds half to even, giving 78, so the result is 178. For r = 0 the result is 128.
        ' Three-argument FromArgb gives an opaque colour.
        Return Color.FromArgb(CInt((&HFF - r) / 2) + r, CInt((&HFF - g) / 2) + g, CInt((&HFF - b) / 2) + b)
    End Function


    ''' <summary>
    ''' 利用者情報FAX連絡票のFAX番号を返す
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>本番ではハードコードして使っている</remarks>
    Public ReadOnly Property FAX連絡票_FAX As String
        Get
            ' The number depends only on the licence check in m認証. Nothing is read from the INI.
            If m認証.Is居宅版Free版 Then
                Return "***-***-****"
            End If
            Return "000-0000-0000"
        End Get
    End Property


    ''' <summary>
    ''' 印刷オプション_利用提供票別表_印刷部数
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrintOption利用提供票別表_印刷部数 As Integer
        Get
            ' Values below 1, including a stored 0, are raised to 1, so callers always get at
            ' least one copy.
            PrintOption利用提供票別表_印刷部数 = System.Math.Max(1, FCLib.PropIni.GetInt("印刷オプション", "利用提供票別表_印刷部数", "firstCare.ini"))
        End Get
        Set(ByVal Value As Integer)
            ' The same lower bound applies on write, so assigning 0 or a negative number stores
            ' "1".
            FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_印刷部数", CStr(System.Math.Max(1, Value)), "firstCare.ini")
        End Set
    End Property


    Public Property PrintOption利用者請求書_支払い方法 As String
        Get
            ' The stored text is returned unchanged. No default is applied to a missing value.
            PrintOption利用者請求書_支払い方法 = FCLib.PropIni.GetString("印刷オプション", "利用者請求書_支払い方法", "firstCare.ini")
        End Get
        Set(ByVal Value As String)
            FCLib.PropIni.SetString("印刷オプション", "利用者請求書_支払い方法", Value, "firstCare.ini")
        End Set
    End Property

    Public Property PrintOption利用者請求書_Is請求金額0円でも印刷 As Boolean
        Get
            ' Only the exact text "1" counts as on. Empty, missing or any other value reads as
            ' False.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用者請求書_請求金額0円でも印刷", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            ' False is stored as an empty value rather than "0". The getter treats both the same.
            Dim val As String = ""
            If Value Then
                val = "1"
            End If
            FCLib.PropIni.SetString("印刷オプション", "利用者請求書_請求金額0円でも印刷", val, "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_利用者請求_窓付き封筒対応 As Boolean
        Get
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用者請求_窓付き封筒対応", "firstCare.ini")
        End Get
        Set(ByVal value As Boolean)
            ' True is written as "1" and False as an empty value, matching the getter's "1" test.
            FCLib.PropIni.SetString("印刷オプション", "利用者請求_窓付き封筒対応", If(value, "1", ""), "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_利用者請求_窓付き封筒_窓内に利用者名を印字 As Boolean
        Get
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用者請求_窓付き封筒_窓内に利用者名を印字", "firstCare.ini")
        End Get
        Set(ByVal value As Boolean)
            ' Same "1"/empty encoding as the other 窓付き封筒 option.
            FCLib.PropIni.SetString("印刷オプション", "利用者請求_窓付き封筒_窓内に利用者名を印字", If(value, "1", ""), "firstCare.ini")
        End Set
    End Property
    ''' <summary>
    ''' 特定事業所調査用
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property IsDebug_神奈川ケアさま As Boolean
        Get
            Return ("1" = FCLib.PropIni.GetString("Debug", "神奈川ケアさま", "firstCare.ini")) OrElse m神奈川ケアさま調査用.Is神奈川ケアさま
        End Get
    End Property

    Public ReadOnly Property IsMSEE_クルーさまVPN関連調査 As Integer
        Get
            ' Returns the ToInt result of the text, an Integer rather than a Boolean despite the
            ' Is prefix.
            Return FCLib.fc.ToInt(FCLib.PropIni.GetString("MSEE", "VPN関連調査", "firstCare.ini"), False)
        End Get
    End Property

    Public ReadOnly Property IsDebug_請求計算後Viewer起動しない As Boolean
        Get
            ' Only the value "1" enables this switch.
            Return "1" = FCLib.PropIni.GetString("Debug", "請求計算後Viewer起動しない", "firstCare.ini")
        End Get
    End Property


    ''' <summary>
    ''' 別表に償還払い時の文言を印刷する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrintOption別表_償還払い時の文言印刷 As Boolean
        Get
            ' Stored as "1" for on. Any other value reads as off.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "別表_償還払い時の文言印刷", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            ' IIf returns Object, which is converted to String here: "1" or "".
            Dim Val As String = IIf(Value = True, "1", "")
            FCLib.PropIni.SetString("印刷オプション", "別表_償還払い時の文言印刷", Val, "firstCare.ini")
        End Set
    End Property

    ''' <summary>
    ''' 利用提供票別表_一括印刷ソート順
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrintOption利用提供票別表_一括印刷ソート順_ケアマネ As Boolean
        Get
            ' Boolean flag in the same section as the sort order below, stored as "1" or "".
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_一括印刷ソート順_ケアマネ", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            Dim Val As String = IIf(Value = True, "1", "")
            FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_一括印刷ソート順_ケアマネ", Val, "firstCare.ini")
        End Set
    End Property

    Public Property PrintOption利用提供票別表_一括印刷ソート順_氏名Or被保険者番号 As en.印刷_ソート順
        Get
            ' Only 2 selects 被保険者番号順. Any other number, including whatever GetInt yields for a
            ' missing key, falls to 氏名順.
            Dim idx As Integer = FCLib.PropIni.GetInt("印刷オプション", "利用提供票別表_一括印刷ソート順", "firstCare.ini")
            If idx = 2 Then
                Return en.印刷_ソート順.被保険者番号順
            Else
                Return en.印刷_ソート順.氏名順
            End If
        End Get
        Set(value As en.印刷_ソート順)
            ' The enum's numeric value is written. A round trip therefore relies on 被保険者番号順 having
            ' the value 2, because the getter recognises nothing else.
            FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_一括印刷ソート順", CInt(value).ToString, "firstCare.ini")
        End Set
    End Property

    ''' <summary>
    ''' 利用提供票別表_支援事業所ごと
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrintOption利用提供票別表_支援事業所ごと As Boolean
        Get
            ' Only "1" counts as on.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援事業所ごと", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            Dim Val As String = IIf(Value = True, "1", "")
            FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援事業所ごと", Val, "firstCare.ini")
        End Set
    End Property
    Public Property PrintOption利用提供票別表_PDF出力フォルダ As String
        Get
            ' Each mode keeps its own folder: 居宅支援モード uses the key with "_支援_", other modes the
            ' plain key. The mode is checked on every access, so a value written in one mode is
            ' not seen in the other.
            If FCLib.fc.Is居宅支援モード Then
                Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_PDF出力フォルダ", "firstCare.ini")

            End If
            Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_PDF出力フォルダ", "firstCare.ini")

        End Get
        Set(value As String)
            ' The setter chooses the key by the same mode test as the getter, so reads and writes
            ' in one mode stay paired.
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_PDF出力フォルダ", value, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_PDF出力フォルダ", value, "firstCare.ini")
            End If
        End Set
    End Property
    Public Property PrintOption利用提供票別表_PDF支援事業所ごと As Boolean
        Get
            ' Mode-specific Boolean, "1" for on, with the same key split as the PDF folder.
            If FCLib.fc.Is居宅支援モード Then
                Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_PDF支援事業所ごと", "firstCare.ini")

            End If
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_PDF支援事業所ごと", "firstCare.ini")
        End Get
        Set(ByVal value As Boolean)
            ' Stored as "1" or "". Only the key for the current mode is written.
            Dim Val As String = IIf(value = True, "1", "")
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_PDF支援事業所ごと", Val, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_PDF支援事業所ごと", Val, "firstCare.ini")
            End If
        End Set
    End Property

    Public Property PrintOption利用提供票別表_送信票出力 As Boolean
        Get
            ' Separate on/off flag per mode. The key differs only by the "_支援_" infix.
            If FCLib.fc.Is居宅支援モード Then
                Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_送信票出力", "firstCare.ini")
            Else
                Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_送信票出力", "firstCare.ini")
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Writes "1" or "" to the key of the current mode only.
            Dim Val As String = IIf(Value = True, "1", "")
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_送信票出力", Val, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_送信票出力", Val, "firstCare.ini")
            End If
        End Set
    End Property
    Public Property PrintOption利用提供票別表_送信票_送信元事業所PK_Key As String
        Get
            ' Raw text per mode. No default and no check that the text refers to an existing
            ' record.
            If FCLib.fc.Is居宅支援モード Then
                Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_送信票_送信元事業所PK_Key", "firstCare.ini")
            Else
                Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_送信票_送信元事業所PK_Key", "firstCare.ini")
            End If
        End Get
        Set(value As String)
            ' Stored as given, under the key chosen by the current mode.
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_送信票_送信元事業所PK_Key", value, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_送信票_送信元事業所PK_Key", value, "firstCare.ini")
            End If
        End Set
    End Property
    Public Property PrintOption利用提供票別表_送信票_送信元事業所名 As String
        Get
            ' Sender name per mode, returned unchanged.
            If FCLib.fc.Is居宅支援モード Then
                Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_送信票_送信元事業所名", "firstCare.ini")
            End If
            Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_送信票_送信元事業所名", "firstCare.ini")

        End Get
        Set(value As String)
            ' Written as given to the current mode's key.
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_送信票_送信元事業所名", value, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_送信票_送信元事業所名", value, "firstCare.ini")
            End If
        End Set
    End Property
    Public Property PrintOption利用提供票別表_送信票_送信元Is施設 As Boolean
        Get
            ' "1" means on. Any other value reads as False in either mode.
            If FCLib.fc.Is居宅支援モード Then
                Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_送信票_送信元Is施設", "firstCare.ini")
            End If
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_送信票_送信元Is施設", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            ' Stored as "1" or "" for the current mode.
            Dim Val As String = IIf(Value = True, "1", "")
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_送信票_送信元Is施設", Val, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_送信票_送信元Is施設", Val, "firstCare.ini")
            End If
        End Set
    End Property
    Public Property PrintOption利用提供票別表_送信票_送信者キー As String
        Get
            ' Raw text per mode.
            If FCLib.fc.Is居宅支援モード Then
                Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_送信票_送信者キー", "firstCare.ini")
            End If
            Return FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_送信票_送信者キー", "firstCare.ini")
        End Get
        Set(value As String)
            ' Written unchanged to the current mode's key.
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_送信票_送信者キー", value, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_送信票_送信者キー", value, "firstCare.ini")
            End If
        End Set
    End Property
    Public Property PrintOption利用提供票別表_送信票_明細出力なし As Boolean
        Get
            ' Per-mode flag, where "1" means the detail rows are left out.
            If FCLib.fc.Is居宅支援モード Then
                Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_支援_送信票_明細出力なし", "firstCare.ini")
            Else
                Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_送信票_明細出力なし", "firstCare.ini")
            End If
        End Get
        Set(ByVal Value As Boolean)
            ' Stored as "1" or "" for the current mode only.
            Dim Val As String = IIf(Value = True, "1", "")
            If FCLib.fc.Is居宅支援モード Then
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_支援_送信票_明細出力なし", Val, "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_送信票_明細出力なし", Val, "firstCare.ini")
            End If
        End Set
    End Property


    Public Property PrintOption利用提供票別表_プランが暫定のときは印刷しない As Boolean
        Get
            ' Not mode-specific: one key is shared by both modes.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_プランが暫定のときは印刷しない", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            ' Stored as "1" or "".
            Dim Val As String = IIf(Value = True, "1", "")
            FCLib.PropIni.SetString("印刷オプション", "利用提供票別表_プランが暫定のときは印刷しない", Val, "firstCare.ini")
        End Set
    End Property

    Public ReadOnly Property PrintOption利用提供票別表_旧式印刷 As Boolean
        Get
            ' Read-only. There is no setter, so this value can only be changed in the INI itself.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "利用提供票別表_旧式印刷", "firstCare.ini")
        End Get
    End Property


    ''' <summary>
    ''' サービス種類毎に印刷 支援
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrintOptionサービス種類毎に印刷_支援 As Boolean
        Get
            ' True only for "1". Note that the setter below writes "0" rather than empty for
            ' False.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "サービス種類毎に印刷_支援", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            ' Explicit "0" for False. The getter treats it the same as a missing key.
            Dim Val As String = IIf(Value = True, "1", "0")
            FCLib.PropIni.SetString("印刷オプション", "サービス種類毎に印刷_支援", Val, "firstCare.ini")
        End Set
    End Property

    Public Property PrintOptionサービス種類毎に印刷_提供 As Boolean
        Get
            ' A missing or empty value falls back to the older key 実績報告_サービス種類毎に印刷, with its
            ' meaning inverted.
            Dim val As String = FCLib.PropIni.GetString("印刷オプション", "サービス種類毎に印刷_提供", "firstCare.ini")
            If String.IsNullOrEmpty(val) Then
                Dim old As String = FCLib.PropIni.GetString("印刷オプション", "実績報告_サービス種類毎に印刷", Nothing)
                ' If the old key was "1", the new key is written as "0", so later reads skip this
                ' fallback and return False. In any other case the result is True, but nothing is
                ' written, so the fallback runs again on the next read.
                If "1" = old Then
                    val = "0"
                    FCLib.PropIni.SetString("印刷オプション", "サービス種類毎に印刷_提供", val, "firstCare.ini")
                Else
                    val = "1"
                End If
            End If
            Return "1" = val
        End Get
        Set(ByVal Value As Boolean)
            ' Writes an explicit "1" or "0", so after any assignment the older key is no longer
            ' consulted.
            Dim Val As String = IIf(Value = True, "1", "0")
            FCLib.PropIni.SetString("印刷オプション", "サービス種類毎に印刷_提供", Val, "firstCare.ini")
        End Set
    End Property

    ''' <summary>
    ''' 利用提供票別表_提供モード_別表あり
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property PrintOption利用提供票別表_提供モード_別表あり As Boolean
        Get
            ' The key has no 利用提供票別表 prefix even though the property name does. Only "1" counts as
            ' on.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "提供モード_別表あり", "firstCare.ini")
        End Get
        Set(ByVal Value As Boolean)
            ' Stored as "1" or "".
            Dim Val As String = IIf(Value = True, "1", "")
            FCLib.PropIni.SetString("印刷オプション", "提供モード_別表あり", Val, "firstCare.ini")
        End Set
    End Property

    ''' <summary>
    ''' 医療 様式四記録表 保険者番号検索用文字列左詰めモードか
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property 医療_様式四_保険者番号左詰め As Boolean
        Get
            ' Left-aligned mode is on only when the key holds "1".
            Return "1" = FCLib.PropIni.GetString("debug", "医療_様式四_保険者番号左詰め", "firstCare.ini")
        End Get
    End Property


    Public ReadOnly Property IsDebug_口座振替 As Boolean
        Get
            ' Not an INI setting: it returns the licence flag from m認証.
            Return m認証.Is売掛金入金管理
        End Get
    End Property

    Public ReadOnly Property IsDebug_利用者追加ダイアログ表示 As Boolean
        Get
            ' Any non-empty value enables this, including "0".
            Return "" <> FCLib.PropIni.GetString("Debug", "利用者追加ダイアログ表示", "firstCare.ini")
        End Get
    End Property

    Public ReadOnly Property IsDebug_被保険者証更新後_再計算あり As Boolean
        Get
            ' Only "1" enables this. The key name differs from the property name.
            Return "1" = FCLib.PropIni.GetString("Debug", "請求_再計算あり", "firstCare.ini")
        End Get
    End Property

    Public ReadOnly Property IsDebug_基準年月 As Integer
        Get
            ' Returns ToInt of the text. The getter applies no range or format check.
            Return FCLib.fc.ToInt(FCLib.PropIni.GetString("Debug", "基準年月", "firstCare.ini"), False)
        End Get
    End Property

    Public ReadOnly Property 各種登録情報_ViNurseEnabled As Boolean
        Get
            ' Only "1" counts as enabled.
            Return "1" = FCLib.PropIni.GetString("各種登録情報", "ViNurseEnabled", "firstCare.ini")
        End Get
    End Property

    Public Property Is特定集中減算_詳細印刷 As Boolean
        Get
            ' Any non-empty value counts as True, but the setter itself writes only "1" or "".
            Return "" <> FCLib.PropIni.GetString("印刷オプション", "特定事業所集中減算用一覧表_詳細", "firstCare.ini")
        End Get
        Set(value As Boolean)
            If value Then
                FCLib.PropIni.SetString("印刷オプション", "特定事業所集中減算用一覧表_詳細", "1", "firstCare.ini")
            Else
                FCLib.PropIni.SetString("印刷オプション", "特定事業所集中減算用一覧表_詳細", "", "firstCare.ini")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A fixed mark used as the checked-state text. It does not come from the INI.
    ''' </summary>
    Public ReadOnly Property IsCheckedStr As String
        Get
            Return "●"
        End Get
    End Property

    Public Property クラウドサービスの利用確認 As String
        Get
            ' Raw text. The getter gives it no interpretation.
            Return FCLib.PropIni.GetString("認証ダイアログ", "クラウドサービスの利用確認", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("認証ダイアログ", "クラウドサービスの利用確認", value, "firstCare.ini")
        End Set
    End Property

    Public Property サービス計画_通所介護印刷_選択事業所_サービス番号 As String
        Get
            ' Stored selection: the service number of the chosen office. It is kept separately
            ' from the office name below and the two are not checked against each other.
            Return FCLib.PropIni.GetString("サービス計画_通所介護_印刷選択", "サービス番号", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("サービス計画_通所介護_印刷選択", "サービス番号", value, "firstCare.ini")
        End Set
    End Property

    Public Property サービス計画_通所介護印刷_選択事業所_事業所名称 As String
        Get
            ' Name of the selected office, stored as plain text next to the service number above.
            Return FCLib.PropIni.GetString("サービス計画_通所介護_印刷選択", "事業所名称", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("サービス計画_通所介護_印刷選択", "事業所名称", value, "firstCare.ini")
        End Set
    End Property

    Public Property 計画書_選択フォーマット As String
        Get
            ' Raw text naming the selected format.
            Return FCLib.PropIni.GetString("計画書_フォーマット", "選択フォーマット", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("計画書_フォーマット", "選択フォーマット", value, "firstCare.ini")
        End Set
    End Property

    Public Property 計画書2_旧形式_期間Is略形式 As Boolean
        Get
            ' Old format: defaults to False, since only "1" reads as True.
            Return "1" = FCLib.PropIni.GetString("画面", "計画書2_旧形式_期間Is略形式", "firstCare.ini")
        End Get
        Set(value As Boolean)
            Dim str As String = If(value, "1", "0")
            FCLib.PropIni.SetString("画面", "計画書2_旧形式_期間Is略形式", str, "firstCare.ini")
        End Set
    End Property
    Public Property 計画書2_新形式_期間Is略形式 As Boolean
        Get
            ' New format: any value except "0", including a missing key, reads as True. This
            ' default is the opposite of the old-format property.
            Return "0" <> FCLib.PropIni.GetString("画面", "計画書2_新形式_期間Is略形式", "firstCare.ini")
        End Get
        Set(value As Boolean)
            ' Writes an explicit "1" or "0", so after the first assignment the default no longer
            ' applies.
            Dim str As String = If(value, "1", "0")
            FCLib.PropIni.SetString("画面", "計画書2_新形式_期間Is略形式", str, "firstCare.ini")
        End Set
    End Property

    Public Property Is利用者同意欄文章_印刷 As String
        Get
            ' Returns the raw text as a String, not a Boolean, despite the Is prefix.
            Return FCLib.PropIni.GetString("H27印刷オプション", "同意欄文章印刷", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("H27印刷オプション", "同意欄文章印刷", value, "firstCare.ini")
        End Set
    End Property
    Public Property Is交付欄文章_印刷 As String
        Get
            ' Raw String, like 同意欄文章印刷.
            Return FCLib.PropIni.GetString("H27印刷オプション", "交付欄文章印刷", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("H27印刷オプション", "交付欄文章印刷", value, "firstCare.ini")
        End Set
    End Property

    Public Property Is通所介護_データ取り込み As String
        Get
            ' Raw String from the H27作成オプション section.
            Return FCLib.PropIni.GetString("H27作成オプション", "通所介護データ取り込み", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("H27作成オプション", "通所介護データ取り込み", value, "firstCare.ini")
        End Set
    End Property


    Public ReadOnly Property is通所系スケジュール_欠席不正データチェック_実行 As Boolean
        Get
            ' Runs the check only when the key is "1".
            Return "1" = FCLib.PropIni.GetString("Debug", "通所系スケジュール_欠席不正データチェック_実行", "firstCare.ini")
        End Get
    End Property

    Public Property PrintOption福祉用具サービス計画書_モニタリングシート印刷 As en.モニタリングシート印刷
        Get
            ' Delegates to the shared helpers below, which use the name as a key in the 印刷オプション
            ' section.
            Return Read印刷オプション_モニタリングシート("福祉用具サービス計画書_モニタリングシート印刷")
        End Get
        Set(value As en.モニタリングシート印刷)
            Write印刷オプション_モニタリングシート(value, "福祉用具サービス計画書_モニタリングシート印刷")
        End Set
    End Property

    Private Function Read印刷オプション_モニタリングシート(ByVal argセクション名 As String) As en.モニタリングシート印刷
        ' The argument is used as the key inside 印刷オプション, not as a section name. "1" maps to あり,
        ' anything else to なし.
        If "1" = FCLib.PropIni.GetString("印刷オプション", argセクション名, "firstCare.ini") Then
            Return en.モニタリングシート印刷.あり
        Else
            Return en.モニタリングシート印刷.なし
        End If
    End Function
    Private Sub Write印刷オプション_モニタリングシート(ByVal value As en.モニタリングシート印刷, ByVal argセクション名 As String)
        ' あり is stored as "1" and every other value as "", so it reads back as なし.
        If value = en.モニタリングシート印刷.あり Then
            FCLib.PropIni.SetString("印刷オプション", argセクション名, "1", "firstCare.ini")
        Else
            FCLib.PropIni.SetString("印刷オプション", argセクション名, "", "firstCare.ini")
        End If
    End Sub


    Public ReadOnly Property is医療訪問看護_長時間訪問看護_不正データチェック_MSG抑制 As Boolean
        Get
            ' The message is suppressed only when the key is "1".
            Return "1" = FCLib.PropIni.GetString("Debug", "医療訪問看護_長時間訪問看護_不正データチェック_MSG抑制", "firstCare.ini")
        End Get
    End Property

    Public Property 訪問看護計画書_欄外宛名 As en.訪問看護計画書_欄外宛名
        Get
            ' GetInt's Integer result is converted to a String and matched as text. For example 2
            ' becomes "2", which selects ケアマネ.
            Dim str As String = FCLib.PropIni.GetInt("印刷オプション", "訪問看護計画報告_欄外宛名", "firstCare.ini")
            Dim rtn As en.訪問看護計画書_欄外宛名
            Select Case str
                Case "0"
                    rtn = en.訪問看護計画書_欄外宛名.利用者

                Case "1"
                    rtn = en.訪問看護計画書_欄外宛名.主治医

                Case "2"
                    rtn = en.訪問看護計画書_欄外宛名.ケアマネ

                Case "3"
                    rtn = en.訪問看護計画書_欄外宛名.窓付き封筒に従う

                ' Any number outside 0–3 falls back to 利用者.
                Case Else
                    rtn = en.訪問看護計画書_欄外宛名.利用者

            End Select
            Return rtn
        End Get
        Set(value As en.訪問看護計画書_欄外宛名)
            ' The enum's numeric value is written. Reading it back works only if the members'
            ' values match the 0–3 cases above.
            FCLib.PropIni.SetString("印刷オプション", "訪問看護計画報告_欄外宛名", CInt(value).ToString, "firstCare.ini")
        End Set
    End Property

    Public Property 訪問看護計画報告_欄外宛名_主治医宛敬称 As String
        Get
            Dim result As String = FCLib.PropIni.GetString("印刷オプション", "訪問看護計画報告_欄外宛名_主治医敬称", "firstCare.ini")
            ' A missing or empty honorific reads as 様.
            If "" <> result Then Return result
            Return "様"
        End Get
        Set(value As String)
            ' Assigning an empty string stores 様, so the key never ends up empty through this
            ' setter.
            Dim val As String = "様"
            If "" <> value Then val = value
            FCLib.PropIni.SetString("印刷オプション", "訪問看護計画報告_欄外宛名_主治医敬称", val, "firstCare.ini")
        End Set
    End Property

    Public Property PrintOptionアセスメントシート_旧様式印刷 As Boolean
        Get
            ' Only "1" selects the old form.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "アセスメントシート_旧様式", "firstCare.ini")
        End Get
        Set(value As Boolean)
            Dim val As String = If(value, "1", "")
            FCLib.PropIni.SetString("印刷オプション", "アセスメントシート_旧様式", val, "firstCare.ini")
        End Set
    End Property

    ''' <summary>
    ''' Held in memory only and never written to the INI. It starts at the DateTime default each run
    ''' and is shared by all callers of this module.
    ''' </summary>
    Private m訪問看護_計画書_計画日 As DateTime
    Public Property 訪問看護計画報告_計画日 As DateTime
        Get
            Return m訪問看護_計画書_計画日
        End Get
        Set(value As DateTime)
            Dim rtn As String = ""
            ' The value is kept only in the field above.
            m訪問看護_計画書_計画日 = value
        End Set
    End Property

    ''' <summary>
    ''' These four flags are in-memory auto-properties defaulting to False. They are not saved, so
    ''' they reset each time the program starts.
    ''' </summary>
    Public Property Is予防サービス計画印刷_原案印刷 As Boolean = False
    Public Property Is予防サービス計画印刷_原案作成日を印刷 As Boolean = False

    Public Property Is居宅サービス計画書_原案作成日を印刷 As Boolean = False
    Public Property Is居宅サービス計画書_原案印刷 As Boolean = False

    Public Property 画面_ADL値一覧_表示順 As Integer
        Get
            ' Integer display order. GetInt handles the conversion and missing keys.
            Return FCLib.PropIni.GetInt("ADL値一覧", "表示順", "firstCare.ini")
        End Get
        Set(value As Integer)
            ' The Integer value is converted to text when passed to SetString.
            FCLib.PropIni.SetString("ADL値一覧", "表示順", value, "firstCare.ini")
        End Set
    End Property

    Public Property 画面_ADL値一覧_初期表示年月 As Integer
        Get
            ' An Integer year-month value for the initial display. No range or format check is
            ' applied here.
            Return FCLib.PropIni.GetInt("ADL値一覧", "初期表示年月", "firstCare.ini")
        End Get
        Set(value As Integer)
            ' Written as the Integer's text form.
            FCLib.PropIni.SetString("ADL値一覧", "初期表示年月", value, "firstCare.ini")
        End Set
    End Property

    Public Property Is令和元年10月改正注意喚起を表示しない As Boolean
        Get
            ' The notice is hidden only when the key is "1".
            Return "1" = FCLib.PropIni.GetString("画面", "令和元年10月改正注意喚起を表示しない", "firstCare.ini")
        End Get
        Set(value As Boolean)
            ' Stored as "1" or "".
            Dim str As String = If(value, "1", "")
            FCLib.PropIni.SetString("画面", "令和元年10月改正注意喚起を表示しない", str, "firstCare.ini")
        End Set
    End Property

    Public ReadOnly Property IsDebugStandardReportsSerialize As Boolean
        Get
            ' Only the exact value "1" turns this on. Any other value, including "true", returns
            ' False.
            Dim sw As String = FCLib.PropIni.GetString("Debug", "標準レポートシリアライズ", "firstCare.ini")
            If sw = "1" Then Return True
            Return False
        End Get
    End Property

    Public Property CSV出力_居住サービス_税表示 As String
        Get
            ' Raw text controlling the tax display in CSV output.
            Return FCLib.PropIni.GetString("CSVオプション", "居住サービス_税表示", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("CSVオプション", "居住サービス_税表示", value, "firstCare.ini")
        End Set
    End Property

    Public Property 居住サービス_利用者表示順 As String
        Get
            ' Raw text for the display order. It is interpreted by the callers.
            Return FCLib.PropIni.GetString("画面", "居住サービス_利用者表示順", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("画面", "居住サービス_利用者表示順", value, "firstCare.ini")
        End Set
    End Property

    Public Property 訪問看護_サービス計画書_見出し網掛け指定 As Boolean
        Get
            ' Inverted storage: an empty or "0" value means shading is on (True), and any other
            ' value means off.
            Dim sw As String = FCLib.PropIni.GetString("印刷オプション", "訪問看護_サービス計画書_見出し網掛け指定", "firstCare.ini")
            If String.IsNullOrEmpty(sw) OrElse "0" = sw Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(value As Boolean)
            ' Consistent with the inverted getter: True is written as "0" and False as "1". For
            ' example, assigning False stores "1", which reads back as False.
            FCLib.PropIni.SetString("印刷オプション", "訪問看護_サービス計画書_見出し網掛け指定", If(value, "0", "1"), "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_宛名ラベル_無効の利用者も出力する As Boolean
        Get
            ' "1" is True and "0" is False. Anything else, including a missing key, gets this
            ' property's default of False. The key is read up to twice.
            If "1" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_無効の利用者も出力する", "firstCare.ini") Then
                Return True
            ElseIf "0" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_無効の利用者も出力する", "firstCare.ini") Then
                Return False
            End If
            Return False
        End Get
        Set(value As Boolean)
            ' Writes an explicit "1" or "0", so later reads never reach the default.
            FCLib.PropIni.SetString("印刷オプション", "宛名ラベル_無効の利用者も出力する", If(value, "1", "0"), "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_宛名ラベル_宛名を指定する As String
        Get
            ' Raw addressee text, with no default.
            Return FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_宛名を指定する", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("印刷オプション", "宛名ラベル_宛名を指定する", value, "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_宛名ラベル_宛名未設定は除外する As Boolean
        Get
            ' Same "1"/"0" scheme, but a missing or unknown value defaults to True.
            If "1" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_宛名未設定は除外する", "firstCare.ini") Then
                Return True
            ElseIf "0" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_宛名未設定は除外する", "firstCare.ini") Then
                Return False
            End If
            Return True
        End Get
        Set(value As Boolean)
            ' Explicit "1"/"0". This replaces the True default once the setting has been saved.
            FCLib.PropIni.SetString("印刷オプション", "宛名ラベル_宛名未設定は除外する", If(value, "1", "0"), "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_宛名ラベル_都道府県を省略する As Boolean
        Get
            ' "1"/"0", and a missing value defaults to False.
            If "1" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_都道府県を省略する", "firstCare.ini") Then
                Return True
            ElseIf "0" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_都道府県を省略する", "firstCare.ini") Then
                Return False
            End If
            Return False
        End Get
        Set(value As Boolean)
            ' Stored as an explicit "1" or "0".
            FCLib.PropIni.SetString("印刷オプション", "宛名ラベル_都道府県を省略する", If(value, "1", "0"), "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_宛名ラベル_ご利用者名を印刷する As Boolean
        Get
            ' "1"/"0", and a missing value defaults to True, so user names are printed unless "0"
            ' is stored.
            If "1" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_ご利用者名を印刷する", "firstCare.ini") Then
                Return True
            ElseIf "0" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_ご利用者名を印刷する", "firstCare.ini") Then
                Return False
            End If
            Return True
        End Get
        Set(value As Boolean)
            ' Stored as an explicit "1" or "0".
            FCLib.PropIni.SetString("印刷オプション", "宛名ラベル_ご利用者名を印刷する", If(value, "1", "0"), "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_宛名ラベル_ご利用者名は不要 As Boolean
        Get
            ' "1"/"0", and a missing value defaults to False.
            If "1" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_ご利用者名は不要", "firstCare.ini") Then
                Return True
            ElseIf "0" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_ご利用者名は不要", "firstCare.ini") Then
                Return False
            End If
            Return False
        End Get
        Set(value As Boolean)
            ' Stored as an explicit "1" or "0".
            FCLib.PropIni.SetString("印刷オプション", "宛名ラベル_ご利用者名は不要", If(value, "1", "0"), "firstCare.ini")
        End Set
    End Property

    Public Property 印刷オプション_宛名ラベル_明朝系書体で印刷する As Boolean
        Get
            ' "1"/"0", and a missing value defaults to False, so the Mincho-style typeface is used
            ' only when "1" is stored.
            If "1" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_明朝系書体で印刷する", "firstCare.ini") Then
                Return True
            ElseIf "0" = FCLib.PropIni.GetString("印刷オプション", "宛名ラベル_明朝系書体で印刷する", "firstCare.ini") Then
                Return False
            End If
            Return False
        End Get
        Set(value As Boolean)
            ' Stored as an explicit "1" or "0".
            FCLib.PropIni.SetString("印刷オプション", "宛名ラベル_明朝系書体で印刷する", If(value, "1", "0"), "firstCare.ini")
        End Set
    End Property



    Public Property 訪問介護計画書_期間Is略形式 As Boolean
        Get
            ' Any value except "0", including a missing key, reads as True.
            Return "0" <> FCLib.PropIni.GetString("画面", "訪問介護計画書_期間Is略形式", "firstCare.ini")
        End Get
        Set(value As Boolean)
            ' Writes "1" or "0". Only "0" turns the short form off.
            Dim str As String = If(value, "1", "0")
            FCLib.PropIni.SetString("画面", "訪問介護計画書_期間Is略形式", str, "firstCare.ini")
        End Set

    End Property

    Public Property 訪問介護計画書_交付者 As String
        Get
            ' Raw name text, stored and returned unchanged.
            Return FCLib.PropIni.GetString("印刷オプション", "訪問介護計画書_交付者", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("印刷オプション", "訪問介護計画書_交付者", value, "firstCare.ini")
        End Set
    End Property

    Public Property 訪問介護計画書_説明者 As String
        Get
            ' Raw name text.
            Return FCLib.PropIni.GetString("印刷オプション", "訪問介護計画書_説明者", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("印刷オプション", "訪問介護計画書_説明者", value, "firstCare.ini")
        End Set
    End Property

    Public Property 訪問介護指示書_管理者 As String
        Get
            ' Raw name text.
            Return FCLib.PropIni.GetString("印刷オプション", "訪問介護指示書_管理者", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("印刷オプション", "訪問介護指示書_管理者", value, "firstCare.ini")
        End Set
    End Property

    Public Property 訪問介護指示書_サービス提供責任者 As String
        Get
            ' Raw name text.
            Return FCLib.PropIni.GetString("印刷オプション", "訪問介護指示書_サービス提供責任者", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("印刷オプション", "訪問介護指示書_サービス提供責任者", value, "firstCare.ini")
        End Set
    End Property

    Public Property 訪問介護評価書_説明者 As String
        Get
            ' Raw name text.
            Return FCLib.PropIni.GetString("印刷オプション", "訪問介護評価書_説明者", "firstCare.ini")
        End Get
        Set(value As String)
            FCLib.PropIni.SetString("印刷オプション", "訪問介護評価書_説明者", value, "firstCare.ini")
        End Set
    End Property

    Public Property 訪問介護指示書_利用者情報基本項目のみ As Boolean
        Get
            ' Only "1" reads as True. The setter writes "0" for False, which reads the same as a
            ' missing key.
            Return "1" = FCLib.PropIni.GetString("印刷オプション", "訪問介護指示書_利用者情報基本項目のみ", "firstCare.ini")
        End Get
        Set(value As Boolean)
            Dim str As String = If(value, "1", "0")
            FCLib.PropIni.SetString("印刷オプション", "訪問介護指示書_利用者情報基本項目のみ", str, "firstCare.ini")
        End Set
    End Property
    ''' <summary>
    ''' The service type preset for the small-multifunction user filter (11 訪問, 13 看護, 15 通い, 21 宿泊), or 0
    ''' for none. No file fixes where it is kept: the plainest choice, firstCare.ini [サービス種類] 初期セット, is read.
    ''' </summary>
    Public Function Getサービス種類_初期セット() As Integer
        ' GetInt's result is returned unchanged. It is not checked against the service-type codes
        ' listed above, so any other stored number passes through.
        Return FCLib.PropIni.GetInt("サービス種類", "初期セット", "firstCare.ini")
    End Function
End Module
