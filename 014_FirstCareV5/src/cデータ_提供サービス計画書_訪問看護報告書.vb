' Holds one visiting-nursing report record, loads and saves it through the base data class, and
' lays it out as a list of print cells. Loading sets en区分 from Is精神 and 保険区分 and shows the stored
' "レ" marks in the visit-day strings as "✔". Saving turns them back, copies keys from the parent
' instruction record for new rows, and SaveData_Lock直後 numbers new rows. Print訪問看護報告書 draws two
' month calendars, builds one text block per report section, splits the blocks into pages, renders
' each block with Print訪問看護報告書_Body1, adds the optional GAF row, author rows and the closing
' statement, and then stamps a header on every page. Printing shares state through RefTop, the
' vertical cursor passed by reference, and Int1ページ目書き込み行, the count of lines used on the current
' page, which Int書き込み可能行数 subtracts from a budget of 40 lines on the first page and 68 on later
' pages.
Option Strict Off
Imports FcTmgProvider
Imports System.Drawing
Imports FCLib

''' <summary>
''' Report data class; GetCombodata below supplies the interface member, and the load, save, lock
''' and delete overrides wrap the matching base-class routines.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護報告書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降

    ''' <summary>
    ''' 計画書番号 and FK_計画基準 are registered as columns in the constructor; PK_報告書基準 is returned by
    ''' Pk_key and is assigned in SaveData_Lock直後 for new rows.
    ''' </summary>
    Public 計画書番号, FK_計画基準, PK_報告書基準 As Integer
#Region "親情報クラス　Refで取得する"
    '親情報クラス
    Public WithEvents _pBase基本情報 As cデータ_提供サービス計画書_基本
    Public WithEvents _pBase指示書情報 As cデータ_提供サービス計画書_訪問看護指示書
#End Region

    ''' <summary>
    ''' 報告書番号 becomes the third part of the "No." shown in the combo label and in the page header;
    ''' in SaveData_Lock直後 it is counted within the user and instruction when _pBase指示書情報 is set.
    ''' </summary>
    Public 報告書番号 As Integer, 管理者 As String, FK_指示書基準 As Integer, 指示書番号 As Integer
    Public FK_利用者 As String, 利用者_氏名 As String
    Public 作成日 As Date
    Public 作成者 As String
    Public 作成者1, 作成者2 As String
    ''' <summary>
    ''' Job-type flags for author 1 and author 2; in the care-insurance form each true flag adds a
    ''' circle over the matching job name in that author's row.
    ''' </summary>
    Public 看護師1, 保健師1, 言語聴覚士1, 理学療法士1, 作業療法士1 As Boolean
    Public 看護師2, 保健師2, 言語聴覚士2, 理学療法士2, 作業療法士2 As Boolean

    Public 情報提供先 As String
    ''' <summary>
    ''' Printed exactly as stored, after the "情報提供日：" caption; the code never parses it as a date.
    ''' </summary>
    Public 情報提供日 As String '(YYYY/MM/DD)
    Public 訪問日1_年 As String
    Public 訪問日1_月 As String
    ''' <summary>
    ''' Slash-separated marks for the left calendar: after Split, element n is drawn over calendar
    ''' cell n (1 to 42), so element 0, the text before the first slash, is never drawn.
    ''' </summary>
    Public 訪問日1 As String
    Public 訪問日2_年 As String
    Public 訪問日2_月 As String
    Public 訪問日2 As String
    Public 症状の経過, 看護リハ内容, 家庭での療養と状況, 特記すべき事項 As String
    ''' <summary>
    ''' カレンダー日付1 picks the month of the left calendar and drives Is令和02年度4月以降; カレンダー日付2 picks the
    ''' month of the right calendar.
    ''' </summary>
    Public カレンダー日付1, カレンダー日付2 As Date
    ''' <summary>
    ''' Derived in LoadData_Ado; the calendar legend text and the section headings branch on it.
    ''' </summary>
    Public en区分 As My訪問看護報告書_訪問日.en訪問看護報告書区分
    Public 保険区分 As String
    Public Is精神 As Boolean
    Public IsH26年度版様式 As Boolean

    Public 衛生材料等の名称 As String
    Public 使用及び交換頻度 As String
    Public 使用量 As String
    ''' <summary>
    ''' Only tested with InStr for "有": text containing "有" circles 有, other non-empty text circles
    ''' 無, and an empty value circles neither but still prints 変更内容.
    ''' </summary>
    Public 衛生材料等が必要な処置の有無 As String '有、無
    Public 変更内容 As String

    Public 定期巡回随時対応型訪問介護_中黒_看護計画書として作成 As Boolean

    Public GAF尺度判定値 As String
    Public GAF尺度判定日 As Date

    ''' <summary>
    ''' Set at the start of each print run to gray or white and used as the background of every
    ''' heading cell.
    ''' </summary>
    Private w見出し背景色 As System.Drawing.Color
    ''' <summary>
    ''' Lines already used on the current page; Int書き込み可能行数 subtracts it from the page budget, and
    ''' it is reset to 0 whenever a new page starts.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ''' <summary>
    ''' Line budget for every page after the first; the first page uses a fixed 40.
    ''' </summary>
    Private Int2ページ目以降行数 As Integer = 68
#Region "計画書・報告書共通情報"

    ''' <summary>
    ''' Looks up the instruction whose PK_指示書基準 equals FK_指示書基準, takes its 指示書番号 and 計画書番号, and
    ''' checks that some basic-info entry carries that plan number. An empty label is returned when
    ''' no instruction matches (or the matching one has number 0) or when the plan is absent.
    ''' Otherwise, for plan 3, instruction 1 and report 12 the text is "No03-01-12 (era year-month)
    ''' ", paired with 更新キー from the base class; the "0#" format pads to two digits, and 123 stays
    ''' "123".
    ''' </summary>
    Public Function GetCombodata(arrayデータ_基本情報() As cデータ_提供サービス計画書_基本情報_訪問看護, arrayデータ_指示書() As cデータ_提供サービス計画書_訪問看護指示書) As cComboData Implements Iデータ_提供サービス計画_訪問看護指示書以降.GetCombodata

        Dim keikaku As Integer = 0
        Dim uid As Integer = 0
        For Each itm In arrayデータ_指示書
            If FK_指示書基準 = itm.PK_指示書基準 Then
                uid = itm.指示書番号
                keikaku = itm.計画書番号
                Exit For
            End If
        Next

        ' The loop does not stop at the first match; any matching plan number leaves the flag
        ' True.
        Dim flg計画 As Boolean = False
        For Each itm In arrayデータ_基本情報
            If itm.計画書番号 = keikaku Then flg計画 = True
        Next

        Dim 計画変更区分 As String = "No"
        If uid = 0 Then
            Return New cComboData("", "")
        End If
        If flg計画 = False Then
            Return New cComboData("", "")
        End If

        Dim bi As String
        bi = IIf(mAdo.isNullDate(カレンダー日付1), "   年　月", fc.d日付関係.和暦年号のみ簡略YM(カレンダー日付1))
        Return New cComboData(計画変更区分 & Format(mAdo.Null2Int(keikaku), "0#") & "-" & Format(mAdo.Null2Int(uid), "0#") & "-" & Format(mAdo.Null2Int(報告書番号), "0#") & " (" & bi & ") ", 更新キー)
    End Function
#End Region

    ''' <summary>
    ''' Exposes the report's primary key.
    ''' </summary>
    Public ReadOnly Property Pk_key() As Integer
        Get
            Return PK_報告書基準
        End Get
    End Property

    ''' <summary>
    ''' 過去は直接計画書に記載していた
    ''' 2020年度4月からは　R2.4のデータですが、カレンダー日付1が2020年4月以降であればTrueを返します
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Is令和02年度4月以降() As Boolean
        Get
            ' The comparison treats the converted value as year*100+month, so a date in March 2020
            ' gives 202003 and returns False, while April 2020 gives 202004 and returns True.
            If fc.d日付関係.西暦YM_Int(カレンダー日付1) >= 202004 Then
                Return True
            End If
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Returns the runtime type, so an instance of a derived class reports its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function
    '##########################################################################################################################################################################
    '以下、カスタマイズや追加処理が必要なデータクラスのカスタマイズ
    Public Sub New()
        ' Parameterless construction binds the object to the report table with no prepared item
        ' list.
        Me.New(Nothing, "T_サービス計画_提供_訪問看護報告書")
    End Sub

    '新規作成
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        ' The base constructor runs first; the ModifyList calls then register these column names
        ' for this table.
        MyBase.New(itemList, tblName)
        'utem Listに追加
        ModifyList("PK_報告書基準")
        ModifyList("報告書番号")
        ModifyList("FK_指示書基準")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")

        ModifyList("計画書番号")
        ModifyList("FK_計画基準")


        ModifyList("IsH26年度版様式")
        ModifyList("GAF尺度判定値")
    End Sub

    ''' <summary>
    ''' データベースからデータを呼び出します
    ''' </summary>
    ''' <param name="adoObj">データベースとの通信に使用するcDbClass クラス </param>
    ''' <returns>成功すればtrue、それ以外はfalseを返します.</returns>
    ''' <remarks></remarks>
    Public Overrides Function LoadData_Ado(ByVal adoObj As cAdo) As Boolean
        ' When the base load fails the method returns False at once, so en区分 and the visit-day
        ' strings keep their earlier values.
        If MyBase.LoadData_Ado(adoObj) = False Then Return False
        ' Is精神 takes priority over 保険区分; when it is false, only the exact text "介護" gives the care
        ' category, and every other value, empty included, gives the medical category.
        If Is精神 = True Then
            en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.精神
        Else
            If "介護" = 保険区分 Then
                en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.介護
            Else
                en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.医療
            End If
        End If

        訪問日1 = Replace(訪問日1, "レ", "✔")
        訪問日2 = Replace(訪問日2, "レ", "✔")
        ' The visit-day strings now show "✔" in place of the stored "レ"; SaveData_Ado turns them
        ' back before writing, so the stored form stays "レ".
        Return True
    End Function
#Region "一度ロックして登録したかった（レアケース）"
    ''' <summary>
    ''' For new records the instruction key and number come from _pBase指示書情報 when it is set, and the
    ''' reference is then cleared; for updates both fields keep their loaded values.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As cAdo, isNew As Boolean) As Boolean
        If isNew = True Then
            If _pBase指示書情報 Is Nothing Then
            Else
                ' Copies the parent instruction's key and number so the new report is tied to that
                ' instruction.
                FK_指示書基準 = _pBase指示書情報.PK_指示書基準
                指示書番号 = _pBase指示書情報.指示書番号
            End If
            _pBase指示書情報 = Nothing

        End If

        ' The user key and name are overwritten on every save, new or update, from the currently
        ' selected user and the cached user information.
        FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        利用者_氏名 = mCashManager.Get利用者情報(FK_利用者).simei


        訪問日1 = Replace(訪問日1, "✔", "レ")
        訪問日2 = Replace(訪問日2, "✔", "レ")

        ' The visit-day strings were converted back to "レ" just above, which is the form
        ' LoadData_Ado expects to convert when it reads the record again.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False

        ' Runs only after a successful base save and refreshes the user's management information
        ' for FK_利用者.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function
    ''' <summary>
    ''' レコードの挿入や更新の前に呼ばれます.
    ''' </summary>
    ''' <param name="adoObj">データベースとの通信に使用するcDbClass クラス </param>
    ''' <param name="isNew">新規挿入の場合true、更新の場合falseで設定されている</param>
    ''' <returns>成功すればtrue、それ以外はfalseを返します.</returns>
    ''' <remarks>データベースのロックがかけた状態で呼ばれるため、ここでデータベースを参照して主キーを取得すれば
    ''' 取得した主キーが重複するということが回避できます.</remarks>
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As cAdo, ByVal isNew As Boolean) As Boolean
        ' Builds the numbering condition for a new record. The primary key is taken as the next
        ' maximum over the whole table, while 報告書番号 is counted within the selected user and the
        ' parent instruction when _pBase指示書情報 is set, and over the whole table otherwise. Updates
        ' assign nothing, and the method always returns True.
        Dim w指示を含めたキー As String = ""
        w指示を含めたキー = ""
        If isNew = True Then
            ' The key is read while the database lock is held, so two concurrent inserts cannot
            ' receive the same value.
            PK_報告書基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護報告書", "PK_報告書基準", True, w指示を含めたキー)
            If _pBase指示書情報 Is Nothing Then
            Else
                ' Single quotes in the user key are doubled so the key stays inside its SQL string
                ' literal.
                w指示を含めたキー = "[FK_利用者] = '" & Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''") & "' And " & "[FK_指示書基準] ='" & _pBase指示書情報.PK_指示書基準 & "'"
            End If
            報告書番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護報告書", "報告書番号", False, w指示を含めたキー)
        End If

        Return True
    End Function

