' Holds one record of the home-care basic assessment survey (table T_サービス計画_居宅_基本調査) as public
' fields on top of cデータ_基本, and can lay that record out as one printed page. On insert, the save
' hooks take the user key from mFirstCare_共通情報.Selected利用者Key and the survey number from
' Get最大_計画基準番号_改 filtered by that key. After a successful base save or delete they refresh the
' user's cached management data. PrintKeikakusyo builds c印刷_Cell objects block by block from top
' to bottom, mostly by copying a neighbouring cell and changing a few properties, and appends the
' finished page to the caller's list.
Option Strict Off
Option Explicit On
Imports FCLib
Imports FCLib.fc
Imports FirstCareV5.FC_共通クラス
Partial Public Class cデータ_サービス計画_基本調査票
    Inherits cデータ_基本

    ''' <summary>
    ''' Key of the care user this survey belongs to. On insert SaveData_Ado overwrites it with the
    ''' currently selected user's key, and the printout uses it to look up the protected display
    ''' name.
    ''' </summary>
    Public FK_利用者 As String
    Public レコード作成情報 As Date
    ''' <summary>
    ''' Creation date and per-user sequence number of this survey. The number is assigned in
    ''' SaveData_Lock直後 for new records, so any value set on a new object beforehand is replaced.
    ''' </summary>
    Public 基本調査票_作成日 As Date
    Public 基本調査票_番号 As Integer
    ''' <summary>
    ''' Family diagram data, passed unchanged to mBrivariaModule.PrintCell家族図 when printing; its
    ''' format is defined by that routine.
    ''' </summary>
    Public 家族図 As String

    ''' <summary>
    ''' Validity period printed as "期間:FROM～TO". An unset 有効TO (the default Date value) prints as
    ''' nothing after the tilde.
    ''' </summary>
    Public 有効FROM As Date
    Public 有効TO As Date
    ''' <summary>
    ''' Dates shown top right of the page; a value that mAdo.isNullDate reports as empty prints as a
    ''' bare label.
    ''' </summary>
    Public 初回計画作成日 As Date
    Public S計画変更日 As Date
    ''' <summary>
    ''' Care level and personal details copied into the printed header. フリガナ, 被保険者番号 and 利用者TEL pass
    ''' through ConvertSecretString before printing.
    ''' </summary>
    Public 介護区分 As String
    Public フリガナ As String
    Public 被保険者番号 As String
    Public 利用者_氏名 As String
    Public 利用者_性別 As String
    Public 利用者_生年月日 As Date
    ''' <summary>
    ''' Street part of the user's address; the printout prefixes it with 利用者_郵便番号, 利用者住所_都道府県 and
    ''' 利用者住所_市区町村.
    ''' </summary>
    Public 利用者_住所 As String
    Public 利用者TEL As String
    ''' <summary>
    ''' Staff code used to fetch the creator's name from mCashManager.Get職員情報 for the last printed
    ''' line.
    ''' </summary>
    Public 計画作成者コード As String
    ''' <summary>
    ''' Support office number used to search each service type in mCashManager.支援事業サービス種類群 for the
    ''' office name printed near the bottom.
    ''' </summary>
    Public 支援事業所_番号 As String
    ''' <summary>
    ''' Emergency contact and family doctor details. Each address is printed as postal code,
    ''' prefecture, municipality and this street field joined together.
    ''' </summary>
    Public 緊急氏名 As String
    Public 緊急住所 As String
    Public 緊急TEL As String
    Public 主治医施設 As String
    Public 主治医住所 As String
    Public 主治医名 As String
    Public 主治医TEL As String
    ''' <summary>
    ''' Free text that the printout wraps into six lines (18 characters for history, 17 for
    ''' medication). Anything past the sixth line is not printed.
    ''' </summary>
    Public 既往症 As String
    Public 服用薬 As String
    ''' <summary>
    ''' Needed services and services outside care insurance, each printed in two lines after a label
    ''' prefix.
    ''' </summary>
    Public 希望サービス As String
    Public 介護保険外 As String
    ''' <summary>
    ''' Morning schedule entries for the seven weekday columns, printed in order 日, 月, 火, 水, 木, 金,
    ''' 土. Each is wrapped at five characters into at most three lines per cell.
    ''' </summary>
    Public 午前1 As String
    Public 午前2 As String
    Public 午前3 As String
    Public 午前4 As String
    Public 午前5 As String
    Public 午前6 As String
    Public 午前7 As String
    ''' <summary>
    ''' Afternoon schedule entries, laid out exactly like 午前1 to 午前7 in the row below them.
    ''' </summary>
    Public 午後1 As String
    Public 午後2 As String
    Public 午後3 As String
    Public 午後4 As String
    Public 午後5 As String
    Public 午後6 As String
    Public 午後7 As String
    ''' <summary>
    ''' Supplementary note printed in the box to the right of the weekly schedule.
    ''' </summary>
    Public 補足 As String
    ''' <summary>
    ''' Daily-living answers are stored as text and matched exactly against fixed option strings
    ''' when printing; a value that matches none of them prints every option as unselected. 食事 is
    ''' the exception for 胃瘻, which is matched as a substring.
    ''' </summary>
    Public 食事 As String
    Public 主食 As String
    Public 副食 As String
    Public 排泄 As String
    Public 尿意 As String
    Public 便意 As String
    ''' <summary>
    ''' Toilet-type checkboxes, printed as ■ when True and □ when False. Several can be set at once.
    ''' </summary>
    Public 種類_トイレ As Boolean
    Public 種類_紙おむつ As Boolean
    Public 種類_パット As Boolean
    Public 種類_ポータブルトイレ As Boolean
    Public 種類_尿器 As Boolean
    ''' <summary>
    ''' Bathing, walking and standing levels, each matched against three fixed option strings when
    ''' printed.
    ''' </summary>
    Public 入浴 As String
    Public 歩行 As String
    Public 起立 As String
    ''' <summary>
    ''' Mobility aid checkboxes. 器具_車椅子 must also be True for the 車椅子 self-propelled/assisted choice
    ''' to be circled.
    ''' </summary>
    Public 器具_杖 As Boolean
    Public 器具_歩行器 As Boolean
    Public 器具_装具 As Boolean
    Public 器具_移動リフト As Boolean
    Public 器具_車椅子 As Boolean
    ''' <summary>
    ''' Expected values are "自走" or "介助"; this field only affects the printout when 器具_車椅子 is True.
    ''' </summary>
    Public 車椅子 As String
    Public 睡眠 As String
    Public 更衣 As String
    Public 視力 As String
    Public 聴力 As String
    Public 言語 As String
    ''' <summary>
    ''' Smoking, drinking, dementia and problem behaviour are compared with "無し" and "有り" when
    ''' printed.
    ''' </summary>
    Public 喫煙 As String
    Public 飲酒 As String
    Public 認知症 As String
    Public 問題行動 As String
    ''' <summary>
    ''' Household tasks, each matched against "自立", "一部介助" or "全介助".
    ''' </summary>
    Public 買物 As String
    Public 調理 As String
    Public 掃除 As String
    Public 洗濯 As String
    ''' <summary>
    ''' Per-item notes printed one per row, top to bottom, in the 備考 column beside the daily-living
    ''' grid. Their order must match the row order of the labels.
    ''' </summary>
    Public 備考_食事 As String
    Public 備考_嚥下など As String
    Public 備考_主食 As String
    Public 備考_副食 As String
    Public 備考_排泄 As String
    Public 備考_尿意 As String
    Public 備考_便意 As String
    Public 備考_種類 As String
    Public 備考_入浴 As String
    Public 備考_歩行 As String
    Public 備考_起立 As String
    Public 備考_器具 As String
    Public 備考_睡眠と更衣 As String
    Public 備考_視力と聴力 As String
    Public 備考_言語 As String
    Public 備考_嗜好 As String
    Public 備考_認知症と問題行動 As String
    Public 備考_買物と調理 As String
    Public 備考_掃除と洗濯 As String
    ''' <summary>
    ''' Swallowing, dentures and therapeutic diet are printed as plain text in the second
    ''' daily-living row.
    ''' </summary>
    Public 嚥下 As String
    Public 義歯 As String
    Public 治療食 As String
    ''' <summary>
    ''' Daily amounts printed inside "１日…位)". When a field is empty, ten spaces keep the line the
    ''' same shape.
    ''' </summary>
    Public 喫煙量 As String
    Public 飲酒量 As String
    ''' <summary>
    ''' Occupation and hobby text, wrapped at 40 characters into two printed lines.
    ''' </summary>
    Public その他 As String
    Public チェック1 As String
    Public チェック2 As String
    Public チェック3 As String
    Public チェック4 As String
    Public チェック5 As String
    Public チェック6 As String
    Public チェック7 As String
    Public チェック8_0 As String
    Public チェック8_1 As String
    Public チェック8_2 As String
    Public チェック8_3 As String
    Public チェック8_4 As String
    Public チェック9 As String
    Public チェック10 As String
    Public チェック11 As String
    Public チェック12 As String
    Public チェック13_0 As String
    Public チェック13_1 As String
    Public チェック13_2 As String
    Public チェック13_3 As String
    Public チェック13_4 As String
    Public チェック14 As String
    Public チェック15 As String
    Public チェック16 As String
    Public チェック17 As String
    Public チェック18 As String
    Public チェック19 As String
    Public チェック20 As String
    Public チェック21 As String
    Public チェック22 As String
    Public チェック23 As String
    Public チェック24 As String
    Public チェック25 As String
    Public チェック26 As String
    Public チェック27 As String
    Public チェック28 As String
    Public 備考1 As String
    Public 備考2 As String
    Public 備考3 As String
    Public 備考4 As String
    Public 備考5 As String
    Public 備考6 As String
    Public 備考7 As String
    Public 備考8 As String
    Public 備考9 As String
    Public 備考10 As String
    Public 備考11 As String
    Public 備考12 As String
    Public 備考13 As String
    Public 備考14 As String
    Public 備考15 As String
    Public 備考16 As String
    Public 備考17 As String
    Public 備考18 As String
    Public 備考19 As String
    ''' <summary>
    ''' Printed in the insurance row at the bottom of the daily-living frame; 医療保険 is wrapped at 10
    ''' characters into two lines.
    ''' </summary>
    Public 医療保険 As String
    Public 身体障害者手帳_種 As String
    Public 身体障害者手帳_級 As String
    Public 生活保護 As String
    ''' <summary>
    ''' Printed as values beside the 寝たきり度 and 認知症度 labels in the last row.
    ''' </summary>
    Public 寝たきり度 As String
    Public 認知症度 As String

    Public 複写フラグ As Boolean
    ''' <summary>
    ''' Address parts that the printout concatenates in front of 利用者_住所, 緊急住所 and 主治医住所.
    ''' </summary>
    Public 利用者_郵便番号 As String
    Public 利用者住所_都道府県 As String
    Public 利用者住所_市区町村 As String
    Public 緊急連絡先_郵便番号 As String
    Public 緊急連絡先_都道府県 As String
    Public 緊急連絡先_市区町村 As String
    Public 主治医_郵便番号 As String
    Public 主治医_都道府県 As String
    Public 主治医_市区町村 As String

    ''' <summary>
    ''' Returns the runtime type of the instance rather than a fixed type, so a subclass reports
    ''' itself.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    '新規登録時
    Private m新規_作成日 As Date
    ''' <summary>
    ''' Backing fields for values held while a new record is being registered; they are exposed
    ''' through the two properties below.
    ''' </summary>
    Private m新規_調査票_番号 As Integer

    ''' <summary>
    ''' Returns Nothing (the default Date) whenever mAdo.isNullDate treats the stored date as empty,
    ''' so callers see one empty value.
    ''' </summary>
    Public Property 新規_作成日() As Date
        Get
            If mAdo.isNullDate(m新規_作成日) Then Return Nothing
            Return m新規_作成日
        End Get
        Set(ByVal Value As Date)
            m新規_作成日 = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored number, with 0 when nothing has been set.
    ''' </summary>
    Public Property 新規_調査票_番号() As Integer
        Get
            If m新規_調査票_番号 = 0 Then Return 0
            Return m新規_調査票_番号
        End Get
        Set(ByVal Value As Integer)
            m新規_調査票_番号 = Value
        End Set
    End Property
    '新規登録時ここまで

