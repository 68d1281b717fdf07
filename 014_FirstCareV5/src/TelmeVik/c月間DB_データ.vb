' Extends the partial class c月間DB_データ with members for one monthly schedule row, which
' MakeSQL_月間スケジュール and LoadData_Ado read from either plan or actual tables. Most Is… properties
' classify the row from 対象_サービス種類, 対象_サービスコード名称 and subtype fields, and Is期間あり_スケジュール combines
' several of these tests. The display properties look up the provider in mCashManager by
' FK_サービス事業所, unless a type 99 row carries its own provider name. Loading, cloning and change
' detection walk the reflected field list mPublicFieldList. IsUpdate and is対象XXフィールド更新 also
' compare the optional _医療_月間DB_データ part.
Option Explicit On
Option Strict On

Imports FirstCareV5
Imports System.Linq
Imports System.Reflection
Imports FCLib.fc



    Partial Public Class c月間DB_データ
        Implements IComparable, I介護スケジュール_初回加算











        ''' <summary>
        ''' Takes the display name from the row itself when the service type converts to 99 and the
        ''' row has a non-empty 対象_99_保険外事業所名. Otherwise it asks the cached provider for the name
        ''' that matches syurui.
        ''' </summary>
        Public ReadOnly Property 表示用_事業所名(syurui As String) As String
            Get
                If 99 = ToInt(対象_サービス種類, False) AndAlso "" <> 対象_99_保険外事業所名 Then
                    Return 対象_99_保険外事業所名
                Else
                    Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所)
                    With j
                        ' An empty PK_サービス事業者 on the cached record is treated as no provider, and
                        ' an empty string is returned.
                        If "" <> .PK_サービス事業者 Then
                            Return j.GetKobetuMeisyo(syurui)
                        Else
                            Return ""
                        End If
                    End With
                End If
            End Get
        End Property

        ''' <summary>
        ''' Works like 表示用_事業所名 but returns at most the first four characters of the cached 名称. Mid
        ''' returns the whole name when it is shorter.
        ''' </summary>
        Public ReadOnly Property 表示用_事業所名_略称 As String
            Get
                If 99 = ToInt(対象_サービス種類, False) AndAlso "" <> 対象_99_保険外事業所名 Then
                    Return 対象_99_保険外事業所名
                Else
                    Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所)
                    With j
                        If "" <> .PK_サービス事業者 Then
                            Return Mid(j.名称, 1, 4)
                        Else
                            Return ""
                        End If
                    End With
                End If
            End Get
        End Property

        ''' <summary>
        ''' Has no type 99 branch, so a type 99 row still shows the cached provider's TEL, or an
        ''' empty string when PK_サービス事業者 is empty.
        ''' </summary>
        Public ReadOnly Property 表示用_事業所TEL As String
            Get
                Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(FK_サービス事業所)
                With j
                    If "" <> .PK_サービス事業者 Then
                        Return j.TEL
                    Else
                        Return ""
                    End If
                End With
            End Get
        End Property

        ''' <summary>
        ''' Builds a one-line text summary: kana name, user key, provider key, start and end dates,
        ''' then codes and type-specific extras.
        ''' </summary>
        Public ReadOnly Property aDebugデータ内容 As String
            Get
                Dim ret As String = ""
                ret = ret & 氏名_カナ & "(" & FK_利用者 & ") "
                ret &= FK_サービス事業所
                ret &= " "
                ret &= FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(CStr(サービス開始日時), "")
                ' Rows that span a period (Is期間あり_スケジュール) show dates only. Other rows also get the
                ' hour and minute of the start and end.
                If Not Is期間あり_スケジュール Then ret = ret & " " & FCLib.fc.d日付関係.時間HM(サービス開始日時, False)
                ret &= "～"
                ret &= FCLib.fc.d日付関係.__和暦YMD_MyDate内部用(CStr(サービス終了日時), "")
                If Not Is期間あり_スケジュール Then ret = ret & " " & FCLib.fc.d日付関係.時間HM(サービス終了日時, False)
                ret &= " "
                ' The {0,2} format pads day numbers to width 2. For example, start 5 and end 20
                ' give "(日割 5日～20日) ". Day 0 or less omits the part.
                If 0 < 対象_XX_日割開始日 Then ret &= String.Format("(日割{0,2}日～{1,2}日) ", 対象_XX_日割開始日, 対象_XX_日割終了日)
                ret &= Mid(対象_サービス種類, 1, 2)
                If 5 = ToInt(対象_サービス種類, False) Then
                    ret &= "【在室】"
                ElseIf 6 = ToInt(対象_サービス種類, False) Then
                    ret &= "【面会】"
                ElseIf 7 = ToInt(対象_サービス種類, False) Then
                    ret &= "【受診】"
                ElseIf 8 = ToInt(対象_サービス種類, False) Then
                    ret &= "【外出】"
                ElseIf 9 = ToInt(対象_サービス種類, False) Then
                    ret &= "【外泊】"
                End If
                ret &= 対象_サービスコード
                ret = ret & "<" & 対象_サービスコード名称 & ">"
                ' Types 73, 75, 77 and 76 all append the same 対象_7X_小規模多機能_サービス種別 tag.
                If 73 = Intサービス種類 OrElse 75 = Intサービス種類 OrElse 77 = Intサービス種類 Then
                    ret = ret & "【" & 対象_7X_小規模多機能_サービス種別 & "】"
                ElseIf 76 = Intサービス種類 Then
                    ret = ret & "【" & 対象_7X_小規模多機能_サービス種別 & "】"
                End If
                ret &= " "
                ret &= FK_XXメイン
                ' Types 17 and 67, the same pair Is福祉用具 tests, add price, product code and product
                ' name. Type 99 adds unit price and the row's own provider name.
                If 17 = ToInt(対象_サービス種類, False) OrElse 67 = ToInt(対象_サービス種類, False) Then
                    ret = ret & " " & CStr(対象_17_貸与品の価格) & "円 " & 対象_17_商品コード & " " & 対象_17_商品名
                End If
                If 99 = ToInt(対象_サービス種類, False) Then
                    ret = ret & " " & 対象_99_単価 & "円 入力事業所：" & 対象_99_保険外事業所名
                End If
                Return ret
            End Get
        End Property

        Public ReadOnly Property a更新キー As String
            Get
                Return 更新キー
            End Get
        End Property

        Public Sub Clearヘルパーアサイン情報()
            Setヘルパーアサイン情報(Nothing)
        End Sub

        ''' <summary>
        ''' Reports a difference when any field whose name starts with "対象" differs as text, with
        ''' Nothing read as "". 対象_サービス種類 is compared only after ToInt, so two texts that ToInt maps
        ''' to the same integer count as equal. After that, the medical part is checked as in
        ''' IsUpdate.
        ''' </summary>
        Private Function is対象XXフィールド更新(ByRef i比較データ As c月間DB_データ) As Boolean
            For Each p As FieldInfo In mPublicFieldList
                With p
                    If "対象" <> Mid(p.Name, 1, 2) Then
                        Continue For
                    End If
                    Dim strMe As String = ""
                    Dim strOther As String = ""
                    If .GetValue(Me) IsNot Nothing Then strMe = .GetValue(Me).ToString()
                    If .GetValue(i比較データ) IsNot Nothing Then strOther = .GetValue(i比較データ).ToString()
                    If "対象_サービス種類" = p.Name Then
                        strMe = CStr(ToInt(strMe, False))
                        strOther = CStr(ToInt(strOther, False))
                    End If
                    If strMe <> strOther Then Return True
                End With
            Next

            ' A medical part present on only one side counts as a change. When both are present,
            ' every medical field except 更新キー is compared as text, and Nothing against a value
            ' counts as a change.
            If _医療_月間DB_データ IsNot Nothing AndAlso i比較データ._医療_月間DB_データ Is Nothing Then
                Return True
            ElseIf _医療_月間DB_データ Is Nothing AndAlso i比較データ._医療_月間DB_データ IsNot Nothing Then
                Return True
            Else
                If _医療_月間DB_データ IsNot Nothing AndAlso i比較データ._医療_月間DB_データ IsNot Nothing Then
                    For Each p As FieldInfo In c医療_月間DB_データ.MyPublicFieldList
                        With p
                            If "更新キー" = p.Name Then
                                Continue For
                            End If
                            If .GetValue(_医療_月間DB_データ) IsNot Nothing OrElse .GetValue(i比較データ._医療_月間DB_データ) IsNot Nothing Then
                                If .GetValue(_医療_月間DB_データ) Is Nothing Then Return True
                                If .GetValue(i比較データ._医療_月間DB_データ) Is Nothing Then Return True
                                If .GetValue(_医療_月間DB_データ).ToString() <> .GetValue(i比較データ._医療_月間DB_データ).ToString() Then Return True
                            End If
                        End With
                    Next
                End If
                Return False
            End If
        End Function

        ''' <summary>
        ''' Returns True at the first public field whose text differs between the two rows, with
        ''' Nothing read as "". Unlike is対象XXフィールド更新, this checks every field in mPublicFieldList,
        ''' not only the "対象" ones, and does not normalise 対象_サービス種類. The medical part is then
        ''' compared the same way.
        ''' </summary>
        Public Shared Function IsUpdate(ByRef iOrgデータ As c月間DB_データ, ByRef iNewデータ As c月間DB_データ) As Boolean
            For Each p As FieldInfo In mPublicFieldList
                With p
                    If .GetValue(iOrgデータ) IsNot Nothing OrElse .GetValue(iNewデータ) IsNot Nothing Then
                        Dim strOrg As String = ""
                        Dim strNew As String = ""
                        If .GetValue(iOrgデータ) IsNot Nothing Then strOrg = .GetValue(iOrgデータ).ToString()
                        If .GetValue(iNewデータ) IsNot Nothing Then strNew = .GetValue(iNewデータ).ToString()
                        If strOrg <> strNew Then Return True
                    End If
                End With
            Next

            If iOrgデータ._医療_月間DB_データ IsNot Nothing AndAlso iNewデータ._医療_月間DB_データ Is Nothing Then
                Return True
            ElseIf iOrgデータ._医療_月間DB_データ Is Nothing AndAlso iNewデータ._医療_月間DB_データ IsNot Nothing Then
                Return True
            Else
                If iOrgデータ._医療_月間DB_データ IsNot Nothing AndAlso iNewデータ._医療_月間DB_データ IsNot Nothing Then
                    For Each p As FieldInfo In c医療_月間DB_データ.MyPublicFieldList
                        With p
                            If "更新キー" = p.Name Then
                                Continue For
                            End If
                            If .GetValue(iOrgデータ._医療_月間DB_データ) IsNot Nothing OrElse .GetValue(iNewデータ._医療_月間DB_データ) IsNot Nothing Then
                                If .GetValue(iOrgデータ._医療_月間DB_データ) Is Nothing Then Return True
                                If .GetValue(iNewデータ._医療_月間DB_データ) Is Nothing Then Return True
                                If .GetValue(iOrgデータ._医療_月間DB_データ).ToString() <> .GetValue(iNewデータ._医療_月間DB_データ).ToString() Then Return True
                            End If
                        End With
                    Next
                End If
                Return False
            End If
        End Function

        Public Property Is削除済みスケジュール As Boolean
            Get
                Return mIs削除済みスケジュール
            End Get
            Set(value As Boolean)
                mIs削除済みスケジュール = value
            End Set
        End Property

        Public Property Is新規スケジュール As Boolean
            Get
                Return mIs新規スケジュール
            End Get
            Set(value As Boolean)
                mIs新規スケジュール = value
            End Set
        End Property


#Region "期間あり判断"

        ''' <summary>
        ''' True for small multi-function period rows, night-visit base rows, short-stay types or
        ''' welfare equipment types. The local integer is not used in the decision.
        ''' </summary>
        Public ReadOnly Property Is期間あり_スケジュール As Boolean
            Get
                Dim i対象_サービス種類 As Integer = ToInt(対象_サービス種類, False)
                Dim ret As Boolean = False


                If Me.Is小規模多機能_期間あり_スケジュール OrElse Me.Is夜間訪問_期間あり_スケジュール OrElse
                    Me.Is短期系 OrElse Me.Is福祉用具 Then
                    ' 変更する時は、 Is対象期間が期間変更可能_新規ロード など呼び出し側も要修正
                    ret = True
                End If
                Return ret
            End Get
        End Property

        Public ReadOnly Property Is福祉用具 As Boolean
            Get
                Dim ret As Boolean = False
                Dim i対象_サービス種類 As Integer = ToInt(対象_サービス種類, False)

                ' Only types 17 and 67 count. Because Or does not short-circuit, both comparisons
                ' are always evaluated.
                If 17 = i対象_サービス種類 Or 67 = i対象_サービス種類 Then
                    ret = True
                End If
                Return ret
            End Get
        End Property

        Public ReadOnly Property Is夜間訪問_基本 As Boolean
            Get
                Dim ret As Boolean
                Dim i対象_サービス種類 As Integer = ToInt(対象_サービス種類, False)

                ret = False
                If 71 = i対象_サービス種類 Then
                    ' Needs type 71 and a service code of exactly "1111" or "1112". Any other code
                    ' under type 71 gives False.
                    If ("1111" = Me.対象_サービスコード) OrElse ("1112" = Me.対象_サービスコード) Then
                        ret = True
                    End If
                End If
                Return ret
            End Get
        End Property

        Public ReadOnly Property Is短期系 As Boolean
            Get
                Dim ret As Boolean
                Dim i対象_サービス種類 As Integer = ToInt(対象_サービス種類, False)

                ret = False

                ' HACK:短期利用
                If 21 <= i対象_サービス種類 AndAlso i対象_サービス種類 <= 28 Then
                    ret = True
                End If
                If 38 = i対象_サービス種類 OrElse 39 = i対象_サービス種類 Then
                    ret = True
                End If
                If 68 = i対象_サービス種類 OrElse 69 = i対象_サービス種類 Then
                    ret = True
                End If
                If 79 = i対象_サービス種類 Then
                    ret = True
                End If
                If "2A" = Mid(対象_サービス種類, 1, 2) OrElse
                    "2B" = Mid(対象_サービス種類, 1, 2) Then
                    ret = True
                End If
                Return ret
            End Get
        End Property


        Public ReadOnly Property Is30日超スケジュール As Boolean
            Get
                Dim ret As Boolean
                Dim i対象_サービス種類 As Integer = ToInt(対象_サービス種類, False)

                ret = False
                ' 現在短期のみ
                If Me.Is短期系 Then
                    ' Only short-stay rows are checked. For example, a type 21 row whose
                    ' 対象_短期_30日超過フラグ starts with "2" gives True, and the same flag on a type 11
                    ' row gives False.
                    If "2" = Mid(対象_短期_30日超過フラグ, 1, 1) Then
                        ret = True
                    End If
                End If
                Return ret
            End Get
        End Property

        Public ReadOnly Property Is通院乗降 As Boolean
            Get
                Dim ret As Boolean = False

                ' Needs type 11 and a 対象_11_介護内容区分 whose first character is "2". And evaluates
                ' both sides every time.
                If 11 = ToInt(対象_サービス種類, False) And "2" = Mid(対象_11_介護内容区分, 1, 1) Then
                    ret = True
                End If
                Return ret
            End Get
        End Property

        ''' <summary>
        ''' 対象_サービスコード名称によって厳密に判定すること
        ''' </summary>
        Public ReadOnly Property Is看護_定期巡回 As Boolean
            Get
                ' Requires both the "13" prefix in the service type and "定期巡回" somewhere in the
                ' service code name.
                Return "13" = Mid(Me.対象_サービス種類, 1, 2) AndAlso InStr(対象_サービスコード名称, "定期巡回") > 0
            End Get
        End Property

        Public ReadOnly Property Is小規模多機能_宿泊スケジュール As Boolean
            Get
                ' assert 該当スケジュールを判定する
                ' サービス種別が宿泊
                If 73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse
                    77 = Me.Intサービス種類 Then
                    ' 小規模多機能.サービス種別 = 3
                    If 3 = ToInt(対象_7X_小規模多機能_サービス種別, False) Then
                        Return True
                    End If
                End If
                Return False
            End Get
        End Property

        Public ReadOnly Property Is小規模多機能_期間あり_スケジュール As Boolean
            Get
                Dim ret As Boolean = False

                ' assert 該当スケジュールを判定する
                '　書き換える時は、Is対象期間が期間変更可能_新規ロード()も注意のこと
                If 73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse
                    77 = Me.Intサービス種類 Then
                    ' ショートのスケジュールは時刻があるようなのでこれ以上の判定はつきつめない
                    If 3 = ToInt(対象_7X_小規模多機能_サービス種別, False) OrElse 7 = ToInt(対象_7X_小規模多機能_サービス種別, False) Then
                        ' 宿泊系は期間あり判定しない
                        Return False
                    End If
                End If

                ' 初期加算行
                ' 減算独立行
                ret = (Me.Is地域密着型_7X_初期加算行 OrElse Me.Is地域密着型_7X_減算独立行)


                Return ret
            End Get
        End Property

        Public ReadOnly Property Is小規模多機能_看取りスケジュール As Boolean
            Get
                ' assert 該当スケジュールを判定する
                ' サービス種別が看取り
                If 73 = Me.Intサービス種類 Then
                    If 7 = ToInt(対象_7X_小規模多機能_サービス種別, False) Then
                        Return True
                    End If
                End If
                Return False
            End Get
        End Property

        Public ReadOnly Property Is地域密着型_7X_初期加算行 As Boolean
            Get
                Dim ret As Boolean = False
                ' assert 該当スケジュールを判定する
                ' サービスコード名に「初期加算」を含む
                If (73 = Me.Intサービス種類 OrElse 75 = Me.Intサービス種類 OrElse 77 = Me.Intサービス種類) OrElse (76 = Me.Intサービス種類) Then
                    If 0 < InStr(対象_サービスコード名称, "初期加算") Then
                        ret = True
                    End If
                End If
                Return ret
            End Get
        End Property

        Public ReadOnly Property Is地域密着型_7X_減算独立行 As Boolean
            Get
                ' assert 該当スケジュールを判定する
                If 76 = Me.Intサービス種類 AndAlso 0 < InStr(対象_サービスコード名称, "利用減算") Then
                ElseIf (76 = Me.Intサービス種類 AndAlso 0 < InStr(対象_サービスコード名称, "同一建物減算") AndAlso 0 < InStr(対象_サービスコード名称, "日割")) Then
                    ' 必ず同一建物減算の前で呼び出されること

                ElseIf 77 = Me.Intサービス種類 AndAlso 0 < InStr(対象_サービスコード名称, "指示減算") Then
                ElseIf (77 = Me.Intサービス種類 AndAlso 0 < InStr(対象_サービスコード名称, "医療訪問看護減算") AndAlso 0 < InStr(対象_サービスコード名称, "日割")) Then
                    ' 必ず医療訪問看護減算の前で呼び出されること

                ElseIf 13 = Me.Intサービス種類 AndAlso 0 < InStr(対象_サービスコード名称, "指示減算") Then

                Else
                    Return False
                End If
                Return True
            End Get
        End Property


        ''' <summary>
        ''' Isolates the type 77 name test that also appears as one branch of Is地域密着型_7X_減算独立行.
        ''' </summary>
        Public ReadOnly Property Is地域密着型_7X_看護小規模多機能_医療訪問看護減算日割行 As Boolean
            Get
                Dim ret As Boolean
                ' assert 該当スケジュールを判定する
                ret = (77 = Me.Intサービス種類 AndAlso
                         0 < InStr(対象_サービスコード名称, "医療訪問看護減算") AndAlso
                         0 < InStr(対象_サービスコード名称, "日割"))
                Return ret
            End Get
        End Property

        ''' <summary>
        ''' Isolates the type 76 name test that also appears as one branch of Is地域密着型_7X_減算独立行.
        ''' </summary>
        Public ReadOnly Property Is地域密着型_7X_同一建物減算日割行 As Boolean
            Get
                Dim ret As Boolean
                ' assert 該当スケジュールを判定する
                ret = (76 = Me.Intサービス種類 AndAlso
                         0 < InStr(対象_サービスコード名称, "同一建物減算") AndAlso
                         0 < InStr(対象_サービスコード名称, "日割"))
                Return ret
            End Get
        End Property

        ''' <summary>
        ''' Delegates the decision to c請求_基本, passing only the integer service type.
        ''' </summary>
        Public ReadOnly Property Is小規模系短期利用スケジュール As Boolean
            Get
                ' assert　小多機スケジュール判定
                Return c請求_基本.Is小規模系短期利用スケジュール(Me.Intサービス種類)
            End Get
        End Property

        ''' <summary>
        ''' Currently identical to Is夜間訪問_基本, so it is True only for type 71 codes "1111" and
        ''' "1112".
        ''' </summary>
        Public ReadOnly Property Is夜間訪問_期間あり_スケジュール As Boolean
            Get
                ' assert　夜間訪問判定
                Return Is夜間訪問_基本
            End Get
        End Property
#End Region


        Public ReadOnly Property Is保険外_スケジュール As Boolean
            Get
                Return (99 = ToInt(対象_サービス種類, False))
            End Get
        End Property

        ''' <summary>
        ''' True only for type 99 rows whose 対象_99_時間指定区分 starts with "1".
        ''' </summary>
        Public ReadOnly Property Is保険外_一回単位_スケジュール As Boolean
            Get
                Return (Is保険外_スケジュール AndAlso "1" = Mid(対象_99_時間指定区分, 1, 1))
            End Get
        End Property

        ''' <summary>
        ''' Residence rows and type 99 rows return the stored name. Rows with no service code return
        ''' an empty string. All other rows look the name up in the master.
        ''' </summary>
        Public ReadOnly Property サービスコード名称 As String
            Get
                If Me.Is居住スケジュール Then
                    Return Me.対象_サービスコード名称
                End If

                If Me.対象_サービスコード = "" Then

                    Return ""

                ElseIf 99 = ToInt(Me.対象_サービス種類, False) Then
                    ' 保険外サービス
                    Return Me.対象_サービスコード名称
                Else
                    ' 通常サービス
                    Dim strKey As String = Mid(Me.対象_サービス種類, 1, 2) + Me.対象_サービスコード
                    Dim strName As String = ""
                    Dim strRet As String
                    Dim intTanniSu As Integer = 0
                    strRet = ""

                    ' アサインProで追加された時の暦月日付取得の修正に伴い、暦月対応を削除
                    Ver4対応_サービスコード.GetKaigoMasterNameAndTanniSu(サービス開始日時, strKey, strName, intTanniSu,
                                                                         DateTime.MinValue, 対象_総合事業_保険者番号)
                    ' Names are prefixed "30日超" when the 30-day flag starts with "2", without
                    ' first checking Is短期系, unlike Is30日超スケジュール.
                    If "2" = Mid(Me.対象_短期_30日超過フラグ, 1, 1) Then
                        strName = "30日超" & strName
                    End If

                    Return strName

                End If

            End Get
        End Property

        ''' <summary>
        ''' Uses the same type 99 override as 表示用_事業所名, but names the provider by this row's service
        ''' type. It returns "" without a lookup when FK_サービス事業所 is empty.
        ''' </summary>
        Public ReadOnly Property サービス事業所名 As String
            Get
                If 99 = ToInt(Me.対象_サービス種類, False) AndAlso
                    "" <> Me.対象_99_保険外事業所名 Then
                    Return Me.対象_99_保険外事業所名
                Else
                    If "" = Me.FK_サービス事業所 Then
                        Return ""
                    Else
                        Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所)
                        Return j.GetKobetuMeisyo(Me.対象_サービス種類)
                    End If
                End If

            End Get
        End Property

        ''' <summary>
        ''' Returns "" when no provider key is set. Otherwise it returns the cached provider's TEL
        ''' without checking PK_サービス事業者.
        ''' </summary>
        Public ReadOnly Property サービス事業所Tel As String
            Get
                If "" = Me.FK_サービス事業所 Then
                    Return ""
                Else
                    Dim j As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(Me.FK_サービス事業所)
                    Return j.TEL
                End If

            End Get
        End Property

        ''' <summary>
        ''' Builds a SELECT of all rows of tblName joined to the monthly header for one user and one
        ''' year-month. Only the header state condition planJoken and the where clause from
        ''' AdoMakeSqlWhere for alias P are appended.
        ''' </summary>
        Public Shared Function MakeSQL_月間スケジュール(tblName As String, FK_Riyosya As String, nengetu As Integer, planJoken As String) As String
            Dim AdoFromStr As String
            Dim AdoFromPK As String
            Dim AdoFromFK As String
            Dim AdoFromNengetu As String
            Dim AdoFromJyotai As String
            Dim 追加Join As String
            Dim AdoLocalSql As String

            AdoFromStr = "T_予定管理_月単位情報"
            AdoFromPK = "PK_プラン_メイン"
            AdoFromFK = "FK_プラン_メイン"
            AdoFromNengetu = "ケアプラン_対象年月"
            AdoFromJyotai = "ケアプラン_状態"
            ' Only this exact table name switches the header table and its key, month and state
            ' columns to the actual-record set. Any other name uses the plan set.
            If "T_実績管理_居宅_月間" = tblName Then
                AdoFromStr = "T_実績管理_月単位情報"
                AdoFromPK = "PK_実績_メイン"
                AdoFromFK = "FK_実績_メイン"
                AdoFromNengetu = "実績_対象年月"
                AdoFromJyotai = "実績_状態"

            End If

            追加Join = ""


            ' Placeholder {10} is 追加Join, which is always empty here, so it adds nothing after
            ' P.*. Quotes in the user key are doubled. nengetu is written as a quoted literal, as
            ' in ケアプラン_対象年月 = '202404'. The state column {7} is followed directly by planJoken.
            AdoLocalSql = String.Format(
                "Select P.* {10} From [{0}] P Inner Join [{1}] M On M.[レコード削除情報] Is Null And " &
                                        "M.[{2}] = P.[{3}] And M.[FK_利用者] = '{4}' And M.[{5}] = '{6}' And " &
                                        "[{7}] {8} {9}",
                                        tblName, AdoFromStr, AdoFromPK, AdoFromFK, Replace(FK_Riyosya, "'", "''"), AdoFromNengetu, nengetu, AdoFromJyotai,
                                        planJoken, FCLib.mAdo.AdoMakeSqlWhere("P", True), 追加Join
            )

            Return AdoLocalSql
        End Function

        ''' <summary>
        ''' Copies only selected fields from the source: 更新キー, 課金_訪用_地域外交通費, 課金情報_リスト, and every
        ''' field whose name starts with "HA_" or "担当者_ID". All other fields keep this row's own
        ''' values.
        ''' </summary>
        Public Sub Clone_プランの確定でヘルパーアサインや付帯サービス情報を引き継ぐ(ByRef fromスケジュール As c月間DB_データ)
            ' Fills the shared reflected field list on first use, because the loop below would
            ' otherwise see no fields.
            If (UBound(mPublicFieldList) < 0) Then _
                mPublicFieldList = mClassPool.GetClassPool(Me.GetType())

            For Each p As FieldInfo In mPublicFieldList
                With p
                    If p.Name = "更新キー" OrElse p.Name = "課金_訪用_地域外交通費" OrElse p.Name = "課金情報_リスト" OrElse
                        Mid(p.Name, 1, 3) = "HA_" OrElse Mid(p.Name, 1, 6) = "担当者_ID" Then
                        .SetValue(Me, .GetValue(fromスケジュール))
                    End If
                End With
            Next

            ' These two values are taken from the source only when this row's own value is an
            ' empty date or an empty string, so existing values are kept.
            If FCLib.mAdo.isNullDate(対象_13_介護連携強化加算_出席日) Then 対象_13_介護連携強化加算_出席日 = fromスケジュール.対象_13_介護連携強化加算_出席日
            If "" = 対象_16_重度療養加算_摘要_利用者の状態 Then 対象_16_重度療養加算_摘要_利用者の状態 = fromスケジュール.対象_16_重度療養加算_摘要_利用者の状態
        End Sub

        ''' <summary>
        ''' First copies every reflected field from the source, then sets the listed members
        ''' explicitly. It gives the copy a new GUID 更新キー so the copy does not share the source's
        ''' key.
        ''' </summary>
        Public Sub Clone(ByRef fromスケジュール As c月間DB_データ)
            If (UBound(mPublicFieldList) < 0) Then _
                mPublicFieldList = mClassPool.GetClassPool(Me.GetType())

            For Each p As FieldInfo In mPublicFieldList
                With p
                    .SetValue(Me, .GetValue(fromスケジュール))
                End With
            Next

            With Me
                .更新キー = Guid.NewGuid().ToString()
                .FK_XXメイン = fromスケジュール.FK_XXメイン
                .PK_XX居宅月間 = fromスケジュール.PK_XX居宅月間
                .対象_13_月１回_緊急時訪問 = fromスケジュール.対象_13_月１回_緊急時訪問
                .対象_13_月１回_特別管理 = fromスケジュール.対象_13_月１回_特別管理
                .対象_13_区分_特別管理 = fromスケジュール.対象_13_区分_特別管理
                .対象_14_月単位_退院日 = fromスケジュール.対象_14_月単位_退院日
                .対象_61_月単位_訪問介護費区分 = fromスケジュール.対象_61_月単位_訪問介護費区分
                .対象_63_月１回_緊急時訪問 = fromスケジュール.対象_63_月１回_緊急時訪問
                .対象_63_月１回_特別管理 = fromスケジュール.対象_63_月１回_特別管理
                .対象_64_月単位_退院日 = fromスケジュール.対象_64_月単位_退院日
                .対象_65_月単位_減算指定 = fromスケジュール.対象_65_月単位_減算指定
                .対象_A5_月単位_減算指定 = fromスケジュール.対象_A5_月単位_減算指定
                .対象_A6_月単位_減算指定 = fromスケジュール.対象_A6_月単位_減算指定
                .対象_66_月単位_減算指定 = fromスケジュール.対象_66_月単位_減算指定
                .対象_7X_月単位_減算指定 = fromスケジュール.対象_7X_月単位_減算指定
                .対象_75_月単位_減算指定 = fromスケジュール.対象_75_月単位_減算指定
                ' The medical part is deep-copied into a new instance, so the clone does not hold
                ' the source's object. When the source has none, this row's current medical part
                ' is left as it is.
                If fromスケジュール._医療_月間DB_データ IsNot Nothing Then
                    ._医療_月間DB_データ = New c医療_月間DB_データ()
                    ._医療_月間DB_データ.Clone(fromスケジュール._医療_月間DB_データ)
                End If
                .IsLoad = fromスケジュール.IsLoad
                ' A copy of a loaded row is not new. A copy of a row that was never loaded is
                ' marked new.
                .Is新規スケジュール = Not fromスケジュール.IsLoad
                ._記録ステータス = fromスケジュール._記録ステータス
                .ログ更新情報 = ""
                ' When the source's confirmed flag is "1", the copy clears that flag and all four
                ' 担当者_ID fields.
                If fromスケジュール.アサインPro実績_確認済フラグ = "1" Then
                    .アサインPro実績_確認済フラグ = ""
                    .担当者_ID1 = ""
                    .担当者_ID2 = ""
                    .担当者_ID3 = ""
                    .担当者_ID4 = ""
                End If
            End With
        End Sub

        ''' <summary>
        ''' Reads the current record of adoObj into this row.
        ''' </summary>
        Public Sub LoadData_Ado(adoObj As FCLib.cAdo, type As FCLib.en.プランまたは実績)
            ' class変更時は必ず、1.Init()を実行すること
            ' 2. アプリケーションを起動することによって、static変数_List初期設定処理 が実行される
            '   3. この関数でstatic変数_Listの情報にしたがってリフレクションする
            ' 1の処理を行っていないと、static変数_ListはMax 0 のままであるため、
            '   2の処理に入らない
            ' ２度目のアプリケーション起動の段では、cData_共通のstatic変数にclassの情報が保存されているので
            ' 1の処理を行っても意味がない

            If (UBound(mPublicFieldList) < 0) Then _
                mPublicFieldList = mClassPool.GetClassPool(Me.GetType())

            ' Set before the field loop. Clone later copies this flag and derives Is新規スケジュール from
            ' it.
            IsLoad = True

            ' Each field name is converted to its column name. Only String, Int32 and DateTime
            ' fields are read, and fields of any other type keep their current value.
            For Each p As FieldInfo In mPublicFieldList
                Dim f = p
                Dim 実体名 = cデータ_基本.Convertフィールド名(FCLib.en.フィールド名_変換モード.実体名, f.Name)
                If f.FieldType.Name = "String" Then
                    f.SetValue(Me, adoObj.GetString(実体名))
                ElseIf f.FieldType.Name = "Int32" Then ' Integer
                    f.SetValue(Me, adoObj.GetInt(実体名))
                ElseIf f.FieldType.Name = "DateTime" Then ' Date
                    f.SetValue(Me, adoObj.GetDate(実体名))
                End If
            Next

            ' The same two members come from differently named columns depending on whether a plan
            ' or an actual record is being read.
            If type = FCLib.en.プランまたは実績.プラン Then
                PK_XX居宅月間 = adoObj.GetString("PK_プラン_居宅月間")
                FK_XXメイン = adoObj.GetString("FK_プラン_メイン")

            Else
                PK_XX居宅月間 = adoObj.GetString("PK_実績_居宅月間")
                FK_XXメイン = adoObj.GetString("FK_実績_メイン")

            End If

            ' Must run after the field loop, because it relies on 対象_サービス種類 and 対象_99_保険外コード
            ' having been loaded. It stores the service's 料金計算単位 in 対象_99_サービス単位.
            If Me.Is保険外_スケジュール Then
                Dim s As cデータ_登録_保険外サービスBase = Me.get保険外サービス(Me.対象_99_保険外コード)
                Me.対象_99_サービス単位 = s.料金計算単位
            End If

            ' Keeps the record's own update information separately from the public fields.
            mレコード更新情報 = adoObj.GetString("レコード更新情報")

        End Sub

        ''' <summary>
        ''' 更新キー、I判断済み更新キーを除いた全てのデータが同じかどうかを調べます.
        ''' </summary>
        Public Function DataFieldsEqual(other As c月間DB_データ) As Boolean
            ' Checks the two keys directly first and returns False as soon as either differs. Only
            ' then does it pass the reflected field list to the shared comparison.
            If Not Object.Equals(Me.PK_XX居宅月間_TrimGuid, other.PK_XX居宅月間_TrimGuid) Then Return False
            If Not Object.Equals(Me.FK_XXメイン, other.FK_XXメイン) Then Return False
            If (UBound(mPublicFieldList) < 0) Then _
                mPublicFieldList = mClassPool.GetClassPool(Me.GetType())
            Return cデータ_基本.DataFieldsEqual(Me, other, mPublicFieldList)
        End Function
    End Class

