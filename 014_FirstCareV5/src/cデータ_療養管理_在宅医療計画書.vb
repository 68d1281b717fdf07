' Holds one home medical care plan record for the selected user, saves or deletes it through the
' base data class, and lays out its printed form as lists of print cells. A first save also takes
' a new plan key and writes a linked information-sheet record under the same key. PrintKeikakusyo
' draws the sections in a fixed order, threading a ByRef cell list and a vertical position RefTop
' through every helper. When a helper starts a page it replaces both and registers the page in
' m印刷処理.PrintDataListOfList and in ThisBlockPdList, whose count later numbers the footers.
' Print説明書 adds a separate explanation page.
Imports FCLib

''' <summary>
''' The plan's key, creation date and target month are exposed read-only through Iデータ_居宅療養管理指導計画書,
''' so code that works with that interface reads them without knowing this class.
''' </summary>
Public Class cデータ_療養管理_在宅医療計画書
    Inherits cデータ_基本
    Implements Iデータ_居宅療養管理指導計画書
    ''' <summary>
    ''' Overwritten with the currently selected user's key in SaveData_Ado, so a value set by a
    ''' caller does not survive a save. The print methods use it to look up the name, sex and birth
    ''' date from the cache.
    ''' </summary>
    Public FK_利用者 As String
    ''' <summary>
    ''' On a new save SaveData_Lock直後 replaces it with the number from Get最大_計画基準番号_改. The same
    ''' value becomes the key of the linked information sheet and is what GetPK_Key returns.
    ''' </summary>
    Public PK_計画基準 As Integer
    Public 対象年月 As String
    ''' <summary>
    ''' Like FK_利用者, refreshed from the cached user record on every save. The printed header and
    ''' footer read the name from the cache again.
    ''' </summary>
    Public 患者氏名 As String
    ''' <summary>
    ''' A null date prints as blank era-date slots in the header. Otherwise it is shown as a
    ''' Japanese era date and is also the reference date for the age printed beside the birth date.
    ''' </summary>
    Public 作成年月日 As DateTime
    Public 主たる病名 As String
    Public 服薬留意事項 As String
    ''' <summary>
    ''' Compared for exact equality with the labels 正常, J1, J2, A1, A2, B1, B2, C1 and C2 in
    ''' Print寝たきり度. Any other value, including Nothing or a full-width variant such as Ｊ１, circles
    ''' nothing.
    ''' </summary>
    Public 寝たきり度 As String
    ''' <summary>
    ''' Each ADL field is matched exactly against 自立, 一部介助 or 全面介助 by PrintSetADL. Any other value
    ''' leaves that row with no circle.
    ''' </summary>
    Public ADL_移動 As String
    Public ADL_食事 As String
    Public ADL_排泄 As String
    Public ADL_入浴 As String
    Public ADL_更衣 As String
    Public ADL_整容 As String
    ''' <summary>
    ''' Matched against 正常, Ⅰ, Ⅱa, Ⅱb, Ⅲa, Ⅲb, Ⅳ and Ｍ in Print日常生活自立度, with the existing extra case
    ''' for a half-width M.
    ''' </summary>
    Public 日常生活自立度 As String
    ''' <summary>
    ''' Printed as raw text in the first-page patient table. Print要介護度 instead expects exact strings
    ''' such as 申請無し, 該当無し, 要支援１ or 要介護３, with full-width digits.
    ''' </summary>
    Public 要介護度 As String
    ''' <summary>
    ''' Either end of the certification period may be a null date; that side of the printed range is
    ''' then left blank.
    ''' </summary>
    Public 認定有効期間開始 As DateTime
    Public 認定有効期間終了 As DateTime
    Public 訪問診療計画 As String
    Public 変化 As String
    ''' <summary>
    ''' Care-service flags are printed as ■ for True or □ for False by Print介護サービス, each box in its
    ''' own cell beside its label.
    ''' </summary>
    Public 介護サービス_訪問看護 As Boolean
    Public 介護サービス_訪問入浴介護 As Boolean
    Public 介護サービス_通所リハビリ As Boolean
    Public 介護サービス_短期入所 As Boolean
    Public 介護サービス_不要 As Boolean
    Public 介護サービス_訪問介護 As Boolean
    Public 介護サービス_福祉用具貸与 As Boolean
    Public 介護サービス_通所介護 As Boolean
    Public 介護サービス_訪問栄養指導 As Boolean
    Public 介護サービス_訪問服薬指導 As Boolean
    Public 介護サービス_訪問診療 As Boolean
    Public 介護サービス_その他 As Boolean
    Public 介護サービス_その他_内容 As String
    ''' <summary>
    ''' Each 留意事項 pair joins a short presence value with free text. PrintKeikakusyo prints the
    ''' presence value and, when the text is non-empty, prints the text after one blank line.
    ''' </summary>
    Public 留意事項_血圧_有無 As String
    Public 留意事項_血圧 As String
    Public 留意事項_嚥下_有無 As String
    Public 留意事項_嚥下 As String
    Public 留意事項_摂食_有無 As String
    Public 留意事項_摂食 As String
    Public 留意事項_移動_有無 As String
    Public 留意事項_移動 As String
    Public 留意事項_その他 As String
    Public 看護有 As Boolean
    Public 看護回数 As String
    ''' <summary>
    ''' The need levels are independent booleans, so more than one of 自立, 見守り, 介助 and その他 can be
    ''' filled at the same time.
    ''' </summary>
    Public 必要度_自立 As Boolean
    Public 必要度_見守り As Boolean
    Public 必要度_介助 As Boolean
    Public 必要度_その他 As Boolean
    Public 必要度_その他_内容 As String
    ''' <summary>
    ''' Assistance items are circled one by one after the 介助 box in Print看護必要度. Any combination can
    ''' be set.
    ''' </summary>
    Public 介助_食事 As Boolean
    Public 介助_排泄 As Boolean
    Public 介助_起居 As Boolean
    Public 介助_入浴 As Boolean
    Public 介助_歩行 As Boolean
    Public 緊急時連絡先 As String
    Public 不在時対処法 As String
    Public その他 As String
    Public 病院名 As String
    Public 医師名 As String
    Public 病院住所_郵便番号 As String
    Public 病院住所_都道府県 As String
    Public 病院住所_市区町村 As String
    Public 病院住所_その他 As String
    Public 病院TEL As String
    Public 病院FAX As String
    ''' <summary>
    ''' Outdoor walking and wheelchair use are stored as the codes "1" to "3", which select the one
    ''' box that is filled. The three 装具使用 flags are independent, matching the printed 複数選択可 label.
    ''' </summary>
    Public 移動_屋外歩行 As String
    Public 移動_車いすの使用 As String
    Public 移動_装具使用_ない As Boolean
    Public 移動_装具使用_屋外 As Boolean
    Public 移動_装具使用_屋内 As Boolean
    ''' <summary>
    ''' Eating and nutrition state use the codes "1" and "2". 栄養_留意点 is overlaid inside a bracket of
    ''' spaces.
    ''' </summary>
    Public 栄養_食事行為 As String
    Public 栄養_栄養状態 As String
    Public 栄養_留意点 As String
    ''' <summary>
    ''' Each 対処方針 flag fills one checkbox. The その他 text and the free-text policy 対処方針_文章 are
    ''' overlaid inside blank brackets.
    ''' </summary>
    Public 対処方針_尿失禁 As Boolean
    Public 対処方針_転倒骨折 As Boolean
    Public 対処方針_移動能力低下 As Boolean
    Public 対処方針_褥瘡 As Boolean
    Public 対処方針_心肺機能低下 As Boolean
    Public 対処方針_閉じこもり As Boolean
    Public 対処方針_意欲低下 As Boolean
    Public 対処方針_徘徊 As Boolean
    Public 対処方針_低栄養 As Boolean
    Public 対処方針_摂食嚥下機能低下 As Boolean
    Public 対処方針_脱水 As Boolean
    Public 対処方針_易感染症 As Boolean
    Public 対処方針_がん等による疼痛 As Boolean
    Public 対処方針_その他 As Boolean
    Public 対処方針_その他内容 As String
    Public 対処方針_文章 As String
    ''' <summary>
    ''' Code "1", "2" or "3" fills 期待できる, 期待できない or 不明. Any other value leaves all three boxes
    ''' empty.
    ''' </summary>
    Public 改善の見通し As String
    ''' <summary>
    ''' Medical-management flags fill boxes that Print医学的管理の必要性 lays out three rows deep, with the
    ''' その他 text in a bracket at the end.
    ''' </summary>
    Public 医学的管理_訪問診療 As Boolean
    Public 医学的管理_訪問看護 As Boolean
    Public 医学的管理_訪問リハビリ As Boolean
    Public 医学的管理_通所リハ As Boolean
    Public 医学的管理_短期入所療養介護 As Boolean
    Public 医学的管理_訪問歯科診療 As Boolean
    Public 医学的管理_訪問歯科衛生指導 As Boolean
    Public 医学的管理_訪問薬剤管理指導 As Boolean
    Public 医学的管理_栄養食事指導 As Boolean
    Public 医学的管理_その他 As Boolean
    Public 医学的管理_その他_内容 As String

    ''' <summary>
    ''' Backing field for Is事業所控. Its only effect here is the copy-label text drawn by PrintHeader.
    ''' </summary>
    Dim _Is事業所控 As Boolean
    Public ReadOnly Property GetPK_Key As Integer Implements Iデータ_居宅療養管理指導計画書.GetPK_Key
        Get
            Return PK_計画基準
        End Get
    End Property

    Public ReadOnly Property Get作成年月日 As Date Implements Iデータ_居宅療養管理指導計画書.Get作成年月日
        Get
            Return 作成年月日
        End Get
    End Property

    Public ReadOnly Property Get対象年月 As String Implements Iデータ_居宅療養管理指導計画書.Get対象年月
        Get
            Return 対象年月
        End Get
    End Property

    ''' <summary>
    ''' Set before printing to choose between the labels 事業所控 and 利用者控. It has no visible effect
    ''' unless PropIni.計画書_療養管理指導_控印刷 is non-empty.
    ''' </summary>
    Public Property Is事業所控 As Boolean
        Get
            Return _Is事業所控
        End Get
        Set(value As Boolean)
            _Is事業所控 = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports its own type, not this
    ''' class.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function
    ''' <summary>
    ''' The parameterless constructor binds the instance to the plan table and passes no item list.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_療養管理_病院_在宅医療計画書")
    End Sub

    ''' <summary>
    ''' ModifyList is called for the four identity columns only after the base constructor has
    ''' received the item list and table name.
    ''' </summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("PK_計画基準")
        ModifyList("対象年月")
        ModifyList("患者氏名")
    End Sub

    ''' <summary>
    ''' Linked information-sheet record. The auto-property creates one instance per plan object, and
    ''' only SaveData_Lock直後 fills and saves it, on a first save.
    ''' </summary>
    Public Property pCopyTeikyosyoData As New cデータ_療養管理_支援向け診療情報提供書

    ''' <summary>
    ''' Runs after the lock is taken during a save. For a new record it takes the next plan number
    ''' for this table and reuses it for the linked sheet, so both records share PK_計画基準. Both
    ''' branches return True.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            ' Must run before the copies below, so that the linked sheet receives the newly taken
            ' number and not the value the field held before.
            PK_計画基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_療養管理_病院_在宅医療計画書", "PK_計画基準", True, "")
            pCopyTeikyosyoData.PK_計画基準 = PK_計画基準
            ' Key and name come from the shared selected-user state and the user cache, not from
            ' this record's own fields.
            pCopyTeikyosyoData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            pCopyTeikyosyoData.患者氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
            pCopyTeikyosyoData.対象年月 = 対象年月

            Dim Hcsh As cCashHokensyo
            ' Requests the user's insurer information for the far-future date 2099-12-31 and
            ' addresses the sheet to its SiteiJigyosyoNo43_Jno value.
            With mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)
                Hcsh = .GetHokensyoInf(New Date(2099, 12, 31), False, "")
            End With
            pCopyTeikyosyoData.送付先 = Hcsh.SiteiJigyosyoNo43_Jno


            ' Saved as a new record in the sheet's own table, with an empty third argument.
            pCopyTeikyosyoData.SaveData(True, "T_サービス計画_療養管理_病院_支援向け診療情報提供書", "")

        End If
        Return True
    End Function

    ''' <summary>
    ''' Refreshes the user key and name before calling the base class, so the stored row belongs to
    ''' the user selected at save time. The user's management information is updated only when the
    ''' base save succeeds; otherwise False is returned at once.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        患者氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei

        If Not MyBase.SaveData_Ado(adoObj, isNew) Then
            Return False
        End If
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function
    ''' <summary>
    ''' Deletes through the base class first. It refreshes the user's management information only on
    ''' success, using the FK_利用者 already held in the record.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean
        If Not MyBase.DeleteData_Ado(adoObj) Then
            Return False
        End If
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Pages added here are also added to m印刷処理.PrintDataListOfList. Its count numbers continuation
    ''' pages and gives the footer total.
    ''' </summary>
    Dim ThisBlockPdList As List(Of List(Of c印刷_Cell))  'この帳票で使用している印刷オブジェクトListのListを格納する変数

    ''' <summary>
    ''' Builds the whole plan form; printWidth is the usable width, and every section sizes its
    ''' right-hand boxes from it. The sections must run in this order: each starts at the RefTop
    ''' left by the one before, and each may replace pdList (passed ByRef) with a new page list that
    ''' later sections continue on.
    ''' </summary>
    Public Sub PrintKeikakusyo(printWidth As Integer)
        Dim pdList As New List(Of c印刷_Cell)
        ' Reset on every call, so printing the same object twice numbers its pages from 1 again.
        ' The first 複数行印刷メソッド call relies on this list being empty to draw the page-1 header.
        ThisBlockPdList = New List(Of List(Of c印刷_Cell))

        Dim RefTop As Integer = 0
        Dim GyoList As New List(Of List(Of m印刷処理.c複数行))
        Dim 複数行List As New List(Of m印刷処理.c複数行)
        Dim c As New m印刷処理.c複数行

        Dim TextMax() As Integer
        ReDim TextMax(0)
        Dim TextCount As Integer = 0

        Dim PageCount As Integer = 0
        '行データ作成
        複数行List = New List(Of m印刷処理.c複数行)


        ' Each text block is one c複数行 holding a label column (見出し) and a body column (本文), each
        ' already split into an array of lines.
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("主たる病名", 10, vbCrLf, False)
        c.本文 = 行指定MakeSentence(主たる病名, 36, 3)
        ' Both arrays are resized to the same upper bound c.行数. PrintKeikakusyoBody takes the
        ' frame height from the label array only, so a body array longer than the label array
        ' would run past its frame.
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        ' Each block goes into its own inner list because PrintKeikakusyoBody draws only the first
        ' c複数行 of each inner list it receives.
        GyoList.Add(複数行List)

        複数行印刷メソッド(printWidth, pdList, RefTop, GyoList)

        '--------日常生活活動の状況を印刷--------------
        '日常生活活動の状況
        '寝たきり度
        Print寝たきり度(printWidth, pdList, RefTop)
        '日常生活自立度
        Print日常生活自立度(printWidth, pdList, RefTop)
        '日常生活活動（Ａ.D.L.）の状況
        Print日常生活活動の状況(printWidth, pdList, RefTop)

        ' A fresh GyoList for the next group of text blocks. The previous group has already been
        ' laid out, and reusing it would print those blocks again.
        GyoList = New List(Of List(Of m印刷処理.c複数行))
        '行データ作成
        複数行List = New List(Of m印刷処理.c複数行)
        ReDim TextMax(0)
        TextCount = 0
        PageCount = 0

        '訪問診療計画
        複数行List = New List(Of m印刷処理.c複数行)
        ' Same pattern as the first block: a label wrapped by MakeSentence and the body by
        ' 行指定MakeSentence with 36 and 3, then both trimmed to c.行数.
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("訪 問 診 療 計 画", 12, vbCrLf, False)
        c.本文 = 行指定MakeSentence(訪問診療計画, 36, 3)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        '服薬にかかわる留意事項
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("服薬にかかわる留意事項", 11, vbCrLf, False)
        c.本文 = 行指定MakeSentence(服薬留意事項, 36, 3)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        '最近の寝たきり度、ＡＤＬの状況、認知症度の変化
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("最近の寝たきり度、ＡＤＬ状況、認知症度の変化", 10, vbCrLf, False)
        c.本文 = 行指定MakeSentence(変化, 36, 3)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)

        複数行印刷メソッド(printWidth, pdList, RefTop, GyoList)

        '移動
        Print移動(printWidth, pdList, RefTop)
        '栄養・食生活
        Print栄養食生活(printWidth, pdList, RefTop)
        '現在あるかまたは今後発生の可能性の高い状態とその対処方針
        Print対処方針(printWidth, pdList, RefTop)
        '現在あるかまたは今後発生の可能性の高い栄養・食生活に関する状態とその対処方針
        '　略
        'サービス利用による生活機能の維持・改善の見通し
        Print改善の見通し(printWidth, pdList, RefTop)
        '医学的管理の必要性
        Print医学的管理の必要性(printWidth, pdList, RefTop)
        '必要な介護サービス
        Print介護サービス(printWidth, pdList, RefTop)
        '介護サービス（入浴サービス、訪問介護等）における医学的観点からの留意事項
        Print留意事項タイトル(printWidth, pdList, RefTop)

        ' Third group: the 留意事項 rows, printed right under the title row that Print留意事項タイトル has
        ' just drawn.
        GyoList = New List(Of List(Of m印刷処理.c複数行))
        '行データ作成
        複数行List = New List(Of m印刷処理.c複数行)
        ReDim TextMax(0)
        TextCount = 0
        PageCount = 0

        '血圧について
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("血圧について", 12, vbCrLf, False)
        ' The presence value comes first, and non-empty detail text follows after two line breaks.
        ' For example, a presence value of 有 and the detail "低め" give 有, a blank line, then 低め.
        ' With empty detail only the presence value is printed; this block passes 1 instead of 3
        ' as the last argument.
        c.本文 = 行指定MakeSentence(留意事項_血圧_有無 & If(String.IsNullOrEmpty(留意事項_血圧), "", vbCrLf & vbCrLf & 留意事項_血圧), 36, 1)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        '嚥下について
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("嚥下について", 10, vbCrLf, False)
        c.本文 = 行指定MakeSentence(留意事項_嚥下_有無 & If(String.IsNullOrEmpty(留意事項_嚥下), "", vbCrLf & vbCrLf & 留意事項_嚥下), 36, 1)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        '摂食について
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("摂食について", 10, vbCrLf, False)
        c.本文 = 行指定MakeSentence(留意事項_摂食_有無 & If(String.IsNullOrEmpty(留意事項_摂食), "", vbCrLf & vbCrLf & 留意事項_摂食), 36, 1)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        '移動について
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("移動について", 10, vbCrLf, False)
        c.本文 = 行指定MakeSentence(留意事項_移動_有無 & If(String.IsNullOrEmpty(留意事項_移動), "", vbCrLf & vbCrLf & 留意事項_移動), 36, 1)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        'その他
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("その他", 10, vbCrLf, False)
        ' The その他 note has no presence value, so its text is passed on unchanged.
        c.本文 = 行指定MakeSentence(留意事項_その他, 36, 1)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)

        複数行印刷メソッド(printWidth, pdList, RefTop, GyoList)

        '看護/訪問看護　必要度
        Print看護必要度(printWidth, pdList, RefTop)

        ' Last group: contact on emergency, handling when absent, and other notes, printed after
        ' the nursing-need box.
        GyoList = New List(Of List(Of m印刷処理.c複数行))
        '行データ作成
        複数行List = New List(Of m印刷処理.c複数行)
        ReDim TextMax(0)
        TextCount = 0
        PageCount = 0

        '緊急時の連絡先
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("緊急時の連絡先", 12, vbCrLf, False)
        c.本文 = 行指定MakeSentence(緊急時連絡先, 36, 1)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        '不在時の対応法
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("不在時の対応法", 12, vbCrLf, False)
        c.本文 = 行指定MakeSentence(不在時対処法, 36, 1)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)
        'その他
        複数行List = New List(Of m印刷処理.c複数行)
        c = New m印刷処理.c複数行
        c.見出し = m印刷処理.MakeSentence("そ　の　他", 10, vbCrLf, False)
        ' This free-text block passes 3 as the last argument, like the upper blocks, while the two
        ' contact blocks above it pass 1.
        c.本文 = 行指定MakeSentence(その他, 36, 3)
        ReDim Preserve c.見出し(c.行数)
        ReDim Preserve c.本文(c.行数)
        複数行List.Add(c)
        GyoList.Add(複数行List)

        複数行印刷メソッド(printWidth, pdList, RefTop, GyoList)

        '同意欄
        Print同意欄(printWidth, pdList, RefTop)
        '病院情報
        Print病院情報(printWidth, pdList, RefTop)

        'フッダーを表示
        For i = 0 To ThisBlockPdList.Count - 1
            ' Footers are drawn only after every section, because the total page count,
            ' ThisBlockPdList.Count, is fixed only then. i + 1 is the 1-based page number; three
            ' pages get 1 / 3, 2 / 3 and 3 / 3.
            PrintFooter(printWidth, ThisBlockPdList(i), i + 1, ThisBlockPdList.Count)
        Next

    End Sub

    ''' <summary>
    ''' Splits a group of text blocks into pages and draws them. ChangePageList gets the room left
    ''' on the current page as (2600 − RefTop) / 40, together with 80 and True; RefTop 600 gives 50.
    ''' The first page returned continues the current list at RefTop. Each later page gets a new
    ''' list, registered in both page collections, with a continuation header.
    ''' </summary>
    Private Sub 複数行印刷メソッド(printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, GyoList As List(Of List(Of m印刷処理.c複数行)))
        Dim kaisu As Integer = 0
        Dim PageCount As Integer = 0

        Dim pageList As New List(Of List(Of List(Of m印刷処理.c複数行)))
        ' The value passed for the current page shrinks as RefTop grows: RefTop 1800 gives (2600 −
        ' 1800) / 40 = 20.
        pageList = m印刷処理.ChangePageList(GyoList, (2600 - RefTop) / 40, 80, True)

        ' Only the very first call of a print run finds ThisBlockPdList empty. It draws the full
        ' page-1 header on the caller's list and registers that list as page 1.
        If ThisBlockPdList.Count = 0 Then
            PrintHeader(printWidth, printDataList, RefTop, PageCount + 1)
            m印刷処理.PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)
        End If

        PageCount = 0
        Dim cr As List(Of m印刷処理.c複数行)
        ' PageCount counts pages within this group only. Every new page therefore passes 2 or more
        ' to PrintHeader and never repeats the page-1 patient table.
        For Each RyoyoKeikakusyo In pageList
            PageCount += 1
            If PageCount <> 1 Then
                RefTop = 150
                ' printDataList is ByRef, so the caller's variable now points at this new page,
                ' and the sections drawn after this group continue on it.
                printDataList = New List(Of c印刷_Cell)
                m印刷処理.PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                PrintHeader(printWidth, printDataList, RefTop, PageCount)
            End If
            kaisu = 0
            For Each cr In RyoyoKeikakusyo

                kaisu += 1
                ' Draws one block below the previous one. PrintKeikakusyoBody moves RefTop past
                ' the block's frame, so consecutive blocks touch with no gap.
                PrintKeikakusyoBody(PageCount, printDataList, RefTop, cr, kaisu, printWidth)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws the page header and leaves RefTop 50 units below the date line. Every page gets the
    ''' optional copy label, the title and the creation date. Only PageNo 1 adds the greeting, the
    ''' office and doctor names and the patient table, and it then leaves RefTop at the bottom of
    ''' that table.
    ''' </summary>
    Private Sub PrintHeader(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, PageNo As Integer)
        Dim DataCl As c印刷_Cell
        Dim ks As c印刷_Cell
        Dim Ks3 As c印刷_Cell
        ' The copy label is drawn only when the ini option is non-empty. Its text depends on
        ' Is事業所控.
        If PropIni.計画書_療養管理指導_控印刷 <> "" Then
            DataCl = New c印刷_Cell
            pdList.Add(DataCl)
            With DataCl
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 12
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
                If Is事業所控 Then
                    .Text1 = "事業所控"
                Else
                    .Text1 = "利用者控"
                End If
                .height = 60
                .width = 250
            End With
        End If
        '表題
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 14
            .FontBold = False
            .NoFrame = True
            .Text1 = "在宅医療計画書（訪問診療同意書）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .width = printWidth
            .left = 0
            .top = 50
            .height = 50
        End With

        '作成年月日
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Fontsize = 9
            ' A null creation date prints blank era-date slots so the date can be written by hand.
            If FCLib.mAdo.isNullDate(作成年月日) Then
                .Text1 = "　　　　年　　月　　日"
            Else
                .Text1 = fc.d日付関係.和暦YMD(作成年月日, False)
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .height = 40
        End With
        ' The +50 leaves a gap below the date. On continuation pages this is where the content
        ' resumes.
        RefTop = DataCl.top + DataCl.height + 50

        If PageNo = 1 Then
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
            With DataCl
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                .left = 400
                .width = 320
                .Fontsize = 9
                .Text1 = "今後の訪問診療については以下の通りに計画的に実施させていただきます。"
            End With

            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
            With DataCl
                .Text1 = "なお、ご質問、ご相談等ございましたらご遠慮なくお尋ねください。"
            End With

            ' The office name (index 31 of the company name list) and the doctor name are stacked
            ' on the right half, from printWidth / 2, after an extra 15-unit gap.
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
            With DataCl
                .top = .top + 15
                .left = printWidth / 2
                .Text1 = mCashManager.Get自社情報().自己_事業所名称リスト(31)
                .height = 35
            End With
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
            With DataCl
                .Text1 = 医師名
            End With
            ' The patient table starts 30 units lower, at the left margin, with frames turned back
            ' on. Its 420-wide label column matches the label column of the text blocks and of the
            ' other boxed sections.
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
            With DataCl
                .top = .top + 30
                .left = 0
                .NoFrame = False
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
                .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
                .Text1 = "氏名"
                .height = 50
                .width = 420
            End With

            '被保険者氏名，生年月日
            ks = DataCl
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .Text1 = "様 "
                .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
                .width = 600
            End With

            ' The name is overlaid on the 様 cell at the same position and centred, so the
            ' right-aligned 様 shows after it. ConvertSecretString applies the print-suppression
            ' option for personal data to the name.
            Ks3 = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
            With Ks3
                .Fontsize = 11
                .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0)
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            End With

            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .Text1 = "性別"
                .width = 90
                .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            End With

            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .Text1 = mCashManager.Get利用者情報(FK_利用者).seibetu
                .width = 80
            End With

            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .Text1 = "生年月日"
                .width = 180
            End With

            ' Age is calculated at the creation date, so a plan reprinted later still shows the
            ' age at the time it was written. A null birth date keeps the blank template with
            ' empty era and age slots.
            Dim RCash As cCashRiyosya = mCashManager.Get利用者情報(FK_利用者)
            Dim seinengappi As String = "　　　年　月　日 （　）歳"
            If Not FCLib.mAdo.isNullDate(RCash.birth) Then
                seinengappi = fc.d日付関係.和暦YMD(RCash.birth, False) & String.Format("（ {0} ）歳", fc.d日付関係.年齢(RCash.birth, 作成年月日))
            End If
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .Text1 = seinengappi
                .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
                ' Width printWidth − left makes the last cell of the row reach the right edge of
                ' the printable width.
                .width = printWidth - .left
            End With

            '要介護度
            DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
            With DataCl
                .Text1 = "要介護度"
            End With

            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .Text1 = 要介護度
                .width = 300
            End With

            '認定有効期間
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .Text1 = "認定有効期間"
            End With

            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
            With DataCl
                .width = printWidth - .left
            End With
            Dim kkn1 As String = ""
            Dim kkn2 As String = ""
            If Not FCLib.mAdo.isNullDate(認定有効期間開始) Then
                kkn1 = fc.d日付関係.和暦YMD(認定有効期間開始, False)
            End If
            If Not FCLib.mAdo.isNullDate(認定有効期間終了) Then
                kkn2 = fc.d日付関係.和暦YMD(認定有効期間終了, False)
            End If

            ' With a missing end the range reads start date and ～ only. When both dates are null,
            ' only ～ is printed.
            Dim kkn As String = kkn1 & "～" & kkn2
            '全角空白をつかわないのは1行としては全角7文字だからそれしかはいらないため
            DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)

            With DataCl
                .Text1 = kkn
            End With
            ' RefTop is left at the bottom of the care-level row, so the first text block starts
            ' directly under the table.
            RefTop = DataCl.top + DataCl.height
        End If

    End Sub

    ''' <summary>
    ''' Draws one text block as a two-column framed row: the label lines in a 420-wide box and the
    ''' body lines in a box that reaches the right edge. Index 0 of both arrays is skipped, and
    ''' lines from index 1 on are stacked WakuHeight apart. RefTop moves down by the label frame's
    ''' height only.
    ''' </summary>
    Private Sub PrintKeikakusyoBody(PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, StrList As List(Of m印刷処理.c複数行), GyoKaisu As Integer, printWidth As Integer)
        Dim 左Cell As c印刷_Cell
        Dim tCell As c印刷_Cell
        Dim StrArry() As String
        Dim i As Integer = 0
        Dim memoryRefTop = RefTop
        Dim WakuHeight As Integer = 35
        Dim judangyo As Integer = 0
        StrArry = StrList(0).見出し
        ' An array with one element or none is extended to two, so that index 1 can be read. The
        ' new slot holds Nothing.
        If StrArry.Length <= 1 Then
            ReDim Preserve StrArry(1)
        End If
        ' If the first label line still contains a carriage return, the line spacing drops from 35
        ' to 10. InStr on a Nothing line returns 0, so the spacing stays 35.
        If InStr(StrArry(1), vbCr) > 0 Then
            WakuHeight = 10
        End If
        '左の部分
        '枠枠
        左Cell = New c印刷_Cell
        pdList.Add(左Cell)
        With 左Cell
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .top = RefTop
            .left = 0
            ' Height is (array length − 1) × WakuHeight + 10. Four array slots at the default
            ' spacing give 3 × 35 + 10 = 115; at spacing 10 the same block is 40 high.
            .height = (StrArry.Length - 1) * WakuHeight + 10
            .width = 420
        End With
        ' RefTop comes from the label frame, so the body box and its text have to fit within the
        ' same height.
        RefTop = 左Cell.top + 左Cell.height

        '1行目
        tCell = 左Cell.CellCopy(左Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With tCell
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = StrArry(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            ' Label text starts 10 below the frame top and 1 unit in from its left edge, and each
            ' line is WakuHeight high.
            .top = .top + 10
            .left = .left + 1
            .height = WakuHeight
        End With

        '2行日以降
        For i = 2 To StrArry.Length - 1
            tCell = tCell.CellCopy(tCell, pdList, en.印刷セル_コピー方向.下, 1)
            tCell.Text1 = StrArry(i)
        Next

        '右の部分
        '右端から枠の右端までCellを配置して枠の横長さ調整できずに代用
        StrArry = StrList(0).本文

        If StrArry.Length <= 1 Then
            ReDim Preserve StrArry(1)
        End If

        左Cell = 左Cell.CellCopy(左Cell, pdList, en.印刷セル_コピー方向.右, 1)
        With 左Cell
            .NoFrame = False
            .width = printWidth - .left
            .BackColor = Color.White
        End With

        '右の部分を印刷
        tCell = 左Cell.CellCopy(左Cell, pdList, en.印刷セル_コピー方向.同位置, 1)
        With tCell
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = StrArry(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            ' Body lines begin only 5 units below the frame top, while label lines begin 10 units
            ' below.
            .top = .top + 5
            .height = WakuHeight
            .BackColor = Color.White
        End With

        '2行日以降
        For i = 2 To StrArry.Length - 1
            tCell = tCell.CellCopy(tCell, pdList, en.印刷セル_コピー方向.下, 1)
            tCell.Text1 = StrArry(i)
        Next

    End Sub

    ''' <summary>
    ''' Appends one right-aligned footer line to a page's cell list, 150 units above the bottom of
    ''' the printable area. Page 2 of 3 ends with "様  2 / 3" after the name, which may be
    ''' suppressed.
    ''' </summary>
    Private Sub PrintFooter(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer, MaxNo As Integer)
        Dim DataCl As c印刷_Cell

        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0) & String.Format(" 様  {0} / {1}", PageNo, MaxNo)
            .top = m印刷処理.PrintableSize.Top + m印刷処理.PrintableSize.Height - 150
            .width = printWidth
            .left = 0
            .height = 40
        End With
    End Sub

    ''' <summary>
    ''' 寝たきり度をセット
    ''' </summary>
    ''' <param name="printWidth"></param>
    ''' <param name="pdList"></param>
    ''' <param name="RefTop"></param>
    Private Sub Print寝たきり度(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        ' Every section helper starts with the same page-break check. Past its threshold it opens
        ' a new cell list, registers it in both page collections and draws a continuation header
        ' numbered ThisBlockPdList.Count, which is at least 2 here. The thresholds differ per
        ' section and are compared with the section's starting position only.
        If RefTop > 2080 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "寝たきり度（該当するものに○）"
            .top = RefTop
            .width = 800
            .height = 40
            .NoFrame = False
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        ' The value box sits to the right of the 800-wide label and takes the remaining printWidth
        ' − 800, for example 1200 on a 2000-wide page.
        DataCl.width = printWidth - DataCl.width
        ' The section is a single 40-high row, so RefTop moves once. The option cells that follow
        ' are overlaid on the value box.
        RefTop = DataCl.top + DataCl.height

        ' Options are laid out from left to right in 80-wide frameless cells starting at the value
        ' box's left edge. Only the one equal to 寝たきり度 gets a circle of size 20.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .width = 80
            .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "正常"
            If 寝たきり度 = "正常" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "J1"
            If 寝たきり度 = "J1" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "J2"
            If 寝たきり度 = "J2" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "A1"
            If 寝たきり度 = "A1" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "A2"
            If 寝たきり度 = "A2" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "B1"
            If 寝たきり度 = "B1" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "B2"
            If 寝たきり度 = "B2" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "C1"
            If 寝たきり度 = "C1" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "C2"
            If 寝たきり度 = "C2" Then
                .WithCircle = 20
            End If

        End With
    End Sub

    ''' <summary>
    ''' 日常生活活動の状況をセット（Ａ.D.L.）
    ''' </summary>
    ''' <param name="printWidth"></param>
    ''' <param name="pdList"></param>
    ''' <param name="RefTop"></param>
    Private Sub Print日常生活活動の状況(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        ' Threshold 2440. This section is a full-width title row plus three rows, each with two
        ' label and answer column pairs.
        If RefTop > 2440 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As New c印刷_Cell
        Dim ks As c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "日常生活活動（ＡＤＬ）の状況（該当するものに○）"
            .top = RefTop
            .width = printWidth
            .height = 40
            .NoFrame = False
        End With

        '見出し
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "移　　動"
            .width = 300
        End With

        ' ks remembers the 移動 label so that its answer cell can be placed to its right after the
        ' other two labels are stacked below it.
        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "排　　泄"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "更　　衣"
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        ' DataCl is pointed at the first answer cell so that the second label column, starting
        ' with 食事, begins on the top row to its right while ks moves down.
        DataCl = ks
        With ks
            ' Two 300-wide label columns and two equal answer columns fill the row. With
            ' printWidth 2000 each answer column is (2000 − 600) / 2 = 700, and 300 + 700 + 300 +
            ' 700 = 2000.
            .width = (printWidth - 600) / 2
        End With

        ' PrintSetADL draws inside the answer cell without moving ks, because its cell parameter
        ' is passed ByVal and only its local copy is reassigned.
        PrintSetADL(ks, pdList, ADL_移動)

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        PrintSetADL(ks, pdList, ADL_排泄)

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        PrintSetADL(ks, pdList, ADL_更衣)


        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "食　　事"
            .width = 300
        End With

        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "入　　浴"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "整　　容"
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With ks
            .width = (printWidth - 600) / 2
        End With

        PrintSetADL(ks, pdList, ADL_食事)

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        PrintSetADL(ks, pdList, ADL_入浴)

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        PrintSetADL(ks, pdList, ADL_整容)


        ' DataCl ends on the 整容 label in the third row, so RefTop lands below the whole grid.
        RefTop = DataCl.top + DataCl.height

    End Sub

    ''' <summary>
    ''' Overlays three choices separated by dots on an answer cell: 自立 (150), ・ (40), 一部介助 (150), ・
    ''' (40) and 全面介助 (150), 530 units in all. The choice equal to Str is circled. The new cells
    ''' reach pdList through CellCopy, and the list itself is never replaced.
    ''' </summary>
    Private Sub PrintSetADL(pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell), Str As String)
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.同位置, 1)

        With pCell
            .NoFrame = True
            .width = 150
            .Text1 = "自立"
            If Str = .Text1 Then
                .WithCircle = 20
            End If

        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .width = 40
            .Text1 = "・"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .width = 150
            .Text1 = "一部介助"
            If Str = .Text1 Then
                .WithCircle = 20
            End If

        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .width = 40
            .Text1 = "・"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .width = 150
            .Text1 = "全面介助"
            If Str = .Text1 Then
                .WithCircle = 20
            End If

        End With
    End Sub

    ''' <summary>
    ''' 日常生活自立度をセット
    ''' </summary>
    ''' <param name="printWidth"></param>
    ''' <param name="pdList"></param>
    ''' <param name="RefTop"></param>
    Private Sub Print日常生活自立度(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        ' Threshold 2320. Like 寝たきり度, this is one 40-high row with an 800-wide label and 80-wide
        ' options overlaid on the value box.
        If RefTop > 2320 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "認知症老人の日常生活自立度（該当するものに○）"
            .top = RefTop
            .width = 800
            .height = 40
            .NoFrame = False
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        DataCl.width = printWidth - DataCl.width
        RefTop = DataCl.top + DataCl.height

        ' The options start at the value box's left edge. Roman numerals and the letters after
        ' them must match the stored value exactly, for example Ⅱa with a half-width a.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .width = 80
            .height = 40
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "正常"
            If 日常生活自立度 = "正常" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "Ⅰ"
            If 日常生活自立度 = "Ⅰ" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "Ⅱa"
            If 日常生活自立度 = "Ⅱa" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "Ⅱb"
            If 日常生活自立度 = "Ⅱb" Then
                .WithCircle = 20
            End If

        End With


        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "Ⅲa"
            If 日常生活自立度 = "Ⅲa" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "Ⅲb"
            If 日常生活自立度 = "Ⅲb" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "Ⅳ"
            If 日常生活自立度 = "Ⅳ" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "Ｍ"
            ' The label is full-width "Ｍ", as the screen stores it; a half-width "m" or "M" also
            ' matches.
            If 日常生活自立度 = "Ｍ" OrElse 日常生活自立度.ToUpper = "M" Then
                .WithCircle = 20
            End If

        End With
    End Sub
    ''' <summary>
    ''' Threshold 2560. Draws the care level as circled options, comparing 要介護度 with 申請無し, 該当無し and
    ''' the full-width 要支援１–２ and 要介護１–５. The digit cells show only the digit, so each comparison
    ''' spells out the full string.
    ''' </summary>
    Private Sub Print要介護度(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2560 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell

        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "要 介 護 度"
            .top = RefTop
            .width = 420
            .height = 40
            .NoFrame = False
        End With
        ' This section is one 40-high row. RefTop moves down before the options are overlaid on
        ' the value box.
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = printWidth - 420
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .Text1 = "申請無し"
            .width = 250
            If 要介護度 = .Text1 Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "該当無し"
            If 要介護度 = .Text1 Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "要支援（"
            .width = 200
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "１"
            .width = 40
            If 要介護度 = "要支援１" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "２"
            .width = 40
            If 要介護度 = "要支援２" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "　）"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "要介護（"
            .width = 200
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "１"
            .width = 40
            If 要介護度 = "要介護１" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "２"
            .width = 40
            If 要介護度 = "要介護２" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "３"
            .width = 40
            If 要介護度 = "要介護３" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "４"
            .width = 40
            If 要介護度 = "要介護４" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "５"
            .width = 40
            If 要介護度 = "要介護５" Then
                .WithCircle = 20
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "　）"
            .width = 40
        End With
    End Sub

    ''' <summary>
    ''' Threshold 2480. Draws a 200-high framed box and moves RefTop past it at once; the title and
    ''' the three option rows are then placed inside it. The codes "1", "2" and "3" select which box
    ''' is filled with ■; any other value leaves all three as □.
    ''' </summary>
    Private Sub Print移動(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2480 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As New c印刷_Cell
        Dim ks As c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = ""
            .top = RefTop
            .width = printWidth
            .height = 200
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .Text1 = "移動"
            .height = 50
        End With

        ' Rows are indented 100 and use a Mincho font. The 500-wide label column puts the options
        ' from 600.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .left = .left + 100
            .FontName = "ＭＳ 明朝"
            .Text1 = "屋外歩行"
            .width = 500
        End With

        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "自立"
            If 移動_屋外歩行 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "介助があればしている"
            If 移動_屋外歩行 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "していない"
            If 移動_屋外歩行 = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ' The second row is copied below the label ks, so its options start at the same horizontal
        ' positions as in the row above.
        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .Text1 = "車いすの使用"
        End With

        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "用いていない"
            If 移動_車いすの使用 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "主に自分で操作している"
            If 移動_車いすの使用 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "主に他人が操作している"
            If 移動_車いすの使用 = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If

        End With

        ' The third label moves back to the left margin and is widened by 100, so its right edge
        ' stays at 600 and its options line up with the rows above.
        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .Text1 = "歩行補助具・装具の使用（複数選択可）"
            .left = 0
            .width = .width + 100
        End With

        DataCl = ks
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "用いていない"
            ' The three brace flags are independent, so any combination, including none, can be
            ' filled.
            If 移動_装具使用_ない = True Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "屋外で使用"
            If 移動_装具使用_屋外 = True Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "屋内で使用"
            If 移動_装具使用_屋内 = True Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If

        End With


    End Sub

    ''' <summary>
    ''' Threshold 2480. Uses the same 200-high box pattern as Print移動, but the first option column
    ''' is 800 wide to fit the longer text.
    ''' </summary>
    Private Sub Print栄養食生活(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2480 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If
        Dim DataCl As New c印刷_Cell
        Dim ks As c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = ""
            .top = RefTop
            .width = printWidth
            .height = 200
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .Text1 = "栄養・食生活"
            .height = 50
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .left = .left + 100
            .FontName = "ＭＳ 明朝"
            .Text1 = "食事行為"
            .width = 500
        End With

        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "自立ないし何とか自分で食べられる"
            If 栄養_食事行為 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 800
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "全面介助"
            If 栄養_食事行為 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .Text1 = "現在の栄養状態"
        End With

        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "良好"
            If 栄養_栄養状態 = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 800
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "不良"
            If 栄養_栄養状態 = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If

        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .left = 0
            ' Space(82) reserves blank room inside the brackets. The next cell overlays 栄養_留意点 at
            ' left + 470 so that it sits between them.
            .Text1 = "→　栄養・食生活上の留意点（" & Space(82) & "）"
        End With

        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .left = .left + 470
            .Text1 = 栄養_留意点
        End With

    End Sub
    ''' <summary>
    ''' Threshold 2480. A 200-high box with a title, two rows of flag checkboxes indented 50, and a
    ''' line for the free-text policy.
    ''' </summary>
    Private Sub Print対処方針(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2480 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If


        Dim DataCl As New c印刷_Cell
        Dim ks As c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = ""
            .top = RefTop
            .width = printWidth
            .height = 200
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .Text1 = "現在あるかまたは今後発生の可能性の高い状態とその対処方針"
            .height = 50
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .left = .left + 50
            .FontName = "ＭＳ 明朝"
            .Text1 = "尿失禁"
            If 対処方針_尿失禁 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        ' ks keeps the first checkbox of row one, so row two (低栄養 onwards) starts directly beneath
        ' it.
        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "転倒・骨折"
            If 対処方針_転倒骨折 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "移動能力の低下"
            If 対処方針_移動能力低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "褥瘡"
            If 対処方針_褥瘡 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "心肺機能の低下"
            If 対処方針_心肺機能低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 280
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "閉じこもり"
            If 対処方針_閉じこもり Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 240
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "意欲低下"
            If 対処方針_意欲低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "徘徊"
            If 対処方針_徘徊 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .Text1 = "低栄養"
            If 対処方針_低栄養 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 160
        End With

        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "摂食・嚥下機能低下"
            If 対処方針_摂食嚥下機能低下 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 360
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "脱水"
            If 対処方針_脱水 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "易感染症"
            If 対処方針_易感染症 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 200
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "がん等による疼痛"
            If 対処方針_がん等による疼痛 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 300
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "その他"
            If 対処方針_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 120
        End With

        ' The bracket of 21 spaces is drawn first, and 対処方針_その他内容 is overlaid 40 to the right at
        ' the same position.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "（" & Space(21) & "）"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .left = .left + 40
            .Text1 = 対処方針_その他内容
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            ' The policy line goes back to the left margin. Its 96-space bracket receives 対処方針_文章
            ' at left + 230.
            .left = 0
            .Text1 = "→　対処方針（" & Space(96) & "）"
        End With

        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .left = .left + 230
            .Text1 = 対処方針_文章
        End With

    End Sub

    ''' <summary>
    ''' Threshold 2480. A 100-high box with the title and one row of three 400-wide options indented
    ''' 200.
    ''' </summary>
    Private Sub Print改善の見通し(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2480 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = ""
            .top = RefTop
            .width = printWidth
            .height = 100
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .Text1 = "サービス利用による生活機能の維持・改善の見通し"
            .height = 50
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .left = .left + 200
            .FontName = "ＭＳ 明朝"
            .Text1 = "期待できる"
            If 改善の見通し = "1" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If

            .width = 400
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "期待できない"
            If 改善の見通し = "2" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "不明"
            If 改善の見通し = "3" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Threshold 2480. A 200-high box holding three rows of 400-wide checkboxes, starting 200 from
    ''' the title's left edge.
    ''' </summary>
    Private Sub Print医学的管理の必要性(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2480 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        Dim ks As c印刷_Cell
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = ""
            .top = RefTop
            .width = printWidth
            .height = 200
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .NoFrame = True
            .Text1 = "医学的管理の必要性"
            .height = 50
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .FontName = "ＭＳ 明朝"
            .Text1 = "訪問診療"
            If 医学的管理_訪問診療 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .width = 400
            ' left is changed after the copy below the title, so the first box starts at the
            ' title's left + 200.
            .left = .left + 200
        End With

        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "訪問看護"
            If 医学的管理_訪問看護 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If

        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "訪問歯科診療"
            If 医学的管理_訪問歯科診療 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "訪問薬剤管理指導"
            If 医学的管理_訪問薬剤管理指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ' Row two starts under ks, the first box of row one. ks then moves to row two, so row
        ' three also starts in that column.
        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "訪問リハビリテーション"
            If 医学的管理_訪問リハビリ Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "短期入所療養介護"
            If 医学的管理_短期入所療養介護 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "訪問歯科衛生指導"
            If 医学的管理_訪問歯科衛生指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "訪問栄養食事指導"
            If 医学的管理_栄養食事指導 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "通所リハビリテーション"
            If 医学的管理_通所リハ Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "その他の医療系サービス"
            If 医学的管理_その他 Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If

        End With

        ' A 41-space bracket holds the その他 text, which is overlaid 40 to the right.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "（" & Space(41) & "）"
        End With


        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .left = .left + 40
            .Text1 = 医学的管理_その他_内容
        End With

    End Sub
    ''' <summary>
    ''' Threshold 2480. An 80-high label box and value box hold two 40-high rows. Each checkbox is
    ''' its own 40-wide cell followed by a 240-wide label. Row one is 訪問介護, 訪問入浴介護, 通所介護, 福祉用具貸与 and
    ''' 不要; row two is その他 with an empty bracket.
    ''' </summary>
    Private Sub Print介護サービス(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2480 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        Dim ks As c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "必要な介護サービス"
            .top = RefTop
            .width = 420
            .height = 80
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = printWidth - 420
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .height = 40
            .width = 40
            .left = .left + 50
            If 介護サービス_訪問介護 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        ' ks keeps the 訪問介護 box so that its label can be placed to its right after the その他 row
        ' below it is built.
        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            If 介護サービス_その他 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "その他"
            .width = 100
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "（" & Space(36) & "）"
        End With

        DataCl = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 240
            .Text1 = "訪問介護"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 40
            If 介護サービス_訪問入浴介護 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 240
            .Text1 = "訪問入浴介護"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 40
            If 介護サービス_通所介護 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 240
            .Text1 = "通所介護"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 40
            If 介護サービス_福祉用具貸与 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 240
            .Text1 = "福祉用具貸与"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 40
            If 介護サービス_不要 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 240
            .Text1 = "不要"
        End With

    End Sub

    ''' <summary>
    ''' Threshold 2560. One full-width, 40-high title row that heads the 留意事項 text blocks printed
    ''' right after it.
    ''' </summary>
    Private Sub Print留意事項タイトル(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2560 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .Text1 = "介護サービス（入浴サービス、訪問介護等）における医学的観点からの留意事項"
            .top = RefTop
            .width = printWidth
            .height = 40
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

    End Sub
    ''' <summary>
    ''' Threshold 2520. An 80-high pair of boxes. The left box holds the title and the 看護 有 line
    ''' with the monthly count; the right box holds the need levels on two 40-high rows.
    ''' </summary>
    Private Sub Print看護必要度(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2520 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        Dim ks As c印刷_Cell
        pdList.Add(DataCl)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .top = RefTop
            .width = 420
            .height = 80
            .NoFrame = False
        End With
        ' ks keeps the left frame so that the title and the 看護 line can be overlaid on it after
        ' the right frame is created.
        ks = DataCl

        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = printWidth - 420
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.同位置, 1)
        With ks
            .NoFrame = True
            .height = 40
            .width = 420
            .Text1 = "看護(訪問看護)必要度"
        End With
        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .Text1 = "看護"
            .width = 100
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With ks
            .Text1 = "有"
            .width = 40
            If 看護有 Then
                .WithCircle = 20
            End If
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With ks
            .width = 240
            .Text1 = "（月　　回程度）"
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.同位置, 1)
        With ks
            .left = .left + 60
            .width = 40
            .Text1 = 看護回数
        End With

        ' DataCl is still the right frame at this point, so the 自立 box starts 50 units inside it.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .height = 40
            .width = 40
            .left = .left + 50
            If 必要度_自立 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With
        ' ks holds the 自立 box so the 自立 label can go to its right, while DataCl moves down to the
        ' その他 box.
        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            If 必要度_その他 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        ' DataCl is reset to the 自立 label, so the 見守り and 介助 boxes continue along row one. ks then
        ' goes down to build the その他 label and bracket on row two.
        DataCl = ks
        With ks
            .width = 120
            .Text1 = "自立"
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .Text1 = "その他"
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.右, 1)
        With ks
            .Text1 = "（" & Space(40) & "）"
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.同位置, 1)
        With ks
            .left = .left + 60
            .Text1 = 必要度_その他_内容
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 40
            If 必要度_見守り Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 120
            .Text1 = "見守り"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 40
            If 必要度_介助 Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 80
            .Text1 = "介助"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 60
            .Text1 = "（　"
        End With

        ' Each assistance item is a separate 80-wide cell, circled when its flag is set; the items
        ' do not exclude each other.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 80
            .Text1 = "食事、"
            If 介助_食事 Then
                .WithCircle = 20
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 80
            .Text1 = "排泄、"
            If 介助_排泄 Then
                .WithCircle = 20
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 80
            .Text1 = "起居、"
            If 介助_起居 Then
                .WithCircle = 20
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 80
            .Text1 = "入浴、"
            If 介助_入浴 Then
                .WithCircle = 20
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 80
            .Text1 = "歩行　"
            If 介助_歩行 Then
                .WithCircle = 20
            End If
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .width = 40
            .Text1 = "）"
        End With


    End Sub

    ''' <summary>
    ''' Threshold 2400. A 200-high box with the consent text from the initial settings, two
    ''' underlined blank fields for signatures, and a note.
    ''' </summary>
    Private Sub Print同意欄(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2400 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim DataCl As c印刷_Cell
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        Dim ks As c印刷_Cell
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .top = RefTop
            .width = printWidth
            .height = 200
            .NoFrame = False
        End With
        RefTop = DataCl.top + DataCl.height

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With DataCl
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .NoFrame = True
            .height = 40
            .width = printWidth
            .Text1 = mCashManager.m初期値情報.居宅療養管理指導計画書_利用者同意欄文章
        End With


        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            ' The name row is pushed 40 lower to leave a blank line under the consent text.
            .top = .top + 40
            .Text1 = "患者氏名"
            .width = 160
        End With

        ks = DataCl
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .WithUnderLine = 1
            ' Underlined runs of 36 and 34 spaces make blank lines to sign on.
            .Text1 = Space(36)
            .width = 640
        End With
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .Text1 = "家族氏名（代表者）"
            .width = 300
        End With
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With DataCl
            .WithUnderLine = 1
            .Text1 = Space(34)
            .width = 600
        End With

        ks = ks.CellCopy(ks, pdList, en.印刷セル_コピー方向.下, 1)
        With ks
            .top = .top + 40
            .Text1 = "※患者ご本人がサインできない場合は、家族氏名欄に記載してください。"
            .width = 300
        End With

    End Sub
    ''' <summary>
    ''' Threshold 2440. Prints the office name, postal code, address, telephone and fax below the
    ''' consent box, read from the cached office record for the key 自己_PK_事業所_31. RefTop is not
    ''' moved, because this is the last section before the footers.
    ''' </summary>
    Private Sub Print病院情報(printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer)
        If RefTop > 2440 Then
            pdList = New List(Of c印刷_Cell)
            m印刷処理.PrintDataListOfList.Add(pdList)
            ThisBlockPdList.Add(pdList)
            RefTop = 0
            PrintHeader(printWidth, pdList, RefTop, ThisBlockPdList.Count)
        End If

        Dim Jcsh As cCashJigyosyo
        Jcsh = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_31)

        Dim cl As c印刷_Cell
        cl = New c印刷_Cell
        pdList.Add(cl)
        With cl
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = Jcsh.GetKobetuMeisyo(31)
            ' Starts 40 below RefTop and 50 in from the left. The lines after it are copied
            ' downwards, so they share this indent.
            .top = RefTop + 40
            .left = 50
            .width = printWidth
            .height = 45
        End With

        cl = cl.CellCopy(cl, pdList, en.印刷セル_コピー方向.下, 1)
        With cl
            .Text1 = "〒" & Jcsh.住所_郵便番号
            .width = 200
        End With
        Dim cl2 As c印刷_Cell

        cl2 = cl.CellCopy(cl, pdList, en.印刷セル_コピー方向.右, 1)
        With cl2
            ' The four address parts are joined and cut to 40 characters by Left, so a longer
            ' address is truncated.
            .Text1 = Left(Jcsh.住所_都道府県 & Jcsh.住所_市区町村 & Jcsh.住所_その他 & Jcsh.住所_その他2, 40)
        End With

        cl = cl.CellCopy(cl, pdList, en.印刷セル_コピー方向.下, 1)
        With cl
            .Text1 = "TEL:" & Jcsh.TEL
            .width = 350
        End With

        cl = cl.CellCopy(cl, pdList, en.印刷セル_コピー方向.右, 1)
        With cl
            .Text1 = "FAX:" & Jcsh.FAX
        End With

    End Sub

    ''' <summary>
    ''' Builds a standalone explanation page for the bedridden and dementia grades, using fixed text
    ''' and the user's name. It has its own cell list, fixed positions from top 150 and no
    ''' page-break checks. It is not added to ThisBlockPdList, so it gets no footer and does not
    ''' count toward the plan's page total.
    ''' </summary>
    Sub Print説明書(printWidth As Integer)
        Dim DataCl As c印刷_Cell
        Dim pdList As New List(Of c印刷_Cell)
        Dim fun As String = "ＭＳ 明朝"
        DataCl = New c印刷_Cell
        pdList.Add(DataCl)
        Dim ksDataCl As c印刷_Cell
        Dim ksDataCl2 As c印刷_Cell
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = False
            .NoFrame = True
            .Text1 = "氏名　　　　　　　　　　様"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .TextAlignV = en.印刷セル_テキスト印刷位置.中央寄せ
            .width = 800
            .left = 0
            .top = 150
            .height = 80
            .WithUnderLine = 1
        End With

        ' The user's name is overlaid on the underlined 氏名 … 様 line, 150 units to the right, in
        ' the Mincho font held in fun.
        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.同位置, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = mCashManager.Get利用者情報(FK_利用者).simei
            .left = .left + 150
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .TextAlignH = en.印刷セル_テキスト印刷位置.右寄せ
            .Text1 = "ご　家　族　様"
            .WithUnderLine = 1
        End With


        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .TextAlignH = en.印刷セル_テキスト印刷位置.左寄せ
            .FontName = fun
            .Fontsize = 10
            .Text1 = "　在宅療養計画書の「寝たきり度」「認知症老人の日常生活自立度」についてご説明させて"
            .top = .top + 60
            .height = 40
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "いただきます。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 40
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .Text1 = "■寝たきり度（障害老人の日常生活自立度判定基準）"
            .height = 80
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .FontName = fun
            .Fontsize = 10
            .Text1 = "　厚生労働省が作成した基準で、介護職員や保健師などが、寝たきりの状態を把握するた"
            .height = 40
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "めの指標です。医療や介護で広く遣われております。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 40
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "ランクＪ　何らかの障害等を有するが、日常生活はほぼ自立しており独力で外出する"
            .height = 60
        End With

        ' Each grade row pairs a 140-wide code cell with a description cell copied to its right.
        ' The second grade's description goes below the first description, so both columns stay
        ' aligned.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ｊ１"
            .width = 140
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "交通機関等を利用して外出する"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ｊ２"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .FontName = fun
            .Text1 = "隣近所へなら外出する"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "ランクＡ　屋内での生活は概ね自立しているが、介助なしには外出しない"
            .height = 60
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ａ１"
            .width = 140
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "日中はほとんどベットから離れて生活する"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ａ２"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .FontName = fun
            .Text1 = "日中も寝たり起きたりの生活をしている"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "ランクＢ　屋内での生活は何らかの介助を要し、日中もベッド上での生活が主体で"
            .height = 60
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　　　　　あるが座位を保つ"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ｂ１"
            .width = 140
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "介助なしで車椅子に移乗し、食事・排泄はベッドから離れて行う"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ｂ２"

        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .FontName = fun
            .Text1 = "介助により車椅子に移乗する"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "ランクＣ　 一日中ベッド上で過ごし、排泄・食事・着替えにおいて介助を要する"
            .height = 60
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ｃ１"
            .width = 140
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "自力で寝返りをうつ"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .Text1 = "　Ｃ２"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .FontName = fun
            .Text1 = "自力で寝返りもうたない"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 12
            .Text1 = "■認知症老人の日常生活自立度"
            .top = .top + 100
            .height = 80
        End With

        ' Dementia grades are indented 50. The extra top offsets of 20 and 60 leave room for
        ' descriptions that take two lines.
        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 20
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 11
            .Text1 = "Ⅰ"
            .height = 40
            .left = .left + 50
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "何らかの痴呆を有するが、日常生活は家庭内お呼び社会的にほぼ自立している。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 20
            .Text1 = "Ⅱa"
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "家庭外で、日常生活に支障を来すような症状・行動や意思疎通の困難さが多少見"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .Text1 = "られても、誰かが注意していれば自立できる。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 60
            .Text1 = "Ⅱb"
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "家庭内でも、日常生活に支障を来すような症状・行動や意思疎通の困難さが多少"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .Text1 = "見られても、誰かが注意していれば自立できる。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 60
            .Text1 = "Ⅲa"
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "日中を中心として、日常生活に支障を来すような症状・行動や意思疎通の困難さ"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .Text1 = "が時々みられ、介護を必要とする。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 60
            .Text1 = "Ⅲb"
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "夜間を中心として、日常生活に支障を来すような症状・行動や医師の疎通の困難"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .Text1 = "さが時々見られ、介護を必要とする。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 60
            .Text1 = "Ⅳ"
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "日常生活に支障を来すような症状・行動や意思疎通の困難さが頻繁に見られ、常"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .Text1 = "に介護を必要とする。"
        End With

        DataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With DataCl
            .top = .top + 60
            .Text1 = "Ｍ"
        End With

        ksDataCl = DataCl.CellCopy(DataCl, pdList, en.印刷セル_コピー方向.右, 1)
        With ksDataCl
            .FontName = fun
            .Text1 = "著しい精神症状や問題行動或いは重篤な身体疾患（意思疎通が全くできない寝た"
        End With

        ksDataCl2 = ksDataCl.CellCopy(ksDataCl, pdList, en.印刷セル_コピー方向.下, 1)
        With ksDataCl2
            .Text1 = "きり状態）が見られ、専門医療を必用とする。"
        End With

        ' Added only after all cells exist. The page is appended after any pages already in the
        ' shared print list.
        m印刷処理.PrintDataListOfList.Add(pdList)


    End Sub
End Class
