' Shared helpers for a care-records screen set. Module fields keep screen modes, earlier ComboBox
' choices and colors across forms. Functions read and write per-user tables through cAdo, color
' deadline dates using settings from color.ini, fill combo boxes and build print cells.
' DB経過記録や注意事項への保存Proc appends rows to the support-record and caution tables, and 経過記録作成日_Update
' then copies the latest date and row count into M_利用者_個人. The 利用者個人 updaters take a SEQ lock from
' mLock unless the caller passes a locked cAdo; the history save and delete always take one. Print
' helpers extend a caller-owned list of c印刷_Cell by copying the previous cell, so the call order
' decides the layout.
Option Explicit On

Imports System.Text.RegularExpressions
Imports System.Collections.Generic
Imports FCLib
Imports FCLib.mAdo

Module mBrivariaModule
    ''' <summary>
    ''' Public module fields are shared by every form that uses this module, so a value set on one
    ''' screen stays visible to the next until it is overwritten.
    ''' </summary>
    Public MyImage_DropingImg As Image
    Public MyImage_DroppedBox As MyImage
    Public MyFileAndImage_DroppedBox As MyFileAndImage
    ''' <summary>
    ''' Base year-month kept as an integer. Make対象年月Combo sets it to the current month, or to the
    ''' previous month while the day is 10 or less.
    ''' </summary>
    Private mYYYYMM As Integer

#Region "パブリック定数/変数"
    Public mIs日誌_ひな型作成モード As Boolean = False
    Public m日誌作成モード As Integer = 1  '1:日付取得モード/2:不定期のみ作成モード'
    Public m日誌閲覧モード As Integer = 0  '0:編集モード/1:閲覧のみモード'

#Region "画面のComboBoxの前回選択値保持用の変数"
    ''' <summary>
    ''' Each field keeps a screen's last SelectedIndex so that index can be selected again; the
    ''' default 0 picks the first item.
    ''' </summary>
    Public m計画書1SelectedIndex As Integer = 0
    Public m予防計画書SelectedIndex As Integer = 0
    Public m担当者会議SelectedIndex As Integer = 0
    Public m照会内容SelectedIndex As Integer = 0
    Public mモニタリングJokyoListSelectedIndex As Integer = 0
    Public m評価表SelectedIndex As Integer = 0
    Public m提供計画書SelectedIndex As Integer = 0
    Public m提供計画書_直前の計画書 As Integer = 0


    Public m居宅療養管理指導SelIndex As Integer = 0
    '提供票制度
    Public m提供計画書_指示書SelectedIndex As Integer = 0
    Public m提供計画書_計画書SelectedIndex As Integer = 0
    Public m提供計画書_記録書ⅠSelectedIndex As Integer = 0
    Public m提供計画書_記録書ⅡSelectedIndex As Integer = 0
    Public m提供計画書_報告書SelectedIndex As Integer = 0
    Public m提供計画書_情報提供書SelectedIndex As Integer = 0

    '包括支援計画書
    Public m包括的自立支援SelIndex As Integer = 0

    'リハビリ計画書
    Public mリハビリ計画SelIndex As Integer = 0
    '栄養ケア計画書
    Public m栄養ケア計画SelIndex As Integer = 0
