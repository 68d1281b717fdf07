' Builds monthly schedule billing lines for several short-stay services. The two preventive
' classes take shorter parameter lists and forward them to their short-stay base classes, filling
' blank strings or False-free slots they do not use. The specified-facility class checks its
' inputs, looks up a service code and unit count, and adds detail rows over the start-to-end
' range. It then appends add-on rows to its own list, which callers read back by index. The
' community-based class reuses that constructor unchanged; the service-type branches inside it
' pick the differing lookups and codes.
Imports FCLib

''' <summary>
''' Preventive short-stay variant that adds no logic of its own; every behavior comes from the base
''' class.
''' </summary>
Public Class c月間スケジュール24_予防短期生活
   Inherits c月間スケジュール21_短期生活
   Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報),
                  iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime, i対象日_要介護度 As String,
                  i居住の種類 As String, i機能訓練 As String, i療養食 As String, i送迎 As String, i認知症行動心理症状緊急対応 As String, i30日超過 As String, i減算指定 As String,
                  i夜勤勤務条件基準外 As String, iユニットケア体制未整備 As String,
                  iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean, i個別機能訓練加算 As String, i個別機能訓練_日付リスト As String, i処遇改善加算 As String,
                  i認知症専門ケア加算 As String, i生活相談員配置等加算 As String, i生活機能向上連携加算 As String, i共生型 As String, i療養食加算日付 As String,
                  i特定処遇改善加算 As String, Optional iList月間DB_データ As List(Of c月間DB_データ) = Nothing
                  )
      ' Positional forwarding: each blank string fills a base slot this variant has no input for,
      ' so inserting or reordering a base parameter silently shifts every later argument.
      MyBase.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト, iサービス開始_日時, iサービス終了_日時, i対象日_要介護度,
                 i居住の種類, i機能訓練, "", i療養食, i送迎, "", "", "", i認知症行動心理症状緊急対応, i30日超過, i減算指定,
                 i夜勤勤務条件基準外, iユニットケア体制未整備, iサービス提供体制強化加算, iIs若年性認知症受入加算, "", i個別機能訓練加算, i個別機能訓練_日付リスト, "", "", i処遇改善加算,
                 i認知症専門ケア加算, i生活相談員配置等加算, i生活機能向上連携加算, i共生型, i療養食加算日付, "", i特定処遇改善加算, iList月間DB_データ)
   End Sub
End Class
Public Class c月間スケジュール26_予防短期医療
   Inherits c月間スケジュール23_短期医療
   ''' <summary>
   ''' The public overload forwards to the private one with a blank value in the extra slot after
   ''' the residence type.
   ''' </summary>
   Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報),
                  i施設区分 As String, iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime, i対象日_要介護度 As String,
                  i居住の種類 As String, i認知症緊急対応 As String, i療養食 As String, i送迎 As String, i30日超過 As String, i減算指定 As String,
                  i夜勤勤務条件基準外 As String, iユニットケア体制未整備 As String, iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean,
                  i処遇改善加算 As String, i認知症専門ケア加算 As String, i療養食加算日付 As String, i特定処遇改善加算 As String)

      Me.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト,
                  i施設区分, iサービス開始_日時, iサービス終了_日時, i対象日_要介護度,
                  i居住の種類, "", i認知症緊急対応, i療養食, i送迎, i30日超過, i減算指定,
                  i夜勤勤務条件基準外, iユニットケア体制未整備, iサービス提供体制強化加算, iIs若年性認知症受入加算,
                  i処遇改善加算, i認知症専門ケア加算, i療養食加算日付, i特定処遇改善加算)
   End Sub
   Private Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報),
                  i施設区分 As String, iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime, i対象日_要介護度 As String,
                  i居住の種類 As String, i緊急短期入所ネットワーク As String, i認知症緊急対応 As String, i療養食 As String, i送迎 As String, i30日超過 As String, i減算指定 As String,
                  i夜勤勤務条件基準外 As String, iユニットケア体制未整備 As String, iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean,
                  i処遇改善加算 As String, i認知症専門ケア加算 As String, i療養食加算日付 As String, i特定処遇改善加算 As String)
      ' Blank strings fill the base slots that follow the dementia-response argument and precede
      ' the treatment-improvement argument.
      MyBase.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト,
               i施設区分, iサービス開始_日時, iサービス終了_日時, i対象日_要介護度,
               i居住の種類, i認知症緊急対応, "", i療養食, i送迎, i30日超過, i減算指定,
               i夜勤勤務条件基準外, iユニットケア体制未整備, iサービス提供体制強化加算, iIs若年性認知症受入加算,
               "", i処遇改善加算, i認知症専門ケア加算, i療養食加算日付, i特定処遇改善加算)
   End Sub
