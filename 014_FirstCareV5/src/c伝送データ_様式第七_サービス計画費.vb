''' <summary>
''' Holds one 居宅サービス計画費 record, loads it from a list of field strings by reflection and checks it
''' into a list of error messages. Set項目とエラーチェック fills each public field whose name contains 項番 from
''' the list entry one past its two-digit item number. It then records the form type, sets the 予防
''' flag and runs エラーチェック. エラーチェック rebuilds the private error list from the current field values,
''' and callers read it one message at a time through エラー情報. The 予防 flag has to be set before the
''' check runs, because it decides whether the care manager number is required.
''' </summary>
Public Class c伝送データ_様式第七_サービス計画費
    ' 様式第七-01_01 居宅サービス計画費（Ver4) です

    Public 項番01_交換情報識別番号 As String
    Public 項番02_事業所番号 As String
    Public 項番03_事業所区分コード As String
    Public 項番04_サービス提供年月 As Integer
    Public 項番05_保険者番号 As String
    Public 項番06_単位数単価 As Integer
    Public 項番07_被保険者番号 As String
    Public 項番08_公費負担者番号 As String
    Public 項番09_公費受給者番号 As String
    Public 項番10_被保険者生年月日 As Date
    Public 項番11_性別コード As String
    Public 項番12_要介護状態区分コード As String
    Public 項番13_認定有効期間開始 As Date
    Public 項番14_認定有効期間終了 As Date
    Public 項番15_居宅サービス計画作成依頼届出年月日 As Date
    Public 項番16_サービス計画費_明細番号 As Integer
    Public 項番17_サービスコード As String
    Public 項番18_単位数 As Integer
    Public 項番19_回数 As Integer
    Public 項番20_サービス単位数 As Integer
    Public 項番21_サービス単位数合計 As Integer
    Public 項番22_請求金額 As Integer
    Public 項番23_担当介護支援専門員番号 As String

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
            ' An index outside 0 to Count-1 returns an empty string instead of throwing, so a
            ' caller can read from 0 upward until it gets an empty string.
            If 0 <= Index AndAlso Index < mエラー情報.Count Then
                Return mエラー情報(Index)
            Else
                Return ""
            End If
        End Get
    End Property

