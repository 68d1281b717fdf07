Imports FCLib

''' <summary>
''' 課題整理総括表 of a service plan. Written from its dispatch line (mRun_Brivaria) and its data
''' class cデータ_計画書_課題整理総括表01_基本, in the pattern of c計画書_計画書1. One sheet belongs to each
''' plan sheet 1, so the list shows the user's plan sheets 1 and the data class loads the sheet of
''' the chosen plan (or starts one from it); a sheet is made by saving, not by the new button. The
''' plain form shows the sheet's own fields and a grid over each of its detail lists (状況事実, 備考, 見通し, 課題),
''' which edits the list's rows in place (an empty last row takes a new one) and enables 保存; they save with the sheet.
''' </summary>
Public Class c計画書_課題整理総括表
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f計画書_課題整理総括表

    Private mData As cデータ_計画書_課題整理総括表01_基本
    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_1_2_3

    Public Const DB_TBL_NAME As String = "T_サービス計画_居宅_課題整理総括表01_基本"

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_DataSelectList As ComboBox
        Get
            Return クライアントForm.cmb作成日
        End Get
    End Property

    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Sub New()
        クライアントForm = New f計画書_課題整理総括表
        ' With no plan the screen's start disables every control but these (the plan pages' buttons stay usable), as 計画書1 does.
        m無視するコントロール = {クライアントForm.My居宅_計画書PageButton1}
        For Each g In クライアントForm.pnl項目.Controls.OfType(Of DataGridView)()
            AddHandler g.CellValueChanged, AddressOf Event_値変更
            AddHandler g.CurrentCellDirtyStateChanged, AddressOf Event_値変更
            AddHandler g.CellValueChanged, Sub(o, e) 空行追加(DirectCast(o, DataGridView))
        Next

        AddHandler_Sub()
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cItems, "")
        mData = New cデータ_計画書_課題整理総括表01_基本(cItems, DB_TBL_NAME)
        ' The list holds plan sheets 1; their 更新キー finds the plan whose sheet is loaded.
        mFindKey = "[更新キー] = '{0}'"
    End Sub

    Public Overrides Sub InvokeData2Screen()
        ' Each grid is bound to the sheet's own list (through a BindingList over it, so a row added goes into the list).
        クライアントForm.dgv状況事実.DataSource = New System.ComponentModel.BindingList(Of cデータ_計画書_課題整理総括表02_詳細_状況事実)(mData.状況事実List)
        クライアントForm.dgv備考.DataSource = New System.ComponentModel.BindingList(Of cデータ_計画書_課題整理総括表02_詳細_状況事実_備考)(mData.備考List)
        クライアントForm.dgv見通し.DataSource = New System.ComponentModel.BindingList(Of cデータ_計画書_課題整理総括表03_詳細_見通し)(mData.見通しList)
        クライアントForm.dgv課題.DataSource = New System.ComponentModel.BindingList(Of cデータ_計画書_課題整理総括表04_詳細_課題)(mData.課題List)
        For Each g In クライアントForm.pnl項目.Controls.OfType(Of DataGridView)()
            空行追加(g)
        Next
        MyBase.InvokeData2Screen()
    End Sub

    ''' <summary>
    ''' Each grid ends with an empty row of its list to type a new one into: a new row is added when the last one is filled.
    ''' </summary>
    Private Sub 空行追加(g As DataGridView)
        Dim l = DirectCast(g.DataSource, System.Collections.IList)
        If l.Count = 0 OrElse Not 空行(g, l(l.Count - 1)) Then l.Add(Activator.CreateInstance(l.GetType.GetGenericArguments(0)))
    End Sub

    ''' <summary>
    ''' True when every field the grid shows of the row is empty (no text, not ticked).
    ''' </summary>
    Private Shared Function 空行(g As DataGridView, d As Object) As Boolean
        Return g.Columns.Cast(Of DataGridViewColumn).All(Function(c) {Nothing, "", False}.Contains(d.GetType.GetProperty(c.DataPropertyName).GetValue(d)))
    End Function

    Public Overrides ReadOnly Property Is新規作成の許可あり As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mViewList = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(mAdo.TBL_KEIKAKUSYO_1,
                                                   String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                                                   "[計画書番号] desc", "", Nothing)
        If mViewList Is Nothing Then mViewList = {}
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Dim k1 As cデータ_計画書_計画書1 = CType(d, cデータ_計画書_計画書1)
        Return New FCLib.cComboData(Format(k1.計画書番号, "0#") & " " & FCLib.fc.d日付関係.和暦YMD(k1.S計画変更日, False), k1.更新キー)
    End Function

    ''' <summary>
    ''' A sheet not stored yet is inserted; the screen's new-record state plays no part.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        For Each g In クライアントForm.pnl項目.Controls.OfType(Of DataGridView)()
            g.EndEdit()
            ' An empty row not stored yet (the one to type into) is not saved.
            Dim l = DirectCast(g.DataSource, System.Collections.IList)
            For Each d In l.Cast(Of cデータ_基本).Where(Function(x) x.更新キー = "" AndAlso 空行(g, x)).ToList()
                l.Remove(d)
            Next
            ' The rows are numbered by their place (a row added has none), so they reload in the order shown.
            For i = 0 To l.Count - 1
                DirectCast(l(i), IGridActionData).表示用ソート番号 = i + 1
            Next
        Next
        If mData.LoadedDataIsEmpty Then
            mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            mData.姓名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei
        End If
        Dim ret As Boolean = MyBase.InvokeSaveData(mData.LoadedDataIsEmpty)
        If ret Then mData.LoadedDataIsEmpty = False
        Return ret
    End Function

    ''' <summary>
    ''' Deletes the sheet of the chosen plan (never the plan itself); a sheet not stored yet has
    ''' nothing to delete.
    ''' </summary>
    Public Overrides Function InvokeDeleteData() As Boolean
        If mData.LoadedDataIsEmpty Then Return False
        Dim ret As Boolean = mData.DeleteData()
        If ret Then 利用者リスト更新()
        Return ret
    End Function

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
        With CType(sender, Dlg印刷_サービス計画_居宅サービス計画_1_2_3)
            .Select印刷対象({.chk課題整理総括表})
        End With
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_サービス計画_居宅サービス計画_1_2_3(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, FCLib.en.印刷_方向.Portrait, mData, mData.FK_計画_基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

End Class
