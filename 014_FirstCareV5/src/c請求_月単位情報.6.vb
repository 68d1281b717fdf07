' Carries month-level billing settings from a schedule just edited in a balloon popup onto this
' month object and onto the month's schedule rows. The single method starts with add-ons shared by
' every service type. It then has one block per service code: numeric codes such as 11, 13 and 76,
' and the two-character "A1" to "A8" prefixes. Each block copies the edited schedule's values
' either into this object's month fields or into the list rows with the same service type and
' provider. Pro-rating values saved in Run before the balloon opened are read once and cleared at
' the start. They are used only by the second block for code 76.
Imports FCLib

Partial Public Class c請求_月単位情報
	
	
	''' <summary>
	''' 吹き出し処理において、
	''' 作成中スケジュールの入力によって発生する対象_の修正を行ないます。
	''' </summary>
	''' <remarks></remarks>
	Public Sub Set月単位情報_吹き出しClosed直後(ByRef iスケジュールデータ_基本 As c請求_基本, ByVal io月間スケジュール_リスト As List(Of c月間DB_データ))
		
		' The caller's list is placed in the work object's clm. The rows are changed in place, and
		' the code-76 block also removes rows from it, so the caller sees those changes.
		Dim 作業 As New mi
		作業.clm = io月間スケジュール_リスト
		
		' The whole update applies only to schedules that are not medical visiting-nursing
		' schedules.
		If iスケジュールデータ_基本.Is医療訪問看護スケジュール Then
			
		Else
			
			
			' The snapshot taken before the balloon opened is copied into locals first. Run's
			' fields are then cleared so a later balloon does not inherit this one's values.
			Dim 日割タイプ As Boolean = Run.吹き出し表示直前の_スケジュールデータ_日割タイプ
			Dim 日割開始日 As Integer = Run.吹き出し表示直前の_スケジュールデータ_日割開始日
			Dim 日割終了日 As Integer = Run.吹き出し表示直前の_スケジュールデータ_日割終了日
			Dim スケジュールは新規吹き出し As Boolean = Run.吹き出し表示直前の_スケジュールは新規吹き出し
			
			Run.吹き出し表示直前の_スケジュールデータ_日割タイプ = False
			Run.吹き出し表示直前の_スケジュールデータ_日割開始日 = 0
			Run.吹き出し表示直前の_スケジュールデータ_日割終了日 = 0
			Run.吹き出し表示直前の_スケジュールは新規吹き出し = False
			
			' Numeric service code used by the Select Case blocks below. The two-character prefix
			' is used to match rows, including the "A" codes.
			Dim 正のサービス種類 As Integer = fc.ToInt(iスケジュールデータ_基本.サービス種類, False)
			Dim 頭2桁サービス種類 As String = Mid(iスケジュールデータ_基本.サービス種類, 1, 2)
			
			' Runs before the shared loop below. The loop then copies the edited schedule's
			' provider-level add-ons to every row with the same two-character type prefix and the
			' same provider.
			Me.s_Set吹き出しClosed直後の事業所体制値を月全体に反映(iスケジュールデータ_基本, 作業.clm)
			' The strengthening add-on is copied only to rows flagged as unified within the month.
			' The two improvement add-ons and the mountain-area add-on are copied to every
			' matching row.
			For Each itm As c月間DB_データ In 作業.clm
				
				'例えば定期巡回情報変更などを行なうと、月内の訪問スケジュールおよび訪問リハスケジュールに影響します。
				If (Mid(itm.対象_サービス種類, 1, 2) = 頭2桁サービス種類) AndAlso (itm.FK_サービス事業所 = iスケジュールデータ_基本.FK_事業所) Then
					
					If itm.isサービス提供体制強化加算_月内で統一するサービス Then
						itm.対象_XX_サービス提供体制強化加算 = iスケジュールデータ_基本.対象_XX_サービス提供体制強化
					End If
					itm.対象_XX_介護職員処遇改善加算 = iスケジュールデータ_基本.対象_XX_介護職員処遇改善加算
					itm.対象_XX_介護職員等特定処遇改善加算 = iスケジュールデータ_基本.対象_XX_介護職員等特定処遇改善加算
					itm.対象_XX_中山間地域事業所加算 = iスケジュールデータ_基本.対象_XX_中山間地域事業所
					
					If itm.Is短期系 Then
						
					End If
				End If
			Next
			
			' Code 11: the living-function linkage add-on is copied to rows with the same numeric
			' type and the same provider.
			Select Case 正のサービス種類
				Case 11
					With CType(iスケジュールデータ_基本, c月間スケジュール11_訪問介護)
						
						For Each itm_11 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_11.Intサービス種類 Then
								If .FK_事業所 = itm_11.FK_サービス事業所 Then
									'//吹き出しClose直後なら、ぜったいに現在表示している事業所のデータに変更されているはず。
									itm_11.対象_11_生活機能向上連携加算 = ._s生活機能向上連携加算
								End If
							End If
						Next
						
					End With
			End Select
			
			
			Select Case 正のサービス種類
				Case 13
					' A code-13 schedule of the periodic-patrol subtype leaves the Select here.
					' None of the code-13 month fields or row updates below run for it.
					If TypeOf iスケジュールデータ_基本 Is c月間スケジュール13_訪問看護_定期巡回 Then
						正のサービス種類 = 正のサービス種類
						Exit Select
					End If
					With CType(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)
						
						' Emergency, special-management and terminal designations are handled only
						' when no medical nursing schedule is attached.
						If ._医療_訪問看護スケジュール Is Nothing Then
							
							' Pattern used for each designation. An empty designation clears the
							' month field only if it names the edited provider; otherwise the
							' designated provider is stored. Example: the field holds "P1" and the
							' designation is "". It is cleared if the edited provider is P1 and
							' kept if the edited provider is P2.
							If "" = ._s指定済み_緊急時訪問加算_FK_事業所 Then '何も指定されていない。
								If "" <> 対象_13_緊急時訪問 AndAlso .FK_事業所 = 対象_13_緊急時訪問 Then '現在さされている事業所からも消されたのであれば消去する。
									対象_13_緊急時訪問 = ""
								End If
							Else
								対象_13_緊急時訪問 = ._s指定済み_緊急時訪問加算_FK_事業所
							End If
							
							If "" = ._s指定済み_特別管理加算_FK_事業所 Then '何も指定されていない。
								If "" <> 対象_13_特別管理 AndAlso .FK_事業所 = 対象_13_特別管理 Then '現在さされている事業所からも消されたのであれば消去する。
									対象_13_特別管理 = ""
								End If
							Else
								対象_13_特別管理 = ._s指定済み_特別管理加算_FK_事業所
								' The management category is copied only when the designated
								' provider is the one being edited, so another provider's category
								' is not overwritten.
								If .FK_事業所 = ._s指定済み_特別管理加算_FK_事業所 Then '現在表示している事業所
									対象_13_特別管理加算区分 = ._s特別管理加算区分
								End If
							End If
							
							' With no terminal designation, rows of the edited type and provider
							' lose terminal care and the death date. This happens even when the
							' month field still names another provider.
							If "" = ._s指定済み_ターミナルケア加算_FK_事業所 Then '何も指定されていない。
								If "" <> 対象_13_ターミナル AndAlso .FK_事業所 = 対象_13_ターミナル Then '現在さされている事業所からも消されたのであれば消去する。
									対象_13_ターミナル = "" '※吹き出しClose直後は現在表示している事業所しか見れない。
								End If
								For Each itm_13 As c月間DB_データ In 作業.clm
									If iスケジュールデータ_基本.intサービス種類 = itm_13.Intサービス種類 AndAlso iスケジュールデータ_基本.FK_事業所 = itm_13.FK_サービス事業所 Then '現在さされている事業所
										itm_13.対象_13_ターミナルケア = cVal._1なし
										itm_13.対象_13_死亡日 = Nothing
									End If
								Next
							Else
								対象_13_ターミナル = ._s指定済み_ターミナルケア加算_FK_事業所
								' With a designation, rows of the edited type and provider take
								' the edited schedule's terminal flag and death date. This applies
								' whether or not the designated provider is the edited one.
								For Each itm_13 As c月間DB_データ In 作業.clm
									If iスケジュールデータ_基本.intサービス種類 = itm_13.Intサービス種類 AndAlso iスケジュールデータ_基本.FK_事業所 = itm_13.FK_サービス事業所 Then '現在さされている事業所
										itm_13.対象_13_ターミナルケア = CType(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)._s有無_ターミナルケア
										itm_13.対象_13_死亡日 = ._s死亡日
									End If
								Next
							End If
							
						End If
						
						' Rows of the edited provider take the care-linkage flag and attendance
						' date. Rows of other providers of the same type are reset only when the
						' edited provider turns the flag on (value 2), so those rows lose it.
						For Each itm_13 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_13.Intサービス種類 Then
								If .FK_事業所 = itm_13.FK_サービス事業所 Then
									itm_13.対象_13_看護介護連携強化加算 = ._s有無_介護連携強化加算
									itm_13.対象_13_介護連携強化加算_出席日 = ._s摘要_連携加算_出席日
									
									' Periodic-patrol nursing rows keep their own nursing-system
									' value. Only the other rows take the edited value.
									If itm_13.Is看護_定期巡回 Then
									Else '看護職員体制の全額月間統一。
										itm_13.対象_13_看護体制強化加算 = ._s有無_看護体制強化加算
									End If
								Else
									If fc.ToInt(._s有無_介護連携強化加算, False) = 2 Then
										itm_13.対象_13_看護介護連携強化加算 = "1.なし"
										itm_13.対象_13_介護連携強化加算_出席日 = Nothing
									End If
								End If
							End If
						Next
						
						対象_XX_退院時共同指導加算_サービス種類_1回目 = ._s指定済み_退院時共同指導加算_サービス種類_1回目
						対象_XX_退院時共同指導加算_FK_事業所_1回目 = ._s指定済み_退院時共同指導加算_FK_事業所_1回目
						対象_XX_退院時共同指導加算_摘要_指導日_1回目 = ._s摘要_指導加算_指導日_1回目 '今のところ指導加算は、保険証に記載が無いので 対象_13_退院時共同___ではない。
						
						対象_XX_退院時共同指導加算_サービス種類_2回目 = ._s指定済み_退院時共同指導加算_サービス種類_2回目
						対象_XX_退院時共同指導加算_FK_事業所_2回目 = ._s指定済み_退院時共同指導加算_FK_事業所_2回目
						対象_XX_退院時共同指導加算_摘要_指導日_2回目 = ._s摘要_指導加算_指導日_2回目 '今のところ指導加算は、保険証に記載が無いので 対象_13_退院時共同___ではない。
						
					End With
			End Select
			
			Select Case 正のサービス種類
				Case 63
					With CType(iスケジュールデータ_基本, c月間スケジュール63_予防訪問看護)
						
						' Code 63 repeats the code-13 designation handling. Its terminal branch
						' changes only the month field and leaves the rows untouched.
						If ._医療_訪問看護スケジュール Is Nothing Then '予防訪問看護は無条件で Nothing !!
							
							If "" = ._s指定済み_緊急時訪問加算_FK_事業所 Then '何も指定されていない。
								If "" <> 対象_63_緊急時訪問 AndAlso .FK_事業所 = 対象_63_緊急時訪問 Then '現在さされている事業所からも消されたのであれば消去する。
									対象_63_緊急時訪問 = ""
								End If
							Else
								対象_63_緊急時訪問 = ._s指定済み_緊急時訪問加算_FK_事業所
							End If
							
							If "" = ._s指定済み_特別管理加算_FK_事業所 Then '何も指定されていない。
								If "" <> 対象_63_特別管理 AndAlso .FK_事業所 = 対象_63_特別管理 Then '現在さされている事業所からも消されたのであれば消去する。
									対象_63_特別管理 = ""
								End If
							Else
								対象_63_特別管理 = ._s指定済み_特別管理加算_FK_事業所
								If .FK_事業所 = ._s指定済み_特別管理加算_FK_事業所 Then '現在表示している事業所
									対象_63_特別管理加算区分 = ._s特別管理加算区分
								End If
							End If
							
							If "" = ._s指定済み_ターミナルケア加算_FK_事業所 Then '何も指定されていない。
								If "" <> 対象_63_ターミナル AndAlso .FK_事業所 = 対象_63_ターミナル Then '現在さされている事業所からも消されたのであれば消去する。
									対象_63_ターミナル = ""
								End If
							Else
								対象_63_ターミナル = ._s指定済み_ターミナルケア加算_FK_事業所
							End If
							
						End If
						
						' Only the nursing-system add-on is copied to rows of the same type and
						' provider.
						For Each itm_63 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_63.Intサービス種類 Then
								If .FK_事業所 = itm_63.FK_サービス事業所 Then
									'13とは異なり24歳以降も出現する。'対象_XX_看護体制強化加算
									itm_63.対象_13_看護体制強化加算 = ._s有無_看護体制強化加算
								End If
							End If
						Next
						
						対象_XX_退院時共同指導加算_サービス種類_1回目 = ._s指定済み_退院時共同指導加算_サービス種類_1回目
						対象_XX_退院時共同指導加算_FK_事業所_1回目 = ._s指定済み_退院時共同指導加算_FK_事業所_1回目
						対象_XX_退院時共同指導加算_摘要_指導日_1回目 = ._s摘要_指導加算_指導日_1回目 '今のところ指導加算は、保険証に記載が無いので 対象_13_退院時共同___ではない。
						
						対象_XX_退院時共同指導加算_サービス種類_2回目 = ._s指定済み_退院時共同指導加算_サービス種類_2回目
						対象_XX_退院時共同指導加算_FK_事業所_2回目 = ._s指定済み_退院時共同指導加算_FK_事業所_2回目
						対象_XX_退院時共同指導加算_摘要_指導日_2回目 = ._s摘要_指導加算_指導日_2回目 '今のところ指導加算は、保険証に記載が無いので 対象_13_退院時共同___ではない。
						
					End With
			End Select
			
			
			
			' Applies to codes 13 and 63, but only when the edited schedule is a code-13 nursing
			' object with qualification class 2.
			If (13 = 正のサービス種類) OrElse (63 = 正のサービス種類) Then
				
				If TypeOf iスケジュールデータ_基本 Is c月間スケジュール13_訪問看護 Then
					If fc.ToInt(CType(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)._s資格者区分, False) = 2 Then 'S
						
						' True when the edited schedule's forced over-two-rehab flag equals 2.
						' Every matching row is set to 2該当 or 1非該当 from this one value.
						Dim 有無 As Boolean = fc.ToInt(CType(iスケジュールデータ_基本, c月間スケジュール13_訪問看護)._s有無_強制でリハビリ2超, False) = 2
						
						' Days 1 to 31 are checked. A day is used only when the edited schedule's
						' day list holds a positive value at row 8 for it.
						For 日付D As Integer = 1 To 31 '日付
							If 0 < iスケジュールデータ_基本.日付リスト.サービス日(8, 日付D) Then
								'2014/2 まず、作成中のリハスケジュールの資格者区分を 強制的にあわせる。
								'更新調査の場合、事業所の情報より、診療報酬証からの情報を優先するため、
								'作成中のリハスケジュールの資格者区分にすべてを統一する =＝＝＝＝＝＝＝＝＝（目的）
								For Each 訪問リハスケジュール As c月間DB_データ In 作業.clm
									If 正のサービス種類 = 訪問リハスケジュール.Intサービス種類 Then
										If iスケジュールデータ_基本.FK_事業所 = 訪問リハスケジュール.FK_サービス事業所 Then
											' InStr returns 0 when "定期" is absent (binary
											' comparison), so rows whose code name contains it are
											' skipped.
											If InStr(訪問リハスケジュール.対象_サービスコード名称, "定期", vbBinaryCompare) = 0 Then '定期ではない
												' Only rows starting on the checked day and already
												' holding qualification class 2 change. Example: the
												' edited schedule has service on day 5 and the flag
												' is true. A matching row starting on day 5 becomes
												' 2該当; a row starting on day 6 is left alone.
												If 日付D = fc.d日付関係.日付D_Int(訪問リハスケジュール.サービス開始日時) Then
													If fc.ToInt(訪問リハスケジュール.対象_13_資格者区分, False) = 2 Then
														If 有無 Then
															訪問リハスケジュール.対象_13_強制でリハビリ2超 = cVal._2該当
														Else
															訪問リハスケジュール.対象_13_強制でリハビリ2超 = cVal._1非該当
														End If
													End If
												End If
											End If '定期ではない
										End If
									End If
								Next
								'------------------------------------------------=
							End If
						Next
					End If
				End If
				
			End If
			
			
			Select Case 正のサービス種類
				Case 76
					With CType(iスケジュールデータ_基本, c月間スケジュール76_定期巡回随時訪問介護看護)
						' Code 76 designations are handled only when the fee class is 2 and the
						' nursing service flag is set. Otherwise the month fields and rows keep
						' their values.
						If fc.ToInt(._s訪問介護看護費区分, False) = 2 Then
							If ._s有無_看護サービスあり Then
								If "" = ._s指定済み_緊急時訪問加算_FK_事業所 Then '何も指定されていない。
									If "" <> 対象_76_緊急時訪問 AndAlso .FK_事業所 = 対象_76_緊急時訪問 Then '現在さされている事業所からも消されたのであれば消去する。
										対象_76_緊急時訪問 = ""
									End If
								Else
									対象_76_緊急時訪問 = ._s指定済み_緊急時訪問加算_FK_事業所
								End If
								
								If "" = ._s指定済み_特別管理加算_FK_事業所 Then '何も指定されていない。
									If "" <> 対象_76_特別管理 AndAlso .FK_事業所 = 対象_76_特別管理 Then '現在さされている事業所からも消されたのであれば消去する。
										対象_76_特別管理 = ""
									End If
								Else
									対象_76_特別管理 = ._s指定済み_特別管理加算_FK_事業所
									If .FK_事業所 = ._s指定済み_特別管理加算_FK_事業所 Then '現在表示している事業所
										対象_76_特別管理加算区分 = ._s特別管理加算区分
									End If
								End If
								
								If "" = ._s指定済み_ターミナルケア加算_FK_事業所 Then '何も指定されていない。
									If "" <> 対象_76_ターミナル AndAlso .FK_事業所 = 対象_76_ターミナル Then '現在さされている事業所からも消されたのであれば消去する。
										対象_76_ターミナル = "" '※吹き出しClose直後は現在表示している事業所しか見れない。
									End If
									' Clears terminal care and the death date on rows of the
									' edited type and provider, in the same way as the code-13
									' block.
									For Each itm_76_訪問 As c月間DB_データ In 作業.clm
										If iスケジュールデータ_基本.intサービス種類 = itm_76_訪問.Intサービス種類 AndAlso iスケジュールデータ_基本.FK_事業所 = itm_76_訪問.FK_サービス事業所 Then '現在さされている事業所
											itm_76_訪問.対象_13_ターミナルケア = cVal._1なし
											itm_76_訪問.対象_7X_死亡日 = Nothing
										End If
									Next
								Else
									対象_76_ターミナル = ._s指定済み_ターミナルケア加算_FK_事業所
									For Each itm_76_訪問 As c月間DB_データ In 作業.clm
										If iスケジュールデータ_基本.intサービス種類 = itm_76_訪問.Intサービス種類 AndAlso iスケジュールデータ_基本.FK_事業所 = itm_76_訪問.FK_サービス事業所 Then '現在さされている事業所
											' The terminal flag is converted to 1なし or 2あり before
											' it is stored, unlike the code-13 block, which copies
											' it as is.
											itm_76_訪問.対象_13_ターミナルケア = cVal.To_1なし_or_2あり(CType(iスケジュールデータ_基本, c月間スケジュール76_定期巡回随時訪問介護看護)._s有無_ターミナルケア)
											itm_76_訪問.対象_7X_死亡日 = CType(iスケジュールデータ_基本, c月間スケジュール76_定期巡回随時訪問介護看護)._s死亡日
										End If
									Next
								End If
								
								'///以下6件
								If ._s有無_看護サービスあり Then
									対象_XX_退院時共同指導加算_サービス種類_1回目 = ._s指定済み_退院時共同指導加算_サービス種類_1回目
									対象_XX_退院時共同指導加算_FK_事業所_1回目 = ._s指定済み_退院時共同指導加算_FK_事業所_1回目
									対象_XX_退院時共同指導加算_摘要_指導日_1回目 = ._s摘要_指導加算_指導日_1回目 '今のところ指導加算は、保険証に記載が無いので 対象_13_退院時共同___ではない。
									
									対象_XX_退院時共同指導加算_サービス種類_2回目 = ._s指定済み_退院時共同指導加算_サービス種類_2回目
									対象_XX_退院時共同指導加算_FK_事業所_2回目 = ._s指定済み_退院時共同指導加算_FK_事業所_2回目
									対象_XX_退院時共同指導加算_摘要_指導日_2回目 = ._s摘要_指導加算_指導日_2回目 '今のところ指導加算は、保険証に記載が無いので 対象_13_退院時共同___ではない。
								End If
							End If
							
						End If
					End With
			End Select
			
			Select Case 正のサービス種類
				' Code 77 makes no change here.
				Case 77 '定期巡回は個別スケジュールにてその場で結果が出る。(細切れで実績おくることが叶うため)
					
			End Select
			
			
			
			'2012/06/19 事業所の在籍確認は作成の都度。(前納)
			Select Case 正のサービス種類
				' Code 15 rows of the edited provider take the linkage add-on, the ADL add-on, the
				' ADL value and the ADL measurement date.
				Case 15
					With CType(iスケジュールデータ_基本, c月間スケジュール15_通所介護)
						For Each itm_15 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_15.Intサービス種類 Then
								If .FK_事業所 = itm_15.FK_サービス事業所 Then
									'//吹き出しClose直後なら、ぜったいに現在表示している事業所のデータに変更されているはず。
									itm_15.対象_XX_生活機能向上連携加算 = ._s生活機能向上連携加算
									itm_15.対象_15_ADL維持等加算 = ._sADL維持等加算
									itm_15.対象_通所_ADL値 = ._sADL維持等加算_摘要_ADL値
									itm_15.対象_通所_ADL値測定日 = ._sADL維持等加算_摘要_ADL値測定日
								End If
							End If
						Next
					End With
			End Select
			
			Select Case 正のサービス種類
				' Code 78 copies the same four values as code 15, but into its own ADL field.
				Case 78
					With CType(iスケジュールデータ_基本, c月間スケジュール78_地域密着型通所介護)
						For Each itm_78 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_78.Intサービス種類 Then
								If .FK_事業所 = itm_78.FK_サービス事業所 Then
									'//吹き出しClose直後なら、ぜったいに現在表示している事業所のデータに変更されているはず。
									itm_78.対象_XX_生活機能向上連携加算 = ._s生活機能向上連携加算
									itm_78.対象_78_ADL維持等加算 = ._sADL維持等加算
									itm_78.対象_通所_ADL値 = ._sADL維持等加算_摘要_ADL値
									itm_78.対象_通所_ADL値測定日 = ._sADL維持等加算_摘要_ADL値測定日
								End If
							End If
						Next
					End With
			End Select
			
			Select Case 正のサービス種類
				' Codes 72 and 74 both treat the edited schedule as the 72 type and copy only the
				' linkage add-on.
				Case 72, 74
					With CType(iスケジュールデータ_基本, c月間スケジュール72_認知症通所介護)
						For Each itm_78 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_78.Intサービス種類 Then
								If .FK_事業所 = itm_78.FK_サービス事業所 Then
									'//吹き出しClose直後なら、ぜったいに現在表示している事業所のデータに変更されているはず。
									itm_78.対象_XX_生活機能向上連携加算 = ._s生活機能向上連携加算
								End If
							End If
						Next
					End With
			End Select
			
			Select Case 正のサービス種類
				' First of two code-76 blocks. It copies the linkage add-on before the pro-rating
				' rework further down.
				Case 76
					With CType(iスケジュールデータ_基本, c月間スケジュール76_定期巡回随時訪問介護看護)
						For Each itm_76 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_76.Intサービス種類 Then
								If .FK_事業所 = itm_76.FK_サービス事業所 Then
									'//吹き出しClose直後なら、ぜったいに現在表示している事業所のデータに変更されているはず。
									itm_76.対象_XX_生活機能向上連携加算 = ._s生活機能向上連携加算
								End If
							End If
						Next
					End With
			End Select
			
			
			
			
			Select Case 正のサービス種類
				Case 14
					With CType(iスケジュールデータ_基本, c月間スケジュール14_訪問リハ)
						対象_14_退院日 = ._s退院日
						' Rows flagged as system-date rows are skipped. The management add-on goes
						' only to the edited provider's rows, and only when the schedule cannot be
						' billed alone.
						For Each itm_14 As c月間DB_データ In 作業.clm.Where(Function(ky) Not ky.Isシステム日付)
							If 正のサービス種類 = itm_14.Intサービス種類 Then
								
								'2012/06/19 事業所の在籍確認は作成の都度。(前納)
								If .FK_事業所 = itm_14.FK_サービス事業所 And .Is単独算定可能スケジュール = False Then itm_14.対象_14_リハビリマネジメント加算 = ._sリハビリマネジメント加算
								' The VISIT number is copied to every row of the same type,
								' whatever its provider.
								itm_14.VISIT登録番号 = ._sVISIT登録番号 '○ 今現在の情報を他のスケジュールにも反映。
							End If
						Next
					End With
			End Select
			
			
			Select Case 正のサービス種類
				Case 16
					With CType(iスケジュールデータ_基本, c月間スケジュール16_通所リハ)
						
						対象_16_退院日 = ._s退院日
						For Each itm_16 As c月間DB_データ In 作業.clm.Where(Function(ky) Not ky.Isシステム日付)
							If 正のサービス種類 = itm_16.Intサービス種類 Then
								If .FK_事業所 = itm_16.FK_サービス事業所 Then
									
									'2012/06/19 事業所の在籍確認は作成の都度。(前納)
									If .Is単独算定可能スケジュール = False Then itm_16.対象_16_リハビリマネジメント加算 = ._sリハビリマネジメント加算
									
									' Value 2 leaves rows unchanged. なし clears only rows holding
									' 3, and any other value is copied. Example: edited なし, row 3
									' → row becomes 1なし; edited なし, row 2 → row stays 2.
									If 2 = fc.ToInt(._s認知症短期集中リハビリ加算, False) Then
									ElseIf cVal.Isなし(._s認知症短期集中リハビリ加算) Then
										If (3 = fc.ToInt(itm_16.対象_16_認知症短期集中, False)) Then
											itm_16.対象_16_認知症短期集中 = cVal._1なし
										End If
									Else
										itm_16.対象_16_認知症短期集中 = ._s認知症短期集中リハビリ加算
									End If
									
									itm_16.対象_16_生活行為向上リハ加算 = ._s生活行為向上リハ加算
									itm_16.対象_16_生活リハ後の継続減算 = ._s有無_生活行為向上リハ減算
									itm_16.VISIT登録番号 = ._sVISIT登録番号 '○ 今現在の情報を他のスケジュールにも反映。
								End If
							End If
						Next
					End With
			End Select
			
			
			' The "A" codes are matched by prefix, since the numeric code is not used for them. A1
			' rows with the same prefix and provider take the linkage add-on.
			If "A1" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA1_訪問型サービス)
					'予防においては、パターン変更以外にて日割移行は不可能である。
					'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
					'(前納)月単位情報と実体の有無を.clmから判断するために。
					対象_A1_訪問介護費区分 = ._s訪問介護費区分
					対象_A1_給付単位_日割有無 = .Is日割タイプ
					For Each itm As c月間DB_データ In 作業.clm
						If Mid(iスケジュールデータ_基本.サービス種類, 1, 2) = Mid(itm.対象_サービス種類, 1, 2) Then
							If .FK_事業所 = itm.FK_サービス事業所 Then
								itm.対象_11_生活機能向上連携加算 = ._s生活機能向上連携加算
							End If
						End If
					Next
				End With
			End If
			
			If "A2" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA2_訪問型サービス独自)
					'予防においては、パターン変更以外にて日割移行は不可能である。
					'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
					'(前納)月単位情報と実体の有無を.clmから判断するために。
					対象_A2_訪問介護費区分 = ._s訪問介護費区分
					対象_A2_給付単位_日割有無 = .Is日割タイプ
					For Each itm As c月間DB_データ In 作業.clm
						If Mid(iスケジュールデータ_基本.サービス種類, 1, 2) = Mid(itm.対象_サービス種類, 1, 2) Then
							If .FK_事業所 = itm.FK_サービス事業所 Then
								' For A2, only rows whose pattern equals the edited schedule's
								' pattern take the add-on and its pattern.
								If itm.GetA2A6訪問型通所型サービス独自_パターン = ._sパターン Then
									itm.対象_11_生活機能向上連携加算 = ._s生活機能向上連携加算
									itm.対象_訪問_生活機能向上加算_パターン = ._sパターン_生活機能向上加算 '※この項目の存在は、Get6_生活機能向上加算_ClassにてIs_月単位情報であることをチェックすれば省略可能である。
								End If
							End If
						End If
					Next
				End With
			End If
			
			' Delegate built over the work object and called with a two-character code by the A3,
			' A4, A7 and A8 blocks.
			Dim 実体有 As New mk(Of String, Boolean)(AddressOf 作業.cln)
			If "A3" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
					' The flag is False only when the edited schedule is not pro-rated and the
					' delegate returns False for "A3". Example: not pro-rated and delegate True →
					' True.
					Me.対象_A3_給付単位_日割有無 = If((.Is日割タイプ = False) AndAlso (実体有.Invoke("A3") = False), False, True)
				End With
			End If
			If "A4" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
					Me.対象_A4_給付単位_日割有無 = If((.Is日割タイプ = False) AndAlso (実体有.Invoke("A4") = False), False, True)
				End With
			End If
			
			' A5 stores the reduction setting and the pro-rating flag on the month. Its rows of
			' the same prefix and provider take the evaluation and linkage add-ons.
			If "A5" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA5_通所型サービス)
					'予防においては、パターン変更以外にて日割移行は不可能である。
					'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
					'(前納)月単位情報と実体の有無を.clmから判断するために。
					対象_A5_減算指定 = .対象_XX_減算指定
					対象_A5_給付単位_日割有無 = .Is日割タイプ
					For Each itm As c月間DB_データ In 作業.clm
						If Mid(iスケジュールデータ_基本.サービス種類, 1, 2) = Mid(itm.対象_サービス種類, 1, 2) Then
							If .FK_事業所 = itm.FK_サービス事業所 Then
								itm.対象_6X_事業所評価 = ._s有無_事業所評価
								itm.対象_XX_生活機能向上連携加算 = ._s生活機能向上連携加算
							End If
						End If
					Next
				End With
			End If
			
			If "A6" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA6_通所型サービス独自)
					'予防においては、パターン変更以外にて日割移行は不可能である。
					'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
					'(前納)月単位情報と実体の有無を.clmから判断するために。
					対象_A6_減算指定 = .対象_XX_減算指定
					対象_A6_給付単位_日割有無 = .Is日割タイプ
					For Each itm As c月間DB_データ In 作業.clm
						If Mid(iスケジュールデータ_基本.サービス種類, 1, 2) = Mid(itm.対象_サービス種類, 1, 2) Then
							If .FK_事業所 = itm.FK_サービス事業所 Then
								' As for A2, A6 rows must share the edited pattern before the four
								' evaluation and linkage values are copied.
								If itm.GetA2A6訪問型通所型サービス独自_パターン = ._sパターン Then
									itm.対象_6X_事業所評価 = ._s有無_事業所評価
									itm.対象_通所_事業所評価_パターン = ._sパターン_事業所評価 '仮に後々パターン別に変更になってもわかるように
									itm.対象_XX_生活機能向上連携加算 = ._s生活機能向上連携加算
									itm.対象_通所_生活機能向上加算_パターン = ._sパターン_生活機能向上連携加算 '仮に後々パターン別に変更になってもわかるように
								End If
							End If
						End If
					Next
				End With
			End If
			
			
			
			'(前納)月単位情報と実体の有無を.clmから判断するために。
			If "A7" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
					' Same rule as A3, checked against "A7".
					Me.対象_A7_給付単位_日割有無 = If((.Is日割タイプ = False) AndAlso (実体有.Invoke("A7") = False), False, True)
				End With
			End If
			If "A8" = Mid(iスケジュールデータ_基本.サービス種類, 1, 2) Then
				With CType(iスケジュールデータ_基本, c月間スケジュールA3A4A7A8_総合事業独自定率定額)
					' Same rule as A3, checked against "A8".
					Me.対象_A8_給付単位_日割有無 = If((.Is日割タイプ = False) AndAlso (実体有.Invoke("A8") = False), False, True)
				End With
			End If
			
			
			'(前納)月単位情報と実体の有無を.clmから判断するために。
			Select Case 正のサービス種類
				Case 61
					With CType(iスケジュールデータ_基本, c月間スケジュール61_予防訪問介護)
						'予防においては、パターン変更以外にて日割移行は不可能である。
						'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
						'(前納)月単位情報と実体の有無を.clmから判断するために。
						対象_61_訪問介護費区分 = ._s訪問介護費区分
						対象_61_給付単位_日割有無 = .Is日割タイプ
						
						' Code 61 reads its linkage value from _s有無_生活機能向上連携加算, not from
						' _s生活機能向上連携加算 as the other blocks do.
						For Each itm_61 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_61.Intサービス種類 Then
								If .FK_事業所 = itm_61.FK_サービス事業所 Then
									itm_61.対象_11_生活機能向上連携加算 = ._s有無_生活機能向上連携加算
								End If
							End If
						Next
					End With
			End Select
			
			
			Select Case 正のサービス種類
				Case 64
					With CType(iスケジュールデータ_基本, c月間スケジュール64_予防訪問リハ)
						対象_64_退院日 = ._s退院日
						' Code 64 stores the discharge date on the month. Rows of the edited
						' provider take the evaluation and management add-ons.
						For Each itm_64 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_64.Intサービス種類 Then
								If .FK_事業所 = itm_64.FK_サービス事業所 Then
									itm_64.対象_6X_事業所評価 = ._s有無_事業所評価
									itm_64.対象_64_リハビリマネジメント加算 = ._sリハビリマネジメント加算
								End If
							End If
						Next
					End With
			End Select
			
			
			
			Select Case 正のサービス種類
				Case 65
					With CType(iスケジュールデータ_基本, c月間スケジュール65_予防通所介護)
						'予防においては、パターン変更以外にて日割移行は不可能である。
						'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
						
						'(前納)月単位情報と実体の有無を.clmから判断するために。
						対象_65_減算指定 = .対象_XX_減算指定
						対象_65_給付単位_日割有無 = .Is日割タイプ
						
						' Code 65 rows of the edited provider take only the evaluation add-on.
						For Each itm_65 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_65.Intサービス種類 Then
								If .FK_事業所 = itm_65.FK_サービス事業所 Then
									itm_65.対象_6X_事業所評価 = ._s有無_事業所評価
								End If
							End If
						Next
					End With
			End Select
			
			
			Select Case 正のサービス種類
				Case 66
					With CType(iスケジュールデータ_基本, c月間スケジュール66_予防通所リハ)
						'予防においては、パターン変更以外にて日割移行は不可能である。
						'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
						
						'(前納)月単位情報と実体の有無を.clmから判断するために。
						対象_66_減算指定 = .対象_XX_減算指定
						対象_66_給付単位_日割有無 = .Is日割タイプ
						
						' Code 66 rows of the edited provider take evaluation, management and the
						' two daily-living rehab values.
						For Each itm_66 As c月間DB_データ In 作業.clm
							If 正のサービス種類 = itm_66.Intサービス種類 Then
								If .FK_事業所 = itm_66.FK_サービス事業所 Then
									itm_66.対象_6X_事業所評価 = ._s有無_事業所評価
									itm_66.対象_66_リハビリマネジメント加算 = ._sリハビリマネジメント加算
									itm_66.対象_66_生活行為向上リハ実施加算 = ._s生活行為向上リハ実施加算
									itm_66.対象_66_生活行為向上リハの実施後にリハを継続した場合の減算 = ._s生活行為向上リハの実施後にリハを継続した場合の減算
								End If
							End If
						Next
					End With
			End Select
			
			Select Case 正のサービス種類
				' Codes 73 and 75 change only month fields and touch no rows.
				Case 73
					With CType(iスケジュールデータ_基本, c月間スケジュール73_小規模多機能)
						'予防においては、パターン変更以外にて日割移行は不可能である。
						'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
						
						'(前納)月単位情報と実体の有無を.clmから判断するために。
						対象_73_減算指定 = .対象_XX_減算指定
						対象_73_給付単位_日割有無 = .Is日割タイプ
					End With
			End Select
			
			Select Case 正のサービス種類
				Case 75
					With CType(iスケジュールデータ_基本, c月間スケジュール75_予防小規模多機能)
						'予防においては、パターン変更以外にて日割移行は不可能である。
						'是が故に、日割タイプ（中断にて半月作成中）に対するのケアは不要。
						
						'(前納)月単位情報と実体の有無を.clmから判断するために。
						対象_75_減算指定 = .対象_XX_減算指定
						対象_75_給付単位_日割有無 = .Is日割タイプ
					End With
			End Select
			
			Select Case 正のサービス種類
				' Code 71 stores only the pro-rating flag.
				Case 71
					With CType(iスケジュールデータ_基本, c月間スケジュール71_夜間訪問介護)
						'(前納)月単位情報と実体の有無を.clmから判断するために。
						対象_71_給付単位_日割有無 = .Is日割タイプ
					End With
			End Select
			'////////////////////////////////////////////////////////
			Select Case 正のサービス種類
				Case 76
					With CType(iスケジュールデータ_基本, c月間スケジュール76_定期巡回随時訪問介護看護)
						For Each itm_76 As c月間DB_データ In 作業.clm
							' A row counts as pro-rated when its code name contains 日割 but not
							' 同一建物減算. Every row counts as pro-rated when the edited schedule is
							' itself pro-rated.
							Dim Is日割対象建物加算スケジュール As Boolean = (0 < InStr(itm_76.サービスコード名称, "日割") AndAlso 0 = InStr(itm_76.サービスコード名称, "同一建物減算")) OrElse .Is日割タイプ
							If (itm_76.Intサービス種類 = .intサービス種類) AndAlso (itm_76.FK_サービス事業所 = .FK_事業所) Then
								' Initial add-on rows are skipped, so they keep their fee class
								' and management add-on.
								If Not itm_76.Is地域密着型_7X_初期加算行 Then
									If Is日割対象建物加算スケジュール Then
										' For an existing balloon, only rows whose range equals
										' the saved pre-edit range move to the new range. Example:
										' saved 1–15, row 1–15, new 1–20 → the row becomes 1–20
										' and takes the new fee class. A row covering 16–31 keeps
										' both its range and its class.
										If (Not スケジュールは新規吹き出し) _
											AndAlso ((日割開始日 = itm_76.対象_XX_日割開始日) AndAlso (日割終了日 = itm_76.対象_XX_日割終了日)) Then
											itm_76.対象_XX_日割開始日 = .日割_サービス開始日付
											itm_76.対象_XX_日割終了日 = .日割_サービス終了日付
										End If
										
										If (itm_76.対象_XX_日割開始日 = .日割_サービス開始日付) _
											AndAlso (itm_76.対象_XX_日割終了日 = .日割_サービス終了日付) Then
											itm_76.対象_76_訪問介護看護_訪問介護看護費区分 = ._s訪問介護看護費区分
											'☆実体が無いと、Flagが消されるのは、全ての業務項目たっと。
										End If
									Else
										itm_76.対象_76_訪問介護看護_訪問介護看護費区分 = ._s訪問介護看護費区分
									End If
									
									' Fee class 1 or 3 turns the row's nursing-service flag off.
									' This is checked after the class may have changed above.
									If (fc.ToInt(itm_76.対象_76_訪問介護看護_訪問介護看護費区分, False) = 1) _
										OrElse (fc.ToInt(itm_76.対象_76_訪問介護看護_訪問介護看護費区分, False) = 3) Then
										If itm_76.対象_76_訪問介護看護_看護サービス Then
											itm_76.対象_76_訪問介護看護_看護サービス = False
										End If
									End If
									
									itm_76.対象_7X_総合マネジメント体制強化加算 = ._s有無_総合マネジメント体制強化加算
								End If
								
							End If
						Next
						' Runs after the range and class updates above, so it sees the updated
						' rows.
						Me.s_再Set日割情報(iスケジュールデータ_基本.intサービス種類, 作業.clm)
						
						If ._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.定期巡回 Then
							Me.対象_76_給付単位_日割有無 = .Is日割タイプ
						End If
						
						' Duplicates are only collected while clm is being enumerated. Removing
						' from a List during For Each over it would throw.
						Dim ar削除するItems As New List(Of c月間DB_データ)
						For Each itm_76 As c月間DB_データ In 作業.clm
							' Each reduction row looks for a duplicate, scanning from the end
							' of the list back to the row itself. A duplicate is a later row
							' with the same type, provider, same-building pro-rated flag and
							' start day. Every such row not yet marked is marked, and
							' the provider is not limited to the edited one.
							If (itm_76.Intサービス種類 = .intサービス種類) AndAlso itm_76.Is地域密着型_7X_減算独立行 Then
								'☆一応後ろからチェックする==================================================
								Dim cfl As New cFor(Of c月間DB_データ)(作業.clm, cFor(Of c月間DB_データ).en処理順.最後から)
								For Each 原本 As c月間DB_データ In cfl
									If itm_76.Equals(原本) Then Exit For
									If itm_76.Intサービス種類 = 原本.Intサービス種類 Then
										If (itm_76.FK_サービス事業所 = 原本.FK_サービス事業所) _
											AndAlso (原本.Is地域密着型_7X_減算独立行) _
											AndAlso (原本.Is地域密着型_7X_同一建物減算日割行 = itm_76.Is地域密着型_7X_同一建物減算日割行) _
											AndAlso (fc.d日付関係.日付D_Int(itm_76.サービス開始日時) = fc.d日付関係.日付D_Int(原本.サービス開始日時)) _
											AndAlso (Not ar削除するItems.Contains(原本)) Then
											
											ar削除するItems.Add(原本)
										End If
									End If
								Next
							End If
						Next
						' Removal happens after both loops have ended. A row marked more than once
						' appears only once in the list, so it is removed once.
						For Each 削除する請求 As c月間DB_データ In ar削除するItems
							作業.clm.Remove(削除する請求)
						Next
						
						' Provider-level add-ons are spread only when the edited schedule is
						' neither an initial add-on row nor a reduction row. The rows removed
						' above are no longer in clm when this runs.
						If (.Is地域密着型_7X_初期加算行) OrElse (.Is地域密着型_7X_減算独立行) Then
						Else
							For Each itm_76Others As c月間DB_データ In 作業.clm
								If (.intサービス種類 = itm_76Others.Intサービス種類) _
									AndAlso (.FK_事業所 = itm_76Others.FK_サービス事業所) Then
									itm_76Others.対象_XX_介護職員処遇改善加算 = .対象_XX_介護職員処遇改善加算
									itm_76Others.対象_XX_介護職員等特定処遇改善加算 = .対象_XX_介護職員等特定処遇改善加算
									itm_76Others.対象_XX_サービス提供体制強化加算 = .対象_XX_サービス提供体制強化
									itm_76Others.対象_XX_中山間地域事業所加算 = .対象_XX_中山間地域事業所
								End If
							Next
						End If
						
					End With
			End Select
			
			' Code 77 makes no change here either.
			Select Case 正のサービス種類
				Case 77
					
			End Select
			
		End If
	End Sub
End Class
