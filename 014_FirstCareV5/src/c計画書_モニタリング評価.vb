Imports FCLib

''' <summary>
''' モニタリング評価 of a service plan (居宅サービス計画). Written from its dispatch line (mRun_Brivaria),
''' and c計画書_計画書1 (which calls 利用者リスト更新_モニタリング評価), and its data class cデータ_モニタリング評価, in the pattern of c計画書_計画書1: the list shows the
''' user's records joined to their plan sheet 1; a new record belongs to the plan sheet 1 chosen
''' in the new-record dialog.
''' </summary>
Public Class c計画書_モニタリング評価
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f計画書_モニタリング評価

    Private mData As cデータ_モニタリング評価
    Private mK1List() As cデータ_計画書_計画書1 = {}
    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_4_5_6

    Public Shared ReadOnly DB_TBL_NAME As String = "T_サービス計画_居宅_モニタリング評価_01基本"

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
        クライアントForm = New f計画書_モニタリング評価
        m無視するコントロール = {クライアントForm.My居宅_計画書PageButton1}
        AddHandler クライアントForm.dgvサービス評価.CellValueChanged, AddressOf dgv詳細_CellValueChanged
        AddHandler クライアントForm.dgv目標別評価.CellValueChanged, AddressOf dgv詳細_CellValueChanged

        AddHandler_Sub()
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cItems, "")
        mData = New cデータ_モニタリング評価(cItems, DB_TBL_NAME)
    End Sub

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mK1List = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(mAdo.TBL_KEIKAKUSYO_1,
                                                   String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                                                   "[計画書番号] desc", "", Nothing)
        If mK1List Is Nothing Then mK1List = {}
        makeViewList居宅サービス計画_4_5_6(mData, mK1List, DB_TBL_NAME, "T_サービス計画_居宅_モニタリング評価_01基本.計画書番号 desc, T_サービス計画_居宅_モニタリング評価_01基本.基本_詳細番号 desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Return CType(d, Abstractデータ_サービス計画_居宅サービス計画_4_5_6).CreateComboDataBy計画書毎()
    End Function

    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.新規_データ_計画書_計画書1 = NewK1Data
        mData.作成年月日 = NewDate
    End Sub

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        詳細行表示()
    End Sub

    ''' <summary>
    ''' Shows the sheet's detail rows (詳細_サービス評価行データ, 詳細_目標別評価行データ) in the two grids, one
    ''' row each, numbered by its place; a cell edit writes the field its column names and marks the screen as edited.
    ''' </summary>
    Private Sub 詳細行表示()
        m詳細行表示中 = True
        For Each g In {New With {.dgv = クライアントForm.dgvサービス評価, .rows = DirectCast(mData.詳細_サービス評価行データ, Object())},
                       New With {.dgv = クライアントForm.dgv目標別評価, .rows = DirectCast(mData.詳細_目標別評価行データ, Object())}}
            g.dgv.Rows.Clear()
            For Each d In If(g.rows, {})
                Dim ix = g.dgv.Rows.Add()
                g.dgv.Rows(ix).Tag = d
                DirectCast(d, Iデータ_複数行入力クラス).表示用ソート番号 = ix + 1 ' the row's place is its detail number, as the rows are saved
                For Each c As DataGridViewColumn In g.dgv.Columns
                    g.dgv.Rows(ix).Cells(c.Index).Value = d.GetType.GetField(c.Name).GetValue(d)
                Next
            Next
        Next
        m詳細行表示中 = False
    End Sub
    Private m詳細行表示中 As Boolean

    Private Sub dgv詳細_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        If m詳細行表示中 OrElse e.RowIndex < 0 Then Exit Sub
        Dim dgv = DirectCast(sender, DataGridView)
        Dim d = dgv.Rows(e.RowIndex).Tag
        d.GetType.GetField(dgv.Columns(e.ColumnIndex).Name).SetValue(d, CStr(If(dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, "")))
        IsUpdate = True
    End Sub

    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()
        ' A copy is saved as a new record of the plan sheet 1 chosen in the dialog.
        mData.新規_データ_計画書_計画書1 = NewK1Data
        mData.作成年月日 = NewDate
    End Sub

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_サービス計画_居宅サービス計画_4_5_6("モニタリング評価", クライアントForm, mFirstCare_共通情報.Selected利用者Key, mK1List, 0, FCLib.en.印刷_方向.Portrait, mData, mData.FK_計画_基準, mViewList)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Public Overrides Sub 利用者リスト更新()
        利用者リスト更新_モニタリング評価("")
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' Writes the user's latest date and the number of these records into M_利用者_個人
    ''' (サービス計画書_モニタリング_最終更新日, サービス計画書_モニタリング_回数); i条件 narrows the rows counted (empty: all of the user's).
    ''' </summary>
    Public Shared Sub 利用者リスト更新_モニタリング評価(ByVal i条件 As String)
        mBrivariaModule.利用者個人_計画書作成日_update(DB_TBL_NAME, "基本_詳細番号", "サービス計画書_モニタリング_回数", "作成年月日", "サービス計画書_モニタリング_最終更新日", True, i条件, Nothing)
    End Sub

End Class
