' Classifies one billing row by its service type (サービス種類), service code (サービスコード) and service name
' (サービス名称) through read-only Boolean properties. Rows are matched in three ways: against code
' constants held on the c月間スケジュール classes, by two-character prefixes of the type or code, or by
' text found in the service name. Some properties also cast Me to a schedule subclass and read its
' kind field. Several properties combine others, and _pソート用_開始時間_String uses them to give add-on
' and reduction rows sort keys that come after ordinary visit times.
Option Strict Off
Option Explicit On

Imports FCLib

Partial Public Class c請求_基本
	
	Public ReadOnly Property Is特地加算行() As Boolean
		Get
			
			' The numeric form drives the numeric comparisons below. The A1 and A2 types are
			' matched by the first two characters of the raw string instead.
			Dim iサービス種類 As Integer = fc.ToInt(サービス種類, False)
			' For this group, code 8000 always matches. Code 8001 also matches for 61, A1, A2 and
			' 13, and code 8002 for A1, A2 and 13. For example, type 11 with 8001 gives False,
			' while type 13 with 8002 gives True.
			If 11 = iサービス種類 OrElse 12 = iサービス種類 OrElse 13 = iサービス種類 OrElse 61 = iサービス種類 OrElse 62 = iサービス種類 OrElse 63 = iサービス種類 OrElse 71 = iサービス種類 OrElse _
			   "A1" = Mid(サービス種類, 1, 2) OrElse "A2" = Mid(サービス種類, 1, 2) Then
				If "8000" = サービスコード Then Return True
				If fc.ToInt(サービス種類, False) = 61 AndAlso "8001" = サービスコード Then
					Return True
				End If
				If "A1" = Mid(サービス種類, 1, 2) Then
					If "8001" = サービスコード OrElse "8002" = サービスコード Then
						Return True
					End If
				ElseIf "A2" = Mid(サービス種類, 1, 2) Then 
					If "8001" = サービスコード OrElse "8002" = サービスコード Then
						Return True
					End If
				End If
				If 13 = fc.ToInt(サービス種類, False) Then
					If "8001" = サービスコード OrElse "8002" = サービスコード Then
						Return True
					End If
				End If
			Else
				' The other types use constants from their schedule classes. Type 64 reuses the 14
				' constant, and 31 and 34 share one constant. For 17 and 67, any code starting
				' with "80" counts.
				Select Case iサービス種類
					Case 17, 67
						If "80" = Mid(サービスコード, 1, 2) Then Return True
					Case 76
						If c月間スケジュール76_定期巡回随時訪問介護看護.Code特別地域訪問看護加算 = サービスコード OrElse c月間スケジュール76_定期巡回随時訪問介護看護.Code特別地域訪問看護加算日割 = サービスコード Then Return True
					Case 31, 34
						If c月間スケジュール31_療養指導.Code特別地域加算 = サービスコード Then Return True
					Case 14
						If c月間スケジュール14_訪問リハ.Code特別地域加算 = サービスコード Then Return True
					Case 64
						If c月間スケジュール14_訪問リハ.Code特別地域加算 = サービスコード Then Return True
				End Select
			End If
			
			Return False
			
		End Get
	End Property

	Public ReadOnly Property Is介護職員処遇改善加算行() As Boolean
		Get
			' Delegates to the shared check so this row and the sort key below classify
			' processing-improvement rows the same way.
			Return c介護職員処遇改善_加算率.f_Is介護職員処遇改善加算(サービス種類, サービスコード)
		End Get
	End Property

	Public ReadOnly Property Is介護職員等特定処遇改善加算行() As Boolean
		Get
			Return c介護職員等特定処遇改善_加算率.f_Is介護職員等特定処遇改善加算(サービス種類, サービスコード)
		End Get
	End Property

	Public ReadOnly Property Is特地加算行か介護職員処遇改善加算行か介護職員等特定処遇改善加算行() As Boolean
		Get
			' OrElse short-circuits, so the two improvement checks run only when the special-area
			' check is false.
			Return Is特地加算行 OrElse Is介護職員処遇改善加算行 OrElse Is介護職員等特定処遇改善加算行
		End Get
	End Property

    Public ReadOnly Property Is中山間地域_事業所加算行() As Boolean
        Get

            ' A1 and A2 return here and never reach the numeric Select. Their plain, daily-rate
            ' (日割) and per-use (回数) codes all count.
            If "A1" = Mid(サービス種類, 1, 2) Then
                Return c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算 = サービスコード OrElse c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算_日割 = サービスコード OrElse c月間スケジュールA1_訪問型サービス.Code中山間地域事業所加算_回数 = サービスコード
            ElseIf "A2" = Mid(サービス種類, 1, 2) Then
                Return c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算 = サービスコード OrElse c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算_日割 = サービスコード OrElse
                        c月間スケジュールA2_訪問型サービス独自.Code中山間地域事業所加算_回数 = サービスコード
            End If

			' Several preventive types reuse another class's constants. 62 uses the 12 constant,
			' 63 uses only the first 13 constant, and 64 shares 14. Types 17 and 67 use the "81"
			' code prefix, which sets them apart from "80" in Is特地加算行 and "82" in the user add-on
			' check.
			Select Case fc.ToInt(サービス種類, False)
				Case 11
					Return c月間スケジュール11_訪問介護.Code中山間地域事業所加算 = サービスコード
				Case 12
					Return c月間スケジュール12_訪問入浴.Code中山間地域事業所加算 = サービスコード
				Case 13
					Return c月間スケジュール13_訪問看護.Code中山間地域事業所加算１ = サービスコード OrElse c月間スケジュール13_訪問看護.Code中山間地域事業所加算２ = サービスコード OrElse c月間スケジュール13_訪問看護.Code中山間地域事業所加算２日割 = サービスコード
				Case 14, 64
					Return c月間スケジュール14_訪問リハ.Code中山間地域小規模事業所加算 = サービスコード
				Case 17, 67
					Return "81" = Mid(サービスコード, 1, 2)
				Case 61
					Return c月間スケジュール61_予防訪問介護.Code中山間地域事業所加算 = サービスコード OrElse c月間スケジュール61_予防訪問介護.Code中山間地域事業所加算_日割 = サービスコード
				Case 62
					Return c月間スケジュール12_訪問入浴.Code中山間地域事業所加算 = サービスコード
				Case 63
					Return c月間スケジュール13_訪問看護.Code中山間地域事業所加算１ = サービスコード
				Case 76
					Return c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間事業所加算 = サービスコード OrElse c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間事業所加算日割 = サービスコード
				Case 31, 34
					Return c月間スケジュール31_療養指導.Code中山間地域事業所加算 = サービスコード
				Case Else
					Return False
			End Select
        End Get
    End Property

    Public ReadOnly Property Is中山間地域_利用者加算行() As Boolean
        Get
            ' The prefix test comes first, so A1, A2, A5 and A6 never reach the numeric Select.
            ' This check covers more types than the office add-on does, including 15, 16, 65, 66,
            ' 73, 75, 77 and 78.
            Select Case Mid(サービス種類, 1, 2)
                Case "A1"
                    Return c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_日割 = サービスコード OrElse c月間スケジュールA1_訪問型サービス.Code中山間地域利用者加算_回数 = サービスコード
                Case "A2"
                    Return c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_日割 = サービスコード OrElse c月間スケジュールA2_訪問型サービス独自.Code中山間地域利用者加算_回数 = サービスコード
                Case "A5"
                    Return c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算_日割 = サービスコード OrElse
						 c月間スケジュールA5_通所型サービス.Code中山間地域利用者加算_回数 = サービスコード
                Case "A6"
                    Return c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算_日割 = サービスコード OrElse
						 c月間スケジュールA6_通所型サービス独自.Code中山間地域利用者加算_回数 = サービスコード
				Case Else
                    Select Case fc.ToInt(サービス種類, False)
                        Case 11
							Return c月間スケジュール11_訪問介護.Code中山間地域利用者加算 = サービスコード
						Case 12
							Return c月間スケジュール12_訪問入浴.Code中山間地域利用者加算 = サービスコード
						Case 13
							Return c月間スケジュール13_訪問看護.Code中山間地域利用者加算１ = サービスコード OrElse c月間スケジュール13_訪問看護.Code中山間地域利用者加算２ = サービスコード OrElse c月間スケジュール13_訪問看護.Code中山間地域利用者加算２日割 = サービスコード
						Case 14
							Return c月間スケジュール14_訪問リハ.Code中山間地域利用者加算 = サービスコード
						Case 15
							Return c月間スケジュール15_通所介護.Code中山間地域利用者加算 = サービスコード
						Case 16
							Return c月間スケジュール16_通所リハ.Code中山間地域利用者加算 = サービスコード
                        Case 17, 67
                            ' The "82" prefix marks the user add-on for 17 and 67, next to "81"
                            ' for the office add-on.
                            Return "82" = Mid(サービスコード, 1, 2)
                        Case 61
							Return c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュール61_予防訪問介護.Code中山間地域利用者加算_日割 = サービスコード
						Case 62
							Return c月間スケジュール12_訪問入浴.Code中山間地域利用者加算 = サービスコード
						Case 63
							Return c月間スケジュール13_訪問看護.Code中山間地域利用者加算１ = サービスコード
						Case 64
							Return c月間スケジュール14_訪問リハ.Code中山間地域利用者加算 = サービスコード
						Case 65
							Return c月間スケジュール65_予防通所介護.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュール65_予防通所介護.Code中山間地域利用者加算_日割 = サービスコード
						Case 66
							Return c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュール66_予防通所リハ.Code中山間地域利用者加算_日割 = サービスコード
						Case 73, 75
							Return c月間スケジュール73_小規模多機能.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュール73_小規模多機能.Code中山間地域利用者加算日割 = サービスコード
						Case 76
							Return c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュール76_定期巡回随時訪問介護看護.Code中山間地域利用者加算日割 = サービスコード
						Case 77
							Return c月間スケジュール77_複合型サービス.Code中山間地域利用者加算 = サービスコード OrElse c月間スケジュール77_複合型サービス.Code中山間地域利用者加算日割 = サービスコード
						Case 78
							Return c月間スケジュール78_地域密着型通所介護.Code中山間地域利用者加算 = サービスコード
						Case 31, 34
							Return c月間スケジュール31_療養指導.Code中山間地域利用者加算 = サービスコード
						Case Else
							Return False
					End Select
			End Select

        End Get
    End Property
	
	Public ReadOnly Property Is退院時共同指導加算行() As Boolean
		Get
			
			' InStr is 1-based and returns 0 when the text is absent, so 0 < means the name
			' contains it. Only types 13, 63, 76 and 77 can match.
			Select Case intサービス種類
				Case 13, 63, 76, 77
					If 0 < InStr(サービス名称, "退院時共同指導") Then Return True
			End Select
			
			Return False
			
		End Get
	End Property
	
	''' <summary>
	''' Shared, and takes the type as a string. Only the first two characters are compared, so a
	''' longer type string is classified by its prefix. A5 to A8 are delegated to 請求Utility.
	''' </summary>
	Public Shared ReadOnly Property Is通所系OrNot(ByVal iサービス種類 As String) As Boolean
		Get
			
			iサービス種類 = Mid(iサービス種類, 1, 2)
			
            Return "15" = iサービス種類 OrElse "65" = iサービス種類 OrElse
                   請求Utility.isサービス種類_A5A6A7A8(iサービス種類) OrElse
                   "16" = iサービス種類 OrElse "66" = iサービス種類 OrElse
                   "72" = iサービス種類 OrElse "74" = iサービス種類 OrElse
                   "78" = iサービス種類

        End Get
	End Property

    Public ReadOnly Property Is通所系スケジュール() As Boolean
        Get
            ' A 保険外 row (type 99) gets its answer from the 保険外 service setting looked up by its
            ' code and the start month as a year-month string. Other rows go through the shared
            ' type test.
            If Me.Is保険外サービス Then
                Dim s保険外 = get保険外サービス(Me.保険外コード, Me.サービス開始_日時.ToString("yyyyMM"))
                Return s保険外.通所日付別で表示対象とする
            Else
                Return Is通所系OrNot(Me.サービス種類)
            End If
        End Get
    End Property

    ''' <summary>
    ''' Ordinary rows keep the start time as HH:MM. Add-on and reduction rows get fixed labels from
    ''' 24:00 to 29:00, so they sort after real times. The ElseIf order decides ties: a row that is
    ''' both a user add-on and a special-area row gets 25:00.
    ''' </summary>
    Public ReadOnly Property _pソート用_開始時間_String() As String
        Get
            With Me
                Dim s開時刻 As String
                Dim s開時刻Date As Date

                s開時刻Date = .サービス開始_日時
                s開時刻 = fc.d日付関係.時間HM(s開時刻Date, False)

                If .Is地域密着型_7X_初期加算行 Then
                    s開時刻 = "24:00"
                ElseIf .Is地域密着型_7X_減算独立行 Then
                    s開時刻 = "24:30"
                ElseIf .Is中山間地域_利用者加算行 Then
                    s開時刻 = "25:00"
                ElseIf .Is中山間地域_事業所加算行 Then
                    s開時刻 = "26:00"
                ElseIf .Is特地加算行 Then
                    s開時刻 = "27:00"
                ElseIf c介護職員処遇改善_加算率.f_Is介護職員処遇改善加算(.サービス種類, .サービスコード) Then
                    s開時刻 = "28:00"
                ElseIf c介護職員等特定処遇改善_加算率.f_Is介護職員等特定処遇改善加算(.サービス種類, .サービスコード) Then
                    s開時刻 = "29:00"
                Else

                End If
                Return s開時刻
            End With

        End Get
    End Property

	''' <summary>
	''' First reads the kind field of the 76, 73/75 or 77 subclass. The TypeOf check guards each
	''' cast, and for 73 the stored kind is converted before it is compared.
	''' </summary>
	Public ReadOnly Property Is地域密着型_7X_初期加算行() As Boolean
		Get
			Dim b初期の行 As Boolean
			b初期の行 = False
			
			If intサービス種類 = 76 Then
				If TypeOf Me Is c月間スケジュール76_定期巡回随時訪問介護看護 Then
					b初期の行 = CType(Me, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.初期加算
				End If
            ElseIf (intサービス種類 = 73) OrElse (intサービス種類 = 75) Then
                If TypeOf Me Is c月間スケジュール73_小規模多機能 Then
                    b初期の行 = (fc.ToInt(CType(Me, c月間スケジュール73_小規模多機能)._sサービス種別, False) = en.小規模多機能サービス種別.初期加算)
                End If
            ElseIf (intサービス種類 = 77) Then
                If TypeOf Me Is c月間スケジュール77_複合型サービス Then
					b初期の行 = CType(Me, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.初期加算
				End If
			End If
			
			' If the kind field did not match, the name is used as a fallback, and only for these
			' four types.
			Select Case fc.ToInt(サービス種類, False)
				Case 73, 75, 76, 77
					If b初期の行 = True OrElse 0 < InStr(サービス名称, "初期加算") Then Return True
			End Select
			
			Return False
		End Get
	End Property
	
	Public ReadOnly Property Is小規模多機能_73_看取り連携体制加算() As Boolean
		Get
			
			Select Case intサービス種類
				Case 73
					' Only type 73 rows whose name contains 看取り qualify.
					If 0 < InStr(サービス名称, "看取り") Then Return True
			End Select
			
			Return False
			
		End Get
	End Property
	
	Public ReadOnly Property Is小規模多機能_77_医療訪問看護減算日割() As Boolean
		Get
			Dim b小規模多機能_77_医療訪問看護減算日割 As Boolean
			
			b小規模多機能_77_医療訪問看護減算日割 = False
			If intサービス種類 = 77 Then
				' AndAlso makes sure the cast runs only after TypeOf succeeds. There is no
				' name-based fallback here.
				If TypeOf Me Is c月間スケジュール77_複合型サービス AndAlso CType(Me, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割 Then
					b小規模多機能_77_医療訪問看護減算日割 = True
				End If
			End If
			
			Return b小規模多機能_77_医療訪問看護減算日割
			
		End Get
	End Property
	
	Public ReadOnly Property Is定期巡回_76_同一建物減算() As Boolean
		Get
			
			Select Case intサービス種類
				Case 76
					If 0 < InStr(サービス名称, "同一建物") Then Return True
			End Select
			
			Return False
			
		End Get
	End Property
	
	Public ReadOnly Property Is地域密着型_7X_減算独立行() As Boolean
		Get
			Dim b減算独立行 As Boolean
			b減算独立行 = False
			
			' The kind field is used for three types: 76 (通所利用減算 and both 同一建物 daily-rate kinds),
			' 77 (特別指示 and 医療訪問看護 daily-rate kinds) and the 13 定期巡回 subclass.
			If intサービス種類 = 76 Then
				If TypeOf Me Is c月間スケジュール76_定期巡回随時訪問介護看護 Then
					If CType(Me, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.通所利用減算 OrElse CType(Me, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割１ OrElse CType(Me, c月間スケジュール76_定期巡回随時訪問介護看護)._sサービス種別 = en.定期巡回随時訪問介護看護サービス種別.同一建物減算日割２ Then
						b減算独立行 = True
					End If
				End If
			ElseIf intサービス種類 = 77 Then
				If TypeOf Me Is c月間スケジュール77_複合型サービス Then
					b減算独立行 = (CType(Me, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.訪問看護特別指示減算) OrElse (CType(Me, c月間スケジュール77_複合型サービス)._s介護保険情報_77複合型サービス._t小規模多機能系_サービス種別 = en.小規模多機能サービス種別.医療訪問看護減算日割)
				End If
			ElseIf intサービス種類 = 13 Then
				If TypeOf Me Is c月間スケジュール13_訪問看護_定期巡回 Then
					b減算独立行 = (CType(Me, c月間スケジュール13_訪問看護_定期巡回).介護保険情報_13訪問看護_定期巡回._t訪問看護_サービス種別 = en.訪問看護_定期巡回用サービス種別.訪問看護特別指示減算)
				End If
			End If
			
			' Each block returns only when it finds a match, so a miss here falls through to the
			' second Select. Type 13 is checked only in the second block.
			Select Case fc.ToInt(サービス種類, False)
				Case 76
					If b減算独立行 OrElse 0 < InStr(サービス名称, "利用減算") Then Return True
				Case 77
					If b減算独立行 OrElse 0 < InStr(サービス名称, "指示減算") Then Return True
			End Select
			
			Select Case fc.ToInt(サービス種類, False)
				Case 77
					' These name fallbacks need both substrings. For example, a 76 name containing
					' 同一建物減算 but not 日割 does not match here.
					If b減算独立行 OrElse (0 < InStr(サービス名称, "医療訪問看護減算") AndAlso 0 < InStr(サービス名称, "日割")) Then Return True
				Case 13
					If b減算独立行 OrElse 0 < InStr(サービス名称, "指示減算") Then Return True
				Case 76
					If b減算独立行 OrElse (0 < InStr(サービス名称, "同一建物減算") AndAlso 0 < InStr(サービス名称, "日割")) Then Return True
			End Select
			
			Return False
			
		End Get
	End Property
	
	Public ReadOnly Property Is夜間訪問_基本_スケジュール() As Boolean
		Get
			
			' Only type 71 with codes 1111 or 1112.
			If 71 = fc.ToInt(サービス種類, False) AndAlso ("1111" = サービスコード OrElse "1112" = サービスコード) Then Return True
			
			Return False
			
		End Get
	End Property
	
	Public ReadOnly Property Is保険外サービス() As Boolean
		Get
			' Type 99 marks a 保険外 row and switches Is通所系スケジュール to the 保険外 service setting.
			Return 99 = fc.ToInt(サービス種類, False)
		End Get
	End Property

	Public ReadOnly Property Is期間あり_スケジュール() As Boolean
		Get
			' Rows in this group span a period rather than a single visit: initial add-ons, 看取り,
			' night-visit base rows, short-stay types and welfare equipment.
			If Is地域密着型_7X_初期加算行 OrElse Is小規模多機能_73_看取り連携体制加算 OrElse Is夜間訪問_基本_スケジュール Then
				Return True
			ElseIf Is短期系 OrElse Is福祉用具 Then
				Return True
			End If
					
			Return False
		End Get
	End Property
	
	Public ReadOnly Property Is短期系() As Boolean
		Get
			' Numeric types 21 to 28, 38 and 39, or the 2A and 2B prefixes, which are tested on
			' the raw string.
			Select Case fc.ToInt(サービス種類, False)
				Case 21, 22, 23, 24, 25, 26, 27, 28
					Return True
				Case 38, 39
					Return True
				Case Else
					If "2A" = Mid(サービス種類, 1, 2) OrElse "2B" = Mid(サービス種類, 1, 2) Then
						Return True
					Else
						Return False
					End If
			End Select
		End Get
	End Property
	
	Public ReadOnly Property Is福祉用具() As Boolean
		Get
			Select Case fc.ToInt(サービス種類, False)
				Case 17, 67
					Return True
				Case Else
					Return False
			End Select
		End Get
	End Property
	
	Public ReadOnly Property Is小規模系短期利用スケジュール() As Boolean
		Get
			' Forwards intサービス種類 to the shared overload so both give the same answer.
			Return Is小規模系短期利用スケジュール(intサービス種類)
		End Get
	End Property
	
	Public Shared ReadOnly Property Is小規模系短期利用スケジュール(ByVal iサービス種類 As Integer) As Boolean
		Get
			' Types 68, 69 and 79.
			Return 68 = iサービス種類 OrElse 69 = iサービス種類 OrElse 79 = iサービス種類
		End Get
	End Property
	
	Public ReadOnly Property Is市町村独自加算行() As Boolean
		Get
			
			' Based only on the name and applies to any service type.
			If 0 < InStr(サービス名称, "市町村独自") Then Return True
			
			Return False
			
		End Get
	End Property
	
	Public ReadOnly Property Is市町村独自加算日割行() As Boolean
		Get
			
			' Needs both substrings, so every row that matches here also matches Is市町村独自加算行.
			If 0 < InStr(サービス名称, "市町村独自") AndAlso 0 < InStr(サービス名称, "日割") Then Return True
			
			Return False
			
		End Get
	End Property
	
End Class
