''' <summary>
''' Holds a billing schedule record, the user's billing information and optional medical billing
''' information, plus lists of monthly and weekly schedule entries, and uses those lists to preset
''' monthly add-on controls on a form. The schedule lists start empty and are public, so they must
''' be filled before any preset method can find a match. Each preset method turns an en加算_定義名 member
''' into a two-character service type code. It then scans one list for the first entry with that
''' code and office that is not a medical visiting-nursing schedule, and copies that entry's value
''' into a CheckBox or radio group and, if one is passed, a date into a MyDate. The enum's member
''' order is the index into the per-entry value arrays.
''' </summary>
Public Class c吹き出し_データ_共通
    Inherits cデータ_基本

    Private mスケジュールデータ    As c請求_基本
    Private m請求_利用者情報       As c請求_利用者情報
    Private m医療_請求_利用者情報 As c医療_請求_利用者情報
    ''' <summary>
    ''' Returns the runtime type rather than a fixed type, so a subclass reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type

        Return Me.GetType
    End Function
    ''' <summary>
    ''' Read/write, unlike the two billing-information properties below, which only the constructor
    ''' can set.
    ''' </summary>
    Public Property スケジュールデータ() As c請求_基本
        Get
            Return mスケジュールデータ
        End Get
        Set(value As c請求_基本)
            mスケジュールデータ = value
        End Set
    End Property

    Public ReadOnly Property 請求_利用者情報() As c請求_利用者情報
        Get
            Return m請求_利用者情報
        End Get

    End Property
    Public ReadOnly Property 医療_請求_利用者情報() As c医療_請求_利用者情報
        Get
            Return m医療_請求_利用者情報
        End Get

    End Property
    ''' <summary>
    ''' Neither this property nor 請求_月単位情報 is assigned in this class; both stay Nothing until a
    ''' caller sets them.
    ''' </summary>
    Public Property 介護保険情報_スケジュールデータ As c介護保険_00基本
    Public Property 請求_月単位情報() As c請求_月単位情報
    ''' <summary>
    ''' Initialised to an empty list; the Nothing checks in the preset methods only matter if a
    ''' caller assigns Nothing to this field or its weekly counterpart.
    ''' </summary>
    Public _月間スケジュール_リスト As New List(Of c月間DB_データ)
    Public _週間スケジュール_リスト As New List(Of c週間DB_データ)
    ''' <summary>
    ''' Passes an empty string as the base constructor's second argument; the medical billing
    ''' information is optional and stays Nothing when omitted.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByRef i請求_利用者情報 As c請求_利用者情報, ByRef iスケジュールデータ As c請求_基本, Optional ByRef i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing)
        MyBase.New(itemList, "")
        スケジュールデータ = iスケジュールデータ
        m請求_利用者情報 = i請求_利用者情報
        m医療_請求_利用者情報 = i医療_請求_利用者情報
    End Sub
    ''' <summary>
    ''' Characters 3–4 of each member name are the service type code used for matching, for example
    ''' "11", "A2" or "64". The member's integer value (0 to 11 in declaration order) is the index
    ''' into the value arrays built in each preset method, so adding or reordering members shifts
    ''' every lookup.
    ''' </summary>
    Public Enum en加算_定義名
        種類11_生活機能向上加算
        種類61_生活機能向上加算
        種類A1_生活機能向上加算
        種類A2_生活機能向上加算
        種類13_介護職員連携強化加算
        種類13_看護体制強化加算
        種類63_看護体制強化加算
        種類14_訪問介護連携加算
        種類14_リハビリマネジメント加算
        種類14_社会参加支援加算
        種類64_訪問介護連携加算
        種類16_社会参加支援加算
    End Enum
    ''' <summary>
    ''' Example: 種類14_リハビリマネジメント加算 has value 8 and code "14". The first eligible monthly entry whose
    ''' service type starts with "14" supplies aval(8), its 対象_14_リハビリマネジメント加算 value. If no entry
    ''' matches, the controls and date are left unchanged.
    ''' </summary>
    Public Sub s_Set月単位加算のデフォルト値_月間スケジュールリストから(ByVal iFK_事業所 As String, ByVal i加算_定義名 As en加算_定義名, ByVal i加算_Control As Control, Optional ByVal i加算_MyDate As MyDate = Nothing, Optional ByVal i加算_Control_RadioButton_Ⅰ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅱ As RadioButton = Nothing, Optional ByVal iA2パターン As Integer = System.Int32.MinValue)

        If _月間スケジュール_リスト Is Nothing Then Exit Sub

        ' Mid is 1-based, so for "種類A2_生活機能向上加算" this yields "A2".
        Dim aサービス種類 As String = Mid(i加算_定義名.ToString(), 3, 2)
        For Each i月間スケジュール_リスト In _月間スケジュール_リスト
            ' All three conditions must hold, so a medical visiting-nursing entry or another
            ' office's entry never supplies a default even when its service type matches.
            If aサービス種類 = Mid(i月間スケジュール_リスト.対象_サービス種類, 1, 2) AndAlso _
                i月間スケジュール_リスト.Is医療訪問看護スケジュール = False AndAlso _
                iFK_事業所 = i月間スケジュール_リスト.FK_サービス事業所 Then
                ' For A2 the entry must also carry the requested pattern. When the caller omits
                ' iA2パターン, it stays Int32.MinValue and only an entry holding that exact pattern
                ' value would match.
                If i加算_定義名 = en加算_定義名.種類A2_生活機能向上加算 Then
                    If iA2パターン <> i月間スケジュール_リスト.対象_訪問_生活機能向上加算_パターン Then
                        Continue For
                    End If
                End If
                ' The first four slots all read the same 対象_11 field, so the 11, 61, A1 and A2
                ' add-ons share one stored value. Slot 4 (種類13_介護職員連携強化加算) reads czh.
                Dim aval() As String = New String() {
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.czh,
                    i月間スケジュール_リスト.対象_13_看護体制強化加算,
                    i月間スケジュール_リスト.対象_13_看護体制強化加算,
                    i月間スケジュール_リスト.対象_14_訪問介護連携加算,
                    i月間スケジュール_リスト.対象_14_リハビリマネジメント加算,
                    i月間スケジュール_リスト.対象_14_社会参加支援加算,
                    i月間スケジュール_リスト.対象_14_訪問介護連携加算,
                    i月間スケジュール_リスト.対象_16_社会参加支援加算}

                '日付
                Dim aDateVal() As Date = New Date() {
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         i月間スケジュール_リスト.対象_13_介護連携強化加算_出席日,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue}

                ' A CheckBox is ticked when cVal.Isあり accepts the stored value. Any control that
                ' is neither a CheckBox nor a RadioButton receives no value here, though the date
                ' below is still set.
                If TypeOf i加算_Control Is CheckBox Then
                    DirectCast(i加算_Control, CheckBox).Checked = cVal.Isあり(aval(i加算_定義名))
                End If
                If TypeOf i加算_Control Is RadioButton Then
                    ' The radio group is set only when both the Ⅰ and Ⅱ buttons are supplied.
                    ' Otherwise the value is silently not applied.
                    If i加算_Control_RadioButton_Ⅰ IsNot Nothing AndAlso i加算_control_RadioButton_Ⅱ IsNot Nothing Then
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ(DirectCast(i加算_Control, RadioButton), i加算_Control_RadioButton_Ⅰ, i加算_control_RadioButton_Ⅱ, aval(i加算_定義名))
                    End If
                End If
                ' Every add-on except 種類13_介護職員連携強化加算 gets Date.MinValue from this array.
                If i加算_MyDate IsNot Nothing Then
                    i加算_MyDate._My日付 = aDateVal(i加算_定義名)
                End If
                ' Only the first eligible entry is used; later entries in the list are ignored.
                Exit For
            End If

        Next
    End Sub
    ''' <summary>
    ''' Same matching and lookup as the two-button monthly method, but for a radio group with four
    ''' levels.
    ''' </summary>
    Public Sub s_Set月単位加算のデフォルト値_月間スケジュールリストからⅠⅡⅢⅣ(ByVal iFK_事業所 As String, ByVal i加算_定義名 As en加算_定義名, ByVal i加算_Control As Control, Optional ByVal i加算_MyDate As MyDate = Nothing, Optional ByVal i加算_Control_RadioButton_Ⅰ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅱ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅲ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅳ As RadioButton = Nothing, Optional ByVal iA2パターン As Integer = System.Int32.MinValue)

        If _月間スケジュール_リスト Is Nothing Then Exit Sub

        Dim aサービス種類 As String = Mid(i加算_定義名.ToString(), 3, 2)
        For Each i月間スケジュール_リスト In _月間スケジュール_リスト
            ' Uses the same filter as the two-button version: service type prefix, not a medical
            ' visiting-nursing schedule, and the same office.
            If aサービス種類 = Mid(i月間スケジュール_リスト.対象_サービス種類, 1, 2) AndAlso _
                i月間スケジュール_リスト.Is医療訪問看護スケジュール = False AndAlso _
                iFK_事業所 = i月間スケジュール_リスト.FK_サービス事業所 Then
                If i加算_定義名 = en加算_定義名.種類A2_生活機能向上加算 Then
                    If iA2パターン <> i月間スケジュール_リスト.対象_訪問_生活機能向上加算_パターン Then
                        Continue For
                    End If
                End If
                ' Slot-for-slot the same mapping as the two-button monthly method.
                Dim aval() As String = New String() {
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i月間スケジュール_リスト.czh,
                    i月間スケジュール_リスト.対象_13_看護体制強化加算,
                    i月間スケジュール_リスト.対象_13_看護体制強化加算,
                    i月間スケジュール_リスト.対象_14_訪問介護連携加算,
                    i月間スケジュール_リスト.対象_14_リハビリマネジメント加算,
                    i月間スケジュール_リスト.対象_14_社会参加支援加算,
                    i月間スケジュール_リスト.対象_14_訪問介護連携加算,
                    i月間スケジュール_リスト.対象_16_社会参加支援加算}

                '日付
                Dim aDateVal() As Date = New Date() {
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         i月間スケジュール_リスト.対象_13_介護連携強化加算_出席日,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue}

                If TypeOf i加算_Control Is CheckBox Then
                    DirectCast(i加算_Control, CheckBox).Checked = cVal.Isあり(aval(i加算_定義名))
                End If
                If TypeOf i加算_Control Is RadioButton Then
                    ' All four level buttons must be non-null before cVal is called; otherwise the
                    ' radio group is left as it is.
                    If i加算_Control_RadioButton_Ⅰ IsNot Nothing AndAlso i加算_control_RadioButton_Ⅱ IsNot Nothing _
                        AndAlso i加算_control_RadioButton_Ⅲ IsNot Nothing AndAlso i加算_control_RadioButton_Ⅳ IsNot Nothing Then
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ(DirectCast(i加算_Control, RadioButton),
                                                                       i加算_Control_RadioButton_Ⅰ,
                                                                       i加算_control_RadioButton_Ⅱ,
                                                                       i加算_control_RadioButton_Ⅲ,
                                                                       i加算_control_RadioButton_Ⅳ,
                                                                       aval(i加算_定義名))
                    End If
                End If
                If i加算_MyDate IsNot Nothing Then
                    i加算_MyDate._My日付 = aDateVal(i加算_定義名)
                End If
                ' The first eligible entry wins, as in the other preset methods.
                Exit For
            End If

        Next
    End Sub
    ''' <summary>
    ''' Weekly-schedule counterpart of the monthly preset.
    ''' </summary>
    Public Sub s_Set月単位加算のデフォルト値_週間スケジュールリストから(ByVal iFK_事業所 As String, ByVal i加算_定義名 As en加算_定義名, ByVal i加算_Control As Control, Optional ByVal i加算_MyDate As MyDate = Nothing, Optional ByVal i加算_Control_RadioButton_Ⅰ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅱ As RadioButton = Nothing, Optional ByVal iA2パターン As Integer = System.Int32.MinValue)

        ' Reads the weekly list instead of the monthly one; the matching, the A2 pattern rule and
        ' the first-match exit are unchanged.
        If _週間スケジュール_リスト Is Nothing Then Exit Sub

        Dim aサービス種類 As String = Mid(i加算_定義名.ToString(), 3, 2)
        For Each i週間スケジュール_リスト In _週間スケジュール_リスト
            If aサービス種類 = Mid(i週間スケジュール_リスト.対象_サービス種類, 1, 2) AndAlso _
                i週間スケジュール_リスト.Is医療訪問看護スケジュール = False AndAlso _
                iFK_事業所 = i週間スケジュール_リスト.FK_サービス事業所 Then
                If i加算_定義名 = en加算_定義名.種類A2_生活機能向上加算 Then
                    If iA2パターン <> i週間スケジュール_リスト.対象_訪問_生活機能向上加算_パターン Then
                        Continue For
                    End If
                End If
                ' Differs from the monthly mapping in two slots: slot 4 reads czi, and slot 10
                ' (種類64_訪問介護連携加算) reads the 64-specific field rather than the 14 one.
                Dim aval() As String = New String() {
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.czi,
                    i週間スケジュール_リスト.対象_13_看護体制強化加算,
                    i週間スケジュール_リスト.対象_13_看護体制強化加算,
                    i週間スケジュール_リスト.対象_14_訪問介護連携加算,
                    i週間スケジュール_リスト.対象_14_リハビリマネジメント加算,
                    i週間スケジュール_リスト.対象_14_社会参加支援加算,
                    i週間スケジュール_リスト.対象_64_訪問介護連携加算,
                    i週間スケジュール_リスト.対象_16_社会参加支援加算}

                '日付
                Dim aDateVal() As Date = New Date() {
                      Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         i週間スケジュール_リスト.対象_13_介護連携強化加算_出席日,
                         Date.MinValue,
                         i週間スケジュール_リスト.対象_13_退院時共同指導加算_指導日,
                         i週間スケジュール_リスト.対象_13_退院時共同指導加算_指導日,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue}

                ' The control handling is the same as in the monthly two-button method.
                If TypeOf i加算_Control Is CheckBox Then
                    DirectCast(i加算_Control, CheckBox).Checked = cVal.Isあり(aval(i加算_定義名))
                End If
                If TypeOf i加算_Control Is RadioButton Then
                    If i加算_Control_RadioButton_Ⅰ IsNot Nothing AndAlso i加算_control_RadioButton_Ⅱ IsNot Nothing Then
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ(DirectCast(i加算_Control, RadioButton), i加算_Control_RadioButton_Ⅰ, i加算_control_RadioButton_Ⅱ, aval(i加算_定義名))
                    End If
                End If
                ' Takes the date from the weekly array by the same enum index; slot 4 holds the
                ' attendance date and most other slots hold Date.MinValue.
                If i加算_MyDate IsNot Nothing Then
                    i加算_MyDate._My日付 = aDateVal(i加算_定義名)
                End If
                Exit For
            End If

        Next
    End Sub
    ''' <summary>
    ''' Weekly four-level variant; it uses the same weekly value mapping as the two-button weekly
    ''' method.
    ''' </summary>
    Public Sub s_Set月単位加算のデフォルト値_週間スケジュールリストからⅠⅡⅢⅣ(ByVal iFK_事業所 As String, ByVal i加算_定義名 As en加算_定義名, ByVal i加算_Control As Control, Optional ByVal i加算_MyDate As MyDate = Nothing, Optional ByVal i加算_Control_RadioButton_Ⅰ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅱ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅲ As RadioButton = Nothing, Optional ByVal i加算_control_RadioButton_Ⅳ As RadioButton = Nothing, Optional ByVal iA2パターン As Integer = System.Int32.MinValue)

        If _週間スケジュール_リスト Is Nothing Then Exit Sub

        Dim aサービス種類 As String = Mid(i加算_定義名.ToString(), 3, 2)
        For Each i週間スケジュール_リスト In _週間スケジュール_リスト
            If aサービス種類 = Mid(i週間スケジュール_リスト.対象_サービス種類, 1, 2) AndAlso _
                i週間スケジュール_リスト.Is医療訪問看護スケジュール = False AndAlso _
                iFK_事業所 = i週間スケジュール_リスト.FK_サービス事業所 Then
                If i加算_定義名 = en加算_定義名.種類A2_生活機能向上加算 Then
                    If iA2パターン <> i週間スケジュール_リスト.対象_訪問_生活機能向上加算_パターン Then
                        Continue For
                    End If
                End If

                ' Identical to the array in the two-button weekly method, including czi in slot 4
                ' and the 64-specific field in slot 10.
                Dim aval() As String = New String() {
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.対象_11_生活機能向上連携加算,
                    i週間スケジュール_リスト.czi,
                    i週間スケジュール_リスト.対象_13_看護体制強化加算,
                    i週間スケジュール_リスト.対象_13_看護体制強化加算,
                    i週間スケジュール_リスト.対象_14_訪問介護連携加算,
                    i週間スケジュール_リスト.対象_14_リハビリマネジメント加算,
                    i週間スケジュール_リスト.対象_14_社会参加支援加算,
                    i週間スケジュール_リスト.対象_64_訪問介護連携加算,
                    i週間スケジュール_リスト.対象_16_社会参加支援加算}

                '日付
                Dim aDateVal() As Date = New Date() {
                      Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         i週間スケジュール_リスト.対象_13_介護連携強化加算_出席日,
                         Date.MinValue,
                         i週間スケジュール_リスト.対象_13_退院時共同指導加算_指導日,
                         i週間スケジュール_リスト.対象_13_退院時共同指導加算_指導日,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue,
                         Date.MinValue}

                If TypeOf i加算_Control Is CheckBox Then
                    DirectCast(i加算_Control, CheckBox).Checked = cVal.Isあり(aval(i加算_定義名))
                End If
                If TypeOf i加算_Control Is RadioButton Then
                    ' Only the Ⅰ and Ⅱ buttons are checked for Nothing here before all four are
                    ' passed on to cVal.
                    If i加算_Control_RadioButton_Ⅰ IsNot Nothing AndAlso i加算_control_RadioButton_Ⅱ IsNot Nothing Then
                        cVal.ToRadioButton_なし_Ⅰ_Ⅱ_Ⅲ_Ⅳ(DirectCast(i加算_Control, RadioButton), i加算_Control_RadioButton_Ⅰ, i加算_control_RadioButton_Ⅱ, i加算_control_RadioButton_Ⅲ, i加算_control_RadioButton_Ⅳ, aval(i加算_定義名))
                    End If
                End If
                ' MyDate is written only when one is passed; the date comes from the weekly entry
                ' that matched.
                If i加算_MyDate IsNot Nothing Then
                    i加算_MyDate._My日付 = aDateVal(i加算_定義名)
                End If
                ' Stops at the first eligible weekly entry.
                Exit For
            End If

        Next
    End Sub
End Class
