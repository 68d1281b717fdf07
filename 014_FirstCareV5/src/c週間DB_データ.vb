' Recomputes the billing service code and name for one weekly schedule row, copies helper
' assignments between rows, prints stored monthly plan records for debugging, and filters or
' prunes lists of rows. Setサービスコード再計算 reads the care level on the last day of the billing month
' and, when asked, replaces several add-on and reduction inputs with the office's settings for
' that month. It then picks a code either through Ver4対応_サービスコード or through a per-kind c介護保険
' object, and writes the result back to the row. The interface members expose the first-visit
' add-on fields, and the shared functions work on whole lists without changing the rows they keep.
Option Strict Off
Option Explicit On

Imports System.Reflection
Imports FCLib
Imports FcBackup
Imports FirstCareV5.Constants
Imports FirstCareV5.en
Partial Public Class c週間DB_データ
    Implements I介護スケジュール_初回加算

    ''' <summary>
    ''' These fields start at Integer.MinValue, not 0; DebugLoadData prints an Int32 field only when
    ''' mAdo.isNullInt returns False for its value.
    ''' </summary>
    Public FK_サテライト As Integer = Integer.MinValue
    Public 対象_訪問_初回加算_パターン As Integer = Integer.MinValue
    Public 対象_訪問_生活機能向上加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_若年性認知症利用者受入加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_サービス提供体制強化加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_運動器機能向上_パターン As Integer = Integer.MinValue
    Public 対象_通所_栄養改善_パターン As Integer = Integer.MinValue
    Public 対象_通所_口腔機能向上_パターン As Integer = Integer.MinValue
    Public 対象_通所_事業所評価_パターン As Integer = Integer.MinValue
    Public 対象_通所_同一建物減算_パターン As Integer = Integer.MinValue
    Public 対象_通所_選択的サービス複数実施_パターン As Integer = Integer.MinValue
    Public 対象_通所_生活向上グループ活動加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_生活機能向上加算_パターン As Integer = Integer.MinValue
    Public 対象_通所_栄養スクリーニング加算_パターン As Integer = Integer.MinValue
    Private mIsLoad_Ado As Boolean = False
    Private mIsSelected As Boolean = False

    ''' <summary>
    ''' Builds the code from the row's own 対象_ fields plus the insured's care level and office
    ''' settings for mainData's month. The new code and name are stored only when a code came out,
    ''' unless is小規模通所介護複写 is set; that flag stores the result even when it is empty.
    ''' </summary>
    Public Sub Setサービスコード再計算(mainData As c請求_月単位情報, cr As cCashRiyosya, Optional is事業所体制加算を強制的に反映する As Boolean = False, Optional is小規模通所介護複写 As Boolean = False)
        With Me
            Dim sc = fc.ToInt(.対象_サービス種類, False)
            Dim dataYM = mainData.XX_対象年月
            ' The insurance record for the month's last day supplies yokaigodo. If that care level
            ' is empty, no kind is computed and isv stays "".
            Dim h As cCashHokensyo = cr.GetHokensyoInf(fc.d日付関係.月末(mainData.XX_対象年月_Date))
            Dim yokaigodo As String = h.Yokaigodo
            Dim sv前 As String = ""
            Dim fk As String = mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(.対象_サービス種類)
            If "" = fk Then fk = vbTab
            ' jg is the office record for this row's FK_サービス事業所. Its f_Get事象優先_ methods return
            ' that office's settings for dataYM, and most kinds below pass it a facility class
            ' from there.
            Dim jg = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所)

            ' These are local copies, so the forced branch below changes only the inputs to this
            ' calculation and never the row's stored fields.
            Dim 対象_狭義の同一建物居住者減算 As String = Me.対象_XX_同一建物居住減算
            Dim 対象_狭義の同一建物居住者減算_20人以上or50人以上 As String = Me.対象_XX_同一建物居住減算_20人以上or50人以上
            Dim 対象_11_サービス提供責任者減算 As String = Me.対象_11_サービス提供責任者減算
            Dim 対象_11_事業所加算 As String = Me.対象_11_事業所加算
            Dim 対象_小規模表記 As String = Me.対象_XX_減算指定
            Dim 対象_通所_日常生活上の世話 As String = Me.対象_通所_日常生活上の世話
            ' The forced branch runs the provider-responsibility step only for kinds 11 and 61 and
            ' prefixes A1 and A2. Every other kind jumps to commonProc. For example, sc = 15 skips
            ' straight to the vacancy and extension checks.
            If is事業所体制加算を強制的に反映する Then
                If sc = 11 OrElse sc = 61 Then
                ElseIf Mid(Me.対象_サービス種類, 1, 2) = "A1" Then
                ElseIf Mid(Me.対象_サービス種類, 1, 2) = "A2" Then
                Else
                    GoTo commonProc
                End If
                対象_11_サービス提供責任者減算 = jg.f_Get事象優先_事業所体制_訪問介護_サービス提供責任者体制(.対象_サービス種類, dataYM)
commonProc:
                ' Only kind 11 takes the specific-office add-on from the office settings. Other
                ' kinds keep the row's value, which their code lookups do not use.
                If sc = 11 Then
                    対象_11_事業所加算 = jg.f_Get事象優先_事業所体制_特定事業所加算(sc, dataYM)
                End If
                ' A vacancy setting of 2 or more forces "職員欠員". Anything lower clears the value to
                ' "", which discards whatever the row held.
                If 2 <= fc.ToInt(jg.f_Get事象優先_事業所体制_職員欠員(.対象_サービス種類, dataYM)) Then
                    対象_小規模表記 = "職員欠員"
                Else
                    対象_小規模表記 = ""
                End If
                ' A setting of 2 or more keeps the row's 日常生活上の世話 value. Below 2 it is forced to
                ' "1.なし", so the "= 2" tests for day services below come out False.
                If 2 <= fc.ToInt(jg.f_Get事象優先_事業所体制_通所系_時間延長体制(sc, dataYM)) Then
                Else
                    対象_通所_日常生活上の世話 = "1.なし"
                End If
            End If
            ' This is derived from the same-building reduction value, not from 対象_11_サービス提供責任者減算.
            ' It is passed only to the A1 and A2 code lookups.
            Dim isサービス提供責任者減算 As Boolean = 2 = fc.ToInt(対象_狭義の同一建物居住者減算)
            Dim is自社事業所の計算 As Boolean = False
            If "" <> Me.FK_サービス事業所 _
                AndAlso mCashManager.get_認証適用後のサービス種類別自社FK_事業所List(.対象_サービス種類) = Me.FK_サービス事業所 _
            Then
                is自社事業所の計算 = True
            End If

            Dim sv名称 As String = ""
            Dim isv As String = ""
            Dim svjk As String = ""

            If "" <> yokaigodo Then
                Select Case sc
                    Case 11
                        ' Each Get_xx_ServiceCode call receives sv名称, isv and svjk to fill in.
                        ' Only isv and sv名称 are read after the Select.
                        Call Ver4対応_サービスコード.Get_11_ServiceCode(Me.サービス開始日時, Me.対象_11_介護内容区分, Me.サービスコード名称,
                                                        Me.対象_11_二人訪問, Me.対象_XX_夜朝_深夜加算,
                                                        対象_11_事業所加算, 対象_11_サービス提供責任者減算,
                                                        sv名称, isv, svjk)
                    Case 61
                        Call Ver4対応_サービスコード.Get_61_ServiceCode(Me.対象_61_予防訪問介護_介護費区分, Integer.MinValue, 対象_11_サービス提供責任者減算, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk)
                    Case 12
                        Call Ver4対応_サービスコード.Get_12_ServiceCode(fc.ToInt(Me.対象_12_清拭又は部分浴, False) = 2, fc.ToInt(Me.対象_12_介護職員3人, False) = 2, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk)
                    Case 62
                        Call Ver4対応_サービスコード.Get_62_ServiceCode(fc.ToInt(Me.対象_12_清拭又は部分浴, False) = 2, fc.ToInt(Me.対象_62_介護職員２人, False) = 2, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk)
                    Case 13
                        ' Kind 13 is computed only when 対象_13_サービス種別 is 0. Any other value leaves
                        ' isv empty, so the row keeps its existing code.
                        If fc.ToInt(Me.対象_13_サービス種別, False) = 0 Then
                            ' isEv is True only when the night/early add-on is not 2 and the
                            ' monthly emergency-visit text is non-empty without "非該当". For
                            ' example, "1" with "該当" gives True, while an empty emergency text
                            ' gives False.
                            Dim isEv As Boolean = Not (fc.ToInt(Me.対象_13_夜朝_深夜加算, False) = 2 _
                                                    OrElse "" = .対象_13_月１回_緊急時訪問 OrElse 0 <> InStr(.対象_13_月１回_緊急時訪問, "非該当"))
                            Dim 時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(Me.サービスコード名称, Me.サービス開始日時)

                            Call Ver4対応_サービスコード.Get_13_ServiceCode(Me.対象_13_資格者区分, Me.サービス開始日時, Me.サービス終了日時,
                                                        isEv,
                                                        時間帯区分, fc.ToInt(Me.対象_13_二人訪問, False) = 2,
                                                        fc.ToInt(Me.対象_13_二人訪問_複１, False) = 2, Me.対象_13_複数訪問, fc.ToInt(Me.対象_13_時間延長, False) = 2, fc.ToInt(Me.対象_13_一日での２回超, False) = 2,
                                                        sv名称, isv, svjk, jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM))
                        End If
                    Case 63
                        ' Same emergency test as kind 13, but kind 63 has no 種別 condition.
                        Dim isEv As Boolean = Not (fc.ToInt(Me.対象_13_夜朝_深夜加算, False) = 2 _
                                                OrElse "" = .対象_13_月１回_緊急時訪問 OrElse 0 <> InStr(.対象_13_月１回_緊急時訪問, "非該当"))

                        Dim 時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(Me.サービスコード名称, Me.サービス開始日時)

                        Call Ver4対応_サービスコード.Get_63_ServiceCode(Me.対象_13_資格者区分, Me.サービス開始日時, Me.サービス終了日時,
                                                    isEv,
                                                    時間帯区分, fc.ToInt(Me.対象_13_二人訪問, False) = 2,
                                                    fc.ToInt(Me.対象_13_二人訪問_複１, False) = 2, Me.対象_13_複数訪問, fc.ToInt(Me.対象_13_時間延長, False) = 2, fc.ToInt(Me.対象_13_一日での２回超, False) = 2,
                                                    sv名称, isv, svjk, jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM))
                    Case 14
                        Call Ver4対応_サービスコード.Get_14_ServiceCode(Me.サービス開始日時, Me.サービス終了日時, sv名称, isv, svjk,
                                                    jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM),
                                                    Me.対象_14_リハビリマネジメント加算)
                    Case 64
                        Call Ver4対応_サービスコード.Get_64_ServiceCode(Me.サービス開始日時, Me.サービス終了日時, sv名称, isv, svjk,
                                                    jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM))
                    Case 15
                        ' Day-service kinds take the possibly forced 対象_小規模表記 and 日常生活上の世話 values.
                        ' Kind 15 also passes the office's large-scale detail for the target
                        ' month.
                        Call Ver4対応_サービスコード.Get_15_ServiceCode(対象_小規模表記, fc.ToInt(対象_通所_日常生活上の世話, False) = 2, yokaigodo, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk,
                                                    jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM), jg.詳細_通所介護_大規模事業所(mainData.XX_対象年月_Date), mainData.XX_対象年月)
                    Case 65
                        Call Ver4対応_サービスコード.Get_65_ServiceCode(yokaigodo, 対象_小規模表記, Integer.MinValue, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk)
                    Case 72
                        Call Ver4対応_サービスコード.Get_72_ServiceCode(対象_小規模表記, fc.ToInt(対象_通所_日常生活上の世話, False) = 2, yokaigodo, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk,
                                                    jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM))
                    Case 74
                        Call Ver4対応_サービスコード.Get_74_ServiceCode(対象_小規模表記, fc.ToInt(対象_通所_日常生活上の世話, False) = 2, yokaigodo, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk,
                                                    jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM))
                    Case 16
                        Call Ver4対応_サービスコード.Get_16_ServiceCode(対象_小規模表記, fc.ToInt(対象_通所_日常生活上の世話, False) = 2, Me.対象_16_生活リハ後の継続減算, yokaigodo, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk,
                                                    jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM), jg.f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(sc, dataYM),
                                                    Me.対象_16_リハビリマネジメント加算)
                    Case 66
                        Call Ver4対応_サービスコード.Get_66_ServiceCode(yokaigodo, 対象_小規模表記, Integer.MinValue, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk,
                                                    jg.f_Get事象優先_事業所体制_通所リハ_施設区分_病院または老健(sc, dataYM),
                                                    Me.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算)
                    Case 71
                        Call Ver4対応_サービスコード.Get_71_ServiceCode(Me.対象_71_夜間訪問_介護費区分, Me.対象_71_夜間訪問_サービス区分, Integer.MinValue, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk)
                    Case 76
                        Call Ver4対応_サービスコード.Get_76_ServiceCode(Me.対象_76_訪問介護看護_訪問介護看護費区分, fc.ToInt(Me.対象_7X_小規模多機能_サービス種別, False), yokaigodo, Me.対象_76_訪問介護看護_資格者区分, Integer.MinValue, 対象_狭義の同一建物居住者減算, Me.サービス開始日時, Me.サービス終了日時,
                                                    sv名称, isv, svjk)
                    Case 73
                        ' Kinds 73, 75 and 77 get their code from a c介護保険 object instead of a Ver4
                        ' lookup. Each builds the same per-day care-level array, loads a one-row
                        ' list holding Me, and reads the code, the name and the error message from
                        ' the object.
                        Dim cns As New c介護保険_73小規模多機能
                        Dim dataDate = mainData.XX_対象年月_Date
                        ' Index i holds the care level for day i, with index 0 unused. A day whose
                        ' insurance record has an empty HihoNo stays Nothing.
                        Dim wks_light(31) As String
                        ' The bound is the day number of the month's last day, so a 30-day month
                        ' fills indexes 1 to 30.
                        For i = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(dataDate))
                            Dim holN As cCashHokensyo = cr.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(dataDate, i))
                            If "" <> holN.HihoNo Then wks_light(i) = holN.Yokaigodo
                        Next
                        cns.s_set週間スケジュール等To介護保険情報(cr.PK_Key, True, wks_light, New List(Of c週間DB_データ)(New c週間DB_データ() {Me}), Me, mainData)
                        ' The object is loaded from the row first and then given the forced
                        ' reduction value, so the forced value wins over the row's own.
                        If is事業所体制加算を強制的に反映する Then
                            cns.dbM減算区分 = 対象_小規模表記
                        End If
                        c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(cns)
                        isv = cns.dbMサービスコード
                        sv名称 = cns.dbMサービス名称
                        svjk = cns._pエラーメッセージ
                    Case 75
                        ' Same steps as kind 73, using the preventive small-scale multi-function
                        ' class.
                        Dim cns As New c介護保険_75介護予防小規模多機能
                        Dim dataDate = mainData.XX_対象年月_Date
                        Dim wks_light(31) As String
                        For i = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(dataDate))
                            Dim holN As cCashHokensyo = cr.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(dataDate, i))
                            If "" <> holN.HihoNo Then wks_light(i) = holN.Yokaigodo
                        Next
                        cns.s_set週間スケジュール等To介護保険情報(cr.PK_Key, True, wks_light, New List(Of c週間DB_データ)(New c週間DB_データ() {Me}), Me, mainData)
                        If is事業所体制加算を強制的に反映する Then
                            cns.dbM減算区分 = 対象_小規模表記
                        End If
                        c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(cns)
                        isv = cns.dbMサービスコード
                        sv名称 = cns.dbMサービス名称
                        svjk = cns._pエラーメッセージ
                    Case 77
                        ' Same steps as kind 73, using the combined-service class.
                        Dim cns As New c介護保険_77複合型サービス
                        Dim dataDate = mainData.XX_対象年月_Date
                        Dim wks_light(31) As String
                        For i = 1 To fc.d日付関係.日付D_Int(fc.d日付関係.月末(dataDate))
                            Dim holN As cCashHokensyo = cr.GetHokensyoInf(fc.d日付関係.西暦YMD_Date日指定(dataDate, i))
                            If "" <> holN.HihoNo Then wks_light(i) = holN.Yokaigodo
                        Next
                        cns.s_set週間スケジュール等To介護保険情報(cr.PK_Key, True, wks_light, New List(Of c週間DB_データ)(New c週間DB_データ() {Me}), Me, mainData)
                        If is事業所体制加算を強制的に反映する Then
                            cns.dbM減算区分 = 対象_小規模表記
                        End If
                        c介護保険_マスター情報取得.s_Get介護保険情報_コードと名称(cns)
                        isv = cns.dbMサービスコード
                        sv名称 = cns.dbMサービス名称
                        svjk = cns._pエラーメッセージ
                    Case 78
                        Call Ver4対応_サービスコード.Get_78_ServiceCode(対象_小規模表記, fc.ToInt(対象_通所_日常生活上の世話, False) = 2, yokaigodo, Me.サービス開始日時, Me.サービス終了日時,
                                sv名称, isv, svjk,
                                jg.f_Get事象優先_事業所体制_施設区分(sc, dataYM))
                End Select

                ' The A-prefixed kinds are matched by text prefix after the Select, so they are
                ' computed here. A3, A4, A7 and A8 have empty branches and leave isv empty.
                If Mid(.対象_サービス種類, 1, 2) = "A1" Then
                    Call Ver4対応_サービスコード.Get_A1_ServiceCode(.対象_A1_訪問型サービス_介護費区分, Integer.MinValue, 対象_11_サービス提供責任者減算, isサービス提供責任者減算,
                                                Me.サービス開始日時, Me.サービス終了日時,
                                                sv名称, isv, svjk)
                ElseIf Mid(.対象_サービス種類, 1, 2) = "A2" Then
                    ' A2 and A6 also pass the row's own pattern and the comprehensive-program
                    ' insurer number, which A1 and A5 do not take.
                    Call Ver4対応_サービスコード.Get_A2_ServiceCode(.対象_A2_訪問型サービス_介護費区分, Integer.MinValue, Me.GetA2A6訪問型通所型サービス独自_パターン,
                                                対象_11_サービス提供責任者減算, isサービス提供責任者減算,
                                                Me.サービス開始日時, Me.サービス終了日時,
                                                sv名称, isv, svjk, 対象_総合事業_保険者番号)
                ElseIf Mid(.対象_サービス種類, 1, 2) = "A5" Then
                    Call Ver4対応_サービスコード.Get_A5_ServiceCode(yokaigodo, 対象_小規模表記, Integer.MinValue, Me.サービス開始日時, Me.サービス終了日時, Me.get通所型サービス_区分(), Me.Is通所型サービス_回数, sv名称, isv, svjk)
                ElseIf Mid(.対象_サービス種類, 1, 2) = "A6" Then
                    Call Ver4対応_サービスコード.Get_A6_ServiceCode(yokaigodo, 対象_小規模表記, Me.GetA2A6訪問型通所型サービス独自_パターン, Integer.MinValue, Me.サービス開始日時, Me.サービス終了日時, Me.get通所型サービス_区分(), Me.Is通所型サービス_回数, sv名称, isv, svjk, 対象_総合事業_保険者番号)
                ElseIf Mid(.対象_サービス種類, 1, 2) = "A3" _
                    OrElse Mid(.対象_サービス種類, 1, 2) = "A4" Then
                ElseIf Mid(.対象_サービス種類, 1, 2) = "A7" Then
                ElseIf Mid(.対象_サービス種類, 1, 2) = "A8" Then
                End If
            End If

            ' An empty result keeps the code and name already stored on the row.
            If "" <> isv Then
                Me.対象_サービスコード = isv
                .対象_サービスコード名称 = sv名称
            End If

            ' With the copy flag set, the result is written even when it is empty, which can clear
            ' the row's code. When isv is non-empty, the same values are simply written again.
            If is小規模通所介護複写 Then
                Me.対象_サービスコード = isv
                .対象_サービスコード名称 = sv名称
            End If

        End With
    End Sub
    ''' <summary>
    ''' Passing Nothing clears all six helper-assignment fields to "". Otherwise the same six fields
    ''' are copied from the given row.
    ''' </summary>
    Public Sub Setヘルパーアサイン情報(i設定用_週間スケジュール As c週間DB_データ)
        With Me
            If i設定用_週間スケジュール Is Nothing Then
                .HA_ヘルパー１ｉｄ = ""
                .HA_ヘルパー１氏名 = ""
                .HA_ヘルパー２ｉｄ = ""
                .HA_ヘルパー２氏名 = ""
                .HA_割当メッセージ = ""
                .HA_割当済みフラグ = ""
            Else
                .HA_ヘルパー１ｉｄ = i設定用_週間スケジュール.HA_ヘルパー１ｉｄ
                .HA_ヘルパー１氏名 = i設定用_週間スケジュール.HA_ヘルパー１氏名
                .HA_ヘルパー２ｉｄ = i設定用_週間スケジュール.HA_ヘルパー２ｉｄ
                .HA_ヘルパー２氏名 = i設定用_週間スケジュール.HA_ヘルパー２氏名
                .HA_割当メッセージ = i設定用_週間スケジュール.HA_割当メッセージ
                .HA_割当済みフラグ = i設定用_週間スケジュール.HA_割当済みフラグ
            End If
        End With
    End Sub
    ''' <summary>
    ''' Loads matching rows of T_予定管理_居宅月間 into this instance one at a time and prints each public
    ''' field as a VB assignment line to the Debug output. The filter matches FK_プラン_メイン starting
    ''' with user and month joined by underscores, and kinds starting with iSyurui. For example, 1
    ''' also matches kinds 11 and 15.
    ''' </summary>
    Public Sub DebugLoadData(iFK_Riyosya As String, iYYYYMM As String, iSyurui As Integer)
        Dim ado As cAdo

        ado = fc.AdoObj_Seq
        ' Single quotes in the text arguments are doubled before being placed in the Like filter.
        ' iSyurui is an Integer, so it is inserted as is.
        Dim w As String = String.Format("[FK_プラン_メイン] Like '{0}_{1}_%' And [対象_サービス種類] Like '{2}%'", Replace(iFK_Riyosya, "'", "''"), Replace(iYYYYMM, "'", "''"), iSyurui)
        ado.GetRs_SelectAll("T_予定管理_居宅月間", w)
        Do While Not ado.EOF
            LoadData_Ado(ado)
            For Each fi As FieldInfo In mPublicFieldList
                ' The field name is converted to its DB-name form, so the printed line names the
                ' column rather than the .NET field.
                Dim fName = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.Db名称, fi.Name)
                Select Case fi.FieldType.Name
                    Case "Int32"
                        ' An Int32 field is skipped when mAdo.isNullInt returns True for its
                        ' value. A value of 5 prints as " .Name = 5".
                        If Not mAdo.isNullInt(CInt(fi.GetValue(Me))) Then
                            Debug.WriteLine(String.Format(" .{0} = {1}", fName, fi.GetValue(Me)))
                        End If
                    Case "DateTime"
                        Debug.WriteLine(String.Format(" .{0} = cdate(""{1}"")", fName, fi.GetValue(Me)))
                    Case Else
                        Debug.WriteLine(String.Format(" .{0} = ""{1}""", fName, fi.GetValue(Me)))
                End Select
            Next
            ado.MoveNext()
        Loop

    End Sub
    ''' <summary>
    ''' Projects each weekly row into a new c月間DB_データ carrying only kind, code, code name, office
    ''' and 76 qualification class. It then passes that list to c月間DB_データ's function of the same
    ''' name, so any other field that function reads keeps its default.
    ''' </summary>
    Public Shared Function f_Get76_訪問介護看護_准看護師情報(iデフォルト_資格者区分 As String, iFK_事業所 As String, i週間DBリスト As List(Of c週間DB_データ)) As String
        Dim s As New List(Of c月間DB_データ)
        For Each w週間 In i週間DBリスト
            Dim m As New c月間DB_データ
            With m
                .対象_サービス種類 = w週間.対象_サービス種類
                .対象_サービスコード = w週間.対象_サービスコード
                .対象_サービスコード名称 = w週間.対象_サービスコード名称

                .FK_サービス事業所 = w週間.FK_サービス事業所

                .対象_76_訪問介護看護_資格者区分 = w週間.対象_76_訪問介護看護_資格者区分
            End With
            s.Add(m)
        Next
        Return c月間DB_データ.f_Get76_訪問介護看護_准看護師情報(iデフォルト_資格者区分, iFK_事業所, s)

    End Function

    ''' <summary>
    ''' Repeats passes until a pass finds no overlap. Each pass scans the list from the end, takes
    ''' the first day-service row that has other day-service rows on the same weekday with
    ''' overlapping times, and removes those others while keeping the row itself. For example,
    ''' Monday 9:00-12:00 listed before Monday 10:00-15:00 leaves only the 10:00-15:00 row.
    ''' </summary>
    Private Shared Sub s_delete週間DBデータ_リストの通所系同日重複スケジュール(ioリスト As List(Of c週間DB_データ))
        Dim sameList As New List(Of c週間DB_データ)
        Do
            sameList.Clear()
            Dim f As New cFor(Of c週間DB_データ)(ioリスト, cFor(Of c週間DB_データ).en処理順.最後から)
            For Each data As c週間DB_データ In f
                If data.Is通所系スケジュール Then
                    '同一の場合は消される場合が多い重複にはならない.
                    For Each itr In ioリスト
                        If itr.Is通所系スケジュール Then
                            If data.Equals(itr) Then

                            ElseIf data.対象_曜日 = itr.対象_曜日 Then
                                ' Both ranges are rebuilt on the fixed date 2001/01/01 from their
                                ' hour and minute, so only time of day is compared, not the stored
                                ' dates.
                                Dim sDate As Date = DateJp.CDate("2001/01/01 " & fc.d日付関係.時間HM(data.サービス開始日時))
                                Dim eDate As Date = DateJp.CDate("2001/01/01 " & fc.d日付関係.時間HM(data.サービス終了日時))

                                Dim sDate2 As Date = DateJp.CDate("2001/01/01 " & fc.d日付関係.時間HM(itr.サービス開始日時))
                                Dim eDate2 As Date = DateJp.CDate("2001/01/01 " & fc.d日付関係.時間HM(itr.サービス終了日時))
                                If fc.d日付関係.Isお互いの期間が重なっている(sDate, eDate, sDate2, eDate2) Then
                                    sameList.Add(itr)
                                End If
                            End If
                        End If
                    Next

                    ' The scan stops at the first row with overlaps because removing items from
                    ' ioリスト during the enumeration would break it. Removal happens after the loop,
                    ' and the Do loop then rescans.
                    If 0 < sameList.Count Then Exit For
                End If
            Next

            If 0 < sameList.Count Then
                For i = 0 To sameList.Count - 1
                    ioリスト.Remove(sameList(i))
                Next
            End If
        Loop While 0 < sameList.Count

    End Sub
    ''' <summary>
    ''' Decided by c請求_基本 from the integer kind and the current service code, so it changes after
    ''' Setサービスコード再計算 stores a new code.
    ''' </summary>
    Public ReadOnly Property Is通所系_送迎減算 As Boolean
        Get
            Return c請求_基本.Is通所系_送迎減算(Me.Intサービス種類, Me.対象_サービスコード)
        End Get
    End Property
    ''' <summary>
    ''' Kind 99 is an out-of-insurance service whose registered 通所日付別で表示対象とする flag decides the
    ''' result. Every other kind is decided by c請求_基本 from the kind text.
    ''' </summary>
    Public ReadOnly Property Is通所系スケジュール As Boolean
        Get
            If 99 = Me.Intサービス種類 Then
                Dim dt保険外 As cデータ_登録_保険外サービスBase = get保険外サービス(Me.対象_99_保険外コード)
                Return dt保険外.通所日付別で表示対象とする
            Else
                Return c請求_基本.Is通所系OrNot(Me.対象_サービス種類)
            End If
        End Get
    End Property

    ''' <summary>
    ''' These four members expose the visiting-care and visiting-nursing first-visit add-ons, the
    ''' office and the kind to the first-visit add-on interface.
    ''' </summary>
    ReadOnly Property I初回加算用_訪問介護_初回加算 As String Implements I介護スケジュール_初回加算.I初回加算用_訪問介護_初回加算
        Get
            Return Me.対象_11_初回加算
        End Get
    End Property
    ReadOnly Property I初回加算用_訪問看護_初回加算 As String Implements I介護スケジュール_初回加算.I初回加算用_訪問看護_初回加算
        Get
            Return Me.対象_13_初回加算
        End Get
    End Property

    ReadOnly Property I初回加算用_FK_サービス事業所 As String Implements I介護スケジュール_初回加算.I初回加算用_FK_サービス事業所
        Get
            Return Me.FK_サービス事業所
        End Get
    End Property

    ReadOnly Property I初回加算用_対象_サービス種類 As String Implements I介護スケジュール_初回加算.I初回加算用_対象_サービス種類
        Get
            Return Me.対象_サービス種類
        End Get
    End Property

    ''' <summary>
    ''' Chooses by the first two characters: 11, 61, A1 and A2 return the visiting-care value, 13
    ''' and 63 the visiting-nursing value, and anything else throws. For example, "15" or "" throws
    ''' ArgumentException. GoTo step2 skips the visiting-care Return for the codes not listed in the
    ''' first Select.
    ''' </summary>
    Function I初回加算用_get初回加算_値_byサービス番号(serviceNo As String) As String Implements I介護スケジュール_初回加算.I初回加算用_get初回加算_値_byサービス番号
        Select Case Mid(serviceNo, 1, 2)
            Case "11", "61"
            Case "A1", "A2"
            Case Else
                GoTo step2
        End Select
        Return Me.I初回加算用_訪問介護_初回加算
