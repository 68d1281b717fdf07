''' <summary>
''' Holds one 給付管理票 record, loads it from a list of field strings by reflection and checks it into a
''' list of error messages. Set項目とエラーチェック assigns each 項番 field from the list entry one past its
''' two-digit item number, records the form type and then runs エラーチェック. エラーチェック rebuilds the error
''' list from the current field values. It applies one set of rules to ordinary detail rows and
''' another to the totals row, whose line number is 99. Callers read the results through エラー情報,
''' which returns an empty string past the last message.
''' </summary>
Public Class c伝送データ_様式第十一_給付管理票
    ' 様式第十一 給付管理票


    Public 項番01_交換情報識別番号 As String
    Public 項番02_対象年月 As Integer
    Public 項番03_保険者番号 As String
    Public 項番04_事業所番号 As String
    Public 項番05_給付管理票情報作成区分コード As String
    Public 項番06_給付管理票作成年月日 As Date
    Public 項番07_給付管理票種別区分コード As String
    Public 項番08_給付管理票明細行番号 As Integer
    Public 項番09_被保険者番号 As String
    Public 項番10_被保険者生年月日 As Date
    Public 項番11_性別コード As String
    Public 項番12_要介護状態区分コード As String
    ''' <summary>
    ''' The limit period start and end are integer year-months such as 202404, not dates, so the
    ''' checks convert them or compare them as numbers.
    ''' </summary>
    Public 項番13_限度額適用期間開始 As Integer
    Public 項番14_限度額適用期間終了 As Integer
    Public 項番15_支給限度額 As Integer
    Public 項番16_居宅サービス計画作成区分コード As String
    Public 項番17_サービス事業所番号 As String
    Public 項番18_サービス識別コード As String
    Public 項番19_サービス種類コード As String
    Public 項番20_給付計画単位数 As Integer
    Public 項番21_限度額管理期間における前月までの給付計画日数 As Integer
    Public 項番22_指定サービス分小計 As Integer
    Public 項番23_基準該当サービス分小計 As Integer
    Public 項番24_給付計画合計単位数 As Integer
    Public 項番25_担当介護支援専門員番号 As String
    Public 項番26_委託先の居宅介護支援事業所番号 As String
    Public 項番27_委託先の担当介護支援専門員番号 As String

#Region " エラーチェック結果 関連"
    Private mエラー情報 As List(Of String)
    Private m伝送様式_タイプ As FCLib.en.伝送様式_タイプ
    Private mIs予防 As Boolean
    ''' <summary>
    ''' エラーチェック結果
    ''' </summary>
    ''' <param name="Index">0～エラーコレクションの数－１まで で指定</param>
    ''' <value>String</value>
    ''' <returns>エラーの場合にエラーコード＋メッセージを返します。エラーの無い場合はString.Emptyを返します。</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property エラー情報(ByVal Index As Integer) As String
        Get
            ' An out-of-range index returns an empty string rather than throwing.
            If 0 <= Index AndAlso Index < mエラー情報.Count Then
                Return mエラー情報(Index)
            Else
                Return ""
            End If
        End Get
    End Property