#Region " constructor"
    ''' <summary>
    ''' Default construction binds the object to table T_サービス計画_居宅_基本調査 with no item list.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_サービス計画_居宅_基本調査")
    End Sub
    ''' <summary>
    ''' The base constructor receives the item list and table name first. Then the key, name,
    ''' creation and diagram field names are each passed to ModifyList.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("フリガナ")
        ModifyList("レコード作成情報")
        ModifyList("基本調査票_作成日")
        ModifyList("基本調査票_番号")
        ModifyList("家族図")
    End Sub
#End Region

    ''' <summary>
    ''' Only delegates to the base class; nothing in this class needs extra reset.
    ''' </summary>
    Public Overrides Sub ClearData()
        MyBase.ClearData()
    End Sub

    ''' <summary>
    ''' For a new record, takes the survey number from Get最大_計画基準番号_改 over 基本調査票_番号 in the same
    ''' table. Rows are filtered by the selected user's key, so numbering is per user. Updates
    ''' change nothing here.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        ' The filter is built from mFirstCare_共通情報.Selected利用者Key, not from FK_利用者, because on
        ' insert FK_利用者 is only set later in SaveData_Ado.
        If isNew = True Then
            '登録時

            基本調査票_番号 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_居宅_基本調査", "基本調査票_番号", False, String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key))
        Else
            '更新時
        End If
        ' Always reports success, so the save continues in both the insert and update cases.
        Return True
    End Function

    ''' <summary>
    ''' Sets the user key before the base save so that a new row is written with it. The cached user
    ''' management data is refreshed only after the base save succeeds.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        If isNew = True Then
            '新規時
            FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        End If
        ' A failed base save returns False right away, and the cache refresh below is skipped.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False

        ' Refreshes the cached management data for this record's user after the write.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' 更新フラグを呼び出し元で使っているので更新フラグをセットする。
    ''' </summary>
    Public Overrides Function SaveData_Extra(ByVal adoObj As FCLib.cAdo, ByRef isUpdate As Boolean) As Boolean

        ' Set unconditionally, so every save through this class counts as an update for the
        ' caller.
        isUpdate = True
        Return True
    End Function

    ''' <summary>
    ''' Mirrors SaveData_Ado: the cache for FK_利用者 is refreshed only when the base delete succeeds.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(ByVal adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Builds one page of print cells for this survey and appends it to argPrintDataListOfList.
    ''' Cells made with New are added to P印刷データList by hand. Cells made with CellCopy receive the
    ''' same list and are never added here, so only the returned copy needs further setting. Blocks
    ''' are positioned from the anchors 上, 上左ケース and 罫線書く位置.
    ''' </summary>
    Public Sub PrintKeikakusyo(ByRef argPrintDataListOfList As List(Of List(Of c印刷_Cell)))
        Dim GyouSTR As String
        Dim 事業所Key As String
        Dim 複数行(0) As String
        Dim P印刷データList As List(Of c印刷_Cell)
        Dim CurrentPrintData As c印刷_Cell
        Dim 上 As Integer
        Dim 上左ケース As Integer
        Dim 右位置 As Integer

        ' These two marks, together with 全介助 declared later, are reused row after row as the marks
        ' for the first, second and third option. Each row must assign every one it prints before
        ' building its text.
        Dim 男性フラグ As String = ""
        Dim 女性フラグ As String = ""

        Dim ケース数 As Short
        Dim w As Integer

        ケース数 = CShort(m印刷処理.PrintableSize.Width)

        ' One list holds every cell of this page; it is appended to the caller's list only at the
        ' very end.
        P印刷データList = New List(Of c印刷_Cell)

        'ここから施設名を書く
        CurrentPrintData = New c印刷_Cell
        ' The page title is centred across a fixed 1640-wide cell at the top, without a frame.
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 13
            .FontBold = False
            .Text1 = "基本調査票（アセスメントシート）"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .left = 0
            .top = 110
            .height = 60
            .width = 1640
        End With

        Dim w初回計画作成日 As String
        ' Empty dates become empty strings so the labels below print without a value instead of a
        ' formatted default date.
        If mAdo.isNullDate(Me.初回計画作成日) = True Then
            w初回計画作成日 = ""
        Else
            w初回計画作成日 = d日付関係.和暦YMD(Me.初回計画作成日, False)
        End If
        Dim w計画変更年月日 As String
        If mAdo.isNullDate(Me.S計画変更日) = True Then
            w計画変更年月日 = ""
        Else
            w計画変更年月日 = d日付関係.和暦YMD(Me.S計画変更日, False)
        End If

        'ここから初回作成日を書く
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .FrameBold = 5
            .NoFrame = True
            .Text1 = "初回作成日:" & w初回計画作成日
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 1300
            .top = 105
            .height = 35
            .width = 800
        End With

        'ここから作成(変更)日を書く
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' Placed directly below the first-creation date and inheriting its font, size and
        ' alignment, so only the text changes.
        With CurrentPrintData
            .Text1 = "作成(変更)日:" & w計画変更年月日
        End With

        'ここから外枠を書く
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        ' Heavy outer frame around the personal-information block; it starts at the same top (180)
        ' as the フリガナ cell below.
        With CurrentPrintData
            .FrameBold = 5
            .left = 0
            .top = 180
            .height = 710
            .width = 1790
        End With

        'ここからフリガナを書く
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .NoFrame = False
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            ' The katakana name passes through ConvertSecretString, governed by the
            ' print-suppression option for plans and assessments.
            .Text1 = "フリガナ：" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.フリガナ, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 0
            .top = 180
            上 = .top
            ' 上 captured the top (180) just above. Later blocks sit at fixed offsets from it, such
            ' as 上 + 620 = 800 for the services row.
            .height = 50
            .width = 510
        End With

        '*** ここからフリガナの右を書く
        Dim FCell As c印刷_Cell
        '** ここから左の分を書く
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)

        ' Each mark is set on its own by substring search. A value containing "男" fills the male
        ' mark, and one containing both characters would fill both.
        If InStr(Me.利用者_性別, "男") > 0 Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        If InStr(Me.利用者_性別, "女") > 0 Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        ' The gender cell copies the フリガナ cell to the right, then is centred and narrowed to 400.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = 男性フラグ & "男性　" & 女性フラグ & "女性"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 400
        End With

        ' The birth-date cell continues the row to the right with width 880.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            ' 利用者_生年月日 is formatted without an empty-date check, unlike the header dates.
            .Text1 = "生年月日： " & d日付関係.和暦YMD(Me.利用者_生年月日, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 880
        End With

        '*** ここから氏名の右を書く
        Dim 利用者名 As String
        利用者名 = サービス計画_共通_印刷Cell.Get個人情報保護用_利用者名(Me.FK_利用者)
        ' Returns to the cell saved below フリガナ, so the name row starts at the left edge under it.
        CurrentPrintData = FCell
        With CurrentPrintData
            ' Names longer than 8 characters drop to 8-point so they fit. For example, a
            ' 9-character name prints at 8pt and a 6-character name at 10pt.
            If Len(利用者名) > 8 Then
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 8
            Else
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
            End If
            .Text1 = "利用者名：" & 利用者名 & " 様"
        End With
        ' The cell below the name row is saved in FCell before the row continues right; it becomes
        ' the start of the address block.
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' The insurance number, care level and period follow to the right of the name cell, each
        ' set to its own width.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            ' The insured number passes through ConvertSecretString with the same suppression
            ' option.
            .Text1 = "被保険者番号：" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.被保険者番号, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 400
            .Fontsize = 8
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = "要介護区分:" & Me.介護区分
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 310
            .Fontsize = 8
        End With

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            ' IIf compares 有効TO with Nothing, i.e. the default Date, and prints an empty end date
            ' in that case. The start date is always formatted.
            .Text1 = "期間:" & d日付関係.和暦YMD(Me.有効FROM, False) & "～" & IIf((Me.有効TO <> Nothing), d日付関係.和暦YMD(Me.有効TO, False), "").ToString
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .width = 570
        End With


        '利用者名住所を書く
        '*** 利用者住所を書く枠
        CurrentPrintData = FCell
        ' Reuses the saved cell as a 910-wide, 100-high empty frame for the user's address. Bottom
        ' alignment is set here because the address cells are derived from it.
        With CurrentPrintData
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .Text1 = ""
            .width = 910
            .height = 100
        End With

        Dim TCell As c印刷_Cell
        '* 利用者TEL用罫線
        TCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' FCell now points right of the address frame, where the emergency-contact label starts.
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)

        Dim 百枠 As c印刷_Cell
        百枠 = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        ' A further copy to the right, widened to 880, gives the framed area for the
        ' emergency-contact block.
        With 百枠
            .width = 880
        End With

        '** ここから2番目に書く
        With TCell
            ' Repositioned to a fixed top of 345 and made frameless, so the phone line sits at the
            ' bottom of the address frame rather than wherever the copy landed.
            .NoFrame = True
            .Text1 = "電話番号：" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.利用者TEL, 0)
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .Fontsize = 8
            .top = 345
            .width = 960
            .height = 30
        End With

        '*** 緊急連絡先住所
        'ここから緊急連絡先住所ラベルを書く
        CurrentPrintData = FCell
        ' The saved cell becomes a frameless label; the address text cells are copied from it.
        With CurrentPrintData
            .NoFrame = True
            .Text1 = "緊急連絡先住所："
            .width = 230
            .Fontsize = 8
            .height = 50
        End With

        '** 緊急用テキスト枠書き2行の左
        Const 一文字幅 = 29
        Dim 住所文 As String
        住所文 = "〒" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.緊急連絡先_郵便番号 & " " & Me.緊急連絡先_都道府県 & Me.緊急連絡先_市区町村 & Me.緊急住所, 0)
        複数行 = m印刷処理.MakeSentence(住所文, 一文字幅 - 8, vbCrLf, False)
        ' ReDim Preserve gives exactly indices 0 to 2. Short text leaves the unused lines as
        ' Nothing, and text past the second line is dropped, so the Text1/Text2 reads below cannot
        ' go out of range.
        ReDim Preserve 複数行(2)
        'ここから右列を書く
        TCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        'ここから左寄せで緊急連絡先住所を書く
        With TCell
            ' Long addresses (over 22 characters including "〒") shrink to 7pt and move down 5 so
            ' two lines fit. A 20-character address stays at 8pt.
            If Len(住所文) > 22 Then
                .Fontsize = 7
                .top = .top + 5
            Else
                .Fontsize = 8
            End If
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
        End With

        ' The name and phone line goes under the label. Each value passes through
        ' ConvertSecretString, and the two parts are separated by four spaces.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = "氏名：" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.緊急氏名, 0) & Space(4) & " 電話：" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.緊急TEL, 0)
        End With

        ' ここから住所を書く
        住所文 = "〒" & Me.利用者_郵便番号 & " " & Me.利用者住所_都道府県 & Me.利用者住所_市区町村 & Me.利用者_住所
        複数行 = m印刷処理.MakeSentence("住所：" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, 住所文, 0), 28, vbCrLf, False)
        ' The user's address is built the same way. Here the whole joined string, 〒 included,
        ' passes through ConvertSecretString, and the "住所：" prefix is wrapped together with it at
        ' 28 characters.
        ReDim Preserve 複数行(2)
        ' 右列を書く
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)
        ' left and top are set explicitly (top = 上 + 105 = 285), so the first address line lands
        ' inside the address frame wherever the copy was placed.
        With CurrentPrintData
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = 複数行(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = 0
            .top = 上 + 105
            .height = 30
            .width = 960
        End With

        'ここから左寄せで住所を書く
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' The second address line is indented three spaces so it sits under the text rather than
        ' under "住所：".
        CurrentPrintData.Text1 = Space(3) & 複数行(2)


        '主治医情報を書く　外枠
        CurrentPrintData = New c印刷_Cell
        ' The doctor block starts at 上 + 200 = 380 with a 560-wide, 420-high left frame. The
        ' family diagram is printed inside that frame later.
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .NoFrame = False
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = 0
            .top = 上 + 200
            .height = 420
            .width = 560
        End With
        'ここから主治医施設を書く
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        ' The facility label and its value continue to the right of the frame. Their cells are
        ' frameless because separate frames are drawn around them.
        With CurrentPrintData
            .Text1 = "主治医施設："
            .width = 200
            .Fontsize = 9
            .height = 75
            .NoFrame = True
        End With
        複数行 = m印刷処理.MakeSentence(Me.主治医施設, 13, vbCrLf, False)
        ' The facility name is wrapped at 13 characters into two lines; any third line is cut off.
        ReDim Preserve 複数行(2)
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .width = 450
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
        End With
        'ここから主治医名を書く
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = "主治医名(科)："
            .width = 220
        End With
        複数行 = m印刷処理.MakeSentence(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.主治医名, 0), 10, vbCrLf, False)
        ' The doctor's name passes through ConvertSecretString and is wrapped at 10 characters
        ' into two lines.
        ReDim Preserve 複数行(2)
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        FCell.Text1 = 複数行(1)
        FCell.Text2 = 複数行(2)

        '主治医住所を書く 外枠
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        ' Frame for the doctor's address and phone, 1230 wide starting at 560, so it ends at 1790
        ' like the outer frame.
        With CurrentPrintData
            .NoFrame = False
            .left = 560
            .top = 上 + 200
            .height = 150
            .width = 1230
        End With
        '主治医住所 テキスト枠 左列
        住所文 = "〒" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.主治医_郵便番号 & " " & Me.主治医_都道府県 & Me.主治医_市区町村 & Me.主治医住所, 0)
        複数行 = m印刷処理.MakeSentence("住所:" & 住所文, 25, vbCrLf, False)
        ' The "住所:" prefix is wrapped together with the address at 25 characters per line, keeping
        ' two lines.
        ReDim Preserve 複数行(2)
        'ここから住所の文字列を書く
        CurrentPrintData = New c印刷_Cell
        ' A fresh cell with explicit position (上 + 280 = 460), so the text sits at the bottom of
        ' the 150-high frame that starts at 上 + 200.
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .TextAlignV = en.印刷セル_テキスト印刷位置.下

            .left = 560
            .top = 上 + 280
            .height = 50
            .width = 815
        End With

        'ここから電話ラベルを書く
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            ' The doctor's phone number passes through ConvertSecretString.
            .Text1 = "電話:" & m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, Me.主治医TEL, 0)
            .width = 415
        End With

        '既往症罫線
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        ' Frames for history and medication start at 上 + 350 = 530, below the address frame, and
        ' end at 上 + 620 where the services row begins.
        With CurrentPrintData
            .NoFrame = False
            .left = 560
            .top = 上 + 350
            .height = 270
            .width = 615
        End With
        'ここから既往症の枠を作成
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            ' Half of 1230 (integer division gives 615), so the two frames share the width right
            ' of the doctor frame.
            .width = 1230 \ 2
        End With
        'ここから処方箋_枠 外枠
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        ' Frame for the services row at 上 + 620 = 800, 90 high.
        With CurrentPrintData
            .NoFrame = False
            .left = 0
            .top = 上 + 620
            .height = 90
            .width = 1175
        End With
        'ここから左
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            ' The right part of the services row is again 615 wide, matching the frame above it.
            .width = 1230 \ 2
        End With
        ' The copy only supplies a new cell in the list. top and left are reassigned below, so its
        ' position comes from there.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)

        '家族図
        With CurrentPrintData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 8
            .FontBold = False
            .NoFrame = True
            .Text1 = "家族図:"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' The family diagram label sits 10 below the doctor frame's top (上 + 210 = 390).
            .top = 上 + 200 + 10
            .left = 右位置 + 10
            .height = 35
        End With
        ' The diagram is drawn 15 below and 15 right of the label's top-left. The list is passed
        ' so the routine can add its own cells; the last two arguments go straight to it.
        Call mBrivariaModule.PrintCell家族図(P印刷データList, Me.家族図, CurrentPrintData.top + 15, CurrentPrintData.left + 15, 7, 24)

        '既往症 見出し と 枠を書く
        複数行 = m印刷処理.MakeSentence(既往症, 18, vbCrLf, False)
        ' Six lines are kept, indices 1 to 6 being read by the loop below. Shorter history leaves
        ' the later lines as Nothing, and longer history is cut after line six.
        ReDim Preserve 複数行(6)
        ' Heading for the history frame, placed 10 inside its top-left corner.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)
        With CurrentPrintData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = "既往症"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 570
            .top = 上 + 350 + 10
            .height = 35
        End With
        ' Each line goes in its own cell one step below the previous one, inheriting the heading's
        ' font and height.
        For w = 1 To 6

            CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
            CurrentPrintData.Text1 = 複数行(w)

        Next

        '服用薬
        複数行 = m印刷処理.MakeSentence(Me.服用薬, 17, vbCrLf, False)
        ' Medication is handled like history, but wrapped at 17 characters and placed in the right
        ' frame at left 1185.
        ReDim Preserve 複数行(6)
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)
        With CurrentPrintData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = "服用薬"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 1185
            .top = 上 + 350 + 10
            .height = 35
        End With

        'ここから複数行を生成
        For w = 1 To 6
            ' Same six-line stacking as for history.
            CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
            CurrentPrintData.Text1 = 複数行(w)
        Next

        '** Second Row

        '** ここから希望サービスを書く
        複数行 = m印刷処理.MakeSentence("必要サービス：" & Me.希望サービス, 35, vbCrLf, False)
        ' The "必要サービス：" prefix is wrapped together with the text at 35 characters, keeping two
        ' lines.
        ReDim Preserve 複数行(2)

        ' Positioned inside the services frame at 上 + 630.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)
        With CurrentPrintData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = 複数行(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 10
            .top = 上 + 620 + 10
            .height = 35
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' Fourteen spaces indent the second line under the text rather than under the prefix.
        CurrentPrintData.Text1 = Space(14) & 複数行(2)

        ' ここから介護保険外を書く
        複数行 = m印刷処理.MakeSentence("介護保険外：" & Me.介護保険外, 18, vbCrLf, False)
        ' The "介護保険外：" prefix and text are wrapped at 18 characters into two lines.
        ReDim Preserve 複数行(2)

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)
        With CurrentPrintData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = 複数行(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 1180
            .top = 上 + 620 + 10
            .height = 35
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' Twelve spaces indent the continuation line past the prefix.
        CurrentPrintData.Text1 = Space(12) & 複数行(2)

        'スケジュール行

        '左列へ移動
        CurrentPrintData = New c印刷_Cell
        ' Top-left cell of the daily-living grid. 上左ケース (上 + 730 = 910) records its top so that
        ' the heading, 備考 column, その他 text and outer frame can align to it.
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .NoFrame = False
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .TextAlignV = en.印刷セル_テキスト印刷位置.下
            .left = 0
            .top = 上 + 730
            上左ケース = 上 + 730
            ' This 30-high corner cell sits beside the 日常生活状態 heading. Each label cell below is
            ' copied from the previous one and inherits its height.
            .height = 30
            .width = 130
        End With

        'T_サービス計画_居宅_基本調査_日常生活_明細
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "食事"
        ' Label rows are 60 high, except 形態 at 120, which spans both the 主食 and 副食 rows. The data
        ' rows must keep the same sequence and heights.
        CurrentPrintData.height = 60
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "嚥下"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "形態"
        CurrentPrintData.height = 120
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "排泄"
        ' From here every label row is 60 high again.
        CurrentPrintData.height = 60
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "尿意"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "便意"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "種類"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "入浴"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "歩行"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "起立"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "器具"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "睡眠"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "視力"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "言語"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "嗜好"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "認知症"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "買物"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = "掃除"

        '主食と副食のサイズを決める
        Dim 主副食幅 As Integer
        主副食幅 = 1160

        ' Heading for the data column. Its width 主副食幅 (1160) is the width that the full-width rows
        ' keep through copying.
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .NoFrame = False
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .Text1 = "日　常　生　活　状　態"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = 130
            .top = 上 + 730
            .height = 30
            .width = 主副食幅
        End With

        'ここから食事データを作る
        If Me.食事 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' The meal-assistance options are matched exactly, except 胃瘻. That one uses InStr, so any
        ' text containing it fills the mark, even alongside another exact match.
        If Me.食事 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        Dim 全介助 As String
        If Me.食事 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        Dim 胃瘻 As String
        If InStr(Me.食事, "胃瘻") > 0 Then
            胃瘻 = "●"
        Else
            胃瘻 = "○"
        End If
        Dim v経管栄養 As String
        If Me.食事 = "経管栄養" Then
            v経管栄養 = "●"
        Else
            v経管栄養 = "○"
        End If

        '食事
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            ' The first data row, 60 high to match the 食事 label, is left-aligned with four leading
            ' spaces.
            .Text1 = Space(4) & 男性フラグ & "自立" & Space(2) & 女性フラグ & "一部介助" & Space(2) & 全介助 & "全介助" & Space(2) & 胃瘻 & "胃瘻(いろう)" & Space(2) & v経管栄養 & "経管栄養"
            .height = 60
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
        End With

        ' The second row splits into swallowing text (300), a denture label and value, and a diet
        ' label and value, for 300 + 130 + 300 + 130 + 300 = 1160.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)

        ' 嚥下
        With CurrentPrintData
            .Text1 = Me.嚥下
            .width = 300
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Fontsize = 8
        End With
        '義歯
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        ' The label cells are centred at 10pt, while the value cells are left-aligned at 8pt.
        With FCell
            .Text1 = "義歯"
            .width = 130
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .Fontsize = 10
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = Me.義歯
            .width = 300
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Fontsize = 8
        End With
        '治療食
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "治療食"
            .width = 130
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .Fontsize = 10
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = Me.治療食
            .width = 300
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .Fontsize = 8
        End With
        '主食

        If Me.主食 = "常食" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' 主食 reuses the three shared marks for 常食, 粥食 and ミキサー.
        If Me.主食 = "粥食" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.主食 = "ミキサー" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        ' This row is copied from the narrowed swallowing cell, so the full width 主副食幅 is restored
        ' here. Later rows inherit it.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & "主食：" & Space(2) & 男性フラグ & "常食" & Space(2) & 女性フラグ & "粥食" & Space(2) & 全介助 & "ミキサー"
            .height = 60
            .width = 主副食幅
            .Fontsize = 10
        End With

        '副食

        If Me.副食 = "常菜" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' 副食 options are matched the same way; ミキサー reuses the third mark.
        If Me.副食 = "きざみ" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.副食 = "ミキサー" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & "副食：" & Space(2) & 男性フラグ & "常菜" & Space(2) & 女性フラグ & "きざみ" & Space(2) & 全介助 & "ミキサー"
            .height = 60
        End With

        '排泄
        If Me.排泄 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' The second excretion option must match the full string "誘導・一部介助".
        If Me.排泄 = "誘導・一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.排泄 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        ' Copied straight down, each row keeps the data column's left edge and width.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "自立" & Space(2) & 女性フラグ & "誘導・一部介助" & Space(2) & 全介助 & "全介助"
            .height = 60
        End With

        '尿意

        If Me.尿意 = "ある" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Urge to urinate uses the options "ある", "時々ある" and "ない".
        If Me.尿意 = "時々ある" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.尿意 = "ない" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "ある" & Space(2) & 女性フラグ & "時々ある" & Space(2) & 全介助 & "ない"
            .height = 60
        End With

        '便意
        If Me.便意 = "ある" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Bowel urge uses the same three options as 尿意.
        If Me.便意 = "時々ある" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.便意 = "ない" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "ある" & Space(2) & 女性フラグ & "時々ある" & Space(2) & 全介助 & "ない"
            .height = 60
        End With

        '種類
        If Me.種類_トイレ = True Then
            男性フラグ = "■"
        Else
            男性フラグ = "□"
        End If
        ' Checkbox rows use ■/□ instead of ●/○ because several types can be chosen at once.
        If Me.種類_紙おむつ = True Then
            女性フラグ = "■"
        Else
            女性フラグ = "□"
        End If
        If Me.種類_パット = True Then
            全介助 = "■"
        Else
            全介助 = "□"
        End If
        ' Two extra marks are needed because this row has five options.
        Dim ポータブルトイレ As String
        If Me.種類_ポータブルトイレ = True Then
            ポータブルトイレ = "■"
        Else
            ポータブルトイレ = "□"
        End If
        Dim 尿器 As String
        If Me.種類_尿器 = True Then
            尿器 = "■"
        Else
            尿器 = "□"
        End If

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            ' Single spaces between options keep all five within the row width.
            .Text1 = Space(4) & 男性フラグ & "トイレ" & Space(1) & 女性フラグ & "紙おむつ" & Space(1) & 全介助 & "パット" & Space(1) & ポータブルトイレ & "ポータブルトイレ" & Space(1) & 尿器 & "尿器"
            .height = 60
        End With

        'ここから入浴
        If Me.入浴 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Bathing options match those of 食事 apart from the tube-feeding choices.
        If Me.入浴 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.入浴 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "自立" & Space(2) & 女性フラグ & "一部介助" & Space(2) & 全介助 & "全介助"
            .height = 60
        End With


        '歩行


        If Me.歩行 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Walking uses the same three options as bathing.
        If Me.歩行 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.歩行 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "自立" & Space(2) & 女性フラグ & "一部介助" & Space(2) & 全介助 & "全介助"
            .height = 60
        End With


        '起立
        If Me.起立 = "安定" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Standing uses 安定, 不安定 and 不可.
        If Me.起立 = "不安定" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.起立 = "不可" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "安定" & Space(2) & 女性フラグ & "不安定" & Space(2) & 全介助 & "不可"
            .height = 60
        End With

        '器具1段目

        Dim WCell As c印刷_Cell
        ' Frameless cells for the wheelchair "(自走・介助)" choice, started below the 起立 row so they
        ' share the 器具 row.
        WCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With WCell
            .NoFrame = True
            .Text1 = "(自走"
            .Fontsize = 10
            ' The circle needs both conditions, so a stored "自走" is ignored while the wheelchair
            ' checkbox is off.
            If Me.車椅子 = "自走" And Me.器具_車椅子 = True Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 90
            .left = 右位置 + 710
        End With
        ' The separator cell continues to the right, narrowed to 30.
        WCell = FCell.CellCopy(WCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With WCell
            .Text1 = "・"
            .width = 30
        End With
        WCell = WCell.CellCopy(WCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With WCell
            .Text1 = "介助)"
            ' "介助)" is circled under the same two conditions, with "介助" instead of "自走".
            If Me.車椅子 = "介助" And Me.器具_車椅子 = True Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 90
        End With

        ' The aid checkboxes reuse the shared marks. 移動リフト and 車椅子 need their own variables
        ' because the row has five boxes.
        If Me.器具_杖 = True Then
            男性フラグ = "■"
        Else
            男性フラグ = "□"
        End If
        If Me.器具_歩行器 = True Then
            女性フラグ = "■"
        Else
            女性フラグ = "□"
        End If
        If Me.器具_装具 = True Then
            全介助 = "■"
        Else
            全介助 = "□"
        End If
        Dim v移動リフト As String
        If Me.器具_移動リフト = True Then
            v移動リフト = "■"
        Else
            v移動リフト = "□"
        End If
        Dim v車椅子 As String
        If Me.器具_車椅子 = True Then
            v車椅子 = "■"
        Else
            v車椅子 = "□"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            ' Fourteen spaces after 車椅子 leave room in this text where the separate "(自走・介助)" cells
            ' print.
            .Text1 = Space(2) & 男性フラグ & "杖" & Space(1) & 女性フラグ & "歩行器" & Space(1) & 全介助 & "装具" & Space(1) & v車椅子 & "車椅子" & Space(14) & v移動リフト & "移動リフト"
            .height = 60
        End With
        'ここから睡眠欄を作る
        If Me.睡眠 = "普通" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Sleep has only two options, so 全介助 keeps its previous value and is not printed in this
        ' row.
        If Me.睡眠 = "不眠" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "普通" & Space(2) & 女性フラグ & "不眠"
            .height = 60
            ' Half-width rows: (1160 - 130) / 2 = 515 on each side of a 130-wide centred label, so
            ' label plus two halves again total 1160.
            .width = CInt((主副食幅 - 130) / 2)
        End With
        'ここから更衣を作る
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        '更衣の見出し
        With FCell
            ' The dressing label continues to the right of the sleep cell. Its three options use
            ' the shared marks and fill the other 515-wide half.
            .Text1 = "更衣"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 130
        End With
        If Me.更衣 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        If Me.更衣 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.更衣 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = Space(1) & 男性フラグ & "自立" & Space(1) & 女性フラグ & "一部介助" & Space(1) & 全介助 & "全介助"
            .height = 60
            ' The right half is 515 wide, completing the 1160-wide row.
            .width = CInt((主副食幅 - 130) / 2)
        End With
        'ここから視力を書く
        If Me.視力 = "支障なし" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Sight and hearing share one row in the same 515 + 130 + 515 layout as sleep and
        ' dressing.
        If Me.視力 = "支障あり" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "支障なし" & Space(2) & 女性フラグ & "支障あり"
            .height = 60
        End With
        'ここから聴力を書く
        '見出し
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "聴力"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 130
        End With
        ' Hearing values are matched against the same "支障なし"/"支障あり" strings as sight.
        If Me.聴力 = "支障なし" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        If Me.聴力 = "支障あり" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = Space(2) & 男性フラグ & "支障なし" & Space(2) & 女性フラグ & "支障あり"
            .height = 60
            .width = CInt((主副食幅 - 130) / 2)
        End With

        ' Language is a full-width row with two options, so only the first two marks are printed.
        If Me.言語 = "支障なし" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        If Me.言語 = "支障あり" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "支障なし" & Space(2) & 女性フラグ & "支障あり"
            .height = 60
            ' Width returns to 主副食幅 after the half-width rows above.
            .width = 主副食幅
        End With

        '喫煙

        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' The preference row is built from frameless cells placed left to right under the language
        ' row. Its frame comes from the blank copy made below.
        With FCell
            .NoFrame = True
            .Text1 = "喫煙"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 100
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "(なし"
            .Fontsize = 8
            ' "(なし" is circled only for an exact "無し", and "あり" only for "有り". Any other value
            ' circles neither.
            If Me.喫煙 = "無し" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 60
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "・"
            .width = 20
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "あり"
            If Me.喫煙 = "有り" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 60
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            ' An empty amount keeps the bracket layout with ten spaces in place of the number.
            If Me.喫煙量 = "" Then
                .Text1 = "１日" & Space(10) & "位)"
            Else
                .Text1 = "１日" & Me.喫煙量 & "位)"
            End If
            .width = 250
        End With

        '飲酒

        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        ' Drinking continues in the same row to the right of smoking, with the same cell widths
        ' (100, 60, 20, 60, 250).
        With FCell
            .NoFrame = True
            .Text1 = "飲酒"
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 100
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "(なし"
            .Fontsize = 8
            ' Drinking is matched against the same "無し"/"有り" strings as smoking.
            If Me.飲酒 = "無し" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 60
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "・"
            .width = 20
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "あり"
            If Me.飲酒 = "有り" Then
                .WithCircle = 20
            Else
                .WithCircle = 0
            End If
            .width = 60
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            ' An empty amount is padded with ten spaces, as for smoking.
            If Me.飲酒量 = "" Then
                .Text1 = "１日" & Space(10) & "位)"
            Else
                .Text1 = "１日" & Me.飲酒量 & "位)"
            End If
            .width = 250
        End With

        '認知症と問題行動
        If Me.認知症 = "無し" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Dementia and problem behaviour use four separate marks because both pairs print in one
        ' row.
        If Me.認知症 = "有り" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.問題行動 = "無し" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        Dim v問題行動_有 As String
        If Me.問題行動 = "有り" Then
            v問題行動_有 = "●"
        Else
            v問題行動_有 = "○"
        End If

        ' The first copy below the language row is a blank framed cell behind the 嗜好 row; the
        ' second copy is the dementia row.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(4) & 男性フラグ & "無し" & Space(2) & 女性フラグ & "有り" & Space(8)
            .height = 60
            .NoFrame = False
            ' Left half width 515, as for the other split rows.
            .width = CInt((主副食幅 - 130) / 2)
        End With

        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)

        With FCell
            .Text1 = "問題行動"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            ' The label is 160 wide instead of 130, so the right half is reduced by 30 to keep the
            ' total at 1160.
            .width = 160
        End With
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = Space(1) & 全介助 & "無し" & Space(2) & v問題行動_有 & "有り"
            .height = 60
            ' CInt(1030 / 2 - 30) = 485, and 515 + 160 + 485 = 1160.
            .width = CInt((主副食幅 - 130) / 2 - 30)
        End With

        '買い物
        If Me.買物 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Shopping and cooking share a split row, with 515-wide halves around a 130-wide label.
        If Me.買物 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.買物 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        ' Single spaces between options let three choices fit in a half-width cell.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(1) & 男性フラグ & "自立" & Space(1) & 女性フラグ & "一部介助" & Space(1) & 全介助 & "全介助"
            .height = 60
            .width = CInt((主副食幅 - 130) / 2)
        End With
        '調理
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "調理"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 130
        End With
        ' Cooking reuses the three shared marks after shopping's row text has been built.
        If Me.調理 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        If Me.調理 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.調理 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = Space(1) & 男性フラグ & "自立" & Space(1) & 女性フラグ & "一部介助" & Space(1) & 全介助 & "全介助"
            .height = 60
            .width = CInt((主副食幅 - 130) / 2)
        End With

        '掃除
        If Me.掃除 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        ' Cleaning and laundry follow the same split-row pattern as shopping and cooking.
        If Me.掃除 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.掃除 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Space(1) & 男性フラグ & "自立" & Space(1) & 女性フラグ & "一部介助" & Space(1) & 全介助 & "全介助"
            .height = 60
            .width = CInt((主副食幅 - 130) / 2)
        End With
        '洗濯
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = "洗濯"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .width = 130
        End With
        ' Laundry options are matched exactly like the other household tasks.
        If Me.洗濯 = "自立" Then
            男性フラグ = "●"
        Else
            男性フラグ = "○"
        End If
        If Me.洗濯 = "一部介助" Then
            女性フラグ = "●"
        Else
            女性フラグ = "○"
        End If
        If Me.洗濯 = "全介助" Then
            全介助 = "●"
        Else
            全介助 = "○"
        End If
        FCell = FCell.CellCopy(FCell, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With FCell
            .Text1 = Space(1) & 男性フラグ & "自立" & Space(1) & 女性フラグ & "一部介助" & Space(1) & 全介助 & "全介助"
            .height = 60
            .width = CInt((主副食幅 - 130) / 2)
        End With

        '備考

        CurrentPrintData = New c印刷_Cell
        ' Heading for the notes column, aligned to 上左ケース so its rows line up with the label and
        ' data rows.
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .NoFrame = False
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 7
            .FontBold = False
            .Text1 = "備　　考"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .TextAlignV = en.印刷セル_テキスト印刷位置.中
            .left = 右位置 + 10 + 880 + 400
            ' Using 上左ケース instead of 上 + 730 ties this column to the grid's top, so moving the
            ' grid moves both.
            .top = 上左ケース
            .height = 30
            .width = 500
        End With

        '食事
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = Me.備考_食事
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            ' Every note cell copies this one and stays 60 high. The nineteen copies below must
            ' follow the label order for the rows to line up.
            .Fontsize = 9
            .height = 60
        End With

        ' 備考_嚥下など, 主食 and 副食 each take one 60-high row, so the notes beside the 120-high 形態 label
        ' fill two rows.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_嚥下など
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_主食
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_副食
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_排泄
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_尿意
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_便意
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_種類
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_入浴
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_歩行
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_起立
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_器具
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_睡眠と更衣
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_視力と聴力
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_言語
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_嗜好
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_認知症と問題行動
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_買物と調理
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = Me.備考_掃除と洗濯

        ' ここからその他(職歴・趣味)を書く
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        ' Frameless label for その他, with left reset to 0 so it starts at the page's left edge.
        With CurrentPrintData
            .Text1 = "その他(職歴・趣味)"
            .left = 0
            .Fontsize = 10
            .height = 80
            .NoFrame = True
        End With
        複数行 = m印刷処理.MakeSentence(Me.その他, 40, vbCrLf, False)
        ' Two lines of 40 characters are kept, and any further text is dropped.
        ReDim Preserve 複数行(2)
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)
        With CurrentPrintData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .FontBold = False
            .NoFrame = True
            .Text1 = 複数行(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 140
            ' Placed at 上左ケース + 1230 = 2140, inside the frame drawn next.
            .top = 上左ケース + 1230
            .height = 35
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        CurrentPrintData.Text1 = 複数行(2)

        '枠
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        ' The frame height 750 + 500 + 100 = 1350 encloses the grid, notes and その他 area starting
        ' at 上左ケース.
        With CurrentPrintData
            .FrameBold = 5
            .NoFrame = False
            .left = 0
            .top = 上左ケース
            .height = 750 + 500 + 100
            .width = 1790
        End With

        ' The 80-high strip below the frame holds the insurance and disability row.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .height = 80
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)

        '医療保険
        With CurrentPrintData
            ' Two-line label cells use Text1 and Text2 for stacked text.
            .Text1 = "医療保健"
            .Text2 = "種別"
            .width = 150
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            複数行 = m印刷処理.MakeSentence(Me.医療保険, 10, vbCrLf, False)
            ' Insurance type is wrapped at 10 characters into two lines.
            ReDim Preserve 複数行(2)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .width = 350
        End With
        '身体障害者手帳
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = "身体障害者"
            .Text2 = "手帳"
            .width = 170
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            ' The certificate type and grade are printed around the fixed words 種 and 級, even when
            ' empty.
            .Text1 = Me.身体障害者手帳_種 & " 種 " & Me.身体障害者手帳_級 & " 級"
            .width = 180
        End With
        '生活保護
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = "生活保護"
            .width = 150
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            ' The value cell is centred and 60 wide.
            .Text1 = Me.生活保護
            .width = 60
        End With
        '日常生活自立度判定基準
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = "日常生活自立度判定基準"
            .height = 40
            ' Width 1790 - .left stretches the cell to the frame's right edge (1790) whatever the
            ' widths before it add up to.
            .width = 1790 - .left
        End With

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .Text1 = "寝たきり度"
            ' The remaining width is split into four equal cells (label, value, label, value);
            ' copies to the right inherit this width.
            .width = CInt(.width / 4)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = Me.寝たきり度
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = "認知症度"
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .Text1 = Me.認知症度
        End With

        '最後の行の底辺に線を引く
        Dim 罫線書く位置 As Integer = CurrentPrintData.top + CurrentPrintData.height * 2


        '曜日の見出し
        CurrentPrintData = New c印刷_Cell
        ' 罫線書く位置, computed just above from the last value cell, is its top plus twice its
        ' inherited height of 40. It marks where the schedule block starts; the weekday headings
        ' start at left 120, after the 120-wide 午前/午後 label column.
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .FrameBold = 9
            .NoFrame = True
            .Text1 = "日"
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .left = 120
            .top = 罫線書く位置
            .height = 50
            .width = 150
        End With
        ' Each weekday heading is copied right and keeps width 150. Column order is 日 to 土,
        ' matching 午前1 to 午前7.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        CurrentPrintData.Text1 = "月"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        CurrentPrintData.Text1 = "火"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        CurrentPrintData.Text1 = "水"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        CurrentPrintData.Text1 = "木"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        CurrentPrintData.Text1 = "金"
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        CurrentPrintData.Text1 = "土"

        ' A framed strip behind the weekday headings, 910 + 110 + 150 = 1170 wide, ends where the
        ' 補足 box begins.
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .FrameBold = 5
            .NoFrame = False
            .Text1 = ""
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 0
            .top = 罫線書く位置
            .height = 50
            .width = 910 + 110 + 150
        End With

        ' The cell to the right of the strip is kept in FCell and later resized into the 補足 box.
        FCell = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        ' Two 120-high framed strips are copied below it, one each for the morning and afternoon
        ' rows.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
        With CurrentPrintData
            .height = 120
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)

        ' The morning label starts 50 below 罫線書く位置, under the heading strip.
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .FrameBold = 5
            .NoFrame = False
            .Text1 = "午前"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .left = 0
            .top = 罫線書く位置 + 50
            .height = 120
            .width = 120
        End With
        ' The first schedule cell sets width 150 so the seven cells line up with the weekday
        ' headings. Each entry is wrapped at five characters into three lines.
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午前1, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
            .width = 150
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        複数行 = m印刷処理.MakeSentence(Me.午前2, 5, vbCrLf, False)
        ' This cell inherits the previous cell's frame and font, so only the text is set.
        ReDim Preserve 複数行(3)
        CurrentPrintData.Text1 = 複数行(1)
        CurrentPrintData.Text2 = 複数行(2)
        CurrentPrintData.Text3 = 複数行(3)

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午前3, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午前4, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午前5, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午前6, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午前7, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With


        ' The afternoon row starts 120 below the morning row (罫線書く位置 + 170) and repeats the same
        ' cell pattern.
        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .FrameBold = 5
            .NoFrame = False
            .Text1 = "午後"
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .TextAlignH = en.印刷セル_テキスト印刷位置.中
            .left = 0
            .top = 罫線書く位置 + 50 + 120
            .height = 120
            .width = 120
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午後1, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
            .width = 150
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        複数行 = m印刷処理.MakeSentence(Me.午後2, 5, vbCrLf, False)
        ReDim Preserve 複数行(3)
        CurrentPrintData.Text1 = 複数行(1)
        CurrentPrintData.Text2 = 複数行(2)
        CurrentPrintData.Text3 = 複数行(3)

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午後3, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午後4, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午後5, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午後6, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.右, 1)
        With CurrentPrintData
            .FrameBold = 1
            .Fontsize = 8
            複数行 = m印刷処理.MakeSentence(Me.午後7, 5, vbCrLf, False)
            ReDim Preserve 複数行(3)
            .Text1 = 複数行(1)
            .Text2 = 複数行(2)
            .Text3 = 複数行(3)
        End With
        '補足
        CurrentPrintData = FCell
        With CurrentPrintData
            ' The saved cell becomes the 補足 box, 620 wide and 290 high, covering the heading strip
            ' and both schedule rows.
            .width = 620
            .height = 290
        End With
        'ここから補足を書く
        複数行 = m印刷処理.MakeSentence("補足" & Space(26) & Me.補足, 15, vbCrLf, False)
        ' The heading "補足" and 26 spaces are wrapped together with the text at 15 characters per
        ' line, so the note starts after that padding. Six lines are kept.
        ReDim Preserve 複数行(6)

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.左, 1)
        With CurrentPrintData
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = 複数行(1)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左
            .left = 1180
            .top = 罫線書く位置 + 10
            .height = 35
        End With
        For w = 2 To 6
            CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)
            CurrentPrintData.Text1 = 複数行(w)
        Next

        '居宅介護支援事業者名を取得
        事業所Key = ""
        ' Both strings start empty so that nothing from a previous print run is carried over.
        GyouSTR = ""
        ' Service types are tried in the order mCashManager.支援事業サービス種類群 returns them, using the
        ' same support office number each time.
        For Each サービス種類 As String In mCashManager.支援事業サービス種類群
            mCashManager.Get_サービス事業所情報_JigyosyoNo(サービス種類, 支援事業所_番号, 事業所Key, GyouSTR, False, "", "", True)
            ' The search stops at the first type for which the lookup fills 事業所Key. Otherwise
            ' GyouSTR keeps whatever the last lookup left in it, starting from "".
            If Not String.IsNullOrEmpty(事業所Key) Then
                Exit For
            End If
        Next

        CurrentPrintData = New c印刷_Cell
        P印刷データList.Add(CurrentPrintData)
        With CurrentPrintData
            .FrameBold = 5
            .NoFrame = True
            .Text1 = "居宅介護支援事業者:" & GyouSTR
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .TextAlignH = en.印刷セル_テキスト印刷位置.左

            .left = 0
            ' Placed at 罫線書く位置 + 310, below both schedule rows (50 + 120 + 120 = 290).
            .top = 罫線書く位置 + 50 + 260
            .height = 50
            .width = 800
        End With

        CurrentPrintData = CurrentPrintData.CellCopy(CurrentPrintData, P印刷データList, en.印刷セル_コピー方向.下, 1)

        ' The creator line goes under the office name. The staff record is looked up by 計画作成者コード,
        ' and its 氏名 is printed.
        CurrentPrintData.Text1 = "作成者:" & mCashManager.Get職員情報(Me.計画作成者コード).氏名

        ' The finished page is appended to the caller's list of pages; nothing earlier in that
        ' list is changed.
        Call argPrintDataListOfList.Add(P印刷データList)

    End Sub
End Class
