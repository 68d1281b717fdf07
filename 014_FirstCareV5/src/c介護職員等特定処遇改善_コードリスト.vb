''' <summary>
''' Holds one shared table of special treatment improvement add-on codes for each care service type,
''' plus the fixed messages for when the add-on's prerequisites are not met. The private constructor
''' first fills 特定処遇改善加算リスト from code constants on the per-service schedule classes. It then
''' flattens every entry into 特定処遇改善加算_コードリスト as service type plus its Ⅰ code and service type plus
''' its Ⅱ code. Callers reach the table through GetInstance, and setTestingInstance swaps in a
''' freshly built one. Nothing in this class changes either list after construction.
''' </summary>
Public Class c介護職員等特定処遇改善_コードリスト
    ''' <summary>
    ''' Message for add-on Ⅰ where both service provision strengthening add-on Ⅰイ and one of
    ''' treatment improvement add-ons Ⅰ to Ⅲ are required.
    ''' </summary>
    Public Const 算定要件NGメッセージ_サービス提供体制加算あり As String = "「介護職員等特定処遇改善加算Ⅰ」の算定には「サービス提供体制強化加算　加算Ⅰイ」および「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
    ''' <summary>
    ''' Message for add-on Ⅱ, whose only stated prerequisite is one of treatment improvement add-ons
    ''' Ⅰ to Ⅲ.
    ''' </summary>
    Public Const 算定要件NGメッセージ As String = "「介護職員等特定処遇改善加算Ⅱ」の算定には「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
    ''' <summary>
    ''' Home-visit care (type 11) variant: it names specified business office add-on Ⅰ or Ⅱ where
    ''' the general Ⅰ message names the service provision add-on.
    ''' </summary>
    Public Const 算定要件NGメッセージ_11_訪問介護 As String = "「介護職員等特定処遇改善加算Ⅰ」の算定には「特定事業所加算ⅠまたはⅡ」の算定および「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
    ''' <summary>
    ''' Variant named for the A1/A2 home-visit type services; it names no add-on level and states
    ''' only the treatment improvement prerequisite.
    ''' </summary>
    Public Const 算定要件NGメッセージ_A1A2_訪問型 As String = "「介護職員等特定処遇改善加算」の算定には「介護職員処遇改善加算Ⅰ～Ⅲ」のいずれかの算定が必要です。"
    ''' <summary>
    ''' One entry per service type, except types 23 and 26, which have one entry per facility-class
    ''' group. There are 37 entries in total, in the order create特定処遇改善加算リスト adds them.
    ''' </summary>
    Public ReadOnly 特定処遇改善加算リスト As List(Of c介護職員等特定処遇改善加算_コード) = New List(Of c介護職員等特定処遇改善加算_コード)
    ''' <summary>
    ''' Flat lookup of combined codes: two strings per entry of 特定処遇改善加算リスト, Ⅰ before Ⅱ, so 74
    ''' strings in the same order.
    ''' </summary>
    Public ReadOnly 特定処遇改善加算_コードリスト As List(Of String) = New List(Of String)
    ''' <summary>
    ''' Built by the shared field initializer when the class is first used, so GetInstance always
    ''' has an instance to return.
    ''' </summary>
    Private Shared _c介護職員等特定処遇改善_コードリスト As c介護職員等特定処遇改善_コードリスト = New c介護職員等特定処遇改善_コードリスト()

    ''' <summary>
    ''' Returns whichever instance is current; a reference obtained before setTestingInstance keeps
    ''' pointing at the earlier instance.
    ''' </summary>
    Public Shared Function GetInstance() As c介護職員等特定処遇改善_コードリスト
        Return _c介護職員等特定処遇改善_コードリスト
    End Function
    ''' <summary>
    ''' Replaces the shared instance with a newly constructed one, rebuilding both lists from the
    ''' schedule classes' code values.
    ''' </summary>
    Public Shared Sub setTestingInstance()
        _c介護職員等特定処遇改善_コードリスト = New c介護職員等特定処遇改善_コードリスト()
    End Sub
    ''' <summary>
    ''' Private, so instances come only from the shared field initializer and setTestingInstance.
    ''' </summary>
    Private Sub New()
        ' Must run before the ForEach below, which reads the entries this call adds; with the
        ' order reversed the flat code list would stay empty.
        Me.create特定処遇改善加算リスト()
        Me.特定処遇改善加算リスト.ForEach(
            Sub(コード)
                ' The service type is prefixed to each code. For the type "24" entry this gives
                ' "24" plus the short-stay daily living Ⅰ code, then "24" plus its Ⅱ code. Entries
                ' that share code constants, such as 21 and 24, still yield different strings
                ' because their prefixes differ.
                Me.特定処遇改善加算_コードリスト.Add(コード.サービス種類 & コード.加算Ⅰコード)
                Me.特定処遇改善加算_コードリスト.Add(コード.サービス種類 & コード.加算Ⅱコード)
            End Sub)
    End Sub

    ''' <summary>
    ''' Adds the entries in a fixed order. Several service types reuse another type's schedule-class
    ''' constants, so one code value can appear under more than one prefix in the flat list.
    ''' </summary>
    Private Sub create特定処遇改善加算リスト()
        With Me.特定処遇改善加算リスト
            ' Each entry carries a service type, Ⅰ and Ⅱ codes taken from a schedule class's
            ' constants, and an integer rate for each level.
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "11",
                .加算Ⅰコード = c月間スケジュール11_訪問介護.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール11_訪問介護.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 63,
                .加算率Ⅱ = 42
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "12",
                .加算Ⅰコード = c月間スケジュール12_訪問入浴.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール12_訪問入浴.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 21,
                .加算率Ⅱ = 15
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "62",
                .加算Ⅰコード = c月間スケジュール62_予防訪問入浴.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール62_予防訪問入浴.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 21,
                .加算率Ⅱ = 15
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "15",
                .加算Ⅰコード = c月間スケジュール15_通所介護.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール15_通所介護.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 12,
                .加算率Ⅱ = 10
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "16",
                .加算Ⅰコード = c月間スケジュール16_通所リハ.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール16_通所リハ.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 20,
                .加算率Ⅱ = 17
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "66",
                .加算Ⅰコード = c月間スケジュール66_予防通所リハ.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール66_予防通所リハ.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 20,
                .加算率Ⅱ = 17
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "21",
                .加算Ⅰコード = c月間スケジュール21_短期生活.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール21_短期生活.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 27,
                .加算率Ⅱ = 23
            })
            ' Type 24 reuses the type 21 codes and rates. The same pairing follows for 25 with 22,
            ' 2B with 2A, 28 with 27, 39 with 38, 69 with 68, 74 with 72 and 75 with 73.
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "24",
                .加算Ⅰコード = c月間スケジュール21_短期生活.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール21_短期生活.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 27,
                .加算率Ⅱ = 23
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "22",
                .加算Ⅰコード = cNew月間スケジュール22_短期老健.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = cNew月間スケジュール22_短期老健.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 21,
                .加算率Ⅱ = 17
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "25",
                .加算Ⅰコード = cNew月間スケジュール22_短期老健.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = cNew月間スケジュール22_短期老健.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 21,
                .加算率Ⅱ = 17
            })
            ' Type 23 is split by 施設区分 into three entries whose facility-class lists do not
            ' overlap. Each points at a different code pair on the short-stay medical schedule
            ' class, but all share the same rates. Entries for other types never assign 施設区分.
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "23",
                .施設区分 = New List(Of String) From {"1", "6", "A", "C"},
                .加算Ⅰコード = c月間スケジュール23_短期医療.Code病院療養_特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール23_短期医療.Code病院療養_特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "23",
                .施設区分 = New List(Of String) From {"2", "7"},
                .加算Ⅰコード = c月間スケジュール23_短期医療.Code診療所_特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール23_短期医療.Code診療所_特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "23",
                .施設区分 = New List(Of String) From {"3", "8", "B"},
                .加算Ⅰコード = c月間スケジュール23_短期医療.Code認知症_特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール23_短期医療.Code認知症_特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            ' Type 26 repeats the three type 23 entries with identical facility-class lists and
            ' the same code constants, so in the flat list the two types differ only by their
            ' prefix.
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "26",
                .施設区分 = New List(Of String) From {"1", "6", "A", "C"},
                .加算Ⅰコード = c月間スケジュール23_短期医療.Code病院療養_特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール23_短期医療.Code病院療養_特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "26",
                .施設区分 = New List(Of String) From {"2", "7"},
                .加算Ⅰコード = c月間スケジュール23_短期医療.Code診療所_特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール23_短期医療.Code診療所_特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "26",
                .施設区分 = New List(Of String) From {"3", "8", "B"},
                .加算Ⅰコード = c月間スケジュール23_短期医療.Code認知症_特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール23_短期医療.Code認知症_特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "2A",
                .加算Ⅰコード = c月間スケジュール2A_短期介護院.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール2A_短期介護院.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "2B",
                .加算Ⅰコード = c月間スケジュール2A_短期介護院.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール2A_短期介護院.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 11
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "27",
                .加算Ⅰコード = c月間スケジュール27_特定施設短期.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール27_特定施設短期.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 18,
                .加算率Ⅱ = 12
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "28",
                .加算Ⅰコード = c月間スケジュール27_特定施設短期.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール27_特定施設短期.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 18,
                .加算率Ⅱ = 12
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "38",
                .加算Ⅰコード = c月間スケジュール38_GH短期.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール38_GH短期.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 31,
                .加算率Ⅱ = 23
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "39",
                .加算Ⅰコード = c月間スケジュール38_GH短期.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール38_GH短期.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 31,
                .加算率Ⅱ = 23
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "68",
                .加算Ⅰコード = c月間スケジュール68_小規模多機能_短期利用.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール68_小規模多機能_短期利用.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 12
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "69",
                .加算Ⅰコード = c月間スケジュール68_小規模多機能_短期利用.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール68_小規模多機能_短期利用.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 12
            })
            ' The rates 63 and 42 here are the same as those of the type 11, 76, A1 and A2
            ' entries.
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "71",
                .加算Ⅰコード = c月間スケジュール71_夜間訪問介護.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール71_夜間訪問介護.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 63,
                .加算率Ⅱ = 42
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "72",
                .加算Ⅰコード = c月間スケジュール72_認知症通所介護.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール72_認知症通所介護.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 31,
                .加算率Ⅱ = 24
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "74",
                .加算Ⅰコード = c月間スケジュール72_認知症通所介護.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール72_認知症通所介護.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 31,
                .加算率Ⅱ = 24
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "73",
                .加算Ⅰコード = c月間スケジュール73_小規模多機能.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール73_小規模多機能.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 12
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "75",
                .加算Ⅰコード = c月間スケジュール73_小規模多機能.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール73_小規模多機能.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 12
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "76",
                .加算Ⅰコード = c月間スケジュール76_定期巡回随時訪問介護看護.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール76_定期巡回随時訪問介護看護.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 63,
                .加算率Ⅱ = 42
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "77",
                .加算Ⅰコード = c月間スケジュール77_複合型サービス.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール77_複合型サービス.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 12
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "78",
                .加算Ⅰコード = c月間スケジュール78_地域密着型通所介護.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール78_地域密着型通所介護.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 12,
                .加算率Ⅱ = 10
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "79",
                .加算Ⅰコード = c月間スケジュール79_看護小規模多機能_短期利用.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュール79_看護小規模多機能_短期利用.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 15,
                .加算率Ⅱ = 12
            })
            ' A1 and A2 take their codes from separate schedule classes even though their rates
            ' are identical.
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "A1",
                .加算Ⅰコード = c月間スケジュールA1_訪問型サービス.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュールA1_訪問型サービス.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 63,
                .加算率Ⅱ = 42
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "A2",
                .加算Ⅰコード = c月間スケジュールA2_訪問型サービス独自.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュールA2_訪問型サービス独自.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 63,
                .加算率Ⅱ = 42
            })
            ' A5 and A6 carry the same rates, 12 and 10, as types 15 and 78.
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "A5",
                .加算Ⅰコード = c月間スケジュールA5_通所型サービス.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュールA5_通所型サービス.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 12,
                .加算率Ⅱ = 10
            })
            .Add(New c介護職員等特定処遇改善加算_コード With {
                .サービス種類 = "A6",
                .加算Ⅰコード = c月間スケジュールA6_通所型サービス独自.Code特定処遇改善加算Ⅰ,
                .加算Ⅱコード = c月間スケジュールA6_通所型サービス独自.Code特定処遇改善加算Ⅱ,
                .加算率Ⅰ = 12,
                .加算率Ⅱ = 10
            })
        End With
    End Sub
End Class
