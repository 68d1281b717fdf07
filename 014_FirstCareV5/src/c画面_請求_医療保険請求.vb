' Sets up the monthly medical-insurance claim for visiting nursing: it works out how many insured
' visits each medical record may claim, and it writes the claim CSV files. Calc_医療_本体の保険分回数 writes
' the count into 公費含む回数(0) on each medical record in the month's list. For output,
' do医療請求CSVデータ_クリーンアップ prepares the temp folder under the EXE path and empties its subfolders.
' do医療請求CSVデータ作成 then groups the claim rows by output month and writes one CSV batch per month
' into that same folder.
Option Strict On
Option Explicit On

Imports FCLib
Imports FCLib.fc.CsvOut

Partial Public Class c画面_請求_医療保険請求
	Inherits FirstCareV5.c画面_基本

	''' <summary>
	''' 医療保険レコードについて保険分の回数を設定する
	''' </summary>
	''' <remarks></remarks>
	Public Shared Sub Calc_医療_本体の保険分回数(ByVal i当月の提供票リスト As List(Of c請求_基本), Optional ByVal i月単位情報 As c請求_月単位情報 = Nothing)


		'１）医療レコードのみListに登録
		Dim 当月の医療レセリスト As New List(Of c請求_基本)
		' Only records that mAdo_Welnolio classifies as medical visiting-nursing codes go on;
		' later steps look only at this filtered list, so care-insurance rows never affect the
		' counts.
		For Each recReceConBase As c請求_基本 In i当月の提供票リスト
			If mAdo_Welnolio.Is医療訪問看護_サービスコード(recReceConBase.サービス種類, recReceConBase.サービスコード) Then
				当月の医療レセリスト.Add(recReceConBase)
			Else
				'介護レコードは回数設定なし
			End If
		Next

		'２）医療レコードの回数設定
		Dim sec As New List(Of Integer)

		' Checks are done in order: once-only codes, the cap of two for Ⅲ/Ⅳ codes, the
		' pre-April-2020 B402 rule, and then the day count for basic fees.
		For Each 検索中の医療レセコン As FirstCareV5.c請求_基本 In 当月の医療レセリスト
			'保険分の回数を設定
			If c月間スケジュール13_訪問看護.Code医療_退院支援指導加算 = 検索中の医療レセコン.サービスコード Then
				'回数の設定なし
			Else
				If c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費 = 検索中の医療レセコン.サービスコード OrElse
						"B502" = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費 = 検索中の医療レセコン.サービスコード OrElse
						"B403" = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰがん看 = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ褥瘡看 = 検索中の医療レセコン.サービスコード OrElse
						"A243" = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱがん看 = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ褥瘡看 = 検索中の医療レセコン.サービスコード OrElse
						"A253" = 検索中の医療レセコン.サービスコード Then
					'--------------------
					'１回のみ
					'--------------------
					検索中の医療レセコン.公費含む回数(0) = 1
					' Once-only codes take a fixed count, so they skip the day counting below.
					Continue For
				End If

				' The count is only capped here, with no Continue For, so these codes still go on
				' to the basic-fee list check.
				If c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅲ正看 = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_基本療養費ⅢＰＴ等 = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅣＯＴ = 検索中の医療レセコン.サービスコード OrElse
						c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅳ正看 = 検索中の医療レセコン.サービスコード Then
					'--------------------
					'保険分2回まで
					'--------------------
					If 2 < 検索中の医療レセコン.公費含む回数(0) Then
						'２回超えていたら２回に
						検索中の医療レセコン.公費含む回数(0) = 2
					End If
				End If

				' From April 2020 on, B402 gets no fixed count and falls through to the basic-fee
				' check instead.
				If "B402" = 検索中の医療レセコン.サービスコード Then
					'--------------------
					'2020年4月より前は１回のみ
					'--------------------
					If FCLib.fc.d日付関係.西暦YM_Int(検索中の医療レセコン.サービス開始_日時) < 202004 Then
						検索中の医療レセコン.公費含む回数(0) = 1
						' Example: a service start of 2020/03 gives 202003 < 202004, so the count
						' is forced to 1.
						Continue For
					End If
				End If

				'--------------------
				'基本療養費のみ回数設定
				'--------------------
				Dim 基本療養費コードリスト As String() = New String() {
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ准看３,
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ准看４,
					c月間スケジュール13_訪問看護.Code医療_基本療養費ⅠＰＴ等３,
					c月間スケジュール13_訪問看護.Code医療_基本療養費ⅠＰＴ等４,
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ正看３,
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅰ正看４,
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ准看３,
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ准看４,
					c月間スケジュール13_訪問看護.Code医療_基本療養費ⅡＰＴ等３,
					c月間スケジュール13_訪問看護.Code医療_基本療養費ⅡＰＴ等４,
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ正看３,
					c月間スケジュール13_訪問看護.Code医療_基本療養費Ⅱ正看４,
					"A315",
					"A316",
					"A313",
					"A314",
					"A311",
					"A312",
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看３_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ准看４_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ３_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ３_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ４_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅠＯＴ４_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看３_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅰ正看４_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看３_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ准看４_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ３_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ３_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ４_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費ⅢＯＴ４_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看３_30分以上,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分未満,
					c月間スケジュール13_訪問看護.Code医療_精神基本療養費Ⅲ正看４_30分以上,
					"A341",
					"A342",
					"A343",
					"A344",
					"A331",
					"A332",
					"A333",
					"A334",
					"A321",
					"A322",
					"A323",
					"A324"}
				' Codes not in the list keep whatever count they already had.
				Dim 基本療養費である As Boolean = False
				For Each 基本療養費コード As String In 基本療養費コードリスト
					If 基本療養費コード = 検索中の医療レセコン.サービスコード Then
						基本療養費である = True
						Exit For
					End If
				Next
				If Not 基本療養費である Then
					Continue For
				End If

				'-------------------
				'保険分のある日数を数える
				'-------------------
				Dim 超えた上限回数 As Integer = 0
				' Row 8 of サービス日 is read as the insured-visit mark, and each of days 1 to 31 with
				' a positive value adds one. Index 0 is never used.
				For 日 As Integer = 1 To 31
					If 0 < 検索中の医療レセコン.日付リスト.サービス日(8, 日) Then
						超えた上限回数 += 1
					End If
				Next
				'--------------------
				'先にあるレコードの保険分の日
				'--------------------
				Dim 当日のみ As Integer() = New Integer(31) {}
				' Only earlier records in the list count, because the loop stops on reaching the
				' current record. A day already claimed by an earlier basic-fee record is not
				' counted again here.
				For Each 重複チェック対象の医療レセコン As FirstCareV5.c請求_基本 In 当月の医療レセリスト
					If 重複チェック対象の医療レセコン.サービスコード = c月間スケジュール13_訪問看護.Code医療_退院支援指導加算 OrElse
							重複チェック対象の医療レセコン.サービスコード = c月間スケジュール13_訪問看護.Code医療_緊急訪問看護加算 OrElse
							重複チェック対象の医療レセコン.サービスコード = "A162" Then
						'加算項目は対象外
					ElseIf 重複チェック対象の医療レセコン.サービスコード = c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費１ OrElse
							重複チェック対象の医療レセコン.サービスコード = "B312" OrElse
							重複チェック対象の医療レセコン.サービスコード = "B313" OrElse
							重複チェック対象の医療レセコン.サービスコード = "B315" OrElse
							重複チェック対象の医療レセコン.サービスコード = c月間スケジュール13_訪問看護.Code医療_訪問看護管理療養費２ Then
						'管理療養費は対象外
					ElseIf c月間スケジュール13_訪問看護.Code医療_訪問看護ターミナルケア療養費 = 重複チェック対象の医療レセコン.サービスコード OrElse
							"B502" = 重複チェック対象の医療レセコン.サービスコード OrElse
							c月間スケジュール13_訪問看護.Code医療_訪問看護情報提供療養費 = 重複チェック対象の医療レセコン.サービスコード OrElse
							"B402" = 重複チェック対象の医療レセコン.サービスコード OrElse
							"B403" = 重複チェック対象の医療レセコン.サービスコード Then
						'ターミナルケア・情報提供・特別訪問看護指示は対象外
					Else
						' Addition, management and terminal codes are screened out before this
						' check, so those rows are passed over and never end the loop.
						If 検索中の医療レセコン.Equals(重複チェック対象の医療レセコン) Then
							Exit For
						End If

						基本療養費である = False
						For Each 基本療養費コード As String In 基本療養費コードリスト
							If 基本療養費コード = 重複チェック対象の医療レセコン.サービスコード Then
								基本療養費である = True
								Exit For
							End If
						Next

						If 基本療養費である Then
							' 当日のみ has 32 slots so that days 1 to 31 can be used as direct
							' indexes.
							For 日 As Integer = 1 To 31
								If 0 < 重複チェック対象の医療レセコン.日付リスト.サービス日(8, 日) Then	'検索中の医療レセより先にあるレコードにも保険分がある
									当日のみ(日) = 1		'保険分の回数あり
								End If
							Next
						End If
					End If
				Next
				' Example: the current record is insured on days 3, 5 and 10, and an earlier basic
				' record is insured on day 5. That gives 3 − 1 = 2.
				For 日 As Integer = 1 To 31
					If 0 < 当日のみ(日) Then									'検索中の医療レセより先にあるレコードにも保険分がある
						If 0 < 検索中の医療レセコン.日付リスト.サービス日(8, 日) Then	'検索中の医療レセコンにも保険分の回数がある
							超えた上限回数 -= 1
						End If
					End If
				Next
				検索中の医療レセコン.公費含む回数(0) = 超えた上限回数
			End If
		Next
	End Sub

	''' <summary>
	''' This screen shows no shared list for any tab or category.
	''' </summary>
	Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As FcLib.en.XXリスト表示
		Return FcLib.en.XXリスト表示.リスト表示なし
	End Function

	''' <summary>
	''' Unchecking the public-expense amount box also clears the "write even at 0 yen" option. The
	''' option stays enabled only while the parent box is checked.
	''' </summary>
	Private Sub クライアントForm_chk負担金額_公費_Changed(sender As Object, e As EventArgs)
		With クライアントForm
			If .chk負担金額_公費.Checked = False Then
				'非表示だが更新する
				.chk負担金額_公費_0円でも記載.Checked = False
			End If

			.chk負担金額_公費_0円でも記載.Enabled = .chk負担金額_公費.Checked
		End With
	End Sub

	'------------------------------------------------------------------------------
	'CSV出力
	Private Shared m医療_請求Tempフォルダ名 As String = "請求temp_医療"
	''' <summary>
	''' The temp folder is resolved under the EXE path by both the cleanup and the CSV creation, so
	''' they always work in the same directory.
	''' </summary>
	Private Shared m医療_請求CSVファイル名 As String = "医療保険請求データ"
	'------------------------------------------------------------------------------


	Private Shared m医療_excelフォルダ名 As String = "請求temp_医療２excel"
	''' <summary>
	''' The file name starts with a backslash, so the folder path it is joined to needs no trailing
	''' separator.
	''' </summary>
	Private Shared m医療_excelファイル名 As String = "\4.xlsx"
	Private Sub csvWriteTest()
		Dim DTO医療請求データ As New List(Of cデータ_医療_保険請求)
		Dim ｃDp As New cデータ_医療_保険請求
	End Sub

	''' <summary>
	''' 医療請求CSVの作業フォルダを用意し、その下のフォルダにあるファイルを削除する
	''' </summary>
	''' <remarks></remarks>
	Public Shared Function do医療請求CSVデータ_クリーンアップ() As Boolean
		' Returns False only when the folder cannot be created or a file cannot be deleted.
		' Otherwise it returns True.
		Dim EXEパス含む医療請求SCVディレクトリ As String = FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m医療_請求Tempフォルダ名)

		If FCLib.fc.fファイル関係.Isフォルダが存在(EXEパス含む医療請求SCVディレクトリ) = False Then
			'フォルダ作成
			If FCLib.fc.fファイル関係.フォルダを作成(EXEパス含む医療請求SCVディレクトリ) = False Then
				Return False
			End If
		End If

		' Only the subfolders found here are emptied. Files directly in the root are listed only
		' when this enumeration yields an empty entry.
		Dim フォルダ名の配列 As String() = FCLib.fc.fファイル関係.フォルダ名の全取得(EXEパス含む医療請求SCVディレクトリ, "*.*")
		For Each フォルダ As String In フォルダ名の配列

			'フォルダにある全てのファイルを削除
			Dim ファイル名の一覧 As String() = Nothing
			If "" = フォルダ Then
				ファイル名の一覧 = FCLib.fc.fファイル関係.ファイル名の全取得(EXEパス含む医療請求SCVディレクトリ, "*.*")
			Else
				ファイル名の一覧 = FCLib.fc.fファイル関係.ファイル名の全取得(フォルダ, "*.*")
			End If
			Dim ファイル名 As String
			For Each ファイル名 In ファイル名の一覧
				If "" <> ファイル名 Then
					' Deletion stops at the first failure, so any later files are left in place.
					If False = FCLib.fc.fファイル関係.ファイルを削除(ファイル名) Then
						Return False
					End If
				End If
			Next
		Next
		Return True
	End Function

	''' <summary>
	''' Rows from every input list are merged into one list per 出力対象年月, and groups keep the order in
	''' which each month first appears. Example: rows for 202401, 202402 and 202401 give [first,
	''' third] and [second]. Empty input lists are skipped.
	''' </summary>
	Public Shared Function create対象年月別_全請求データ_リストOfリスト(ByVal i請求データ_リストOfList As List(Of cデータ_医療_保険請求)()) As List(Of List(Of cデータ_医療_保険請求))
		Dim result全請求データ_リストOfリスト As New List(Of List(Of cデータ_医療_保険請求))

		For Each 通所グループ請求アイテム As List(Of cデータ_医療_保険請求) In i請求データ_リストOfList

			If 0 < 通所グループ請求アイテム.Count Then
				'対象年月別にリストへ振り分け
				For Each 請求情報アイテム As cデータ_医療_保険請求 In 通所グループ請求アイテム
					Dim 対象年月のリストが登録済である As Boolean = False
					For Each 全請求データtable As List(Of cデータ_医療_保険請求) In result全請求データ_リストOfリスト
						' Each group is keyed by its first row's month. Groups are never created
						' empty, so index 0 is always there.
						If 全請求データtable(0).出力対象年月 = 請求情報アイテム.出力対象年月 Then
							全請求データtable.Add(請求情報アイテム)
							対象年月のリストが登録済である = True
							Exit For
						End If
					Next

					If Not 対象年月のリストが登録済である Then
						Dim 請求データのリスト As New List(Of cデータ_医療_保険請求)
						請求データのリスト.Add(請求情報アイテム)
						result全請求データ_リストOfリスト.Add(請求データのリスト)
					End If
				Next
			End If
		Next

		Return result全請求データ_リストOfリスト
	End Function

	''' <summary>
	''' Returns the result of the last month written. It returns False when there are no rows at
	''' all, or when an exception is caught outside debug mode.
	''' </summary>
	Public Shared Function do医療請求CSVデータ作成(ByVal i請求データ_リストOfList As List(Of cデータ_医療_保険請求)()) As Boolean
		Dim result As Boolean = False

		Dim 全請求データ_リストOfリスト As List(Of List(Of cデータ_医療_保険請求)) = New List(Of List(Of cデータ_医療_保険請求))
		全請求データ_リストOfリスト = create対象年月別_全請求データ_リストOfリスト(i請求データ_リストOfList)

		Dim csvcreate As CsvCreatorOf医療請求 = New CsvCreatorOf医療請求
		Dim EXEパス含むSCVディレクトリ As String = FCLib.fc.aシステム関係.実行時のEXEパスを追加した完全パスを作成(m医療_請求Tempフォルダ名)
		For Each csv作成データtable As List(Of cデータ_医療_保険請求) In 全請求データ_リストOfリスト
			' In debug builds, exceptions from the CSV writer are not caught and propagate.
			' Otherwise the user sees a message and the remaining months are not written.
			If FCLib.fc._IsDebug() Then
				result = csvcreate._do医療請求CSVデータ作成(csv作成データtable, EXEパス含むSCVディレクトリ)
			Else
				Try
					result = csvcreate._do医療請求CSVデータ作成(csv作成データtable, EXEパス含むSCVディレクトリ)
				Catch ex As Exception
					MsgBox("医療 請求データCSV出力でエラー発生 - " & ex.Message)
					Return False
				End Try
			End If
		Next
		Return result
	End Function

End Class
