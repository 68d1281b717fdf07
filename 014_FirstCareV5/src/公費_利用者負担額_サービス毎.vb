''' <summary>
''' Holds one service code's user-burden amounts split into six buckets, and copies them between a
''' keyed integer lookup and a user public-expense record. The key field must be set first, because
''' set利用者負担額_サービス毎 reads and set負担額ToDB writes only the codes that the key selects. 利用者負担額 then
''' totals the buckets. The second class is a medical public-expense record: its save step fills the
''' keys of a new row, and it keeps the values it loaded to tell whether the period or numbers were
''' changed.
''' </summary>
Public Class 公費_利用者負担額_サービス毎
    Public Property サービス名称 As String
    ''' <summary>
    ''' Adds all six buckets, and buckets that were never filled stay 0. For key "12" with 300 under
    ''' 要介護 and 200 under 要支援, the result is 500.
    ''' </summary>
    Public ReadOnly Property 利用者負担額 As Integer
        Get
            '総合事業の場合は、区分要介護のとこにいれちゃってるんで、要介護と要支援合算する
            Return 負担額_要介護 + 負担額_要支援 + 負担額_みなし + 負担額_独自 + 負担額_定率 + 負担額_定額
        End Get
    End Property
    ''' <summary>
    ''' 全府連 ちょっと利害が不明瞭だが、
    ''' 総合事業で1円にすると、国民健康とかの独自公費も入ってしまうという政策的駆け引きの様
    ''' </summary>
    Public ReadOnly Property Is総合事業あり As Boolean
        Get
            ' True only for "11" and "15", the two keys whose loading and saving also cover the
            ' four A-coded buckets.
            Return key = "11" OrElse key = "15"
        End Get
    End Property


    ''' <summary>
    ''' 全府連 ちょっと利害が不明瞭だが、
    ''' 総合事業で1円にすると、国民健康とかの独自公費も入ってしまうという政策的駆け引きの様
    ''' </summary>
    Public ReadOnly Property Is予防なし As Boolean
        Get
            ' These keys get only the 要介護 bucket in set負担額ToDB, with no paired 要支援 field.
            Return key = "71" OrElse key = "76" OrElse key = "77" OrElse key = "78" OrElse key = "79"
        End Get
    End Property

    Public Property 負担額_要介護 As Integer = 0
    Public Property 負担額_要支援 As Integer = 0
    Public Property 負担額_みなし As Integer = 0
    Public Property 負担額_独自 As Integer = 0
    Public Property 負担額_定率 As Integer = 0
    Public Property 負担額_定額 As Integer = 0
    ''' <summary>
    ''' Chooses which dbValues codes are read and which record fields are written, so assign it
    ''' before calling either set method.
    ''' </summary>
    Public key As String
    Public Overrides Function ToString() As String
        Return String.Format("{0}:要介護 \{1}：要支援：{2} みなし：{3} 独自：{4} 定率：{5} 定額：{6}", サービス名称,
                             負担額_要介護, 負担額_要支援, 負担額_みなし, 負担額_独自, 負担額_定率, 負担額_定額)
    End Function
    ''' <summary>
    ''' Most keys pair a 要介護 code with a 要支援 code 50 higher (12 with 62), but 31 pairs with 34, 68
    ''' with 69, 72 with 74 and 73 with 75. Buckets a case does not assign keep their earlier
    ''' values, so reusing an instance for another key can carry old amounts into the total.
    ''' </summary>
    Sub set利用者負担額_サービス毎(dbValues As _SS(Of Integer))
        Select Case key
            Case "11"
                負担額_要介護 = dbValues("11")
                負担額_要支援 = dbValues("61")
                負担額_みなし = dbValues("A1")
                負担額_独自 = dbValues("A2")
                負担額_定率 = dbValues("A3")
                負担額_定額 = dbValues("A4")
            Case "12"
                負担額_要介護 = dbValues("12")
                負担額_要支援 = dbValues("62")
            Case "13"
                負担額_要介護 = dbValues("13")
                負担額_要支援 = dbValues("63")
            Case "14"
                負担額_要介護 = dbValues("14")
                負担額_要支援 = dbValues("64")
            Case "15"
                負担額_要介護 = dbValues("15")
                負担額_要支援 = dbValues("65")
                負担額_みなし = dbValues("A5")
                負担額_独自 = dbValues("A6")
                負担額_定率 = dbValues("A7")
                負担額_定額 = dbValues("A8")
            Case "16"
                負担額_要介護 = dbValues("16")
                負担額_要支援 = dbValues("66")
            Case "17"
                負担額_要介護 = dbValues("17")
                負担額_要支援 = dbValues("67")
            Case "31"
                負担額_要介護 = dbValues("31")
                負担額_要支援 = dbValues("34")
            Case "68"
                負担額_要介護 = dbValues("68")
                負担額_要支援 = dbValues("69")
            Case "72"
                負担額_要介護 = dbValues("72")
                負担額_要支援 = dbValues("74")
            Case "73"
                負担額_要介護 = dbValues("73")
                負担額_要支援 = dbValues("75")
            ' Keys not listed here, such as "71" or "78", load only 要介護 from the entry named by
            ' the key itself.
            Case Else
                負担額_要介護 = dbValues(key)
        End Select
    End Sub

    ''' <summary>
    ''' Mirrors the loading pairs field for field, so a change to one Select should be made in the
    ''' other too.
    ''' </summary>
    Sub set負担額ToDB(mData As cデータ_利用者_公費)
        Select Case key
            Case "11"
                mData.利用者負担額_11 = 負担額_要介護
                mData.利用者負担額_61 = 負担額_要支援
                mData.利用者負担額_A1 = 負担額_みなし
                mData.利用者負担額_A2 = 負担額_独自
                mData.利用者負担額_A3 = 負担額_定率
                mData.利用者負担額_A4 = 負担額_定額
            Case "12"
                mData.利用者負担額_12 = 負担額_要介護
                mData.利用者負担額_62 = 負担額_要支援
            Case "13"
                mData.利用者負担額_13 = 負担額_要介護
                mData.利用者負担額_63 = 負担額_要支援
            Case "14"
                mData.利用者負担額_14 = 負担額_要介護
                mData.利用者負担額_64 = 負担額_要支援
            Case "15"
                mData.利用者負担額_15 = 負担額_要介護
                mData.利用者負担額_65 = 負担額_要支援
                mData.利用者負担額_A5 = 負担額_みなし
                mData.利用者負担額_A6 = 負担額_独自
                mData.利用者負担額_A7 = 負担額_定率
                mData.利用者負担額_A8 = 負担額_定額
            Case "16"
                mData.利用者負担額_16 = 負担額_要介護
                mData.利用者負担額_66 = 負担額_要支援
            Case "17"
                mData.利用者負担額_17 = 負担額_要介護
                mData.利用者負担額_67 = 負担額_要支援
            Case "31"
                mData.利用者負担額_31 = 負担額_要介護
                mData.利用者負担額_34 = 負担額_要支援
            Case "68"
                mData.利用者負担額_68 = 負担額_要介護
                mData.利用者負担額_69 = 負担額_要支援
            Case "71"
                mData.利用者負担額_71 = 負担額_要介護
            Case "72"
                mData.利用者負担額_72 = 負担額_要介護
                mData.利用者負担額_74 = 負担額_要支援
            Case "73"
                mData.利用者負担額_73 = 負担額_要介護
                mData.利用者負担額_75 = 負担額_要支援
            Case "76"
                mData.利用者負担額_76 = 負担額_要介護
            Case "77"
                mData.利用者負担額_77 = 負担額_要介護
            Case "78"
                mData.利用者負担額_78 = 負担額_要介護
            Case "79"
                mData.利用者負担額_79 = 負担額_要介護
            ' Keys not listed leave mData unchanged.
            Case Else
        End Select
    End Sub


End Class


Public Class cデータ_利用者_医療保険_公費
    Inherits cデータ_基本

    Public ログ更新情報 As String
    Public PK_資格証明等 As String
    Public FK_利用者 As String

    Public 公費負担者番号 As String
    Public 公費受給者番号 As String
    Public 制度 As String   'M_公費番号テーブルとリンク
    Public 制度名称 As String
    Public 交付年月日 As Date
    Public 医療_公費_その他 As String

    Public 認定年月日 As Date
    Public 利用者負担額 As Integer  '要支援とかかわらない。全i権があるなら全部いれちゃってよい。

    Public 給付率 As Integer    '国公医療に伴い追加と伝聞
    Public 有効期間_開始 As Date
    Public 有効期間_終了 As Date    '2013/4/8

    Public 優先_公費or医療保険 As String  'create_20130606 振り分け時に必要　公費を優先に指定している人がいる

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' VB string equality treats Nothing as "", so an unset value also falls through to the
    ''' default. That default is looked up from 制度, 給付率 and 制度名称, and it is not stored back into the
    ''' field.
    ''' </summary>
    Public ReadOnly Property _優先_公費or医療保険() As String
        Get

            If "" = 優先_公費or医療保険 Then    '公費優先設定が未設定な場合

                Dim v As String = ""
                v = c医療_請求_公費情報.findデフォルト公費の優先区別(制度, 給付率, 制度名称)

                Return v
            Else
                Return 優先_公費or医療保険
            End If

        End Get

    End Property

    Public 優先度 As Integer
    Public Is第二公費時0円でも明細書出力 As Boolean

    Public Overrides Function ToString() As String

        Return String.Format("{0}:{1}:{2}～{3}", 公費負担者番号, 公費受給者番号, 有効期間_開始, 有効期間_終了)

    End Function

    ''' <summary>
    ''' The table name the parameterless constructor passes to the base class.
    ''' </summary>
    Private Const cFirstCare As String = "M_利用者情報_公費_医療"
    Public Sub New()
        Me.New(Nothing, cFirstCare)
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        ModifyList("PK_資格証明等")
        ModifyList("FK_利用者")

        ModifyList("制度名称")

    End Sub

    Public Overrides Sub ClearData()
        MyBase.ClearData()

    End Sub

    Private mOld有効期間_開始 As Date
    Private mOld有効期間_終了 As Date
    Private mOld公費負担者番号 As String
    Private mOld公費受給者番号 As String
    ''' <summary>
    ''' Takes a snapshot of the period and both numbers right after loading, for the change check
    ''' made before saving.
    ''' </summary>
    Public Overrides Sub Data2Screen()
        MyBase.Data2Screen()
        mOld有効期間_開始 = 有効期間_開始
        mOld有効期間_終了 = 有効期間_終了

        mOld公費負担者番号 = 公費負担者番号
        mOld公費受給者番号 = 公費受給者番号

    End Sub

    ''' <summary>
    ''' Compares the current values against the snapshot from Data2Screen. If any one of the four
    ''' differs, it returns True and sets oMsgInf, and otherwise oMsgInf is left as passed. If
    ''' Data2Screen never ran, the dates are compared with Date's default value.
    ''' </summary>
    Public Overrides Function Is保存時に新規追加確認必要(ByRef oMsgInf As String) As Boolean

        Dim ret As Boolean = False

        If Not mOld有効期間_開始 = 有効期間_開始 OrElse Not mOld有効期間_終了 = 有効期間_終了 _
            OrElse Not mOld公費負担者番号 = 公費負担者番号 OrElse Not mOld公費受給者番号 = 公費受給者番号 Then
            ''真ならば該当テーブルを表示して、追加か上書きか を問う
            ret = True
            oMsgInf = "期間など"

        End If

        Return ret


    End Function

    Private m優先順位 As Integer
    ''' <summary>
    ''' For a new row, builds the key from the selected user key and the cached simei: "00123" with
    ''' simei "S" gives "00123_S". It always returns True.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        Dim mID As String = mFirstCare_共通情報.Selected利用者Key
        Dim 利用者情報 As cCashRiyosya = mCashManager.Get利用者情報(mID)

        If isNew Then
            PK_資格証明等 = String.Format("{0}_{1}", mID, 利用者情報.simei)
            FK_利用者 = mID
        End If
        Return True
    End Function
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If isNew Then
        End If

        ' The user's management info is refreshed only after the base save succeeds. A failed save
        ' returns False and skips the refresh.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False

        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True

    End Function
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' The same order as saving: the base delete must succeed before the management info is
        ' refreshed.
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False

        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)
        Return True

    End Function


    ''' <summary>
    ''' Wraps the private m優先順位, which is separate from the public 優先度 field.
    ''' </summary>
    Public Property _優先順位() As Integer
        Get
            Return m優先順位
        End Get
        Set(value As Integer)
            m優先順位 = value
        End Set
    End Property
End Class