#End Region

    '居宅サービス計画書リストソート項目について、番号順に並べてある場合にTrue
    Public m記録系_番号ソートフラグ As Boolean = False
    Public m一覧_ソート項目_居宅S計画 As Integer = 0
    Public Is予防サービス評価表を複写しない As Boolean = False
    Public Is計画書2を旧形式で作成 As Boolean = False
    ''' <summary>
    ''' Fixed RGB fills. Unlike the deadline colors further down, these are not read from color.ini.
    ''' </summary>
    Public m排尿Color As Color = Color.FromArgb(159, 186, 227)
    Public m排便Color As Color = Color.FromArgb(229, 202, 158)
    Public mPrintBackColor_Gray As Color = Color.FromArgb(232, 232, 232)
#End Region

    ''' <summary>
    ''' Data holder whose fields mirror the parameters of DB経過記録や注意事項への保存Proc; that function takes
    ''' separate arguments rather than an instance of this class.
    ''' </summary>
    Public Class c経過記録や注意事項への保存
        Public サービス名称 As String
        Public FK_利用者 As String
        Public 姓名 As String
        Public Date登録日 As Date
        Public Time登録日 As Date
        Public 分類 As String
        Public 報告者 As String
        Public 内容 As String
        Public 選択済み_連絡メール_グループ名 As String
    End Class

    ''' <summary>
    ''' Attaches a new cMyContextMenu, bound to the table name and each item's DB field name, to
    ''' every TextBox or TransTextbox in itemList, and returns the text boxes that received a menu.
    ''' </summary>
    Public Function SetContextMenu(ByVal DB_TBL_NAME As String, ByVal itemList As List(Of cItemData), Optional ByVal iダイアログに表示する項目名 As String = "") As Control()
        Dim vデータリスト As New List(Of Control)
        For Each Obj As cItemData In itemList
            If TypeOf Obj.画面_コントロール Is TextBox Then
                Dim vFieldType As TextBox
                vFieldType = Obj.画面_コントロール
                ' A plain TextBox always gets an empty dialog item name; only the TransTextbox
                ' branch passes iダイアログに表示する項目名 through.
                vFieldType.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME, Obj.DB_項目名, "", Nothing, Nothing)
                vデータリスト.Add(vFieldType)
            ElseIf TypeOf Obj.画面_コントロール Is TransTextbox Then
                Dim vFieldType As TransTextbox
                vFieldType = Obj.画面_コントロール
                ' The menu goes on the inner TextBox1, and that inner box, not the wrapper
                ' control, is what is added to the returned array.
                vFieldType.TextBox1.ContextMenuStrip = New cMyContextMenu(DB_TBL_NAME, Obj.DB_項目名, iダイアログに表示する項目名, Nothing, Nothing)
                vデータリスト.Add(vFieldType.TextBox1)
            End If
        Next
        ' Controls of any other type are skipped, so the array can be shorter than itemList or
        ' empty.
        Return vデータリスト.ToArray
    End Function

    ''' <summary>
    ''' 包括自立支援/ケアプラン作成日は 最新の基準日と、最大番号を保存します。
    ''' </summary>
    ''' <param name="TBLName"></param>
    ''' <param name="FindNo">番号を取得するフィールド名</param>
    ''' <param name="SetNoField">番号をセットするフィールド名</param>
    ''' <param name="FindDate">日付を取得するフィールド名</param>
    ''' <param name="SetDateField">日付をセットするフィールド名</param>
    ''' <param name="i回数">trueならばTBLは累積的なタイプであるとして、Count(*)を使用して最大番号を求める</param>
    ''' <remarks></remarks>
    Public Sub 利用者個人_計画書作成日_update(ByVal TBLName As String, ByVal FindNo As String, ByVal SetNoField As String, ByVal FindDate As String, ByVal SetDateField As String _
                        , Optional ByVal i回数 As Boolean = False, Optional ByVal i条件 As String = "", Optional ByVal iLockedAdo As cAdo = Nothing)
        ' The extra condition is joined after the user filter, so callers pass only the bare
        ' expression without a leading And.
        If i条件 <> "" Then i条件 = "And " & i条件
        Dim vAdo As cAdo
        If iLockedAdo Is Nothing Then
            vAdo = mLock.LockDB(en.LOCK_TYPE.SEQ)
        Else
            vAdo = iLockedAdo
        End If
        Dim vDate As Date, vNo As Integer
        With vAdo
            ' Max over the date field for the currently selected user (Selected利用者Key, with quotes
            ' doubled). The prefix from AdoMakeSqlWhere is followed directly by that user
            ' condition.
            .GetRs(String.Format("Select Max([{0}]) As [最新計画書基準日] From [{1}] {2} [FK_利用者] = '{3}' {4}", FindDate, TBLName, AdoMakeSqlWhere("", False), Replace(Selected利用者Key, "'", "''"), i条件))
            If Not .EOF Then vDate = .GetDate("最新計画書基準日")
            ' With i回数 the stored number is the row count, not the largest value. For example, a
            ' user with rows numbered 1, 2 and 5 stores 3 instead of 5.
            If i回数 Then
                .GetRs(String.Format("Select Count(*) As [最大番号]  From [{0}] {1} [FK_利用者] = '{2}' {3}", TBLName, AdoMakeSqlWhere("", False), Replace(Selected利用者Key, "'", "''"), i条件))
            Else
                .GetRs(String.Format("Select Max([{0}]) As [最大番号]  From [{1}] {2} [FK_利用者] = '{3}' {4}", FindNo, TBLName, AdoMakeSqlWhere("", False), Replace(Selected利用者Key, "'", "''"), i条件))
            End If
            If Not .EOF Then vNo = .GetInt("最大番号")
            ' The same cAdo is reused to open the user's M_利用者_個人 row for update, which replaces
            ' the result sets read above. The date and number are written only when that row
            ' exists.
            .GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", Replace(Selected利用者Key, "'", "''")))
            If Not .EOF Then
                .SetDate(SetDateField, vDate)
                .SetInt(SetNoField, vNo)
                .Update()
            End If
        End With
        If iLockedAdo Is Nothing Then mLock.UnLockDB(vAdo, "", Nothing)
    End Sub
    ''' <summary>
    ''' Resets the same pair of fields on the selected user's M_利用者_個人 row, writing a Nothing date
    ''' and Integer.MinValue as the number. The locking rule is the same as in the update routine
    ''' above.
    ''' </summary>
    Public Sub 利用者個人_計画書作成日_Clear(ByVal SetNoField As String, ByVal SetDateField As String, Optional ByVal iLockedAdo As cAdo = Nothing)
        Dim vAdo As cAdo
        If iLockedAdo Is Nothing Then
            vAdo = mLock.LockDB(en.LOCK_TYPE.SEQ)
        Else
            vAdo = iLockedAdo
        End If
        With vAdo
            .GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", Replace(Selected利用者Key, "'", "''")))
            If Not .EOF Then
                .SetDate(SetDateField, Nothing)
                .SetInt(SetNoField, Integer.MinValue)
                .Update()
            End If
        End With
        If iLockedAdo Is Nothing Then mLock.UnLockDB(vAdo, "", Nothing)
    End Sub

    ''' <summary>
    ''' Refills LoadCombo with the M_履歴 rows whose 項目名 equals LoadKoumoku. Each row's 値 becomes an
    ''' item keyed by its 更新キー, and both the text and the old items are cleared first. The same
    ''' ComboBox is returned.
    ''' </summary>
    Public Function GetHistoryComboData(ByVal LoadKoumoku As String, ByRef LoadCombo As ComboBox) As ComboBox
        Dim Ado As cAdo = fc.AdoObj_Seq
        Ado.GetRs(String.Format("Select * From [{0}] {1} {2} '{3}' {4}", "M_履歴", mAdo.AdoMakeSqlWhere("", False), "[項目名] = ", Replace(LoadKoumoku, "'", "''"), ""))
        With LoadCombo
            .Text = "" : .Items.Clear()
            Do Until Ado.EOF
                .Items.Add(New cComboData(Ado.GetString("値"), Ado.GetString("更新キー")))
                Ado.MoveNext()
            Loop
        End With
        Return LoadCombo
    End Function

    ''' <summary>
    ''' 履歴保存を行っている場合、最大変換数を取得する
    ''' </summary>
    ''' <param name="adoObj">adoオブジェクトを使用する場合は設定！</param>
    ''' <param name="TblName">対象となるテーブル名</param>
    ''' <param name="KeyName">フィールド名</param>
    ''' <param name="i削除レコード含む">削除レコード含む場合は、On！</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get最大_計画基準番号_改(ByVal adoObj As cAdo, ByVal TblName As String, ByVal KeyName As String, Optional ByVal i削除レコード含む As Boolean = False _
                                     , Optional ByVal SearchString As String = "") As Integer
        ' Without a caller object the shared update connection is used, so its current result set
        ' is replaced by this query.
        If adoObj Is Nothing Then adoObj = fc.AdoObj_Upd

        Dim vWhere As String
        ' Rows whose レコード削除情報 is null are the only ones counted unless i削除レコード含む is set;
        ' SearchString is ANDed on as a bare condition.
        If SearchString <> "" Then
            If i削除レコード含む Then
                vWhere = "Where " & SearchString
            Else
                vWhere = "Where [レコード削除情報] is null And " & SearchString
            End If
        Else
            If i削除レコード含む Then
                vWhere = ""
            Else
                vWhere = "Where [レコード削除情報] is null"
            End If
        End If
        ' A Max query without GROUP BY returns one row even when nothing matches. The result is
        ' therefore normally Null2Int of that maximum plus 1; for example, a stored maximum of 7
        ' gives 8.
        Dim Sql As String = String.Format("Select Max([{0}]) as [最大Key] From [{1}] {2}", KeyName, TblName, vWhere)
        adoObj.GetRs(Sql)
        If Not adoObj.EOF Then
            Return mAdo.Null2Int(adoObj.GetInt("最大Key")) + 1
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' 履歴保存を行っているテーブルで【１件目】のPK_Key(通常番号)を返します。
    ''' </summary>
    ''' <param name="TblName">対象となるテーブル名</param>
    ''' <param name="KeyName">フィールド名</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get最大_計画基準番号(ByVal TblName As String, ByVal KeyName As String, Optional ByVal SearchString As String = "") As Integer
        Dim Ado As cAdo = fc.AdoObj_Seq
        Dim TmpInt As Integer
        ' Unlike the function above, SearchString must already contain its own Where keyword,
        ' deleted rows are not filtered out, and no 1 is added.
        Dim wSQL As String = String.Format("Select Max([{0}]) as [最大Key] From [{1}] {2}", KeyName, TblName, SearchString)
        Ado.GetRs(wSQL)
        If Not Ado.EOF Then
            ' A maximum that is not positive is returned as 0, so the result is never negative.
            If Ado.GetInt("最大Key") > 0 Then
                TmpInt = Ado.GetInt("最大Key")
            Else
                TmpInt = 0
            End If
        End If
        Return TmpInt
    End Function

    Public Sub SaveHistory(ByVal KoumokuMei As String, ByVal Str値 As String)
        Dim Ado As cAdo = mLock.LockDB(en.LOCK_TYPE.SEQ)
        ' The next sequence number is the current maximum plus 1, read through fc.AdoObj_Seq while
        ' the SEQ lock is held.
        Dim vSeq As Integer = Get最大_計画基準番号("M_履歴", "登録Seq番号", "") + 1
        ' Opening with 更新キー Is Null loads an updatable set that Append then extends with one new
        ' row.
        Ado.GetRs_Update("M_履歴", String.Format("[{0}] Is Null", "更新キー"))
        Ado.Append()
        Ado.SetInt("登録Seq番号", vSeq)
        Ado.SetString("項目名", KoumokuMei)
        Ado.SetString("値", Str値)
        Ado.Update()
        mLock.UnLockDB(Ado, "", Nothing)
    End Sub

    Public Sub DeleteHistory(ByVal Key As String, ByVal KoumokuMei As String, ByVal cmbBox As ComboBox)
        Dim Ado As cAdo = mLock.LockDB(en.LOCK_TYPE.SEQ)
        ' Removes the M_履歴 row with the given 更新キー under the SEQ lock, then reloads cmbBox so the
        ' deleted entry disappears from the list.
        Ado.GetRs_Update("M_履歴", String.Format("[{0}] = '{1}'", "更新キー", Replace(Key, "'", "''")))
        Ado.Delete()
        Ado.Update()
        mLock.UnLockDB(Ado, "", Nothing)
        GetHistoryComboData(KoumokuMei, cmbBox)
    End Sub
    Public Function SendTextBox(Myself As ToolStripMenuItem, sender As Object) As System.Windows.Forms.TextBox
        ' Walks from the clicked menu item to its owning ContextMenuStrip and returns the control
        ' that opened the menu, cast to TextBox.
        Dim MyContextMenu As ContextMenuStrip = Myself.Owner
        Dim MyTextBox As System.Windows.Forms.TextBox = MyContextMenu.SourceControl
        Return MyTextBox
    End Function

    ''' <summary>
    ''' 日付によって、更新期限カラーを設定するように変更
    '''   日付を与えれば、期限日のカラーを自動取得する
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function m更新期限カラー設定_モニタリングand支援経過(ByVal d As Date) As Color
        ' Starts as gray. The month before the current one turns green and the current month turns
        ' blue; any other month, including later months, stays gray.
        Dim vRtnColor As Color = Get更新期限カラー("グレー")

        ' Months are compared as 和暦YM text, so only the year and month of d matter and the day is
        ' ignored.
        If fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(Now, -1), False) Then
            vRtnColor = Get更新期限カラー("緑")
        ElseIf fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(Now, False) Then
            vRtnColor = Get更新期限カラー("青")
        ElseIf d <= fc.d日付関係.翌月または前月(Now, -2) Then
            vRtnColor = Get更新期限カラー("グレー")
        End If
        Return vRtnColor
    End Function

    ''' <summary>
    ''' 予防計画書の3か月毎の更新期限
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function m更新期限カラー設定_予防S計画(ByVal d As Date) As Color
        ' Four-month scale: this month is blue, one month back green, two back purple, three back
        ' 小豆, and anything older or in a later month stays gray.
        Dim vRtnColor As Color = Get更新期限カラー("グレー")

        If fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(Now, False) Then
            vRtnColor = Get更新期限カラー("青")
        ElseIf fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(Now, -1), False) Then
            vRtnColor = Get更新期限カラー("緑")
        ElseIf fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(Now, -2), False) Then
            vRtnColor = Get更新期限カラー("紫")
        ElseIf fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(Now, -3), False) Then
            vRtnColor = Get更新期限カラー("小豆")
        ElseIf d <= fc.d日付関係.翌月または前月(Now, -4) Then
            vRtnColor = Get更新期限カラー("グレー")
        End If
        Return vRtnColor
    End Function
    ''' <summary>
    ''' アセスメント、居宅S計画の6か月毎の更新期限
    ''' </summary>
    ''' <param name="d"></param>
    ''' <remarks></remarks>
    Public Function m更新期限カラー設定_アセスand居宅S計画(ByVal d As Date) As Color
        Dim vRtnColor As Color = Get更新期限カラー("グレー")

        ' Uses an integer year-month comparison, so every month from three months ago onward,
        ' including future months, is blue. Older months step through green, purple and 小豆 at
        ' four, five and six months back.
        If fc.d日付関係.西暦YM_Int(d) >= fc.d日付関係.西暦YM_Int(fc.d日付関係.翌月または前月(Now, -3)) Then
            vRtnColor = Get更新期限カラー("青")
        ElseIf fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(Now, -4), False) Then
            vRtnColor = Get更新期限カラー("緑")
        ElseIf fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(Now, -5), False) Then
            vRtnColor = Get更新期限カラー("紫")
        ElseIf fc.d日付関係.和暦YM(d, False) = fc.d日付関係.和暦YM(fc.d日付関係.翌月または前月(Now, -6), False) Then
            vRtnColor = Get更新期限カラー("小豆")
        ElseIf d <= fc.d日付関係.翌月または前月(Now, -7) Then
            vRtnColor = Get更新期限カラー("グレー")
        End If
        Return vRtnColor
    End Function
    ''' <summary>
    ''' 被保険者証用の有効期限が消えたので追加
    ''' </summary>
    ''' <param name="d"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function m更新期限カラー設定_被保険者証(ByVal d As Date) As Color
        Dim vRtnColor As Color = Color.Black
        Dim tmpDiff As Long

        ' tmpDiff is the number of days from d to now; it is positive once d is past. For example,
        ' d ten days ago gives 10, which is red.
        tmpDiff = DateDiff(DateInterval.Day, d, Now)
        If fc.d日付関係.和暦YMD(d, False) = fc.d日付関係.和暦YMD(Now, False) Then
            vRtnColor = Get更新期限カラー("赤")
        ElseIf Now > d And 30 > tmpDiff Then
            vRtnColor = Get更新期限カラー("赤")
        ElseIf Now > d And 30 <= tmpDiff Then
            vRtnColor = Get更新期限カラー("グレー")
        End If
        Return vRtnColor
    End Function

    Public Function m更新期限_ドット設定_被保険者証(ByVal d As Date) As String
        Dim vRtn As String = ""
        Dim tmpDiff As Long

        ' For a future d, tmpDiff is negative, so the checks below measure the days remaining.
        tmpDiff = DateDiff(DateInterval.Day, d, Now)

        ' Dots count down toward expiry: 20 days left gives ".", 45 days gives "..", 75 days gives
        ' "...". Dates 90 or more days ahead, and past dates, give "".
        If Now < d And tmpDiff > (-30) Then
            vRtn = "."
        ElseIf Now < d And tmpDiff > (-60) Then
            vRtn = ".."
        ElseIf Now < d And tmpDiff > (-90) Then
            vRtn = "..."
        Else
            vRtn = ""
        End If
        Return vRtn
    End Function

    Public Function Get更新期限カラー(ByVal ColorName As String) As Color
        ' Reads the color text for key 更新期限_<name> in section 更新期限色設定(BRIVARIA) of color.ini and
        ' converts it with PropIni.ToRGB.
        Return PropIni.ToRGB(PropIni.GetString("更新期限色設定(BRIVARIA)", "更新期限_" & ColorName, "color.ini"), 255)
    End Function

    Public Sub RichTextSetColor(ByVal RichTxtBox As RichTextBox, ByVal serchText As String)
        ' Carriage returns are removed before matching so that each line break counts as one
        ' character, keeping match indexes aligned with RichTextBox.Select positions.
        Dim str As String = RichTxtBox.Text.Replace(vbCr, "")
        If serchText.Length > 0 And RichTxtBox.Text.Length > 0 Then
            ' serchText is used as a regular-expression pattern, so characters such as . or ( act
            ' as regex syntax. Each match gets a yellow background and a bold copy of the box's
            ' font.
            Dim r As New Regex(serchText)
            Dim vmc As MatchCollection = r.Matches(str)
            RichTxtBox.HideSelection = True
            For Each vM As Match In vmc
                RichTxtBox.Select(vM.Index, vM.Length)
                RichTxtBox.SelectionBackColor = Color.Yellow
                RichTxtBox.SelectionFont = New Font(RichTxtBox.Font.FontFamily, RichTxtBox.Font.Size, FontStyle.Bold)
            Next
            ' Clears the selection after highlighting so the last match is not left selected.
            RichTxtBox.Select(0, 0)
        End If
    End Sub

#Region "月計表入力系"
    ''' <summary>
    ''' サービス計画書や居宅療養管理指導関連で使用する「対象年月」コンボの作成を行う
    ''' </summary>
    ''' <param name="cb"></param>
    ''' <remarks></remarks>
    Public Sub Make対象年月Combo(ByRef cb As ComboBox)
        Dim vC() As cComboData
        Dim vDate As Date
        ' Up to the 10th the base is the previous month. DateSerial handles month 0: on the 5th of
        ' January the base becomes December 1st of the year before.
        If fc.d日付関係.日付D_Int(fc.d日付関係.当日(False)) > 10 Then
            vDate = DateSerial(Year(fc.d日付関係.当日(False)), Month(fc.d日付関係.当日(False)), 1)
        Else
            vDate = DateSerial(Year(fc.d日付関係.当日(False)), Month(fc.d日付関係.当日(False)) - 1, 1)
        End If

        mYYYYMM = fc.d日付関係.西暦YM_Int(vDate)

        ' The list is built from today's date, not from vDate. After filling, the "すべて" entry is
        ' the one selected.
        vC = make対象年月combodata()
        With cb
            .Items.Clear()
            For Each x As cComboData In vC
                .Items.Add(x)
                If x.内部キー = "すべて" Then
                    .SelectedItem = x
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Make対象年月Comboで使用するコンボデータを作成して返します。
    ''' 現在の年月＋3ヵ月を始まりとして、平成17年4月まで
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function make対象年月combodata() As cComboData()
        ' Slot 0 holds "すべて" and slots 1 to 99 hold months, so the list can contain at most 100
        ' entries.
        Dim vC(0 To 100) As cComboData, i As Integer
        vC(0) = New cComboData("すべて", "すべて")
        i = -1
        ' The first month offered is three months after the current month. Each following entry
        ' goes back one month, with 和暦YM as the display text and the 西暦YM integer as the key.
        Dim vDate As Date = DateSerial(Year(fc.d日付関係.当日(False)), Month(fc.d日付関係.当日(False)) + 3, 1)
        For i = 1 To 99
            Dim x As New cComboData(fc.d日付関係.和暦YM(vDate, False), CStr(fc.d日付関係.西暦YM_Int(vDate)))
            vC(i) = x
            vDate = DateSerial(Year(vDate), Month(vDate) - 1, 1)
            ' The test runs after the month has been stored and vDate decremented. The loop
            ' therefore stops once vDate falls to March, which leaves 平成17年4月 as the last entry.
            If DateJp.CDate("平成17年4月1日") > vDate Then Exit For
        Next
        ' After an early exit, i is the last filled index. If the loop runs all 99 months, i ends
        ' at 100 and Math.Min keeps the array at 0 to 99.
        ReDim Preserve vC(0 To Math.Min(i, 99))
        Return vC
    End Function

#End Region

#Region "Print処理関連"
    ''' <summary>
    ''' サービス事業所情報_PK_Keyをキーとした事業所名称を取得します。
    ''' JigyosyoNoは。サービス事業者コード/事業所名称・サービス名称・登録番号
    ''' </summary>
    ''' <param name="JigyosyoNo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get事業所名称_サービス種別(ByVal JigyosyoNo As String, ByVal ServiceNo As Integer) As String
        Dim refKoubetu As String = "", refJigyosyoMei As String = ""
        ' The cache lookup fills refJigyosyoMei through a ByRef argument; an empty string comes
        ' back when the lookup sets nothing.
        mCashManager.Get_サービス事業所情報_JigyosyoNo(ServiceNo, JigyosyoNo, refKoubetu, refJigyosyoMei, False, "", "", True)
        Return refJigyosyoMei
    End Function
    ''' <summary>
    ''' Get事業所名称に似ている処理だが、事業所情報をクラスとして返すことにした。
    ''' usedForm_サービス事業所のGet_事業所情報_From_番号の追加
    ''' </summary>
    ''' <param name="JigyosyoNo"></param>
    ''' <param name="ServiceNo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Get事業所情報From番号(ByVal JigyosyoNo As String, ByVal ServiceNo As Integer) As cCashJigyosyo
        Dim rtn As New cCashJigyosyo
        Dim vKey As String = "", vJigyo As String = ""
        mCashManager.Get_サービス事業所情報_JigyosyoNo(ServiceNo, JigyosyoNo, vKey, vJigyo, False, "", "", True)
        rtn = mCashManager.Get_サービス事業所情報_PK_Key(vKey)
        Return rtn
    End Function

    Public Function Get家族構成図From基本情報(ByVal FK_Key As String) As String
        Dim rtn As String = ""
        Dim ado As cAdo = fc.AdoObj_Seq
        ' Reads the user's 家族図 text from M_利用者_個人, returning "" when no row matches.
        ado.GetRs(String.Format("Select * From [{0}] {1} [PK_利用者]= '{2}'", "M_利用者_個人", mAdo.AdoMakeSqlWhere("", False), Replace(FK_Key, "'", "''")))
        If Not ado.EOF Then rtn = ado.GetString("家族図")
        Return rtn
    End Function

    ''' <summary>
    ''' Lays out the family-diagram text ks as a grid of cells at top t and left l. The first cell
    ''' is an unframed anchor; characters 1 to 280 are then placed by PrintCell記号.
    ''' </summary>
    Public Sub PrintCell家族図(ByRef pdList As List(Of c印刷_Cell), ByVal ks As String, ByVal t As Integer, ByVal l As Integer, ByVal FontSize As Integer, ByVal sizeInt As Integer)
        Dim pCell As New c印刷_Cell, i As Integer
        pdList.Add(pCell)
        With pCell
            .NoFrame = True
            .FontName = "ＭＳ ゴシック"
            .Fontsize = FontSize
            .top = t : .left = l
            .height = sizeInt
            .width = sizeInt
        End With

        ' With 20 characters per row, 280 characters fill 14 rows.
        For i = 1 To 280
            PrintCell記号(pCell, pdList, ks, i, l, sizeInt)
        Next
    End Sub

    Public Sub PrintCell記号(ByRef pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell), ByVal ks As String, ByVal j As Integer, ByVal l As Integer, ByVal sizeInt As Integer)
        ' pCell is ByRef, so each call advances the caller's cell one position to the right, and
        ' the next character is placed after this one.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        Dim MyStr As String, i As Integer, Half As Integer
        Dim Adjust As Integer = 1
        ' Adjust is 1 at this test, so a new row starts when j Mod 20 = 1, that is at j = 1, 21,
        ' 41 and so on. The cell then drops one height and returns to the left margin l. At j = 1
        ' the first row already sits one cell below t.
        If j Mod (20 * Adjust) = 1 Then
            pCell.top = pCell.top + pCell.height
            pCell.left = l
            Adjust = Adjust + 1
        End If

        Dim Wariaai As Integer = CInt(sizeInt / 12)
        Wariaai = 1
        ' Half is the midpoint offset inside a square cell. For example, sizeInt 12 gives Half 6,
        ' and with the offset of 1 the double lines for ＝ fall at 5 and 7.
        Half = CInt(sizeInt / 2)

        ' Mid returns "" past the end of ks, so a short diagram leaves the remaining positions as
        ' empty text cells.
        MyStr = Mid(ks, j, 1)
        ' Box-drawing characters are not printed as text. Each one adds copies turned into
        ' zero-height or zero-width line cells, offset by Half so the strokes meet at the cell
        ' center.
        If MyStr = "─" Or MyStr = "―" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0
            End With
        ElseIf MyStr = "｜" Or MyStr = "│" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + Half
                .width = 0
            End With
        ElseIf MyStr = "＝" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + (Half - Wariaai)
                .height = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + (Half + Wariaai)
                .height = 0
            End With
        ElseIf MyStr = "〒" Then
            ' 〒 is drawn as two horizontal lines plus a vertical stroke of length Half - Wariaai
            ' that runs down from the lower line at the center.
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + (Half - Wariaai)
                .height = 0
            End With
            Dim v下線 As c印刷_Cell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1)
            With v下線
                .AttrLine = True : .top = .top + (Half + Wariaai)
                .height = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = v下線.top : .left = .left + Half : .height = Half - Wariaai : .width = 0
            End With
        ElseIf MyStr = "≧" Then
            ' ≧ is drawn as two vertical lines around the center, plus a horizontal line at
            ' mid-height starting just right of them and Half wide.
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + (Half - Wariaai)
                .width = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + (Half + Wariaai)
                .width = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half : .height = 0 : .left = .left + Half + Wariaai : .width = Half
            End With
        ElseIf MyStr = "Ⅱ" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + (Half - Wariaai)
                .width = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + (Half + Wariaai)
                .width = 0
            End With
        ElseIf MyStr = "┼" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + Half
                .width = 0
            End With
        ElseIf MyStr = "┌" Then
            ' For corners and tees, width Half or height Half limits a stroke to one side of the
            ' center. ┌ joins a right-half horizontal line to a lower-half vertical line.
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0 : .left = .left + Half : .width = Half
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half : .left = .left + Half : .width = 0 : .height = Half
            End With
        ElseIf MyStr = "┐" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0 : .width = Half
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half : .left = .left + Half : .width = 0 : .height = Half
            End With
        ElseIf MyStr = "┤" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0 : .width = Half
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + Half
                .width = 0
            End With
        ElseIf MyStr = "├" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0 : .left = .left + Half : .width = Half
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + Half
                .width = 0
            End With
        ElseIf MyStr = "┴" Then
            ' ┴ uses a full-width horizontal line and a vertical line running from the top edge
            ' down to the center; ┬ below uses the lower half instead.
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .left = .left + Half : .width = 0 : .height = Half
            End With
        ElseIf MyStr = "┬" Then
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half
                .height = 0
            End With
            With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.横, 1))
                .AttrLine = True : .top = .top + Half : .left = .left + Half : .width = 0 : .height = Half
            End With
        Else
            ' Any other character, including ordinary letters and spaces, is printed left-aligned
            ' as text in the current cell.
            pCell.Text1 = Mid(ks, j, 1)
            pCell.TextAlignH = en.印刷セル_テキスト印刷位置.左
        End If
    End Sub
