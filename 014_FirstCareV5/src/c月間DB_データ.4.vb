' Exposes a schedule record's add-on and reduction choices as coded strings like "2.該当" or "1.なし".
' Values are kept in two ways: as segments of the "・"-separated 対象_サービスコード名称, or as prefixed tags
' such as "共生：" in the 対象_個別項目 slots. Getters search the name with InStr or strip the tag prefix.
' Name setters split the name into a list, remove or insert one segment and pass the list with the
' value to s_setサービスコード名称_リストから. Most members are gated on Intサービス種類 or the first two characters
' of 対象_サービス種類, so one slot can carry different tags for different service types.
' s_Set対象_13_一日での２回超 instead has Ver4対応_サービスコード rebuild the whole nursing code and name.
Option Strict Off
Option Explicit On
Imports jp.or.jhcis.cm.common
Imports System.Linq
Imports System.Collections.Generic
Imports FCLib

Partial Public Class c月間DB_データ
    Implements System.IComparable, I介護スケジュール_初回加算

    ''' <summary>
    ''' Two-person home-care flag, read from whether the name contains a "・２人" segment; the setter
    ''' only edits the name when Intサービス種類 is 11.
    ''' </summary>
    Public Property 対象_11_二人訪問 As String
        Get
            ' InStr returns 0 when the text is absent, so "0 <" means "contains" throughout this
            ' class.
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・２人"), "2.該当", "1.非該当"))
        End Get
        Set(value As String)
            Dim 名称配列 As String()
            Dim 名称リスト As List(Of String)
            Dim 挿入位置 As Integer
            If 11 = Intサービス種類 Then
                名称配列 = Split(対象_サービスコード名称, "・")
                ' Resizes the split name to exactly 11 slots, padding with Nothing, so the later
                ' Insert at index 1 to 3 stays in range even for a short name.
                ReDim Preserve 名称配列(10)
                名称リスト = New List(Of String)(名称配列)
                ' A code below 2 drops the first segment containing "２人"; leaving the loop
                ' straight after Remove keeps the For Each from continuing over a changed list.
                If 2 > fc.ToInt(value, False) Then
                    For Each 名称 As String In 名称リスト
                        If 0 < InStr(名称, "２人") Then
                            名称リスト.Remove(名称)
                            Exit For
                        End If
                    Next
                ElseIf 2 > fc.ToInt(Me.対象_11_二人訪問, False) Then
                    挿入位置 = 1
                    ' The insert position moves past the segments that precede "２人": it starts at
                    ' 1, and each of the reduction text and "同" adds one. With both present "２人"
                    ' goes in at index 3.
                    If 0 < InStr(対象_サービスコード名称, Ver4対応_サービスコード.Get訪問介護_サービス提供責任者減算_文字列(サービス開始日時)) Then 挿入位置 += 1
                    If 0 < InStr(対象_サービスコード名称, "同") Then 挿入位置 += 1
                    名称リスト.Insert(挿入位置, "２人")
                End If
                s_setサービスコード名称_リストから(名称リスト, "", value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stores the 共生 choice in slot 07 behind the "共生：" prefix; the getter strips the prefix with
    ''' Replace, and an empty slot reads back as empty.
    ''' </summary>
    Public Property 対象_11_共生型 As String
        Get
            Return Replace(対象_個別項目07, "共生：", "")
        End Get
        Set(value As String)
            対象_個別項目07 = "共生：" & value
        End Set
    End Property

    ''' <summary>
    ''' Checks "夜" before "深", so a name holding both reports "夜朝"; a name with neither gives an
    ''' empty string.
    ''' </summary>
    Public ReadOnly Property 対象_XX_夜朝_深夜加算 As String
        Get
            If 0 < InStr(対象_サービスコード名称, "夜") Then
                Return "夜朝"
            ElseIf 0 < InStr(対象_サービスコード名称, "深") Then
                Return "深夜"
            Else
                Return ""
            End If
        End Get
    End Property

    ''' <summary>
    ''' The "・" before each numeral confines the match to a segment that starts with it. For
    ''' example, a name holding "・Ⅲ" but no other numeral segment maps to "4.加算Ⅲ".
    ''' </summary>
    Public ReadOnly Property 対象_11_事業所加算 As String
        Get
            If 0 < InStr(対象_サービスコード名称, "・Ⅰ") Then
                Return "2.加算Ⅰ"
            ElseIf 0 < InStr(対象_サービスコード名称, "・Ⅱ") Then
                Return "3.加算Ⅱ"
            ElseIf 0 < InStr(対象_サービスコード名称, "・Ⅲ") Then
                Return "4.加算Ⅲ"
            ElseIf 0 < InStr(対象_サービスコード名称, "・Ⅳ") Then
                Return "5.加算Ⅳ"
            Else
                Return "1.なし"
            End If
        End Get
    End Property

    ''' <summary>
    ''' Slot 02 is also used by 対象_13_夜朝_深夜加算 with the "夜朝：" prefix; whichever setter runs last
    ''' decides which tag the slot holds.
    ''' </summary>
    Public Property 対象_11_緊急時訪問加算 As String
        Get
            Return Replace(対象_個別項目02, "緊急：", "")
        End Get
        Set(value As String)
            対象_個別項目02 = "緊急：" & value
        End Set
    End Property

    ''' <summary>
    ''' Available only for types 11 and 61 and for 対象_サービス種類 starting with "A1" or "A2"; other types
    ''' read as empty, and writes to them are dropped.
    ''' </summary>
    Public Property 対象_11_初回加算 As String
        Get
            If 11 = Intサービス種類 OrElse 61 = Intサービス種類 OrElse "A1" = Mid(対象_サービス種類, 1, 2) OrElse "A2" = Mid(対象_サービス種類, 1, 2) Then
                Return Replace(対象_個別項目03, "初回：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If 11 = Intサービス種類 OrElse 61 = Intサービス種類 OrElse "A1" = Mid(対象_サービス種類, 1, 2) OrElse "A2" = Mid(対象_サービス種類, 1, 2) Then
                対象_個別項目03 = "初回：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Minutes are kept as text in slot 04 behind "分数："; for any type other than 11 the getter
    ''' returns 0 and the setter does nothing.
    ''' </summary>
    Public Property 対象_11_実サービス時間数 As Integer
        Get
            If 11 = Intサービス種類 Then
                Return fc.ToInt(Replace(対象_個別項目04, "分数：", ""), False)
            Else
                Return 0
            End If
        End Get
        Set(value As Integer)
            If 11 = Intサービス種類 Then 対象_個別項目04 = "分数：" & CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' Slot 06 carries the "提供：" tag for the types gated here and the "２超：" tag through
    ''' 対象_13_強制でリハビリ2超.
    ''' </summary>
    Public Property 対象_11_生活機能向上連携加算 As String
        Get
            If 11 = Intサービス種類 OrElse 61 = Intサービス種類 OrElse "A1" = Mid(対象_サービス種類, 1, 2) OrElse "A2" = Mid(対象_サービス種類, 1, 2) Then
                Return Replace(対象_個別項目06, "提供：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If 11 = Intサービス種類 OrElse 61 = Intサービス種類 OrElse "A1" = Mid(対象_サービス種類, 1, 2) OrElse "A2" = Mid(対象_サービス種類, 1, 2) Then
                対象_個別項目06 = "提供：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Type 12 reports through 対象_12_介護職員3人 and every other type through 対象_62_介護職員２人.
    ''' </summary>
    Public Property 対象_加減算M_12入浴_介護職員のみ As String
        Get
            If 12 = Intサービス種類 Then
                Return 対象_12_介護職員3人
            Else
                Return 対象_62_介護職員２人
            End If
        End Get
        Set(value As String)
            ' The segment is "職員のみ" for type 12 and "職員" otherwise.
            Dim 名称配列 As String() = Split(対象_サービスコード名称, "・")
            ReDim Preserve 名称配列(10)
            Dim 対象名称 As String
            Dim 名称リスト As New List(Of String)(名称配列)
            対象名称 = "職員"
            If 12 = Intサービス種類 Then 対象名称 = "職員のみ"
            ' A code of 1 or less removes only a segment exactly equal to the chosen text. A
            ' higher code inserts it at index 1, unless the name already contains "・職員".
            If 1 >= fc.ToInt(value, False) Then
                For Each 名称 As String In 名称リスト
                    If 名称 = 対象名称 Then
                        名称リスト.Remove(名称)
                        Exit For
                    End If
                Next
            Else
                If 0 >= InStr(対象_サービスコード名称, "・職員") Then 名称リスト.Insert(1, 対象名称)
            End If
            s_setサービスコード名称_リストから(名称リスト, "", value)
        End Set
    End Property

    ''' <summary>
    ''' Bathing partial-wash flag, read from whether the name contains a "・部分浴" segment.
    ''' </summary>
    Public Property 対象_加減算M_12入浴_部分浴 As String
        Get
            Return 対象_12_清拭又は部分浴
        End Get
        Set(value As String)
            Dim 名称配列 As String() = Split(対象_サービスコード名称, "・")
            ReDim Preserve 名称配列(10)
            Dim 対象名称 As String
            Dim 名称リスト As New List(Of String)(名称配列)
            対象名称 = "部分浴"
            If 1 >= fc.ToInt(value, False) Then
                For Each 名称 As String In 名称リスト
                    If 名称 = 対象名称 Then
                        名称リスト.Remove(名称)
                        Exit For
                    End If
                Next
            Else
                ' Insertion is skipped when "・部分浴" is already present, and otherwise goes to index
                ' 2 when a "職員" segment exists, so 部分浴 follows it.
                If 0 >= InStr(対象_サービスコード名称, "・部分浴") Then
                    If 0 < InStr(対象_サービスコード名称, "職員") Then
                        名称リスト.Insert(2, 対象名称)
                    Else
                        名称リスト.Insert(1, 対象名称)
                    End If
                End If
            End If
            s_setサービスコード名称_リストから(名称リスト, "", value)
        End Set
    End Property

    ''' <summary>
    ''' The getter reports "2.准看" when the stored 資格者区分 begins "01."; anything else, including an
    ''' empty slot, is "1.なし".
    ''' </summary>
    Public Property 対象_加減算M_13看護_資格者区分 As String
        Get
            Return CStr(IIf("01." = Mid(対象_13_資格者区分, 1, 3), "2.准看", "1.なし"))
        End Get
        Set(value As String)
            Dim 名称配列 As String() = Split(対象_サービスコード名称, "・")
            ReDim Preserve 名称配列(10)
            Dim 名称リスト As New List(Of String)(名称配列)
            ' Names containing "訪看Ⅰ５" are left untouched and the stored category stays as it is.
            If 0 >= InStr(対象_サービスコード名称, "訪看Ⅰ５") Then
                ' Code 1 or less strips the first "准" segment and records 正看護師.
                If 1 >= fc.ToInt(value, False) Then
                    For Each 名称 As String In 名称リスト
                        If 0 < InStr(名称, "准") Then
                            名称リスト.Remove(名称)
                            Exit For
                        End If
                    Next
                    対象_13_資格者区分 = "00.正看護師"
                ElseIf 2 = fc.ToInt(value, False) Then
                    ' Code 2 exits early if "准" is already in the name, so no duplicate segment is
                    ' added. Otherwise "准" is used when the サービス種別 converts to 0, and "准１" in
                    ' every other case.
                    If 0 < InStr(対象_サービスコード名称, "准") Then
                        Exit Property
                    End If
                    If 0 = fc.ToInt(対象_13_サービス種別, False) Then
                        名称リスト.Insert(1, "准")
                    Else
                        名称リスト.Insert(1, "准１")
                    End If
                    対象_13_資格者区分 = "01.准看護師"
                Else
                    ' Any code other than 1-or-less or 2 leaves the name and category unchanged.
                    Exit Property
                End If
                ' The stored category, not the raw value, accompanies the rebuilt list.
                s_setサービスコード名称_リストから(名称リスト, "", 対象_13_資格者区分)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Type 13 reads the 13 field and every other type the 63 field; any non-empty setting reports
    ''' "2.あり".
    ''' </summary>
    Public ReadOnly Property 対象_加減算_13看護_月1回_緊急時訪問加算 As String
        Get
            Dim 設定値 As String = ""
            If 13 = Intサービス種類 Then
                設定値 = 対象_13_月１回_緊急時訪問
            Else
                設定値 = 対象_63_月１回_緊急時訪問
            End If
            Return CStr(IIf(Not ("" = 設定値), "2.あり", "1.なし"))
        End Get
    End Property

    ''' <summary>
    ''' Unlike its neighbours this returns the stored setting unchanged, picking the 13 or 63 field.
    ''' </summary>
    Public ReadOnly Property 対象_加減算_13看護_月1回_特別管理加算ⅠまたはⅡ As String
        Get
            Dim 設定値 As String = ""
            If 13 = Intサービス種類 Then
                設定値 = 対象_13_月１回_特別管理
            Else
                設定値 = 対象_63_月１回_特別管理
            End If
            Return 設定値
        End Get
    End Property

    ''' <summary>
    ''' Same 13-versus-63 choice as above; any non-empty setting reports "2.あり".
    ''' </summary>
    Public ReadOnly Property 対象_加減算_13看護_月1回_退院時共同指導加算 As String
        Get
            Dim 設定値 As String = ""
            If 13 = Intサービス種類 Then
                設定値 = 対象_13_月１回_退院時共同指導加算_加減算設定
            Else
                設定値 = 対象_63_月１回_退院時共同指導加算_加減算設定
            End If
            Return CStr(IIf(Not ("" = 設定値), "2.あり", "1.なし"))
        End Get
    End Property

    ''' <summary>
    ''' Multi-staff nursing visit, reported from whichever "・複" variant the name holds.
    ''' </summary>
    Public Property 対象_加減算M_13看護_複数名訪問 As String
        Get
            If 0 < InStr(対象_サービスコード名称, "・複２２") Then
                Return "5.複２２"
            ElseIf 0 < InStr(対象_サービスコード名称, "・複２１") Then
                Return "4.複２１"
            ElseIf 0 < InStr(対象_サービスコード名称, "・複１２") Then
                Return "3.複１２"
            ElseIf 0 < InStr(対象_サービスコード名称, "・複１１") Then
                Return "2.複１１"
            Else
                Return "1.なし"
            End If
        End Get
        Set(value As String)
            ' No padding here, so the list has exactly as many entries as the name has segments,
            ' and Count - 1 refers to the real last segment.
            Dim 名称配列 As String() = Split(対象_サービスコード名称, "・")
            Dim 名称リスト As New List(Of String)(名称配列)
            Dim 複数名称 As String
            ' Any existing "複" segment is removed first, so a code of 1 or less just clears it and
            ' a higher code replaces it.
            For Each 名称 As String In 名称リスト
                If 0 < InStr(名称, "複") Then
                    名称リスト.Remove(名称)
                    Exit For
                End If
            Next
            ' Code 2 selects "複１１", and 3, 4 and 5 override it; a code above 5 keeps "複１１".
            If 2 <= fc.ToInt(value, False) Then
                複数名称 = "複１１"
                If 3 = fc.ToInt(value, False) Then 複数名称 = "複１２"
                If 4 = fc.ToInt(value, False) Then 複数名称 = "複２１"
                If 5 = fc.ToInt(value, False) Then 複数名称 = "複２２"
                ' When the original name contains "長", the new segment goes before the current
                ' last segment instead of being appended.
                If 0 < InStr(対象_サービスコード名称, "長") Then
                    名称リスト.Insert(名称リスト.Count - 1, 複数名称)
                Else
                    名称リスト.Add(複数名称)
                End If
            End If
            s_setサービスコード名称_リストから(名称リスト, "", value)
        End Set
    End Property

    ''' <summary>
    ''' The getter uses the 14 field for type 14 and the 64 field for every other type; the setter
    ''' writes only for types 14 and 64.
    ''' </summary>
    Public Property 対象_加減算M_14訪リハ_短期集中 As String
        Get
            If 14 = Intサービス種類 Then
                If 2 = fc.ToInt(対象_14_短期集中, False) Then Return "2.あり"
            Else
                If 2 = fc.ToInt(対象_64_集中リハビリ, False) Then Return "2.あり"
            End If
            Return "1.なし"
        End Get
        Set(value As String)
            If 14 = Intサービス種類 Then
                対象_14_短期集中 = value
            ElseIf 64 = Intサービス種類 Then
                対象_64_集中リハビリ = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Pass-through to 対象_XX_通所_送迎減算.
    ''' </summary>
    Public Property 対象_加減算_通所_送迎減算 As String
        Get
            Return 対象_XX_通所_送迎減算
        End Get
        Set(value As String)
            対象_XX_通所_送迎減算 = value
        End Set
    End Property

    ''' <summary>
    ''' Combines two independent flags into one four-way choice: nutrition alone gives 2, oral care
    ''' alone gives 3, and both give 4.
    ''' </summary>
    Public Property 対象_加減算_通所_栄養改善加算と口腔機能向上加算 As String
        Get
            Dim is口腔 As Boolean
            Dim is栄養 As Boolean = 2 = fc.ToInt(対象_通所_栄養改善サービス, False)
            is口腔 = 2 = fc.ToInt(対象_通所_口腔機能向上, False)
            If is栄養 AndAlso is口腔 Then
                Return "4.栄養・口腔"
            ElseIf Not is栄養 AndAlso is口腔 Then
                Return "3.口腔機能"
            ElseIf is栄養 AndAlso Not is口腔 Then
                Return "2.栄養改善"
            Else
                Return "1.なし"
            End If
        End Get
        Set(value As String)
            ' Codes 4, 3 and 2 write the flag pairs matching the getter's outcomes; any other
            ' code, including text that converts to 0, clears both flags.
            If 4 = fc.ToInt(value, False) Then
                対象_通所_栄養改善サービス = "2.あり"
                対象_通所_口腔機能向上 = "2.あり"
            ElseIf 3 = fc.ToInt(value, False) Then
                対象_通所_栄養改善サービス = "1.なし"
                対象_通所_口腔機能向上 = "2.あり"
            ElseIf 2 = fc.ToInt(value, False) Then
                対象_通所_栄養改善サービス = "2.あり"
                対象_通所_口腔機能向上 = "1.なし"
            Else
                対象_通所_栄養改善サービス = "1.なし"
                対象_通所_口腔機能向上 = "1.なし"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exercise-function flag and multiple-service add-on, shown as one choice; the exercise flag
    ''' is checked first, so when both are set it reports "2.運動器".
    ''' </summary>
    Public Property 対象_加減算_通所_運動器機能向上加算と複数サービス実施加算 As String
        Get
            Dim is運動器 As Boolean = 2 = fc.ToInt(対象_6X_運動器機能, False)
            Dim 複数区分 As Integer = fc.ToInt(対象_6X_選択的サービス複数実施加算, False)
            If is運動器 Then
                Return "2.運動器"
            ElseIf 2 = 複数区分 Then
                Return "3.複数(運動・栄養)"
            ElseIf 3 = 複数区分 Then
                Return "4.複数(運動・口腔)"
            ElseIf 4 = 複数区分 Then
                Return "5.複数(栄養・口腔)"
            ElseIf 5 = 複数区分 Then
                Return "6.複数(全３加算)"
            Else
                Return "1.なし"
            End If
        End Get
        Set(value As String)
            ' The setter keeps the two exclusive. Code n from 3 to 6 writes a 複数 value whose
            ' leading number is n − 1, the value the getter's 複数区分 branches for 2 to 5 read back.
            ' For example, 4 writes "3.Ⅰ2".
            If 2 = fc.ToInt(value, False) Then
                対象_6X_運動器機能 = "2.あり"
                対象_6X_選択的サービス複数実施加算 = "1.なし"
            ElseIf 3 = fc.ToInt(value, False) Then
                対象_6X_運動器機能 = "1.なし"
                対象_6X_選択的サービス複数実施加算 = "2.Ⅰ1"
            ElseIf 4 = fc.ToInt(value, False) Then
                対象_6X_運動器機能 = "1.なし"
                対象_6X_選択的サービス複数実施加算 = "3.Ⅰ2"
            ElseIf 5 = fc.ToInt(value, False) Then
                対象_6X_運動器機能 = "1.なし"
                対象_6X_選択的サービス複数実施加算 = "4.Ⅰ3"
            ElseIf 6 = fc.ToInt(value, False) Then
                対象_6X_運動器機能 = "1.なし"
                対象_6X_選択的サービス複数実施加算 = "5.Ⅱ"
            Else
                対象_6X_運動器機能 = "1.なし"
                対象_6X_選択的サービス複数実施加算 = "1.なし"
            End If
        End Set
    End Property

    ''' <summary>
    ''' Detected only through the "・職員のみ" segment, so the name is the sole source of this flag.
    ''' </summary>
    Public ReadOnly Property 対象_12_介護職員3人 As String
        Get
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・職員のみ"), "2.該当", "1.非該当"))
        End Get
    End Property

    Public ReadOnly Property 対象_12_清拭又は部分浴 As String
        Get
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・部分浴"), "2.該当", "1.非該当"))
        End Get
    End Property

    ''' <summary>
    ''' Extended-time flag, true when a segment starts with "長".
    ''' </summary>
    Public ReadOnly Property 対象_13_時間延長 As String
        Get
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・長"), "2.該当", "1.非該当"))
        End Get
    End Property

    ''' <summary>
    ''' True for any "・複" variant; the two following properties split this into the 複１x/複２x groups
    ''' by the second digit.
    ''' </summary>
    Public ReadOnly Property 対象_13_二人訪問 As String
        Get
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・複"), "2.該当", "1.非該当"))
        End Get
    End Property

    Public ReadOnly Property 対象_13_二人訪問_複１ As String
        Get
            If 0 < InStr(対象_サービスコード名称, "・複１１") OrElse 0 < InStr(対象_サービスコード名称, "・複２１") Then
                Return "2.該当"
            Else
                Return "1.非該当"
            End If
        End Get
    End Property

    Public ReadOnly Property 対象_13_二人訪問_複２ As String
        Get
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・複１２") OrElse 0 < InStr(対象_サービスコード名称, "・複２２"), "2.該当", "1.非該当"))
        End Get
    End Property

    ''' <summary>
    ''' Same four variants as the multi-staff getter, but labelled by tier and visit length.
    ''' </summary>
    Public ReadOnly Property 対象_13_複数訪問 As String
        Get
            If 0 < InStr(対象_サービスコード名称, "・複２２") Then
                Return "5.（Ⅱ）30分以上"
            ElseIf 0 < InStr(対象_サービスコード名称, "・複２１") Then
                Return "4.（Ⅱ）30分未満"
            ElseIf 0 < InStr(対象_サービスコード名称, "・複１２") Then
                Return "3.（Ⅰ）30分以上"
            ElseIf 0 < InStr(対象_サービスコード名称, "・複１１") Then
                Return "2.（Ⅰ）30分未満"
            Else
                Return "1.なし"
            End If
        End Get
    End Property

    Public ReadOnly Property 対象_13_一日での２回超 As String
        Get
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・２超"), "2.該当", "1.非該当"))
        End Get
    End Property

    ''' <summary>
    ''' Stored in slot 06 behind "２超：", which it shares with the "提供：" tag.
    ''' </summary>
    Public Property 対象_13_強制でリハビリ2超 As String
        Get
            Return Replace(対象_個別項目06, "２超：", "")
        End Get
        Set(value As String)
            対象_個別項目06 = "２超：" & value
        End Set
    End Property

    ''' <summary>
    ''' Requests a full nursing code and name from Ver4対応_サービスコード for types 13 and 63, with the
    ''' over-twice-a-day flag set as given. Other types return at once.
    ''' </summary>
    Public Sub s_Set対象_13_一日での２回超(is２回超をセット As Boolean)
        ' Seeds the target name from サービスコード名称 when it is empty, so the flag getters below read a
        ' populated name.
        If "" = 対象_サービスコード名称 Then 対象_サービスコード名称 = サービスコード名称
        Dim is夜朝深夜 As Boolean
        Dim 新コード As String
        Dim 新名称 As String = ""
        新コード = ""
        Dim 付加情報 As String = ""
        ' True when サービスコード名称 contains "夜" or "深"; the call receives its negation.
        is夜朝深夜 = Not (0 >= InStr(サービスコード名称, "夜") AndAlso 0 >= InStr(サービスコード名称, "深"))
        ' The time band is taken from the original サービスコード名称 and the start time, not from the
        ' target name.
        Dim 時間帯区分 As en.訪問看護_時間帯区分 = Ver4対応_サービスコード.get訪問看護時間帯区分(サービスコード名称, サービス開始日時)
        If 13 = Intサービス種類 Then
            ' Qualification, times, two-person, multi-visit tier and extension flags are all read
            ' from the current target fields; the office facility class comes from the cached
            ' office record for FK_サービス事業所.
            Ver4対応_サービスコード.Get_13_ServiceCode(対象_13_資格者区分, サービス開始日時, サービス終了日時, Not is夜朝深夜, 時間帯区分, 2 = fc.ToInt(対象_13_二人訪問, False), 2 = fc.ToInt(対象_13_二人訪問_複１, False), 対象_13_複数訪問, 2 = fc.ToInt(対象_13_時間延長, False), is２回超をセット, 新名称, 新コード, 付加情報, mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所).f_Get事象優先_事業所体制_施設区分(Intサービス種類, 0, DateTime.MinValue))
        ElseIf 63 = Intサービス種類 Then
            Ver4対応_サービスコード.Get_63_ServiceCode(対象_13_資格者区分, サービス開始日時, サービス終了日時, Not is夜朝深夜, 時間帯区分, 2 = fc.ToInt(対象_13_二人訪問, False), 2 = fc.ToInt(対象_13_二人訪問_複１, False), 対象_13_複数訪問, 2 = fc.ToInt(対象_13_時間延長, False), is２回超をセット, 新名称, 新コード, 付加情報, mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所).f_Get事象優先_事業所体制_施設区分(Intサービス種類, 0, DateTime.MinValue))
        Else
            Exit Sub
        End If
        ' 新名称 is expected to come back non-empty.
        fc._Assert(Not ("" = 新名称), "訪問看護 サービス名称取得不可(一日で２回超)")
        ' The target code and name are replaced together, and only when a code came back, so an
        ' empty result leaves both as they were.
        If "" <> 新コード Then
            対象_サービスコード = 新コード
            対象_サービスコード名称 = 新名称
        End If
    End Sub

    Public ReadOnly Property 対象_13_准看護士 As String
        Get
            Return CStr(IIf(0 < InStr(対象_サービスコード名称, "・准"), "2.該当", "1.非該当"))
        End Get
    End Property

    ''' <summary>
    ''' Slot 01 holds the category behind "資格："; 対象_加減算M_13看護_資格者区分 writes "00.正看護師" or "01.准看護師"
    ''' here.
    ''' </summary>
    Public Property 対象_13_資格者区分 As String
        Get
            Return Replace(対象_個別項目01, "資格：", "")
        End Get
        Set(value As String)
            対象_個別項目01 = "資格：" & value
        End Set
    End Property

    ''' <summary>
    ''' Types 13 and 63 only; it uses slot 02, the same slot as the "緊急：" tag of 対象_11_緊急時訪問加算.
    ''' </summary>
    Public Property 対象_13_夜朝_深夜加算 As String
        Get
            If 13 = Intサービス種類 OrElse 63 = Intサービス種類 Then
                Return Replace(対象_個別項目02, "夜朝：", "")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If 13 = Intサービス種類 OrElse 63 = Intサービス種類 Then 対象_個別項目02 = "夜朝：" & value
        End Set
    End Property

    ''' <summary>
    ''' Types other than 13 report the 通常の訪問看護 member of 訪問看護_定期巡回用サービス種別, and the setter ignores
    ''' them.
    ''' </summary>
    Public Property 対象_13_サービス種別 As String
        Get
            If 13 = Intサービス種類 Then
                Return Replace(対象_個別項目13, "種別：", "")
            Else
                Return en.enumToString(en.訪問看護_定期巡回用サービス種別.通常の訪問看護, True)
            End If
        End Get
        Set(value As String)
            If 13 = Intサービス種類 Then 対象_個別項目13 = "種別：" & value
        End Set
    End Property

    ''' <summary>
    ''' Types 13 and 63 keep this in slot 16 behind "療養："; other types read empty.
    ''' </summary>
    Public Property 対象_13_看護体制強化加算 As String
        Get
            If 13 = Intサービス種類 OrElse 63 = Intサービス種類 Then
                Return Replace(対象_個別項目16, "療養：", "")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If 13 = Intサービス種類 OrElse 63 = Intサービス種類 Then 対象_個別項目16 = "療養：" & value
        End Set
    End Property

    ''' <summary>
    ''' Types 13, 76 and 77 use slot 04 behind "Term："; for type 11 the same slot carries "分数：".
    ''' </summary>
    Public Property 対象_13_ターミナルケア As String
        Get
            If 13 = Intサービス種類 OrElse 76 = Intサービス種類 OrElse 77 = Intサービス種類 Then
                Return Replace(対象_個別項目04, "Term：", "")
            End If
            Return ""
        End Get
        Set(value As String)
            If 13 = Intサービス種類 OrElse 76 = Intサービス種類 OrElse 77 = Intサービス種類 Then
                対象_個別項目04 = "Term：" & value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the default DateTime when the type is not 13, 76 or 77, or when the stripped slot
    ''' text is not a date.
    ''' </summary>
    Public Property 対象_13_死亡日 As DateTime
        Get
            Dim 死亡日 As DateTime
            死亡日 = Nothing
            If 13 = Intサービス種類 OrElse 76 = Intサービス種類 OrElse 77 = Intサービス種類 Then
                If DateJpModule.IsDate(Replace(対象_個別項目05, "死亡：", "")) Then 死亡日 = DateJp.CDate(Replace(対象_個別項目05, "死亡：", ""))
            End If
            Return 死亡日
        End Get
        Set(value As DateTime)
            If 13 = Intサービス種類 OrElse 76 = Intサービス種類 OrElse 77 = Intサービス種類 Then
                対象_個別項目05 = "死亡：" & fc.d日付関係.西暦YMD(value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Type 13 only, kept in slot 08 behind "連携："; other types read empty.
    ''' </summary>
    Public Property 対象_13_看護介護連携強化加算 As String
        Get
            If 13 = Intサービス種類 Then
                Return Replace(対象_個別項目08, "連携：", "")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If 13 = Intサービス種類 Then 対象_個別項目08 = "連携：" & value
        End Set
    End Property

    ''' <summary>The same 介護連携強化加算 value under the name the nursing billing code reads and sets.</summary>
    Public Property czh As String
        Get
            Return 対象_13_看護介護連携強化加算
        End Get
        Set(value As String)
            対象_13_看護介護連携強化加算 = value
        End Set
    End Property

    ''' <summary>
    ''' Types 13 and 63 keep their first-visit add-on in slot 09, whereas the home-care version
    ''' above uses slot 03.
    ''' </summary>
    Public Property 対象_13_初回加算 As String
        Get
            If 13 = Intサービス種類 OrElse 63 = Intサービス種類 Then
                Return Replace(対象_個別項目09, "初回：", "")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            If 13 = Intサービス種類 OrElse 63 = Intサービス種類 Then 対象_個別項目09 = "初回：" & value
        End Set
    End Property

End Class
