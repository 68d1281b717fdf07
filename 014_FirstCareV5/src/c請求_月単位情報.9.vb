' Holds part of the monthly billing record: re-deriving service codes for type 76 reduction rows,
' clearing type 77 day-split reduction flags when a schedule is deleted, and the constructor. It
' also holds small nested types for day-split ranges and the print sort order. The type 76 pass
' reads the whole monthly list twice over, so every row must already carry its start time and 費区分.
' The two public delete entry points only unpack their different schedule types into the same
' private reset routine.
Option Strict Off
Option Explicit On

Imports FCLib
Imports FCLib.fc

Partial Public Class c請求_月単位情報
	''' <summary>
	''' Goes over each standalone type 76 reduction row and looks its service code up again from the
	''' 費区分 of a regular row for the same service type and office.
	''' </summary>
	Private Sub s_再Set定期巡回_通所利用減算データ(ByVal i月間DBデータ_リスト As List(Of c月間DB_データ))
		Dim md As c月間DB_データ = Nothing
		Dim s日割り範囲 As c請求_月単位情報.c日割_期間
		Dim w介護給付費区分 As String
		Dim w対象_サービスコード As String
		Dim wサービスコード名称 As String
		Dim md_2 As c月間DB_データ = Nothing
		Dim md_3 As c月間DB_データ = Nothing

        For Each md In i月間DBデータ_リスト
            If md.Is地域密着型_7X_減算独立行 Then
            Else
                Continue For
            End If
            If 76 = md.Intサービス種類 Then
            Else
                Continue For
            End If
            w介護給付費区分 = ""
            ' If a day-split period contains the row's start date, only regular rows starting
            ' inside that period may supply the 費区分. Otherwise the first regular row of that type
            ' and office is used.
            s日割り範囲 = c請求_月単位情報.c日割フィールド対応情報.f_find日割期間_指定日を含む(Me, md.Intサービス種類, d日付関係.日付D_Int(md.サービス開始日時))
            If s日割り範囲 Is Nothing Then
                For Each md_2 In i月間DBデータ_リスト
                    ' Initial-addition rows and reduction rows are excluded, so the 費区分 comes only
                    ' from a base service row.
                    If md.Intサービス種類 = md_2.Intサービス種類 AndAlso md.FK_サービス事業所 = md_2.FK_サービス事業所 AndAlso _
                        Not md_2.Is地域密着型_7X_減算独立行 AndAlso Not md_2.Is地域密着型_7X_初期加算行 Then
                        w介護給付費区分 = md_2.対象_76_訪問介護看護_訪問介護看護費区分
                        Exit For
                    End If
                Next
            Else
                For Each md_3 In i月間DBデータ_リスト
                    If md.Intサービス種類 = md_3.Intサービス種類 AndAlso md.FK_サービス事業所 = md_3.FK_サービス事業所 AndAlso _
                        Not md_3.Is地域密着型_7X_減算独立行 AndAlso Not md_3.Is地域密着型_7X_初期加算行 Then
                        ' The range check is inclusive on both ends. With a period of 1 to 15, a
                        ' row starting on the 15th matches and one starting on the 16th does not.
                        If s日割り範囲.開始日付 <= d日付関係.日付D_Int(md_3.サービス開始日時) AndAlso d日付関係.日付D_Int(md_3.サービス開始日時) <= s日割り範囲.終了日付 Then
                            w介護給付費区分 = md_3.対象_76_訪問介護看護_訪問介護看護費区分
                            Exit For
                        End If
                    End If
                Next
            End If
            ' If no regular row was found, the reduction row is left as it is.
            If "" = w介護給付費区分 Then
                Continue For
            End If
            w対象_サービスコード = ""
            wサービスコード名称 = ""
            ' Same-building day-split rows pick variant 1 or 2 from the label inside their current
            ' name. A name with neither label makes no lookup.
            If md.Is地域密着型_7X_同一建物減算日割行 Then
                If "" = md.対象_サービスコード名称 Then
                    _Assert(False, "サービスコード名称が未設定 - s_再Set定期巡回_通所利用減算データ(同一建物減算日割) ")
                ElseIf 0 < InStr(md.対象_サービスコード名称, "同一建物減算１") Then
                    Ver4対応_サービスコード.Get_76_ServiceCode(w介護給付費区分, en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１, wサービスコード名称, "", Integer.MinValue, "", Date.MinValue, Date.MinValue, md.対象_サービスコード名称, md.対象_サービスコード, w対象_サービスコード)
                ElseIf 0 < InStr(md.対象_サービスコード名称, "同一建物減算２") Then
                    Ver4対応_サービスコード.Get_76_ServiceCode(w介護給付費区分, en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２, wサービスコード名称, "", Integer.MinValue, "", Date.MinValue, Date.MinValue, md.対象_サービスコード名称, md.対象_サービスコード, w対象_サービスコード)
                End If
            Else
                If "" = md.対象_サービスコード名称 Then
                    _Assert(False, "サービスコード名称が未設定 - s_再Set定期巡回_通所利用減算データ() ")
                Else
                    ' Takes the last character of the current name as the care level. For example,
                    ' a name ending in "3" produces "要介護3".
                    wサービスコード名称 = "要介護" & Mid(md.対象_サービスコード名称, Len(md.対象_サービスコード名称), 1)
                    Ver4対応_サービスコード.Get_76_ServiceCode(w介護給付費区分, en.定期巡回随時訪問介護看護サービス種別.通所利用減算, wサービスコード名称, "", Integer.MinValue, "", Date.MinValue, Date.MinValue, md.対象_サービスコード名称, md.対象_サービスコード, w対象_サービスコード)
                End If
            End If
        Next
	End Sub

    ''' <summary>
    ''' Entry point for a deleted billing base record, which supplies its 日割_サービス開始日付/終了日付 as the
    ''' range.
    ''' </summary>
    Public Sub s_Setスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(ByVal i月間スケジュール_リスト As List(Of c月間DB_データ), ByVal i削除した月間スケジュール As c請求_基本)
        If i月間スケジュール_リスト Is Nothing Then
            Exit Sub
        End If

        s_resetスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(i月間スケジュール_リスト, i削除した月間スケジュール.intサービス種類, _
                        i削除した月間スケジュール.日割_サービス開始日付, i削除した月間スケジュール.日割_サービス終了日付)

    End Sub

    ''' <summary>
    ''' Entry point for a deleted monthly schedule row, which supplies its 対象_XX_日割開始日/終了日 as the
    ''' range.
    ''' </summary>
    Public Sub s_Setスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(ByVal i月間スケジュール_リスト As List(Of c月間DB_データ), ByVal i削除した月間スケジュール As c月間DB_データ)
        If i月間スケジュール_リスト Is Nothing Then
            Exit Sub
        End If

        s_resetスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(i月間スケジュール_リスト, i削除した月間スケジュール.Intサービス種類, _
                        i削除した月間スケジュール.対象_XX_日割開始日, i削除した月間スケジュール.対象_XX_日割終了日)

    End Sub

    ''' <summary>
    ''' Only for service type 77, resets the medical home-nursing reduction of the day-split slot
    ''' whose range matches the deleted schedule.
    ''' </summary>
    Private Sub s_resetスケジュール削除による_77複合型サービス_医療訪問看護減算日割り情報(ByVal i月間スケジュール_リスト As List(Of c月間DB_データ), ByVal i月間スケジュール_intサービス種類 As Integer, _
                                                                            ByVal i削除した月間スケジュール_日割開始日付 As Integer, ByVal i削除した月間スケジュール_日割終了日付 As Integer)
        Dim md As c月間DB_データ
        Dim b重複日割り As Boolean

        If i月間スケジュール_リスト Is Nothing Then
            Exit Sub
        End If

        If 77 = i月間スケジュール_intサービス種類 Then

            '削除された日付が、登録済みのスケジュールの開始日・終了日と一致するかチェック
            b重複日割り = False
            ' The reduction stays in place if any remaining schedule still covers exactly the same
            ' start and end days.
            For Each md In i月間スケジュール_リスト
                If md.対象_XX_日割開始日 = i削除した月間スケジュール_日割開始日付 _
                        AndAlso md.対象_XX_日割終了日 = i削除した月間スケジュール_日割終了日付 Then
                    b重複日割り = True
                    Exit For
                End If
            Next

            If b重複日割り Then
                Exit Sub
            End If

            Dim b日割り1 As Boolean = False
            Dim b日割り2 As Boolean = False
            Dim b日割り3 As Boolean = False

            ' The ElseIf chain clears only the first of the three slots whose start and end both
            ' match. A range matching no slot changes nothing.
            If 対象_77_給付単位_日割1_開始日 = i削除した月間スケジュール_日割開始日付 _
                        AndAlso 対象_77_給付単位_日割1_終了日 = i削除した月間スケジュール_日割終了日付 Then
                対象_77_医療訪問看護減算_日割1 = cVal._1なし()
                b日割り1 = True
            ElseIf 対象_77_給付単位_日割2_開始日 = i削除した月間スケジュール_日割開始日付 _
                        AndAlso 対象_77_給付単位_日割2_終了日 = i削除した月間スケジュール_日割終了日付 Then
                対象_77_医療訪問看護減算_日割2 = cVal._1なし()
                b日割り2 = True
            ElseIf 対象_77_給付単位_日割3_開始日 = i削除した月間スケジュール_日割開始日付 _
                        AndAlso 対象_77_給付単位_日割3_終了日 = i削除した月間スケジュール_日割終了日付 Then
                対象_77_医療訪問看護減算_日割3 = cVal._1なし()
                b日割り3 = True
            End If

        End If
    End Sub

	''' <summary>
	''' A target month of 0 stops after storing the user and month, so Is自社 is not set.
	''' </summary>
	Public Sub New(ByVal iFK_利用者 As String, ByVal i対象年月_Int As Integer)
		FK_利用者 = iFK_利用者
		XX_対象年月 = i対象年月_Int
		Dim wri As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
        If 0 = i対象年月_Int Then
            Exit Sub
        End If

        ' The insurance card is read as of the last day of the target month. Is自社 is set only when
        ' that card has an insured number.
        Dim w保険Key As cCashHokensyo = wri.GetHokensyoInf(d日付関係.月末(XX_対象年月_Date), False, "")
        If "" = w保険Key.HihoNo Then
        Else
            Is自社 = Not w保険Key.IsTajigyosyo
        End If
    End Sub

    Public Class c日割り_情報
        Public 日割り_開始日付 As Integer
        Public 日割り_終了日付 As Integer
        ''' <summary>
        ''' Counts days inclusively, so days 3 to 10 give 8. A start that mAdo.isNullInt treats as
        ''' null gives 0.
        ''' </summary>
        Public ReadOnly Property _p日割り日数() As Integer
            Get
                If mAdo.isNullInt(日割り_開始日付) Then
                    Return 0
                Else
                    Return 日割り_終了日付 - 日割り_開始日付 + 1
                End If
            End Get
        End Property
        Public Sub New(Optional ByVal i開始日付 As Integer = Integer.MinValue, Optional ByVal i終了日付 As Integer = Integer.MinValue)
            日割り_開始日付 = i開始日付
            日割り_終了日付 = i終了日付
        End Sub

    End Class


    Public Class 印刷用_ソート
        Implements System.Collections.Generic.IComparer(Of c請求_月単位情報)

		''' <summary>
		''' Null entries sort first. When support-office grouping is on, rows from different offices
		''' are ordered by adjusted office kana, then by office number. Care-manager order compares
		''' manager names first and then falls through to the name kana. Ties end as 0.
		''' </summary>
		Public Function Compare(ByVal x As c請求_月単位情報, ByVal y As c請求_月単位情報) As Integer Implements System.Collections.Generic.IComparer(Of c請求_月単位情報).Compare

			If x Is Nothing AndAlso y Is Nothing Then
				Return 0
			ElseIf x Is Nothing AndAlso Not y Is Nothing Then
				Return -1
			ElseIf Not x Is Nothing AndAlso y Is Nothing Then
				Return 1
			End If

			'/ 2020/07/27 総合事業変更対応   ↓
			If c請求_月単位情報.印刷ソート支援事業所ごと Then
				If Not x.印刷ソート用_支援事業所番号 = y.印刷ソート用_支援事業所番号 Then
					Dim w本庁 As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.印刷ソート用_支援事業所名カナ)
					Dim w支所 As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.印刷ソート用_支援事業所名カナ)
					Dim w比較結果 As Integer = StrComp(w本庁, w支所)
					If w比較結果 <> 0 Then
						Return w比較結果
					End If
					Return StrComp(x.印刷ソート用_支援事業所番号, y.印刷ソート用_支援事業所番号)
				End If
			End If
			'/ 2020/07/27 総合事業変更対応    ↑

			If c請求_月単位情報.印刷ソート順 = en.印刷_ソート順.ケアマネ名順 Then
				Dim w比較結果 As Integer = StrComp(x.印刷ソート用_ケアマネ名, y.印刷ソート用_ケアマネ名)
				If w比較結果 <> 0 Then
					Return w比較結果
				End If
			End If
			If c請求_月単位情報.印刷ソート順 = en.印刷_ソート順.氏名順 _
				OrElse c請求_月単位情報.印刷ソート順 = en.印刷_ソート順.ケアマネ名順 Then
				Dim w本庁 As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(x.印刷ソート用_氏名カナ)
				Dim w支所 As String = cCashComparer(Of cCashRiyosya).f_Adjustソート用_姓名(y.印刷ソート用_氏名カナ)
				If StrComp(w本庁, w支所) < 0 Then
					Return -1
				ElseIf StrComp(w本庁, w支所) > 0 Then
					Return 1
				End If
			ElseIf c請求_月単位情報.印刷ソート順 = en.印刷_ソート順.被保険者番号順 Then
				If x.印刷ソート用_被保険者番号 < y.印刷ソート用_被保険者番号 Then
					Return -1
				ElseIf x.印刷ソート用_被保険者番号 > y.印刷ソート用_被保険者番号 Then
					Return 1
				End If
			End If

			Return 0
		End Function
    End Class

    Public Class c日割_期間
        Implements IComparer(Of c日割_期間)

        Public 開始日付 As Integer
        Public 終了日付 As Integer

        ''' <summary>
        ''' The output is padded to two characters per day, so for one- or two-digit days text order
        ''' follows start day and then end day.
        ''' </summary>
        Public Shadows Function ToString() As String
            Return String.Format("{0,2}日～{1,2}日", 開始日付, 終了日付)
        End Function

        ''' <summary>
        ''' Returns the existing entry with the same start and end, so the list never gets duplicate
        ''' ranges. Otherwise it appends a new entry.
        ''' </summary>
        Public Shared Function Add(ByVal iリスト As List(Of c日割_期間), ByVal i開始日付 As Integer, ByVal i終了日付 As Integer) As c日割_期間
            For Each w As c日割_期間 In iリスト
                If i開始日付 = w.開始日付 AndAlso i終了日付 = w.終了日付 Then
                    Return w
                End If
            Next
            Dim w新規 As New c日割_期間
            iリスト.Add(w新規)
            w新規.開始日付 = i開始日付
            w新規.終了日付 = i終了日付
            Return w新規
        End Function

        Public Function Compare(ByVal x As c日割_期間, ByVal y As c日割_期間) As Integer Implements System.Collections.Generic.IComparer(Of c日割_期間).Compare

            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing AndAlso Not y Is Nothing Then
                Return -1
            ElseIf Not x Is Nothing AndAlso y Is Nothing Then
                Return 1
            End If

            ' Compares the ToString text, not the numbers. For example, " 5日～10日" sorts before
            ' "12日～20日" because the padding space sorts before digits.
            If x.ToString < y.ToString Then
                Return -1
            ElseIf x.ToString > y.ToString Then
                Return 1
            End If
            Return 0
        End Function

    End Class

End Class