#Region " エラーチェック関連"
    Public Sub エラーチェック()
        ' A new list on each call means the result reflects only the current field values;
        ' repeated calls do not pile up messages.
        mエラー情報 = New List(Of String)

        ' The prefix grows in steps: the label, then the Japanese-era month, then the user name
        ' looked up from the insurer and insured numbers. Messages added before the name lookup
        ' carry only the label and the month.
        Dim 利用者情報 As String = "【居宅サービス計画費】"
        Dim 項番 As Integer
        If 0 = Me.項番04_サービス提供年月 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス提供年月が未設定")
            利用者情報 &= "　　  年  月分 "
        Else
            利用者情報 &= FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番04_サービス提供年月), False) & "分 "
        End If

        ' Here the insurer number must be exactly 6 characters and the insured number exactly 10.
        If "" = Me.項番05_保険者番号 OrElse 6 <> Len(Me.項番05_保険者番号) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("Q7") & " 番号：" & Me.項番05_保険者番号)
        End If
        If "" = Me.項番07_被保険者番号 OrElse 10 <> Len(Me.項番07_被保険者番号) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BR") & " 番号：" & Me.項番07_被保険者番号)
        End If
        利用者情報 &= cV4_データ_様式_共通.Get利用者氏名_被保険者番号Dicから(Me.項番05_保険者番号, Me.項番07_被保険者番号)
        If "" = Me.項番01_交換情報識別番号 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF"))
        If "" = Me.項番02_事業所番号 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("D0") & "事業所番号(項番04)未定義エラー")

        Dim 事業所区分コード As Integer = FCLib.fc.ToInt(Me.項番03_事業所区分コード, False)
        If 1 > 事業所区分コード OrElse 事業所区分コード > 7 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BF") & " 事業所区分コード：" & Me.項番03_事業所区分コード)
        End If
        If 0 = Me.項番06_単位数単価 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & "単位数単価(項番06)未定義エラー")

        ' The public-burden rules apply only when a burden number is present. The insured number
        ' must start with H, the burden number must start with 12, and a recipient number must be
        ' given.
        If "" <> Me.項番08_公費負担者番号 AndAlso "H" <> Mid(Me.項番07_被保険者番号, 1, 1) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 生保単独受給者の被保険者番号が、'H'から始まっていない")
        End If

        If "" <> Me.項番08_公費負担者番号 AndAlso "12" <> Mid(Me.項番08_公費負担者番号, 1, 2) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BY") & "公費負担者番号：" & Me.項番08_公費負担者番号)
        End If

        If "" <> Me.項番08_公費負担者番号 AndAlso "" = Me.項番09_公費受給者番号 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("BC"))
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
        If FCLib.mAdo.isNullDate(Me.項番13_認定有効期間開始) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 認定有効期間_開始(項番17)")
        Else
            ' The certification start must come before the first day of the month after the
            ' service month. For 202404 the limit is 2024-05-01, so a start on that day or later
            ' is reported.
            If FCLib.fc.d日付関係.翌月または前月(FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番04_サービス提供年月), 1) <= Me.項番13_認定有効期間開始 Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("PD") & " 認定有効期間_開始が次月以降：" & FCLib.fc.d日付関係.和暦YM(Me.項番13_認定有効期間開始, False))
            End If
        End If
        If FCLib.mAdo.isNullDate(Me.項番14_認定有効期間終了) Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("B0") & " 認定有効期間_終了(項番18)")
        Else
            ' The certification end must not fall before the first day of the service month: for
            ' 202404 an end of 2024-03-31 is reported, and any April date passes.
            If Me.項番14_認定有効期間終了 < FCLib.fc.d日付関係.西暦YM_Int2Date月初(Me.項番04_サービス提供年月) Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("PD") & " 認定有効期間_終了：" & FCLib.fc.d日付関係.和暦YM(Me.項番14_認定有効期間終了, False))
            End If
        End If

        If FCLib.mAdo.isNullDate(Me.項番15_居宅サービス計画作成依頼届出年月日) Then
            ' A missing plan-request date is accepted when the insured number starts with H.
            If Not Mid(Me.項番07_被保険者番号, 1, 1) = "H" Then
                mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 届出年月日(項番15)")
            End If
        End If
        項番 = Me.項番16_サービス計画費_明細番号
        ' Detail number 99 marks the totals row, and zero or any value above 99 is reported. The
        ' unit total and the billed amount are required only on that row.
        If 0 = 項番 OrElse 99 < 項番 Then
            mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 明細番号(項番16)が 01～99の範囲外：" & Me.項番16_サービス計画費_明細番号)
        End If

        If "" = 項番17_サービスコード Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービスコード(項番17)が未設定")

        If 0 = Me.項番18_単位数 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 単位数(項番18)が未設定")

        If 0 = Me.項番19_回数 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 回数(項番19)が未設定")

        If 0 = Me.項番20_サービス単位数 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス単位数(項番20)が未設定")
        If 99 = 項番 AndAlso 0 = Me.項番21_サービス単位数合計 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " サービス単位数合計(項番21)が未設定")
        If 99 = 項番 AndAlso 0 = Me.項番22_請求金額 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 請求金額(項番22)が未設定")
        ' The care manager number may be empty only when the loader has set the 予防 flag.
        If Not mIs予防 AndAlso "" = Me.項番23_担当介護支援専門員番号 Then mエラー情報.Add(利用者情報 & Ver4対応_伝送エラーコード表.Get伝送エラーメッセージ("ZZ") & " 担当介護支援専門員番号(項番23)が未設定")

    End Sub

#End Region
#End Region 'エラーチェック結果 関連

#Region "Genelate"
    Public Sub New()
        mエラー情報 = New List(Of String)

    End Sub

    ''' <summary>
    ''' An empty array means the list is not loaded yet. The property fills it on first use and
    ''' returns the cached array afterwards.
    ''' </summary>
    Private Shared mPublicFieldList() As System.Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList As System.Reflection.FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then
                mPublicFieldList = ((New c伝送データ_様式第七_サービス計画費).GetType).GetFields()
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
                ' Characters 3 and 4 of the name are the item number, offset by one. 項番01 reads
                ' entry 2 and 項番23 reads entry 24, so the list needs at least 25 entries. Because
                ' the index comes from the name, the order of GetFields does not matter.
                val = flds(1 + FCLib.fc.ToInt(Mid(.Name, 3, 2), False))
                If "Int32" = .FieldType.Name Then
                    fi.SetValue(Me, FCLib.fc.ToInt(val, True))
                ElseIf "DateTime" = .FieldType.Name Then
                    ' An 8-digit value such as 20240401 is rewritten as 2024/04/01 before the date
                    ' test. Text that still is not a date stores DateTime.MinValue.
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

        Me.m伝送様式_タイプ = FCLib.en.伝送様式_タイプ.第七_居宅サービス計画費

        ' Entry 2 is the value just loaded into 項番01_交換情報識別番号, and this is the only place the flag
        ' is set.
        If "8125" = flds(2) Then
            mIs予防 = True
        End If
        エラーチェック()

    End Sub

#End Region

End Class
