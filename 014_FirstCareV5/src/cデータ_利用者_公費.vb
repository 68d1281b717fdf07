' Holds one public-expense (公費) record for a care user, with its period, certificate numbers,
' service-type flags and 35 per-service burden amounts. The parameterless constructor binds it to
' M_利用者情報_公費, and LoadData fills the per-service map after the base load succeeds. Data2Screen
' snapshots the period and both numbers, so Is保存時に新規追加確認必要 can compare against them later. Saving
' first runs SaveData_Lock直後 to build the key for a new record, then SaveData_Ado, and save and
' delete both end by calling Update管理情報_利用者基本 for the same FK_利用者.
Option Strict On
Imports FCLib
Imports FCLib.fc.d日付関係
Public Class cデータ_利用者_公費
    Inherits cデータ_基本

    Public ログ更新情報 As String
    Public PK_資格証明等 As String
    Public FK_利用者 As String
    Public 保険者番号 As String
    Public 被保険者番号 As String
    Public 公費負担者番号 As String '2018/7/13
    Public 公費受給者番号 As String
    Public 制度 As String
    Public 交付年月日 As Date
    Public 認定年月日 As Date

    ''' <summary>
    ''' A single amount, kept apart from the per-service 利用者負担額_xx fields below and shown by
    ''' ToString.
    ''' </summary>
    Public 利用者負担額 As Integer
    Public 支払い額は自社を優先する As Boolean '2020/6/1
    Public 有効期間_開始 As Date
    Public 有効期間_終了 As Date
    Public その他公費_名称 As String
    Public その他公費_法別番号 As String
    Public その他公費_給付率 As String

    ''' <summary>
    ''' Read only through _適用サービス種類リスト. s_Clear適用サービス種類 finds these flags by their name pattern, so
    ''' a new flag needs the form 種類 plus two digits plus "_", or an explicit name check there.
    ''' </summary>
    Public 種類11_訪問介護 As Boolean
    Public 種類12_訪問入浴 As Boolean
    Public 種類13_訪問看護 As Boolean
    Public 種類14_訪問リハ As Boolean
    Public 種類15_通所介護 As Boolean
    Public 種類16_通所リハ As Boolean
    Public 種類17_福祉用具 As Boolean
    Public 種類21_短期生活 As Boolean
    Public 種類22_短期老健 As Boolean
    Public 種類23_短期医療 As Boolean
    Public 種類27_短期特定 As Boolean
    Public 種類28_短期地域特定 As Boolean
    Public 種類31_療養指導 As Boolean
    Public 種類38_短期GH As Boolean
    Public 種類71_夜間訪問介護 As Boolean
    Public 種類72_認知通所 As Boolean
    Public 種類73_小規模多機能 As Boolean
    Public 種類76_定期巡回 As Boolean
    Public 種類77_看護小規模 As Boolean
    Public 種類78_地域通所 As Boolean

    Public 種類A3_A4_訪問型サービス_独自定率定額 As Boolean '2017/9/26
    Public 種類A7_A8_通所型サービス_独自定率定額 As Boolean '2017/9/26

    ''' <summary>
    ''' These are the same 35 columns passed to ModifyList in the constructor and copied into
    ''' _利用者負担額_サービス毎 by load_利用者負担額_サービス毎; a new one has to be added in all three places.
    ''' </summary>
    Public 利用者負担額_11 As Integer
    Public 利用者負担額_61 As Integer
    Public 利用者負担額_12 As Integer
    Public 利用者負担額_62 As Integer
    Public 利用者負担額_13 As Integer
    Public 利用者負担額_63 As Integer
    Public 利用者負担額_14 As Integer
    Public 利用者負担額_64 As Integer
    Public 利用者負担額_15 As Integer
    Public 利用者負担額_65 As Integer
    Public 利用者負担額_16 As Integer
    Public 利用者負担額_66 As Integer
    Public 利用者負担額_17 As Integer
    Public 利用者負担額_67 As Integer
    Public 利用者負担額_31 As Integer
    Public 利用者負担額_34 As Integer
    Public 利用者負担額_76 As Integer
    Public 利用者負担額_71 As Integer
    Public 利用者負担額_72 As Integer
    Public 利用者負担額_74 As Integer
    Public 利用者負担額_78 As Integer
    Public 利用者負担額_73 As Integer
    Public 利用者負担額_75 As Integer
    Public 利用者負担額_68 As Integer
    Public 利用者負担額_69 As Integer
    Public 利用者負担額_77 As Integer
    Public 利用者負担額_79 As Integer
    Public 利用者負担額_A1 As Integer
    Public 利用者負担額_A2 As Integer
    Public 利用者負担額_A3 As Integer
    Public 利用者負担額_A4 As Integer
    Public 利用者負担額_A5 As Integer
    Public 利用者負担額_A6 As Integer
    Public 利用者負担額_A7 As Integer
    Public 利用者負担額_A8 As Integer
    ''' <summary>
    ''' Snapshot taken in Data2Screen. If Data2Screen has not run, the dates stay at the Date
    ''' default, so any real period reads as changed.
    ''' </summary>
    Private mOld有効期間_開始 As Date
    Private mOld有効期間_終了 As Date
    Private mOld公費負担者番号 As String
    Private mOld公費受給者番号 As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    ''' <summary>
    ''' Overloads rather than Overrides, so a call through an Object reference still reaches
    ''' Object.ToString, not this text.
    ''' </summary>
    Public Overloads Function ToString() As String

        Dim rc As String = ""
        ' The name comes from the cached user info looked up by FK_利用者, followed by the key in
        ' parentheses.
        rc &= mCashManager.Get利用者情報(FK_利用者).simei & "(" & FK_利用者 & ") "
        rc &= "制度:" & 制度 & " 負担:" & 公費負担者番号 & " 受給:" & 公費受給者番号 & " 本人負担:" & mAdo.Null2Int(利用者負担額)
        rc &= " 期間:" & 和暦YMD(有効期間_開始, False) & " ～ " & 和暦YMD(有効期間_終了, False)
        Return rc
    End Function

    Public ReadOnly Property _その他公費_給付率 As Integer
        Get
            ' In VB, Nothing compares equal to "", so a null rate also returns 0 without reaching
            ' the conversion.
            If "" = その他公費_給付率 Then Return 0
            Return fc.ToInt(その他公費_給付率, False)
        End Get
    End Property

    Sub New()
        ' Passes Nothing as the item list and fixes the table name used by the base class.
        MyClass.New(Nothing, "M_利用者情報_公費")
    End Sub


    Public Sub New(ByVal itemList As List(Of FCLib.cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ' The primary key, the foreign key and every per-service burden column are registered
        ' here, in the order listed.
        ModifyList("PK_資格証明等")
        ModifyList("FK_利用者")
        ModifyList("利用者負担額_11")
        ModifyList("利用者負担額_61")
        ModifyList("利用者負担額_12")
        ModifyList("利用者負担額_62")
        ModifyList("利用者負担額_13")
        ModifyList("利用者負担額_63")
        ModifyList("利用者負担額_14")
        ModifyList("利用者負担額_64")
        ModifyList("利用者負担額_15")
        ModifyList("利用者負担額_65")
        ModifyList("利用者負担額_16")
        ModifyList("利用者負担額_66")
        ModifyList("利用者負担額_17")
        ModifyList("利用者負担額_67")
        ModifyList("利用者負担額_31")
        ModifyList("利用者負担額_34")
        ModifyList("利用者負担額_76")
        ModifyList("利用者負担額_71")
        ModifyList("利用者負担額_72")
        ModifyList("利用者負担額_74")
        ModifyList("利用者負担額_78")
        ModifyList("利用者負担額_73")
        ModifyList("利用者負担額_75")
        ModifyList("利用者負担額_68")
        ModifyList("利用者負担額_69")
        ModifyList("利用者負担額_77")
        ModifyList("利用者負担額_79")
        ModifyList("利用者負担額_A1")
        ModifyList("利用者負担額_A2")
        ModifyList("利用者負担額_A3")
        ModifyList("利用者負担額_A4")
        ModifyList("利用者負担額_A5")
        ModifyList("利用者負担額_A6")
        ModifyList("利用者負担額_A7")
        ModifyList("利用者負担額_A8")
    End Sub

    ''' <summary>
    ''' Only the base reset runs; _利用者負担額_サービス毎 keeps its values until the next successful LoadData.
    ''' </summary>
    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub

    Public Overrides Sub Data2Screen()
        MyBase.Data2Screen()
        ' Taken after the base copy so the snapshot holds the values as loaded, before any edit.
        mOld有効期間_開始 = 有効期間_開始
        mOld有効期間_終了 = 有効期間_終了
        mOld公費負担者番号 = 公費負担者番号
        mOld公費受給者番号 = 公費受給者番号
    End Sub

    Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean
        Dim rc As Boolean = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)
        ' The per-service map is rebuilt only when the base load succeeds; on failure it keeps
        ' whatever it held before.
        If rc Then load_利用者負担額_サービス毎()
        Return rc
    End Function

    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean
        Dim rc As Boolean = False
        ' Any change to either date or either number sets True and reports "期間など". Other fields,
        ' including the service flags, never trigger it.
        If mOld有効期間_開始 <> 有効期間_開始 OrElse mOld有効期間_終了 <> 有効期間_終了 _
            OrElse mOld公費負担者番号 <> 公費負担者番号 OrElse mOld公費受給者番号 <> 公費受給者番号 Then
            rc = True
            oMsgInf = "期間など"
        End If
        Return rc
    End Function

    Public Overrides Function SaveData_Lock直後(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        ' The user key comes from the currently selected user, not from FK_利用者, and the same key
        ' is then written to FK_利用者 for a new record.
        Dim key利用者 As String = mFirstCare_共通情報.Selected利用者Key
        Dim cRiyosya = mCashManager.Get利用者情報(key利用者)
        If isNew Then
            ' For a new record, the insurance info is looked up as of 12/31/2099. With key "U1",
            ' insurer "P1", insured "H1" and name "N", the key becomes "U1_P1_H1_N". Existing
            ' records keep their key.
            Dim cHo = cRiyosya.GetHokensyoInf(#12/31/2099#, False, "")
            PK_資格証明等 = String.Format("{0}_{1}_{2}_{3}",
                key利用者,
                cHo.HokensyaNo,
                cHo.HihoNo,
                cRiyosya.simei)
            Me.FK_利用者 = key利用者
        End If
        Return True
    End Function
    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        If isNew Then
        End If
        ' A failed base save returns False at once, so the user management info is updated only
        ' after a successful write with the same adoObj.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean

        ' As in SaveData_Ado, the management update runs only when the base delete succeeds.
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True
    End Function


    Public ReadOnly Property _適用サービス種類リスト() As _SS(Of Boolean)
        Get
            ' A new collection is built on every read. Each checked flag adds one or more code
            ' keys; for example, 種類11_訪問介護 adds 11, 61, A1 and A2. With only 種類73_小規模多機能 checked,
            ' the keys are 73, 75, 68 and 69. Unchecked flags add nothing.
            Dim rc As New _SS(Of Boolean)(True)
            If Me.種類11_訪問介護 Then
                rc("11") = True
                rc("61") = True
                rc("A1") = True
                rc("A2") = True
            End If
            If Me.種類12_訪問入浴 Then
                rc("12") = True
                rc("62") = True
            End If
            If Me.種類13_訪問看護 Then
                rc("13") = True
                rc("63") = True
            End If
            If Me.種類14_訪問リハ Then
                rc("14") = True
                rc("64") = True
            End If
            If Me.種類15_通所介護 Then
                rc("15") = True
                rc("65") = True
                rc("A5") = True
                rc("A6") = True
            End If
            If Me.種類16_通所リハ Then
                rc("16") = True
                rc("66") = True
            End If
            If Me.種類17_福祉用具 Then
                rc("17") = True
                rc("67") = True
            End If
            If Me.種類21_短期生活 Then
                rc("21") = True
                rc("24") = True
            End If
            If Me.種類22_短期老健 Then
                rc("22") = True
                rc("25") = True
            End If
            If Me.種類23_短期医療 Then
                rc("23") = True
                rc("26") = True
            End If
            If Me.種類27_短期特定 Then
                rc("27") = True
            End If
            If Me.種類28_短期地域特定 Then
                rc("28") = True
            End If
            If Me.種類31_療養指導 Then
                rc("31") = True
                rc("34") = True
            End If
            If Me.種類38_短期GH Then
                rc("38") = True
                rc("39") = True
            End If
            If Me.種類71_夜間訪問介護 Then
                rc("71") = True
            End If
            If Me.種類72_認知通所 Then
                rc("72") = True
                rc("74") = True
            End If
            If Me.種類73_小規模多機能 Then
                rc("73") = True
                rc("75") = True
                rc("68") = True
                rc("69") = True
            End If
            If Me.種類76_定期巡回 Then
                rc("76") = True
            End If
            If Me.種類77_看護小規模 Then
                rc("77") = True
                rc("79") = True
            End If
            If Me.種類78_地域通所 Then
                rc("78") = True
            End If
            If Me.種類A3_A4_訪問型サービス_独自定率定額 Then
                rc("A3") = True
                rc("A4") = True
            End If
            If Me.種類A7_A8_通所型サービス_独自定率定額 Then
                rc("A7") = True
                rc("A8") = True
            End If
            Return rc
        End Get
    End Property

    Public Sub s_Clear適用サービス種類()
        ' Reflection over the type's public fields. Mid is 1-based, so "種類11_訪問介護" gives "種類",
        ' "11" and "_" at position 5 and passes.
        For Each f As System.Reflection.FieldInfo In Me.GetType().GetFields
            If Mid(f.Name, 1, 2) = "種類" AndAlso fc.s文字関係.Is全部数字(Mid(f.Name, 3, 2)) AndAlso Mid(f.Name, 5, 1) = "_" Then
                f.SetValue(Me, False)
            ElseIf f.Name = "種類A3_A4_訪問型サービス_独自定率定額" OrElse f.Name = "種類A7_A8_通所型サービス_独自定率定額" Then
                f.SetValue(Me, False)
            End If
        Next
    End Sub

    Public ReadOnly Property _Clear適用サービス種類1() As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Created once per instance and overwritten key by key on each load, never cleared.
    ''' </summary>
    Public Property _利用者負担額_サービス毎 As New _SS(Of Integer)(True)
    Public Sub load_利用者負担額_サービス毎()
        _利用者負担額_サービス毎("11") = 利用者負担額_11
        _利用者負担額_サービス毎("12") = 利用者負担額_12
        _利用者負担額_サービス毎("13") = 利用者負担額_13
        _利用者負担額_サービス毎("14") = 利用者負担額_14
        _利用者負担額_サービス毎("15") = 利用者負担額_15
        _利用者負担額_サービス毎("16") = 利用者負担額_16
        _利用者負担額_サービス毎("17") = 利用者負担額_17
        _利用者負担額_サービス毎("31") = 利用者負担額_31
        _利用者負担額_サービス毎("72") = 利用者負担額_72
        _利用者負担額_サービス毎("76") = 利用者負担額_76
        _利用者負担額_サービス毎("71") = 利用者負担額_71
        _利用者負担額_サービス毎("78") = 利用者負担額_78
        _利用者負担額_サービス毎("61") = 利用者負担額_61
        _利用者負担額_サービス毎("62") = 利用者負担額_62
        _利用者負担額_サービス毎("63") = 利用者負担額_63
        _利用者負担額_サービス毎("64") = 利用者負担額_64
        _利用者負担額_サービス毎("65") = 利用者負担額_65
        _利用者負担額_サービス毎("66") = 利用者負担額_66
        _利用者負担額_サービス毎("67") = 利用者負担額_67
        _利用者負担額_サービス毎("34") = 利用者負担額_34
        _利用者負担額_サービス毎("74") = 利用者負担額_74
        _利用者負担額_サービス毎("73") = 利用者負担額_73
        _利用者負担額_サービス毎("75") = 利用者負担額_75
        _利用者負担額_サービス毎("68") = 利用者負担額_68
        _利用者負担額_サービス毎("69") = 利用者負担額_69
        _利用者負担額_サービス毎("77") = 利用者負担額_77
        _利用者負担額_サービス毎("79") = 利用者負担額_79
        _利用者負担額_サービス毎("A1") = 利用者負担額_A1
        _利用者負担額_サービス毎("A2") = 利用者負担額_A2
        _利用者負担額_サービス毎("A3") = 利用者負担額_A3
        _利用者負担額_サービス毎("A4") = 利用者負担額_A4
        _利用者負担額_サービス毎("A5") = 利用者負担額_A5
        _利用者負担額_サービス毎("A6") = 利用者負担額_A6
        _利用者負担額_サービス毎("A7") = 利用者負担額_A7
        _利用者負担額_サービス毎("A8") = 利用者負担額_A8
        ' After the copy, any amount equal to Integer.MinValue is stored as 0. For example, if
        ' 利用者負担額_13 is Integer.MinValue, key "13" ends up 0.
        For Each kvp In _利用者負担額_サービス毎.GetList_ALL(True)
            If _利用者負担額_サービス毎(kvp.Key) = Integer.MinValue Then _利用者負担額_サービス毎(kvp.Key) = 0
        Next

    End Sub

    Public Function getサービス毎利用者負担額_合計() As Integer
        ' Sums every entry in the map as last filled by load_利用者負担額_サービス毎. Entries that were
        ' Integer.MinValue already hold 0 and add nothing. The LINQ Integer Sum throws
        ' OverflowException if the total exceeds the Integer range.
        Return _利用者負担額_サービス毎.GetList_ALL(True).Sum(Function(x) x.Value)
    End Function

End Class
