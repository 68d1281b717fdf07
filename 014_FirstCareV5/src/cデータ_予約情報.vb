' Holds one room reservation row and packs its per-reservation 加算, 付帯 and 居住 settings into
' numbered 初期値項目 string fields. Each slot holds kind, name, value, price and label joined by
' _項目セパレート文字. LoadData_Ado copies the slot fields into two private 1-based lists, one for the
' unsuffixed fields and one for the _201910 fields, and the f_Set, f_Get and f_Make methods read
' and edit those lists. SaveData_Ado filters and sorts the lists and writes them back into the
' fields before the base class saves. Both lists are created lazily by s_init初期値項目リスト, fields are
' found through the cached MyPublicFieldList, shared helpers build a ComboBox and tooltip, and the
' nested c部屋予約情報 loads one month's reservations.
Option Strict On

Imports FCLib

Public Class cデータ_予約情報
    Inherits cデータ_基本

    Public FK_部屋コード As String
    Public 名称 As String
    Public 開始日 As Date
    Public 終了日 As Date
    Public FK_利用者 As String
    Public 利用者名 As String
    Public 性別 As String
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public 担当者コード As String
    Public 担当者名 As String
    Public 申込みケアマネ氏名 As String
    Public 申込み支援事業所名 As String
    Public 予約有効期限 As Date
    Public 送迎区分 As String  'No=False ブーリアン
    Public 予約確定フラグ As Boolean

    Public ベッドの種類 As String
    ''' <summary>
    ''' _pIs利用はショートステイ and the tooltip search this text for the substring ショート; in the tooltip, any
    ''' other text is shown as 入所.
    ''' </summary>
    Public 利用形態 As String

    Public 一括作成情報 As String

    ''' <summary>一時利用情報で使用　入所、転室時true、退所、転室元の場合false</summary>
    Public Property _pIs開始日は入所日 As Boolean
    ''' <summary>一時利用情報で使用　入所、転室時true、退所、転室元の場合false</summary>
    Public Property _pIs開始日は転室日 As Boolean
    ''' <summary>一時利用情報で使用　入所、転室先の場合false、退所、転室元の場合true</summary>
    Public Property _pIs終了日は退所日 As Boolean
    ''' <summary>一時利用情報で使用　入所、転室先の場合false、退所、転室元の場合true</summary>
    Public Property _pIs終了日は転室日 As Boolean

    ''' <summary>一時利用情報で使用　転室先の情報</summary>
    Public Property _p転室先_部屋ベッド情報 As String
    ''' <summary>一時利用情報で使用　転室元の情報</summary>
    Public Property _p転室元_部屋ベッド情報 As String

    ''' <summary>
    ''' Auto-properties like these are backed by private fields that GetFields() does not return, so
    ''' Clone copies them one by one; load and save here never touch them.
    ''' </summary>
    Public Property _p転室元_初期加算開始日 As Date
    Public Property _p転室元_リハビリ起算日 As Date