#End Region
    ''' <summary>
    ''' Same order as saving: the base delete must succeed before the user's management information
    ''' is refreshed.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False

        Call mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function
    '自由入力
#Region "印刷処理 "
    ''' <summary>
    ''' Lays out the whole report. RefTop is the vertical cursor and printDataList is the current
    ''' page's cell list; both are ByRef because page breaks replace the list and reset the cursor.
    ''' 印刷種別 1, 2 and 3 reserve ten lines on the first page for the header. The body reads
    ''' iShiziData.保険区分 directly, so callers of this routine pass the instruction data. Finished
    ''' pages are pushed to m印刷処理.PrintDataListOfList and to a local list, and headers are added
    ''' last once the page count is known.
    ''' </summary>
    Sub Print訪問看護報告書(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, _
         ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer, ByVal iIsヘッダー印刷なし As Boolean, ByVal iIs国書式に合わせる As Boolean, _
         Optional ByVal iIs旧フォーマットで印刷する As Boolean = False, _
         Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing, Optional ByVal iIs見出し網掛け指定 As Boolean = True)
        ' iIs見出し網掛け指定 picks the heading background used by every heading cell in this run.
        If iIs見出し網掛け指定 = True Then
            w見出し背景色 = mPrintBackColor_Gray
        Else
            w見出し背景色 = System.Drawing.Color.White
        End If
        Dim PageNo As Integer
        Dim PdListList As New List(Of List(Of c印刷_Cell))
        Dim PageStrListList As List(Of List(Of List(Of m印刷処理.c複数行)))
        ' The line counter starts at 0 and is raised to 10 for print kinds 1, 2 and 3, which
        ' leaves 30 of the 40 first-page lines for the body.
        Int1ページ目書き込み行 = 0
        Select Case 印刷種別
            Case 2, 1 '報通常印刷（訪看→主治医用）
                '固定長のため、作成年月日を最後に書く必要がある
                Int1ページ目書き込み行 = 10
            Case 3 '介護サービス事業所及び居宅介護支援事業所用
                Int1ページ目書き込み行 = 10
        End Select

        ' The national-form option removes 10 lines: kinds 1 to 3 drop to 0, giving 40 usable
        ' lines, and other kinds drop to -10, giving 50 usable lines on page one.
        If iIs国書式に合わせる = True Then
            '計画書は10行以上書くことが多い
            '少し詰めて印刷
            Int1ページ目書き込み行 = Int1ページ目書き込み行 - 10
        End If

        'カレンダーは計画書か報告書のヘッダーに移動
        Dim topTemp As Integer
        ' Both calendars are placed against the same starting top; only the left call moves RefTop
        ' below the calendar box, so the body begins under it.
        topTemp = RefTop
        Print訪問看護報告書_カレンダー(printDataList, RefTop, printWidth, True, topTemp, iIs旧フォーマットで印刷する)
        Print訪問看護報告書_カレンダー(printDataList, RefTop, printWidth, False, topTemp, iIs旧フォーマットで印刷する)
        Dim StrData1 As New List(Of m印刷処理.c複数行)
        Dim StrListR As New List(Of List(Of m印刷処理.c複数行))
        Dim cL As New m印刷処理.c複数行

        '横線書き込み用（長期目標）
        Dim padingTop(0) As Integer
        ' These counters are set to 0 again just before pagination, which is the state the page
        ' loop relies on.
        Dim PageCount As Integer = 0
        PageNo = 0

        ' Each report section becomes its own list holding one c複数行. Headings wrap at 18 and
        ' bodies at 36 through 行指定MakeSentence.
        StrData1 = New List(Of m印刷処理.c複数行)
        cL = New m印刷処理.c複数行
        cL.見出し = m印刷処理.MakeSentence("病状の経過", 18, vbCrLf, False)
        cL.本文 = mBrivariaModule.行指定MakeSentence(症状の経過, 36, 2)
        ' Resizing both arrays to 行数 gives the heading and the body the same upper bound, which
        ' Print訪問看護報告書_Body1 uses to size the row.
        ReDim Preserve cL.見出し(cL.行数)
        ReDim Preserve cL.本文(cL.行数)

        StrData1.Add(cL)
        StrListR.Add(StrData1)


        StrData1 = New List(Of m印刷処理.c複数行)
        cL = New m印刷処理.c複数行
        ' The psychiatric heading wraps at 8 instead of 18, so the same text takes more heading
        ' lines.
        If en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.精神 Then
            cL.見出し = m印刷処理.MakeSentence("看護の内容", 8, vbCrLf, False)
        Else
            If IsH26年度版様式 Then
                cL.見出し = m印刷処理.MakeSentence("看護・リハビリテーションの内容", 18, vbCrLf, False)
            Else
                cL.見出し = m印刷処理.MakeSentence("看護・リハビリテーションの内容", 18, vbCrLf, False)
            End If

        End If
        cL.本文 = mBrivariaModule.行指定MakeSentence(看護リハ内容, 36, 1)
        ReDim Preserve cL.見出し(cL.行数)
        ReDim Preserve cL.本文(cL.行数)

        StrData1.Add(cL)
        StrListR.Add(StrData1)


        StrData1 = New List(Of m印刷処理.c複数行)
        cL = New m印刷処理.c複数行

        ' For the psychiatric report the family-relation heading text depends on IsH26年度版様式; the
        ' other reports use the care-situation heading.
        If en区分 = My訪問看護報告書_訪問日.en訪問看護報告書区分.精神 Then
            If IsH26年度版様式 Then
                cL.見出し = m印刷処理.MakeSentence("家族等との関係", 18, vbCrLf, False)
            Else
                cL.見出し = m印刷処理.MakeSentence("家庭等との関係", 18, vbCrLf, False)
            End If
        Else
            If IsH26年度版様式 Then
                cL.見出し = m印刷処理.MakeSentence("家庭での介護の状況", 18, vbCrLf, False)
            Else
                cL.見出し = m印刷処理.MakeSentence("家庭での介護の状況", 18, vbCrLf, False)
            End If
        End If
        cL.本文 = mBrivariaModule.行指定MakeSentence(家庭での療養と状況, 36, 1)
        ReDim Preserve cL.見出し(cL.行数)
        ReDim Preserve cL.本文(cL.行数)

        StrData1.Add(cL)
        StrListR.Add(StrData1)

        ' The exact text of this caption is searched for later among the printed cells to find
        ' where the 有・無 choice is drawn.
        Dim 行分割変更先 As String
        行分割変更先 = "衛生材料等(種類・サイズ・必要量等)の変更の必要性："
        '新しい様式　H26年度から

        If IsH26年度版様式 Or (iShiziData.保険区分 = "介護" And iIs旧フォーマットで印刷する = False) Then 'で、30年度以降の国の様式
            StrData1 = New List(Of m印刷処理.c複数行)
            cL = New m印刷処理.c複数行
            cL.見出し = m印刷処理.MakeSentence("衛生材料等の使用量および使用状況", 18, vbCrLf, False)

            ' Each value is wrapped in these brackets, and the closing bracket is padded to a
            ' fixed column.
            Dim 閉じ As String
            Dim 開け As String
            開け = "("
            閉じ = ")"

            Dim 名称タイトル As String
            Dim 使用量頻度タイトル As String
            Dim 使用量タイトル As String
            Dim GyoShushuWidth As Integer
            ' Wrap width for the values in this block; the last line is padded to twice this many
            ' half-width characters (50) before the closing bracket.
            GyoShushuWidth = 25
            Dim w空白 As String
            名称タイトル = "衛生材料等の名称："
            使用量頻度タイトル = "使用及び交換頻度："
            使用量タイトル = "使用量　　　　　："
            ' Continuation lines are indented by one full-width space per title character plus one
            ' space per byte of the opening bracket, so they start under the first value
            ' character; the name title has 9 characters, so the indent is 9 full-width spaces
            ' plus the bracket's width.
            w空白 = fc.s文字関係.RepeatString(Len(名称タイトル), "　") & _
                IIf(0 < Len(開け), fc.s文字関係.RepeatString(fc.s文字関係.ByteLengthFromString(開け), " "), "")
            Dim ListName() As String
            Dim sensou As String

            ' The wrapped lines are used from index 1; index 0 is skipped by every loop here.
            ListName = m印刷処理.MakeSentence(衛生材料等の名称, GyoShushuWidth, vbCrLf, False)
            sensou = 名称タイトル & 開け
            Dim i As Integer
            ' Every line except the last gets a CRLF, appended one step late through index i-1.
            ' The last line is padded with spaces, cut to 50 half-width characters and given ")",
            ' so the bracket closes at the same column however short the text is. With nothing
            ' past index 0 neither loop runs and the line ends after "(".
            For i = 1 To ListName.Length - 1
                If i = 1 Then
                Else
                    ListName(i - 1) = ListName(i - 1) & vbCrLf
                End If
                If i = ListName.Length - 1 Then
                    ListName(i) = fc.s文字関係.Mid_半角文字数指定(ListName(i) & fc.s文字関係.RepeatString(GyoShushuWidth * 2, " "), GyoShushuWidth * 2, False)
                    ListName(i) = ListName(i) & 閉じ
                End If
            Next
            ' The first value line follows "title(" directly, and later lines are prefixed with
            ' the indent computed above.
            For i = 1 To ListName.Length - 1
                If i = 1 Then
                    sensou = sensou & ListName(i)
                Else
                    sensou = sensou & w空白 & ListName(i)
                End If
            Next
            ' Starts the frequency line, built the same way as the name: wrap at 25, pad the last
            ' line and close the bracket.
            sensou = sensou & vbCrLf
            '使用量頻度タイトル 
            sensou = sensou & 使用量頻度タイトル & 開け
            w空白 = fc.s文字関係.RepeatString(Len(使用量頻度タイトル), "　") & _
                IIf(0 < Len(開け), fc.s文字関係.RepeatString(fc.s文字関係.ByteLengthFromString(開け), " "), "")
            ListName = m印刷処理.MakeSentence(使用及び交換頻度, GyoShushuWidth, vbCrLf, False)
            For i = 1 To ListName.Length - 1
                If i = 1 Then
                Else
                    ListName(i - 1) = ListName(i - 1) & vbCrLf
                End If
                If i = ListName.Length - 1 Then
                    ListName(i) = fc.s文字関係.Mid_半角文字数指定(ListName(i) & fc.s文字関係.RepeatString(GyoShushuWidth * 2, " "), GyoShushuWidth * 2, False)
                    ListName(i) = ListName(i) & 閉じ
                End If
            Next
            For i = 1 To ListName.Length - 1
                If i = 1 Then
                    sensou = sensou & ListName(i)
                Else
                    sensou = sensou & w空白 & ListName(i)
                End If
            Next
            ' Starts the usage-amount line, built with the same wrap, indent and closing-bracket
            ' steps.
            sensou = sensou & vbCrLf
            '使用量タイトル 
            sensou = sensou & 使用量タイトル & 開け
            w空白 = fc.s文字関係.RepeatString(Len(使用量タイトル), "　") & _
                IIf(0 < Len(開け), fc.s文字関係.RepeatString(fc.s文字関係.ByteLengthFromString(開け), " "), "")
            ListName = m印刷処理.MakeSentence(使用量, GyoShushuWidth, vbCrLf, False)
            For i = 1 To ListName.Length - 1
                If i = 1 Then
                Else
                    ListName(i - 1) = ListName(i - 1) & vbCrLf
                End If
                If i = ListName.Length - 1 Then
                    ListName(i) = fc.s文字関係.Mid_半角文字数指定(ListName(i) & fc.s文字関係.RepeatString(GyoShushuWidth * 2, " "), GyoShushuWidth * 2, False)
                    ListName(i) = ListName(i) & 閉じ
                End If
            Next
            For i = 1 To ListName.Length - 1
                If i = 1 Then
                    sensou = sensou & ListName(i)
                Else
                    sensou = sensou & w空白 & ListName(i)
                End If
            Next
            ' The three assembled lines are wrapped once more at 36 to form the section body.
            cL.本文 = mBrivariaModule.行指定MakeSentence(sensou, 36, 2)
            ReDim Preserve cL.見出し(cL.行数)
            ReDim Preserve cL.本文(cL.行数)
            StrData1.Add(cL)
            StrListR.Add(StrData1)


            ' The change section starts with the caption that later receives the 有・無 marks; 変更内容
            ' follows on the next lines, wrapped at 29.
            StrData1 = New List(Of m印刷処理.c複数行)
            cL = New m印刷処理.c複数行
            cL.見出し = m印刷処理.MakeSentence("衛生材料等の種類・量の変更", 18, vbCrLf, False)

            sensou = 行分割変更先
            GyoShushuWidth = 29
            Dim タイトル As String
            タイトル = "変更内容　"
            w空白 = fc.s文字関係.RepeatString(Len(タイトル), "　")
            ' 変更内容 is printed when the field contains "有" or is empty; for any other value the
            ' title is blanked and an empty text is wrapped.
            If 0 < InStr(衛生材料等が必要な処置の有無, "有") OrElse "" = 衛生材料等が必要な処置の有無 Then
                ListName = m印刷処理.MakeSentence(変更内容, GyoShushuWidth, vbCrLf, False)
            Else
                タイトル = ""
                ListName = m印刷処理.MakeSentence("", GyoShushuWidth, vbCrLf, False)
            End If

            For i = 1 To ListName.Length - 1
                If i = 1 Then
                    sensou = sensou & vbCrLf & タイトル & ListName(i)
                Else
                    sensou = sensou & vbCrLf & w空白 & ListName(i)
                End If
            Next
            cL.本文 = mBrivariaModule.行指定MakeSentence(sensou, 36, 2)
            ReDim Preserve cL.見出し(cL.行数)
            ReDim Preserve cL.本文(cL.行数)

            StrData1.Add(cL)
            StrListR.Add(StrData1)
            ' The information-provision section is added only when the instruction's insurance
            ' category is not "介護".
            If iShiziData.保険区分 = "介護" Then '介護では、様式上不要
            Else
                '情報提供
                StrData1 = New List(Of m印刷処理.c複数行)
                cL = New m印刷処理.c複数行
                cL.見出し = m印刷処理.MakeSentence("情報提供", 18, vbCrLf, False)
                sensou = ""
                GyoShushuWidth = 36
                Dim ListName2() As String
                Dim tmp As String
                tmp = "訪問看護情報提供療養費に係る情報提供先："
                ListName2 = m印刷処理.MakeSentence(情報提供先, GyoShushuWidth, vbCrLf, False)
                ' A CRLF after the caption puts the provider on the next line; with no provider
                ' the caption stands alone and the date line follows it.
                If Not String.IsNullOrEmpty(情報提供先) Then
                    sensou = tmp & vbCrLf
                Else
                    sensou = tmp
                End If

                ' Provider lines are joined with CRLFs and no indent, starting from index 1.
                For i = 1 To ListName2.Length - 1
                    If i = 1 Then

                    Else
                        ListName2(i - 1) = ListName2(i - 1) & vbCrLf
                    End If
                Next
                For i = 1 To ListName2.Length - 1
                    sensou = sensou & ListName2(i)
                Next
                GyoShushuWidth = 29
                タイトル = "情報提供日："

                ' The date's continuation indent is two half-width spaces per character of
                ' "情報提供日：", which is 6 characters and so 12 spaces.
                w空白 = fc.s文字関係.RepeatString(Len(タイトル), "  ")
                ListName = m印刷処理.MakeSentence(情報提供日, GyoShushuWidth, vbCrLf, False)

                For i = 1 To ListName.Length - 1
                    If i = 1 Then
                        sensou = sensou & vbCrLf & タイトル & ListName(i)
                    Else
                        sensou = sensou & vbCrLf & w空白 & ListName(i)
                    End If
                Next
                cL.本文 = mBrivariaModule.行指定MakeSentence(sensou, 36, 2)
                ReDim Preserve cL.見出し(cL.行数)
                ReDim Preserve cL.本文(cL.行数)

                StrData1.Add(cL)
                StrListR.Add(StrData1)
            End If
        End If
        StrData1 = New List(Of m印刷処理.c複数行)
        cL = New m印刷処理.c複数行
        ' The H26 form adds a second heading line about frequent visits.
        If IsH26年度版様式 Then
            cL.見出し = m印刷処理.MakeSentence("特記すべき事項" & vbCrLf & "(頻回に訪問看護が必要な理由を含む)", 18, vbCrLf, False)
        Else
            cL.見出し = m印刷処理.MakeSentence("特記すべき事項", 18, vbCrLf, False)
        End If


        cL.本文 = mBrivariaModule.行指定MakeSentence(特記すべき事項, 36, 1)
        ReDim Preserve cL.見出し(cL.行数)
        ReDim Preserve cL.本文(cL.行数)

        StrData1.Add(cL)
        StrListR.Add(StrData1)


        PageCount = 0
        PageNo = 0
        ' Splits the section lists into pages. The first page allows Int書き込み可能行数(0), which is 40
        ' minus the reserved lines (30 when 10 are reserved), and each later page allows 68.
        PageStrListList = m印刷処理.ChangePageList_訪問看護計画書専用(StrListR, Int書き込み可能行数(PageNo), Int2ページ目以降行数, True)
        Dim PP As Integer = 0

        ' PP counts pages from 1. Each page after the first stores the finished list in both page
        ' collections, starts a new list, resets RefTop to 200 and the line counter to 0, and
        ' advances PageNo; the first page continues under the calendars.
        For Each StrData2 As List(Of List(Of m印刷処理.c複数行)) In PageStrListList
            PP = PP + 1
            If PP <> 1 Then

                RefTop = 200

                Int1ページ目書き込み行 = 0

                PageNo = PageNo + 1
                m印刷処理.PrintDataListOfList.Add(printDataList)
                PdListList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            PageCount = 0

            For Each StrData In StrData2
                PageCount = PageCount + 1
                ' The line counter grows by each block's 行数 before it is drawn, so the GAF check
                ' later sees the lines already used on this page.
                Int1ページ目書き込み行 = Int1ページ目書き込み行 + StrData(0).行数
                Print訪問看護報告書_Body1(PP, printDataList, RefTop, StrData, PageCount, printWidth)
            Next 'ストラクチャ配列(Body用)

            ' On the pages of the new form, the first cell whose Text1, Text2 or Text3 equals the
            ' change caption gets three cells copied from it: "有" 900 to the right, "・", then "無",
            ' each 50 wide and unframed. "有" is circled when the field contains "有", and "無" when
            ' it is non-empty without "有"; for example "無" circles 無 and an empty field circles
            ' neither. Exit For stops at that first cell.
            If IsH26年度版様式 Or (iShiziData.保険区分 = "介護" And iIs旧フォーマットで印刷する = False) Then '平成30年国基準版
                For Each pd As c印刷_Cell In printDataList
                    If 行分割変更先 = pd.Text1 OrElse 行分割変更先 = pd.Text2 Then
                    ElseIf 行分割変更先 = pd.Text3 Then
                    Else
                        Continue For
                    End If
                    Dim 有無幅 As Integer = 25

                    Dim c有X無 As c印刷_Cell
                    c有X無 = pd.CellCopy(printDataList, en.印刷セル_コピー方向.同位置へコピー)
                    c有X無.left += 900
                    c有X無.width = 50
                    c有X無.NoFrame = True
                    c有X無.Text1 = "有"
                    If 0 < InStr(衛生材料等が必要な処置の有無, "有") Then c有X無.WithCircle = 有無幅
                    c有X無 = c有X無.CellCopy(printDataList, en.印刷セル_コピー方向.右へコピー)
                    c有X無.Text1 = "・"
                    c有X無 = c有X無.CellCopy(printDataList, en.印刷セル_コピー方向.右へコピー)
                    With c有X無
                        .Text1 = "無"
                        If 0 < InStr(衛生材料等が必要な処置の有無, "有") OrElse "" = 衛生材料等が必要な処置の有無 Then .WithCircle = 0 Else .WithCircle = 有無幅
                    End With

                    Exit For
                Next
            End If

        Next

        ' The GAF row prints only for psychiatric reports from April 2020 onward on the H26 form.
        If Me.Is精神 AndAlso Me.Is令和02年度4月以降 AndAlso IsH26年度版様式 Then
            Call Print訪問看護報告書_GAF(PageNo, printDataList, PdListList, RefTop, printWidth)
        End If

        ' The care-insurance current form prints two author rows after the body. If RefTop is
        ' already at 2440 (2920-480) or lower on the page, they start a new page at 200.
        If iShiziData.保険区分 = "介護" And iIs旧フォーマットで印刷する = False Then
            '作成者を移動
            If RefTop >= 2920 - 480 Then
                RefTop = 200
                m印刷処理.PrintDataListOfList.Add(printDataList)
                PdListList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If
            Dim cSakuseiH As c印刷_Cell
            Dim c作成者 As c印刷_Cell
            Dim c職種等 As c印刷_Cell
            Dim c看護S As c印刷_Cell
            Dim 項目幅 As Integer
            cSakuseiH = New c印刷_Cell
            c作成者 = New c印刷_Cell

            cSakuseiH = New c印刷_Cell
            printDataList.Add(cSakuseiH)
            ' Heading cell of the first author row: 170 wide and 58 high; the name cell and the
            ' job-type cell are copied from it and placed to its right.
            With cSakuseiH
                .top = RefTop
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "作成者①"
                .FontBold = False
                .height = 58
                .width = 170
                .BackColor = w見出し背景色
            End With

            項目幅 = 10
            c作成者 = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)

            With c作成者
                .top = RefTop
                .left = 170
                .FontName = "ＭＳ ゴシック"

                ' The font shrinks as the name's byte length grows: up to 26 bytes gives 10, up to
                ' 29 gives 9, up to 34 gives 8, up to 40 gives 7, up to 47 gives 6, and anything
                ' longer gives 5; a 30-byte name prints at size 8.
                If fc.s文字関係.ByteLengthFromString(作成者1) <= 26 Then
                    項目幅 = 10
                ElseIf fc.s文字関係.ByteLengthFromString(作成者1) <= 29 Then
                    項目幅 = 9
                ElseIf fc.s文字関係.ByteLengthFromString(作成者1) <= 34 Then
                    項目幅 = 8
                ElseIf fc.s文字関係.ByteLengthFromString(作成者1) <= 40 Then
                    項目幅 = 7
                ElseIf fc.s文字関係.ByteLengthFromString(作成者1) <= 47 Then
                    項目幅 = 6
                Else
                    項目幅 = 5
                End If
                .Fontsize = 項目幅
                .Text1 = "氏名:" & 作成者1
                .FontBold = False
                .height = 58
                .width = 570
                .BackColor = Drawing.Color.White
            End With

            ' The job-type cell starts at 740 and spans the rest of the page width.
            c職種等 = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
            With c職種等
                .top = RefTop
                .left = 170 + 570
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "職種：看護師・保健師・理学療法士・作業療法士・言語聴覚士"
                .FontBold = False
                .height = 58
                .width = printWidth - (170 + 570)
                .BackColor = Drawing.Color.White
            End With
            ' When any job flag is set, RefTop moves down half the row height (29) so the circles
            ' sit in the lower half. Each circle is 30 wide at offsets 170, 320, 500, 720 and 930
            ' from the left edge of the job cell, following the order of the printed job names,
            ' and the second half-step brings the total advance to 58, the same as a row with no
            ' flags.
            If 看護師1 = True Or 保健師1 = True Or 言語聴覚士1 = True Or 理学療法士1 = True Or 作業療法士1 = True Then
                RefTop = RefTop + (c職種等.height / 2)
                If 看護師1 Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 170
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 保健師1 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 320
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 理学療法士1 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 500
                        .width = 30
                        .top = RefTop
                    End With
                End If

                If 作業療法士1 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 720
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 言語聴覚士1 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 930
                        .width = 30
                        .top = RefTop
                    End With
                End If
                RefTop = RefTop + cSakuseiH.height / 2
            Else
                RefTop = RefTop + 58
            End If

            '作成者２

            c作成者 = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.下へコピー, 1)

            ' The second author row copies the first heading cell and sets its top to RefTop,
            ' which already includes the first row's 58; its cells use the same widths, font-size
            ' steps and circle offsets.
            With c作成者
                .top = RefTop
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "作成者②"
                .FontBold = False
                .height = 58
                .width = 170
                .BackColor = w見出し背景色
            End With
            項目幅 = 10
            c作成者 = c作成者.CellCopy(c作成者, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)

            With c作成者
                .top = RefTop
                .left = 170
                .FontName = "ＭＳ ゴシック"
                If fc.s文字関係.ByteLengthFromString(作成者2) <= 26 Then
                    項目幅 = 10
                ElseIf fc.s文字関係.ByteLengthFromString(作成者2) <= 29 Then
                    項目幅 = 9
                ElseIf fc.s文字関係.ByteLengthFromString(作成者2) <= 34 Then
                    項目幅 = 8
                ElseIf fc.s文字関係.ByteLengthFromString(作成者2) <= 40 Then
                    項目幅 = 7
                ElseIf fc.s文字関係.ByteLengthFromString(作成者2) <= 47 Then
                    項目幅 = 6
                Else
                    項目幅 = 5
                End If
                .Fontsize = 項目幅
                .Text1 = "氏名:" & 作成者2
                .FontBold = False
                .height = 58
                .width = 570
                .BackColor = Drawing.Color.White
            End With

            c職種等 = c作成者.CellCopy(c作成者, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
            With c職種等
                .top = RefTop
                .left = 170 + 570
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .Text1 = "職種：看護師・保健師・理学療法士・作業療法士・言語聴覚士"
                .FontBold = False
                .height = 58
                .width = printWidth - (170 + 570)
                .BackColor = Drawing.Color.White
            End With

            ' Same job-type circles for author 2, driven by the flags ending in 2.
            If 看護師2 = True Or 保健師2 = True Or 言語聴覚士2 = True Or 理学療法士2 = True Or 作業療法士2 = True Then
                RefTop = RefTop + (c職種等.height / 2)
                If 看護師2 Then

                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 170
                        .width = 30
                        .top = RefTop
                    End With
                End If

                If 保健師2 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 320
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 理学療法士2 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 500
                        .width = 30
                        .top = RefTop
                    End With
                End If

                If 作業療法士2 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 720
                        .width = 30
                        .top = RefTop
                    End With
                End If
                If 言語聴覚士2 = True Then
                    c看護S = cSakuseiH.CellCopy(cSakuseiH, printDataList, en.印刷セル_コピー方向.同位置へコピー, 1)
                    With c看護S
                        .AttrCircle = True
                        .left = 170 + 570 + 930
                        .width = 30
                        .top = RefTop
                    End With
                End If
                RefTop = RefTop + cSakuseiH.height / 2
            Else
                RefTop = RefTop + 58
            End If

        End If
        ' The closing statement is moved to a new page when RefTop has reached 2320 (2800-480).
        If RefTop >= 2800 - 480 Then
            RefTop = 200
            m印刷処理.PrintDataListOfList.Add(printDataList)
            PdListList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
        End If
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '  実施
        Print訪問看護報告書_実施(printDataList, RefTop, printWidth)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'ヘッダ
        PageNo = 1
        ' Headers are added last so each page gets its final number: stored pages take 1, 2 and so
        ' on in order, including pages added by the GAF page check, and the current list takes the
        ' next number.
        For Each pdl As List(Of c印刷_Cell) In PdListList

            Print訪問看護報告書_Header(kd, printWidth, pdl, PageNo, 印刷種別, i指示書番号, iIsヘッダー印刷なし, iIs国書式に合わせる, iShiziData)
            PageNo = PageNo + 1
        Next

        Print訪問看護報告書_Header(kd, printWidth, printDataList, PageNo, 印刷種別, i指示書番号, iIsヘッダー印刷なし, iIs国書式に合わせる, iShiziData)
    End Sub

    ''' <summary>
    ''' Adds the per-page header cells. Page 1 of print kinds 1 to 3 gets the fold guide and pushes
    ''' the other header items 350 lower; kind 2 also prints the doctor's address block in that
    ''' space. The right-hand block (user, number, dates, author) prints unless iIsヘッダー印刷なし is set,
    ''' page 1 without the national form also gets the doctor row, and every page gets its number at
    ''' the bottom.
    ''' </summary>
    Private Sub Print訪問看護報告書_Header(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), ByVal PageNo As Integer, _
                                           ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer, ByVal iIsヘッダー印刷なし As Boolean, ByVal iIs国書式に合わせる As Boolean, Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)
        ' Only page 1 gets the address and fold-guide treatment.
        Dim qr適用 As Boolean = (PageNo = 1)

        Dim QR_YoushikiExt As Integer
        Select Case 印刷種別
            Case 2, 1
                QR_YoushikiExt = 1

            Case 3
                QR_YoushikiExt = 1
            Case Else
                QR_YoushikiExt = 0
        End Select
        Dim pd As c印刷_Cell

        Dim Isネット申請様式利用 As Boolean = iIs国書式に合わせる

        Dim topTemp As Integer
        ' With Option Strict Off, the Boolean True (-1) And the Integer 1 gives 1, which is
        ' non-zero, so the branch runs only for page 1 of kinds 1 to 3; page 2 gives 0 And 1,
        ' which is 0.
        If qr適用 And QR_YoushikiExt Then
            ' Only kind 2 prints the doctor's postal address, hospital and name; kinds 1 and 3
            ' only reserve the space and draw the fold guide.
            If 印刷種別 = 2 Then
                If iShiziData Is Nothing Then iShiziData = New cデータ_提供サービス計画書_訪問看護指示書
                pd = New c印刷_Cell
                pdList.Add(pd)
                With pd
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 10
                    .FontBold = False
                    .NoFrame = True

                    ' The "〒" mark is added only when a postal code exists; the code itself is
                    ' appended either way.
                    If iShiziData.主治医住所_郵便番号.Length > 0 Then
                        .Text1 = "〒"

                    End If
                    .Text1 &= iShiziData.主治医住所_郵便番号

                    .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                    .width = printWidth
                    .left = 20

                    .top = 80
                    .height = 50
                End With

                Dim len8 As Integer
                ' len8 starts at 12, is passed to the address splitter and then used as the font
                ' size of the address lines.
                len8 = 12
                Dim 住3 As String()
                住3 = Abstract提供サービス計画書_印刷_訪問看護.f_Make窓付き封筒用_住所(iShiziData.主治医住所_都道府県, iShiziData.主治医住所_市区町村, iShiziData.主治医住所_その他, len8)
                ' Resizing the array to upper bound 2 makes indices 1 and 2 valid even when the
                ' address splits into fewer lines.
                ReDim Preserve 住3(2)


                ' Each address line is a copy of the previous cell moved down 50.
                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
                With pd
                    .FontSet(len8, "ＭＳ ゴシック", False, False)
                    .top += 50
                    .Text1 = 住3(1)
                End With

                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
                With pd
                    .top += 50
                    .Text1 = 住3(2)
                End With
                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)

                With pd
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 12
                    .FontBold = False
                    .top += 50
                    .Text1 = iShiziData.主治医_病院名1
                End With

                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
                With pd

                    .NoFrame = True
                    .width = 600
                    .TextAlignH = en.印刷セル_テキスト印刷位置.右ぞろえ


                    .top += 50
                    ' Full-width spaces in the doctor's name become half-width, and the honorific
                    ' comes from the ini setting. Up to 30 bytes the name prints in this
                    ' right-aligned 600-wide cell after leading spaces; longer names go into an
                    ' extra cell moved 200 to the right, at font 10 up to 34 bytes and 9 beyond
                    ' that.
                    If iShiziData.主治医_医師名.Length > 0 Then
                        Dim str医師名 As String
                        str医師名 = m印刷処理.append敬称_様など(Replace(iShiziData.主治医_医師名, "　", " "), PropIni.訪問看護計画報告_窓付き封筒_主治医宛敬称, True)
                        If 30 >= fc.s文字関係.ByteLengthFromString(str医師名) Then
                            .Text1 = "　　　 " & str医師名
                        Else
                            Dim c2 As c印刷_Cell = pd.CellCopy(pdList, en.印刷セル_コピー方向.同位置へコピー)
                            With c2
                                .left += 200
                                If 34 >= fc.s文字関係.ByteLengthFromString(str医師名) Then
                                    .FontSet(10, "ＭＳ ゴシック", False, False)
                                Else
                                    .FontSet(9, "ＭＳ ゴシック", False, False)
                                End If
                                .Text1 = str医師名
                            End With
                        End If
                    End If

                End With


                ' The second hospital name is wrapped at 6 into a small cell at left 20. With more
                ' than one line after index 0 (array length above 2) it prints two lines at font
                ' 7; otherwise one line at font 8.
                pd.left += 200
                Dim 病院名Cell As c印刷_Cell = pd.CellCopy(pdList, en.印刷セル_コピー方向.同位置へコピー)
                With 病院名Cell
                    .NoFrame = True
                    .left = 20

                    .width = 150
                    .height = 55
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                    Dim 病院名() As String
                    病院名 = m印刷処理.MakeSentence(iShiziData.主治医_病院名2, 6, vbCrLf, False)
                    If 2 < 病院名.Length Then
                        .FontSet(7, "ＭＳ ゴシック", False, False)
                        .Text1 = 病院名(1)
                        .Text2 = 病院名(2)
                    Else
                        .FontSet(8, "ＭＳ ゴシック", False, False)
                        .Text1 = 病院名(1)
                    End If

                End With


            End If

            ' 350 keeps the page-1 header items clear of the envelope address area.
            topTemp = 350 'ヘッダー分小さくする
            Call Print三つ折り線ガイド(printWidth, pdList)
        Else
            topTemp = 0
        End If
        '部署名は無し
        If iIsヘッダー印刷なし = True Then
        Else
            ' The creation date printed outside the frame comes from a global setting and prints
            ' only when that date is not null; on page 1 it sits 60 below topTemp, on later pages
            ' at topTemp, which is 0 there.
            If Not mAdo.isNullDate(PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                pd = New c印刷_Cell
                pdList.Add(pd)
                With pd
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    .Text1 = " 作成年月日　" & fc.d日付関係.和暦YMD(PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                    .width = 500
                    .left = 0
                    If PageNo = 1 Then
                        .top = topTemp + 60
                    Else
                        .top = topTemp
                    End If
                    .height = 50
                End With
            End If
            ' Right-hand header block at left 1300: the user name, after the privacy-setting
            ' conversion and with "様", is fitted on one line to the right of the caption, and the
            ' number, creation date and author lines are copied downward from it.
            Dim left7 As Integer
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                .left = 1300
                left7 = .left
                If PageNo = 1 Then
                    .top = topTemp + 20
                Else
                    .top = 20
                End If
                .height = 30
                .width = 50
                .Text1 = "利用者:"

                Dim c左上Cell利用者氏名 As c印刷_Cell
                Dim str利用者名 As String
                str利用者名 = m印刷処理.append敬称_様など(m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei, 0), "様", True)
                c左上Cell利用者氏名 = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pd, str利用者名, 0, 0, 0, .left + 120, printWidth - .left - 120)

            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            With pd

                ' Takes the plan number from kd and the instruction number from the parameter:
                ' plan 3, instruction 1 and report 12 print "No.  03 - 01 - 12".
                .Text1 = "No." & Space(2) & Format(kd.計画書番号, "0#") & _
                Space(1) & "-" & Space(1) & Format(i指示書番号, "0#") & Space(1) & "-" & Space(1) & Format(報告書番号, "0#")

            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            With pd
                ' A null creation date leaves only the caption.
                If Not mAdo.isNullDate(作成日) Then
                    .Text1 = "作成日:" & fc.d日付関係.和暦YMD(作成日, False)
                Else
                    .Text1 = "作成日:"
                End If


            End With
            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            With pd
                .Text1 = "作成者:"
            End With

            Call Abstract提供サービス計画書_印刷_訪問看護.s_Print右上のヘッダー情報_作成者(pd, pdList, 作成者)
        End If

        ' Page 1 without the national form gets the attending-doctor row at topTemp+290+212: 852
        ' when the envelope area is used (350+290+212) and 502 otherwise. A Nothing instruction is
        ' replaced by an empty one first.
        If 1 = PageNo Then
            If Isネット申請様式利用 = False Then
                topTemp = topTemp + 290
                If iShiziData Is Nothing Then iShiziData = New cデータ_提供サービス計画書_訪問看護指示書

                Dim str卸名 As String
                str卸名 = iShiziData.主治医_病院名1
                Dim 問0() As String
                問0 = m印刷処理.MakeSentence(str卸名, 16, vbCrLf, False)
                ReDim Preserve 問0(2)

                pd = New c印刷_Cell()
                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)

                With pd
                    .BackColor = Drawing.Color.White
                    .left = 360
                    .width = 590
                    .top = topTemp + 212

                    .height = 70
                    .NoFrame = True
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                End With
                Dim c7利用者氏名 As c印刷_Cell
                ' The first hospital name is fitted on one line within the cell width minus 4.
                c7利用者氏名 = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pd, str卸名, 0, 0, 0, 0, pd.width - 4)


                ' Each following cell is copied to the right and moved a further 160: the doctor's
                ' name cell is shifted 14 down, the second hospital name goes into a half-height
                ' font-6 cell cut to 28 half-width characters, and the telephone number prints
                ' after the privacy conversion.
                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へコピー, 1)
                With pd
                    .left += 160
                    .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                    .width = 280

                    .BackColor = Drawing.Color.White

                End With
                Dim ori_c利用者氏名 As c印刷_Cell
                With pd
                    ori_c利用者氏名 = pd.CellCopy(pdList, en.印刷セル_コピー方向.同位置へコピー)
                End With
                With ori_c利用者氏名
                    .top += 14
                End With

                Call Abstract提供サービス計画書_印刷_訪問看護.s_Setヘッダー_主治医Cell(pdList, ori_c利用者氏名, iShiziData.主治医_医師名)

                Dim c6薬局名 As c印刷_Cell
                c6薬局名 = pd.CellCopy(pdList, en.印刷セル_コピー方向.同位置へコピー)
                With c6薬局名
                    .FontSet(6, "ＭＳ ゴシック", False, False)
                    .height = .height / 2
                    .Text1 = fc.s文字関係.Mid_半角文字数指定(iShiziData.主治医_病院名2, 28, False)
                End With

                pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へコピー, 1)
                With pd

                    pd.left += 160
                    .FontSet(10, "ＭＳ ゴシック", False, False)
                    .Text1 = m印刷処理.ConvertSecretString(PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iShiziData.主治医_TEL, 0)
                    .width = 270
                End With
            End If
        End If

        ' The page number is centered across the full width at top 2750 on every page.
        pd = New c印刷_Cell

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)


        With pd
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央ぞろえ
            .Text1 = PageNo
            .NoFrame = True
        End With
    End Sub
    ''' <summary>
    ''' Draws one month calendar; the left call also draws the framed "訪 問 日" box, moves RefTop
    ''' below it and prints the legend. The box is 490 high, or 525 from April 2020 for non-care
    ''' reports so the longer legend fits. The left calendar starts at x 400 and the right one at
    ''' 1100, both at iTop.
    ''' </summary>
    Private Sub Print訪問看護報告書_カレンダー(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer, ByVal IsLeft As Boolean, _
                                            ByVal iTop As Integer, Optional ByVal iIs旧フォーマットで印刷する As Boolean = False)
        Dim w1行追加幅 As Integer
        If Is令和02年度4月以降 = True AndAlso 保険区分 <> "介護" Then
            w1行追加幅 = 35
        Else
            w1行追加幅 = 0
        End If

        Dim pd As c印刷_Cell, pd2 As c印刷_Cell
        If IsLeft Then
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .FontBold = False
                .Text1 = "訪 問 日"
                .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                .left = 0
                .top = RefTop
                .height = 490 + w1行追加幅
                .width = 300
                .BackColor = w見出し背景色
            End With

            pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へコピー, 1)
            pd.width = printWidth - pd.width
            pd.BackColor = Drawing.Color.White
            RefTop = pd.top + pd.height
        End If



        ' The left calendar shows カレンダー日付1 and the right one カレンダー日付2, and each uses its own
        ' visit-day string.
        Dim TempCalenderDate As Date
        If IsLeft Then
            TempCalenderDate = カレンダー日付1
        Else
            TempCalenderDate = カレンダー日付2
        End If


        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .Text1 = "　　" & fc.d日付関係.和暦YM(TempCalenderDate, False)
            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .top = iTop
            If IsLeft Then
                .left = 400
            Else
                .left = 1100
            End If
            .width = 735
            .height = 50
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
        End With

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へコピー, 1)

        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)
        Dim i印刷開始x座標 As Integer = pd2.left
        Dim pd日付 As c印刷_Cell
        ' Weekday headings run Sunday to Saturday in 80-wide cells, with Sunday red, Saturday blue
        ' and the rest black; pd日付, copied below the Monday cell, becomes the date-cell template.
        With pd2
            .left = pd2.left
            .width = 80
            .Text1 = "日"
            .height = 55
            .FontColor = System.Drawing.Color.Red
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央ぞろえ
            pd = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            pd.top -= 80
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.右へコピー, 1)
            pd2.FontColor = System.Drawing.Color.Black
            pd2.Text1 = "月"
            pd日付 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へコピー, 1)

            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.右へコピー, 1)
            pd2.Text1 = "火"
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.右へコピー, 1)
            pd2.Text1 = "水"
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.右へコピー, 1)
            pd2.Text1 = "木"
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.右へコピー, 1)
            pd2.Text1 = "金"
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.右へコピー, 1)
            pd2.Text1 = "土"
            pd2.FontColor = System.Drawing.Color.Blue
        End With


        ' Cells 1 to 42 form a 6x7 grid starting on Sunday. Cells before the first weekday stay
        ' blank and day numbers start at 初日曜日_index, so with an index of 4 a 30-day month fills
        ' cells 4 to 33; days line up under the right headings only when the index gives 1 for
        ' Sunday.
        Dim カレンダー(42) As String
        Dim 初日曜日_index As Integer
        初日曜日_index = fc.d日付関係.曜日_Index(fc.d日付関係.月初(TempCalenderDate), True)
        Dim 月末日付 As Integer
        月末日付 = fc.d日付関係.日付D_Int(fc.d日付関係.月末(TempCalenderDate))


        Dim i登録日付 As Integer
        Dim i As Integer
        For i = 1 To 初日曜日_index - 1
            カレンダー(i) = ""
        Next
        i登録日付 = 1
        For i = 初日曜日_index To 初日曜日_index + 月末日付 - 1
            カレンダー(i) = i登録日付
            i登録日付 = i登録日付 + 1
        Next
        For i = 初日曜日_index + 1 + 月末日付 To 42
            カレンダー(i) = ""
        Next
        Dim s訪問日 As String

        If IsLeft Then
            s訪問日 = 訪問日1
        Else
            s訪問日 = 訪問日2
        End If

        Dim StrAryX42() As String

        ' The visit-day string is split on "/" and padded to upper bound 42, so every grid cell
        ' has a mark entry, empty when the string is short.
        StrAryX42 = fc.s文字関係.RedimPreserve(Split(s訪問日, "/"), 42)

        Dim i縦位置 As Integer
        i縦位置 = pd日付.top

        Dim lp2 As Integer
        Dim lp7 As Integer
        lp2 = 1
        ' Six rows of seven cells. At the start of each row left is set one cell width before the
        ' start x, so adding the width puts the first cell at the start; each row moves down by
        ' the cell height of 40.
        For lp As Integer = 1 To 6
            For lp7 = 1 To 7
                If lp7 = 1 Then
                    pd日付.left = i印刷開始x座標 - pd日付.width
                End If
                With pd日付
                    .Text1 = カレンダー(lp2)
                    .left += .width
                    .top = i縦位置
                    .height = 40
                    .Fontsize = 10
                    .TextAlignH = en.印刷セル_テキスト印刷位置.中央ぞろえ
                    .TextAlignV = en.印刷セル_テキスト印刷位置.中央ぞろえ
                End With
                ' For each cell the day number is drawn, then a copy is overlaid with the visit
                ' mark at font 16, shifted 2 to the left.
                pd日付 = pd日付.CellCopy(pd日付, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
                Dim pd3 As c印刷_Cell
                pd3 = pd日付.CellCopy(pd日付, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
                With pd3
                    ' For care insurance in the old format, "＃" is printed as "○", and otherwise
                    ' "◇" is printed as "○". In every other case "＃" prints as "○" with a small
                    ' "◇" at font 13 on top, and any other mark prints as stored.
                    If 保険区分 = "介護" And iIs旧フォーマットで印刷する = True Then
                        '介護では従来の　不要識別子を示します　から変更しない
                        If StrAryX42(lp2) = "＃" Then 'これが記載されていればおかしいがその場合は丸を記載
                            .Text1 = Replace(StrAryX42(lp2), "＃", "○")
                        Else
                            .Text1 = Replace(StrAryX42(lp2), "◇", "○")
                        End If
                    Else
                        If StrAryX42(lp2) = "＃" Then
                            .Text1 = "○"
                            Dim 小菱形 As c印刷_Cell
                            小菱形 = pd日付.CellCopy(pd日付, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
                            小菱形.Text1 = "◇"
                            小菱形.Fontsize = 13
                        Else
                            .Text1 = StrAryX42(lp2)
                        End If
                    End If

                    .left -= 2
                    .Fontsize = 16
                End With
                lp2 = lp2 + 1
            Next lp7
            i縦位置 += pd日付.height
        Next

        ' The legend text depends on en区分, the April 2020 rule and the H26 flag, and its top is
        ' iTop plus an offset that starts at 370. For example, psychiatric from 2020 gives
        ' 370+60-40=390 and medical H26 gives 350, because every psychiatric branch also subtracts
        ' 40.
        If IsLeft Then
            pd = New c印刷_Cell
            pdList.Add(pd)
            With pd

                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                Dim topNbi As Integer
                topNbi = 370

                Select Case en区分
                    Case My訪問看護報告書_訪問日.en訪問看護報告書区分.介護
                        If iIs旧フォーマットで印刷する = False Then
                            .Text1 = ""
                            .Text1 &= "訪問日を○で囲むこと。理学療法士、作業療法士又は言語聴覚士による訪問看護を実施した" & vbCrLf
                            .Text1 &= "場合は◇、特別訪問看護指示書に基づく訪問看護を実施した日は△で囲むこと。" & vbCrLf
                            .Text1 &= "緊急時訪問を行った日は×印とすること。" & vbCrLf
                            .Text1 &= "なお、右表は訪問日が２月にわたる場合使用すること。"
                            topNbi -= 20
                        Else
                            .Text1 = "訪問日を○で囲むこと。特別訪問看護指示書に基づく訪問看護を実施した日は△で囲むこと。"
                            .Text2 = "緊急時訪問を行った日は×印とすること。"
                            .Text3 = "なお、右表は訪問日が２月にわたる場合使用すること。"
                        End If
                    Case My訪問看護報告書_訪問日.en訪問看護報告書区分.医療
                        If Is令和02年度4月以降 Then
                            '看護師、准看護師・・・○
                            '作業療法、理学療法、言語聴覚療法　◇
                            '特別訪問看護指示書・・・△
                            '１日に○が２回以上ある日・・・◎
                            '１日に長時間加算をする日・・・□
                            .Text1 = ""
                            .Text1 &= "　保健師、助産師、看護師又は准看護師による訪問日を○、理学療法士、作業療法士又は言語聴覚士" & vbCrLf
                            .Text1 &= "による訪問日を◇で囲むこと。特別訪問看護指示書に基づく訪問看護を実施した日を△で囲むこと。" & vbCrLf
                            .Text1 &= "１日に２回以上訪問した日を◎で、長時間訪問看護加算を算定した日を□で囲むこと。" & vbCrLf
                            .Text1 &= "　なお、右表は訪問日が２月にわたる場合使用すること。" & vbCrLf
                            topNbi += 20 '行増えた分
                        ElseIf IsH26年度版様式 Then
                            .Text1 = ""
                            .Text1 &= "　訪問日を○で囲むこと。特別訪問看護指示書に基づく訪問看護を実施した場合は△で囲むこと。" & vbCrLf
                            .Text1 &= "１日に２回以上訪問した日は◎で、長時間訪問看護加算を算定した日を□で囲むこと。" & vbCrLf
                            .Text1 &= "　なお、右表は訪問日が２月にわたる場合使用すること。"
                            topNbi -= 20
                        Else
                            .Text1 = "訪問日を○で、１日に２回以上訪問した日を◎で、長時間訪問看護加算"
                            .Text2 = "を算定した日を□で囲むこと。"
                            .Text3 = "なお、右表は訪問日が２月にわたる場合使用すること。"

                        End If
                    Case My訪問看護報告書_訪問日.en訪問看護報告書区分.精神
                        If Is令和02年度4月以降 Then
                            '保健師、准看護師、看護師・・・○
                            '作業療法士・・・◇
                            '精神科特別訪問看護指示書・・・△
                            '長時間精神科訪問加算を算定した日・・・□
                            .Text1 = ""
                            .Text1 &= "　保健師、看護師又は准看護師による訪問日を○、作業療法士による訪問日を◇で囲むこと。精神科特" & vbCrLf
                            .Text1 &= "別訪問看護指示書に基づく訪問看護を実施した日を△で囲むこと。１日に２回以上訪問した日を◎で、" & vbCrLf
                            .Text1 &= "長時間精神科訪問看護加算を算定した日を□で囲むこと。30分未満の訪問看護を実施した日に✔印を" & vbCrLf
                            .Text1 &= "つけること。" & vbCrLf
                            .Text1 &= "　なお、右表は訪問日が２月にわたる場合使用すること。"
                            topNbi += 60
                        ElseIf IsH26年度版様式 Then
                            .Text1 = ""
                            .Text1 &= "　訪問日を○で囲むこと。精神科特別訪問看護指示書に基づく訪問看護を実施した日は△で囲むこと。" & vbCrLf
                            .Text1 &= "１日に２回以上訪問した日は◎で、長時間精神科訪問看護加算を算定した日を□で囲むこと。" & vbCrLf
                            .Text1 &= "30分未満の訪問看護を実施した日は✓印をつけること。" & vbCrLf
                            .Text1 &= "　なお、右表は訪問日が２月にわたる場合使用すること。"
                            topNbi += 20
                        Else
                            .Text1 = "訪問日を○で囲むこと。"
                            .Text2 = "精神科特別訪問看護指示書に基づく訪問看護を実施した日は△で囲んでください。"
                            .Text3 = "30分未満の訪問看護を実施した日は◎で囲んでください。" & vbCrLf & "なお、右表は訪問日が２月にわたる場合使用すること。"
                        End If
                        topNbi -= 40
                End Select

                .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
                .left = 300
                .top = iTop + topNbi
                .height = 110
                .width = printWidth - .left
            End With
        End If

    End Sub
    ''' <summary>
    ''' Draws one section as a shaded heading cell 630 wide with a white body cell filling the rest
    ''' of the width; both use the heading array's upper bound to set the height, and RefTop moves
    ''' to the bottom of the row.
    ''' </summary>
    Private Sub Print訪問看護報告書_Body1(ByVal PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal StrList As List(Of m印刷処理.c複数行), ByVal GyoKaisu As Integer, ByVal printWidth As Integer)

        Dim 行数 As Integer = 35 '基本印刷時
        Dim padingTop As Integer = 0
        Dim NAME改行 As Integer
        NAME改行 = RefTop

        Dim sensou() As String

        Dim pd As c印刷_Cell
        Dim pd2 As c印刷_Cell

        sensou = StrList(0).見出し
        ' A heading or body with nothing past index 0 is padded to index 1 so the first line can
        ' be read.
        If sensou.Length <= 1 Then ReDim Preserve sensou(1)

        ' A carriage return inside the first heading line shrinks the line pitch from 35 to 10.
        If InStr(sensou(1), vbCr) > 0 Then
            行数 = 10
        End If

        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .top = RefTop
            .left = 0
            ' Height is lines times pitch plus 10: three heading lines at pitch 35 give 115.
            .height = UBound(sensou) * 行数 + 10
            .width = 630
            .BackColor = w見出し背景色
        End With
        RefTop = pd.top + pd.height
        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            ' Heading lines start 10 below the row top and are stacked one pitch apart by downward
            ' copies.
            .Text1 = sensou(1)

            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .top += 10
            .left += 1
            .height = 行数
        End With
        For i As Integer = 2 To UBound(sensou)
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            pd2.Text1 = sensou(i)
        Next
        sensou = StrList(0).本文
        If sensou.Length <= 1 Then ReDim Preserve sensou(1)

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へコピー, 1)
        With pd

            .NoFrame = False

            .width = printWidth - .left
            .BackColor = Drawing.Color.White
        End With

        ' Body lines start 5 below the row top at the same pitch as the heading, so both columns
        ' share the row height.
        pd2 = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.同位置へコピー, 1)
        With pd2
            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = sensou(1)

            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .top += 5
            .height = 行数
            .BackColor = Drawing.Color.White
        End With
        For i As Integer = 2 To UBound(sensou)
            pd2 = pd2.CellCopy(pd2, pdList, en.印刷セル_コピー方向.下へコピー, 1)
            pd2.Text1 = sensou(i)
        Next

    End Sub


    ''' <summary>
    ''' Prints the GAF row 70 high. It first asks for a page break if two lines no longer fit; the
    ''' break is passed the shared line counter, the page list and RefTop by reference.
    ''' </summary>
    Private Sub Print訪問看護報告書_GAF(ByRef PageNo As Integer, ByRef pdList As List(Of c印刷_Cell), _
                                        ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByVal printWidth As Integer)
        Dim 書き込み可能行数 As Integer
        書き込み可能行数 = Int書き込み可能行数(PageNo)

        Call f_ChangePage_行数指定で改ページ(2, Int1ページ目書き込み行, pdList, ThisBlockPdList, RefTop, PageNo)

        Dim 行数 As Integer = 70 '基本印刷時
        Dim Cell幅 As Integer = 630
        Dim pd As c印刷_Cell
        pd = New c印刷_Cell

        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = "ＧＡＦ" & vbCrLf & "(※月の初日の指定訪問看護時の値を記載)"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .NoFrame = False

            .left = 0
            .top = RefTop
            .height = 行数
            .width = Cell幅
            .BackColor = w見出し背景色
        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.右へコピー, 1)
        With pd

            .width = printWidth - .left
            .BackColor = Color.Transparent

        End With

        pd = pd.CellCopy(pdList, en.印刷セル_コピー方向.同位置へコピー)


        '中を文字で埋める処理
        With pd
            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .NoFrame = True
            Dim str書籍 As String
            Dim str書籍宛名 As String

            ' The value is right-aligned in three characters: "45" becomes " 45", and a longer
            ' value keeps only its last three characters.
            str書籍 = fc.s文字関係.MidRight("   " & GAF尺度判定値, 3)
            ' An unset date equals the default Date value, which prints the blank era placeholder.
            If GAF尺度判定日 = Nothing Then
                str書籍宛名 = "　　　年　月　日"
            Else
                str書籍宛名 = fc.d日付関係.和暦YMD(GAF尺度判定日, False)
            End If
            .Text1 = "　" & str書籍 & "点（" & str書籍宛名 & "）"
        End With
        RefTop = pd.top + pd.height

    End Sub

    ''' <summary>
    ''' Returns False without changes when the requested lines fit in the remaining budget.
    ''' Otherwise it adds them to the counter and calls f_ChangePage_残り行数無しなら改ページ, and if that does
    ''' not break the page it restores the counter and RefTop. With 39 of 40 first-page lines used
    ''' and 2 requested, the remaining 1 is too few, the counter reaches 41 and a new page starts.
    ''' </summary>
    Public Function f_ChangePage_行数指定で改ページ(ByVal i印刷しようとしている行数 As Integer, _
                                      ByRef Int1ページ目書き込み行 As Integer, _
                                      ByRef printDataList As List(Of c印刷_Cell), _
                                     ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), _
                                      ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean
        Dim 書き込み可能行数 As Integer
        書き込み可能行数 = Int書き込み可能行数(Page数)


        ' When the lines exactly fill the remaining budget they still fit: 38 used plus 2
        ' requested returns False.
        If i印刷しようとしている行数 <= 書き込み可能行数 Then Return False

        Dim i現在印刷行数 As Integer
        Dim iRefTop As Integer
        Dim RET改ページしたか As Boolean
        i現在印刷行数 = Int1ページ目書き込み行
        iRefTop = RefTop

        Int1ページ目書き込み行 = Int1ページ目書き込み行 + i印刷しようとしている行数
        RET改ページしたか = f_ChangePage_残り行数無しなら改ページ(Int1ページ目書き込み行, _
                                     printDataList, ThisBlockPdList, RefTop, Page数)
        If RET改ページしたか = False Then
            Int1ページ目書き込み行 = i現在印刷行数
            RefTop = iRefTop
        End If
        Return RET改ページしたか
    End Function
    ''' <summary>
    ''' Starts a new page only when the remaining budget is zero or less. It resets RefTop to 200
    ''' and the counter to 0, advances the page number, stores the finished list in both page
    ''' collections and starts a fresh list that holds one unframed empty cell.
    ''' </summary>
    Public Function f_ChangePage_残り行数無しなら改ページ(ByRef Int1ページ目書き込み行 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean

        Dim 書き込み可能行数 As Integer
        書き込み可能行数 = Int書き込み可能行数(Page数)
        If 書き込み可能行数 > 0 Then Return False
        RefTop = 200

        Int1ページ目書き込み行 = 0
        Page数 = Page数 + 1
        m印刷処理.PrintDataListOfList.Add(printDataList)
        ThisBlockPdList.Add(printDataList)


        printDataList = New List(Of c印刷_Cell)
        Dim p1 As c印刷_Cell
        p1 = New c印刷_Cell
        p1.NoFrame = True
        printDataList.Add(p1)

        Return True
    End Function

    ''' <summary>
    ''' Prints the closing statement, the report date, the office name and the manager line,
    ''' starting 50 below RefTop.
    ''' </summary>
    Private Sub Print訪問看護報告書_実施(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)
        Dim bf() As String
        Dim pd As c印刷_Cell


        pd = New c印刷_Cell
        pdList.Add(pd)
        With pd
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 10
            .Text1 = "上記のとおり、指定訪問看護の実施について報告いたします。"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .NoFrame = True
            .left = 0
            .top = RefTop + 50
            .height = 50
            .width = 1790
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)

        With pd
            ' The report date comes from an ini setting; when it is null a blank date is printed,
            ' and otherwise spaces are put around 年, 月 and 日.
            If mAdo.isNullDate(PropIni.訪問看護計画報告_報告日) Then
                .Text1 = "　　　　年　　月　　日"
            Else
                .Text1 = fc.d日付関係.__和暦YMD_MyDate内部用(PropIni.訪問看護計画報告_報告日, "")
                .Text1 = Replace(.Text1, "年", " 年 ")
                .Text1 = Replace(.Text1, "月", " 月 ")
                .Text1 = Replace(.Text1, "日", " 日 ")
            End If
            .TextAlignH = en.印刷セル_テキスト印刷位置.中央ぞろえ
            .height = 50
            .width = 600
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)
        With pd
            .Text1 = "事 業 所 名"
            .TextAlignH = en.印刷セル_テキスト印刷位置.左ぞろえ
            .top += 30
            .left = 200
            .height = 50
            .width = 1490

        End With

        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)

        With pd

            ' The office name uses the service-76 office when the plan-as-nursing flag is set and
            ' that office key is non-empty, and the service-13 office otherwise; it is wrapped at
            ' 25.
            If 定期巡回随時対応型訪問介護_中黒_看護計画書として作成 AndAlso Not String.IsNullOrEmpty(mCashManager.Get自社情報().自己_PK_事業所_76) Then
                bf = fc.s文字関係.MakeSentence(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_76).GetKobetuMeisyo(76), 25, vbCrLf, False, False)
            Else
                bf = fc.s文字関係.MakeSentence(mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報().自己_PK_事業所_13).GetKobetuMeisyo(13), 25, vbCrLf, False, False)
            End If
            ' Resizing the array to upper bound 2 keeps the second line readable; when it is empty
            ' the name prints on one line, and when it is not the name splits into two 30-high
            ' cells at font 9.
            ReDim Preserve bf(2)

            If "" = bf(2) Then
                .Text1 = "　" & bf(1)
            Else
                .Text1 = ""
                Dim pd8 As c印刷_Cell
                pd8 = pd.CellCopy(pdList, en.印刷セル_コピー方向.同位置へコピー)
                With pd8
                    .FontSet(9, "ＭＳ ゴシック", False, False)
                    .top -= 4
                    .height = 30
                    .Text1 = "　" & bf(1)
                End With
                pd8 = pd8.CellCopy(pdList, en.印刷セル_コピー方向.下へコピー)
                With pd8
                    .Text1 = "　" & bf(2)
                End With
            End If
        End With
        pd = pd.CellCopy(pd, pdList, en.印刷セル_コピー方向.下へコピー, 1)
        With pd
            ' The manager's name is padded with spaces and cut to 30 characters, so "印" always
            ' falls at the same position.
            .Text1 = "管 理 者 氏 名  " & Mid(管理者 & Space(30), 1, 30) & "印"

            .height = 50
            .width = 800
        End With
    End Sub

    ''' <summary>
    ''' Remaining lines on the current page: 40 minus used lines on page 0 and 68 minus used lines
    ''' afterwards; 10 lines used on the first page leave 30, and the result goes negative once the
    ''' budget is passed.
    ''' </summary>
    Private Function Int書き込み可能行数(ByVal Page数 As Integer) As Integer
        If Page数 = 0 Then
            Return 40 - Int1ページ目書き込み行
        Else
            Return Int2ページ目以降行数 - Int1ページ目書き込み行
        End If
    End Function
#End Region

End Class
