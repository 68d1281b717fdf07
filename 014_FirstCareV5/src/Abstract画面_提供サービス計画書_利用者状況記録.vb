' Abstract base for a Windows Forms screen that edits the user-status record of a provided-service
' plan, with subclasses choosing the service kind, page button, basic-info data type, print class
' and remembered combo index. The constructor builds the form, swaps in the subclass's page
' button, wires handlers and creates mData from the form's control list. The record list comes
' from the basic-info table, filtered by selected user and service kind. InvokeData2Screen and
' InvokeScreen2Data copy seven text boxes to and from mData's 記録2 and 記録3 parts around the base
' transfer. Resize handlers restack group boxes, and the "no assistance" radio buttons clear
' matching level buttons and assistance fields.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports FCLib

Imports FirstCareV5.cArrangeUtil

''' <summary>
''' Subclasses are only instantiated through their own constructors, but this base constructor
''' already calls the overridable members CreateMyページ切り替えボタン and 作成状況ComboLastSelectedIndex, so
''' those overrides run before the subclass constructor body and must not rely on fields it sets.
''' </summary>
Public MustInherit Class Abstract画面_提供サービス計画書_利用者状況記録
  Inherits Abstract画面_基本_計画書関連

  ''' <summary>
  ''' Holds the edited record; PropData exposes it to the base, and the 記録2データ/記録3データ parts are read
  ''' and written by the data transfer methods below.
  ''' </summary>
  Protected mData As cデータ_提供サービス計画書_利用者状況記録1v5

  Public MustOverride Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5

  Public MustOverride Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン

  Public MustOverride Function サービス種類() As en.サービス種類

  ''' <summary>
  ''' Integer form of the subclass's service kind, substituted into the [サービス区分] filters of mFindKey
  ''' and InvokeMakeList.
  ''' </summary>
  Public ReadOnly Property サービス種類番号() As Integer
    Get
      Return サービス種類()
    End Get
  End Property

  Protected WithEvents クライアントForm As f提供サービス計画書_利用者状況記録
  Private Myページ切り替えボタン As Abstract提供サービス計画書ページ切り替えボタン
  ''' <summary>
  ''' Every property below dereferences クライアントForm, so none of them may be used once this has run.
  ''' </summary>
  Public Overrides Sub クライアントForm_Nothing()
    クライアントForm = Nothing
  End Sub

  Public Overrides ReadOnly Property PropData() As cデータ_基本
    Get
      Return mData
    End Get
  End Property

  Public Overrides ReadOnly Property 画面_DataSelectList() As System.Windows.Forms.ComboBox
    Get
      Return クライアントForm.cmb計画作成日
    End Get
  End Property

  Public Overrides ReadOnly Property 画面_クライアントForm() As System.Windows.Forms.Form
    Get
      Return クライアントForm
    End Get
  End Property

  Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
    Get
      Return クライアントForm.My利用者パネル1
    End Get
  End Property

  Public MustOverride Property 作成状況ComboLastSelectedIndex() As Integer

  Public Sub New()
    クライアントForm = New f提供サービス計画書_利用者状況記録
    クライアントForm.My提供_計画書PageButton1.Visible = False
    ' The hidden designer button only supplies a position; the subclass's button takes its place
    ' and is brought to the front so it is not drawn under other controls.
    Myページ切り替えボタン = CreateMyページ切り替えボタン()
    Myページ切り替えボタン.Location = クライアントForm.My提供_計画書PageButton1.Location
    クライアントForm.Controls.Add(Myページ切り替えボタン)
    Myページ切り替えボタン.BringToFront()
    ' The array has exactly two slots; registering another control here needs the bound raised.
    ReDim m無視するコントロール(1)
    m無視するコントロール(0) = Myページ切り替えボタン
    m無視するコントロール(1) = クライアントForm.btnヘルパーアサイン

    ' Must follow creation of Myページ切り替えボタン, because AddHandler_Sub attaches to its
    ' _MyButtonsClicking event and would fail on Nothing.
    AddHandler_Sub()

    Run.クライアントForm = (Me.クライアントForm)
    Run.クライアントFormLoadCompeted = True

    ' The same control list and table name feed both the context menu setup and the data object,
    ' so they stay in step.
    Dim itemlist As List(Of cItemData) = MyBase.CreateControlList()
    mBrivariaModule.SetContextMenu("T_サービス計画_提供_利用者状況記録1", itemlist, "")
    mData = New cデータ_提供サービス計画書_利用者状況記録1v5(itemlist, "T_サービス計画_提供_利用者状況記録1")

    クライアントForm.My提供_計画書PageButton1.タブシート_番号 = Run.MinorNo
    ' Only the second part is formatted, so the '{0}' stays as a placeholder for a later plan key;
    ' with サービス種類番号 = 3 the result is "[FK_計画基準] = '{0}' And [サービス区分] = 3".
    mFindKey = "[FK_計画基準] = '{0}'" & String.Format(" And [サービス区分] = {0}", サービス種類番号)

    ' Restores the index saved by クライアントForm_DataListSelected on an earlier selection.
    mSelIndex = 作成状況ComboLastSelectedIndex

    With クライアントForm
      .My提供_計画書PageButton1.タブシート_番号 = Run.MinorNo

      ' tb1 to tb3 map to 記録3 columns with a 1000-character limit, while tb5 to tb7 map to 記録2
      ' columns with an 800-character limit; each context menu is keyed by that table and column.
      .tb1.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録3", "健康状態", "", Nothing, Nothing)
      .tb1.MaxLength = 1000
      .tb2.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録3", "通院状況", "", Nothing, Nothing)
      .tb2.MaxLength = 1000
      .tb3.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録3", "家族の介護方法", "", Nothing, Nothing)
      .tb3.MaxLength = 1000

      .tb5.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "ケアプランの概要", "", Nothing, Nothing)
      .tb5.MaxLength = 800
      .tb6_1.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "希望サービス曜日時間", "", Nothing, Nothing)
      .tb6_1.MaxLength = 800
      .tb6_2.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "希望サービス内容", "", Nothing, Nothing)
      .tb6_2.MaxLength = 800
      .tb7.TextBox1.ContextMenuStrip = New cMyContextMenu("T_サービス計画_提供_利用者状況記録2", "サービス提供上の留意点", "", Nothing, Nothing)
      .tb7.MaxLength = 800

    End With

  End Sub

  Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
    Return Me.Create基本情報データインスタンス()
  End Function

  Public Overrides Sub InvokeMakeList(ByVal Optional findStr As String = "", ByVal Optional key1 As String = "", ByVal Optional key2 As String = "", ByVal Optional key3 As String = "", ByVal Optional key4 As String = "", ByVal Optional orderStr As String = "")
    ' Lists this user's plans of this service kind with [H27フォーマット] NULL, highest plan number
    ' first; the parameters passed in are ignored and the base is called with empty strings.
    mViewList = Me.MakeListOfNew("T_サービス計画_提供_基本情報", String.Format("[FK_利用者] = '{0}' And [サービス区分] = {1} And [H27フォーマット] IS NULL", mFirstCare_共通情報.Selected利用者Key, サービス種類番号), "[計画書番号] desc")
    MyBase.InvokeMakeList("", "", "", "", "", "")
  End Sub

  Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
    ' Option Strict Off allows this implicit narrowing; an object of another type raises
    ' InvalidCastException here.
    Dim d2 As Abstractデータ_提供サービス計画書_基本情報v5 = d
    Return New cComboData(Format(d2.計画書番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(d2.計画基準日, False), d2.PK_計画基準)
  End Function

  Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As System.EventArgs)
    MyBase.クライアントForm_DataListSelected(sender, e)
    ' Writes the selection index back to the subclass so the constructor can restore it.
    Me.作成状況ComboLastSelectedIndex = mSelIndex
  End Sub

  Public Overrides Sub AddHandler_Sub()
    MyBase.AddHandler_Sub()
    ' The left column text boxes restack the left group boxes on resize, the right column ones
    ' restack the right side, and text edits of the seven bound boxes call Event_値変更.
    AddHandler Myページ切り替えボタン._MyButtonsClicking, AddressOf クライアントForm_計画書PageButtonsCliking

    With クライアントForm
      AddHandler .tb1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb1.TextChanged, AddressOf Event_値変更

      AddHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb2.TextChanged, AddressOf Event_値変更

      AddHandler .tb3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb3.TextChanged, AddressOf Event_値変更

      AddHandler .tb4_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb4_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb4_3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb4_4.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb4_5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb4_6.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      AddHandler .tb4_7.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

      AddHandler .tb5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
      AddHandler .tb5.TextChanged, AddressOf Event_値変更

      AddHandler .tb6_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
      AddHandler .tb6_1.TextChanged, AddressOf Event_値変更
      AddHandler .tb6_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
      AddHandler .tb6_2.TextChanged, AddressOf Event_値変更

      AddHandler .tb7.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
      AddHandler .tb7.TextChanged, AddressOf Event_値変更

      AddHandler .rb援助_無_歩行.CheckedChanged, AddressOf クライアントForm_rb歩行UnChecked
      AddHandler .rb援助_無_排泄.CheckedChanged, AddressOf クライアントForm_rb排泄UnChecked
      AddHandler .rb援助_無_入浴.CheckedChanged, AddressOf クライアントForm_rb入浴UnChecked
      AddHandler .rb援助_無_整容.CheckedChanged, AddressOf クライアントForm_rb整容UnChecked
      AddHandler .rb援助_無_食事.CheckedChanged, AddressOf クライアントForm_rb食事UnChecked
      AddHandler .rb援助_無_意思疎通.CheckedChanged, AddressOf クライアントForm_rb意思疎通UnChecked
      AddHandler .rb援助_無_その他.CheckedChanged, AddressOf クライアントForm_rbその他UnChecked

      AddHandler .btnヘルパーアサイン.Click, AddressOf クライアントForm_btnヘルパーアサインボタンClick
    End With
  End Sub

  ''' <summary>
  ''' The outcome of カテゴリ別共通リスト_Clicking becomes the page button's 変更フラグ; isCancel is never set
  ''' here.
  ''' </summary>
  Private Sub クライアントForm_計画書PageButtonsCliking(ByVal sender As MyButton, ByRef isCancel As Boolean)
    Dim result As Boolean
    カテゴリ別共通リスト_Clicking(result)
    Me.Myページ切り替えボタン.変更フラグ = result
  End Sub

  ''' <summary>
  ''' Only the seven bound text boxes are blanked here, then the base clear runs and its result is
  ''' returned.
  ''' </summary>
  Public Overrides Function InvokeClearData() As Boolean
    With クライアントForm
      .tb1.TextBox1.Text = ""
      .tb2.TextBox1.Text = ""
      .tb3.TextBox1.Text = ""

      .tb5.TextBox1.Text = ""
      .tb6_1.TextBox1.Text = ""
      .tb6_2.TextBox1.Text = ""
      .tb7.TextBox1.Text = ""
    End With
    Return MyBase.InvokeClearData()
  End Function

  Private m印刷処理クラス As Abstract印刷_サービス計画_提供サービス計画書
  Protected MustOverride Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書

  ''' <summary>
  ''' Stores the subclass's print object so 印刷処理クラス can return it.
  ''' </summary>
  Protected Overrides Sub Create印刷処理クラスインスタンス()
    m印刷処理クラス = Create印刷クラスインスタンス()
  End Sub

  Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
    Get
      Return m印刷処理クラス
    End Get
  End Property

  ''' <summary>
  ''' Overrides the base dialog load with no action.
  ''' </summary>
  Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As System.EventArgs)
  End Sub

  Public Overrides Sub bcInitCombo(ByVal combo As System.Windows.Forms.ComboBox)
    MyBase.bcInitCombo(combo)
    ' Combos with no Tag get only the base initialisation.
    If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub
    Dim tagName As String = combo.Tag

    With combo
      Dim d As cデータ_ログイン

      ' InStr returns 0 when absent, so any Tag containing "作成者" gets its items replaced with
      ' valid staff from the cache, skipping Nothing entries; each item shows "Sei Mei" and
      ' carries SyokuinCode.
      If InStr(tagName, "作成者") > 0 Then
        .Items.Clear()
        For Each d In mCashManager.mSyokuinJoho
          If d Is Nothing Then
          Else
            If d.IsYuko Then
              .Items.Add(New cComboData(d.Sei & " " & d.Mei, d.SyokuinCode))
            End If
          End If
        Next
      End If

    End With
  End Sub

  Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
    MyBase.InvokeEnabledControls(itemList, isEnabled)
  End Sub


  ''' <summary>
  ''' Each group box's height is its text box's bottom plus 10, and the next box starts 10 below it,
  ''' so the order must stay top-down; for example tb1.Top 20 and Height 100 give gb1.Height 130,
  ''' and gb1.Top 0 then puts gb2.Top at 140. gb4 encloses gb4_1 to gb4_7 and ends 5 below gb4_7,
  ''' while gb4_1's own top is never moved.
  ''' </summary>
  Private Sub クライアントForm_TextSizeChanged_Left(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      .gb1.Height = .tb1.Top + .tb1.Height + 10
      .gb2.Top = .gb1.Top + .gb1.Height + 10
      .gb2.Height = .tb2.Top + .tb2.Height + 10
      .gb3.Top = .gb2.Top + .gb2.Height + 10
      .gb3.Height = .tb3.Top + .tb3.Height + 10
      .gb4.Top = .gb3.Top + .gb3.Height + 10
      .gb4_1.Height = .tb4_1.Top + .tb4_1.Height + 10
      .gb4_2.Top = .gb4_1.Top + .gb4_1.Height + 10
      .gb4_2.Height = .tb4_2.Top + .tb4_2.Height + 10
      .gb4_3.Top = .gb4_2.Top + .gb4_2.Height + 10
      .gb4_3.Height = .tb4_3.Top + .tb4_3.Height + 10
      .gb4_4.Top = .gb4_3.Top + .gb4_3.Height + 10
      .gb4_4.Height = .tb4_4.Top + .tb4_4.Height + 10
      .gb4_5.Top = .gb4_4.Top + .gb4_4.Height + 10
      .gb4_5.Height = .tb4_5.Top + .tb4_5.Height + 10
      .gb4_6.Top = .gb4_5.Top + .gb4_5.Height + 10
      .gb4_6.Height = .tb4_6.Top + .tb4_6.Height + 10
      .gb4_7.Top = .gb4_6.Top + .gb4_6.Height + 10
      .gb4_7.Height = .tb4_7.Top + .tb4_7.Height + 10
      .gb4.Height = .gb4_7.Top + .gb4_7.Height + 5

    End With
  End Sub

  Private Sub クライアントForm_TextSizeChanged_Right(ByVal sender As Object, ByVal e As System.EventArgs)
    Dim th As Integer
    With クライアントForm
      .gb5.Height = .tb5.Top + .tb5.Height + 10
      .gb6.Top = .gb5.Top + .gb5.Height + 10
      .gb6_1.Height = .tb6_1.Top + .tb6_1.Height + 10
      .gb6_2.Height = .tb6_2.Top + .tb6_2.Height + 10
      ' gb6 takes its height from whichever of gb6_1 and gb6_2 is taller, so heights 120 against
      ' 90 give gb6_1.Top + 120 + 10.
      If .gb6_1.Height > .gb6_2.Height Then
        th = .gb6_1.Top + .gb6_1.Height + 10
      Else
        th = .gb6_2.Top + .gb6_2.Height + 10
      End If
      .gb6.Height = th
      .gb7.Top = .gb6.Top + .gb6.Height + 10
      .gb7.Height = .tb7.Top + .tb7.Height + 10
    End With
  End Sub

  ''' <summary>
  ''' The texts are set before the base transfer runs.
  ''' </summary>
  Public Overrides Sub InvokeData2Screen()
    With クライアントForm
      .tb1._MyText = mData.記録3データ.健康状態
      .tb2._MyText = mData.記録3データ.通院状況
      .tb3._MyText = mData.記録3データ.家族の介護方法

      .tb5._MyText = mData.記録2データ.ケアプランの概要
      .tb6_1._MyText = mData.記録2データ.希望サービス曜日時間
      .tb6_2._MyText = mData.記録2データ.希望サービス内容
      .tb7._MyText = mData.記録2データ.サービス提供上の留意点
    End With
    MyBase.InvokeData2Screen()
  End Sub


  Public Overrides Function InvokeScreen2Data() As Boolean
    Dim result As Boolean = False
    With クライアントForm
      mData.記録3データ.健康状態 = .tb1._MyText
      mData.記録3データ.通院状況 = .tb2._MyText
      mData.記録3データ.家族の介護方法 = .tb3._MyText

      mData.記録2データ.ケアプランの概要 = .tb5._MyText
      mData.記録2データ.希望サービス曜日時間 = .tb6_1._MyText
      mData.記録2データ.希望サービス内容 = .tb6_2._MyText
      mData.記録2データ.サービス提供上の留意点 = .tb7._MyText

      ' The base transfer runs after the texts and before the "no assistance" checks, so any
      ' assistance value it writes is blanked again when the matching button is checked.
      result = MyBase.InvokeScreen2Data()

      If .rb援助_無_歩行.Checked Then mData.生活状態_歩行_介助 = ""
      If .rb援助_無_排泄.Checked Then mData.生活状態_排泄_介助 = ""
      If .rb援助_無_入浴.Checked Then mData.生活状態_入浴_介助 = ""
      If .rb援助_無_整容.Checked Then mData.生活状態_整容_介助 = ""
      If .rb援助_無_食事.Checked Then mData.生活状態_食事_介助 = ""
      If .rb援助_無_意思疎通.Checked Then mData.生活状態_意思疎通_介助 = ""
      If .rb援助_無_その他.Checked Then mData.生活状態_その他_介助 = ""

    End With

    Return result
  End Function

  ''' <summary>
  ''' CheckedChanged fires on both check and uncheck, but only a check clears the three level
  ''' buttons and the assistance field; the six handlers below follow the same pattern.
  ''' </summary>
  Private Sub クライアントForm_rb歩行UnChecked(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      If .rb援助_無_歩行.Checked Then
        .rb歩行1.Checked = False
        .rb歩行2.Checked = False
        .rb歩行3.Checked = False
        mData.生活状態_歩行_介助 = ""
      End If
    End With
  End Sub
  Private Sub クライアントForm_rb排泄UnChecked(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      If .rb援助_無_排泄.Checked Then
        .rb排泄1.Checked = False
        .rb排泄2.Checked = False
        .rb排泄3.Checked = False
        mData.生活状態_排泄_介助 = ""
      End If
    End With
  End Sub
  Private Sub クライアントForm_rb入浴UnChecked(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      If .rb援助_無_入浴.Checked Then
        .rb入浴1.Checked = False
        .rb入浴2.Checked = False
        .rb入浴3.Checked = False
        mData.生活状態_入浴_介助 = ""
      End If
    End With
  End Sub
  Private Sub クライアントForm_rb整容UnChecked(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      If .rb援助_無_整容.Checked Then
        .rb整容1.Checked = False
        .rb整容2.Checked = False
        .rb整容3.Checked = False
        mData.生活状態_整容_介助 = ""
      End If
    End With
  End Sub
  Private Sub クライアントForm_rb食事UnChecked(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      If .rb援助_無_食事.Checked Then
        .rb食事1.Checked = False
        .rb食事2.Checked = False
        .rb食事3.Checked = False
        mData.生活状態_食事_介助 = ""
      End If
    End With
  End Sub
  Private Sub クライアントForm_rb意思疎通UnChecked(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      If .rb援助_無_意思疎通.Checked Then
        .rb意思疎通1.Checked = False
        .rb意思疎通2.Checked = False
        .rb意思疎通3.Checked = False
        mData.生活状態_意思疎通_介助 = ""
      End If
    End With
  End Sub
  Private Sub クライアントForm_rbその他UnChecked(ByVal sender As Object, ByVal e As System.EventArgs)
    With クライアントForm
      If .rb援助_無_その他.Checked Then
        .rbその他1.Checked = False
        .rbその他2.Checked = False
        .rbその他3.Checked = False
        mData.生活状態_その他_介助 = ""
      End If
    End With
  End Sub

  ''' <summary>
  ''' Detaches only the SizeChanged handlers; the TextChanged, radio button, helper-assignment
  ''' button and page button handlers stay attached.
  ''' </summary>
  Public Sub RemoveHandler_Sub()

    With クライアントForm
      RemoveHandler .tb1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

      RemoveHandler .tb4_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb4_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb4_3.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb4_4.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb4_5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb4_6.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left
      RemoveHandler .tb4_7.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Left

      RemoveHandler .tb5.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
      RemoveHandler .tb6_1.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
      RemoveHandler .tb6_2.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
      RemoveHandler .tb7.SizeChanged, AddressOf クライアントForm_TextSizeChanged_Right
    End With
  End Sub

  ''' <summary>
  ''' Starts helper assignment through RunNew_タブボタン_タブシート.
  ''' </summary>
  Private Sub クライアントForm_btnヘルパーアサインボタンClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    RunNew_タブボタン_タブシート.ヘルパーアサインの起動()
  End Sub

End Class