#End Region

    ''' <summary>
    ''' 計画書コントロールを作成する時
    ''' 標準　明るい灰色で囲った枠で、文字の色は黒
    ''' 選択　白で囲った枠一色で、文字の色は白、塗りは灰色
    ''' 無効　灰色で囲った枠で、文字の色は白、塗りは白
    ''' 未選択　枠と文字が灰色で、塗りは白
    ''' </summary>
    ''' <param name="btn"></param>
    ''' <remarks></remarks>
    Public Sub 計画書系ボタンInit(ByRef btn As MyButton)
        ' Sets the four color groups (focus, disabled, normal, selected) of a plan-screen button,
        ' each as bottom-right frame, top-left frame, text and face colors.
        With btn
            ._Myフォーカス_右下枠色 = Color.FromArgb(255, 128, 0)
            ._Myフォーカス_左上枠色 = Color.FromArgb(255, 192, 128)
            ._Myフォーカス_文字色 = Color.Black
            ._Myフォーカス_表面色 = Color.White

            ._My無効_右下枠色 = Color.FromArgb(230, 230, 230)
            ._My無効_左上枠色 = Color.Gray
            ._My無効_文字色 = Color.White
            ._My無効_表面色 = Color.Silver
            '-
            ._My通常_右下枠色 = Color.FromArgb(160, 160, 160)
            ._My通常_左上枠色 = Color.FromArgb(230, 230, 230)
            ._My通常_文字色 = Color.Black
            ._My通常_表面色 = Color.White

            ._My選択中_右下枠色 = Color.FromArgb(230, 230, 230)
            ._My選択中_左上枠色 = Color.FromArgb(128, 128, 128)
            ._My選択中_文字色 = Color.White
            ._My選択中_表面色 = Color.FromArgb(192, 192, 192)

        End With
    End Sub

    Public Function Set空行Str(ByVal Str As String, ByVal i行数 As Integer) As String
        ' Only an empty string is padded. For example, i行数 3 returns three CRLFs so a print area
        ' keeps its height, while non-empty text is returned unchanged.
        If Str = "" Then
            For i As Integer = 1 To i行数
                Str += vbCrLf
            Next
            Return Str
        Else
            Return Str
        End If
    End Function

    ''' <summary>
    ''' MakeSentence関数のHACK版
    ''' 10行ない場合10nフィールをクリアする。10行以上ならば最大行数に丸める
    ''' </summary>
    ''' <param name="Str"></param>
    ''' <param name="i文字数"></param>
    ''' <param name="i行数"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function 行指定MakeSentence(ByVal Str As String, ByVal i文字数 As Integer, Optional ByVal i行数 As Integer = 0) As String()
        Dim vRtn() As String = MakeSentence(Str, i文字数, vbCrLf, False)
        ' The result is kept as split when i行数 is 0 or smaller than the line count. Otherwise it
        ' grows to indexes 0 to i行数; for example, 3 lines with i行数 10 give 11 elements, the last 8
        ' Nothing.
        If i行数 = 0 Or i行数 < vRtn.Length Then
            ReDim Preserve vRtn(0 To vRtn.Length - 1)
        Else
            ReDim Preserve vRtn(0 To i行数)
        End If

        Return vRtn
    End Function

    ''' <summary>
    ''' 病院名or薬局名リストを作成
    ''' </summary>
    ''' <param name="cmb"></param>
    ''' <remarks></remarks>
    Private m病院or薬局リスト() As cComboData
    Public Sub make病院名or薬局名リスト(ByRef cmb As ComboBox)
        ' The list is emptied on every call and rebuilt from the cached establishments. Items are
        ' added to cmb without clearing what is already in it.
        ReDim m病院or薬局リスト(-1)
        For Each vData As cCashJigyosyo In mCashManager.mJigyosyoJoho_V2
            If vData Is Nothing Then Continue For
            With vData
                ' Only establishments for which GetTantoService(31) is true are kept; Nothing
                ' entries in the cache are skipped.
                If .GetTantoService(31) = False Then Continue For
                ReDim Preserve m病院or薬局リスト(0 To UBound(m病院or薬局リスト) + 1)
                m病院or薬局リスト(UBound(m病院or薬局リスト)) = New cComboData(.名称, .PK_サービス事業者)
            End With
        Next
        For Each vData As cComboData In m病院or薬局リスト
            cmb.Items.Add(vData)
        Next
        ' With Sorted on, the ComboBox orders its items by display text, so the name order of the
        ' cache is not kept.
        cmb.Sorted = True
    End Sub

    Public Sub Print包括的自立支援Header(ByVal t1 As Integer, ByVal kihonH As Integer, ByVal kihonSu As Integer, ByVal pCell As c印刷_Cell, ByRef pdList As List(Of c印刷_Cell))
        ' Each CellCopy places a new cell to the right of or below the previous one and adds it to
        ' pdList; reassigning pCell chains the layout.
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .Text1 = "現　状" : .height = 40 : .width = 180
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .Text1 = "提供" : .height = 40 : .width = 90
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        pCell.Text1 = "家族"
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            ' The narrow spacer is realigned to t1 and spans the header rows: for example, kihonH
            ' 20 with kihonSu 5 gives a height of 180.
            .Text1 = "" : .top = t1 : .height = (kihonH * kihonSu) + 80 : .width = 10
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            ' The font size is lowered by one for 予定 and raised by one on the following cell.
            .Text1 = "予定" : .Fontsize -= 1 : .height = 80 : .width = 80
        End With
        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1)
        With pCell
            .Text1 = "ケア提供の場所／使用用具等" : .width = 720 : .Fontsize += 1
        End With
    End Sub

    ''' <summary>
    ''' Recomputes the latest 年月日 and the row count for one user in the table the caller's adoObj
    ''' last opened, and stores them in M_利用者_個人. The caller's result set on adoObj is replaced.
    ''' </summary>
    Public Sub 経過記録作成日_Update(ByVal adoObj As cAdo, ByVal i利用者Key As String)
        Dim vFindDate As String
        Dim vFindNo As String
        Dim vSearchConditions As String = ""
        vFindDate = "年月日"
        Dim vSetNoField As String, vSetDateField As String
        ' The support-record table is split by サービス名称 according to the running mode, and each mode
        ' writes its own date and count fields.
        If adoObj.TableName = mAdo.TBL_KAIGOSHIENKEIKA Then
            If fc.Is居住モード Then
                vSearchConditions = "[サービス名称] = '居住'"
                vSetDateField = "居住_経過記録_最新作成日"
                vSetNoField = "居住_経過記録_回数"
            ElseIf fc.Is居宅支援モード Then
                ' In 居宅支援 mode, rows with an empty サービス名称 count together with '43', matching what
                ' getサービス名称byエディション stores for an empty service type.
                vSearchConditions = "([サービス名称] = '43' Or [サービス名称] = '')"
                vSetDateField = "サービス計画書_支援経過_最終更新日"
                vSetNoField = "サービス計画書_支援経過_回数"
            Else
                vSearchConditions = "[サービス名称] = '提供'"
                vSetDateField = "提供_支援経過_最終更新日"
                vSetNoField = "提供_支援経過_回数"
            End If
        ElseIf adoObj.TableName = "T_利用者情報_注意事項" Then
            vSetDateField = "注意事項_最新作成日"
            vSetNoField = "注意事項_回数"
        Else
            ' Any other table shows a message and returns before touching the database or the
            ' cache.
            MsgBox("TBL名が正しく有りません。")
            Exit Sub
        End If
        If vSearchConditions <> "" Then vSearchConditions = "And " & vSearchConditions
        Dim vDate As Date, vNo As Integer
        With adoObj
            .GetRs(String.Format("Select Max([{0}]) As [最新計画書基準日] From [{1}] {2} [FK_利用者] = '{3}' {4}", vFindDate, adoObj.TableName, AdoMakeSqlWhere("", False), Replace(i利用者Key, "'", "''"), vSearchConditions))
            If Not .EOF Then vDate = .GetDate("最新計画書基準日")
            ' The count of matching rows, not a maximum, becomes the stored number.
            .GetRs(String.Format("Select Count(*) As [最大番号]  From [{1}] {2} [FK_利用者] = '{3}' {4}", vFindNo, adoObj.TableName, AdoMakeSqlWhere("", False), Replace(i利用者Key, "'", "''"), vSearchConditions))
            If Not .EOF Then vNo = .GetInt("最大番号")
            ' The user's M_利用者_個人 row is updated only if it exists; the cache refresh below runs
            ' either way.
            .GetRs_Update("M_利用者_個人", String.Format("[PK_利用者] = '{0}'", Replace(i利用者Key, "'", "''")))
            If Not .EOF Then
                .SetDate(vSetDateField, vDate)
                .SetInt(vSetNoField, vNo)
                .Update()
            End If
        End With
        mCashManager.Update管理情報_利用者基本(adoObj, i利用者Key, False)
    End Sub

    Public Sub Print三つ折り線ガイド(ByVal printWidth As Integer, ByRef pdList As List(Of c印刷_Cell))
        Dim pCell As New c印刷_Cell
        pdList.Add(pCell)
        With pCell
            .FontName = "ＭＳ ゴシック" : .Fontsize = 5
            ' Markers sit at fixed positions: ▼ at top 1040, ▲ at top 2000, each on the left at
            ' -50 and on the right at printWidth - 5.
            .Text1 = "▼" : .NoFrame = True : .width = 100 : .left = -50 : .top = 1040 : .height = 0
        End With
        With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1))
            .left = printWidth - 5
            .Text1 = "▼"
        End With

        pCell = pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.下, 1)
        With pCell
            .top = 2000
            .Text1 = "▲"
        End With
        With (pCell.CellCopy(pCell, pdList, en.印刷セル_コピー方向.右, 1))
            .left = printWidth - 5
            .Text1 = "▲"
        End With
    End Sub

    ''' <summary>
    ''' ServiceNoは計画書1サービス種類or計画書2.サービス種別or施設は数字からなので、
    ''' eサービス名称or提供計画書サービス名称or施設サービス名称から
    ''' いずれかの文字を返します。
    ''' </summary>
    ''' <param name="argサービス種類"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getサービス名称byエディション(ByVal argサービス種類 As String) As String
        ' Maps the service type to the サービス名称 stored with a support record: "43" stays "43", and
        ' "5" and any other value become "提供".
        Select Case argサービス種類
            Case "43" : Return "43"
            Case "5" : Return "提供"
            ' An empty type follows the mode, giving "43" in 居宅支援 mode and "提供" otherwise.
            Case ""
                If fc.Is居宅支援モード Then
                    Return "43"
                ElseIf fc.Is居住モード Then
                    Return "提供"
                Else
                    Return "提供"
                End If
            Case Else : Return "提供"
        End Select

    End Function


    ''' <summary>
    ''' 経過記録や注意事項への保存を行える関数
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function DB経過記録や注意事項への保存Proc(ByVal Is支援経過にも登録 As Boolean, ByVal Is注意事項にも登録 As Boolean, ByVal Is連絡メールにも通知 As Boolean _
            , ByVal iFK_利用者 As String, ByVal iDate登録日 As Date, ByVal iTime登録日 As Date, ByVal i分類 As String _
            , ByVal i報告者 As String, ByVal i内容 As String _
            , ByVal 連絡メール_グループ_リスト As List(Of cデータ_連絡メール_グループ.cリスト_連絡メール_グループ), ByVal i選択済み_連絡メール_グループ名 As String, ByVal i連絡メール送信日時 As Date _
            , ByVal adoObj As cAdo _
            , Optional ByVal iサービス種類 As String = "" _
            , Optional ByVal is印刷時に記録日時と対象日をフォーマットする As Boolean = False, Optional ByVal i対象日 As Date = Nothing) As Boolean
        ' The user comes from the cache, and the function returns False only when a record write
        ' is requested and the cached user has an empty PK_Key.
        Dim vRiyosya As cCashRiyosya = mCashManager.Get利用者情報(iFK_利用者)
        Dim vAdoObj = adoObj

        If Is支援経過にも登録 OrElse Is注意事項にも登録 Then
            If "" = vRiyosya.PK_Key Then Return (False)
        End If
        If Is支援経過にも登録 Then
            Dim vSeq番号Int As Integer
            ' Seq番号 runs per user: the next number is that user's current maximum plus 1.
            vAdoObj.GetRs(String.Format("Select Max([Seq番号]) as Cnt From [{0}] {1} [FK_利用者] = '{2}'", mAdo.TBL_KAIGOSHIENKEIKA, AdoMakeSqlWhere("", False), Replace(vRiyosya.PK_Key, "'", "''")))
            vSeq番号Int = mAdo.Null2Int(vAdoObj.GetInt("cnt"))
            ' An update set filtered on 更新キー Is Null is opened so Append can add one row.
            vAdoObj.GetRs_Update(mAdo.TBL_KAIGOSHIENKEIKA, "[更新キー] Is Null")
            vAdoObj.Append()
            vAdoObj.SetInt("Seq番号", vSeq番号Int + 1)
            vAdoObj.SetString("FK_利用者", vRiyosya.PK_Key)
            vAdoObj.SetString("姓名", vRiyosya.simei)
            vAdoObj.SetDate("年月日", iDate登録日)
            vAdoObj.SetDate("時刻", iTime登録日)
            vAdoObj.SetBoolean("印刷オプション", True)
            vAdoObj.SetString("分類", i分類)
            vAdoObj.SetString("報告者", i報告者)
            ' The content passes through EncodeChar before it is stored.
            vAdoObj.SetString("支援経過内容", fc.s文字関係.EncodeChar(i内容, True))

            vAdoObj.SetString("サービス種類", iサービス種類)
            vAdoObj.SetString("サービス名称", getサービス名称byエディション(iサービス種類))
            vAdoObj.SetString("設定画面ID", IIf(False, "3", "2"))
            ' 経過記録作成日_Update chooses its target fields from adoObj.TableName, so it runs right
            ' after this table's update, while vAdoObj still reports that table.
            vAdoObj.Update()

            経過記録作成日_Update(vAdoObj, vRiyosya.PK_Key)
        End If
        If Is注意事項にも登録 Then
            Dim vSeq番号Int As Integer
            vAdoObj.GetRs(String.Format("Select Max([Seq番号]) as Cnt From [{0}] {1} [FK_利用者] = '{2}'", "T_利用者情報_注意事項", AdoMakeSqlWhere("", False), Replace(vRiyosya.PK_Key, "'", "''")))
            vSeq番号Int = mAdo.Null2Int(vAdoObj.GetInt("Cnt"))
            ' The caution row is appended the same way, with its Seq番号 taken from the caution
            ' table's own per-user maximum.
            vAdoObj.GetRs_Update("T_利用者情報_注意事項", "[更新キー] Is Not Null")
            vAdoObj.Append()
            vAdoObj.SetInt("Seq番号", vSeq番号Int + 1)
            vAdoObj.SetString("区分", "")
            vAdoObj.SetString("FK_利用者", vRiyosya.PK_Key)
            vAdoObj.SetString("姓名", vRiyosya.simei)
            vAdoObj.SetDate("年月日", iDate登録日)
            vAdoObj.SetString("分類", i分類)
            vAdoObj.SetString("報告者", i報告者)

            ' Truncation happens before the header lines are prepended. For example, 2500
            ' characters are cut to 1990, and the stored text is then longer by the header.
            If i内容.Length >= 1990 Then i内容 = i内容.Substring(0, 1990)
            ' With the format flag, the text starts with 記録日時 and 対象日 lines and a blank line;
            ' otherwise it starts with the time and the 分類.
            If is印刷時に記録日時と対象日をフォーマットする Then
                Dim ts As String = ""
                If isNullDate(iTime登録日) Then
                    ts = ""
                Else
                    ' The HM time has its colon replaced by 時 and gets 分 appended. An unset time
                    ' gives no time text.
                    ts = Replace(fc.d日付関係.時間HM(iTime登録日, False), ":", "時") & "分 "
                End If

                Dim str記録日と対象日とその他 As String = ""

                str記録日と対象日とその他 += "記録日時：" + fc.d日付関係.和暦YMD(iDate登録日, False) + " " + ts + vbCrLf
                str記録日と対象日とその他 += "対象日　：" + fc.d日付関係.和暦YMD(i対象日, False) + vbCrLf
                vAdoObj.SetString("内容", fc.s文字関係.EncodeChar(str記録日と対象日とその他 + vbCrLf + i内容, True))
            Else
                Dim ts As String = ""
                If isNullDate(iTime登録日) Then
                    ts = ""
                Else
                    ts = Replace(fc.d日付関係.時間HM(iTime登録日, False), ":", "時") & "分 "
                End If
                vAdoObj.SetString("内容", fc.s文字関係.EncodeChar(ts + i分類 + vbCrLf + i内容, True))
            End If
            vAdoObj.Update()
            経過記録作成日_Update(vAdoObj, vRiyosya.PK_Key)
        End If
        If Is連絡メールにも通知 Then
            Dim vDate As Date = i連絡メール送信日時

            For Each vData In 連絡メール_グループ_リスト
                ' Only the group whose name equals the selected name is notified, and Exit For
                ' stops after the first such group.
                If vData.グループ名 <> i選択済み_連絡メール_グループ名 Then Continue For

                Dim t_sb As String = ""
                Dim u_Sb As String
                Dim vユーザーID As String = PropRes.LoginUserId

                Dim ts As String = ""
                If isNullDate(iTime登録日) Then
                    ts = ""
                Else
                    ts = Replace(fc.d日付関係.時間HM(iTime登録日, False), ":", "時") & "分 "
                End If

                ' Both message forms name the recorder through the 職員情報 cache and add "さま" to the
                ' user's name only when that name is not empty.
                If is印刷時に記録日時と対象日をフォーマットする Then
                    u_Sb = ""
                    u_Sb = u_Sb + i分類 + " 【記録者】" + mCashManager.Get職員情報(i報告者).氏名 + vbCrLf + vbCrLf

                    u_Sb = u_Sb + "記録日時：" + fc.d日付関係.和暦YMD(iDate登録日, False) + " " + ts + vbCrLf
                    u_Sb = u_Sb + "対象日　：" + fc.d日付関係.和暦YMD(i対象日, False) + vbCrLf + vbCrLf
                    u_Sb += IIf("" = vRiyosya.simei, "", vRiyosya.simei & " さま" & vbCrLf)
                    u_Sb += i内容

                    ' The message is sent as the logged-in user with the given send time, using
                    ' the 分類 as its subject argument.
                    cデータ_連絡メール_グループ.メール_グループ送信(vAdoObj, vData, vユーザーID, vDate, i分類, fc.s文字関係.EncodeChar(u_Sb, True))
                Else
                    t_sb = IIf("" = vRiyosya.simei, "", vRiyosya.simei & " さま" & vbCrLf & vbCrLf) _
                        & fc.d日付関係.和暦YMD(iDate登録日, False) & " " & ts & i分類 + " 【記録者】" + mCashManager.Get職員情報(i報告者).氏名 + vbCrLf + vbCrLf + i内容
                    cデータ_連絡メール_グループ.メール_グループ送信(vAdoObj, vData, vユーザーID, vDate, i分類, fc.s文字関係.EncodeChar(t_sb, True))
                End If
                Exit For
            Next
        End If
        ' Only the local reference is cleared; the caller's adoObj is left as it is.
        vAdoObj = Nothing
        Return True
    End Function

    Public Function Is認証_GH() As Boolean
        ' Get新認証番号 fills the flag set, and the result is true when either of the two listed
        ' indexes is true.
        Dim result As New _SS(Of Boolean)(True)
        Get新認証番号(result)
        Return result(32) Or result(37)
    End Function

    Public Function Is認証_特定施設() As Boolean
        Dim result As New _SS(Of Boolean)(True)
        Get新認証番号(result)
        Return result(33) Or result(35)
    End Function

    ''' <summary>
    ''' 訪問看護の自社事業所を返す、eサインの単位名へ執り行うため使用
    ''' </summary>
    ''' <returns></returns>
    Public Function Get_BRIVARIA_施設系_自社事業所情報(ByRef Meisyo As String) As cCashJigyosyo
        Dim vKoubetuKey As String = ""
        Dim vKoubetuMeisyo As Integer
        ' Meisyo is returned through ByRef. The same key is looked up twice, once for the name and
        ' once for the returned object.
        Meisyo = mCashManager.Get_サービス事業所情報_PK_Key(vKoubetuKey).GetKobetuMeisyo(vKoubetuMeisyo)
        Return mCashManager.Get_サービス事業所情報_PK_Key(vKoubetuKey)
    End Function

    Public Function m目標達成日超過カラー設定_居宅(ByVal p達成日 As Date) As Color
        Dim vRtnColor As Color = Get更新期限カラー("グレー")

        ' An unset date, equal to Date's default, returns gray at once.
        If p達成日 = Nothing Then Return vRtnColor

        ' The comparison includes the time, so a goal date at midnight today already counts as
        ' past once the day has started, and turns red.
        Dim result As Integer = Date.Compare(p達成日, Now)
        'レベルⅠ：現在の日付を基準とした判定 赤
        If result = -1 Then
            vRtnColor = Get更新期限カラー("赤")
        End If

        Return vRtnColor
    End Function

End Module
