''' <summary>
''' Screen controller for one care-plan document: it builds its form, binds the form's text boxes to
''' the goal and support-content parts of mData, and keeps the form's group boxes sized to their
''' contents. The constructor wires handlers, builds the control list and creates mData;
''' InvokeMakeList and InvokeMakeListData fill the plan-date combo from the base-info table.
''' InvokeData2Screen and InvokeScreen2Data copy these fields between mData and the form, each
''' handling its own text boxes before deferring to the base class. The creation-status combo index
''' is shared with c提供サービス計画書_基本情報_通所介護計画書 through a shared property, read at construction and
''' written back after each selection.
''' </summary>
Public Class c提供サービス計画書_通所介護計画書
    Inherits Abstract画面_基本_計画書関連
    ''' <summary>
    ''' Table name used both for the context-menu setup and as the table of mData.
    ''' </summary>
    Public Const DB_TBL_NAME As String = "T_サービス計画_提供_通所介護計画書01_基本"
    ''' <summary>
    ''' WithEvents, so handlers declared with Handles on this field are connected or disconnected
    ''' whenever the field is reassigned, including when クライアントForm_Nothing sets it to Nothing.
    ''' </summary>
    Private WithEvents クライアントForm As f提供サービス計画書_通所介護計画書
    Private mData As cデータ_提供サービス計画書_通所介護計画書
    ''' <summary>
    ''' Assigned only by Create印刷処理クラスインスタンス and returned by 印刷処理クラス.
    ''' </summary>
    Private m印刷処理クラス As c提供サービス計画書_印刷_通所介護


    ''' <summary>
    ''' Returns the same mData instance as the base type, so base-class code reads and writes this
    ''' screen's data object.
    ''' </summary>
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            ' The plan-date combo acts as the record selector; InvokeMakeListData supplies its
            ' entries.
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    ''' <summary>
    ''' Order matters: the form must exist before the ignore list and handlers reference its
    ''' controls, and the control list must exist before the context menus and mData are built from
    ''' it.
    ''' </summary>
    Public Sub New()
        クライアントForm = New f提供サービス計画書_通所介護計画書

        ' Controls in this one-element array are skipped by the base class; here it holds only the
        ' page-switch control.
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = クライアントForm.My提供サービス計画書ページ切り替え_通所介護1

        ' Wires both the base-class handlers and this class's own, so the Tab1/Tab2 layout and
        ' value-change handlers are live before any text is loaded.
        AddHandler_Sub()


        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        ' The same list is passed to SetContextMenu and to the mData constructor, so both work
        ' from one set of control-to-column bindings.
        Dim l As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, l, "")
        mData = New cデータ_提供サービス計画書_通所介護計画書(l, DB_TBL_NAME)

        ' Format string whose {0} is filled with a key value to find this document's row by its
        ' FK_計画基準 column.
        mFindKey = "[FK_計画基準] = '{0}'"
        ' Starts from the index last selected on the other screen, so both screens open on the
        ' same creation status.
        mSelIndex = c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex

        With クライアントForm
            ' Each context menu is bound to a table name and a column name; goal fields use the 02
            ' table and, further down, support-content fields use the 03 table.
            .tb解決すべき課題.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書02_援助目標", "解決すべき課題", "", Nothing, Nothing)
            ' MaxLength is written as a product; here 50 * 15 allows 750 characters.
            .tb解決すべき課題.MaxLength = 50 * 15
            .tb長期目標.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書02_援助目標", "長期目標", "", Nothing, Nothing)
            .tb長期目標.MaxLength = 50 * 15
            .tb短期目標.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書02_援助目標", "短期目標", "", Nothing, Nothing)
            .tb短期目標.MaxLength = 50 * 15
            .tb本人及び家族の希望.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書02_援助目標", "本人家族の希望", "", Nothing, Nothing)
            .tb本人及び家族の希望.MaxLength = 50 * 15
            .tbお願い.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書02_援助目標", "お願い", "", Nothing, Nothing)
            .tbお願い.MaxLength = 50 * 15


            ' The nine support-content boxes get differing limits, e.g. 25 * 5 = 125 for 項目1 and
            ' 40 * 14 = 560 for 留意事項2.
            .tb項目1.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "項目1", "", Nothing, Nothing)
            .tb項目1.MaxLength = 25 * 5
            .tb項目2.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "項目2", "", Nothing, Nothing)
            .tb項目2.MaxLength = 40 * 5
            .tb項目3.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "項目3", "", Nothing, Nothing)
            .tb項目3.MaxLength = 35 * 5
            .tb内容1.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "内容1", "", Nothing, Nothing)
            .tb内容1.MaxLength = 40 * 5
            .tb内容2.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "内容2", "", Nothing, Nothing)
            .tb内容2.MaxLength = 40 * 8
            .tb内容3.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "内容3", "", Nothing, Nothing)
            .tb内容3.MaxLength = 40 * 7
            .tb留意事項1.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "留意事項1", "", Nothing, Nothing)
            .tb留意事項1.MaxLength = 50 * 7
            .tb留意事項2.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "留意事項2", "", Nothing, Nothing)
            .tb留意事項2.MaxLength = 40 * 14
            .tb留意事項3.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_通所介護計画書03_援助内容", "留意事項3", "", Nothing, Nothing)
            .tb留意事項3.MaxLength = 35 * 14
        End With


    End Sub

    ''' <summary>
    ''' Returns a base-info data type rather than the type of mData.
    ''' </summary>
    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_基本情報_通所介護
    End Function

    ''' <summary>
    ''' The parameters passed in are not used; the list is always built from fixed criteria and the
    ''' base is then called with empty strings.
    ''' </summary>
    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional ByVal orderStr As String = "")
        ' Filters on the selected user's key, サービス区分 = 15 and rows whose H27フォーマット is NULL, and
        ' sorts by 計画書番号 descending so the highest number comes first.
        mViewList = MakeListOfNew("T_サービス計画_提供_基本情報", String.Format("[FK_利用者] = '{0}' And [サービス区分] = {1} And [H27フォーマット] IS NULL", mFirstCare_共通情報.Selected利用者Key, 15), "[計画書番号] desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As cComboData
        ' Implicit narrowing conversion: d must be an Abstractデータ_提供サービス計画書_基本情報v5, or an
        ' InvalidCastException is thrown.
        Dim d1 As Abstractデータ_提供サービス計画書_基本情報v5 = d
        Return New cComboData(Format(d1.計画書番号, "0#") + "　" + fc.d日付関係.和暦YMD(d1.計画基準日, False), CStr(d1.PK_計画基準))
    End Function

    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        ' Copies this screen's index back to the shared property after the base handles the
        ' selection, so the other screen and the print class both see it.
        c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex = mSelIndex
    End Sub
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' A new print object is created on every call, taking the current user key, list, shared
        ' status index, mData and its FK_計画基準 as they are at that moment.
        m印刷処理クラス = New c提供サービス計画書_印刷_通所介護(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex, mData, mData.FK_計画基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' Overridden with an empty body, so nothing runs when the print dialog loads.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub

#Region "クラスだけでしか参照しないコントロールのハンドラー設定"
    Public Overrides Sub AddHandler_Sub()
        ' Base handlers are attached first, then this class's handlers.
        MyBase.AddHandler_Sub()
        With クライアントForm
            AddHandler .My提供サービス計画書ページ切り替え_通所介護1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking


            ' Only the five goal boxes trigger the Tab1 layout, and they do so on SizeChanged.
            AddHandler .tb解決すべき課題.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tb長期目標.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tb短期目標.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tb本人及び家族の希望.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1
            AddHandler .tbお願い.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab1

            AddHandler .tb解決すべき課題.TextChanged, AddressOf Event_値変更
            AddHandler .tb長期目標.TextChanged, AddressOf Event_値変更
            AddHandler .tb短期目標.TextChanged, AddressOf Event_値変更
            AddHandler .tb本人及び家族の希望.TextChanged, AddressOf Event_値変更
            AddHandler .tbお願い.TextChanged, AddressOf Event_値変更

            ' Support-content boxes are laid out on TextChanged; the layout handlers are attached
            ' before Event_値変更, so they run first on each change.
            AddHandler .tb項目1.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb項目2.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb項目3.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb内容1.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb内容2.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb内容3.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb留意事項1.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb留意事項2.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2
            AddHandler .tb留意事項3.TextChanged, AddressOf クライアントForm_TextSizeChanged_Tab2

            AddHandler .tb項目1.TextChanged, AddressOf Event_値変更

            AddHandler .tb項目2.TextChanged, AddressOf Event_値変更
            AddHandler .tb項目3.TextChanged, AddressOf Event_値変更
            AddHandler .tb内容1.TextChanged, AddressOf Event_値変更
            AddHandler .tb内容2.TextChanged, AddressOf Event_値変更
            AddHandler .tb内容3.TextChanged, AddressOf Event_値変更
            AddHandler .tb留意事項1.TextChanged, AddressOf Event_値変更
            AddHandler .tb留意事項2.TextChanged, AddressOf Event_値変更
            AddHandler .tb留意事項3.TextChanged, AddressOf Event_値変更
            ' The evaluation box only resizes its group box and gets no Event_値変更 handler here.
            AddHandler .tb評価.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Tab3

        End With
    End Sub
#End Region
    ''' <summary>
    ''' Before the page switches, the shared list-click routine runs and whatever 変更無かった then holds
    ''' becomes the page-switch control's change flag.
    ''' </summary>
    Private Sub クライアントForm_ページ切り替えボタンClicking(sender As MyButton, ByRef isCancel As Boolean)
        Dim 変更無かった As Boolean
        カテゴリ別共通リスト_Clicking(変更無かった)
        クライアントForm.My提供サービス計画書ページ切り替え_通所介護1.変更フラグ = 変更無かった

    End Sub

    Public Overrides Sub bcInitCombo(combo As ComboBox)
        ' The base fills the combo first; the checks below then replace its items depending on
        ' substrings of Tag.
        MyBase.bcInitCombo(combo)
        ' A combo without Tag keeps whatever the base put in it.
        If combo Is Nothing OrElse combo.Tag Is Nothing Then
            Return
        End If
        Dim WK As String = combo.Tag
        Dim ComboName As String = combo.Name
        Dim strArray() As String = Nothing

        With combo
            ' InStr returns 0 when the substring is absent, so any Tag containing the word
            ' matches, not just an exact Tag.
            If InStr(WK, "作成者") > 0 Then
                .Items.Clear()
                For Each D As cデータ_ログイン In mCashManager.mSyokuinJoho
                    ' Only entries that are not Nothing and have IsYuko set are listed, shown as
                    ' family name, space, given name and valued by staff code.
                    If D IsNot Nothing AndAlso D.IsYuko Then
                        .Items.Add(New cComboData(D.Sei + " " + D.Mei, D.SyokuinCode))
                    End If
                Next
            End If

            If InStr(WK, "評価者") > 0 Then
                .Items.Clear()
                For Each D As cデータ_ログイン In mCashManager.mSyokuinJoho
                    If D IsNot Nothing AndAlso D.IsYuko Then
                        .Items.Add(New cComboData(D.Sei + " " + D.Mei, D.SyokuinCode))
                    End If
                Next
            End If
            ' Checked after the staff branches, so if a Tag contained both words the integers 1 to
            ' 10 would replace the staff list.
            If InStr(WK, "報酬区分") > 0 Then
                .Items.Clear()
                For i = 1 To 10
                    .Items.Add(i)
                Next
            End If

        End With

    End Sub
    ''' <summary>
    ''' Overrides without adding anything; it only forwards to the base.
    ''' </summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As System.Collections.Generic.List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
    End Sub
    Public Overrides Function InvokeClearData() As Boolean
        With クライアントForm
            ' Only the fourteen text boxes handled by this class are blanked here; the base then
            ' clears the rest and supplies the return value.
            .tb解決すべき課題._MyText = ""
            .tb長期目標._MyText = ""
            .tb短期目標._MyText = ""
            .tb本人及び家族の希望._MyText = ""
            .tbお願い._MyText = ""

            .tb項目1._MyText = ""
            .tb項目2._MyText = ""
            .tb項目3._MyText = ""
            .tb内容1._MyText = ""
            .tb内容2._MyText = ""
            .tb内容3._MyText = ""
            .tb留意事項1._MyText = ""
            .tb留意事項2._MyText = ""
            .tb留意事項3._MyText = ""

        End With

        Return MyBase.InvokeClearData()
    End Function

    Public Overrides Sub InvokeData2Screen()
        With クライアントForm
            ' Goal fields come from the nested 援助目標データ object and support-content fields from
            ' 援助内容データ, both before the base copies the remaining controls.
            .tb解決すべき課題._MyText = mData.援助目標データ.解決すべき課題

            .tb長期目標._MyText = mData.援助目標データ.長期目標
            .tb短期目標._MyText = mData.援助目標データ.短期目標
            .tb本人及び家族の希望._MyText = mData.援助目標データ.本人家族の希望
            .tbお願い._MyText = mData.援助目標データ.お願い

            .tb項目1._MyText = mData.援助内容データ.項目1
            .tb項目2._MyText = mData.援助内容データ.項目2
            .tb項目3._MyText = mData.援助内容データ.項目3
            .tb内容1._MyText = mData.援助内容データ.内容1
            .tb内容2._MyText = mData.援助内容データ.内容2
            .tb内容3._MyText = mData.援助内容データ.内容3
            .tb留意事項1._MyText = mData.援助内容データ.留意事項1
            .tb留意事項2._MyText = mData.援助内容データ.留意事項2
            .tb留意事項3._MyText = mData.援助内容データ.留意事項3
        End With


        MyBase.InvokeData2Screen()

    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean

        With クライアントForm
            ' These fields are written into mData before the base validation, so they are already
            ' stored even when the base returns False.
            mData.援助目標データ.解決すべき課題 = .tb解決すべき課題._MyText
            mData.援助目標データ.長期目標 = .tb長期目標._MyText
            mData.援助目標データ.短期目標 = .tb短期目標._MyText
            mData.援助目標データ.本人家族の希望 = .tb本人及び家族の希望._MyText
            mData.援助目標データ.お願い = .tbお願い._MyText

            mData.援助内容データ.項目1 = .tb項目1._MyText
            mData.援助内容データ.項目2 = .tb項目2._MyText
            mData.援助内容データ.項目3 = .tb項目3._MyText
            mData.援助内容データ.内容1 = .tb内容1._MyText
            mData.援助内容データ.内容2 = .tb内容2._MyText
            mData.援助内容データ.内容3 = .tb内容3._MyText
            mData.援助内容データ.留意事項1 = .tb留意事項1._MyText
            mData.援助内容データ.留意事項2 = .tb留意事項2._MyText
            mData.援助内容データ.留意事項3 = .tb留意事項3._MyText

        End With

        ' On False the time normalization below is skipped and False is returned.
        If MyBase.InvokeScreen2Data = False Then
            Return False
        End If

        With クライアントForm
            ' "  :  " is the masked box's text when nothing was entered, which stores Nothing
            ' instead of a time.
            If .time1.TextBox1.Text = "  :  " Then
                mData.プログラム時間1 = Nothing
            Else
                ' Keeps only the hour and minute of the value already in mData and re-attaches
                ' them to today's date, e.g. a stored 10:30 becomes today's date plus " 10:30".
                mData.プログラム時間1 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間1, False))
            End If
            If .time2.TextBox1.Text = "  :  " Then
                mData.プログラム時間2 = Nothing
            Else
                mData.プログラム時間2 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間2, False))
            End If
            If .Time3.TextBox1.Text = "  :  " Then
                mData.プログラム時間3 = Nothing
            Else
                mData.プログラム時間3 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間3, False))
            End If
            If .time4.TextBox1.Text = "  :  " Then
                mData.プログラム時間4 = Nothing
            Else
                mData.プログラム時間4 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間4, False))
            End If
            If .time5.TextBox1.Text = "  :  " Then
                mData.プログラム時間5 = Nothing
            Else
                mData.プログラム時間5 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間5, False))
            End If
            If .time6.TextBox1.Text = "  :  " Then
                mData.プログラム時間6 = Nothing
            Else
                mData.プログラム時間6 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間6, False))
            End If
            If .time7.TextBox1.Text = "  :  " Then
                mData.プログラム時間7 = Nothing
            Else
                mData.プログラム時間7 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間7, False))
            End If
            If .time8.TextBox1.Text = "  :  " Then
                mData.プログラム時間8 = Nothing
            Else
                mData.プログラム時間8 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間8, False))
            End If
            If .time9.TextBox1.Text = "  :  " Then
                mData.プログラム時間9 = Nothing
            Else
                mData.プログラム時間9 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間9, False))
            End If
            If .time10.TextBox1.Text = "  :  " Then
                mData.プログラム時間10 = Nothing
            Else
                mData.プログラム時間10 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間10, False))
            End If
            If .time11.TextBox1.Text = "  :  " Then
                mData.プログラム時間11 = Nothing
            Else
                mData.プログラム時間11 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間11, False))
            End If
            If .time12.TextBox1.Text = "  :  " Then
                mData.プログラム時間12 = Nothing
            Else
                mData.プログラム時間12 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間12, False))
            End If
            If .time13.TextBox1.Text = "  :  " Then
                mData.プログラム時間13 = Nothing
            Else
                mData.プログラム時間13 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間13, False))
            End If
            If .time14.TextBox1.Text = "  :  " Then
                mData.プログラム時間14 = Nothing
            Else
                mData.プログラム時間14 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間14, False))
            End If
            If .time15.TextBox1.Text = "  :  " Then
                mData.プログラム時間15 = Nothing
            Else
                mData.プログラム時間15 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間15, False))
            End If
            If .time16.TextBox1.Text = "  :  " Then
                mData.プログラム時間16 = Nothing
            Else
                mData.プログラム時間16 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.プログラム時間16, False))
            End If

            ' Start and end of service time follow the same empty-mask rule as the sixteen program
            ' times.
            If .time開始.TextBox1.Text = "  :  " Then
                mData.提供時間開始 = Nothing
            Else
                mData.提供時間開始 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.提供時間開始, False))
            End If

            If .time終了.TextBox1.Text = "  :  " Then
                mData.提供時間終了 = Nothing
            Else
                mData.提供時間終了 = DateJp.CDate(fc.d日付関係.西暦YMD(Now()) + " " + fc.d日付関係.時間HM(mData.提供時間終了, False))
            End If

        End With
        Return True
    End Function
    ''' <summary>
    ''' Recomputes the goal tab layout: each group box's height is its text box's Top + Height + 10,
    ''' e.g. Top 20 and Height 100 give 130.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Tab1(sender As Object, e As EventArgs)

        Dim MaxBottom As Integer
        With クライアントForm
            Dim upper As Integer
            .gb解決すべき課題.Height = .tb解決すべき課題.Top + .tb解決すべき課題.Height + 10
            ' The wishes group box is pushed 10 pixels below the bottom of the issues group box.
            .gb本人及び家族の希望.Top = .gb解決すべき課題.Top + .gb解決すべき課題.Height + 10
            .gb本人及び家族の希望.Height = .tb本人及び家族の希望.Top + .tb本人及び家族の希望.Height + 10

            .gb長期目標.Height = .tb長期目標.Top + .tb長期目標.Height + 10
            .gb短期目標.Height = .tb短期目標.Top + .tb短期目標.Height + 10


            ' The request group box goes 10 pixels below whichever of the long- and short-term
            ' group boxes is taller, measured from that box's own Top.
            If .gb長期目標.Height > .gb短期目標.Height Then
                upper = .gb長期目標.Top + .gb長期目標.Height + 10
            Else
                upper = .gb短期目標.Top + .gb短期目標.Height + 10
            End If

            .gbお願い.Top = upper
            .gbお願い.Height = .tbお願い.Top + .tbお願い.Height + 10

            ' MaxBottom is 5 below the lower of the request and wishes group boxes, e.g. bottoms
            ' 400 and 380 give 405.
            If .gbお願い.Top + .gbお願い.Height > .gb本人及び家族の希望.Top + .gb本人及び家族の希望.Height Then

                MaxBottom = .gbお願い.Top + .gbお願い.Height + 5
            Else
                MaxBottom = .gb本人及び家族の希望.Top + .gb本人及び家族の希望.Height + 5

            End If

            ' The outer group box height adds the issues box's Top to MaxBottom, plus 5.
            .gb援助目標.Height = .gb解決すべき課題.Top + MaxBottom + 5


        End With
    End Sub
    ''' <summary>
    ''' Lays out three rows of item, content and note boxes; each row is first given a common line
    ''' count, then the next row starts at the lowest bottom of the row above.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged_Tab2(sender As Object, e As EventArgs)
        Dim max1(), max2() As Integer
        Dim ArrayGroup() As TransTextbox

        With クライアントForm
            ArrayGroup = {.tb項目1, .tb内容1, .tb留意事項1} : SetMaxGyo(ArrayGroup)
            ' Label is placed at the box's vertical middle; "/" gives a Double that is rounded
            ' when assigned to Top, e.g. Top 10 and Height 45 give 10 + 22.5, rounded to 32.
            .lbl午前.Top = .tb項目1.Top + .tb項目1.Height / 2
            max1 = {.tb項目1.Top + .tb項目1.Height, .tb内容1.Top + .tb内容1.Height, .tb留意事項1.Top + .tb留意事項1.Height}
            ' With bottoms 120, 95 and 140 all three boxes of the next row start at 140, so rows
            ' never overlap.
            .tb項目2.Top = Max(max1)
            .tb内容2.Top = Max(max1)
            .tb留意事項2.Top = Max(max1)
            ArrayGroup = {.tb項目2, .tb内容2, .tb留意事項2} : SetMaxGyo(ArrayGroup)
            .lbl日中.Top = .tb項目2.Top + .tb項目2.Height / 2
            max2 = {.tb項目2.Top + .tb項目2.Height, .tb内容2.Top + .tb内容2.Height, .tb留意事項2.Top + .tb留意事項2.Height}
            .tb項目3.Top = Max(max2)
            .tb内容3.Top = Max(max2)
            .tb留意事項3.Top = Max(max2)
            ArrayGroup = {.tb項目3, .tb内容3, .tb留意事項3} : SetMaxGyo(ArrayGroup)
            .lbl午後.Top = .tb項目3.Top + .tb項目3.Height / 2
            ' Only the 項目 heights are summed, which works because SetMaxGyo has already given each
            ' row's boxes the same line count, plus 90 for margins.
            .gb個別援助内容.Height = .tb項目1.Height + .tb項目2.Height + .tb項目3.Height + 90

        End With
    End Sub

    Private Sub クライアントForm_TextSizeChanged_Tab3(sender As Object, e As EventArgs)
        With クライアントForm
            ' Evaluation group box is kept 90 pixels taller than its text box.
            .gb評価.Height = .tb評価.Height + 90
        End With
    End Sub
    ''' <summary>
    ''' Starts from 0, so an empty array or one with only negative values returns 0; {120, 95, 140}
    ''' returns 140.
    ''' </summary>
    Private Function Max(i() As Integer) As Integer
        Dim maxSave As Integer = 0
        For j = 0 To i.Length - 1
            If i(j) > maxSave Then maxSave = i(j)
        Next

        Return maxSave

    End Function
    ''' <summary>
    ''' Two passes are needed: every box must get the group's largest line count before any box
    ''' changes height, so boxes in a row end up equal.
    ''' </summary>
    Private Sub SetMaxGyo(ByRef tbs() As TransTextbox)
        Dim MaxGyo As Integer = 0

        For Each tb As TransTextbox In tbs
            ' 入力行数 of each box is compared; e.g. counts 2, 5 and 3 give 5 for the whole group.
            If MaxGyo < tb.入力行数 Then
                MaxGyo = tb.入力行数
            End If
        Next

        For Each tb As TransTextbox In tbs
            ' ChangeHeight is called after グループ最大行数 is set, so each box is resized using the group
            ' maximum rather than its own count.
            tb.グループ最大行数 = MaxGyo
            tb.ChangeHeight()
        Next

    End Sub
End Class
