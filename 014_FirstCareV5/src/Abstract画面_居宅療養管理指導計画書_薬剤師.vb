' Base screen for the pharmacist's home-care management guidance plan. It lists one user's plan
' header records by month, tracks the selected month, and passes the selection to the pharmacist
' print class. InvokeMakeList loads the user's header rows, newest month first, and fills the
' month combo through Make年月毎作成状況, restoring the index kept in mBrivariaModule. Selecting an entry
' runs the base handler, writes the index back to that module, and stores the month in the shared
' mSelected対象年月, which the next combo rebuild uses to reselect it. Subclasses supply the form,
' user panel, combo and page buttons.
Imports FCLib

Public MustInherit Class Abstract画面_居宅療養管理指導計画書_薬剤師
    Inherits Abstract画面_基本_計画書関連

    Private mKijunSelIndex As Integer
    ''' <summary>
    ''' Shared across instances so that a rebuilt combo can reselect the same month. It is compared
    ''' as a string against each month's integer key.
    ''' </summary>
    Public Shared mSelected対象年月 As String
    Public MustOverride ReadOnly Property 画面_My_Form As System.Windows.Forms.Form
    Public MustOverride ReadOnly Property 画面_My_利用者パネル As My利用者パネル
    Public MustOverride ReadOnly Property 画面_My_DataSelectList As System.Windows.Forms.ComboBox
    Public MustOverride ReadOnly Property 画面_My_Pagebuttons As My居宅療養管理指導_計画書PageButton
    Private m印刷処理クラス As c印刷_居宅療養管理指導計画書_薬剤師

    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return 画面_My_Form
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return 画面_My_利用者パネル
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_DataSelectList As System.Windows.Forms.ComboBox
        Get
            Return 画面_My_DataSelectList
        End Get
    End Property

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Adds the page-button handler after the base handlers. That handler runs カテゴリ別共通リスト_Clicking
    ''' and copies its changed flag onto the buttons.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()

        Dim form = Me
        AddHandler 画面_My_Pagebuttons._MyButtonsClicking,
            AddressOf form.クライアントForm_計画書PageButtonsCliking

    End Sub

    Public Overrides Sub InvokeMakeList(Optional ByVal findStr As String = "", Optional ByVal key1 As String = "", Optional ByVal key2 As String = "", Optional ByVal key3 As String = "", Optional ByVal key4 As String = "", Optional orderStr As String = "")
        ' Single quotes in the user key are doubled before the key goes inside the quoted filter,
        ' so a key containing an apostrophe still forms a valid condition.
        mViewList = cデータ_基本.MakeList(Of cデータ_居宅療養管理指導計画書_基本)("T_サービス計画_療養管理_薬剤師_計画書_基本情報", _
                                           String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), _
                                           "[対象年月] desc", "", Nothing)

        Make年月毎作成状況(mViewList, 画面_My_DataSelectList)

        画面_My_DataSelectList.SelectedIndex = mBrivariaModule.m居宅療養管理指導SelIndex
    End Sub

    ''' <summary>
    ''' Selects the first combo item whose key equals the shared 基準年月 and records its index in
    ''' mSelIndex. If no item matches, the selection and mSelIndex stay as they were.
    ''' </summary>
    Public Overrides Sub カテゴリ別共通リスト_Click後_利用者Change()
        For Each citem As cComboData In 画面_My_DataSelectList.Items
            If CDbl(citem.内部キー) = mFirstCare_共通情報.Selected基準年月 Then
                画面_My_DataSelectList.SelectedItem = citem
                mSelIndex = 画面_My_DataSelectList.SelectedIndex
                Exit For
            End If
        Next
    End Sub

    Public Overrides Sub クライアントForm_DataListSelected(sender As Object, e As EventArgs)
        ' Only the user part is formatted here; the '{0}' after 対象年月 is left as literal text in
        ' mFindKey when the base handler is called.
        mFindKey = String.Format("[FK_利用者] = '{0}' And", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")) + _
                    "[対象年月] = '{0}'"

        MyBase.クライアントForm_DataListSelected(sender, e)

        ' Stores the index that InvokeMakeList restores the next time the list is rebuilt.
        mBrivariaModule.m居宅療養管理指導SelIndex = mSelIndex

        Init新規と削除ボタン()
        ' Requires a selected item, because its key is read through a cast to cComboData.
        mSelected対象年月 = CType(画面_DataSelectList.SelectedItem, cComboData).内部キー
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As cComboData
        Dim data As cデータ_居宅療養管理指導計画書_基本 = CType(d, cデータ_居宅療養管理指導計画書_基本)
        ' The display text joins the target month and the creation date in Japanese era form with
        ' a full-width space; PK_計画基準 becomes the item key.
        Return New cComboData(data.対象年月 + "　" + FCLib.fc.d日付関係.和暦YMD(data.作成年月日, False), data.PK_計画基準)
    End Function

    Public Overridable Sub Init新規と削除ボタン()
        ' Acts only when PropData has an empty 更新キー. It calls 初期状態_コントロール全有効化 with False and the
        ' ignore list, then enables the month combo explicitly so it stays usable.
        If PropData.更新キー = "" Then
            初期状態_コントロール全有効化(False, m無視するコントロール)
            画面_My_DataSelectList.Enabled = True
        End If
    End Sub
    Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)

        Dim changed As Boolean
        カテゴリ別共通リスト_Clicking(changed)
        画面_My_Pagebuttons.変更フラグ = changed
    End Sub
    ''' <summary>
    ''' On every load of the print dialog, the date combo is enabled, five document checkboxes start
    ''' checked, and the 提供書到着 checkbox is hidden.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
        Dim dlg As Dlg印刷_居宅療養管理指導計画書_薬剤師 = CType(sender, Dlg印刷_居宅療養管理指導計画書_薬剤師)
        dlg.cmb対象帳票作成日.Enabled = True
        dlg.chk提供書.Checked = True
        dlg.chk指導記録簿.Checked = True
        dlg.chk指導計画書.Checked = True
        dlg.chk訪問記録簿.Checked = True
        dlg.chk指導報告書.Checked = True
        dlg.chk提供書到着.Visible = False
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' Built from the current list, the selected index and PropData's own key. PropData must
        ' implement Iデータ_居宅療養管理指導計画書, or the cast throws.
        m印刷処理クラス = New c印刷_居宅療養管理指導計画書_薬剤師(クライアントForm, _
                                                      mFirstCare_共通情報.Selected利用者Key, _
                                                      mViewList, _
                                                      mSelIndex, _
                                                      PropData, CType(PropData, Iデータ_居宅療養管理指導計画書).GetPK_Key)
    End Sub
    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' Fills the combo with one item per month, starting three months after today and going back to
    ''' the fixed start month inclusive, newest first. Each item shows the era year-month and
    ''' carries the date itself as its key.
    ''' </summary>
    Public Shared Sub make基準年月コンボ(cmb基準年月 As System.Windows.Forms.ComboBox, Optional i指定年月日 As Date = Nothing)
        If mAdo.isNullDate(i指定年月日) Then
            i指定年月日 = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False))
        End If
        Dim d As Date
        Dim d_start As Date
        Dim d_end As Date
        With cmb基準年月
            .Items.Clear()
            d = FCLib.DateJp.CDate("平成18年4月1日")
            d_end = d
            d_start = FCLib.fc.d日付関係.翌月または前月(Today(), 3)
            d = d_start
            Do While d >= d_end
                .Items.Add(New cComboData(FCLib.fc.d日付関係.和暦YM(d, False), d))
                d = FCLib.fc.d日付関係.翌月または前月(d, -1)
            Loop
        End With

    End Sub
    ''' <summary>
    ''' Covers the same month range as make基準年月コンボ, but each item's key is the month's integer form.
    ''' When a record exists for that month, the text adds a 有/無 arrival mark and the last-update
    ''' date. Records with an empty 対象年月 are skipped, only the first matching record per month is
    ''' shown, and months without a record get the plain label.
    ''' </summary>
    Public Shared Sub Make年月毎作成状況(arg作成状況リスト As cデータ_居宅療養管理指導計画書_基本(), cmb基準年月 As System.Windows.Forms.ComboBox, Optional i指定年月日 As Date = Nothing)
        If mAdo.isNullDate(i指定年月日) Then
            i指定年月日 = FCLib.fc.d日付関係.月初(FCLib.fc.d日付関係.当日(False))
        End If
        Dim d As Date
        Dim d_start As Date
        Dim d_end As Date
        With cmb基準年月
            .Items.Clear()
            d = FCLib.DateJp.CDate("平成18年4月1日")
            d_end = d
            d_start = FCLib.fc.d日付関係.翌月または前月(Today(), 3)
            d = d_start
            Dim ExistData As Boolean
            Do While d >= d_end
                ExistData = False
                ' A Nothing list is allowed and produces only plain month labels.
                If arg作成状況リスト IsNot Nothing Then
                    For Each data As cデータ_居宅療養管理指導計画書_基本 In arg作成状況リスト
                        If data.対象年月 = "" Then
                            Continue For
                        End If
                        If FCLib.fc.d日付関係.西暦YM_Int(d) = data.対象年月 Then
                            Dim i提供書到着 As String = "無："
                            If data.提供書到着 Then
                                i提供書到着 = "有："
                            End If
                            .Items.Add(New cComboData(FCLib.fc.d日付関係.和暦YM(d, False) + " " + i提供書到着 + FCLib.fc.d日付関係.和暦簡略Dot表示YMD(data.最終更新日), FCLib.fc.d日付関係.西暦YM_Int(d)))
                            ExistData = True
                            Exit For
                        End If
                    Next
                End If
                If Not ExistData Then

                    .Items.Add(New cComboData(FCLib.fc.d日付関係.和暦YM(d, False), FCLib.fc.d日付関係.西暦YM_Int(d)))
                End If

                ' Items are appended in order, so Count - 1 is the index of the item just added,
                ' and the month saved in mSelected対象年月 becomes selected. If no month in the range
                ' matches, this loop selects nothing.
                If CStr(FCLib.fc.d日付関係.西暦YM_Int(d)) = mSelected対象年月 Then
                    .SelectedIndex = .Items.Count - 1
                End If

                d = FCLib.fc.d日付関係.翌月または前月(d, -1)
            Loop
        End With

    End Sub

End Class