#Region " エラーチェック関連"
    Public Sub エラーチェック()
        ' The list is replaced on every call, so earlier results are discarded.
        mエラー情報 = New List(Of String)

        ' The prefix gains the Japanese-era month and then the user name. Messages added before
        ' the name lookup lack the name.
        Dim 利用者情報 As String = "【給付管理票】"
        Dim 項番 As Integer
        If 0 = Me.項番02_対象年月 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス提供年月が未設定")
            利用者情報 &= "　　  年  月分 "
        Else
            利用者情報 &= FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番02_対象年月), False) & "分 "
        End If

        ' Here the insurer number must be exactly 8 characters, while the 居宅サービス計画費 check requires
        ' 6. The office number must be exactly 10.
        If "" = Me.項番03_保険者番号 OrElse 8 <> Len(Me.項番03_保険者番号) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("Q7") & " 番号：" & Me.項番03_保険者番号)
        End If
        If "" = Me.項番09_被保険者番号 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 被保険者番号(項番09)")
        End If
        利用者情報 &= cV4_データ_様式_共通.Get利用者氏名_被保険者番号Dicから(Me.項番03_保険者番号, Me.項番09_被保険者番号)
        If "" = Me.項番01_交換情報識別番号 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF"))
        If "" = Me.項番04_事業所番号 OrElse 10 <> Len(Me.項番04_事業所番号) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BR") & " 番号：" & Me.項番04_事業所番号)
        End If

        Dim コード As Integer = FCLib.fc.ToInt(Me.項番05_給付管理票情報作成区分コード, False)
        ' The creation code must convert to an integer from 1 to 3.
        If 1 > コード OrElse コード > 3 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 給付管理票情報作成区分コード：" & Me.項番05_給付管理票情報作成区分コード)
        End If
        If FCLib.mAdo.isNullDate(Me.項番06_給付管理票作成年月日) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 給付管理票作成年月日(項番06)未定義エラー")
        End If
        コード = FCLib.fc.ToInt(Me.項番07_給付管理票種別区分コード, False)
        ' Both bounds are 3, so only a code that converts to exactly 3 passes; 1 or 2 is reported.
        If 3 > コード OrElse コード > 3 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 給付管理票種別区分コード：" & Me.項番07_給付管理票種別区分コード)
        End If

        項番 = Me.項番08_給付管理票明細行番号
        If 0 = 項番 OrElse 99 < 項番 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 明細番号(項番08)が 01～99の範囲外：" & Me.項番08_給付管理票明細行番号)
        End If

        If FCLib.mAdo.isNullDate(Me.項番10_被保険者生年月日) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 生年月日(項番13)")
        End If

        If "" = Me.項番11_性別コード Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B2") & " 性別が不正：" & Me.項番11_性別コード)
        End If

        If "" = Me.項番12_要介護状態区分コード Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 要介護度(項番15)")
        End If
        '要支援1        呼出番号12
        '要支援2        呼出番号13
        '要介護1        呼出番号11
        '要介護2        呼出番号21
        '要介護3        呼出番号22
        '要介護4        呼出番号23
        '要介護5        呼出番号24
        '過誤要介護      呼出番号25
        If "12" <> Me.項番12_要介護状態区分コード AndAlso
            "13" <> Me.項番12_要介護状態区分コード AndAlso
            "11" <> Me.項番12_要介護状態区分コード AndAlso
            "21" <> Me.項番12_要介護状態区分コード AndAlso
            "22" <> Me.項番12_要介護状態区分コード AndAlso
            "23" <> Me.項番12_要介護状態区分コード AndAlso
            "24" <> Me.項番12_要介護状態区分コード AndAlso
            "25" <> Me.項番12_要介護状態区分コード Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("QA") & " 要介護度が不正：" & Me.項番12_要介護状態区分コード)
        End If
        ' Zero or a negative value counts as missing. Otherwise the start becomes the first day of
        ' its month and must come before the first of the month after 対象年月: with 対象年月 202404, a
        ' start of 202405 is reported.
        If 0 >= Me.項番13_限度額適用期間開始 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 限度額適用期間開始(項番13)")
        Else
            If FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番02_対象年月), 1) <= FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番13_限度額適用期間開始) Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("PD") & " 限度額適用期間_開始が次月以降：" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番13_限度額適用期間開始), False))
            End If
        End If
        If 0 >= Me.項番14_限度額適用期間終了 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 限度額適用期間終了(項番14)")
        Else
            ' Both values are YYYYMM integers, so a plain numeric comparison orders them: an end
            ' of 202403 against 202404 is reported.
            If Me.項番14_限度額適用期間終了 < Me.項番02_対象年月 Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("PD") & " 限度額適用期間_終了：" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番14_限度額適用期間終了), False))
            End If
        End If

        If 99 = 項番 Then
            If 0 = Me.項番15_支給限度額 Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & "支給限度額(項番15)未定義エラー")
            End If
        End If
        コード = FCLib.fc.ToInt(Me.項番16_居宅サービス計画作成区分コード, False)
        ' The plan-creation code must convert to 1 through 3. The totals-row checks later compare
        ' the raw text with "1" and "3", so only those exact strings trigger the care-manager
        ' requirements.
        If 1 > コード OrElse コード > 3 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 居宅サービス計画作成区分コード：" & Me.項番16_居宅サービス計画作成区分コード)
        End If

        If 99 <> 項番 Then
            If "" = Me.項番17_サービス事業所番号 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 事業所番号(項番04)")

            コード = FCLib.fc.ToInt(Me.項番18_サービス識別コード, False)
            ' The service identification code must convert to 1 through 5.
            If 1 > コード OrElse コード > 5 Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " サービス識別コード：" & Me.項番18_サービス識別コード)
            End If

            コード = FCLib.fc.ToInt(Me.項番19_サービス種類コード, False)
            ' AndAlso binds tighter than OrElse, so each pair forms a range. The accepted kinds
            ' are 11–17, 21–26, 38–39, 61–67 and 71–75: 15 passes and 18 falls to the Else branch
            ' and is reported.
            If 11 <= コード AndAlso コード <= 17 OrElse
                21 <= コード AndAlso コード <= 26 OrElse
                38 <= コード AndAlso コード <= 39 OrElse
                61 <= コード AndAlso コード <= 67 OrElse
                71 <= コード AndAlso コード <= 75 Then

            Else
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 不正なサービス種類：" & FCLib.fc.ToInt(Me.項番19_サービス種類コード, False))
            End If
            ' Every non-totals row needs positive plan units.
            If 0 >= Me.項番20_給付計画単位数 Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 給付計画単位数(項番20)")
            End If
        End If
        If 99 = 項番 Then
            ' The totals row must carry a positive total unit count.
            If 0 >= Me.項番24_給付計画合計単位数 Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 給付計画合計単位数(項番24)")
            End If

            ' Plan code "1" requires the row's own care manager number.
            If "1" = Me.項番16_居宅サービス計画作成区分コード AndAlso "" = Me.項番25_担当介護支援専門員番号 Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 担当介護支援専門員番号(項番25)")
            End If
            ' For plan code "3" the entrusted office and care manager numbers are converted to
            ' integers, so an empty or zero value is reported. Both checks are skipped when
            ' FCLib.fc.Is小規模多機能版_認証済み is true.
            If "3" = Me.項番16_居宅サービス計画作成区分コード AndAlso 0 = FCLib.fc.ToInt(Me.項番26_委託先の居宅介護支援事業所番号, False) Then
                If Not FCLib.fc.Is小規模多機能版_認証済み Then
                    mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 委託先の居宅介護支援事業所番号(項番26)")
                End If
            End If
            If "3" = Me.項番16_居宅サービス計画作成区分コード AndAlso 0 = FCLib.fc.ToInt(Me.項番27_委託先の担当介護支援専門員番号, False) Then
                If Not FCLib.fc.Is小規模多機能版_認証済み Then
                    mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 委託先の担当介護支援専門員番号(項番27)")
                End If
            End If
        End If
    End Sub

