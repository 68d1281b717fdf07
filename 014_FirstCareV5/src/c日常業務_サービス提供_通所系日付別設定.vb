' Builds the per-day display strings that a day-service listing shows for one user: bathing,
' functional training, meals and snacks, fluid intake and excretion. Every member reads records
' through the f_Find lookups keyed by 利用者キャッシュ.PK_Key, and some lookups are also narrowed to
' 対象年月日, so both fields must be set before any member is read; a Nothing 利用者キャッシュ raises
' NullReferenceException. The bathing and meal members use the last record of the returned list,
' the training members use the first training record, and the fluid and excretion members go
' through every record. Results with several parts are joined with vbCr so that each part lands on
' its own line. The fluid and excretion summary getters also fill the two tooltip fields as a side
' effect, so those getters must run before the tooltips are read.
Option Strict Off
Option Explicit On

Imports System.Linq
Imports FCLib
Imports FirstCareV5.fcDataTable


Partial Public Class c日常業務_サービス提供_通所系日付別設定
    Inherits c一覧表示_基本クラス

    Partial Public Class c通所系日付別設定DataSet

        ''' <summary>
        ''' Filled by the 食事摂取記録_水分 getter with one line per fluid record; 食事摂取記録_水分_回数 and
        ''' 食事摂取記録_水分_摂取量 clear it without rebuilding it.
        ''' </summary>
        Public ツールチップ_食事摂取記録_水分 As String

        ''' <summary>
        ''' Filled by the 排泄記録_尿__便 getter with one line per excretion record; it stays empty when
        ''' that getter finds no records.
        ''' </summary>
        Public ツールチップ_排泄記録_尿__便 As String

        ''' <summary>
        ''' Supplies PK_Key, the user key passed to every record lookup in this class.
        ''' </summary>
        Public 利用者キャッシュ As cCashRiyosya

        ''' <summary>
        ''' Day passed to the dated lookups. The meal-line properties, f_食事摂取記録_おやつ_Forお便りノート,
        ''' 食事摂取記録_水分, 排泄記録_尿__便 and f_Get入浴記録_印刷用_入浴方法 use lookups that do not receive it.
        ''' </summary>
        Public 対象年月日 As Date

        ''' <summary>
        ''' Schedule row whose 対象_15_機能訓練 or 対象_78_機能訓練 column the 機能訓練記録 getter reads; that getter
        ''' checks it for Nothing before use.
        ''' </summary>
        Public 実績スケジュール As c月間DB_データ

        ''' <summary>
        ''' Returns three vbCr-separated lines for printing, taken from the last record of the
        ''' undated bathing lookup: a text cut to i文字数 half-width characters, the word 実施 or 未実施,
        ''' and the time. With no record it returns an empty string.
        ''' </summary>
        Public Function f_Get入浴記録_印刷用_入浴方法(i文字数 As Integer, is文末に三点リーダーあり As Boolean) As String
            Dim ret As String = ""
            Dim wList As List(Of cデータ_入浴記録) = Me.f_Find入浴記録リスト(Me.利用者キャッシュ.PK_Key)
            If 0 < wList.Count Then
                Dim w入浴記録 As cデータ_入浴記録 = wList(wList.Count - 1)
                ' A non-empty 時間帯 wins over the formatted 入浴時刻. IIf evaluates both arguments, so
                ' 時間HM is called even when 時間帯 is used.
                Dim w入浴時刻 As String = CStr(IIf(w入浴記録.時間帯 <> "", w入浴記録.時間帯, FCLib.fc.d日付関係.時間HM(w入浴記録.入浴時刻, False)))
                ' InStr returns 0 when 未実施 is absent, so any 入浴実施 value containing it takes the
                ' memo branch. The memo goes through Mid_指定文字直前まで with vbCr before the half-width
                ' cut; the method text is cut directly.
                If 0 < InStr(w入浴記録.入浴実施, "未実施") Then
                    ' 未実施の場合は最終記録のメモを取得
                    ret = FCLib.fc.s文字関係.Mid_半角文字数指定(FCLib.fc.s文字関係.Mid_指定文字直前まで(w入浴記録.メモ, vbCr), i文字数, is文末に三点リーダーあり) + vbCr + "未実施" + vbCr + w入浴時刻
                Else
                    ' 実施の場合は最終記録の入浴方法を取得
                    ret = FCLib.fc.s文字関係.Mid_半角文字数指定(w入浴記録.入浴方法, i文字数, is文末に三点リーダーあり) + vbCr + "実施" + vbCr + w入浴時刻
                End If
            End If
            Return ret
        End Function


        ''' <summary>
        ''' 1.利用者に対して 当日の入浴記録を取得 2.記録があれば　最終記録の入浴方法を返す。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function 入浴記録_入浴方法() As String
            ' Unlike f_Get入浴記録_印刷用_入浴方法, this lookup is narrowed to 対象年月日, and the last entry of
            ' the returned list is the one reported.
            Dim wList As List(Of cデータ_入浴記録) = Me.f_Find入浴記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, False)
            If 0 < wList.Count Then
                Dim 入浴 As cデータ_入浴記録 = wList(wList.Count - 1)
                入浴記録_入浴方法 = 入浴.入浴方法
            Else
                入浴記録_入浴方法 = String.Empty
            End If
        End Function


        ''' <summary>
        ''' 1.利用者に対して 当日の入浴記録を取得 2.記録があれば　最終記録の入浴実施を返す。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function 入浴記録_実施状況() As String
            Dim wList As List(Of cデータ_入浴記録) = Me.f_Find入浴記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, False)
            If 0 < wList.Count Then
                Dim 入浴 As cデータ_入浴記録 = wList(wList.Count - 1)
                入浴記録_実施状況 = 入浴.入浴実施
            Else
                入浴記録_実施状況 = String.Empty
            End If
        End Function


        ''' <summary>
        ''' 1.利用者に対して 当日の入浴記録を取得 2.記録があれば　最終記録の入浴時刻を返す
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function 入浴記録_時刻() As String
            Dim wList As List(Of cデータ_入浴記録) = Me.f_Find入浴記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, False)
            If 0 < wList.Count Then
                Dim 入浴 As cデータ_入浴記録 = wList(wList.Count - 1)
                ' Same time rule as the print method: 時間帯 when non-empty, otherwise 入浴時刻 formatted
                ' by 時間HM.
                Dim 入浴時刻 As String = CStr(IIf(入浴.時間帯 <> "", 入浴.時間帯, FCLib.fc.d日付関係.時間HM(入浴.入浴時刻, False)))
                入浴記録_時刻 = 入浴時刻
            Else
                入浴記録_時刻 = String.Empty
            End If
        End Function


        ''' <summary>
        ''' 1.利用者に対して 機能訓練記録情報を取得 2.記録があれば　最終記録の機能訓練加算を返す。
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property 機能訓練記録() As String
            Get
                機能訓練記録 = "---"

                ' The getter always returns three vbCr-joined lines: the 加算 label, the 中止/実施 line
                ' and the 予定 line. Either of the last two may be empty.
                Dim w訓練加算 As String = ""
                Dim w訓練中止 As String = ""
                Dim w訓練予定 As String = ""

                If "65" = Me.f_Getサービス種類Str OrElse
                 請求Utility.isサービス種類_A5A6A7A8(Me.f_Getサービス種類Str) Then

                    機能訓練記録 = "---"

                ElseIf "16" = Me.f_Getサービス種類Str OrElse
                 "66" = Me.f_Getサービス種類Str Then

                    機能訓練記録 = "---"

                Else

                    If (実績スケジュール Is Nothing) Then
                        機能訓練記録 = "(実績なし)"
                    Else
                        If "78" = Me.f_Getサービス種類Str Then
                            ' サービス種類78 は項目名が異なる点に注意
                            If (fc.ToInt(実績スケジュール.対象_78_機能訓練) <= 1) Then
                                機能訓練記録 = "訓練加算なし"
                            Else
                                機能訓練記録 = Mid(実績スケジュール.対象_78_機能訓練, 3)
                            End If
                        Else
                            If (fc.ToInt(実績スケジュール.対象_15_機能訓練) <= 1) Then
                                機能訓練記録 = "訓練加算なし"
                            Else
                                機能訓練記録 = Mid(実績スケジュール.対象_15_機能訓練, 3)
                                If "あり" = 機能訓練記録 Then
                                    機能訓練記録 = "訓練加算あり"
                                End If
                            End If
                        End If
                    End If


                End If

                ' From here the label comes from the first training record of 対象年月日. With no such
                ' record it becomes 訓練計画なし and both count lines stay empty.
                Dim wList_機能訓練記録01 As List(Of cデータ_機能訓練記録01_基本) = Me.f_Find機能訓練記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日)
                Dim wList_機能訓練計画書 As List(Of cデータ_提供サービス計画_機能訓練計画01_基本) = Me.f_Find機能訓練計画書リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日)
                If 0 = wList_機能訓練記録01.Count Then
                    機能訓練記録 = "訓練計画なし"
                    w訓練加算 = ""
                    w訓練予定 = ""
                Else
                    機能訓練記録 = Mid(wList_機能訓練記録01(0).機能訓練加算を算定, 3)

                    ' Mid(…, 3) keeps the stored 機能訓練加算を算定 value from its third character on. For
                    ' service types 15, 72, 74 and 78, an empty remainder shows ---, なし or あり
                    ' become 訓練加算なし or 訓練加算あり, and any other text passes through. Every other
                    ' service type shows ---.
                    If "15" = Me.f_Getサービス種類Str OrElse
                      "72" = Me.f_Getサービス種類Str OrElse
                      "74" = Me.f_Getサービス種類Str OrElse
                      "78" = Me.f_Getサービス種類Str Then
                        If "" = 機能訓練記録 Then
                            機能訓練記録 = "---"
                        ElseIf "なし" = 機能訓練記録 OrElse
                         "あり" = 機能訓練記録 Then
                            機能訓練記録 = "訓練加算" + 機能訓練記録
                        End If
                    Else
                        機能訓練記録 = "---"
                    End If


                    '予定 中止 実施 をカウント
                    Dim w中止数 As Integer = 0
                    Dim w予定数 As Integer = 0
                    Dim w実施数 As Integer = 0
                    ' A detail with status 2 is counted under 実施 and one with status 3 under 中止;
                    ' any other status adds to neither.
                    For Each w機能訓練項目 As cデータ_機能訓練記録02_詳細 In wList_機能訓練記録01(0)._p詳細02データ_リスト
                        If 2 = fc.ToInt(w機能訓練項目.実施状況) Then
                            w実施数 = w実施数 + 1
                        ElseIf 3 = fc.ToInt(w機能訓練項目.実施状況) Then
                            w中止数 = w中止数 + 1
                        End If
                    Next w機能訓練項目
                    w予定数 = wList_機能訓練記録01(0)._p詳細02データ_リスト.Count

                    ' With an empty 更新キー and at least one detail row, only the 予定 line is filled.
                    ' Otherwise, including for a record with no details, the 中止/実施 line is also
                    ' shown, and with no details it reads 中止:0 実施:0.
                    If "" = wList_機能訓練記録01(0).更新キー AndAlso
                       0 < wList_機能訓練記録01(0)._p詳細02データ_リスト.Count Then
                        If 1 <= wList_機能訓練計画書.Count Then
                            w訓練予定 = String.Format("予定:{0}", wList_機能訓練計画書(0).mListデータ_詳細.Count)
                        End If
                        w訓練中止 = ""
                    Else
                        ' Example: with 更新キー set, details with statuses 2, 2 and 3, and a first
                        ' plan holding 4 details, the getter yields 訓練加算あり (when the stored value
                        ' from its third character is あり), then 中止:1 実施:2, then 予定:4, one per
                        ' line.
                        If 1 <= wList_機能訓練計画書.Count Then
                            w訓練予定 = String.Format("予定:{0}", wList_機能訓練計画書(0).mListデータ_詳細.Count)
                        End If
                        w訓練中止 = String.Format("中止:{0} 実施:{1}", w中止数, w実施数)
                    End If
                End If

                機能訓練記録 = 機能訓練記録 + vbCr + w訓練中止 + vbCr + w訓練予定
            End Get
        End Property


        ''' <summary>
        ''' 機能訓練記録の最初の行にかかれている、「あり」「なし」などの項目。この値で対象加算できる
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function 機能訓練_加算の値() As String
            ' Reading 機能訓練記録 reruns all of its lookups; only its first line is used here.
            Dim w行列 = Split(機能訓練記録, vbCr)
            ' A day without a training record maps to 加減算マーク_対象外. Any other first line, such as
            ' 訓練加算あり or ---, is returned as is.
            If w行列(0) = "訓練計画なし" Then
                Return Me.加減算マーク_対象外
            Else
                Return w行列(0)
            End If
        End Function

        ''' <summary>
        ''' Returns "0" when the day has no training record. When a record exists, it returns the
        ''' detail count of the first plan for the day, or an empty string when there is no plan.
        ''' </summary>
        Public Function 機能訓練_予定数() As String
            Dim wList_機能訓練記録01 As List(Of cデータ_機能訓練記録01_基本) = Me.f_Find機能訓練記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日)
            Dim wList_機能訓練計画書 As List(Of cデータ_提供サービス計画_機能訓練計画01_基本) = Me.f_Find機能訓練計画書リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日)
            If 0 = wList_機能訓練記録01.Count Then
                Return "0"
            Else
                Dim w訓練予定 As String = ""
                If "" = wList_機能訓練記録01(0).更新キー AndAlso
                   0 < wList_機能訓練記録01(0)._p詳細02データ_リスト.Count Then
                    If 1 <= wList_機能訓練計画書.Count Then
                        w訓練予定 = wList_機能訓練計画書(0).mListデータ_詳細.Count.ToString
                    End If
                Else
                    If 1 <= wList_機能訓練計画書.Count Then
                        w訓練予定 = wList_機能訓練計画書(0).mListデータ_詳細.Count.ToString
                    End If
                End If
                Return w訓練予定
            End If
        End Function


        ''' <summary>
        ''' Counts the first training record's detail rows with status 3, the same rule as the 中止
        ''' figure in 機能訓練記録; returns "0" when the day has no record.
        ''' </summary>
        Public Function 機能訓練_中止数() As String

            Dim wList_機能訓練記録01 As List(Of cデータ_機能訓練記録01_基本) = Me.f_Find機能訓練記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日)
            If 0 < wList_機能訓練記録01.Count Then
                Dim w訓練予定 As Integer = 0
                For Each w機能訓練項目 As cデータ_機能訓練記録02_詳細 In wList_機能訓練記録01(0)._p詳細02データ_リスト
                    If 3 = fc.ToInt(w機能訓練項目.実施状況) Then
                        w訓練予定 = w訓練予定 + 1
                    End If
                Next w機能訓練項目
                Return w訓練予定.ToString
            Else
                Return "0"
            End If
        End Function


        ''' <summary>
        ''' Counts the first training record's detail rows with status 2, the same rule as the 実施
        ''' figure in 機能訓練記録; returns "0" when the day has no record.
        ''' </summary>
        Public Function 機能訓練_実施数() As String
            Dim wList_機能訓練記録01 As List(Of cデータ_機能訓練記録01_基本) = Me.f_Find機能訓練記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日)
            If 0 < wList_機能訓練記録01.Count Then
                Dim w訓練予定 As Integer = 0
                For Each w機能訓練項目 As cデータ_機能訓練記録02_詳細 In wList_機能訓練記録01(0)._p詳細02データ_リスト
                    If 2 = fc.ToInt(w機能訓練項目.実施状況) Then
                        w訓練予定 = w訓練予定 + 1
                    End If
                Next w機能訓練項目
                Return w訓練予定.ToString
            Else
                Return "0"
            End If
        End Function


        ''' <summary>
        ''' The meal-line properties use the undated lookup for the category name they pass: main
        ''' meals give four lines and snacks give two.
        ''' </summary>
        Public ReadOnly Property 食事摂取記録_朝食() As String
            Get
                Return Me.f_edit食事_主食など("朝食")
            End Get
        End Property


        Public ReadOnly Property 食事摂取記録_amおやつ() As String
            Get
                Return Me.f_edit食事_おやつ("amおやつ")
            End Get
        End Property


        Public ReadOnly Property 食事摂取記録_昼食() As String
            Get
                Return Me.f_edit食事_主食など("昼食")
            End Get
        End Property


        Public ReadOnly Property 食事摂取記録_pmおやつ() As String
            Get
                Return Me.f_edit食事_おやつ("pmおやつ")
            End Get
        End Property


        Public ReadOnly Property 食事摂取記録_夕食() As String
            Get
                Return Me.f_edit食事_主食など("夕食")
            End Get
        End Property

        ''' <summary>
        ''' Builds the snack text for the contact notebook from every record of the undated おやつ
        ''' lookup. A 食事摂取_区分 starting with am fills the 午前 part and any other value fills the 午後
        ''' part, and the last record of each kind wins.
        ''' </summary>
        Public Function f_食事摂取記録_おやつ_Forお便りノート() As String

            Dim wList As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, "おやつ")

            If 0 = wList.Count Then
                Return ""
            End If

            Dim w午前おやつ As String = ""
            Dim w午後おやつ As String = ""
            For w検索 As Integer = 0 To wList.Count - 1
                If "am" = Mid(wList(w検索).食事摂取_区分, 1, 2) Then
                    w午前おやつ = "午前：" + wList(w検索).おやつ_おやつ + "%"
                Else
                    w午後おやつ = "午後：" + wList(w検索).おやつ_おやつ + "%"
                End If
            Next w検索

            ' A space separates the two parts only when both of them exist.
            If "" <> w午前おやつ AndAlso "" <> w午後おやつ Then
                w午後おやつ = " " + w午後おやつ
            End If


            Dim wCount As Integer = wList.Count
            Dim w合計量 As Integer = 0
            ' Drink amounts from all snack records are summed through fc.ToInt. Example: an am
            ' record with 80 and 100 and a pm record with 50 and 150 give 午前：80% 午後：50% on the
            ' first line and おやつ水分：250ml on the second.
            For Each w食事摂取 As cデータ_食事摂取 In wList
                w合計量 = w合計量 + fc.ToInt(w食事摂取.おやつ_飲み物)
            Next w食事摂取

            Return w午前おやつ + w午後おやつ + vbCr + "おやつ水分：" & w合計量 & "ml"
        End Function

        ''' <summary>
        ''' 水分量合計 は 内部処理用なので  単位付き文字 も 単位無し文字 も 両方表示する必要がある
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public ReadOnly Property 食事摂取記録_水分() As String
            Get
                ツールチップ_食事摂取記録_水分 = ""
                ' The tooltip is reset first, so when there are no records it stays empty and the
                ' result is empty too.
                Dim wList As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, "水分")
                If 0 = wList.Count Then
                    Return ""
                End If
                Dim wCount As Integer = wList.Count
                Dim w合計量 As Integer = 0
                For Each w食事摂取 As cデータ_食事摂取 In wList
                    w合計量 = w合計量 + fc.ToInt(w食事摂取.その他水分摂取_水分)
                    ' Each record adds one vbCr-separated tooltip line: the time from 時間HM, the
                    ' amount passed through To文字列_半角文字数桁固定 with width 3, then ml and the 内容 text.
                    If "" <> ツールチップ_食事摂取記録_水分 Then
                        ツールチップ_食事摂取記録_水分 = ツールチップ_食事摂取記録_水分 + vbCr
                    End If
                    ツールチップ_食事摂取記録_水分 = ツールチップ_食事摂取記録_水分 + _
                        "" + fc.d日付関係.時間HM(w食事摂取.その他水分摂取_時刻) + " " + _
                        fc.s文字関係.To文字列_半角文字数桁固定(w食事摂取.その他水分摂取_水分, 3, True) + "ml " + w食事摂取.その他水分摂取_内容
                Next w食事摂取

                ' Example: two records of 200 and 150 give 2回 and 350ml on separate lines.
                Return wCount & "回" & vbCr & w合計量 & "ml"


            End Get
        End Property


        ''' <summary>
        ''' Uses the dated lookup, unlike the 食事摂取記録_水分 getter. It clears the tooltip without
        ''' rebuilding it, so calling it after that getter empties the tooltip.
        ''' </summary>
        Public Function 食事摂取記録_水分_回数(is単位 As Boolean) As String
            ツールチップ_食事摂取記録_水分 = ""
            Dim wList As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日, "水分")
            If 0 = wList.Count Then
                Return ""
            End If
            Dim wCount As Integer = wList.Count
            If is単位 Then
                Return wCount & "回"
            Else
                ' Under Option Strict Off, the Integer count is converted to text on return.
                Return wCount
            End If
        End Function

        Public Function 食事摂取記録_水分_摂取量(is単位 As Boolean) As String
            ツールチップ_食事摂取記録_水分 = ""
            ' Sums each fluid record's その他水分摂取_水分 through fc.ToInt for 対象年月日. Like the count
            ' function, it leaves the tooltip empty.
            Dim wList As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日, "水分")
            If 0 = wList.Count Then
                Return ""
            End If
            Dim w合計量 As Integer = 0
            For Each w食事摂取 As cデータ_食事摂取 In wList
                w合計量 = w合計量 + fc.ToInt(w食事摂取.その他水分摂取_水分)
            Next w食事摂取

            If is単位 Then
                Return w合計量 & "ml"
            Else
                Return w合計量
            End If
        End Function


        ''' <summary>
        ''' Formats the last record of the undated lookup as four vbCr-separated lines, for 主食, 副食,
        ''' 汁物 and お茶類 in that order.
        ''' </summary>
        Private Function f_edit食事_主食など(i食事区分 As String) As String
            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, i食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            wComboDataあり = False
            ' Each stored key is matched against the shared ComboData list by 内部キー. A match prints
            ' the first display text; otherwise the raw stored value is printed after the label.
            For Each w主食 As cComboData In cデータ_食事摂取.ComboData_食事_主食
                If w主食.内部キー = w食事摂取.食事_主食 Then
                    ret = ret + "主食 " + w主食.表示テキスト情報(0).表示テキスト
                    wComboDataあり = True
                    Exit For
                End If
            Next
            If Not wComboDataあり Then
                ret = ret + "主食 " + w食事摂取.食事_主食
            End If
            ret = ret + vbCr
            wComboDataあり = False
            For Each w副食 As cComboData In cデータ_食事摂取.ComboData_食事_副食
                If w副食.内部キー = w食事摂取.食事_副食 Then
                    ret = ret + "副食 " + w副食.表示テキスト情報(0).表示テキスト
                    wComboDataあり = True
                    Exit For
                End If
            Next
            If Not wComboDataあり Then
                ret = ret + "副食 " + w食事摂取.食事_副食
            End If
            ret = ret + vbCr
            wComboDataあり = False
            For Each w汁物 As cComboData In cデータ_食事摂取.ComboData_食事_汁物
                If w汁物.内部キー = w食事摂取.食事_汁物 Then
                    ret = ret + "汁物 " + w汁物.表示テキスト情報(0).表示テキスト
                    wComboDataあり = True
                    Exit For
                End If
            Next
            ' Only the 汁物 and お茶類 fallbacks append ml; for example, a raw 汁物 value of 150 that is
            ' not in the list shows 汁物 150ml.
            If Not wComboDataあり Then
                ret = ret + "汁物 " + w食事摂取.食事_汁物 + "ml"
            End If
            ret = ret + vbCr
            wComboDataあり = False
            For Each wお茶類 As cComboData In cデータ_食事摂取.ComboData_食事_お茶類
                If wお茶類.内部キー = w食事摂取.食事_お茶類 Then
                    ret = ret + "お茶類 " + wお茶類.表示テキスト情報(0).表示テキスト
                    wComboDataあり = True
                    Exit For
                End If
            Next
            If Not wComboDataあり Then
                ret = ret + "お茶類 " + w食事摂取.食事_お茶類 + "ml"
            End If

            Return ret
        End Function

        ''' <summary>
        ''' Same lookup-or-raw rule as the meal version, giving two lines: おやつ, then 飲み物, with ml
        ''' added on the raw fallback.
        ''' </summary>
        Private Function f_edit食事_おやつ(i食事区分 As String) As String
            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, i食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            wComboDataあり = False
            For Each wおやつ As cComboData In cデータ_食事摂取.ComboData_おやつ_おやつ
                If wおやつ.内部キー = w食事摂取.おやつ_おやつ Then
                    wComboDataあり = True
                    ret = ret + "おやつ " + wおやつ.表示テキスト情報(0).表示テキスト
                    Exit For
                End If
            Next
            If Not wComboDataあり Then
                ret = ret + "おやつ " + w食事摂取.おやつ_おやつ
            End If
            ret = ret + vbCr
            wComboDataあり = False
            For Each w飲み物 As cComboData In cデータ_食事摂取.ComboData_おやつ_飲み物
                If w飲み物.内部キー = w食事摂取.おやつ_飲み物 Then
                    ret = ret + "飲み物 " + w飲み物.表示テキスト情報(0).表示テキスト
                    wComboDataあり = True
                    Exit For
                End If
            Next
            If Not wComboDataあり Then
                ret = ret + "飲み物 " + w食事摂取.おやつ_飲み物 + "ml"
            End If

            Return ret
        End Function


        ''' <summary>
        ''' The single-field getters from here on use the dated lookup for 対象年月日 and the given 食事区分,
        ''' take the last record, and return one value without a label.
        ''' </summary>
        Public Function 食事摂取記録_主食(食事区分 As String) As String
            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, 食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            For Each w主食 As cComboData In cデータ_食事摂取.ComboData_食事_主食
                If w主食.内部キー = w食事摂取.食事_主食 Then
                    ret = w主食.表示テキスト情報(0).表示テキスト
                    wComboDataあり = True
                    Exit For
                End If
            Next

            If Not wComboDataあり Then
                ret = w食事摂取.食事_主食
            End If

            Return ret

        End Function

        Public Function 食事摂取記録_副食(食事区分 As String) As String

            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, 食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            For Each w副食 As cComboData In cデータ_食事摂取.ComboData_食事_副食
                If w副食.内部キー = w食事摂取.食事_副食 Then
                    ret = w副食.表示テキスト情報(0).表示テキスト
                    wComboDataあり = True
                    Exit For
                End If
            Next

            If Not wComboDataあり Then
                ret = w食事摂取.食事_副食
            End If


            Return ret

        End Function

        Public Function 食事摂取記録_汁物(食事区分 As String, is単位 As Boolean) As String

            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, 食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            ' When is単位 is False, the raw stored value is returned with no list lookup and no ml.
            ' When it is True, a matched display text is returned, or else the raw value plus ml.
            If is単位 Then
                For Each w汁物 As cComboData In cデータ_食事摂取.ComboData_食事_汁物
                    If w汁物.内部キー = w食事摂取.食事_汁物 Then
                        ret = w汁物.表示テキスト情報(0).表示テキスト
                        wComboDataあり = True
                        Exit For
                    End If
                Next
                If Not wComboDataあり Then
                    ret = w食事摂取.食事_汁物 & "ml"
                End If
            Else
                ret = w食事摂取.食事_汁物
            End If

            Return ret

        End Function

        Public Function 食事摂取記録_お茶類(食事区分 As String, is単位 As Boolean) As String

            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, 食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            ' Same is単位 rule as 食事摂取記録_汁物, applied to お茶類.
            If is単位 Then
                For Each wお茶類 As cComboData In cデータ_食事摂取.ComboData_食事_お茶類
                    If wお茶類.内部キー = w食事摂取.食事_お茶類 Then
                        ret = wお茶類.表示テキスト情報(0).表示テキスト
                        wComboDataあり = True
                        Exit For
                    End If
                Next
                If Not wComboDataあり Then
                    ret = w食事摂取.食事_お茶類 & "ml"
                End If
            Else
                ret = w食事摂取.食事_お茶類
            End If

            Return ret

        End Function

        Public Function 食事摂取記録_おやつ(食事区分 As String) As String

            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, 食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            ' No ml is added on the raw fallback here, unlike in the 飲み物 getter.
            For Each wおやつ As cComboData In cデータ_食事摂取.ComboData_おやつ_おやつ
                If wおやつ.内部キー = w食事摂取.おやつ_おやつ Then
                    wComboDataあり = True
                    ret = wおやつ.表示テキスト情報(0).表示テキスト
                    Exit For
                End If
            Next

            If Not wComboDataあり Then
                ret = w食事摂取.おやつ_おやつ
            End If


            Return ret

        End Function

        Public Function 食事摂取記録_飲み物(食事区分 As String, is単位 As Boolean) As String

            Dim wList食事摂取 As List(Of cデータ_食事摂取) = Me.f_Find食事摂取記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日, 食事区分)
            If 0 = wList食事摂取.Count Then
                Return ""
            End If
            Dim w食事摂取 As cデータ_食事摂取 = wList食事摂取(wList食事摂取.Count - 1)
            Dim wComboDataあり As Boolean = False
            Dim ret As String = ""
            ' is単位 behaves as in 食事摂取記録_汁物, here over the おやつ_飲み物 list.
            If is単位 Then
                For Each w飲み物 As cComboData In cデータ_食事摂取.ComboData_おやつ_飲み物
                    If w飲み物.内部キー = w食事摂取.おやつ_飲み物 Then
                        ret = w飲み物.表示テキスト情報(0).表示テキスト
                        wComboDataあり = True
                        Exit For
                    End If
                Next
                If Not wComboDataあり Then
                    ret = w食事摂取.おやつ_飲み物 + "ml"
                End If
            Else
                ret = w食事摂取.おやつ_飲み物
            End If

            Return ret

        End Function


        ''' <summary>
        ''' 排泄記録日時順で尿・便回数が返る（正常入力前提）
        ''' </summary>
        ''' <returns></returns>
        Public ReadOnly Property 排泄記録_尿__便() As String
            Get
                ツールチップ_排泄記録_尿__便 = ""
                ' Uses the undated lookup and walks every record in list order, counting and
                ' writing one tooltip line per record.
                Dim wList排泄 As List(Of cデータ_排泄管理) = Me.f_find排泄記録リスト(Me.利用者キャッシュ.PK_Key)
                If 0 = wList排泄.Count Then
                    Return ""
                End If
                Dim w排尿回数 As Integer = 0
                Dim w排便回数 As Integer = 0

                Dim bo排便量あり As Boolean
                Dim bo排尿量あり As Boolean
                Dim w排尿量 As String

                For Each w排泄記録 As cデータ_排泄管理 In wList排泄
                    w排尿量 = w排泄記録.排尿量

                    ' is排泄記録_あり_なし decides whether an amount counts, and a record with both
                    ' amounts counts once for each.
                    bo排尿量あり = is排泄記録_あり_なし(w排泄記録.排尿量)
                    If bo排尿量あり Then
                        w排尿回数 = w排尿回数 + 1
                    End If

                    bo排便量あり = is排泄記録_あり_なし(w排泄記録.排便量)
                    If bo排便量あり Then
                        w排便回数 = w排便回数 + 1
                    End If

                    ' When neither amount counts but 失禁 is non-empty, the record counts as one
                    ' urination, and its tooltip shows 失禁のみ in place of an empty 排尿量.
                    If bo排尿量あり OrElse
                     bo排便量あり Then
                        '排尿も排便もすでに加算済
                    Else
                        'どちらも 無記入
                        'もし失禁があった場合は、w排尿回数を 加算
                        If "" <> w排泄記録.失禁 Then
                            bo排尿量あり = True
                            w排尿回数 = w排尿回数 + 1
                        End If
                    End If


                    If "" <> ツールチップ_排泄記録_尿__便 Then
                        ツールチップ_排泄記録_尿__便 = ツールチップ_排泄記録_尿__便 + vbCr
                    End If

                    ' A part that was not counted shows なし. 排尿形態 and 排便形態 are passed through
                    ' To文字列_半角文字数桁固定 with width 10.
                    Dim w排尿形態 As String = " なし "
                    If bo排尿量あり Then
                        w排尿形態 = "" + CStr(IIf(w排泄記録.排尿量 = "", "失禁のみ", w排泄記録.排尿量)) + " " + fc.s文字関係.To文字列_半角文字数桁固定(w排泄記録.排尿形態, 10, True)
                    End If

                    Dim w排便形態 As String = " なし "
                    If bo排便量あり Then
                        w排便形態 = "" + w排泄記録.排便量 + " " + fc.s文字関係.To文字列_半角文字数桁固定(w排泄記録.排便形態, 10, True)
                    End If

                    ツールチップ_排泄記録_尿__便 = ツールチップ_排泄記録_尿__便 + _
                        "" + fc.d日付関係.時間HM(w排泄記録.記録日時) + " 【排尿】" + w排尿形態 + " 【排便】" + w排便形態 + " " + w排泄記録.排泄用具
                Next w排泄記録

                ' Example: a urine-only record, a record with both, and a 失禁-only record give 3・1
                ' 回.
                Return w排尿回数 & "・" & w排便回数 & " 回"
            End Get
        End Property

        ''' <summary>
        ''' Same counting as the 排泄記録_尿__便 getter, including the 失禁 rule, but over the dated lookup
        ''' for 対象年月日 and without touching the tooltip; it returns only the urination count.
        ''' </summary>
        Public Function 排泄記録_排尿回数(is単位 As Boolean) As String

            Dim wList排泄 As List(Of cデータ_排泄管理) = Me.f_find排泄記録リスト(Me.利用者キャッシュ.PK_Key, 対象年月日)
            If 0 = wList排泄.Count Then
                Return ""
            End If
            Dim w排尿回数 As Integer = 0
            Dim w排便回数 As Integer = 0

            Dim bo排便量あり As Boolean
            Dim bo排尿量あり As Boolean
            Dim w排尿量 As String
            For Each w排泄記録 As cデータ_排泄管理 In wList排泄
                w排尿量 = w排泄記録.排尿量

                bo排尿量あり = is排泄記録_あり_なし(w排泄記録.排尿量)
                If bo排尿量あり Then
                    w排尿回数 = w排尿回数 + 1
                End If

                bo排便量あり = is排泄記録_あり_なし(w排泄記録.排便量)
                If bo排便量あり Then
                    w排便回数 = w排便回数 + 1
                End If

                If bo排尿量あり OrElse
                 bo排便量あり Then
                    '排尿も排便もすでに加算済
                Else
                    'どちらも 無記入
                    'もし失禁があった場合は、w排尿回数を 加算
                    If "" <> w排泄記録.失禁 Then
                        bo排尿量あり = True
                        w排尿回数 = w排尿回数 + 1
                    End If
                End If
            Next w排泄記録

            If is単位 Then
                Return w排尿回数 & " 回"
            Else
                ' Under Option Strict Off, the Integer count is converted to text on return.
                Return w排尿回数
            End If

        End Function


        ''' <summary>
        ''' Counts only records whose 排便量 passes is排泄記録_あり_なし; 失禁 plays no part in this count.
        ''' </summary>
        Public Function 排泄記録_排便回数(is単位 As Boolean) As String

            Dim wList排泄 As List(Of cデータ_排泄管理) = Me.f_find排泄記録リスト(Me.利用者キャッシュ.PK_Key, Me.対象年月日)
            If 0 = wList排泄.Count Then
                Return ""
            End If
            Dim w排便回数 As Integer = 0

            For Each w排泄記録 As cデータ_排泄管理 In wList排泄
                If is排泄記録_あり_なし(w排泄記録.排便量) Then
                    w排便回数 = w排便回数 + 1
                End If
            Next w排泄記録

            If is単位 Then
                Return w排便回数 & " 回"
            Else
                Return w排便回数
            End If

        End Function


    End Class
End Class
