' Holds the basic-information record of a provided-service plan for the currently selected user,
' saves it with its child records, deletes it together with its dependent rows, and builds the
' printed page header as positioned cells. Saving runs in order: SaveData_Lock直後 sets the user
' fields and, for a new row, the keys. SaveData_グループTBL更新 then copies those keys into the child
' objects held in the pCopy properties and saves them. Deleting follows the opposite path,
' removing child rows by FK_計画基準 and branching on サービス区分 (11, 13, 15). Printing appends c印刷_Cell
' objects to a caller-owned list and reports the next free vertical position through the ByRef
' RefTop.
Option Strict Off
Option Explicit On


''' <summary>
''' Record class for the table T_サービス計画_提供_基本情報. The public fields double as the values copied into
''' child records and printed in the header.
''' </summary>
Public Class cデータ_提供サービス計画書_基本
    Inherits cデータ_基本

    ''' <summary>
    ''' Set only in SaveData_Lock直後 for a new row, from the helper's result over the whole table
    ''' with an empty filter. It becomes FK_計画基準 in every child table and is the key that every
    ''' delete filter here matches on.
    ''' </summary>
    Public PK_計画基準 As Integer '計画書基準キー（調整表と連番）
    ''' <summary>
    ''' For a new row it is numbered within the same user and サービス区分, so two service kinds of the
    ''' same user keep separate sequences.
    ''' </summary>
    Public 計画書番号 As Integer '第何回目か
    ''' <summary>
    ''' Save and delete branch on the values 11, 13 and 15. Any other value only touches the 利用者状況記録
    ''' tables.
    ''' </summary>
    Public サービス区分 As Integer '1.計画書 

    Public FK_利用者 As String
    Public 利用者_氏名 As String

    ''' <summary>
    ''' Copied to the children as 作成日. It is also the reference date for the printed age, so a
    ''' reprint shows the age at this date rather than today's.
    ''' </summary>
    Public 計画基準日 As Date  '計画基準日
    Public 利用者_郵便番号 As String
    Public 利用者_住所1 As String
    Public 利用者_住所2 As String
    Public 利用者_TEL As String

    Public 緊急連絡先_氏名 As String
    Public 緊急連絡先_続柄 As String
    Public 緊急連絡先_郵便番号 As String
    Public 緊急連絡先_住所1 As String
    Public 緊急連絡先_住所2 As String
    Public 緊急連絡先_住所3 As String
    Public 緊急連絡先_TEL As String

    Public 主治医_医師名 As String
    Public 主治医_TEL As String
    Public 主治医_病院名1 As String
    Public 主治医_病院名2 As String

    Public 主治医住所_郵便番号 As String
    Public 主治医住所_都道府県 As String
    Public 主治医住所_市区町村 As String
    Public 主治医住所_その他 As String
    Public 主治医_FAX As String

    Public 支援事業所_名称 As String
    Public 支援事業所_番号 As String
    Public 支援事業所_ケアマネ As String
    Public 支援事業所_TEL As String

    Public 被保険者番号 As String
    ''' <summary>
    ''' The national-format header matches this text exactly, with full-width digits, to place the
    ''' circle mark. A value such as half-width "要介護3" matches no case and gets no circle.
    ''' </summary>
    Public 要介護度 As String
    ''' <summary>
    ''' The header prints only the first six characters, through Left(…, 6).
    ''' </summary>
    Public 保険者番号 As String

    ''' <summary>
    ''' A null date in either bound prints as a blank "年 月 日" placeholder instead of a converted
    ''' Japanese-era date.
    ''' </summary>
    Public 認定有効期間開始 As Date
    Public 認定有効期間終了 As Date
    Public 保険者名 As String

    ''' <summary>
    ''' Passed to mBrivariaModule.PrintCell家族図 when the 利用者状況記録 header draws the family-structure
    ''' box.
    ''' </summary>
    Public 家族図 As String
    Public 職業 As String

    Public H27フォーマット As String

    ''' <summary>
    ''' Child records created with the parent, so these properties are not Nothing unless replaced.
    ''' SaveData_グループTBL更新 fills the key, user and date fields of pCopyRkData, pCopyK11Data and
    ''' pCopyK15DataRenew before saving them.
    ''' </summary>
    Public Property pCopyRkData As New cデータ_提供サービス計画書_利用者状況記録1
    Public Property pCopyK11Data As New cデータ_提供サービス計画書_訪問介護計画書
    Public Property pCopyK13K_Data As New cデータ_提供サービス計画書_訪問看護計画書
    Public Property pCopyK13H_Data As New cデータ_提供サービス計画書_訪問看護報告書
    Public Property pCopyK13指示書_Data As New cデータ_提供サービス計画書_訪問看護指示書
    Public Property pCopyK13K_I_Data As New cデータ_提供サービス計画書_訪問看護記録書Ⅰ
    Public Property pCopyK13K_II_Data As New cデータ_提供サービス計画書_訪問看護記録書Ⅱ
    Public Property pCopyK13J_Data As New cデータ_提供サービス計画書_訪問看護情報提供書
    Public Property pCopyK15DataRenew As New cデータ_提供サービス計画書_通所介護計画書

    ''' <summary>
    ''' Page indices with default numbering starting at 0, in the order declared.
    ''' </summary>
    Public Enum en訪問介護PageNo
        基本情報
        利用者状況記録
        計画書

        指示書

        評価書
    End Enum
    ''' <summary>
    ''' Page indices with default numbering starting at 0. The order differs from the visiting-care
    ''' enum: 指示書 comes before 計画書 here.
    ''' </summary>
    Public Enum en訪問看護PageNo
        基本情報
        利用者状況記録
        指示書
        計画書
        記録書Ⅰ
        記録書Ⅱ
        報告書
        情報提供書

    End Enum
    ''' <summary>
    ''' The printType values PrintKeikakusyoHeader compares against. The separate value 11 selects
    ''' the visiting-care plan title and is not part of this enum.
    ''' </summary>
    Public Enum en訪問看護帳票
        計画書_通常 = 130
        計画書_精神 = 131
        報告書_介護 = 132
        報告書_医療 = 133
        報告書_精神 = 134
        指示書_通常 = 135
        指示書_特別 = 136
        指示書_精神 = 137
        指示書_点滴 = 138
        記録書Ⅰ_フェイスシート = 139
        記録書Ⅰ_初回訪問看護記録 = 140
        記録書Ⅱ = 141
        情報提供書_市町村 = 142
        情報提供書_保健所 = 143
        情報提供書_学校 = 144
        情報提供書_医療機関 = 145

    End Enum

    ''' <summary>
    ''' Returns the runtime type, so a derived instance reports its own class rather than this one.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' The default constructor passes no item list and binds to the basic-information table.
    ''' </summary>
    Sub New()
        Me.New(Nothing, "T_サービス計画_提供_基本情報")
    End Sub

    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        ' After the base constructor binds the table, the following ModifyList calls register the
        ' listed fields, including 保険者名.
        MyBase.New(itemList, tblName)
        '項目リストへの登録
        ModifyList("PK_計画基準")
        ModifyList("計画書番号")
        ModifyList("サービス区分")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")
        ModifyList("計画基準日")
        ModifyList("保険者名")

    End Sub

    ''' <summary>
    ''' Runs after the row is locked. It always overwrites FK_利用者 and 利用者_氏名 with the user currently
    ''' selected in mFirstCare_共通情報, so an edited record is re-tied to the present selection.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        利用者_氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        ' Keys are assigned only for new rows; an existing row keeps its PK_計画基準 and 計画書番号.
        If isNew Then
            ' The table-wide key comes first and uses an empty filter. The plan number is scoped
            ' by a filter in which single quotes in the user key are doubled. For example, the key
            ' ab'c with サービス区分 13 gives "[FK_利用者] = 'ab''c' And [サービス区分] = '13'".
            PK_計画基準 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_基本情報", "PK_計画基準", True, "")
            計画書番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_基本情報", _
                                                  "計画書番号", False, _
                                                  String.Format("[FK_利用者] = '{0}' And [サービス区分] = '{1}'", _
                                                                Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''"), Me.サービス区分))
        End If
        ' Always reports success; key lookup failures are not turned into False here.
        Return True
    End Function
    ''' <summary>
    ''' グループ全てのTBLを更新する 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SaveData_グループTBL更新()
        ' The status record is filled from this record first, so it must run after SaveData_Lock直後
        ' has assigned PK_計画基準. Otherwise the child is saved with a key of 0.
        pCopyRkData.サービス区分 = サービス区分
        pCopyRkData.FK_計画基準 = PK_計画基準
        pCopyRkData.作成日 = 計画基準日
        pCopyRkData.計画書番号 = 計画書番号
        pCopyRkData.FK_利用者 = FK_利用者
        pCopyRkData.利用者_氏名 = 利用者_氏名

        ' Saved for every サービス区分, before the branch on the service kind.
        pCopyRkData.SaveData(True, "T_サービス計画_提供_利用者状況記録1")

        ' Only 11 and 15 save a further child document; 13 and any other value stop after the
        ' status record.
        Select Case サービス区分

            Case 11
                pCopyK11Data.FK_計画基準 = PK_計画基準
                pCopyK11Data.計画書番号 = 計画書番号
                ' Taken from the selection rather than FK_利用者. The two match as long as the
                ' selection has not changed since SaveData_Lock直後 copied it.
                pCopyK11Data.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
                pCopyK11Data.利用者_氏名 = 利用者_氏名
                pCopyK11Data.作成日 = 計画基準日
                pCopyK11Data.SaveData(True, "T_サービス計画_提供_訪問介護計画書")
            Case 13
            Case 15
                pCopyK15DataRenew.FK_計画基準 = PK_計画基準
                pCopyK15DataRenew.計画書番号 = 計画書番号
                pCopyK15DataRenew.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
                pCopyK15DataRenew.利用者_氏名 = 利用者_氏名
                pCopyK15DataRenew.作成日 = 計画基準日
                pCopyK15DataRenew.SaveData(True, "T_サービス計画_提供_通所介護計画書01_基本")

        End Select

    End Sub
    ''' <summary>
    ''' The base save runs first. The cached management information for the user is refreshed only
    ''' when that save succeeded.
    ''' </summary>
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        If MyBase.SaveData_Ado(adoObj, isNew) = False Then Return False
        ' Refreshes the cached user-basic management data through the same adoObj, so it runs
        ' inside the same database session as the save.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True
    End Function

    ''' <summary>
    ''' Adds nothing to the base deletion; the result is passed through unchanged.
    ''' </summary>
    Public Overrides Function DeleteData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultUniqueKey As String = "") As Boolean
        If MyBase.DeleteData(defaultTblName, defaultUniqueKey) = False Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' 指示書が削除された際に削除された訪問看護指示書に対して作成された帳票の削除を行います
    ''' </summary>
    ''' <param name="adoObj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function f_Delete関連帳票_看護(ByVal adoObj As FCLib.cAdo) As Boolean
        Dim s As New FCLib.cSqlString
        Try
            ' The user key has its quotes doubled and the numeric plan key is inserted unquoted,
            ' for example "[FK_利用者] = 'ab''c' and [FK_計画基準] = 7".
            Dim sWhere As String = String.Format("[FK_利用者] = '{0}' and [FK_計画基準] = {1}", Replace(FK_利用者, "'", "''"), PK_計画基準)
            ' Each row's key is collected before Delete and Update, because the key is what ties
            ' the dependent documents to this instruction.
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護指示書", sWhere, adoObj)
                s.Add(ado.GetString("PK_指示書基準"), "'", ",", "")
                ado.Delete()
                ado.Update()
            Next

            ' With no instruction rows found there is nothing to cascade. The method returns True
            ' and leaves every later table untouched.
            If s.IsEmpty Then Return True
            ' The key list built by cSqlString selects the medicine rows of every deleted
            ' instruction.
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護指示書_薬剤", _
                                                                 s.Text("FK_指示書基準", False, False), adoObj)
                Debug.Print(ado.PreviousSqlText)
                ado.Delete()
                ado.Update()
            Next

            ' The dependent filter is built once from the instruction keys plus the user, and
            ' reused for plans, record I, record II, reports and information letters.
            Dim s関連表_依存Where As String = s.Text("FK_指示書基準", False, False) + String.Format("and [FK_利用者] = '{0}'", Replace(FK_利用者, "'", "''"))
            ' s is replaced before each collection so keys from the previous table do not leak
            ' into the next filter.
            s = New FCLib.cSqlString
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護計画書", _
                                                                 s関連表_依存Where, adoObj)

                Debug.Print(ado.PreviousSqlText)
                s.Add(ado.GetString("PK_計画書基準"), "'", ",", "")
                ado.Delete()
                ado.Update()
            Next
            ' Problem and solution rows are deleted only when at least one nursing plan was
            ' removed, since their filter comes from the collected plan keys.
            If s.IsEmpty = False Then
                For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護計画書_問題点解決策", _
                                                                 s.Text("FK_計画書基準", False, False), adoObj)

                    Debug.Print(ado.PreviousSqlText)
                    ado.Delete()
                    ado.Update()
                Next

            End If
            s = New FCLib.cSqlString
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅰ", _
                                                                 s関連表_依存Where, adoObj)

                s.Add(ado.GetString("PK_記録書Ⅰ基準"), "'", ",", "")
                ado.Delete()
                ado.Update()
            Next
            If s.IsEmpty Then
            Else
                For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅰ_公費", _
                                                                 s.Text("FK_記録書Ⅰ基準", False, False), adoObj)

                    ado.Delete()
                    ado.Update()
                Next

            End If

            '記録書Ⅱ
            s = New FCLib.cSqlString
            ' Record II rows hold a link to a vital-signs row. Their FK_バイタル values are collected
            ' so those vital rows can be removed as well.
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護記録書Ⅱ", _
                                                                s関連表_依存Where, adoObj)

                s.Add(ado.GetString("FK_バイタル"), "'", ",", "")
                ado.Delete()
                ado.Update()
            Next
            If s.IsEmpty Then
            Else
                ' Vital rows are matched on the column 訪問看護記録書Ⅱキー against the FK_バイタル values
                ' collected from record II.
                For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_日常業務_バイタル", s.Text("訪問看護記録書Ⅱキー", False, False), adoObj)
                    ado.Delete()
                    ado.Update()
                Next
            End If

            '訪問看護報告書
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護報告書", _
                                                                s関連表_依存Where, adoObj)
                ado.Delete()
                ado.Update()
            Next

            ' Reports and information letters have no child tables here, so they are deleted
            ' directly with the dependent filter.
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問看護情報提供書", _
                                                                s関連表_依存Where, adoObj)
                ado.Delete()
                ado.Update()
            Next

        Catch ex As Exception
            ' Any exception in the cascade ends it with a message and False, and stops under the
            ' debug flag. Rows deleted before the failure are not restored by this method.
            MsgBox("削除した訪問看護指示書に対して作成された帳票の削除に失敗しました")
            If FCLib.fc._IsDebug Then Stop
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' The base row is deleted first; a failure there returns False before any child table is
    ''' touched. The 利用者状況記録 tables 1 to 3 are then cleared for every service kind, followed by the
    ''' kind-specific tables.
    ''' </summary>
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        If MyBase.DeleteData_Ado(adoObj) = False Then Return False
        ' Child tables are matched on the plan key alone, without the user, because PK_計画基準 is
        ' assigned over the whole table.
        Dim sWhere As String = String.Format("[FK_計画基準] = {0}", PK_計画基準)

        ' The same delete loop repeats for the three status-record tables; each row is deleted and
        ' written back before the next is read.
        For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_利用者状況記録1", sWhere, adoObj)
            Debug.Print(ado.PreviousSqlText)
            ado.Delete() : ado.Update()
        Next

        For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_利用者状況記録2", sWhere, adoObj)
            Debug.Print(ado.PreviousSqlText)
            ado.Delete() : ado.Update()
        Next

        For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_利用者状況記録3", sWhere, adoObj)
            Debug.Print(ado.PreviousSqlText)
            ado.Delete() : ado.Update()
        Next

        ' Nursing plans delegate to f_Delete関連帳票_看護. When it fails, the method returns before the
        ' cache refresh below.
        If 13 = サービス区分 Then
            ' DeleteData_Ado returns False when this cascade fails.
            If f_Delete関連帳票_看護(adoObj) = False Then Return False

            '削除した看護の計画書に対して作成された帳票（看護計画書、看護記録、その他）の削除を行う

        ElseIf 11 = サービス区分 Then
            ' Visiting-care plans have one document table, matched by the plan key.
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_訪問介護計画書", sWhere, adoObj)
                ado.Delete() : ado.Update()
            Next

        ElseIf 15 = サービス区分 Then
            '通所の削除には関連表が多い。見つけて消し込む

            '基本
            Dim s As New FCLib.cSqlString
            ' The FK_計画基準 values read from the 01 basic rows equal PK_計画基準 because of the filter.
            ' They form the condition for the 02 goal and 03 content tables.
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_通所介護計画書01_基本", sWhere, adoObj)
                s.Add(ado.GetString("FK_計画基準"), "'", ",", "")
                ado.Delete() : ado.Update()
            Next


            ' The goal and content tables are matched on the key list collected from the basic
            ' rows, not on sWhere directly.
            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_通所介護計画書02_援助目標", s.Text("FK_計画基準", False, False), adoObj)
                ado.Delete() : ado.Update()
            Next

            For Each ado As FCLib.cAdo In New FCLib.SelectUpdate("T_サービス計画_提供_通所介護計画書03_援助内容", s.Text("FK_計画基準", False, False), adoObj)
                ado.Delete() : ado.Update()
            Next
        End If
        ' The user's cached management data is refreshed after all child tables are cleared.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)
        Return True

    End Function
    ''' <summary>
    ''' Appends header cells to pdList and returns through RefTop the vertical position where the
    ''' caller's body should begin. printType selects the title and rows. 印刷種別 1 to 3 lowers the
    ''' title for an address block. iIs自作書式印刷なし hands the plan and report types to the
    ''' national-format header.
    ''' </summary>
    Public Overloads Sub PrintKeikakusyoHeader(ByVal printWidth As Integer, ByVal printType As Integer,
          ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, Optional 印刷種別 As Integer = 0,
          Optional iIs自作書式印刷なし As Boolean = False, Optional iIsヘッダー印刷なし As Boolean = False,
          Optional iIs事業所控印刷あり As Boolean = False, Optional iShizisyoData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)
        ' Set only in the final Else of the title chain, that is for any printType not listed
        ' there, such as 0, 138, 144 or 145. It later adds the family and housing boxes.
        Dim is利用者状況記録 As Boolean = False
        ' Only the value "介護" matters later, where it forces the name label to 利用者.
        Dim 帳票名 As String = ""
        If iShizisyoData IsNot Nothing Then
            帳票名 = iShizisyoData.保険区分
        End If
        Dim Top As Integer
        Dim p As c印刷_Cell
        Dim p2 As c印刷_Cell
        Dim pSub As c印刷_Cell
        ' strSp always comes from MakeSentence followed by ReDim Preserve strSp(2). Indices 1 and
        ' 2 therefore exist even for short text, and lines beyond the second are dropped.
        Dim strSp() As String = {""}

        ' Label cells use this grey and value cells white, giving the alternating pattern of each
        ' row.
        Dim bc As System.Drawing.Color = mBrivariaModule.mPrintBackColor_Gray
        ' The cached user record supplies sex and birth date, which this record's own fields do
        ' not hold.
        Dim rd As cCashRiyosya = mCashManager.Get利用者情報(Me.FK_利用者)

        ' The title cell has height 0 and spans printWidth, centred horizontally and aligned to
        ' the bottom.
        p = New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック" : .Fontsize = 15 : .FontBold = True
            If printType = 11 Then
                .Text1 = "訪問介護計画書"
            ElseIf printType = en訪問看護帳票.計画書_通常 Then
                .Text1 = "訪問看護計画書"
            ElseIf printType = en訪問看護帳票.計画書_精神 Then
                .Text1 = "精神訪問看護計画書"
            ElseIf printType = en訪問看護帳票.報告書_介護 Then
                .Text1 = "訪問看護報告書"
            ElseIf printType = en訪問看護帳票.報告書_医療 Then
                .Text1 = "訪問看護報告書"
            ElseIf printType = en訪問看護帳票.報告書_精神 Then
                .Text1 = "精神訪問看護報告書"
            ElseIf printType = en訪問看護帳票.指示書_通常 Then
                .Text1 = "訪問看護指示書" & vbCrLf & "在宅患者訪問点滴注射指示書"
            ElseIf printType = en訪問看護帳票.指示書_特別 Then
                .Text1 = "特別訪問看護指示書" & vbCrLf & "在宅患者訪問点滴注射指示書"
            ElseIf printType = en訪問看護帳票.指示書_精神 Then
                .Text1 = "精神訪問看護指示書"
            ElseIf printType = en訪問看護帳票.情報提供書_市町村 Then
                .Text1 = "訪問看護の情報提供書"
            ElseIf printType = en訪問看護帳票.情報提供書_保健所 Then
                .Text1 = "訪問看護の情報提供書"
            ElseIf printType = en訪問看護帳票.記録書Ⅰ_フェイスシート OrElse printType = 140 Then
                .Text1 = "訪問看護記録書Ⅰ　　　　　　　　　　"
            ElseIf printType = en訪問看護帳票.記録書Ⅱ Then
                .Text1 = "訪問看護記録書Ⅱ"
            Else
                .Text1 = "利用者状況記録"
                is利用者状況記録 = True
            End If

            ' Prefixes the title only when printType is non-zero and the global preventive-care
            ' print flag is on. Because And is used, both sides are always evaluated.
            If printType <> 0 And FCLib.PropRes.Is提供サービス計画書_介護予防印刷 Then .Text1 = "介護予防" + .Text1
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中
            .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.下
            .NoFrame = True : .left = 0

            If (printType = en訪問看護帳票.計画書_通常 OrElse printType = en訪問看護帳票.計画書_精神 _
                OrElse printType = en訪問看護帳票.報告書_介護 OrElse printType = en訪問看護帳票.報告書_医療 OrElse printType = en訪問看護帳票.報告書_精神) _
                AndAlso (印刷種別 = 1 OrElse 印刷種別 = 2 OrElse 印刷種別 = 3) Then
                .top = 450
            ElseIf printType = en訪問看護帳票.記録書Ⅰ_フェイスシート OrElse printType = 140 OrElse printType = en訪問看護帳票.記録書Ⅱ Then
                .top = 200
            Else
                .top = 100
            End If
            .height = 0 : .width = printWidth
        End With

        ' Start of the grid below an address block; the grid starts at 150 when there is no block.
        Const cs_基本Y As Integer = 500

        If (printType = en訪問看護帳票.計画書_通常 OrElse printType = en訪問看護帳票.計画書_精神 _
            OrElse printType = en訪問看護帳票.報告書_介護 OrElse printType = en訪問看護帳票.報告書_医療 OrElse printType = en訪問看護帳票.報告書_精神) _
            AndAlso (印刷種別 = 1 OrElse 印刷種別 = 2 OrElse 印刷種別 = 3) Then
            ' Only plan and report types with 印刷種別 1 to 3 reach here, so Top becomes 500 and the
            ' block is drawn above it.
            Top = cs_基本Y

            ' Case 1 prints the user's postal code, two address lines and name with 様. Case 3
            ' prints the support office's address, name and care manager. Case 2 draws nothing but
            ' still keeps the lowered title and Top of 500.
            Select Case 印刷種別
                Case 1
                    '訪問介護計画書　事業所
                    p = New c印刷_Cell
                    pdList.Add(p)
                    With p
                        .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False

                        .NoFrame = True

                        .Text1 = "〒" & Me.利用者_郵便番号
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

                        .width = printWidth : .left = 20 : .top = 80 : .height = 50
                    End With

                    p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p
                        .FontName = "ＭＳ ゴシック" : .Fontsize = 12 : .FontBold = False

                        .top += 50
                        .Text1 = Me.利用者_住所1
                    End With
                    p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p
                        .top += 50
                        .Text1 = Me.利用者_住所2
                    End With

                    p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p
                        .FontName = "ＭＳ ゴシック" : .Fontsize = 12 : .FontBold = False
                        .top += 50
                        .Text1 = mCashManager.Get利用者情報(Me.FK_利用者).simei & " 様"
                    End With
                ' An empty case: no address block is drawn for 印刷種別 2.
                Case 2
                Case 3
                    Dim s As String = ""
                    ' The office key is looked up by the office number with service kind 43. Kind
                    ' 46 is tried only when that lookup leaves s empty.
                    mCashManager.Get_サービス事業所情報_JigyosyoNo(43,
                                                        支援事業所_番号, s, 支援事業所_名称, False, "", "", True)
                    If s = "" Then
                        mCashManager.Get_サービス事業所情報_JigyosyoNo(46,
                                                           支援事業所_番号, s, 支援事業所_名称, False, "", "", True)
                    End If

                    ' rps is the cached office record for the key found above; its address parts
                    ' are printed below.
                    Dim rps As cCashJigyosyo = mCashManager.Get_サービス事業所情報_PK_Key(s)
                    '新しい印刷エリア

                    p = New c印刷_Cell
                    pdList.Add(p)
                    With p
                        .FontName = "ＭＳ ゴシック" : .Fontsize = 10 : .FontBold = False

                        .NoFrame = True
                        .Text1 = "〒" & rps.住所_郵便番号
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

                        .width = printWidth : .left = 20 : .top = 80 : .height = 50

                    End With
                    ' The office address is joined and wrapped at 19 characters. Only the first
                    ' two lines, strSp(1) and strSp(2), are printed.
                    strSp = m印刷処理.MakeSentence(rps.住所_都道府県 + rps.住所_市区町村 + rps.住所_その他 + rps.住所_その他2, 19, vbCrLf, False)
                    ReDim Preserve strSp(2)
                    p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p
                        .FontName = "ＭＳ ゴシック" : .Fontsize = 12 : .FontBold = False

                        .top += 50
                        .Text1 = strSp(1)

                    End With

                    p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p
                        .top += 50
                        .Text1 = strSp(2)
                    End With
                    p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p
                        .FontName = "ＭＳ ゴシック" : .Fontsize = 12 : .FontBold = False
                        .top += 50

                        .Text1 = 支援事業所_名称
                    End With
                    p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p
                        .top += 50
                        .Text1 = "　　　" & Me.支援事業所_ケアマネ & " 様"

                    End With
            End Select
        Else
            ' Without an address block the grid starts at 150, for example for 印刷種別 0 or for
            ' non-plan types.
            Top = 150
        End If

        ' The grid's left edge is 0, and the same value is passed to the national-format header.
        Dim LeftV As Integer = 0
        If 0 = 印刷種別 Then
            ' The "事業所控" tag is printed only when no address block is used (印刷種別 0) and the caller
            ' asks for it.
            If iIs事業所控印刷あり Then
                p = New c印刷_Cell
                pdList.Add(p)
                With p
                    .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .Text1 = " 事業所控"
                    .top = 0
                    .height = 50
                    .width = 170

                End With
            End If
        End If

        ' For plan and report types, iIs自作書式印刷なし switches to the national-format header and ends
        ' here. The helper receives no instruction data, so its name label depends on printType
        ' alone.
        If printType = en訪問看護帳票.計画書_通常 _
            OrElse printType = en訪問看護帳票.計画書_精神 _
            OrElse printType = en訪問看護帳票.報告書_医療 _
            OrElse printType = en訪問看護帳票.報告書_介護 _
            OrElse printType = en訪問看護帳票.報告書_精神 Then

            If iIs自作書式印刷なし Then
                s_Print計画書及び報告書_国指定書式用Header(rd, printWidth, printType, pdList, RefTop, 印刷種別, LeftV, Top)
                Return
            End If

        End If

        ' Instruction types other than 指示書_点滴 shift the grid down by 120, leaving room for the
        ' two-line title.
        If printType = en訪問看護帳票.指示書_通常 OrElse printType = en訪問看護帳票.指示書_特別 OrElse printType = en訪問看護帳票.指示書_精神 Then
            Top += 120

        End If

        ' For 記録書Ⅰ_初回訪問看護記録 and 記録書Ⅱ only the title and offset are applied; no grid rows are added
        ' and RefTop is left as the caller passed it.
        If printType = en訪問看護帳票.記録書Ⅰ_初回訪問看護記録 OrElse printType = en訪問看護帳票.記録書Ⅱ Then
            Top += 70
        Else
            If printType = en訪問看護帳票.記録書Ⅰ_フェイスシート Then
                Top += 80
            End If
            ' Information letters shift down by 250. For example, with 印刷種別 0, Top becomes 150 +
            ' 250 = 400.
            If printType = en訪問看護帳票.情報提供書_保健所 OrElse printType = en訪問看護帳票.情報提供書_市町村 Then
                Top += 250
            End If

            ' First grid row. Cell widths run 150 + 390 + 100 + 100 + 180 + 310 + 100 + 120, plus
            ' a 370-wide type-specific pair, for 1820 in all. The later rows also total 1820, so a
            ' width change here must be balanced elsewhere in the row.
            p = New c印刷_Cell
            pdList.Add(p)
            With p
                .FontName = "ＭＳ ゴシック" : .Fontsize = 9
                ' The label reads 患 者 when the nursing tab is active and 利用者 otherwise. Care
                ' insurance or a care-insurance report overrides it to 利用者.
                If Run.MinorNo = en.タブシート_番号.提供サービス計画書_訪問看護 Then
                    .Text1 = "患  者"
                Else
                    .Text1 = "利用者"
                End If
                If 帳票名 = "介護" Or printType = en訪問看護帳票.報告書_介護 Then
                    .Text1 = "利用者"
                End If

                .Text2 = "氏　名"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.真ん中
                .NoFrame = False

                .left = LeftV : .top = Top : .height = 70 : .width = 150
                .BackColor = bc
            End With

            ' p2 is a copy placed below the name label and marks the start of the second row. The
            ' insurance row, or the address row for types without one, is built from it.
            p2 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            With p2
                .Fontsize = 10
            End With
            ' Each CellCopy to the right takes the previous cell as template, so every new cell
            ' restates its font, width and colour.
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = 利用者_氏名
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 390
                .BackColor = System.Drawing.Color.White
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "性別"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 100
                .BackColor = bc
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = rd.seibetu
                .width = 100
                .BackColor = System.Drawing.Color.White
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "生年月日"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 180
                .BackColor = bc
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = FCLib.fc.d日付関係.和暦YMD(rd.birth, False)
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 310
                .BackColor = System.Drawing.Color.White
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "年齢"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 100
                .BackColor = bc
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                ' The age is computed from the birth date at 計画基準日.
                .Text1 = FCLib.fc.d日付関係.年齢(rd.birth, 計画基準日) & " 歳"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 120
                .BackColor = System.Drawing.Color.White
            End With

            ' Normal and psychiatric instructions end the row with an insurance-kind or facility
            ' label and a blank value. Information letters use an occupation pair; every other
            ' type shows the care level. Each pair is 370 wide.
            If printType = en訪問看護帳票.指示書_通常 OrElse printType = en訪問看護帳票.指示書_精神 Then
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"

                    ' The label font drops by one point so its two-line text fits the 80-wide
                    ' cell.
                    .Fontsize -= 1
                    If printType = en訪問看護帳票.指示書_精神 Then
                        .Text1 = "施設"
                        .Text2 = "名"
                    Else
                        .Text1 = "保険" : .Text2 = "区分"
                    End If

                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 80
                    .BackColor = bc
                End With
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "" '印刷対象帳票からデータをセットしてもらう事にする　2016.9.1
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 290
                    .BackColor = System.Drawing.Color.White
                End With
            ElseIf printType = en訪問看護帳票.情報提供書_市町村 OrElse printType = en訪問看護帳票.情報提供書_保健所 Then
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "職業"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 80
                    .BackColor = bc
                End With
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = ""
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 290
                    .BackColor = System.Drawing.Color.White
                End With
            ElseIf printType = en訪問看護帳票.記録書Ⅰ_フェイスシート Then
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "要介護度"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 160
                    .BackColor = bc
                End With
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = ""
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 210
                    .BackColor = System.Drawing.Color.White
                End With

            Else
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "要介護度"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 160
                    .BackColor = bc
                End With
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = Me.要介護度
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 210
                    .BackColor = System.Drawing.Color.White
                End With
            End If
            ' Instruction types, the face sheet and information letters skip the insurance row. p
            ' starts at p2's position, so the address row follows the name row directly.
            If printType = en訪問看護帳票.指示書_通常 OrElse printType = en訪問看護帳票.指示書_特別 _
                OrElse printType = en訪問看護帳票.指示書_精神 OrElse printType = en訪問看護帳票.指示書_点滴 _
                OrElse printType = en訪問看護帳票.記録書Ⅰ_フェイスシート _
                OrElse printType = en訪問看護帳票.情報提供書_市町村 OrElse printType = en訪問看護帳票.情報提供書_保健所 Then
                p = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
            Else
                ' The insurance row is 270 + 220 + 220 + 130 + 300 + 680 = 1820 wide. p is copied
                ' below its first cell before p2 walks right, so the address row starts
                ' underneath.
                With p2
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "被保険者番号"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 270
                    .BackColor = bc
                End With
                p = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)

                With p2
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = Me.被保険者番号
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 220
                    .BackColor = System.Drawing.Color.White
                End With
                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p2
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "保険者番号"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 220
                    .BackColor = bc
                End With
                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p2
                    .FontName = "ＭＳ ゴシック"
                    ' Only the first six characters of the insurer number are printed.
                    .Text1 = Left(Me.保険者番号, 6)
                    .width = 130
                    .BackColor = System.Drawing.Color.White
                End With
                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p2
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "認定の有効期間"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 300
                    .BackColor = bc
                End With

                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p2
                    .FontName = "ＭＳ ゴシック"
                    Dim s, e As String
                    ' An unset start or end date prints as a blank placeholder, so the range can
                    ' be filled in by hand.
                    If FCLib.mAdo.isNullDate(Me.認定有効期間開始) = False Then
                        s = FCLib.fc.d日付関係.和暦YMD(Me.認定有効期間開始, False)
                    Else
                        s = "　　　年　月　日"
                    End If
                    If FCLib.mAdo.isNullDate(Me.認定有効期間終了) = False Then
                        e = FCLib.fc.d日付関係.和暦YMD(Me.認定有効期間終了, False)
                    Else
                        e = "　　　年　月　日"
                    End If
                    .Text1 = s & "～" & e
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 680
                    .BackColor = System.Drawing.Color.White
                End With
            End If

            '住所
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "住　所"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 150
                .BackColor = bc
            End With
            ' p2 marks the row below the address row, where the contact block or, for instruction
            ' types, the end of the header goes.
            p2 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            '住所
            Dim str利用者住所 As String = Me.利用者_住所1 + Me.利用者_住所2
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "〒 " & Me.利用者_郵便番号
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 1240
                .BackColor = System.Drawing.Color.White
            End With
            ' The address overlay is shifted by +2 and +220 and drawn without a frame, so the
            ' postal code and both address lines share one framed cell.
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
            With p
                .top += 2
                .FontName = "ＭＳ ゴシック"
                .NoFrame = True
                .left += 220
                .Text1 = Me.利用者_住所1
                .Text2 = Me.利用者_住所2
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.真ん中
                .width = 1240
                .BackColor = System.Drawing.Color.White

                .height = .height
                ' A second address line switches the overlay to 8 points so two lines fit the
                ' 70-high row.
                If Me.利用者_住所2 <> "" Then
                    .Fontsize = 8
                End If

            End With
            ' The next cell undoes the overlay's +2 and +220 shifts and restores the frame,
            ' returning the row to its normal grid.
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .top -= 2
                .FontName = "ＭＳ ゴシック"
                .Fontsize = 10
                .NoFrame = False
                .left -= 220
                .Text1 = "電話番号"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 160
                .BackColor = bc
                .height = .height
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = Me.利用者_TEL
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .width = 270
                .BackColor = System.Drawing.Color.White
            End With

            ' Instruction headers end after the address row. RefTop is the top of p2, and p2 is
            ' shrunk to 40 because the body starts there.
            If printType = en訪問看護帳票.指示書_通常 OrElse printType = en訪問看護帳票.指示書_特別 _
                OrElse printType = en訪問看護帳票.指示書_精神 OrElse printType = en訪問看護帳票.指示書_点滴 Then
                RefTop = p2.top
                With p2
                    .height = 40
                End With
                Return
            End If
            ' Information letters have no contact block. The cell below is moved to the left edge
            ' 20 lower and becomes the doctor label, and p2 is hidden by removing its frame and
            ' colour.
            If printType = en訪問看護帳票.情報提供書_保健所 OrElse printType = en訪問看護帳票.情報提供書_市町村 Then
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With p
                    .left = 0
                    .top += 20 : .NoFrame = True
                    .BackColor = System.Drawing.Color.Empty
                End With
                With p2
                    .NoFrame = True
                    .BackColor = System.Drawing.Color.Empty
                End With
            Else
                ' The contact label is 140 high and spans two 70-high subrows: address, then
                ' relationship, name and phone.
                With p2
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "連絡先"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 150
                    .height = 140
                    .BackColor = bc
                End With

                ' p is placed below the 140-high contact label and becomes the doctor row.
                p = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p2
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "住所"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 120
                    .height = 70
                    .BackColor = bc
                End With

                ' pSub starts the second contact subrow beneath the address label. It is 120 + 280
                ' + 140 + 700 + 160 + 270 = 1670 wide, plus the 150 contact label to its left.
                pSub = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                '住所
                str利用者住所 = Me.緊急連絡先_住所1 + Me.緊急連絡先_住所2 + Me.緊急連絡先_住所3
                ' The emergency contact's three address parts are joined and wrapped at 35
                ' characters. The first two lines are overlaid beside the postal code.
                strSp = m印刷処理.MakeSentence(str利用者住所, 35, vbCrLf, False)
                ReDim Preserve strSp(2)
                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p2
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "〒 " & Me.緊急連絡先_郵便番号
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 1550
                    .BackColor = System.Drawing.Color.White
                End With
                p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                With p2
                    .FontName = "ＭＳ ゴシック"
                    .NoFrame = True
                    .left += 220
                    .Text1 = strSp(1)
                    .Text2 = strSp(2)
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 1550
                    .BackColor = System.Drawing.Color.White
                End With

                '続柄
                With pSub
                    ' The relationship label reuses pSub, which was copied before p2 moved right,
                    ' so it lines up under the address label.
                    .Text1 = "続柄"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 120
                    .height = 70
                    .BackColor = bc
                End With

                pSub = pSub.CellCopy(pSub, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pSub
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = Me.緊急連絡先_続柄
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 280
                    .BackColor = System.Drawing.Color.White
                End With

                pSub = pSub.CellCopy(pSub, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pSub
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "氏　名"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 140
                    .height = 70
                    .BackColor = bc
                End With

                pSub = pSub.CellCopy(pSub, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pSub
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = Me.緊急連絡先_氏名
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 700
                    .BackColor = System.Drawing.Color.White
                End With

                pSub = pSub.CellCopy(pSub, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                '電話番号
                With pSub
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "電話番号"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 160
                    .BackColor = bc
                End With

                pSub = pSub.CellCopy(pSub, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With pSub
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = Me.緊急連絡先_TEL
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    .width = 270
                    .BackColor = System.Drawing.Color.White
                End With
            End If
            ' Set for information letters, the face sheet and plan or report types. For these the
            ' hospital, doctor name and doctor phone value cells are left empty, while their
            ' labels still print.
            Dim bNoえんぴつ As Boolean = False
            If printType = en訪問看護帳票.情報提供書_保健所 OrElse printType = en訪問看護帳票.情報提供書_市町村 _
                OrElse printType = en訪問看護帳票.記録書Ⅰ_フェイスシート _
                OrElse printType = en訪問看護帳票.計画書_精神 OrElse printType = en訪問看護帳票.計画書_通常 _
                OrElse printType = en訪問看護帳票.報告書_医療 OrElse printType = en訪問看護帳票.報告書_介護 OrElse printType = en訪問看護帳票.報告書_精神 Then
                bNoえんぴつ = True
            End If
            '主治医
            With p
                ' The doctor row is 150 + 210 + 590 + 160 + 280 + 160 + 270 = 1820 wide.
                .FontName = "ＭＳ ゴシック"
                .NoFrame = False

                .Text1 = "主治医"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 150
                ' Information letters make the doctor label 140 high so it also spans the
                ' doctor-address subrow added below.
                If printType = en訪問看護帳票.情報提供書_保健所 OrElse printType = en訪問看護帳票.情報提供書_市町村 Then
                    .height = 140
                Else
                    .height = 70
                End If
                .BackColor = bc
            End With

            ' p3 is copied below the doctor label. It becomes the support-office label, or is
            ' hidden for information letters.
            Dim p3 As c印刷_Cell = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            '医療機関名
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "医療機関名"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 210
                .height = 70
                .BackColor = bc
            End With
            ' Both hospital name parts are joined with a space and wrapped at 16 characters, two
            ' lines at most. The doctor name below wraps at 7.
            str利用者住所 = Me.主治医_病院名1 + " " + Me.主治医_病院名2
            strSp = m印刷処理.MakeSentence(str利用者住所, 16, vbCrLf, False)
            ReDim Preserve strSp(2)

            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                If bNoえんぴつ Then
                Else
                    .Text1 = strSp(1)
                    .Text2 = strSp(2)
                End If

                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .width = 590
                .BackColor = System.Drawing.Color.White
            End With
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "主治医名"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 160
                .BackColor = bc
            End With

            strSp = m印刷処理.MakeSentence(Me.主治医_医師名, 7, vbCrLf, False)
            ReDim Preserve strSp(2)
            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                If bNoえんぴつ Then
                Else
                    .Text1 = strSp(1)
                    .Text2 = strSp(2)
                End If

                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .width = 280
                .BackColor = System.Drawing.Color.White
            End With

            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            '電話番号
            With p
                .FontName = "ＭＳ ゴシック"
                .Text1 = "電話番号"
                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 160
                .BackColor = bc
            End With

            p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
            With p
                .FontName = "ＭＳ ゴシック"
                If bNoえんぴつ Then
                Else
                    .Text1 = Me.主治医_TEL
                End If

                .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                .width = 270
                .BackColor = System.Drawing.Color.White
            End With
            ' Information letters add a doctor-address subrow under the hospital column (left 150,
            ' width 210) instead of the support-office block.
            If printType = en訪問看護帳票.情報提供書_保健所 OrElse printType = en訪問看護帳票.情報提供書_市町村 Then
                With p3
                    .NoFrame = True
                    .BackColor = System.Drawing.Color.Empty

                End With
                ' The new p3 is copied below the last cell of the doctor row and then moved left
                ' to 150 to start the address subrow.
                p3 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

                With p3
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "住所"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 210
                    .left = 150
                    .BackColor = bc
                End With

                p3 = p3.CellCopy(p3, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                strSp = m印刷処理.MakeSentence(Me.主治医住所_都道府県 + Me.主治医住所_市区町村 + Me.主治医住所_その他, 38, vbCrLf, False)
                With p3
                    .BackColor = System.Drawing.Color.White : .width = printWidth - .left
                    .NoFrame = False
                End With

                ' RefTop is the bottom of the doctor-address cell, which spans from its left edge
                ' to printWidth.
                RefTop = p3.top + p3.height
                If bNoえんぴつ Then
                Else
                    p3 = p3.CellCopy(p3, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p3
                        .Text1 = strSp(1)
                        .BackColor = System.Drawing.Color.White
                        .NoFrame = True : .height = 35
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                    End With
                    If strSp.Length > 2 Then
                        p3 = p3.CellCopy(p3, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                        With p3
                            .Text1 = strSp(2) : .width = printWidth - .left
                        End With

                    End If
                End If

            Else
                '居宅介護支援事業所名
                With p3
                    ' The support-office label is 450 wide and 150 high, holding three 50-high
                    ' lines of office name, care manager and phone.
                    .FontName = "ＭＳ ゴシック"
                    .Text1 = "居宅介護支援事業所名"
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 450
                    .height = 150
                    .BackColor = bc
                End With


                ' Only the 利用者状況記録 header copies a cell below the office label, for the family and
                ' housing boxes.
                If is利用者状況記録 Then
                    p2 = p3.CellCopy(p3, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                End If

                ' RefTop is set to the bottom of the office block here and is moved further down
                ' only when the boxes are added.
                Dim Y As Integer = p3.top + p3.height
                RefTop = Y

                ' The value cell starts as a copy of the 450-wide label.
                p = p3.CellCopy(p3, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                With p
                    .BackColor = System.Drawing.Color.White
                    ' The width becomes printWidth minus the 450 label width; for example, a
                    ' printWidth of 1820 gives 1370.
                    .width = printWidth - .width
                End With
                ' Three unframed 50-high lines are overlaid on the framed value cell: office name,
                ' care manager, then phone.
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                With p
                    .height = 50
                    .NoFrame = True
                    .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

                    ' The office name is taken for service kind 43 when that gives non-empty text,
                    ' otherwise for kind 46, the same order as the address lookup.
                    If mBrivariaModule.Get事業所名称_サービス種別(支援事業所_番号, 43) <> "" Then
                        .Text1 = mBrivariaModule.Get事業所名称_サービス種別(支援事業所_番号, 43)
                    Else
                        .Text1 = mBrivariaModule.Get事業所名称_サービス種別(支援事業所_番号, 46)
                    End If

                End With
                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With p
                    .height = 50
                    .Text1 = "担当ケアマネ：" & Me.支援事業所_ケアマネ
                End With

                p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                With p
                    .height = 50
                    .Text1 = "TEL：" & Me.支援事業所_TEL
                End With
                ' Two boxes, each half of printWidth and 700 high, sit side by side under the
                ' office block: the family diagram on the left and housing on the right.
                If is利用者状況記録 Then
                    With p2
                        .Text1 = ""

                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中
                        ' The half width is converted to Integer with banker's rounding under
                        ' Option Strict Off; for example, 1821 / 2 = 910.5 becomes 910.
                        .width = printWidth / 2
                        .height = 700
                        .BackColor = System.Drawing.Color.White
                    End With
                    ' RefTop moves to the bottom of the 700-high boxes, so the caller's body
                    ' starts below them.
                    RefTop = p2.top + p2.height

                    Dim p4 As c印刷_Cell
                    p4 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p4
                        .FontName = "ＭＳ ゴシック"
                        .Text1 = "【家族構成図（介護者の状況等）】"
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                        .NoFrame = True
                        .width = 500
                        .height = 50
                        .top += 5
                        .left += 5
                    End With
                    p4 = p4.CellCopy(p4, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
                    ' The family diagram is drawn from 家族図 starting at the top of the cell below
                    ' the box heading.
                    mBrivariaModule.PrintCell家族図(pdList, Me.家族図, p4.top, 50, 8, 36)

                    p2 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
                    With p2
                        .Text1 = ""
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                        .width = printWidth / 2
                        .BackColor = System.Drawing.Color.White
                    End With

                    p4 = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
                    With p4
                        .FontName = "ＭＳ ゴシック"
                        .Text1 = "【住居の状況（間取り等）】"
                        .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
                        .NoFrame = True
                        .width = 500
                        .height = 50
                        .top += 5
                        .left += 5
                    End With

                End If


            End If

        End If

    End Sub
    ''' <summary>
    ''' National-format header for plan and report types. It has three rows with 200-wide labels:
    ''' name, birth date and age; a care-level scale with a circle on the current level; and the
    ''' address. l and t are the grid origin, and RefTop ends at the bottom of the address row.
    ''' </summary>
    Private Sub s_Print計画書及び報告書_国指定書式用Header(ByVal rd As cCashRiyosya,
          ByVal printWidth As Integer, ByVal printType As Integer,
          ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, Optional 印刷種別 As Integer = 0,
          Optional l As Integer = 0, Optional t As Integer = 0, Optional iShizisyoData As cデータ_提供サービス計画書_訪問看護指示書 = Nothing)
        ' The caller passes no instruction data, so 帳票名 stays empty and only printType decides the
        ' name label.
        Dim 帳票名 As String = ""
        If iShizisyoData IsNot Nothing Then
            帳票名 = iShizisyoData.保険区分
        End If
        Dim p As New c印刷_Cell
        pdList.Add(p)
        With p
            .FontName = "ＭＳ ゴシック" : .Fontsize = 9

            ' The label reads 利用者氏名 for care-insurance data or a care-insurance report, and 患者氏名
            ' otherwise.
            If 帳票名 = "介護" Or printType = en訪問看護帳票.報告書_介護 Then
                .Text1 = "利用者氏名"
            Else
                .Text1 = "患者氏名"
            End If
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .TextAlignV = FCLib.en.印刷セル_テキスト印刷位置.真ん中
            .NoFrame = False
            .left = l : .top = t : .height = 70 : .width = 200
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With


        ' Copies are made below the first label before walking right, so the later rows start at
        ' the left origin l.
        Dim p2 As c印刷_Cell = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .FontName = "ＭＳ ゴシック"
            .Text1 = " " & Me.利用者_氏名
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 500
            .BackColor = System.Drawing.Color.White
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .FontName = "ＭＳ ゴシック"
            .Text1 = "生年月日"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 200
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .FontName = "ＭＳ ゴシック"
            .Text1 = " " & FCLib.fc.d日付関係.和暦YMD(rd.birth, False)
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左 : .width = 550
            .BackColor = System.Drawing.Color.White
        End With

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .FontName = "ＭＳ ゴシック"
            .Text1 = "年齢"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中 : .width = 200
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .FontName = "ＭＳ ゴシック"
            .Text1 = "  " & FCLib.fc.d日付関係.年齢(rd.birth, 計画基準日) & " 歳"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = printWidth - .left : .BackColor = System.Drawing.Color.White

        End With
        ' RefTop is advanced after each row, so its final value is the bottom of the address row.
        RefTop = p.top + p.height
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        With p
            ' The 200-wide label is split over two lines through Text1 and Text2.
            .Text1 = "要介護認" : .Text2 = "定の状況"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中
            .left = l
            .width = 200
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        p2 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)
        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        With p
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左

            .Text1 = "　 自立　　要支援　（１　 　２）　要介護　（１　 　２　 　３　 　４　 　５）"
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.White
        End With
        ' An unframed 50-wide circle cell is overlaid on the printed scale. Its left edge is set
        ' from 要介護度; for example, 要介護３ places it at 1145.
        Dim wc As c印刷_Cell = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
        With wc
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中
            .NoFrame = True : .WithCircle = 20
            Select Case Me.要介護度
                Case "自立"
                    .left = 270
                Case "要支援１"
                    .left = 540
                Case "要支援２"
                    .left = 655
                Case "要介護１"
                    .left = 915
                Case "要介護２"
                    .left = 1030
                Case "要介護３"
                    .left = 1145
                Case "要介護４"
                    .left = 1260
                Case "要介護５"
                    .left = 1375
                ' Any value without a matching position, including an empty one, gets no circle
                ' because WithCircle is set to 0.
                Case Else
                    .WithCircle = 0
            End Select
            .width = 50
        End With
        RefTop = p.top + p.height
        ' The address label is placed at p2, the copy below the care-level label, so it starts at
        ' the left origin again.
        p = p2.CellCopy(p2, pdList, FCLib.en.印刷セル_コピー方向.上, 1)
        With p
            .FontName = "ＭＳ ゴシック"
            .Text1 = "住　　所"
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.真ん中
            .width = 200
            .BackColor = mBrivariaModule.mPrintBackColor_Gray
        End With
        p2 = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.下, 1)

        p = p.CellCopy(p, pdList, FCLib.en.印刷セル_コピー方向.右, 1)
        '住所
        With p
            .FontName = "ＭＳ ゴシック"
            ' The postal code and both address lines share one line, and the value cell stretches
            ' to printWidth.
            .Text1 = "〒" & 利用者_郵便番号 & " " & Me.利用者_住所1 & Me.利用者_住所2
            .TextAlignH = FCLib.en.印刷セル_テキスト印刷位置.左
            .width = printWidth - .left
            .BackColor = System.Drawing.Color.White


        End With

        ' RefTop is the bottom of the address row, where the caller continues the national-format
        ' body.
        RefTop = p.top + p.height

    End Sub
End Class