#Region "初期値項目変換メソッド"

    ''' <summary>
    ''' Slot strings store the member name, not its number, as their first segment, so renaming a
    ''' member would stop stored rows from matching; 不明 is the zero default.
    ''' </summary>
    Public Enum enum項目ID
        不明
        加算
        付帯
        居住
    End Enum

    '　項目セパレート文字　で区切る
    '　加算or付帯
    '　項目名 (この項目名で同じものがあったら、全部変更される)
    '　値 or "No" (値があるときは加算ロック、Null or No の場合 解除)
    Public 初期値項目01 As String
    Public 初期値項目02 As String
    Public 初期値項目03 As String
    Public 初期値項目04 As String
    Public 初期値項目05 As String
    Public 初期値項目06 As String
    Public 初期値項目07 As String
    Public 初期値項目08 As String
    Public 初期値項目09 As String
    Public 初期値項目10 As String

    Public 初期値項目11 As String
    Public 初期値項目12 As String
    Public 初期値項目13 As String
    Public 初期値項目14 As String
    Public 初期値項目15 As String
    Public 初期値項目16 As String
    Public 初期値項目17 As String
    Public 初期値項目18 As String
    Public 初期値項目19 As String
    Public 初期値項目20 As String

    Public 初期値項目21 As String
    Public 初期値項目22 As String
    Public 初期値項目23 As String
    Public 初期値項目24 As String
    Public 初期値項目25 As String
    Public 初期値項目26 As String
    Public 初期値項目27 As String
    Public 初期値項目28 As String
    Public 初期値項目29 As String
    Public 初期値項目30 As String

    Public 初期値項目31 As String
    Public 初期値項目32 As String
    Public 初期値項目33 As String
    Public 初期値項目34 As String
    Public 初期値項目35 As String
    Public 初期値項目36 As String
    Public 初期値項目37 As String
    Public 初期値項目38 As String
    Public 初期値項目39 As String
    Public 初期値項目40 As String

    Public 初期値項目41 As String
    Public 初期値項目42 As String
    Public 初期値項目43 As String
    Public 初期値項目44 As String
    Public 初期値項目45 As String
    Public 初期値項目46 As String
    Public 初期値項目47 As String
    Public 初期値項目48 As String
    Public 初期値項目49 As String
    Public 初期値項目50 As String

    ''' <summary>
    ''' The _201910 slots use the same layout plus a sixth 本体単価 segment. After f_Save初期値リスト they
    ''' hold only 付帯 and 居住 entries with a nonzero value, and f_Load初期値項目リスト skips any 加算 entry
    ''' found here.
    ''' </summary>
    Public 初期値項目01_201910 As String
    Public 初期値項目02_201910 As String
    Public 初期値項目03_201910 As String
    Public 初期値項目04_201910 As String
    Public 初期値項目05_201910 As String
    Public 初期値項目06_201910 As String
    Public 初期値項目07_201910 As String
    Public 初期値項目08_201910 As String
    Public 初期値項目09_201910 As String
    Public 初期値項目10_201910 As String

    Public 初期値項目11_201910 As String
    Public 初期値項目12_201910 As String
    Public 初期値項目13_201910 As String
    Public 初期値項目14_201910 As String
    Public 初期値項目15_201910 As String
    Public 初期値項目16_201910 As String
    Public 初期値項目17_201910 As String
    Public 初期値項目18_201910 As String
    Public 初期値項目19_201910 As String
    Public 初期値項目20_201910 As String

    Public 初期値項目21_201910 As String
    Public 初期値項目22_201910 As String
    Public 初期値項目23_201910 As String
    Public 初期値項目24_201910 As String
    Public 初期値項目25_201910 As String
    Public 初期値項目26_201910 As String
    Public 初期値項目27_201910 As String
    Public 初期値項目28_201910 As String
    Public 初期値項目29_201910 As String
    Public 初期値項目30_201910 As String

    Public 初期値項目31_201910 As String
    Public 初期値項目32_201910 As String
    Public 初期値項目33_201910 As String
    Public 初期値項目34_201910 As String
    Public 初期値項目35_201910 As String
    Public 初期値項目36_201910 As String
    Public 初期値項目37_201910 As String
    Public 初期値項目38_201910 As String
    Public 初期値項目39_201910 As String
    Public 初期値項目40_201910 As String

    Public 初期値項目41_201910 As String
    Public 初期値項目42_201910 As String
    Public 初期値項目43_201910 As String
    Public 初期値項目44_201910 As String
    Public 初期値項目45_201910 As String
    Public 初期値項目46_201910 As String
    Public 初期値項目47_201910 As String
    Public 初期値項目48_201910 As String
    Public 初期値項目49_201910 As String
    Public 初期値項目50_201910 As String


    ''' <summary>項目名登録のため 項目リスト　：　先頭は空白(0）、1からデータ番号スタート</summary>
    Private 初期値項目リスト As List(Of String)

    ''' <summary>項目名登録のため 項目リスト　：　先頭は空白(0）、1からデータ番号スタート</summary>
    Private 初期値項目リスト_201910 As List(Of String)

    ''' <summary>
    ''' Shadows rather than Overrides, so only calls made through a cデータ_予約情報 reference get this
    ''' text; a call through Object still reaches the inherited ToString.
    ''' </summary>
    Public Shadows Function ToString() As String
        Return aDebug
    End Function
    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public ReadOnly Property _pIs利用はショートステイ As Boolean
        Get
            ' InStr returns 0 when 利用形態 is Nothing or empty, so such rows count as not short stay.
            Return 0 < InStr(利用形態, "ショート")
        End Get
    End Property

#End Region

#Region " CTOR  /  TermProcess          [   I n i t i a l i z e / F i n a l i z e  ] "

    Sub New()
        ' Passing Nothing for the item list skips both slot-list setup and the field registration
        ' loop, which keeps MyPublicFieldList, which builds an instance through this constructor,
        ' from re-entering itself.
        Me.New(Nothing, "T_入居管理_入居期間管理_部屋予約情報")
    End Sub

    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' Creates both slot lists empty, and before any load. f_Load初期値項目リスト then rebuilds these
        ' lists empty before filling them.
        If itemList IsNot Nothing Then
            Me.s_init初期値項目リスト()
            Me.s_init初期値項目リスト(False)
        End If


        '規定の項目が無い場合、自動的に追加
        If itemList IsNot Nothing AndAlso itemList.Count = 0 Then  '新規作成時のみ
            ' An empty item list marks a new record: each public field name, including every 初期値項目
            ' slot field, is passed to the base ModifyList.
            For Each fi In MyPublicFieldList
                ModifyList(fi.Name)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Starts as an empty array so UBound is -1 and the first read of MyPublicFieldList fills it.
    ''' </summary>
    Private Shared mPublicFieldList() As Reflection.FieldInfo = {}
    Public Shared ReadOnly Property MyPublicFieldList As Reflection.FieldInfo()
        Get
            If UBound(mPublicFieldList) < 0 Then
                ' GetFields() returns public fields only, so the _p auto-properties and the
                ' private slot lists are not in this array; it is computed once and shared by all
                ' instances.
                mPublicFieldList = (New cデータ_予約情報).GetType.GetFields()
            End If
            Return mPublicFieldList
        End Get
    End Property

    Public Function Clone() As cデータ_予約情報
        Dim new_Obj As New cデータ_予約情報
        Dim i As Integer = 0
        ' Copies every field in MyPublicFieldList by reflection, so a newly added public field is
        ' cloned with no change here.
        For Each fi As Reflection.FieldInfo In MyPublicFieldList
            With fi
                .SetValue(new_Obj, .GetValue(Me))
            End With
        Next

        ' The slot lists become new lists so edits on the clone do not reach the original; a
        ' Nothing list on the source becomes an empty list, not Nothing, so s_init初期値項目リスト will
        ' not refill it.
        new_Obj.初期値項目リスト = New List(Of String)
        new_Obj.初期値項目リスト_201910 = New List(Of String)

        If 初期値項目リスト IsNot Nothing Then
            For Each vv In 初期値項目リスト
                new_Obj.初期値項目リスト.Add(vv)
            Next
        End If
        If 初期値項目リスト_201910 IsNot Nothing Then
            For Each vv In 初期値項目リスト_201910
                new_Obj.初期値項目リスト_201910.Add(vv)
            Next
        End If

        ' Property values are not in MyPublicFieldList, so each is copied explicitly; a new
        ' property must be added here too.
        new_Obj._pIs開始日は入所日 = Me._pIs開始日は入所日
        new_Obj._pIs開始日は転室日 = Me._pIs開始日は転室日
        new_Obj._pIs終了日は退所日 = Me._pIs終了日は退所日
        new_Obj._pIs終了日は転室日 = Me._pIs終了日は転室日

        new_Obj._p転室先_部屋ベッド情報 = Me._p転室先_部屋ベッド情報
        new_Obj._p転室元_部屋ベッド情報 = Me._p転室元_部屋ベッド情報

        new_Obj._p転室元_初期加算開始日 = Me._p転室元_初期加算開始日
        new_Obj._p転室元_リハビリ起算日 = Me._p転室元_リハビリ起算日

        Return new_Obj
    End Function

#End Region

#Region "Ja Property"

    Public ReadOnly Property aDebug As String
        Get
            ' Dates are shown with 和暦YMD; 性別.ToString requires 性別 to be set.
            Return FK_部屋コード & "(" & 名称 & ") " &
                    利用者名 & " " & 性別.ToString & " " &
                    "確定：" & CStr(予約確定フラグ) & " " &
                    fc.d日付関係.和暦YMD(開始日) & " ～ " & fc.d日付関係.和暦YMD(終了日) &
                    " 予約担当者：" & 担当者名 &
                    " ベッドの種類:" & ベッドの種類 &
                    " 利用形態：" & 利用形態
        End Get
    End Property
    Public ReadOnly Property a更新キー As String
        Get
            Return 更新キー
        End Get
    End Property
    ''' <summary>
    ''' 性別をEnum変換
    ''' </summary>
    Public ReadOnly Property en性別() As en.部屋情報_性別
        Get
            ' 男 is tested first, so text containing both characters maps to 男; text with neither
            ' maps to しない.
            If InStr(性別, "男") > 0 Then Return en.部屋情報_性別.男
            If InStr(性別, "女") > 0 Then Return en.部屋情報_性別.女
            Return en.部屋情報_性別.しない
        End Get
    End Property
    Public ReadOnly Property en送迎区分() As en.送迎加算_タイプ
        Get
            Dim o単価 As String = Nothing
            Dim o名称 As String = Nothing
            Dim str加算 As String
            ' Reads the 送迎加算 slot from the unsuffixed list; the Nothing variables passed stay
            ' Nothing because f_GetString初期値項目 fills outputs only when they are non-Nothing.
            ' fc.ToInt of the value decides: 2, 3 and 4 give 片道, 往復 and その他, any other number
            ' gives しない.
            str加算 = Me.f_GetString初期値項目(cデータ_予約情報.enum項目ID.加算, c利用者_プロパティ.enum加減算名称.送迎加算.ToString, o単価, o名称)
            If fc.ToInt(str加算) = 2 Then Return en.送迎加算_タイプ.片道
            If fc.ToInt(str加算) = 3 Then Return en.送迎加算_タイプ.往復
            If fc.ToInt(str加算) = 4 Then Return en.送迎加算_タイプ.その他
            Return en.送迎加算_タイプ.しない
        End Get
    End Property

#End Region

    Public Overrides Function LoadData_Ado(adoObj As cAdo) As Boolean
        ' The slot lists are rebuilt only after a successful base load, since they come from the
        ' field values it sets; a failed load leaves the previous lists.
        Dim res As Boolean = MyBase.LoadData_Ado(adoObj)
        If res Then Call Me.f_Load初期値項目リスト()

        Return res
    End Function


    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean

        ' Runs first so the sorted, filtered slots are back in the public fields, and 送迎区分 is
        ' cleared, before the base class saves them.
        Call f_Save初期値リスト()

        ' A room code is always required; FK_利用者 may be blank only while 予約確定フラグ is False.
        fc._Assert("" <> FK_部屋コード AndAlso ("" <> FK_利用者 OrElse Not 予約確定フラグ), "FK_部屋コードまたはFK_利用者がNULL")

        Return MyBase.SaveData_Ado(adoObj, isNew)
    End Function
#Region " cデータ_予約情報 専用ロジック "

    Public Function f_Load初期値項目リスト() As Boolean

        初期値項目リスト = Nothing
        初期値項目リスト_201910 = Nothing
        Me.s_init初期値項目リスト()
        Me.s_init初期値項目リスト(False)

        For Each fi In cデータ_予約情報.MyPublicFieldList

            With fi
#Region " 初期値項目 旧 "
            ' For unsuffixed slot fields, older names of the emergency short-stay addition are
            ' rewritten to the current enum name in the field itself, then the value goes into the
            ' next blank list slot.
            If 0 < InStr(.Name, "初期値項目") AndAlso 0 >= InStr(.Name, "_201910") Then
                Dim strValue As String

                strValue = CStr(.GetValue(Me))
                ' 新規作成時に旧保険外サービス を 緊急短期入所受入加算（ネットワーク加算）として作成されたデータクリーンアップ 2020 / 02 / 12
                If 0 < InStr(strValue, "緊急短期入所ネットワーク加算") Then
                    strValue = Replace(strValue, "緊急短期入所ネットワーク加算", c利用者_プロパティ.enum加減算名称.緊急短期入所受入加算.ToString())
                    .SetValue(Me, strValue)
                End If
                If 0 < InStr(strValue, "緊急短期入所加算") Then
                    strValue = Replace(strValue, "緊急短期入所加算", c利用者_プロパティ.enum加減算名称.緊急短期入所受入加算.ToString())
                    .SetValue(Me, strValue)
                End If

                ' Split gives one blank element for an empty field, so s(0) exists; such a value
                ' matches no kind and is written into the first blank slot, leaving it blank,
                ' which compacts empty fields out of the list.
                Dim s() As String = Split(strValue, cデータ_予約情報._項目セパレート文字)

                ' f_find加算名称 returns "" for a name that is not a member of enum加減算名称, which trips
                ' the assert.
                If cデータ_予約情報.enum項目ID.加算.ToString = s(0) Then
                    '加算の項目名は、当事の加算名とする
                    fc._Assert("" <> f_find加算名称(s(1)), .Name & " の項目名が不正 - " & s(1))
                End If

                Dim id As Integer = 0
                ' Slots fill in the order GetFields returns the fields, not by the number in the
                ' field name; f_Save初期値リスト later sorts and renumbers them.
                For id = 1 To 初期値項目リスト.Count - 1
                    If "" = 初期値項目リスト(id) Then
                        初期値項目リスト(id) = strValue
                        Exit For
                    End If
                Next

                ' When no blank slot exists the For loop leaves id equal to Count, so this
                ' asserts; e.g. a list of Count 51 (index 0 plus 50 slots) that is full ends with
                ' id 51.
                fc._Assert(id < 初期値項目リスト.Count, "初期値項目リスト オーバーフロー - " & 初期値項目リスト.Count - 1 & "番目=" & 初期値項目リスト(初期値項目リスト.Count - 1))
#End Region
            ElseIf 0 < InStr(.Name, "初期値項目") AndAlso 0 < InStr(.Name, "_201910") Then
                Dim strValue As String

                strValue = CStr(.GetValue(Me))
                ' Same compaction for _201910 fields, without the name rewrite or the name assert.
                Dim s() As String = Split(strValue, cデータ_予約情報._項目セパレート文字)

                If cデータ_予約情報.enum項目ID.加算.ToString = s(0) Then
                    '新加算は、初期値項目控えに保管しない
                    Continue For
                End If

                Dim id As Integer = 0
                For id = 1 To 初期値項目リスト_201910.Count - 1
                    If "" = 初期値項目リスト_201910(id) Then
                        初期値項目リスト_201910(id) = strValue
                        Exit For
                    End If
                Next

                fc._Assert(id < 初期値項目リスト_201910.Count, "初期値項目リスト_201910 オーバーフロー - " & 初期値項目リスト.Count - 1 & "番目=" & 初期値項目リスト(初期値項目リスト_201910.Count - 1))
            End If

            End With
        Next
        '送迎区分があれば、新加算へ移行
        If ("" <> 送迎区分) Then
            ' The legacy field holds the kind's name (なし, 片道, 往復, ...); a text that names no kind keeps the slot
            ' list's kind. The value written is the enum's number plus one, a dot and its name. en送迎区分 reads 2,
            ' 3 and 4 as 片道, 往復 and その他.
            Dim kind As en.送迎加算_タイプ
            If Not [Enum].TryParse(送迎区分, kind) Then kind = en送迎区分
            Me.f_Set追加または変更(cデータ_予約情報.enum項目ID.加算, c利用者_プロパティ.enum加減算名称.送迎加算.ToString, CInt(kind) + 1 & "." & kind.ToString)
        End If

        ' The result is always True; problems surface only through fc._Assert.
        Return True
    End Function

    Private Function f_find加算名称(i名称 As String) As String
        ' Compares against every member name of enum加減算名称 and returns the input on a match, else
        ' ""; the text must match exactly.
        For Each v In System.Enum.GetValues(GetType(c利用者_プロパティ.enum加減算名称))
            If i名称 = DirectCast(v, c利用者_プロパティ.enum加減算名称).ToString Then Return i名称
        Next
        Return ""
    End Function


    Public Function f_Save初期値リスト() As Boolean

        ' Creates a list only if it does not exist; a list created here is all blanks, and the
        ' fields below are then written from it, so slot fields assigned directly, without going
        ' through the lists, are replaced by blanks.
        Me.s_init初期値項目リスト()
        Me.s_init初期値項目リスト(False)

        ' vv is rebuilt 1-based: a blank at index 0, every 加算 entry, then 付帯 and 居住 entries whose
        ' value fc.ToInt reads as nonzero; entries of any other kind are dropped.
        Dim vv As New List(Of String)
        vv.Add("")

#Region " 2016 以前 "
        '加算
        For Each v In 初期値項目リスト
            Dim ss() As String = Split(v, cデータ_予約情報._項目セパレート文字)
            ReDim Preserve ss(10)

            If cデータ_予約情報.enum項目ID.加算.ToString = ss(0) Then
                vv.Add(v)
            End If
        Next
        '付帯
        For Each v In 初期値項目リスト
            Dim ss() As String = Split(v, cデータ_予約情報._項目セパレート文字)
            ReDim Preserve ss(10)

            If cデータ_予約情報.enum項目ID.付帯.ToString = ss(0) Then
                If 0 = fc.ToInt(ss(2)) Then Continue For
                vv.Add(v)   '有効な付帯サービス
            End If
        Next
        '居住
        For Each v In 初期値項目リスト
            Dim ss() As String = Split(v, cデータ_予約情報._項目セパレート文字)
            ReDim Preserve ss(10)

            If cデータ_予約情報.enum項目ID.居住.ToString = ss(0) Then
                If 0 = fc.ToInt(ss(2)) Then Continue For
                vv.Add(v)   '有効な付帯サービス
            End If
        Next

        ' An empty string sorts before any other text, so index 0 stays blank; the kept entries
        ' end up ordered by their full text, kind name first, not by insertion order.
        vv.Sort()

        ' Pads with blanks up to the list's Count so every numbered field below gets a value;
        ' fields whose former entry was dropped become blank.
        For i As Integer = vv.Count To 初期値項目リスト.Count - 1
            vv.Add("")
        Next
        For Each fi In cデータ_予約情報.MyPublicFieldList

            With fi
                If 0 < InStr(.Name, "初期値項目") AndAlso 0 >= InStr(.Name, "_201910") Then
                    ' Mid from the 6th character takes the two digits after 初期値項目, e.g. 初期値項目07
                    ' gives 07, so that field receives vv(7).
                    Dim no As Integer = fc.ToInt(Mid(.Name, 6, 2))
                    .SetValue(Me, vv(no))
                End If
            End With
        Next
        ' 退避エリアをクリア
        '送迎区分があれば、新加算へ移行
        送迎区分 = ""
#End Region

#Region " 2019 10月 "
        ' The _201910 pass keeps only 付帯 and 居住 entries with a nonzero value; 加算 entries in this
        ' list are not written back.
        Dim vv_201910 As New List(Of String)
        vv_201910.Add("")
        '20191010
        '付帯
        For Each v In 初期値項目リスト_201910
            Dim ss() As String = Split(v, cデータ_予約情報._項目セパレート文字)
            ReDim Preserve ss(10)

            If cデータ_予約情報.enum項目ID.付帯.ToString = ss(0) Then
                If 0 = fc.ToInt(ss(2)) Then Continue For
                vv_201910.Add(v)   '有効な付帯サービス
            End If
        Next
        '居住
        For Each v In 初期値項目リスト_201910
            Dim ss() As String = Split(v, cデータ_予約情報._項目セパレート文字)
            ReDim Preserve ss(10)

            If cデータ_予約情報.enum項目ID.居住.ToString = ss(0) Then
                If 0 = fc.ToInt(ss(2)) Then Continue For
                vv_201910.Add(v)   '有効な付帯サービス
            End If
        Next

        vv_201910.Sort()
        For i As Integer = vv_201910.Count To 初期値項目リスト_201910.Count - 1
            vv_201910.Add("")
        Next
        For Each fi In cデータ_予約情報.MyPublicFieldList

            With fi
                If 0 < InStr(.Name, "初期値項目") AndAlso 0 < InStr(.Name, "_201910") Then
                    ' Mid(.Name, 6, 2) on 初期値項目07_201910 also yields 07, so the suffix does not
                    ' disturb numbering.
                    Dim no As Integer = fc.ToInt(Mid(.Name, 6, 2))
                    .SetValue(Me, vv_201910(no))
                End If
            End With
        Next
#End Region

        Return True
    End Function

    Public Shared ReadOnly Property _項目セパレート文字() As String
        Get
            ' A caret; names, values, prices and labels must not contain it, or Split would shift
            ' the later segments.
            Return "^"
        End Get
    End Property

    ''' <summary>重複してあった場合の例外スロー </summary>
    ''' <returns>見つけた or 変更した場所の番号。(is項目Codeとは無関係)　但し、複数あっても最初のｎｏのみ </returns>
    Public Function f_Set追加または変更(i項目ID As cデータ_予約情報.enum項目ID, i項目名またはコード As String, i値 As String, Optional i単価 As String = "", Optional i名称 As String = "") As Integer
        ' Creates the unsuffixed list if needed; an existing list is not reloaded from the fields.
        Me.s_init初期値項目リスト()

        '見つけた場合は、空いている領域も調べて削除（別場所に移動）
        '見つからない場合は空いている領域を調べてなければ作成
        '枠の上限を超える場合はエラー

        Dim Old_No As Integer = 0
        ' Scans slots from 1: a blank slot takes the new entry at once, a slot of the same kind
        ' and name is updated in place, and any other slot not in use is remembered as reusable.
        ' E.g. slots 1 "付帯^A^0", 2 "付帯^B^1", 3 "" and a call for C: slot 1 is noted, slot 2 is
        ' kept, slot 3 receives C and 3 is returned.
        For i As Integer = 1 To 初期値項目リスト.Count - 1
            If "" = 初期値項目リスト(i) Then
                If i項目ID = cデータ_予約情報.enum項目ID.加算 Then
                    fc._Assert("" <> f_find加算名称(i項目名またはコード), "加算名が未定義 - " & i項目名またはコード)
                End If
                '空きを見つけた
                初期値項目リスト(i) = i項目ID.ToString & _項目セパレート文字 & i項目名またはコード & _項目セパレート文字 & i値 & _項目セパレート文字 & i単価 & _項目セパレート文字 & i名称
                Return i
            End If

            Dim s() As String = Split(初期値項目リスト(i), cデータ_予約情報._項目セパレート文字)
            ReDim Preserve s(10)

            ' The matched slot keeps its stored kind and name but takes the new value, price and
            ' label; omitting the optional price or label clears it.
            If i項目ID.ToString = s(0) AndAlso i項目名またはコード = s(1) Then
                初期値項目リスト(i) = s(0) & _項目セパレート文字 & s(1) & _項目セパレート文字 & i値 & _項目セパレート文字 & i単価 & _項目セパレート文字 & i名称

                ' Blanks any later slot of the same kind and name, so lookups, which stop at the
                ' first match, see one entry.
                For j As Integer = i + 1 To 初期値項目リスト.Count - 1  '今見つけたところの次から探す。
                    Dim ss() As String = Split(初期値項目リスト(j), cデータ_予約情報._項目セパレート文字)
                    ReDim Preserve ss(10)
                    If i項目ID.ToString = ss(0) AndAlso i項目名またはコード = ss(1) Then
                        初期値項目リスト(j) = ""    '同じ項目名の残りの項目は削除（移動）。
                    End If
                Next
                Return i

            Else
                '枠に空きがあれば、とりあえず記憶しておく
                If 0 <> fc.ToInt(s(2)) AndAlso f_IsBoolean値(s(2)) Then
                    '有効なサービスであれば空き扱いにしない
                Else
                    If 0 = Old_No Then Old_No = i
                End If
            End If
        Next

        ' Reached only when no slot was blank and none matched: the first reusable slot is
        ' overwritten, otherwise the assert fires and 0, never a slot number, is returned.
        If 0 < Old_No Then
            '空きを見つけた
            初期値項目リスト(Old_No) = i項目ID.ToString & _項目セパレート文字 & i項目名またはコード & _項目セパレート文字 & i値 & _項目セパレート文字 & i単価 & _項目セパレート文字 & i名称
            Return Old_No
        Else
            '空きがない場合
            fc._Assert(False, "初期値項目リスト50件オーバー")
            Return 0
        End If

    End Function

    Public Function f_Set追加または変更_201910(i項目ID As cデータ_予約情報.enum項目ID, i項目名またはコード As String, i値 As String, Optional i単価 As String = "", Optional i名称 As String = "", Optional i本体単価 As String = "") As Integer
        ' Same algorithm as f_Set追加または変更 on the _201910 list, writing a sixth 本体単価 segment; an
        ' update clears 本体単価 when i本体単価 is omitted.
        Me.s_init初期値項目リスト(False)

        '見つけた場合は、空いている領域も調べて削除（別場所に移動）
        '見つからない場合は空いている領域を調べてなければ作成
        '枠の上限を超える場合はエラー

        Dim Old_No As Integer = 0
        For i As Integer = 1 To 初期値項目リスト_201910.Count - 1
            If "" = 初期値項目リスト_201910(i) Then
                If i項目ID = cデータ_予約情報.enum項目ID.加算 Then
                    fc._Assert("" <> f_find加算名称(i項目名またはコード), "加算名が未定義 - " & i項目名またはコード)
                End If
                '空きを見つけた
                初期値項目リスト_201910(i) = i項目ID.ToString & _項目セパレート文字 & i項目名またはコード & _項目セパレート文字 & i値 & _項目セパレート文字 & i単価 & _項目セパレート文字 & i名称 &
                    _項目セパレート文字 & i本体単価
                Return i
            End If

            Dim s() As String = Split(初期値項目リスト_201910(i), cデータ_予約情報._項目セパレート文字)
            ReDim Preserve s(10)

            If i項目ID.ToString = s(0) AndAlso i項目名またはコード = s(1) Then
                初期値項目リスト_201910(i) = s(0) & _項目セパレート文字 & s(1) & _項目セパレート文字 & i値 & _項目セパレート文字 & i単価 & _項目セパレート文字 & i名称 &
                    _項目セパレート文字 & i本体単価

                For j As Integer = i + 1 To 初期値項目リスト_201910.Count - 1  '今見つけたところの次から探す。
                    Dim ss() As String = Split(初期値項目リスト_201910(j), cデータ_予約情報._項目セパレート文字)
                    ReDim Preserve ss(10)
                    If i項目ID.ToString = ss(0) AndAlso i項目名またはコード = ss(1) Then
                        初期値項目リスト_201910(j) = ""    '同じ項目名の残りの項目は削除（移動）。
                    End If
                Next
                Return i

            Else
                '枠に空きがあれば、とりあえず記憶しておく
                If 0 <> fc.ToInt(s(2)) AndAlso f_IsBoolean値(s(2)) Then
                    '有効なサービスであれば空き扱いにしない
                Else
                    If 0 = Old_No Then Old_No = i
                End If
            End If
        Next

        If 0 < Old_No Then
            '空きを見つけた
            初期値項目リスト_201910(Old_No) = i項目ID.ToString & _項目セパレート文字 & i項目名またはコード & _項目セパレート文字 & i値 & _項目セパレート文字 & i単価 & _項目セパレート文字 & i名称 &
                _項目セパレート文字 & i本体単価
            Return Old_No
        Else
            '空きがない場合
            fc._Assert(False, "初期値項目リスト50件オーバー")
            Return 0
        End If

    End Function
    ''' <summary>
    ''' ここで登録されている生の値を取得
    ''' </summary>
    ''' <param name="i項目ID">加算、付帯、居住</param>
    ''' <param name="i項目名またはコード">付帯または居住　＝　項目名、加算　＝　加算名またはコード</param>
    ''' <param name="o単価">単価</param>
    ''' <param name="o名称">名称</param>
    ''' <returns></returns>
    Public Function f_GetString初期値項目(i項目ID As cデータ_予約情報.enum項目ID, i項目名またはコード As String, Optional ByRef o単価 As String = Nothing, Optional ByRef o名称 As String = Nothing) As String
        Me.s_init初期値項目リスト()

        ' Outputs are reset and filled only when the caller passes a non-Nothing variable, e.g.
        ' one set to ""; a Nothing variable stays Nothing.
        If o単価 IsNot Nothing Then o単価 = ""
        If o名称 IsNot Nothing Then o名称 = ""
        For i As Integer = 1 To 初期値項目リスト.Count - 1
            If "" = 初期値項目リスト(i) Then Continue For

            Dim s() As String = Split(初期値項目リスト(i), cデータ_予約情報._項目セパレート文字)
            ReDim Preserve s(10)

            ' Returns the value segment of the first matching slot, or "" when none matches, so a
            ' missing item and an empty value look the same.
            If i項目ID.ToString = s(0) AndAlso i項目名またはコード = s(1) Then
                If o単価 IsNot Nothing Then o単価 = s(3)
                If o名称 IsNot Nothing Then o名称 = s(4)
                Return s(2)
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' ここで登録されている生の値を取得
    ''' </summary>
    ''' <param name="i項目ID">加算、付帯、居住</param>
    ''' <param name="i項目名またはコード">付帯または居住　＝　項目名、加算　＝　加算名またはコード</param>
    ''' <param name="o単価">単価</param>
    ''' <param name="o名称">名称</param>
    ''' <returns></returns>
    Public Function f_GetString初期値項目_201910(i項目ID As cデータ_予約情報.enum項目ID, i項目名またはコード As String, Optional ByRef o単価 As String = Nothing, Optional ByRef o名称 As String = Nothing,
                                           Optional ByRef o本体単価 As String = Nothing) As String
        ' Works like f_GetString初期値項目 on the _201910 list and also returns segment 5 as 本体単価;
        ' ReDim Preserve gives "" for segments a short entry lacks.
        Me.s_init初期値項目リスト(False)

        If o単価 IsNot Nothing Then o単価 = ""
        If o名称 IsNot Nothing Then o名称 = ""
        If o本体単価 IsNot Nothing Then o本体単価 = ""
        For i As Integer = 1 To 初期値項目リスト_201910.Count - 1
            If "" = 初期値項目リスト_201910(i) Then Continue For

            Dim s() As String = Split(初期値項目リスト_201910(i), cデータ_予約情報._項目セパレート文字)
            ReDim Preserve s(10)

            If i項目ID.ToString = s(0) AndAlso i項目名またはコード = s(1) Then
                If o単価 IsNot Nothing Then o単価 = s(3)
                If o名称 IsNot Nothing Then o名称 = s(4)
                If o本体単価 IsNot Nothing Then o本体単価 = s(5)
                Return s(2)
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' True when the text contains あり, is exactly "1", or fc.ToInt reads it as 2 or more; e.g. "1"
    ''' passes the exact test, while text with no あり that reads below 2 is false.
    ''' </summary>
    Private Function f_IsBoolean値(i文字列 As String) As Boolean
        If 0 < InStr(i文字列, "あり") Then Return True
        If "1" = i文字列 Then Return True
        If 2 <= fc.ToInt(i文字列) Then Return True
        Return False
    End Function

    Public Function f_GetBoolean初期値項目(i項目ID As cデータ_予約情報.enum項目ID, i項目名またはコード As String, Optional ByRef o単価 As String = Nothing, Optional ByRef o名称 As String = Nothing) As Boolean

        ' A missing item yields "", which contains no あり and is not "1", so the result depends
        ' only on fc.ToInt of "".
        Dim s値 As String = f_GetString初期値項目(i項目ID, i項目名またはコード, o単価, o名称)
        Return f_IsBoolean値(s値)

    End Function

    Public Function f_GetBoolean初期値項目_201910(i項目ID As cデータ_予約情報.enum項目ID, i項目名またはコード As String, Optional ByRef o単価 As String = Nothing, Optional ByRef o名称 As String = Nothing,
                                               Optional ByRef o本体単価 As String = Nothing) As Boolean

        Dim s値 As String = f_GetString初期値項目_201910(i項目ID, i項目名またはコード, o単価, o名称, o本体単価)
        Return f_IsBoolean値(s値)

    End Function

    ''' <summary>
    ''' ２０１９年１０月以前は付帯サービス
    ''' ２０１９年１０月以降は、全て保険外サービスの付帯サービス
    ''' </summary>
    ''' <param name="is旧保険外"></param>
    ''' <returns></returns>
    Public Function f_Make付帯サービスあり_リスト(Optional is旧保険外 As Boolean = True) As List(Of String) '入所予約時用
        ' Returns "name^value" for each 付帯 slot whose value fc.ToInt reads as above 0, in slot
        ' order; is旧保険外 True selects the unsuffixed list, False the _201910 list.
        Dim res As New List(Of String)()

        Me.s_init初期値項目リスト(is旧保険外)


        Dim vSource As New List(Of String)

        If is旧保険外 Then
            vSource = 初期値項目リスト
        Else
            vSource = 初期値項目リスト_201910
        End If
        For i As Integer = 1 To vSource.Count - 1
            Dim s() As String = Split(vSource(i), cデータ_予約情報._項目セパレート文字)
            ReDim Preserve s(10)

            If cデータ_予約情報.enum項目ID.付帯.ToString = s(0) Then
                If 0 < fc.ToInt(s(2)) Then
                    res.Add(s(1) & _項目セパレート文字 & s(2))
                End If
            End If
        Next

        Return res
    End Function
    Public Function f_Make居住サービスあり_リスト(Optional is旧保険外 As Boolean = True) As List(Of String) '入所予約時用
        Dim res As New List(Of String)()

        Me.s_init初期値項目リスト(is旧保険外)

        Dim vSource As New List(Of String)

        If is旧保険外 Then
            vSource = 初期値項目リスト
        Else
            vSource = 初期値項目リスト_201910
        End If

        For i As Integer = 1 To vSource.Count - 1
            Dim s() As String = Split(vSource(i), cデータ_予約情報._項目セパレート文字)
            ReDim Preserve s(10)

            If cデータ_予約情報.enum項目ID.居住.ToString = s(0) Then
                If 0 < fc.ToInt(s(2)) Then
                    ' The _201910 form adds segment 5, 本体単価, after the price, so callers must
                    ' split expecting four parts instead of three.
                    If is旧保険外 Then
                        res.Add(s(1) & _項目セパレート文字 & s(2) & _項目セパレート文字 & s(3))
                    Else
                        res.Add(s(1) & _項目セパレート文字 & s(2) & _項目セパレート文字 & s(3) & _項目セパレート文字 & s(5))
                    End If
                End If
            End If
        Next

        Return res
    End Function


    ''' <summary>
    ''' Does nothing if the chosen list exists, so it never reloads from fields; otherwise builds
    ''' blanks sized one past the largest number fc.ToInt reads from Mid(.Name, 6) of the matching
    ''' fields, e.g. 初期値項目50 gives 50 and a list of 51 entries with index 0 unused. iMax starts at
    ''' 1, so the list has at least 2 entries.
    ''' </summary>
    Private Sub s_init初期値項目リスト(Optional is旧保険外 As Boolean = True)

        If is旧保険外 Then
            If 初期値項目リスト IsNot Nothing Then Exit Sub
            初期値項目リスト = New List(Of String)
            初期値項目リスト.Add("")
        Else
            If 初期値項目リスト_201910 IsNot Nothing Then Exit Sub
            初期値項目リスト_201910 = New List(Of String)
            初期値項目リスト_201910.Add("")
        End If
        Dim iMax As Integer = 1
        For Each fi In cデータ_予約情報.MyPublicFieldList

            With fi
                If 0 < InStr(.Name, "初期値項目") Then
                    If is旧保険外 Then              'T_入居管理_入居期間_部屋予約情報
                        If 0 < InStr(.Name, "_201910") Then Continue For
                    Else
                        If 0 >= InStr(.Name, "_201910") Then Continue For
                    End If
                    If iMax < fc.ToInt(Mid(.Name, 6)) Then iMax = fc.ToInt(Mid(.Name, 6))
                End If
            End With
        Next
        For i As Integer = 1 To iMax
            If is旧保険外 Then
                初期値項目リスト.Add("")
            Else
                初期値項目リスト_201910.Add("")
            End If
        Next
    End Sub
#End Region

#Region " 一時利用登録 転入者候補リスト作成 "
    ''' <summary>
    ''' Fills the combo with a placeholder keyed "" and one entry per reservation whose period
    ''' contains i開始日, which is passed as both ends of the second period so the overlap test checks
    ''' a single day. Each entry's key is the reservation's 更新キー, the value s_MakeCombo転室利用者ツールチップ
    ''' looks up.
    ''' </summary>
    Public Shared Sub s_MakeCombo転室利用者候補リスト(ioCombo As ComboBox, i開始日 As Date, i全部屋予約データ_リスト As List(Of cデータ_予約情報))
        Dim itm As cComboData

        With ioCombo.Items
            .Clear()
            .Add(New cComboData("(転室対象の利用者を選択してください)", ""))
            For Each v予約データ As cデータ_予約情報 In i全部屋予約データ_リスト
                With v予約データ
                    If fc.d日付関係.Isお互いの期間が重なっている(.開始日, .終了日, i開始日, i開始日) Then
                        Dim col As Color = Color.Black

                        Dim obj利用者 As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)

                        ' With FK_利用者 blank, the entered name is written into Sei of the object
                        ' Get利用者情報 returned, so the display below shows it.
                        If "" = .FK_利用者 Then obj利用者.Sei = .利用者名   '新規入所申込時,未登録利用者

                        Dim obj部屋 As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(.FK_部屋コード)

                        Dim str As String = ""
                        ' The name is padded with spaces and passed to Mid_半角文字数指定 with width 15
                        ' before the room text is appended.
                        str &= fc.s文字関係.Mid_半角文字数指定(obj利用者.simei & "              ", 15, False)
                        str &= " " & obj部屋.棟名
                        str &= " " & obj部屋.フロア情報
                        str &= " " & obj部屋.部屋名称

                        itm = New cComboData(str, .更新キー)
                        ioCombo.Items.Add(itm)

                    End If
                End With
            Next
        End With
    End Sub
    ''' <summary>
    ''' Finds the first reservation whose 更新キー equals the combo key and builds multi-line text: name
    ''' and gender, an optional 利用形態 tag, the period in 和暦YMD, then building, floor, room and bed;
    ''' returns "" when no key matches.
    ''' </summary>
    Public Shared Function s_MakeCombo転室利用者ツールチップ(i予約データ_更新キー As String, i全部屋予約データ_リスト As List(Of cデータ_予約情報)) As String
        Dim ret As String = ""

        For Each v予約データ As cデータ_予約情報 In i全部屋予約データ_リスト
            With v予約データ
                If .更新キー = i予約データ_更新キー Then
                    Dim obj利用者 As cCashRiyosya = mCashManager.Get利用者情報(.FK_利用者)
                    Dim obj部屋 As cデータ_NewType_登録_部屋情報 = mCashManager.Get部屋情報(.FK_部屋コード)

                    Dim str利用形態 = ""
                    ' The tag appears only when fc.Is老健版, fc.Is特養版 or fc._IsDebug() holds;
                    ' otherwise str利用形態 stays blank.
                    If fc.Is老健版 OrElse fc.Is特養版 OrElse fc._IsDebug() Then
                        If 0 < InStr(.利用形態, "ショート") Then
                            str利用形態 = "【ショート】"
                        Else
                            str利用形態 = "【入所】　　"
                        End If
                    End If

                    ret &= "  " & obj利用者.simei
                    ret &= " <" & obj利用者.seibetu & ">"
                    ret &= vbCrLf & str利用形態 & " 期間：" & fc.d日付関係.和暦YMD(.開始日) & " ～ " & fc.d日付関係.和暦YMD(.終了日)
                    ' The bed is looked up by the last character of the room code, e.g. FK_部屋コード
                    ' "101A" passes "A" to aベッドコード.
                    ret &= vbCrLf & obj部屋.棟名 & " " & obj部屋.フロア情報 & " " & obj部屋.部屋名称 & "(" & obj部屋.aベッドコード(Mid(.FK_部屋コード, Len(.FK_部屋コード))) & ")"

                    Exit For
                End If
            End With
        Next

        Return ret
    End Function
#End Region

#Region " 入所ログ用の文字列を生成 "

    ''' <summary>
    ''' Returns every slot of one kind whatever its value, unlike the f_Make…あり lists; isVer201910
    ''' True selects the _201910 list, and blanks drop out because their first segment matches no
    ''' kind name.
    ''' </summary>
    Public Function f_Make初期値項目リスト(i初期値項目ID As cデータ_予約情報.enum項目ID, isVer201910 As Boolean) As List(Of String)
        Dim res As New List(Of String)()
        Me.s_init初期値項目リスト(Not isVer201910)

        Dim _List As New List(Of String)

        If Not isVer201910 Then
            _List = 初期値項目リスト
        Else
            _List = 初期値項目リスト_201910
        End If

        For Each v In _List
            Dim Words() As String = Split(v, cデータ_予約情報._項目セパレート文字)
            ReDim Preserve Words(10)

            If Words(0) = i初期値項目ID.ToString Then
                res.Add(v)
            End If
        Next

        Return res
    End Function

    ''' <summary>
    ''' Joins the non-blank slots of both lists with commas, unsuffixed list first; both lists must
    ''' already exist, since For Each over Nothing throws.
    ''' </summary>
    Public Function f_Makeログ用_初期値項目内容() As String
        Dim ret As String = ""

        For Each v In Me.初期値項目リスト
            If "" = v Then Continue For
            If "" <> ret Then ret &= ","
            ret &= v
        Next
        For Each v In Me.初期値項目リスト_201910
            If "" = v Then Continue For
            If "" <> ret Then ret &= ","
            ret &= v
        Next
        Return ret

    End Function

#End Region

#Region " cデータ_予約情報 取り扱い クラス "

    ''' <summary>
    ''' cデータ_予約情報　をリスト保持
    ''' </summary>
    ''' <remarks></remarks>
    Class c部屋予約情報
        Private m全部屋情報リスト As List(Of FirstCareV5.cデータ_予約情報)

        ''' <summary>
        ''' Loads every reservation whose period overlaps the month given as YYYYMM, using
        ''' fc.AdoObj_Seq when no connection is passed.
        ''' </summary>
        Sub New(i対象年月YYYYMM_Int As Integer, Optional adoObj As cAdo = Nothing)
            If adoObj Is Nothing Then
                adoObj = fc.AdoObj_Seq
            End If
            m全部屋情報リスト = New List(Of cデータ_予約情報)

            Dim Mis月初date As Date = fc.d日付関係.西暦YM_Int2Date月初(i対象年月YYYYMM_Int)
            Dim Mis月末date As Date = fc.d日付関係.月末(Mis月初date)

#Disable Warning BC42105 ' 関数が、すべてのコード パスで値を返すとは限りません
            ' The three Between tests together catch every overlap: a period containing the month
            ' start, one containing the month end, or one starting inside the month, which covers
            ' periods lying wholly inside it. String.Format puts both dates into the SQL text in
            ' their current-culture string form.
            For Each rec As cAdo In New SelectAll("T_入居管理_入居期間管理_部屋予約情報", String.Format("('{0}' Between [開始日] And [終了日] Or '{1}' Between [開始日] And [終了日] Or [開始日] Between '{0}' And '{1}')", Mis月初date, Mis月末date), "", adoObj)

                Dim v As New cデータ_予約情報()
                ' Each row goes through LoadData_Ado, so its slot lists are built too; the Boolean
                ' result is not checked, so the object is added even when loading fails.
                v.LoadData_Ado(rec)

                m全部屋情報リスト.Add(v)
            Next
#Enable Warning BC42105 ' 関数が、すべてのコード パスで値を返すとは限りません

        End Sub

        ''' <summary>
        ''' Returns the first loaded reservation for the user, skipping Nothing entries, or Nothing
        ''' if none; a user with several reservations in the month gets only the first in query
        ''' order.
        ''' </summary>
        Public Function f_Find部屋情報(iFK_利用者 As String) As cデータ_予約情報
            If m全部屋情報リスト Is Nothing Then Return Nothing

            For Each v As cデータ_予約情報 In m全部屋情報リスト
                If v Is Nothing Then
                ElseIf v.FK_利用者 = iFK_利用者 Then
                    Return v
                End If
            Next
            Return Nothing
        End Function

    End Class

#End Region
End Class