End Class
''' <summary>
''' Specified-facility short-stay line. One object holds the main daily row, and _オプション行リスト holds
''' one extra row per add-on that is switched on.
''' </summary>
Public Class c月間スケジュール27_特定施設短期
   Inherits c請求_基本
   ''' <summary>
   ''' Service codes for the add-on rows. The constructor copies them into new rows, so they need
   ''' values before any instance is built; otherwise the rows get Nothing as their code.
   ''' </summary>
   Public Shared Code夜間看護体制加算 As String
   Public Shared Codeサービス提供体制加算Ⅰイ As String
   Public Shared Codeサービス提供体制加算Ⅰロ As String
   Public Shared Codeサービス提供体制加算Ⅱ As String
   Public Shared Codeサービス提供体制加算Ⅲ As String
   Public Shared Code処遇改善加算Ⅰ As String
   Public Shared Code処遇改善加算Ⅱ As String
   Public Shared Code処遇改善加算Ⅲ As String
   Public Shared Code処遇改善加算Ⅳ As String
   Public Shared Code処遇改善加算Ⅴ As String
   Public Shared Code処遇改善加算Ⅰ_H2903 As String
   Public Shared Code処遇改善加算Ⅱ_H2903 As String
   Public Shared Code処遇改善加算Ⅲ_H2903 As String
   Public Shared Code処遇改善加算Ⅳ_H2903 As String
   Public Shared Code若年性認知症入居者受入加算 As String
   Public Shared Code地域特定施設_夜間看護体制加算 As String
   Public Shared Code特定処遇改善加算Ⅰ As String
   Public Shared Code特定処遇改善加算Ⅱ As String
   Public _要介護度 As String

   ''' <summary>
   ''' Only the first character is read: "2" marks an over-30-day schedule, while "1" or empty means
   ''' a normal one.
   ''' </summary>
   Public _有無_30日超過 As String = ""

   ''' <summary>
   ''' The first character must be "1" or "2"; "2" adds the night-nursing add-on row.
   ''' </summary>
   Public _s夜間看護体制加算 As String = ""

   ''' <summary>
   ''' Filled in the constructor in a fixed order: night nursing, young-onset dementia, then
   ''' service-provision level.
   ''' </summary>
   Public _オプション行リスト As New List(Of c請求_基本)
   Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報),
                  iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime, i対象日_要介護度 As String,
                  i夜間看護体制加算 As String, i30日超過 As String, i減算指定 As String,
                  iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean, i処遇改善加算 As String, i特定処遇改善加算 As String
                  )
      MyBase.New(i更新キー, iCash事業所情報.PK_サービス事業者, iCash事業所情報.事業所番号, iCash事業所情報.地域区分, iCash事業所情報.事業区分,
                 iCash事業所情報.GetMeisyoByService, iCash事業所情報.GetKobetuMeisyo(iサービス種類_番号),
                 iCash事業所情報.名称, iCash事業所情報.住所_郵便番号,
                 iCash事業所情報.住所_都道府県 + iCash事業所情報.住所_市区町村 + iCash事業所情報.住所_その他 + iCash事業所情報.住所_その他2,
                 iCash事業所情報.TEL, iCash事業所情報.FAX,
                 iCash事業所情報.GetKobetuWaribiki(iサービス種類_番号), i減算指定, iCash事業所情報.GetKobetuTokutiKasan(iサービス種類_番号),
                 False, False, iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算,
                 False, en.送迎減算.不明, "", CStr(iサービス種類_番号), "", DateTime.MinValue, "", DateTime.MinValue, Nothing, Integer.MinValue
                 )
      Dim サービス名称 As String = Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号つき, False)
      Dim isScheduleする As Boolean = 38 <> iサービス種類_番号
      Me._要介護度 = i対象日_要介護度
      Me.サービス開始_日時 = iサービス開始_日時
      Me.サービス終了_日時 = iサービス終了_日時
      Me._s夜間看護体制加算 = i夜間看護体制加算
      Me._有無_30日超過 = i30日超過
      ' For example, "2:超過" gives True and ScheduleType "8" later, while "1" or "" gives False.
      Me.Is30日超スケジュール = ("2" = Mid(Me._有無_30日超過, 1, 1))
      ErrMsg = ""
      ' And binds tighter than AndAlso, so this reads as "start date present AndAlso not one of
      ' the five levels". The literals use full-width digits, so a level such as "要支援２", or one
      ' written with half-width digits, is flagged.
      Dim is要介護度エラー As Boolean = Not mAdo.isNullDate(iサービス開始_日時) AndAlso i対象日_要介護度 <> "要介護１" _
         And i対象日_要介護度 <> "要介護２" _
         And i対象日_要介護度 <> "要介護３" _
         And i対象日_要介護度 <> "要介護４" _
         And i対象日_要介護度 <> "要介護５"
      Dim is事業所エラー As Boolean = "" = iCash事業所情報.PK_サービス事業者
      Dim is開始_日時エラー As Boolean = mAdo.isNullDate(iサービス開始_日時)
      ' Equal start and end times also count as an error, because the range must be strictly
      ' increasing.
      Dim is終了_日時エラー As Boolean = mAdo.isNullDate(iサービス終了_日時) OrElse iサービス開始_日時 >= iサービス終了_日時
      ' An empty value gives an empty Mid result and is therefore flagged as an error.
      Dim is夜間看護体制加算エラー As Boolean = "1" <> Mid(i夜間看護体制加算, 1, 1) And "2" <> Mid(i夜間看護体制加算, 1, 1)
      ' In assert mode, the first failure sets ErrMsg and leaves the constructor with no rows
      ' built. Otherwise every failure is recorded as an error code and construction continues.
      ' The office, night-flag, reduction and 30-day checks apply to only one of the two modes
      ' each.
      If isErrAssertなし Then
         If is要介護度エラー Then
            ErrMsg = "指定の日付は、要介護度が異なるため「" & Getサービス種類名称(iサービス種類_番号, en.Getサービス種類名称_オプション.番号なし, False) & "」をスケジュールできません"
            Exit Sub
         End If
         If is事業所エラー Then
            ErrMsg = "事業所を指定してください"
            Exit Sub
         End If
         If is開始_日時エラー Then
            ErrMsg = "開始日を指定してください"
            Exit Sub
         End If
         If is終了_日時エラー Then
            ErrMsg = "終了日を指定してください"
            Exit Sub
         End If
      Else
         If is要介護度エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_要介護度)
         If is開始_日時エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス開始_日時)
         If is終了_日時エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス終了_日時)
         ' A reduction value passes if it is empty or contains "なし", "超" or "欠"; for example,
         ' "定員超過" is accepted and "その他" is flagged.
         If i減算指定 <> "" And InStr(i減算指定, "なし") = 0 And InStr(i減算指定, "超") = 0 And InStr(i減算指定, "欠") = 0 Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_職員欠員または定員超過)
         End If
         If is夜間看護体制加算エラー Then Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_夜勤勤務条件基準外)
         ' The 30-day value passes only if its first character is "2", "1" or empty.
         If "2" <> Mid(i30日超過, 1, 1) And "1" <> Mid(i30日超過, 1, 1) And "" <> Mid(i30日超過, 1, 1) Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_短期系_30日超過)
         End If
      End If
      With Me
         Dim サービス名称_Master As String = ""
         Dim サービスコード As String = ""
         ' This local shadows the member of the same name, so the Me. qualifier below is what
         ' writes the object's message.
         Dim ErrMsg As String = ""
         Dim サービス単位数 As Integer = 0
         Dim servicecode As String = ""
         ' Branches on the base member intサービス種類. The value 27 uses the 27 lookup and any other
         ' value uses the 28 lookup; both return the master name, the code and a message through
         ' their output arguments.
         If 27 = intサービス種類 Then
            Call Ver4対応_サービスコード.Get_27_ServiceCode(.サービス開始_日時, .対象_XX_減算指定, ._要介護度 _
                  , サービス名称_Master, サービスコード, ErrMsg)
         Else
            Call Ver4対応_サービスコード.Get_28_ServiceCode(.サービス開始_日時, .対象_XX_減算指定, ._要介護度 _
                  , サービス名称_Master, サービスコード, ErrMsg)
         End If
         ' A lookup message aborts only in assert mode. In the other mode, construction continues
         ' and an empty code is flagged just below.
         If isErrAssertなし And ErrMsg <> "" Then
            Me.ErrMsg = ErrMsg
            Exit Sub
         End If
         If "" = サービスコード Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービスコード)
         End If
         .サービスコード = サービスコード
         .サービス名称 = .Convertサービス名称(サービス名称_Master)
         ' The unit-count lookup key is the service type concatenated with the code just found,
         ' evaluated at the start date.
         Call Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(.サービス開始_日時, .サービス種類 & .サービスコード _
               , サービス名称_Master, サービス単位数, DateTime.MinValue, "")
         If "" = サービス名称_Master Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス名称取得不可)
         End If
         If 0 = サービス単位数 Then
            Me.Set請求_基本_エラーコード(en.請求_基本_エラーコード.エラー_サービス単位数取得不可)
         End If
         .サービス単位数 = サービス単位数
         ' The adjusted public-expense list is shared by the main row and every add-on row.
         Dim 公費リスト As List(Of c請求_公費情報) = Adj公費リスト(iサービス種類_番号, i公費リスト)
         Call Add明細行_日付リスト(Me, .サービス開始_日時, .サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, , "", "")

         ' Over-30-day lines use group "8" instead of "2" in both keys. For example, with group
         ' "8" the aggregation key becomes office & ".8.1." & type & "." & code.
         Dim ScheduleType As String = "2"
         If .Is30日超スケジュール Then ScheduleType = "8"
         .利用提供票用集計キー = .事業所番号 & "." & ScheduleType & ".1." & Me.サービス種類 & "." & .サービスコード
         .画面表示用ソートキー = ScheduleType & ".23:59." & iサービス種類_番号 & "." & .FK_事業所 & "." & .サービスコード

         ' Add-on keys use ".5." where the main row uses ".1.", so add-ons aggregate separately
         ' under the same group.
         Dim s日付 As String = "." + ScheduleType + ".5."
         Dim strサービスコード As String = ""
         ' The night-nursing code depends on the same 27-or-other branch as the main lookup.
         If "2" = Mid(._s夜間看護体制加算, 1, 1) Then
            If 27 = intサービス種類 Then
               strサービスコード = c月間スケジュール27_特定施設短期.Code夜間看護体制加算
            Else
               strサービスコード = c月間スケジュール27_特定施設短期.Code地域特定施設_夜間看護体制加算
            End If
            ' Each add-on row is created from this object, then the last list entry is fetched so
            ' it receives the same date range and public-expense list as the main row.
            Me._オプション行リスト.Add(New c請求_基本(Me, strサービスコード, .事業所番号 & s日付 & .サービス種類 & "." & strサービスコード, .Is30日超スケジュール))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, , "", "")
         End If
         If "2" = Mid(.対象_XX_若年性認知症利用者受入加算, 1, 1) Then
            strサービスコード = c月間スケジュール27_特定施設短期.Code若年性認知症入居者受入加算
            Me._オプション行リスト.Add(New c請求_基本(Me, strサービスコード, .事業所番号 & s日付 & .サービス種類 & "." & strサービスコード, .Is30日超スケジュール))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, , "", "")
         End If
         ' The first character selects at most one level: "2", "3", "4" and "5" map to four
         ' different codes, and any other value adds no row.
         If "2" = Mid(.対象_XX_サービス提供体制強化, 1, 1) Then
            strサービスコード = c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅰイ
            Me._オプション行リスト.Add(New c請求_基本(Me, strサービスコード, .事業所番号 & s日付 & .サービス種類 & "." & strサービスコード, .Is30日超スケジュール))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, , "", "")
         End If
         If "3" = Mid(.対象_XX_サービス提供体制強化, 1, 1) Then
            strサービスコード = c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅰロ
            Me._オプション行リスト.Add(New c請求_基本(Me, strサービスコード, .事業所番号 & s日付 & .サービス種類 & "." & strサービスコード, .Is30日超スケジュール))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, , "", "")
         End If
         If "4" = Mid(.対象_XX_サービス提供体制強化, 1, 1) Then
            strサービスコード = c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅱ
            Me._オプション行リスト.Add(New c請求_基本(Me, strサービスコード, .事業所番号 & s日付 & .サービス種類 & "." & strサービスコード, .Is30日超スケジュール))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, , "", "")
         End If
         If "5" = Mid(.対象_XX_サービス提供体制強化, 1, 1) Then
            strサービスコード = c月間スケジュール27_特定施設短期.Codeサービス提供体制加算Ⅲ
            Me._オプション行リスト.Add(New c請求_基本(Me, strサービスコード, .事業所番号 & s日付 & .サービス種類 & "." & strサービスコード, .Is30日超スケジュール))
            Call Add明細行_日付リスト(Me._オプション行リスト(Me._オプション行リスト.Count - 1), .サービス開始_日時, .サービス終了_日時, Integer.MinValue, 公費リスト, True, 1, False, , "", "")
         End If
      End With

   End Sub

   ''' <summary>
   ''' Returns the add-on row at that index, or Nothing when the index is negative or past the end.
   ''' For example, with two rows, indexes 0 and 1 return rows while 2 and -1 return Nothing, so
   ''' callers can loop until Nothing.
   ''' </summary>
   Public Overrides Function Getオプション行リスト(i行番号 As Integer) As c請求_基本
      If 0 <= i行番号 Then
         If i行番号 < Me._オプション行リスト.Count Then
            Return Me._オプション行リスト(i行番号)
         Else
            Return Nothing
         End If
      Else
         Return Nothing
      End If
   End Function

   ''' <summary>
   ''' The weekly record carries only the service type.
   ''' </summary>
   Public Overrides Function スケジュールから週間DBデータ設定() As c週間DB_データ
      Dim od As New c週間DB_データ
      od.対象_サービス種類 = Me.サービス種類
      With od
      End With
      Return od
   End Function

   ''' <summary>
   ''' The monthly record copies the service type, the raw night-nursing flag and the two add-on
   ''' flags, so the same add-ons can be rebuilt from stored data.
   ''' </summary>
   Public Overrides Function スケジュールから月間DBデータ設定(i日付 As Integer) As c月間DB_データ
      Dim od As New c月間DB_データ
      od.対象_サービス種類 = Me.サービス種類
      With od
         Dim int月間サービス種類 = FCLib.fc.ToInt(Me.サービス種類, False)

         .対象_27_夜間看護体制加算 = Me._s夜間看護体制加算

         .対象_XX_サービス提供体制強化加算 = Me.対象_XX_サービス提供体制強化
         .対象_XX_若年性認知症利用者受入加算 = Me.対象_XX_若年性認知症利用者受入加算

      End With
      Return od
   End Function

End Class
''' <summary>
''' Community-based variant with no overrides; its differing codes come from the service-type
''' branches in the base constructor.
''' </summary>
Public Class c月間スケジュール28_地域密着特定施設短期
   Inherits c月間スケジュール27_特定施設短期
   Public Sub New(iサービス種類_番号 As Integer, isErrAssertなし As Boolean, i更新キー As String, iCash事業所情報 As cCashJigyosyo, ByRef i公費リスト As List(Of c請求_公費情報),
                  iサービス開始_日時 As DateTime, iサービス終了_日時 As DateTime, i対象日_要介護度 As String,
                  i夜間看護体制加算 As String, i30日超過 As String, i減算指定 As String,
                  iサービス提供体制強化加算 As String, iIs若年性認知症受入加算 As Boolean, i処遇改善加算 As String, i特定処遇改善加算 As String
                  )
      MyBase.New(iサービス種類_番号, isErrAssertなし, i更新キー, iCash事業所情報, i公費リスト,
               iサービス開始_日時, iサービス終了_日時, i対象日_要介護度,
               i夜間看護体制加算, i30日超過, i減算指定,
               iサービス提供体制強化加算, iIs若年性認知症受入加算, i処遇改善加算, i特定処遇改善加算
               )
   End Sub
End Class
