''' <summary>
''' Holds one visiting-nursing information-provision record and keeps its destination kind in step
''' with the stored 区分 text. It also lays the record out as printable cells. LoadData_Ado maps 区分 to
''' m情報提供書区分, and SaveData_Ado maps it back. For new records, SaveData_Ado and SaveData_Lock直後 fill
''' in the instruction link, the user and the numbering. The three print methods (general, 様式３ and
''' 様式４) build sections as c複数行 row groups and pass them to m_PrintBody1 or m_PrintBody2. Page
''' position is tracked in the instance field Int1ページ目書き込み行 plus the ByRef Page数 and RefTop. At
''' every page break the finished cell list is appended to PrintDataListOfList and to the method's
''' own page list, and PrintHeader later stamps each collected page with its header and page number.
''' </summary>
Public Class cデータ_提供サービス計画書_訪問看護情報提供書
    Inherits cデータ_基本
    Implements Iデータ_提供サービス計画_訪問看護指示書以降


    ''' <summary>
    ''' Primary key of the record. SaveData_Lock直後 assigns it only for a new record, and Pk_key
    ''' returns it.
    ''' </summary>
    Public PK_情報提供書基準 As Integer            '基準番号
    Public Property _pBase基本情報 As cデータ_提供サービス計画書_基本
    ''' <summary>
    ''' Third part of the printed number, formatted "0#" so 3 prints as "03". For new records it
    ''' comes from Get最大_計画基準番号_改, filtered by user and instruction when _pBase指示書情報 is set.
    ''' </summary>
    Public 情報提供書番号 As Integer           '書類番号
    Public 管理者 As String
    ''' <summary>
    ''' Key of the linked instruction. GetCombodata compares it with each instruction's PK_指示書基準,
    ''' and SaveData_Ado copies it from _pBase指示書情報 on a first save.
    ''' </summary>
    Public FK_指示書基準 As Integer
    ''' <summary>
    ''' Linked instruction object, used only for new records. SaveData_Ado copies its key and number
    ''' and then sets it to Nothing. SaveData_Lock直後 uses its key to scope the document number.
    ''' </summary>
    Public Property _pBase指示書情報 As cデータ_提供サービス計画書_訪問看護指示書
    Public 指示書番号 As Integer
    ''' <summary>
    ''' Overwritten on every save with the currently selected user key. Whichever user is selected
    ''' at save time owns the record.
    ''' </summary>
    Public FK_利用者 As String   '利用者
    Public 利用者_氏名 As String
    Public 作成日 As Date
    Public 作成者 As String
    ''' <summary>
    ''' Report month held as an integer and handed to 西暦YM_Int2Date月初. Integer.MinValue means unset
    ''' and prints as blank placeholders in both GetCombodata and PrintHeader.
    ''' </summary>
    Public 報告対象年月_情報提供 As Integer


    ''' <summary>
    ''' Each of the three numbered disease names is padded to 11 full-width characters on print, and
    ''' 主たる傷病名他 goes on the line after them.
    ''' </summary>
    Public 主たる傷病名１ As String
    Public 主たる傷病名２ As String
    Public 主たる傷病名３ As String
    Public 主たる傷病名他 As String
    Public 病状 As String
    Public ADL_移動 As String
    Public ADL_排泄 As String
    Public ADL_着替 As String
    Public ADL_食事 As String
    Public ADL_入浴 As String
    Public ADL_整容 As String
    ''' <summary>
    ''' Both values print blank when zero. Outside 市町村宛, a zero count drops the bracketed count part
    ''' entirely; see m_Print訪問日数.
    ''' </summary>
    Public 日数_一月の訪問日数 As Integer
    Public 回数_一月の訪問日数 As Integer
    Public 看護の内容 As String
    Public 必要な保健福祉サービス As String
    Public その他特記事項 As String
    ''' <summary>
    ''' These four texts fill the one-line daily-life subsections. The general form uses 食生活, 服薬 and
    ''' 作業, while 様式３ and 様式４ use 家族等 instead of 作業.
    ''' </summary>
    Public 食生活_日常生活 As String
    Public 服薬_日常生活 As String
    Public 作業_日常生活 As String
    Public 家族等_日常生活 As String
    Public 家族等及び介護者の情報 As String
    Public 既往歴 As String
    Public 要介護認定等_その他利用サービス等 As String
    Public 傷病の経過 As String
    Public 看護情報_問題 As String
    Public 看護情報_具体的ケア As String
    Public 医療的ケア等の実施方法及び留意事項 As String
    ''' <summary>
    ''' Single-line destination, printed with 宛先_敬称 only for kinds that are neither school nor
    ''' medical.
    ''' </summary>
    Public 宛先 As String
    ''' <summary>
    ''' Medical-kind destination lines. The 共有先 fields form an extra bracketed line under them.
    ''' </summary>
    Public 宛先_医療機関 As String
    Public 宛先_主治医 As String
    Public 宛先_共有先１ As String
    Public 宛先_共有先２ As String
    ''' <summary>
    ''' School-kind destination lines, used by both 学校宛 and 学校等宛.
    ''' </summary>
    Public 宛先_学校 As String
    Public 宛先_学校担当者 As String
    Public 宛先_敬称 As String
    Public 宛先_共有先_敬称 As String
    ''' <summary>
    ''' Destination kind that drives layout and numbering labels. It is not written directly:
    ''' LoadData_Ado derives it from 区分, and SaveData_Ado writes it back to 区分.
    ''' </summary>
    Public m情報提供書区分 As en訪問看護情報提供書区分
    ''' <summary>
    ''' Stored text form of the kind, holding one of the five enum member names.
    ''' </summary>
    Public 区分 As String

    ''' <summary>
    ''' Heading fill colour, reset at the start of each print method to gray from mBrivariaModule
    ''' when shading is requested, otherwise white.
    ''' </summary>
    Private w見出し背景色 As Color
    ''' <summary>
    ''' Rows used on the current page. The first page starts at 8 to leave room for the header,
    ''' every page break resets it to 0, and each placed section adds its rows.
    ''' </summary>
    Private Int1ページ目書き込み行 As Integer = 0
    ''' <summary>
    ''' Row capacity of every page after the first (the first page has 60). It is also used as a
    ''' fallback when the current page reports no rows left.
    ''' </summary>
    Private Int2ページ目以降行数 As Integer = 65


    ''' <summary>
    ''' Kinds are persisted by member name in 区分. 学校宛 and 学校等宛 print identically: 様式３, letter "学"
    ''' and the school destination block.
    ''' </summary>
    Public Enum en訪問看護情報提供書区分
        市町村宛 = 0
        保健所宛 = 1
        学校宛 = 2
        医療機関宛 = 3
        学校等宛 = 4
    End Enum
    ''' <summary>
    ''' Builds the selector entry. It looks up the linked instruction for its plan and instruction
    ''' numbers, then appends the report month and a one-letter kind code.
    ''' </summary>
    Public Function GetCombodata(ByVal arrayデータ_基本情報() As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal arrayデータ_指示書() As cデータ_提供サービス計画書_訪問看護指示書) As FCLib.cComboData Implements Iデータ_提供サービス計画_訪問看護指示書以降.GetCombodata
        ' Both numbers stay 0 when no instruction in the array matches.
        Dim f計画書番号 As Integer = 0
        Dim f指示書番号 As Integer = 0
        ' Linear search, where the first instruction whose PK_指示書基準 equals FK_指示書基準 wins.
        For Each wデータ In arrayデータ_指示書
            If FK_指示書基準 = wデータ.PK_指示書基準 Then
                f指示書番号 = wデータ.指示書番号
                f計画書番号 = wデータ.計画書番号

                Exit For
            End If
        Next

        Dim MikomiText As String = "No"
        ' With no matching instruction, or a match numbered 0, an item with empty text and an
        ' empty key is returned.
        If f指示書番号 = 0 Then Return New FCLib.cComboData("", "")

        ' An unset month (Integer.MinValue) shows blank year and month slots. Otherwise the
        ' integer month is turned into a date and then into an abbreviated era label.
        Dim wYmText As String = If(Integer.MinValue = 報告対象年月_情報提供, "   年　月", FCLib.fc.d日付関係.和暦年号のみ簡略YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(報告対象年月_情報提供)))
        Dim t区分 As String = ""
        ' 学校宛 and 学校等宛 share "学". Any value outside the five enum members leaves t区分 empty.
        Select Case m情報提供書区分
            Case en訪問看護情報提供書区分.市町村宛
                t区分 = "市"
            Case en訪問看護情報提供書区分.保健所宛
                t区分 = "保"
            Case en訪問看護情報提供書区分.学校宛
                t区分 = "学"
            Case en訪問看護情報提供書区分.学校等宛
                t区分 = "学"
            Case en訪問看護情報提供書区分.医療機関宛
                t区分 = "医"

        End Select


        Dim s As String = MikomiText & Format(FCLib.mAdo.Null2Int(f計画書番号), "0#") & "-" & Format(FCLib.mAdo.Null2Int(f指示書番号), "0#") & "-" & Format(FCLib.mAdo.Null2Int(情報提供書番号), "0#") & " (" & wYmText & ") " & t区分
        ' The item key is the base class's 更新キー, so selecting the entry identifies this record.
        Return New FCLib.cComboData(s, Me.更新キー)

    End Function
    ''' <summary>
    ''' Returns the runtime type, so a derived instance reports its own class rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType
    End Function
    Public ReadOnly Property Pk_key As Integer
        Get
            Return PK_情報提供書基準
        End Get
    End Property

    ''' <summary>
    ''' Default construction binds the record to table T_サービス計画_提供_訪問看護情報提供書 with no item list.
    ''' </summary>
    Public Sub New()
        Call Me.New(Nothing, "T_サービス計画_提供_訪問看護情報提供書")
    End Sub
    ''' <summary>
    ''' After the base constructor, each column name below is handed to ModifyList in turn.
    ''' </summary>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("PK_情報提供書基準")
        ModifyList("情報提供書番号")
        ModifyList("FK_指示書基準")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
        ModifyList("区分")
        ModifyList("宛先")
        ModifyList("報告対象年月_情報提供")

        ' The four disease-name columns are listed separately from the key and destination columns
        ' above.
        ModifyList("主たる傷病名１")
        ModifyList("主たる傷病名２")
        ModifyList("主たる傷病名３")
        ModifyList("主たる傷病名他")

    End Sub

    ''' <summary>
    ''' Runs the base load first. If the base fails it returns False and the kind is not touched.
    ''' </summary>
    Public Overrides Function LoadData_Ado(adoObj As FCLib.cAdo) As Boolean
        If MyBase.LoadData_Ado(adoObj) = False Then Return False

        ' An empty or unrecognised 区分 leaves m情報提供書区分 unchanged, which on a fresh instance is 0,
        ' the 市町村宛 member.
        Select Case 区分
            Case "市町村宛" : m情報提供書区分 = en訪問看護情報提供書区分.市町村宛
            Case "保健所宛" : m情報提供書区分 = en訪問看護情報提供書区分.保健所宛
            Case "学校宛" : m情報提供書区分 = en訪問看護情報提供書区分.学校宛
            Case "学校等宛" : m情報提供書区分 = en訪問看護情報提供書区分.学校等宛
            Case "医療機関宛" : m情報提供書区分 = en訪問看護情報提供書区分.医療機関宛
        End Select

        Return True

    End Function
    ''' <summary>
    ''' Prepares derived columns before delegating to the base save, then refreshes the cached user
    ''' information only when the base save succeeds.
    ''' </summary>
    Public Overrides Function SaveData_Ado(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        '――【ＰＫの参照基準の整備】―――――――――――――――
        If isNew Then
            ' The instruction key and number are copied only when a reference was supplied. The
            ' reference is cleared for every new record either way.
            If Me._pBase指示書情報 IsNot Nothing Then
                Me.FK_指示書基準 = Me._pBase指示書情報.PK_指示書基準
                Me.指示書番号 = Me._pBase指示書情報.指示書番号
            End If
            Me._pBase指示書情報 = Nothing

        End If
        ' The user key and name are refreshed from the current selection and the cache on every
        ' save, new or existing.
        Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        Me.利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei

        ' Reverse of the mapping in LoadData_Ado, so 区分 carries the kind before the base writes
        ' columns. Both Select blocks must list the same five names.
        Select Case Me.m情報提供書区分
            Case en訪問看護情報提供書区分.市町村宛
                区分 = "市町村宛"
            Case en訪問看護情報提供書区分.保健所宛
                区分 = "保健所宛"
            Case en訪問看護情報提供書区分.学校宛
                区分 = "学校宛"
            Case en訪問看護情報提供書区分.学校等宛
                区分 = "学校等宛"
            Case en訪問看護情報提供書区分.医療機関宛
                区分 = "医療機関宛"
        End Select

        ' A failing base save returns False before the manager refresh below.
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False

        ' Refreshes the manager's cached information for this user after a successful write.
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)


        Return True

    End Function


    ''' <summary>
    ''' Numbering step for new records. Existing records keep their key and document number, and the
    ''' method returns True either way.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        ' The filter starts empty, so the primary key is obtained over the whole table with the
        ' True flag.
        Dim w抽出リスト利用者 As String = ""

        '――【基準の参照整備】――――――――――――――――――――――――――――――
        w抽出リスト利用者 = ""      '###2023.04.06
        '「PK_表がある帳票=FK_がある帳票」 と同じカウントをする
        If isNew = True Then
            '基準番号
            Me.PK_情報提供書基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護情報提供書", "PK_情報提供書基準", True, w抽出リスト利用者)
            '基準作成　===============================================================================================================================   
            If Me._pBase指示書情報 Is Nothing Then
                'OK 新規更新なら　select Max  
            Else
                '参照基準は複数個人で使うので、絞込み必須 
                w抽出リスト利用者 = String.Format("[FK_利用者] = '{0}' And [FK_指示書基準] ='{1}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me._pBase指示書情報.PK_指示書基準)
            End If
            ' With a linked instruction, the filter limits the search to rows of the selected user
            ' and that instruction (single quotes doubled inside the SQL literal), so numbering is
            ' per user and instruction. Without one, the filter is empty.
            Me.情報提供書番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_訪問看護情報提供書", "情報提供書番号", False, w抽出リスト利用者)

        End If

        ' Returns True unconditionally, since this step has no failure path of its own.
        Return True

    End Function

    ''' <summary>
    ''' Deletes through the base first. On success it refreshes the manager cache for this record's
    ''' own FK_利用者, not the selected user.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(adoObj As FCLib.cAdo) As Boolean

        If MyBase.DeleteData_Ado(adoObj) = False Then Return False

        'マネージャーの更新
        mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)


        Return True
    End Function

    ''' <summary>
    ''' General layout. 市町村宛 gets an ADL circle grid, care level and 病状, while every other kind gets
    ''' three daily-life subsections and then care level. Visit days and four free-text sections
    ''' follow. printDataList and RefTop come back pointing at the last page's list and position.
    ''' </summary>
    Public Sub PrintJohoteikyosho(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer, ByVal iIsヘッダー印刷なし As Boolean, Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing, Optional ByVal iIs見出し網掛け指定 As Boolean = True)

        ' Set once per call, because every heading cell built below and in the helper printers
        ' reads w見出し背景色.
        If iIs見出し網掛け指定 Then
            w見出し背景色 = mBrivariaModule.mPrintBackColor_Gray
        Else
            w見出し背景色 = Color.White
        End If

        ' Collects every page list produced by this call, in order. The loop at the end numbers
        ' them from 1 in that order.
        Dim pdListOfList As New List(Of List(Of c印刷_Cell))
        Dim GyoListList As New List(Of List(Of m印刷処理.c複数行))
        Dim GyoList As New List(Of m印刷処理.c複数行)
        Dim oText As New m印刷処理.c複数行

        Dim NowTop As Integer '### 2018.09.30 枠無し行追加処理追加
        Dim b改ページ As Boolean
        Dim Page数 As Integer

        '1ページ目 ===========================================================================

        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        ' The heading is wrapped at 7 characters per line.
        oText.見出し = m印刷処理.MakeSentence(" 主たる傷病名", 7, vbCrLf, False)

        Dim 傷病名_連結文字 As String
        傷病名_連結文字 = ""
        ' Padding width in full-width characters. A 3-character name gets 8 full-width spaces, an
        ' empty name gets 11, and a name of 11 or more gets none.
        Dim iLen傷病名 As Integer = 11

        '###2023.03.27 表示内容を改行を含まないように修正 ###
        If "" = 主たる傷病名１ Then
            傷病名_連結文字 = "（１）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名１) Then
            傷病名_連結文字 = "（１）" & 主たる傷病名１ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名１), "　")
        Else
            傷病名_連結文字 = "（１）" & 主たる傷病名１
        End If

        ' Same padding rule for the second name, appended on the same line so the three names form
        ' one row.
        If "" = 主たる傷病名２ Then
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名２) Then
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & 主たる傷病名２ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名２), "　")
        Else
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & 主たる傷病名２
        End If

        If "" = 主たる傷病名３ Then
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名３) Then
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & 主たる傷病名３ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名３), "　")
        Else
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & 主たる傷病名３
        End If

        ' The padded names form the first line and 主たる傷病名他 starts a new line. The whole text is
        ' wrapped at 47 characters.
        oText.本文 = FCLib.fc.s文字関係.MakeSentence(傷病名_連結文字 & vbCrLf & 主たる傷病名他, 47, vbCrLf, False, False) '###2023.04.06 行数の修正

        ' Heading and body are sized to the same 行数, because the body frame in
        ' PrintJohoTeikyosyoBody1 copies the heading frame's height, which is computed from the
        ' heading length.
        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)
        GyoList.Add(oText)



        GyoListList.Add(GyoList)
        ' Page数 0 selects the first-page capacity of 60 in Int書き込み可能行数.
        Page数 = 0
        NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
        ' Eight rows are reserved for the page-one header, leaving 60 - 8 = 52 rows for the body.
        Int1ページ目書き込み行 = 8 '###2023.01.26 追加
        ' With only 8 rows used, the first page still has room, so no break occurs here and RefTop
        ' keeps the caller's starting position.
        b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)
        If b改ページ = False Then
            RefTop = NowTop '### 2018.09.30 枠無し行追加処理追加
        End If
        ' Prints the disease-name section, splitting it across pages if it does not fit in the
        ' remaining rows.
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        '3.病名の後　===============================================
        '要介護度 


        If en訪問看護情報提供書区分.市町村宛 = m情報提供書区分 Then


            NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
            ' The ADL grid counts as 5 rows, and they are reserved before the check so a full page
            ' breaks before the grid is drawn.
            Int1ページ目書き込み行 += 5 '###2023.01.26 追加
            b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)

            ' Fixed-size cells are drawn without row splitting, so only the pre-check above can
            ' move them to a new page.
            m_Print固定行_市町村宛(printDataList, RefTop, printWidth, kd)

            NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
            ' The care-level block counts as 2 rows: heading plus choices.
            Int1ページ目書き込み行 += 2 '###2023.01.26 追加
            b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)

            m_Print要介護度(printDataList, RefTop, printWidth, kd)

            '_________________
            ' 病状
            GyoListList = New List(Of List(Of m印刷処理.c複数行))
            GyoList = New List(Of m印刷処理.c複数行)
            oText = New m印刷処理.c複数行
            ' 病状 is capped at 5 body rows of 36 characters, printed beside its heading frame.
            oText.見出し = m印刷処理.MakeSentence(" 病状・障害　等の状態", 6, vbCrLf, False)
            oText.本文 = 行指定MakeSentence(病状, 36, 5)

            ReDim Preserve oText.見出し(oText.行数)
            ReDim Preserve oText.本文(oText.行数)

            GyoList.Add(oText)
            GyoListList.Add(GyoList)
            m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)
        Else
            'ADLのsummary
            GyoListList = New List(Of List(Of m印刷処理.c複数行))
            GyoList = New List(Of m印刷処理.c複数行)
            oText = New m印刷処理.c複数行
            ' The heading array is sized to index 2 and index 0 is left unused, because printing
            ' starts at index 1. m_PrintBody2 drops the section title at index 1 on continuation
            ' pages.
            ReDim Preserve oText.見出し(2)
            oText.見出し(1) = " 日常生活等の状況"
            oText.見出し(2) = " １　食生活、清潔、排泄、睡眠、生活リズム等について"
            ' The body is 47 characters wide because m_PrintBody2 prints the text row under the
            ' heading at full width instead of beside it.
            oText.本文 = 行指定MakeSentence(食生活_日常生活, 47, 1)
            ReDim Preserve oText.見出し(2)
            GyoList.Add(oText)
            GyoListList.Add(GyoList)
            ' True reserves 3 rows (two heading lines plus one body line) before the section is
            ' placed.
            m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, True)

            GyoListList = New List(Of List(Of m印刷処理.c複数行))
            GyoList = New List(Of m印刷処理.c複数行)
            oText = New m印刷処理.c複数行
            ' The array is trimmed to index 1 so only the first wrapped heading line is kept.
            oText.見出し = m印刷処理.MakeSentence(" ２　服薬等の状況について", 26, vbCrLf, False)
            oText.本文 = 行指定MakeSentence(服薬_日常生活, 47, 1)
            ReDim Preserve oText.見出し(1)
            ReDim Preserve oText.本文(oText.行数)

            GyoList.Add(oText)
            GyoListList.Add(GyoList)
            ' False reserves 2 rows: one heading line and one body line.
            m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)


            GyoListList = New List(Of List(Of m印刷処理.c複数行))
            GyoList = New List(Of m印刷処理.c複数行)
            oText = New m印刷処理.c複数行
            oText.見出し = m印刷処理.MakeSentence(" ３　作業（仕事）、対人関係等について", 26, vbCrLf, False)
            oText.本文 = 行指定MakeSentence(作業_日常生活, 47, 1)
            ReDim Preserve oText.見出し(1)
            ReDim Preserve oText.本文(oText.行数)

            GyoList.Add(oText)
            GyoListList.Add(GyoList)
            m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)

            '要介護度 ============================================================

            NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
            ' In the non-市町村 layout the care level comes after daily life and counts as 2 rows.
            Int1ページ目書き込み行 += 2 '###2023.01.26 追加
            b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)

            m_Print要介護度(printDataList, RefTop, printWidth, kd)
        End If

        NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
        ' The visit-days block also counts as 2 rows and follows both layouts.
        Int1ページ目書き込み行 += 2 '###2023.01.26 追加
        b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)

        m_Print訪問日数(printDataList, RefTop, printWidth, kd)


        Dim iFukushouByoutou_書ける行数 As Integer = 0
        Dim iFukushouByoutou_行数 As Integer = 0

        ' Worked example: on page 0 with 57 rows used, 60 - 57 = 3 rows remain.
        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            ' When nothing is left, the full later-page capacity of 65 stands in, so the section
            ' is sized for a fresh page.
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If

        ' The row count is clamped to 1..5: 3 stays 3, 65 becomes 5, and -2 can't reach here
        ' because of the fallback above.
        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" 家族等及び主な介護者に係る情報", 18, vbCrLf, False)
        ' The clamped count is passed as the row limit for this free-text section.
        oText.本文 = 行指定MakeSentence(家族等及び介護者の情報, 36, iFukushouByoutou_行数)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        ' Recomputed after each section, because printing moved the row counter and possibly
        ' Page数.
        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If

        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" 看護の内容", 6, vbCrLf, False)
        ' Same clamped sizing for 看護の内容, 36 characters wide beside its heading.
        oText.本文 = 行指定MakeSentence(看護の内容, 36, iFukushouByoutou_行数)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If

        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" 必要と考えられる保健福祉サービス", 18, vbCrLf, False)
        ' Same sizing rule for the needed-services text.
        oText.本文 = 行指定MakeSentence(必要な保健福祉サービス, 36, iFukushouByoutou_行数)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)


        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If

        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" その他特記すべき事項", 18, vbCrLf, False)
        ' The last free-text section before the footer.
        oText.本文 = 行指定MakeSentence(その他特記事項, 36, iFukushouByoutou_行数)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        Dim bFooterOnly As Boolean = False
        ' Past 2190 the footer no longer fits. The full page is closed and the footer goes alone
        ' on a new page starting at 210.
        If RefTop >= 2190 Then
            RefTop = 210
            ' The full page is appended to both the global list and this call's page list.
            PrintDataListOfList.Add(printDataList)
            pdListOfList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
            bFooterOnly = True
        Else
            ' The list is added before the footer is drawn. It is the same List object, so the
            ' footer cells still end up on this page.
            pdListOfList.Add(printDataList)
        End If
        Call m_PrintFooter(printDataList, RefTop)
        ' The footer-only page is added here so it also receives a header and page number.
        If bFooterOnly Then pdListOfList.Add(printDataList)

        Dim i As Integer = 1

        ' Each page gets its header. i is the page number, and 1 triggers the first-page-only
        ' parts of PrintHeader.
        For Each pdList1 In pdListOfList
            PrintHeader(kd, printWidth, pdList1, i, 印刷種別, i指示書番号, iIsヘッダー印刷なし, iShiziData)
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' 様式３ layout: disease names, 傷病の経過, three daily-life subsections including 家族等, visit days,
    ''' then 看護の内容, 医療的ケア and その他. It has no care-level or ADL block.
    ''' </summary>
    Public Sub PrintJohoteikyosho_様式３(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer, ByVal iIsヘッダー印刷なし As Boolean, Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing, Optional ByVal iIs見出し網掛け指定 As Boolean = True)

        ' Heading shading chosen per call, as in the other print methods.
        If iIs見出し網掛け指定 Then
            w見出し背景色 = mBrivariaModule.mPrintBackColor_Gray
        Else
            w見出し背景色 = Color.White
        End If

        Dim pdListOfList As New List(Of List(Of c印刷_Cell))
        Dim GyoListList As New List(Of List(Of m印刷処理.c複数行))
        Dim GyoList As New List(Of m印刷処理.c複数行)
        Dim oText As New m印刷処理.c複数行

        Dim NowTop As Integer '### 2018.09.30 枠無し行追加処理追加
        Dim b改ページ As Boolean
        Dim Page数 As Integer

        '1ページ目 ===========================================================================

        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" 主たる傷病名", 7, vbCrLf, False)

        Dim 傷病名_連結文字 As String
        傷病名_連結文字 = ""
        ' Same 11-character padding as the general form.
        Dim iLen傷病名 As Integer = 11

        '###2023.03.27 表示内容を改行を含まないように修正 ###
        If "" = 主たる傷病名１ Then
            傷病名_連結文字 = "（１）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名１) Then
            傷病名_連結文字 = "（１）" & 主たる傷病名１ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名１), "　")
        Else
            傷病名_連結文字 = "（１）" & 主たる傷病名１
        End If

        If "" = 主たる傷病名２ Then
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名２) Then
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & 主たる傷病名２ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名２), "　")
        Else
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & 主たる傷病名２
        End If

        If "" = 主たる傷病名３ Then
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名３) Then
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & 主たる傷病名３ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名３), "　")
        Else
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & 主たる傷病名３
        End If

        ' Names line, then 主たる傷病名他, wrapped at 47 characters.
        oText.本文 = FCLib.fc.s文字関係.MakeSentence(傷病名_連結文字 & vbCrLf & 主たる傷病名他, 47, vbCrLf, False, False) '###2023.04.06 行数の修正

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)
        GyoList.Add(oText)



        GyoListList.Add(GyoList)
        Page数 = 0
        NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
        ' The page-one header reservation of 8 rows is applied again, because this field carries
        ' over from any previous print call.
        Int1ページ目書き込み行 = 8 '###2023.01.26 追加
        b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)
        If b改ページ = False Then
            RefTop = NowTop '### 2018.09.30 枠無し行追加処理追加
        End If
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        '3.病名の後　===============================================
        '傷病の経過 

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" 傷病の経過", 6, vbCrLf, False)
        ' The heading contains 傷病の経過, so PrintJohoTeikyosyoBody1 narrows the heading frame to 250.
        ' The body is limited to 5 rows.
        oText.本文 = 行指定MakeSentence(傷病の経過, 36, 5)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        'ADLのsummary
        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        ReDim Preserve oText.見出し(2)
        oText.見出し(1) = " 日常生活等の状況"
        oText.見出し(2) = " １　食生活、清潔、排泄、睡眠、生活リズム等について"
        ' The first daily-life subsection has a two-line heading and a single body row.
        oText.本文 = 行指定MakeSentence(食生活_日常生活, 47, 1)
        ReDim Preserve oText.見出し(2)
        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        ' True reserves 3 rows so the two-line heading and first body row start together.
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, True)

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" ２　服薬等の状況について", 26, vbCrLf, False)
        oText.本文 = 行指定MakeSentence(服薬_日常生活, 47, 1)
        ReDim Preserve oText.見出し(1)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)

        '家族等について
        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" ３　家族等について", 26, vbCrLf, False)
        ' Where the general form prints 作業_日常生活, this form prints the family text.
        oText.本文 = 行指定MakeSentence(家族等_日常生活, 47, 1)
        ReDim Preserve oText.見出し(1)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)

        '訪問日数 ============================================================

        NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
        ' Visit days count as 2 fixed rows, checked before drawing.
        Int1ページ目書き込み行 += 2 '###2023.01.26 追加
        b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)

        m_Print訪問日数(printDataList, RefTop, printWidth, kd)


        Dim iFukushouByoutou_書ける行数 As Integer = 0
        Dim iFukushouByoutou_行数 As Integer = 0

        ' Same remaining-rows sizing as the general form, with 65 as the fallback on an exhausted
        ' page.
        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If

        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" 看護の内容", 6, vbCrLf, False)
        oText.本文 = 行指定MakeSentence(看護の内容, 36, iFukushouByoutou_行数)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If

        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" 医療的ケア等の実施方法及び留意事項", 18, vbCrLf, False)
        ' Medical-care instructions use the clamped 1..5 row count, 36 characters wide.
        oText.本文 = 行指定MakeSentence(医療的ケア等の実施方法及び留意事項, 36, iFukushouByoutou_行数)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If
        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))
        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" その他特記すべき事項", 18, vbCrLf, False)
        ' The last section before the footer decision.
        oText.本文 = 行指定MakeSentence(その他特記事項, 36, iFukushouByoutou_行数)
        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        Dim bFooterOnly As Boolean = False
        ' Same 2190 threshold as the general form: the footer moves to its own page starting at
        ' 210.
        If RefTop >= 2190 Then
            RefTop = 210
            PrintDataListOfList.Add(printDataList)
            pdListOfList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
            bFooterOnly = True
        Else
            pdListOfList.Add(printDataList)
        End If
        Call m_PrintFooter(printDataList, RefTop)
        If bFooterOnly Then pdListOfList.Add(printDataList)

        Dim ii As Integer = 1

        ' Pages are numbered 1.. in the order they were collected.
        For Each pdList1 In pdListOfList
            PrintHeader(kd, printWidth, pdList1, ii, 印刷種別, i指示書番号, iIsヘッダー印刷なし, iShiziData)
            ii += 1
        Next

    End Sub


    ''' <summary>
    ''' 様式４ (medical) layout: disease names, 既往歴, a care-level block beside a 要介護認定等 section, daily
    ''' life, three nursing-information subsections and その他.
    ''' </summary>
    Public Sub PrintJohoteikyosho_様式４(ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal printWidth As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer, ByVal iIsヘッダー印刷なし As Boolean, Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing, Optional ByVal iIs見出し網掛け指定 As Boolean = True)
        If iIs見出し網掛け指定 Then
            w見出し背景色 = mBrivariaModule.mPrintBackColor_Gray
        Else
            w見出し背景色 = Color.White
        End If

        Dim pdListOfList As New List(Of List(Of c印刷_Cell))
        Dim GyoListList As New List(Of List(Of m印刷処理.c複数行))
        Dim GyoList As New List(Of m印刷処理.c複数行)
        Dim oText As New m印刷処理.c複数行

        Dim NowTop As Integer '### 2018.09.30 枠無し行追加処理追加
        Dim b改ページ As Boolean
        Dim Page数 As Integer

        '1ページ目 ===========================================================================

        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" 主たる傷病名", 7, vbCrLf, False)

        Dim 傷病名_連結文字 As String
        傷病名_連結文字 = ""
        Dim iLen傷病名 As Integer = 11
        '###2023.03.27 表示内容を改行を含まないように修正 ###
        If "" = 主たる傷病名１ Then
            傷病名_連結文字 = "（１）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名１) Then
            傷病名_連結文字 = "（１）" & 主たる傷病名１ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名１), "　")
        Else
            傷病名_連結文字 = "（１）" & 主たる傷病名１
        End If

        If "" = 主たる傷病名２ Then
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名２) Then
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & 主たる傷病名２ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名２), "　")
        Else
            傷病名_連結文字 = 傷病名_連結文字 & "（２）" & 主たる傷病名２
        End If

        If "" = 主たる傷病名３ Then
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & FCLib.fc.s文字関係.RepeatString(iLen傷病名, "　")
        ElseIf iLen傷病名 > Len(主たる傷病名３) Then
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & 主たる傷病名３ & FCLib.fc.s文字関係.RepeatString(iLen傷病名 - Len(主たる傷病名３), "　")
        Else
            傷病名_連結文字 = 傷病名_連結文字 & "（３）" & 主たる傷病名３
        End If

        ' Disease names wrapped at 47 characters, as in the other forms.
        oText.本文 = FCLib.fc.s文字関係.MakeSentence(傷病名_連結文字 & vbCrLf & 主たる傷病名他, 47, vbCrLf, False, False)
        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)

        Page数 = 0

        NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
        ' The page-one header reservation is reset for this call.
        Int1ページ目書き込み行 = 8 '###2023.01.26 追加
        b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)
        If b改ページ = False Then
            RefTop = NowTop '### 2018.09.30 枠無し行追加処理追加
        End If

        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)
        '3.病名の後　===============================================
        '既往歴 
        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" 既往歴", 6, vbCrLf, False)
        ' 既往歴 is limited to 3 rows, and its heading frame is narrowed to 250 by
        ' PrintJohoTeikyosyoBody1.
        oText.本文 = 行指定MakeSentence(既往歴, 36, 3)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        ' Seven free rows are required for the care-level cells plus the 要介護認定等 section. With
        ' fewer, the page breaks first.
        b改ページ = f_ChangePage_行数指定で改ページ(i印刷しようとしている行数:=7, Int1ページ目書き込み行:=Int1ページ目書き込み行, printDataList:=printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)

        NowTop = RefTop '### 2018.09.30 枠無し行追加処理追加
        ' The care-level rows are counted as 2 before the usual empty-page check.
        Int1ページ目書き込み行 += 2 '###2023.01.26 追加
        b改ページ = f_ChangePage_複数行対応でない項目(Int1ページ目書き込み行, printDataList, ThisBlockPdList:=pdListOfList, RefTop:=RefTop, Page数:=Page数)

        ' Draws the care-level and その他 headings in the right-hand area starting at left 250.
        m_Print要介護度等その他あり(printDataList, RefTop, printWidth, kd, Page数)
        ' RefTop is rewound to the top of the care-level cells, so the next section starts at the
        ' same height and its narrow heading sits to their left.
        RefTop = NowTop

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        oText.見出し = m印刷処理.MakeSentence(" 要介護認定等", 8, vbCrLf, False)
        ' Four leading blank lines let the body text start below the care-level cells drawn in the
        ' same area. The 要介護認定等 heading also narrows the frame to 250.
        oText.本文 = 行指定MakeSentence(vbCrLf & vbCrLf & vbCrLf & vbCrLf & 要介護認定等_その他利用サービス等, 36, 5)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        'ADLのsummary
        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        ReDim Preserve oText.見出し(2)
        oText.見出し(1) = " 日常生活等の状況"
        ' Heading wording differs slightly from the other forms, but the title line still contains
        ' 日常生活等の状況 so continuation pages drop it.
        oText.見出し(2) = " １　食生活、清潔、排泄、睡眠、生活リズム等"
        oText.本文 = 行指定MakeSentence(食生活_日常生活, 47, 1)
        ReDim Preserve oText.見出し(2)
        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, True)

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" ２　服薬等の状況", 26, vbCrLf, False)
        oText.本文 = 行指定MakeSentence(服薬_日常生活, 47, 1)
        ReDim Preserve oText.見出し(1)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" ３　家族、主な介護者等", 26, vbCrLf, False)
        oText.本文 = 行指定MakeSentence(家族等_日常生活, 47, 1)
        ReDim Preserve oText.見出し(1)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)

        Dim iFukushouByoutou_書ける行数 As Integer = 0
        Dim iFukushouByoutou_行数 As Integer = 0

        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If

        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行

        '看護情報_問題
        '看護情報_具体的ケア
        ReDim Preserve oText.見出し(2)
        ' The section title 看護に関する情報 is dropped by m_PrintBody2 when the subsection continues on a
        ' later block.
        oText.見出し(1) = " 看護に関する情報"
        oText.見出し(2) = " １　看護上の問題等"

        oText.本文 = 行指定MakeSentence(看護情報_問題, 47, 1)

        ReDim Preserve oText.見出し(2)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)


        ' True reserves 3 rows for the two-line heading plus the first body row.
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, True)

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" ２　看護の内容", 26, vbCrLf, False)
        ' Here 看護の内容 is a one-row, 47-character subsection under its heading, not a side-by-side
        ' section.
        oText.本文 = 行指定MakeSentence(看護の内容, 47, 1)
        ReDim Preserve oText.見出し(1)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)

        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" ３　具体的ケア方法における留意点、継続すべき看護等", 26, vbCrLf, False)
        ' Care-method notes form the third nursing subsection.
        oText.本文 = 行指定MakeSentence(看護情報_具体的ケア, 47, 1)
        ReDim Preserve oText.見出し(1)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody2(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数, False)


        iFukushouByoutou_書ける行数 = Int書き込み可能行数(Page数)
        If 0 >= iFukushouByoutou_書ける行数 Then
            iFukushouByoutou_書ける行数 = Int2ページ目以降行数
        End If
        iFukushouByoutou_行数 = Math.Min(5, Math.Max(1, iFukushouByoutou_書ける行数))
        GyoListList = New List(Of List(Of m印刷処理.c複数行))
        GyoList = New List(Of m印刷処理.c複数行)
        oText = New m印刷処理.c複数行
        oText.見出し = m印刷処理.MakeSentence(" その他", 18, vbCrLf, False)
        ' その他 reuses その他特記事項 with the clamped 1..5 row count.
        oText.本文 = 行指定MakeSentence(その他特記事項, 36, iFukushouByoutou_行数)

        ReDim Preserve oText.見出し(oText.行数)
        ReDim Preserve oText.本文(oText.行数)

        GyoList.Add(oText)
        GyoListList.Add(GyoList)
        m_PrintBody1(GyoListList, printWidth, printDataList, pdListOfList, RefTop, Page数)

        Dim bFooterOnly As Boolean = False
        ' Footer placement rule is the same as in the other two layouts.
        If RefTop >= 2190 Then
            RefTop = 210
            PrintDataListOfList.Add(printDataList)
            pdListOfList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
            bFooterOnly = True
        Else
            pdListOfList.Add(printDataList)
        End If
        Call m_PrintFooter(printDataList, RefTop)
        If bFooterOnly Then pdListOfList.Add(printDataList)

        Dim ii As Integer = 1

        For Each pdList1 In pdListOfList
            PrintHeader(kd, printWidth, pdList1, ii, 印刷種別, i指示書番号, iIsヘッダー印刷なし, iShiziData)
            ii += 1
        Next

    End Sub

    ''' <summary>
    ''' Draws the two footer note lines as frameless cells from RefTop. RefTop is not advanced.
    ''' </summary>
    Private Sub m_PrintFooter(ByVal printdataList As List(Of c印刷_Cell), ByRef RefTop As Integer)

        Dim PrintPdItem As New c印刷_Cell
        printdataList.Add(PrintPdItem)
        With PrintPdItem
            .NoFrame = True
            .top = RefTop
            .left = 0
            .height = 45
            .Text1 = "【記入上の注意】"
        End With


        ' The second note is a CellCopy of the first cell, so it inherits its frameless style and
        ' height.
        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, printdataList)
        With PrintPdItem
            .Text1 = "１　必要が有る場合には、続紙に記載して添付すること。"
        End With


    End Sub

    ''' <summary>
    ''' Places side-by-side heading and body sections. Row groups are split into page blocks by the
    ''' library splitter, a new page is opened for every block after the first, and each row group
    ''' is drawn through PrintJohoTeikyosyoBody1.
    ''' </summary>
    Private Sub m_PrintBody1(ByVal iGyoList As List(Of List(Of m印刷処理.c複数行)),
        ByVal printWidth As Integer,
        ByRef printDataList As List(Of c印刷_Cell),
        ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
        ByRef RefTop As Integer,
        ByRef Page数 As Integer)

        Dim 今のページ書ける行数 As Integer
        Dim iは改ページしたばかりということ As Boolean

        今のページ書ける行数 = Int書き込み可能行数(Page数)
        ' The flag is true when the current page has no rows left.
        iは改ページしたばかりということ = (今のページ書ける行数 <= 0)

        Dim oBodyPrintGyoList As New List(Of List(Of List(Of m印刷処理.c複数行)))
        ' Splits the groups using the rows left on the current page first, then 65 per following
        ' page.
        oBodyPrintGyoList = m印刷処理.ChangePageList_訪問看護計画書専用(iGyoList, Int書き込み可能行数(Page数), Int2ページ目以降行数, True) '###2023.03.27 見出し行が重複している問題に対応

        Dim iPrint単位NO As Integer = 0
        For Each oBlockGyoList As List(Of List(Of m印刷処理.c複数行)) In oBodyPrintGyoList

            iPrint単位NO += 1
            ' When the page had no room, the first block is consumed without drawing and the flag
            ' is cleared. The next block then opens a new page as usual.
            If iは改ページしたばかりということ Then
                iは改ページしたばかりということ = False 'フラグ操作
            Else
                ' Blocks after the first start a new page: top 210, row counter 0, Page数 + 1, and
                ' the finished list is appended to both collections.
                If iPrint単位NO <> 1 Then
                    RefTop = 210
                    Int1ページ目書き込み行 = 0  '###2023.01.26 追加
                    Page数 += 1
                    PrintDataListOfList.Add(printDataList)
                    ThisBlockPdList.Add(printDataList)
                    printDataList = New List(Of c印刷_Cell)
                End If

                Dim iBlock内行NO As Integer = 0 '###2023.04.06
                For Each oPrintGyoList As List(Of m印刷処理.c複数行) In oBlockGyoList

                    iBlock内行NO += 1
                    ' The row counter grows by the group's 行数 before drawing, so the next capacity
                    ' check sees it.
                    Int1ページ目書き込み行 += oPrintGyoList(0).行数

                    ' The block number and in-block row number are passed through to the drawing
                    ' routine.
                    PrintJohoTeikyosyoBody1(iPrint単位NO, printDataList, RefTop, oPrintGyoList, iBlock内行NO, printWidth)
                Next
            End If

        Next

    End Sub

    ''' <summary>
    ''' Places stacked sections, with the heading row above a full-width body. It pre-checks room,
    ''' splits vertically into page blocks, and trims repeated section titles on continuation
    ''' blocks.
    ''' </summary>
    Private Sub m_PrintBody2(ByVal iGyoList As List(Of List(Of m印刷処理.c複数行)),
            ByVal printWidth As Integer,
            ByRef printDataList As List(Of c印刷_Cell),
            ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)),
            ByRef RefTop As Integer,
            ByRef Page数 As Integer,
            Optional ByVal is最低3行印刷する As Boolean = False)

        Dim 行数加算 As Integer = 2
        ' Subsections with a two-line heading need 3 rows, others 2.
        If is最低3行印刷する Then 行数加算 = 3
        ' Breaks the page first when fewer rows remain than the subsection's minimum.
        Dim binsatuahuteikyosyo As Boolean = f_ChangePage_行数指定で改ページ(i印刷しようとしている行数:=行数加算, Int1ページ目書き込み行:=Int1ページ目書き込み行, printDataList:=printDataList, ThisBlockPdList:=ThisBlockPdList, RefTop:=RefTop, Page数:=Page数) '###2023.01.26 改ページ時の1行目は介護認定情報が来る必要アリ

        Dim oBlock行数合計ListList As New List(Of List(Of List(Of m印刷処理.c複数行)))

        '－－－－－－－－－
        Dim 各ページ書込み可能行数 As Integer = Int書き込み可能行数(Page数)
        ' The capacity is read after the pre-check, so a break just taken gives the full
        ' later-page capacity.
        oBlock行数合計ListList = m印刷処理.ChangePageList_Vertical_訪問看護計画書専用(iGyoList, 各ページ書込み可能行数, Int2ページ目以降行数, True) '###2023.01.26 訪問看護対応

        Dim iPrint単位NO As Integer = 0
        For Each oBlock行数合計ListList1 As List(Of List(Of m印刷処理.c複数行)) In oBlock行数合計ListList

            iPrint単位NO += 1
            ' Every block after the first starts a new page with the same resets as m_PrintBody1.
            If iPrint単位NO <> 1 Then
                RefTop = 210
                Int1ページ目書き込み行 = 0  '###2023.01.26 追加
                Page数 += 1
                PrintDataListOfList.Add(printDataList)
                ThisBlockPdList.Add(printDataList)
                printDataList = New List(Of c印刷_Cell)
            End If


            '=============================================

            Dim iBlock内行NO As Integer = 0 '###2023.04.06
            For Each oPrintGyoList As List(Of m印刷処理.c複数行) In oBlock行数合計ListList1

                iBlock内行NO += 1
                Dim b行数を加算する As Boolean = False
                If oPrintGyoList(0).見出し IsNot Nothing Then

                    If oPrintGyoList(0).見出し.Length > 1 Then
                        If iPrint単位NO >= 2 Then
                            If 0 < InStr(oPrintGyoList(0).見出し(1), "日常生活等の状況") Then
                                If oPrintGyoList(0).見出し.Length > 2 Then
                                    oPrintGyoList(0).見出し(1) = oPrintGyoList(0).見出し(2)
                                    ReDim Preserve oPrintGyoList(0).見出し(1)
                                End If
                            End If
                            If 0 < InStr(oPrintGyoList(0).見出し(1), "看護に関する情報") Then
                                If oPrintGyoList(0).見出し.Length > 2 Then
                                    oPrintGyoList(0).見出し(1) = oPrintGyoList(0).見出し(2)
                                    ReDim Preserve oPrintGyoList(0).見出し(1)
                                End If
                            End If
                        End If
                        '##2023.03.27 修正：一旦全て通す
                        Int1ページ目書き込み行 += oPrintGyoList(0).見出し.Length - 1 '###2023.01.26 追加
                        ' Heading lines start at index 1, so Length - 1 rows are added. A
                        ' 3-element heading adds 2.
                        b行数を加算する = True
                    End If
                End If
                If oPrintGyoList(0).本文 IsNot Nothing Then
                    If oPrintGyoList(0).本文.Length > 1 Then
                        ' Body rows are counted the same way, skipping index 0.
                        Int1ページ目書き込み行 += oPrintGyoList(0).本文.Length - 1 '###2023.01.26 追加
                        b行数を加算する = True
                    End If
                End If

                ' Groups with neither a heading line nor a body line beyond index 0 are skipped.
                If b行数を加算する Then
                    Call PrintJohoTeikyoshoBody2(iPrint単位NO, printDataList, RefTop, oPrintGyoList, iBlock内行NO, printWidth)
                End If

            Next
        Next

    End Sub


    ''' <summary>
    ''' Draws the 市町村宛 ADL grid: a full-width heading, then six items in two columns of three
    ''' 35-high rows. Each item gets a circle cell positioned on the chosen answer, and two framing
    ''' boxes enclose the columns.
    ''' </summary>
    Private Sub m_Print固定行_市町村宛(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, ByVal printWidth As Integer, ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護)

        Dim PrintPdItem As New c印刷_Cell
        pdList.Add(PrintPdItem)
        Dim pdCircle As c印刷_Cell
        Dim pFrame1 As c印刷_Cell

        With PrintPdItem
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " 日常生活活動（ＡＤＬ）の状況（該当する事項に○）"
            .TextAlignH = 0
            .NoFrame = False
            .left = 0
            .top = Reftop
            .height = 50
            .width = printWidth
            .BackColor = w見出し背景色
        End With

        Dim i項目左端 As Integer = 0

        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        With PrintPdItem
            .Text1 = " 移動　自立　・ 一部介助　・ 全面介助"
            .NoFrame = True
            ' The left column's x position is saved so later rows, which are copied from
            ' right-column cells, can return to it.
            i項目左端 = .left
            .height = 35
            ' Each item takes half the width, so two items share a row.
            .width = printWidth / 2
            .BackColor = Color.White
        End With
        ' The circle cell is a copy at the same position whose left edge is moved onto the chosen
        ' word.
        pdCircle = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdCircle
            .TextAlignH = 1
            .WithCircle = 20
            ' Left-column circle positions: 自立 120, 一部介助 300, 全面介助 500. Any other value, including
            ' empty, sets WithCircle to 0.
            Select Case ADL_移動
                Case "自立"
                    .left = 120
                Case "一部介助"
                    .left = 300
                Case "全面介助"
                    .left = 500
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With

        Dim i次の段Top As Integer = 0
        ' The right-column item is copied rightward from the left-column item, not from the circle
        ' cell.
        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.右)
        With PrintPdItem
            .TextAlignH = 0
            .Text1 = " 食事　自立　・ 一部介助　・ 全面介助"

            ' The first row's top is kept so the frames drawn below can start there.
            i次の段Top = .top
        End With
        pdCircle = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdCircle
            .TextAlignH = 1
            .WithCircle = 20
            ' Right-column circle positions are 1050, 1250 and 1450 for the same three answers.
            Select Case ADL_食事
                Case "自立"
                    .left = 1050
                Case "一部介助"
                    .left = 1250
                Case "全面介助"
                    .left = 1450
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With

        ' The copy is taken from the right-column cell, so left is reset to the left column's
        ' edge.
        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        With PrintPdItem
            .left = i項目左端
            .TextAlignH = 0
            .Text1 = " 排泄　自立　・ 一部介助　・ 全面介助"
        End With
        pdCircle = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdCircle
            .TextAlignH = 1
            .WithCircle = 20
            Select Case ADL_排泄
                Case "自立"
                    .left = 120
                Case "一部介助"
                    .left = 300
                Case "全面介助"
                    .left = 500
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With


        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.右)
        With PrintPdItem
            .TextAlignH = 0
            .Text1 = " 入浴　自立　・ 一部介助　・ 全面介助"
        End With
        pdCircle = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdCircle
            .TextAlignH = 1
            .WithCircle = 20
            Select Case ADL_入浴
                Case "自立"
                    .left = 1050
                Case "一部介助"
                    .left = 1250
                Case "全面介助"
                    .left = 1450
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With

        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        With PrintPdItem
            .left = i項目左端
            .TextAlignH = 0
            .Text1 = " 着替　自立　・ 一部介助　・ 全面介助"
        End With
        pdCircle = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdCircle
            .TextAlignH = 1
            .WithCircle = 20
            Select Case ADL_着替
                Case "自立"
                    .left = 120
                Case "一部介助"
                    .left = 300
                Case "全面介助"
                    .left = 500
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With


        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.右)
        With PrintPdItem
            .TextAlignH = 0
            .Text1 = " 整容　自立　・ 一部介助　・ 全面介助"
        End With
        pdCircle = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdCircle
            .TextAlignH = 1
            .WithCircle = 20
            Select Case ADL_整容
                Case "自立"
                    .left = 1050
                Case "一部介助"
                    .left = 1250
                Case "全面介助"
                    .left = 1450
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With


        ' Both frames start at the first ADL row and are drawn with NoFrame False to enclose each
        ' column.
        pFrame1 = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pFrame1
            .top = i次の段Top
            .left = i項目左端
            .NoFrame = False
            ' 105 = 3 rows × 35, covering the three item rows of one column.
            .height = 105
        End With
        pFrame1 = pFrame1.CellCopy(pFrame1, pdList, FCLib.en.印刷セル_コピー方向.右)
        With pFrame1
            .top = i次の段Top
            .NoFrame = False

            .height = 105
        End With

        ' RefTop moves to the bottom of the last item, the end of the grid.
        Reftop = (PrintPdItem.top + PrintPdItem.height)

    End Sub
    ''' <summary>
    ''' Draws the care-level heading, the fixed list of choices and a circle over the level from
    ''' kd.要介護度, across the full width.
    ''' </summary>
    Private Sub m_Print要介護度(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, ByVal printWidth As Integer, ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護)

        Dim PrintPdItem As New c印刷_Cell
        pdList.Add(PrintPdItem)
        With PrintPdItem
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " 要介護認定の状況（該当する事項に○）"
            .TextAlignH = 0
            .NoFrame = False
            .top = Reftop
            .left = 0
            .height = 50
            .width = printWidth
            .BackColor = w見出し背景色
        End With


        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        With PrintPdItem
            .Text1 = "　 自立　　要支援　（１　 　２）　要介護　（１　 　２　 　３　 　４　 　５）"
            .height = 50
            .width = printWidth
            .BackColor = Color.White
        End With

        ' 要介護認定の状況 丸印
        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With PrintPdItem
            .NoFrame = True
            .width = 50
            .WithCircle = 24
            .TextAlignH = 1
            ' Example: 要介護３ puts the circle at 875 + 70 = 945. 自立 and 非該当 share 70. Unknown levels
            ' get WithCircle 0.
            Select Case kd.要介護度
                Case "自立", "非該当"
                    .left = 40 + 30
                Case "要支援１"
                    .left = 270 + 70
                Case "要支援２"
                    .left = 385 + 70
                Case "要介護１"
                    .left = 645 + 70
                Case "要介護２"
                    .left = 760 + 70
                Case "要介護３"
                    .left = 875 + 70
                Case "要介護４"
                    .left = 980 + 70
                Case "要介護５"
                    .left = 1105 + 70
                Case Else
                    .WithCircle = 0

            End Select
        End With

        ' The circle cell copies the choices row's position and height, so this is the bottom of
        ' the choices row.
        Reftop = PrintPdItem.top + PrintPdItem.height
    End Sub
    ''' <summary>
    ''' Variant for 様式４: the same care-level block shifted into the area right of x 250, followed by
    ''' a 40-high "その他" heading. RefTop ends below that heading.
    ''' </summary>
    Private Sub m_Print要介護度等その他あり(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, ByVal printWidth As Integer, ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護, ByRef Page数 As Integer)

        Dim PrintPdItem As New c印刷_Cell
        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.右)

        pdList.Add(PrintPdItem)
        With PrintPdItem
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " 要介護認定の状況（該当する事項に○）"
            .TextAlignH = 0
            .NoFrame = False
            .top = Reftop
            .left = 250
            .height = 50
            ' The width is reduced by the 250 offset so the block still ends at the right margin.
            .width = printWidth - 250
            .BackColor = w見出し背景色
        End With


        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        With PrintPdItem
            .Text1 = "　 自立　　要支援　（１　 　２）　要介護　（１　 　２　 　３　 　４　 　５）"
            .height = 50
            .width = printWidth - 250
            .BackColor = Color.White
        End With

        ' 要介護認定の状況 丸印
        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With PrintPdItem
            .NoFrame = True
            .width = 50
            .WithCircle = 24
            .TextAlignH = 1
            ' Offsets are 200 higher than the full-width version plus 120. For example, 要介護３ is
            ' 1075 + 120 = 1195.
            Select Case kd.要介護度
                Case "自立", "非該当"
                    .left = 200 + 120
                Case "要支援１"
                    .left = 470 + 120
                Case "要支援２"
                    .left = 585 + 120
                Case "要介護１"
                    .left = 845 + 120
                Case "要介護２"
                    .left = 960 + 120
                Case "要介護３"
                    .left = 1075 + 120
                Case "要介護４"
                    .left = 1180 + 120
                Case "要介護５"
                    .left = 1305 + 120
                Case Else
                    .WithCircle = 0

            End Select
        End With

        ' Advanced here so the その他 heading starts directly under the choices row.
        Reftop = PrintPdItem.top + PrintPdItem.height

        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        pdList.Add(PrintPdItem)
        With PrintPdItem
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " その他（利用しているサービス等）"
            .TextAlignH = 0
            .NoFrame = False
            .top = Reftop
            .left = 250
            .height = 40
            .width = printWidth - 250
            .BackColor = w見出し背景色
        End With

        ' Final RefTop is the bottom of the その他 heading. The caller rewinds it to lay the 要介護認定等
        ' section alongside.
        Reftop = PrintPdItem.top + PrintPdItem.height
    End Sub

    ''' <summary>
    ''' Draws the visit-days heading and a right-aligned value line. The value format depends on the
    ''' kind.
    ''' </summary>
    Private Sub m_Print訪問日数(ByRef pdList As List(Of c印刷_Cell), ByRef Reftop As Integer, ByVal printWidth As Integer, ByVal kd As cデータ_提供サービス計画書_基本情報_訪問看護)

        Dim PrintPdItem As New c印刷_Cell
        pdList.Add(PrintPdItem)
        With PrintPdItem
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .Text1 = " １月当たりの訪問日数（訪問看護療養費明細書の実日数を記入すること）"
            .TextAlignH = 0
            .NoFrame = False
            .left = 0
            .top = Reftop
            .height = 50
            .width = printWidth
            .BackColor = w見出し背景色
        End With


        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        With PrintPdItem
            ' TextAlignH 2 is used for the value line, unlike the 0 used for headings.
            .TextAlignH = 2
            ' For 市町村宛 both parts always print. Days 8 and count 0 give "8 日 （ 回）".
            If en訪問看護情報提供書区分.市町村宛 = m情報提供書区分 Then
                .Text1 = CStr(IIf(0 = FCLib.mAdo.Null2Int(日数_一月の訪問日数), "", 日数_一月の訪問日数)) & " 日 （" &
                    CStr(IIf(0 = FCLib.mAdo.Null2Int(回数_一月の訪問日数), "", 回数_一月の訪問日数)) & " 回）"

            Else
                ' For other kinds a zero count drops the bracket. Days 8 and count 0 give "8 日 ",
                ' while 8 and 10 give "8 日 （10 回）".
                If 0 = FCLib.mAdo.Null2Int(回数_一月の訪問日数) Then
                    .Text1 = CStr(IIf(0 = FCLib.mAdo.Null2Int(日数_一月の訪問日数), "", 日数_一月の訪問日数)) & " 日 "
                Else
                    .Text1 = CStr(IIf(0 = FCLib.mAdo.Null2Int(日数_一月の訪問日数), "", 日数_一月の訪問日数)) & " 日 （" &
                        CStr(IIf(0 = FCLib.mAdo.Null2Int(回数_一月の訪問日数), "", 回数_一月の訪問日数)) & " 回）"
                End If
            End If
            .BackColor = Color.White
        End With
        Reftop = PrintPdItem.top + PrintPdItem.height
    End Sub
    ''' <summary>
    ''' Adds per-page header cells: form number, creator block, page-one destination, station and
    ''' doctor details, and the page number at the bottom.
    ''' </summary>
    Private Sub PrintHeader(kd As cデータ_提供サービス計画書_基本情報_訪問看護, printWidth As Integer, ByRef pdList As List(Of c印刷_Cell), PageNo As Integer, ByVal 印刷種別 As Integer, ByVal i指示書番号 As Integer, ByVal iIsヘッダー印刷なし As Boolean, Optional ByVal iShiziData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)

        Dim b1ページ目 As Boolean
        b1ページ目 = PageNo = 1
        Dim 印刷種別共通か As Integer
        ' 印刷種別 values 1, 2 and 3 all map to 1; anything else maps to 0.
        If 印刷種別 = 1 OrElse 印刷種別 = 2 Then
            印刷種別共通か = 1 'CASE当てはまり
        ElseIf 印刷種別 = 3 Then
            印刷種別共通か = 1 'CASE当てはまり
        Else
            印刷種別共通か = 0 'CASEあてはまらない
        End If


        Dim iLeftImaanoTop As Integer
        ' Boolean And Integer: True converts to -1, and -1 And 1 = 1, which is nonzero. So this
        ' holds only on page 1 with 印刷種別 1 to 3, which gets the trifold guide and a top of 350.
        If (b1ページ目 And 印刷種別共通か) Then
            mBrivariaModule.Print三つ折り線ガイド(printWidth, pdList)
            iLeftImaanoTop = 350
        Else
            If PageNo = 1 Then
                iLeftImaanoTop = 150 + 50
            Else
                iLeftImaanoTop = 90 + 50
            End If
        End If
        Dim pdItem, pdFrame, pdItem2 As c印刷_Cell


        ' The form-number label prints only when the initial setting 医療看護_情報提供書_様式番号 is on.
        If mCashManager.m初期値情報.医療看護_情報提供書_様式番号 = True Then
            '様式番号（市町村宛）

            pdItem = New c印刷_Cell
            pdList.Add(pdItem)
            With pdItem
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .FontSet(9, "ＭＳ ゴシック")
                .TextAlignH = 0
                .left = 15
                ' The label moves up by 50, to 25, when the header block is suppressed.
                If iIsヘッダー印刷なし Then
                    .top = 75 - 50 '枠無し行印刷行追加時
                Else
                    .top = 75
                End If

                .width = 50
                ' 学校宛 and 学校等宛 both label 様式３. 市町村宛 is 様式１, 保健所宛 様式２, and 医療機関宛 様式４.
                If m情報提供書区分 = en訪問看護情報提供書区分.市町村宛 Then
                    .Text1 = "様式１"
                ElseIf m情報提供書区分 = en訪問看護情報提供書区分.保健所宛 Then
                    .Text1 = "様式２"
                ElseIf m情報提供書区分 = en訪問看護情報提供書区分.学校宛 OrElse m情報提供書区分 = en訪問看護情報提供書区分.学校等宛 Then
                    .Text1 = "様式３"
                ElseIf m情報提供書区分 = en訪問看護情報提供書区分.医療機関宛 Then
                    .Text1 = "様式４"

                End If

            End With
        End If


        '##############################################

        If iIsヘッダー印刷なし Then
        Else
            ' The out-of-frame creation date line appears only when that print setting holds a
            ' non-null date.
            If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) = False Then
                pdItem = New c印刷_Cell
                pdList.Add(pdItem)
                With pdItem
                    .FontName = "ＭＳ ゴシック"
                    .Fontsize = 9
                    .FontBold = False
                    If FCLib.mAdo.isNullDate(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日) Then
                        .Text1 = " 作成年月日　　　　年　　月　　　日"
                    Else
                        .Text1 = " 作成年月日　" & FCLib.fc.d日付関係.和暦YMD(FCLib.PropRes.印刷設定_居宅サービス計画_枠外作成年月日, False)
                    End If
                    .TextAlignH = 0
                    .width = 500
                    .left = 0
                    .top = 0
                    .height = 50

                End With
            End If

            ' Right-hand header column at x 1300: user, number, creation date, creator and target
            ' month. Each is a copy of the previous cell.
            pdItem = New c印刷_Cell
            pdList.Add(pdItem)
            With pdItem
                .NoFrame = True
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .TextAlignH = 0

                .left = 1300

                Dim iYOKO利用者 As Integer = .left
                ' The user line follows the trifold offset on qualifying first pages, and sits at
                ' the top otherwise.
                If (b1ページ目 And 印刷種別共通か) Then

                    .top = iLeftImaanoTop + 20
                Else
                    '枠無しtop_改ページor1page
                    .top = 0 - 0
                End If
                .height = 30
                .width = 50


                .Text1 = "利用者" & ":"
                ' The name may be masked according to the ini privacy option before "様" is
                ' appended.
                Dim sSimei As String = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, mCashManager.Get利用者情報(FK_利用者).simei)
                sSimei = append敬称_様など(sSimei, "様")

                ' The name is drawn in a fixed single-line frame starting 120 to the right of the
                ' label.
                pdFrame = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pdItem, sSimei, 0, 0, 0, .left + 120, printWidth - .left - 120)
            End With


            ' Example: plan 1, instruction 2 and document 3 print "No.  01 - 02 - 03".
            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .Text1 = "No." & Space(2) &
                    Format(kd.計画書番号, "0#") & Space(1) & "-" & Space(1) &
                    Format(i指示書番号, "0#") & Space(1) & "-" & Space(1) &
                    Format(情報提供書番号, "0#")
            End With

            pdItem = pdItem.CellCopy(pdItem, pdList)

            With pdItem
                ' A null creation date leaves only the label.
                If FCLib.mAdo.isNullDate(作成日) = False Then
                    .Text1 = "作成日:" & FCLib.fc.d日付関係.和暦YMD(作成日, False)
                Else
                    .Text1 = "作成日:"
                End If

            End With

            pdItem = pdItem.CellCopy(pdItem, pdList)

            With pdItem
                .Text1 = "作成者:"

            End With

            Abstract提供サービス計画書_印刷_訪問看護.s_Print右上のヘッダー情報_作成者(pdItem, pdList, 作成者)

            pdItem = pdItem.CellCopy(pdItem, pdList)

            With pdItem
                ' The target month prints in era form, and an unset month (Integer.MinValue)
                ' leaves only the label.
                If Integer.MinValue <> 報告対象年月_情報提供 Then
                    .Text1 = "対象年月:" & FCLib.fc.d日付関係.和暦YM(FCLib.fc.d日付関係.西暦YM_Int2Date月初(報告対象年月_情報提供), False)
                Else
                    .Text1 = "対象年月:"
                End If
            End With

        End If

        ' The destination block appears on page 1 only, starting from a cell at top 100 and left
        ' 800.
        If 1 = PageNo Then
            pdItem = New c印刷_Cell
            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .top = 100
                .height = 30
                .left = 800
                .NoFrame = True
                .TextAlignH = 1
            End With

            Dim sXieSaki As String
            Dim sXieSaki2 As String
            Dim 列数 As Integer = 10
            sXieSaki = ""
            sXieSaki2 = ""
            If en訪問看護情報提供書区分.学校宛 = m情報提供書区分 OrElse en訪問看護情報提供書区分.学校等宛 = m情報提供書区分 Then
                '学校宛
                sXieSaki = ""
                sXieSaki2 = ""
                If True <> String.IsNullOrEmpty(宛先_学校) Then
                    sXieSaki = "  " & 宛先_学校
                End If
                '###2023.03.27 改行記号を非表示に修正 ###
                If True <> String.IsNullOrEmpty(宛先_学校担当者) Then
                    sXieSaki2 = "  " & 宛先_学校担当者
                End If
                If True <> String.IsNullOrEmpty(sXieSaki2) Then
                    sXieSaki2 = sXieSaki2 & " " & 宛先_敬称
                ElseIf True <> String.IsNullOrEmpty(sXieSaki) Then
                    sXieSaki = sXieSaki & " " & 宛先_敬称
                Else
                End If

                ' The font size shrinks with the longer line's byte length: 52 or less gives 10,
                ' 58 or less gives 9, and anything longer gives 8. A 55-byte line gives 9.
                If FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki) <= 52 AndAlso FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki2) <= 52 Then
                    列数 = 10
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki) <= 58 AndAlso FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki2) <= 58 Then
                    列数 = 9
                Else
                    列数 = 8
                End If


                pdItem = pdItem.CellCopy(pdItem, pdList)
                With pdItem
                    .FontName = "ＭＳ ゴシック"
                    .FontSet(列数)
                    .top = .top
                    .left = 0
                    .width = 800
                    .NoFrame = True
                    .TextAlignH = 0

                    .Text1 = sXieSaki
                End With

                pdItem2 = pdItem.CellCopy(pdItem, pdList)
                With pdItem2
                    .Text1 = sXieSaki2
                    ' The second line is offset 10 below the first copy.
                    .top = .top + 10
                End With

            ElseIf en訪問看護情報提供書区分.医療機関宛 = m情報提供書区分 Then
                '医療機関宛
                sXieSaki = ""
                sXieSaki2 = ""
                ' Medical kind: institution and doctor use the same honorific and font-size rules
                ' as the school block.
                If True <> String.IsNullOrEmpty(宛先_医療機関) Then
                    sXieSaki = "  " & 宛先_医療機関
                End If
                '###2023.03.27 改行記号を非表示に修正 ###
                If True <> String.IsNullOrEmpty(宛先_主治医) Then
                    sXieSaki2 = "  " & 宛先_主治医
                End If
                If True <> String.IsNullOrEmpty(sXieSaki2) Then
                    sXieSaki2 = sXieSaki2 & " " & 宛先_敬称
                ElseIf True <> String.IsNullOrEmpty(sXieSaki) Then
                    sXieSaki = sXieSaki & " " & 宛先_敬称
                Else
                End If

                If FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki) <= 52 AndAlso FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki2) <= 52 Then
                    列数 = 10
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki) <= 58 AndAlso FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki2) <= 58 Then
                    列数 = 9
                Else
                    列数 = 8
                End If

                pdItem = pdItem.CellCopy(pdItem, pdList)
                With pdItem
                    .FontName = "ＭＳ ゴシック"
                    .FontSet(列数)
                    .top = .top
                    .left = 0
                    .width = 800
                    .NoFrame = True
                    .TextAlignH = 0

                    .Text1 = sXieSaki
                End With

                pdItem2 = pdItem.CellCopy(pdItem, pdList)
                With pdItem2
                    .Text1 = sXieSaki2
                    .top = .top + 10
                End With

                '_______________________________________________
                sXieSaki = ""
                sXieSaki2 = ""

                ' Share recipients form a bracketed pair. Only 共有先２ opens with "（" when 共有先１ is
                ' empty, otherwise it is indented with a full-width space.
                If True <> String.IsNullOrEmpty(宛先_共有先１) Then
                    sXieSaki = "（" & 宛先_共有先１
                End If
                If True <> String.IsNullOrEmpty(宛先_共有先２) Then
                    If True = String.IsNullOrEmpty(宛先_共有先１) Then
                        sXieSaki2 = "（" & 宛先_共有先２
                    Else
                        sXieSaki2 = "　" & 宛先_共有先２
                    End If
                End If
                ' The share honorific and the closing bracket both attach to the last non-empty
                ' line. 共有先１ "A", empty 共有先２ and "様" give "（A 様）".
                If True <> String.IsNullOrEmpty(宛先_共有先_敬称) Then
                    If True <> String.IsNullOrEmpty(sXieSaki2) Then
                        sXieSaki2 = sXieSaki2 & " " & 宛先_共有先_敬称
                    ElseIf True <> String.IsNullOrEmpty(sXieSaki) Then
                        sXieSaki = sXieSaki & " " & 宛先_共有先_敬称
                    Else
                    End If
                End If
                If True <> String.IsNullOrEmpty(sXieSaki2) Then
                    sXieSaki2 = sXieSaki2 & "）"
                ElseIf True <> String.IsNullOrEmpty(sXieSaki) Then
                    sXieSaki = sXieSaki & "）"
                Else
                End If


                If FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki) <= 52 AndAlso FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki2) <= 52 Then
                    列数 = 10
                ElseIf FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki) <= 58 AndAlso FCLib.fc.s文字関係.ByteLengthFromString(sXieSaki2) <= 58 Then
                    列数 = 9
                Else
                    列数 = 8
                End If
                '空行
                pdItem = pdItem.CellCopy(pdItem, pdList)
                ' Two successive copies leave a blank line between the main destination and the
                ' share lines.
                pdItem = pdItem.CellCopy(pdItem, pdList)

                With pdItem
                    .FontName = "ＭＳ ゴシック"
                    .FontSet(列数)
                    .left = 0
                    .width = 800
                    .NoFrame = True
                    .TextAlignH = 0
                    .Text1 = sXieSaki
                    .TextAlignV = 1
                End With

                pdItem2 = pdItem.CellCopy(pdItem, pdList)
                With pdItem2
                    .Text1 = sXieSaki2
                    .top = .top + 10
                End With
            Else
                pdItem = pdItem.CellCopy(pdItem, pdList)
                With pdItem
                    .FontName = "ＭＳ ゴシック"
                    .FontSet(11)
                    .left = 0
                    .width = 800
                    .NoFrame = True
                    .TextAlignH = 0
                    ' For other kinds, one line at size 11 is printed only when 宛先 is non-empty.
                    If True <> String.IsNullOrEmpty(Me.宛先) Then .Text1 = "  " & Me.宛先 & " " & Me.宛先_敬称
                End With
            End If


            ' Two copies step past the destination block before the station heading at x 965,
            ' raised by 10.
            pdItem = pdItem.CellCopy(pdItem, pdList)
            pdItem = pdItem.CellCopy(pdItem, pdList)

            With pdItem
                .top = .top - 10
                .FontSet(9)
                .left = 965
                .width = printWidth - .left
                .NoFrame = True
                .TextAlignH = 0
                .Text1 = "指定訪問看護ステーションの所在地及び名称"
            End With


            '自己情報
            Dim iYOKOSage_事業所情報 As Integer
            iYOKOSage_事業所情報 = pdItem.left

            Dim 自己情報事業所 As cCashJigyosyo
            自己情報事業所 = mCashManager.Get_サービス事業所情報_PK_Key(mCashManager.Get自社情報.自己_PK_事業所_13)
            Dim strAdress As String()
            Dim i文字サイズ As Integer
            Dim i1ページ目縦中央値加算 As Integer
            ' The address is wrapped at 25 characters only to count lines. More than 3 lines
            ' switches the address to size 7.
            strAdress = m印刷処理.MakeSentence(自己情報事業所.住所_都道府県 & 自己情報事業所.住所_市区町村 & 自己情報事業所.住所_その他 & 自己情報事業所.住所_その他2, 25, vbCrLf, False)
            i文字サイズ = 9
            i1ページ目縦中央値加算 = 30
            If 3 < strAdress.Length Then
                i1ページ目縦中央値加算 = 20
                i文字サイズ = 7
            End If
            Dim sAdress As String = 自己情報事業所.住所_都道府県 & 自己情報事業所.住所_市区町村 & 自己情報事業所.住所_その他 & 自己情報事業所.住所_その他2

            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .height = .height * 2
            End With
            ' The address cell is doubled in height so the variable 1-to-2-line frame has room.
            Dim pdFrame2 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, pdItem, sAdress, i文字サイズ, 4, 0, 0, pdItem.width - 4)

            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .TextAlignH = 0
            End With

            Dim 事業所名 As String = 自己情報事業所.GetKobetuMeisyo(FCLib.en.本体_事業所.指定訪問介護_訪問看護)
            ' The station name uses the name registered for the visiting-nursing service.
            Dim pdFrame3 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, pdItem, 事業所名, 8, 5, 0, 0, 0)

            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .top = .top + 6
                .left = iYOKOSage_事業所情報
                .FontSet(8)
                .height = 30
                .TextAlignH = 0
                .Text1 = "電話番号    " & 自己情報事業所.TEL

            End With

            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .TextAlignH = 0
                .Text1 = "管理者氏名  "
            End With

            pdItem = pdItem.CellCopy(pdList)
            With pdItem
                ' The manager name frame starts 176 right of the label.
                .left = .left + 176

            End With

            Dim strKanrisya As String = 管理者

            Dim pdFrame4 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pdItem, strKanrisya, 0, 0, 0, 0, printWidth - pdItem.left)

            ' A 1- or 2-line address gets one extra copy step, which shifts the cells that follow.
            If 0 < strAdress.Length AndAlso strAdress.Length < 3 Then
                pdItem = pdItem.CellCopy(pdItem, pdList)
            End If


            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .left = 0
                ' The intro sentence sits at 820 - 450 = 370. The medical kind adds the "療養に係る情報"
                ' wording.
                .top = 820 - 450
                .width = 1200

                .TextAlignH = 0
                If en訪問看護情報提供書区分.医療機関宛 = m情報提供書区分 Then
                    .Text1 = "以下の利用者に関する訪問看護の情報（療養に係る情報）を提供します。"
                Else
                    .Text1 = "以下の利用者に関する訪問看護の情報を提供します。"
                End If
            End With

            pdItem = pdItem.CellCopy(pdItem, pdList)

            With pdItem
                .top = .top + 50
                .left = .left + 170
                .width = printWidth - .left
                .TextAlignH = 0

                If en訪問看護情報提供書区分.学校宛 = m情報提供書区分 OrElse en訪問看護情報提供書区分.学校等宛 = m情報提供書区分 Then
                Else
                    ' School kinds print no occupation. Otherwise an occupation longer than 8
                    ' characters is split after the 8th across Text1 and Text2.
                    If Len(kd.職業) > 8 Then
                        .Text1 = Mid(kd.職業, 1, 8)
                        .Text2 = Mid(kd.職業, 9)
                    Else
                        .Text1 = kd.職業
                    End If
                End If
            End With
        End If

        If 1 = PageNo Then

            '２０１８年度の様式　######################################################### > ４段目に指示書から

            iLeftImaanoTop += 150

            ' Without instruction data a new empty instance is used, so the reads below still have
            ' an object.
            If iShiziData Is Nothing Then
                iShiziData = New cデータ_提供サービス計画書_訪問看護指示書
            End If
            Dim Cellstring As String
            Cellstring = iShiziData.主治医_病院名1
            Dim DrString_SplitString As String()
            DrString_SplitString = MakeSentence(Cellstring, 16, vbCrLf, False)
            ReDim Preserve DrString_SplitString(2)

            pdItem = New c印刷_Cell
            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .BackColor = Color.White
                .left = 240 + 120
                .width = 470 + 120
                ' Example: on a qualifying page 1, 350 + 150 + 62 + 150 = 712.
                .top = iLeftImaanoTop + 62 + 150
                .height = 35 * 2
                .NoFrame = True
                .TextAlignH = 0
            End With

            Dim pdFrame6 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_氏名など_1行固定(pdList, pdItem, Cellstring, 0, 0, 0, 0, pdItem.width - 4)

            pdItem = pdItem.CellCopy(pdItem, pdList, FCLib.en.印刷セル_コピー方向.右)
            With pdItem
                .left = .left + 40 + 120
                .TextAlignH = 0
                .width = 140 + 70
                .BackColor = Color.White
            End With

            Dim Item As c印刷_Cell = pdItem.CellCopy(pdList)

            With Item
                .top = .top + 14
            End With

            ' The doctor name cell is copied 14 lower than the hospital cell.
            Abstract提供サービス計画書_印刷_訪問看護.s_Setヘッダー_主治医Cell(pdList, Item, iShiziData.主治医_医師名)

            '######################
            pdItem2 = pdItem.CellCopy(pdList)
            With pdItem2
                .FontSet(6)
                .height = .height / 2

                ' The second hospital line is cut to 28 half-width characters and printed at size
                ' 6 in half height.
                .Text1 = FCLib.fc.s文字関係.Mid_半角文字数指定(iShiziData.主治医_病院名2, 28, False)
            End With


            '######################
            pdItem = pdItem.CellCopy(pdItem, pdList, FCLib.en.印刷セル_コピー方向.右)
            With pdItem
                .left = .left + 40 + 120
                .FontSet(10)
                ' The doctor's phone is masked by the same privacy option as the user name.
                .Text1 = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iShiziData.主治医_TEL)
                .width = 135 * 2
            End With

            '###2018.08.21 重要。
            pdItem = pdItem.CellCopy(pdItem, pdList)
            With pdItem
                .left = 360
                .NoFrame = True
                ' Height is 35 × 2 + 35 = 105, giving the address frame room for a second line.
                .height = 35 * 2 + ((35 * 1 / 2) * 2)
                .width = printWidth - .left
                .TextAlignH = 0
                Dim sAdress As String = ConvertSecretString(FCLib.PropIni.PrintOption個人情報印刷抑止_計画書_アセスメント等, iShiziData.主治医住所_都道府県 & iShiziData.主治医住所_市区町村 & iShiziData.主治医住所_その他)
                Dim pdFrame5 As c印刷_Cell = c印刷_Cell.f_create枠内印刷_住所など_1行優先後2行可変(pdList, pdItem, sAdress, 8, 6, 0, 0, pdItem.width - 4)

            End With

        End If

        pdItem = New c印刷_Cell
        pdItem = pdItem.CellCopy(pdItem, pdList)
        With pdItem
            ' The page number is centred at the bottom, y 2750, on every page.
            .top = 2750
            .left = 0
            .width = printWidth
            .TextAlignH = 1
            .Text1 = PageNo
            .NoFrame = True
        End With

    End Sub

    ''' <summary>
    ''' Draws one side-by-side section. The shaded heading frame is on the left, and the body frame
    ''' is copied to its right and extends to printWidth. RefTop advances by the heading frame's
    ''' height only.
    ''' </summary>
    Private Sub PrintJohoTeikyosyoBody1(ByVal PageNo As Integer,
                           ByRef pdList As List(Of c印刷_Cell),
                           ByRef RefTop As Integer,
                           ByVal StrList As List(Of m印刷処理.c複数行),
                           ByVal GyoKaisu As Integer,
                           ByVal printWidth As Integer)

        Dim GyoKaisuNagasa As Integer = 35
        Dim PrintItemKazu As Integer = 0

        Dim PrintPdItem, pdItem As c印刷_Cell

        Dim aHyoudaiRefTop As Integer = RefTop

        ' The heading frame defaults to 630 wide.
        Dim Fraame計算用縦幅 As Integer = 630

        '####################################################################

        If StrList(0).見出し.Length > 1 Then
            ' Headings containing 傷病名, 傷病の経過, 要介護認定等 or 既往歴 narrow the frame to 250, which leaves
            ' a wider body.
            If 0 < InStr(StrList(0).見出し(1), "傷病名") OrElse 0 < InStr(StrList(0).見出し(1), "傷病の経過") Then
                Fraame計算用縦幅 = 250
            ElseIf 0 < InStr(StrList(0).見出し(1), "要介護認定等") Then
                Fraame計算用縦幅 = 250
            ElseIf 0 < InStr(StrList(0).見出し(1), "既往歴") Then
                Fraame計算用縦幅 = 250
            End If
        End If

        Dim str1 As String()
        str1 = StrList(0).見出し

        ' A heading with no line at index 1 is grown so str1(1) can be read.
        If str1.Length <= 1 Then
            ReDim Preserve str1(1)
        End If
        ' A carriage return in the first heading line shrinks the line pitch from 35 to 10.
        If InStr(str1(1), vbCr) > 0 Then
            GyoKaisuNagasa = 10
        End If


        PrintPdItem = New c印刷_Cell
        pdList.Add(PrintPdItem)
        With PrintPdItem
            .FontName = "ＭＳ ゴシック"
            .Fontsize = 9
            .FontBold = False
            .Text1 = ""
            .NoFrame = False
            .TextAlignH = 0
            .top = RefTop
            .left = 0
            ' Height is lines × pitch + 10. Two heading lines give 2 × 35 + 10 = 80.
            .height = (str1.Length - 1) * GyoKaisuNagasa + 10
            .width = Fraame計算用縦幅
            .BackColor = w見出し背景色
        End With

        ' The section's bottom is set here, so body lines beyond the heading's count would
        ' overflow the frame; callers keep both arrays the same length.
        RefTop = PrintPdItem.top + PrintPdItem.height
        '--------------------------------------------------------------------------------------------
        ' １行目の見出し 太枠 Fill
        pdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdItem

            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str1(1)
            .TextAlignH = 0
            ' Text starts 10 below the frame top and 1 inside the left edge, with a transparent
            ' fill so the shading shows.
            .top = .top + 10
            .left = .left + 1
            .height = GyoKaisuNagasa
            .BackColor = Color.Transparent
        End With

        For ii As Integer = 2 To str1.Length - 1
            pdItem = pdItem.CellCopy(pdItem, pdList)
            pdItem.Text1 = str1(ii)
        Next

        '2段目　太枠ないLine一回目の見出し
        '--------------------------------------------------------------------------------------------
        str1 = StrList(0).本文

        If str1.Length <= 1 Then
            ReDim Preserve str1(1)
        End If

        ' The body frame is copied rightward from the heading frame, so it shares its top and
        ' height.
        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.右)
        With PrintPdItem
            .NoFrame = False
            .width = printWidth - .left
            .BackColor = Color.White
        End With

        pdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdItem

            .Fontsize = 9
            .FontBold = False
            .NoFrame = True

            .Text1 = str1(1)
            .TextAlignH = 0
            .top = .top + 5
            .height = GyoKaisuNagasa
            .BackColor = Color.White
        End With

        ' Body lines from index 2 onward are successive copies of the first text cell.
        For ii As Integer = 2 To str1.Length - 1
            pdItem = pdItem.CellCopy(pdItem, pdList)
            pdItem.Text1 = str1(ii)
        Next

    End Sub

    ''' <summary>
    ''' Draws one stacked section. A full-width heading frame comes first when a heading exists,
    ''' then a full-width body frame under it. RefTop ends at the body's bottom.
    ''' </summary>
    Private Sub PrintJohoTeikyoshoBody2(ByVal PageNo As Integer,
                        ByRef pdList As List(Of c印刷_Cell),
                        ByRef RefTop As Integer,
                        ByVal StrList As List(Of m印刷処理.c複数行),
                        ByVal GyoKaisu As Integer,
                        ByVal printWidth As Integer)

        Dim GyoKaisuNagasa As Integer = 35    'string一行の幅
        Dim PrintItemKazu As Integer = 0
        Dim PrintPdItem, pdItem As c印刷_Cell
        Dim aHyoudaiRefTop As Integer = RefTop
        Dim str1 As String()

        '###2023.04.06 Bug修正　->見出し行がない場合があるのでTestを追加
        str1 = StrList(0).見出し
        ' Headings can be absent, since m_PrintBody2 passes groups without one.
        If str1 IsNot Nothing Then '### 2023.04.06

            If str1.Length <= 1 Then
                ReDim Preserve str1(1)
            End If

            If InStr(str1(1), vbCr) > 0 Then
                GyoKaisuNagasa = 10
            End If

            PrintPdItem = New c印刷_Cell
            pdList.Add(PrintPdItem)
            With PrintPdItem
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 9
                .FontBold = False
                .Text1 = ""
                .NoFrame = False
                .TextAlignH = 0
                .top = RefTop
                .left = 0
                ' Height follows the same lines × pitch + 10 rule, but across the full width.
                .height = (str1.Length - 1) * GyoKaisuNagasa + 10
                .width = printWidth
                .BackColor = w見出し背景色
            End With
            RefTop = PrintPdItem.top + PrintPdItem.height

            pdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
            With pdItem

                .Fontsize = 9
                .FontBold = False
                .NoFrame = True
                .Text1 = str1(1)
                .TextAlignH = 0
                .top = .top + 10
                .left = .left + 1
                .height = GyoKaisuNagasa
                .BackColor = Color.Transparent
            End With

            For ii As Integer = 2 To str1.Length - 1
                pdItem = pdItem.CellCopy(pdItem, pdList)
                pdItem.Text1 = str1(ii)
            Next

        Else '### 2023.04.06 見出し行がない場合の追加処理
            ' Without a heading, a bare cell at RefTop serves as the anchor that the body frame is
            ' copied from.
            PrintPdItem = New c印刷_Cell
            pdList.Add(PrintPdItem)
            With PrintPdItem
                .top = RefTop
            End With
        End If

        '2行目============================
        '線ないLine
        str1 = StrList(0).本文
        If str1.Length <= 1 Then
            ReDim Preserve str1(1)
        End If

        PrintPdItem = PrintPdItem.CellCopy(PrintPdItem, pdList)
        With PrintPdItem
            .NoFrame = False
            ' One body line gives 35 + 10 = 45. The pitch shrinks to 10 only if the heading's
            ' first line contains a carriage return.
            .height = (str1.Length - 1) * GyoKaisuNagasa + 10
            .width = printWidth
            .BackColor = Color.White
        End With

        pdItem = PrintPdItem.CellCopy(PrintPdItem, pdList, FCLib.en.印刷セル_コピー方向.同位置)
        With pdItem

            .Fontsize = 9
            .FontBold = False
            .NoFrame = True
            .Text1 = str1(1)
            .TextAlignH = 0

            .top = .top + 5
            .height = GyoKaisuNagasa
            .BackColor = Color.White
        End With

        For ii As Integer = 2 To str1.Length - 1 '### 2023.04.06 
            pdItem = pdItem.CellCopy(pdItem, pdList)
            pdItem.Text1 = str1(ii)
        Next

        ' Advances by the body frame, which sits below the heading.
        RefTop = PrintPdItem.top + PrintPdItem.height

    End Sub

    ''' <summary>
    ''' Rows still free: 60 minus the used rows on page 0, and 65 minus them on later pages. Page 0
    ''' with 8 used gives 52. The result can be negative.
    ''' </summary>
    Private Function Int書き込み可能行数(ByVal Page数 As Integer) As Integer

        '1ページ目と 2ページ目以降で書き込み可能行数が分かれている
        '###2023.01.26 1ページ目2ページ目でレイアウトぐちゃぐちゃを防止 comment
        If Page数 = 0 Then
            Return 60 - (Int1ページ目書き込み行)
        Else
            Return Int2ページ目以降行数 - (Int1ページ目書き込み行)
        End If
    End Function

    ''' <summary>
    ''' Opens a new page only when no rows remain: top 210, counter 0, Page数 + 1, and both
    ''' collections receive the finished list. The new list starts with an empty frameless cell.
    ''' </summary>
    Function f_ChangePage_複数行対応でない項目(ByRef Int1ページ目書き込み行 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean

        '現在のページの書き込み可能行数が無ければ 改ページする
        If 0 >= Int書き込み可能行数(Page数) Then
            RefTop = 210
            Int1ページ目書き込み行 = 0  '###2023.01.26 追加
            Page数 += 1
            PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
            Dim Pditem As New c印刷_Cell
            Pditem.NoFrame = True
            printDataList.Add(Pditem)
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Breaks the page when fewer than the requested rows remain. The requested rows are added to
    ''' the counter before the empty-page check, so remaining 2 with a request of 3 gives -1 and
    ''' triggers the break.
    ''' </summary>
    Private Function f_ChangePage_行数指定で改ページ(ByVal i印刷しようとしている行数 As Integer, ByRef Int1ページ目書き込み行 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean
        Dim 現_Pageの書き込みできる行数 As Integer = Int書き込み可能行数(Page数)

        ' If enough rows remain, nothing changes and False is returned.
        If 現_Pageの書き込みできる行数 < i印刷しようとしている行数 Then
            Dim iCacheBefoRow As Integer = Int1ページ目書き込み行
            Dim iCacheBeforTop As Integer = RefTop

            Int1ページ目書き込み行 += i印刷しようとしている行数
            Dim BresultPagefull As Boolean

            ' 改ページするか。
            BresultPagefull = f_ChangePage_残り行数無しなら改ページ(Int1ページ目書き込み行, printDataList, ThisBlockPdList, RefTop, Page数)
            If BresultPagefull Then
                '改ページされたならリターン
            Else
                ' When no break was taken, the counter and RefTop are restored, so the trial
                ' addition leaves no trace.
                Int1ページ目書き込み行 = iCacheBefoRow
                RefTop = iCacheBeforTop
            End If
            Return BresultPagefull
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Same page-opening steps as f_ChangePage_複数行対応でない項目, except the new page starts at top 200
    ''' instead of 210.
    ''' </summary>
    Private Function f_ChangePage_残り行数無しなら改ページ(ByRef Int1ページ目書き込み行 As Integer, ByRef printDataList As List(Of c印刷_Cell), ByRef ThisBlockPdList As List(Of List(Of c印刷_Cell)), ByRef RefTop As Integer, ByRef Page数 As Integer) As Boolean

        If 0 >= Int書き込み可能行数(Page数) Then
            RefTop = 200
            Int1ページ目書き込み行 = 0  '###2023.01.26 追加
            Page数 += 1
            PrintDataListOfList.Add(printDataList)
            ThisBlockPdList.Add(printDataList)
            printDataList = New List(Of c印刷_Cell)
            Dim PdItem As New c印刷_Cell
            PdItem.NoFrame = True
            printDataList.Add(PdItem)
            Return True
        Else
            Return False
        End If

    End Function

End Class