step2:
        Select Case Mid(serviceNo, 1, 2)
            Case "13", "63"
                Return Me.I初回加算用_訪問看護_初回加算
            Case Else
                Throw New ArgumentException("訪問介護,訪問看護以外のサービス番号が渡されています。")
        End Select

    End Function

    ''' <summary>
    ''' Returns a new list of the same row instances whose integer kind and office equal the
    ''' arguments. A non-empty iFK_利用者 also requires the user to match.
    ''' </summary>
    Public Shared Function f_do指定サービス種類と事業所による週間スケジュール_リスト作成(i週間スケジュール_リスト As List(Of c週間DB_データ), iサービス種類 As Integer, iFK_事業所 As String, is初期加算や減算データは無視する As Boolean, Optional iFK_利用者 As String = "") As List(Of c週間DB_データ)
        Dim wkList As New List(Of c週間DB_データ)
        ' A kind of zero or less, an empty office or a Nothing list returns an empty list, never
        ' Nothing.
        If 0 >= iサービス種類 OrElse "" = iFK_事業所 OrElse i週間スケジュール_リスト Is Nothing Then
            Return wkList
        End If

        For Each todData In i週間スケジュール_リスト
            If iサービス種類 <> todData.Intサービス種類 Then Continue For
            If iFK_事業所 <> todData.FK_サービス事業所 Then Continue For
            If "" <> iFK_利用者 Then
                If iFK_利用者 <> todData.FK_利用者 Then Continue For
            End If
            ' With the ignore flag set, rows marked as separate add-on or reduction entries by
            ' their 種別 value are dropped even when kind and office match.
            If is初期加算や減算データは無視する Then
                ' Kinds 73, 75 and 77 drop 種別 4, 5 and 9. For example, a kind-73 row with 種別 9 is
                ' excluded only when the flag is True.
                If (73 = todData.Intサービス種類 OrElse 75 = todData.Intサービス種類 OrElse 77 = todData.Intサービス種類) Then
                    If (4 = fc.ToInt(todData.対象_7X_小規模多機能_サービス種別, False)) OrElse (5 = fc.ToInt(todData.対象_7X_小規模多機能_サービス種別, False)) OrElse (9 = fc.ToInt(todData.対象_7X_小規模多機能_サービス種別, False)) Then
                        Continue For
                    End If
                End If

                ' Kind 76 drops 種別 4 through 7.
                If 76 = todData.Intサービス種類 Then
                    If (4 = fc.ToInt(todData.対象_7X_小規模多機能_サービス種別, False)) OrElse (5 = fc.ToInt(todData.対象_7X_小規模多機能_サービス種別, False)) Then
                        Continue For
                    ElseIf (6 = fc.ToInt(todData.対象_7X_小規模多機能_サービス種別, False)) OrElse (7 = fc.ToInt(todData.対象_7X_小規模多機能_サービス種別, False)) Then
                        Continue For
                    End If
                End If

                ' Kind 13 drops 種別 2, the same field that Setサービスコード再計算 requires to be 0 before
                ' computing a code.
                If 13 = todData.Intサービス種類 Then
                    If 2 = fc.ToInt(todData.対象_13_サービス種別, False) Then
                        Continue For
                    End If
                End If
            End If
            wkList.Add(todData)
        Next

        Return wkList
    End Function
End Class