#End Region
#End Region 'エラーチェック結果 関連


#Region "Genelate"

    Public Sub New()
        mエラー情報 = New List(Of String)

    End Sub

    ''' <summary>
    ''' The array is empty until first use. The property then caches the public fields once and
    ''' shares them across all instances.
    ''' </summary>
    Private Shared mPublicFieldList() As System.Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList As System.Reflection.FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then
                mPublicFieldList = ((New c伝送データ_様式第十一_給付管理票).GetType).GetFields()
            End If

            Return mPublicFieldList
        End Get
    End Property

    Public Sub Set項目とエラーチェック(i出力データList As List(Of String))
        Dim flds As List(Of String) = i出力データList
        Dim fi As Reflection.FieldInfo
        Dim val As String

        For Each fi In MyPublicFieldList
            With fi
                If 0 = InStr(.Name, "項番") Then
                    Continue For
                End If
                ' The two digits after 項番 give the item number plus one as the list index, so 項番27
                ' reads entry 28. The list needs at least 29 entries, and the field order from
                ' GetFields does not matter.
                val = flds(1 + FCLib.fc.ToInt(Mid(.Name, 3, 2), False))
                If "Int32" = .FieldType.Name Then
                    fi.SetValue(Me, FCLib.fc.ToInt(val, True))
                ElseIf "DateTime" = .FieldType.Name Then
                    ' An 8-digit value such as 20240401 becomes 2024/04/01 before the date test. A
                    ' value that fails the test stores DateTime.MinValue.
                    If IsNumeric(val) AndAlso 8 = Len(val) Then
                        val = Mid(val, 1, 4) & "/" & Mid(val, 5, 2) & "/" & Mid(val, Len(val) - 1, 2)
                    End If
                    If DateJpModule.IsDate(val) Then
                        fi.SetValue(Me, FCLib.DateJp.CDate(val))
                    Else
                        fi.SetValue(Me, DateTime.MinValue)
                    End If
                Else
                    fi.SetValue(Me, val)
                End If

            End With
        Next

        ' Unlike the 居宅サービス計画費 loader, this one sets no 予防 flag before the check runs.
        Me.m伝送様式_タイプ = FCLib.en.伝送様式_タイプ.第十一_給付管理票

        エラーチェック()

    End Sub

#End Region


End Class
