Imports FCLib

''' <summary>
''' 評価表 of a service plan (居宅サービス計画). Written from its dispatch line (mRun_Brivaria),
''' and c計画書_計画書1 (which calls 利用者リスト更新_評価表), and its data class cデータ_計画書_評価表, in the pattern of c計画書_計画書1: the list shows the
''' user's records joined to their plan sheet 1; a new record belongs to the plan sheet 1 chosen
''' in the new-record dialog.
''' </summary>
Public Class c計画書_評価表
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f計画書_評価表

    Private mData As cデータ_計画書_評価表
    Private mK1List() As cデータ_計画書_計画書1 = {}
    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_4_5_6

    Public Shared ReadOnly DB_TBL_NAME As String = "T_サービス計画_居宅_評価表01_基本"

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
        クライアントForm = New f計画書_評価表
        m無視するコントロール = {クライアントForm.My居宅_計画書PageButton1}
        AddHandler クライアントForm.dgv評価.CellValueChanged, AddressOf dgv評価_CellValueChanged

        AddHandler_Sub()
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cItems, "")
        mData = New cデータ_計画書_評価表(cItems, DB_TBL_NAME)
    End Sub

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mK1List = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(mAdo.TBL_KEIKAKUSYO_1,
                                                   String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                                                   "[計画書番号] desc", "", Nothing)
        If mK1List Is Nothing Then mK1List = {}
        makeViewList居宅サービス計画_4_5_6(mData, mK1List, DB_TBL_NAME, "T_サービス計画_居宅_評価表01_基本.計画書番号 desc, T_サービス計画_居宅_評価表01_基本.評価表_番号 desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Return CType(d, Abstractデータ_サービス計画_居宅サービス計画_4_5_6).CreateComboDataBy計画書毎()
    End Function

    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.新規_データ_計画書_計画書1 = NewK1Data
        mData.評価日 = NewDate
    End Sub

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        詳細行表示()
    End Sub

    ''' <summary>
    ''' Lays out the plan's 計画書2 in dgv評価, one row per サービス種別 line; each row carries that line's
    ''' evaluation detail (Find詳細, or a new child of the sheet), whose 結果 and コメント the row edits.
    ''' A new sheet reads the plan chosen in the new-record dialog.
    ''' </summary>
    Private Sub 詳細行表示()
        Dim k1 As New cデータ_計画書_計画書1
        k1.FK_計画_基準 = If(mData.更新キー = "" AndAlso mData.新規_データ_計画書_計画書1 IsNot Nothing, mData.新規_データ_計画書_計画書1.FK_計画_基準, mData.FK_計画_基準)
        k1.Load計画書2_詳細行データ()
        m詳細行表示中 = True
        クライアントForm.dgv評価.Rows.Clear()
        For Each d長期 In k1.計画書2_課題List.SelectMany(Function(d) d.長期目標List)
            For Each d短期 In d長期.短期目標List
                For Each d援助 In d短期.援助内容List
                    For Each d種別 In d援助.サービス種別List
                        Dim d詳細 = If(mData.Find詳細(d種別), cデータ_計画書_評価表_詳細.CreateAsChild(mData, d種別))
                        Dim ix = クライアントForm.dgv評価.Rows.Add(d長期.長期目標, d短期.短期目標, d援助.サービス内容, d種別.サービス種別, d種別.提供事業所, d詳細.結果, d詳細.コメント)
                        クライアントForm.dgv評価.Rows(ix).Tag = d詳細
                    Next
                Next
            Next
        Next
        m詳細行表示中 = False
    End Sub
    Private m詳細行表示中 As Boolean

    Private Sub dgv評価_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs)
        If m詳細行表示中 OrElse e.RowIndex < 0 Then Exit Sub
        Dim d詳細 = DirectCast(クライアントForm.dgv評価.Rows(e.RowIndex).Tag, cデータ_計画書_評価表_詳細)
        Dim v = CStr(If(クライアントForm.dgv評価.Rows(e.RowIndex).Cells(e.ColumnIndex).Value, ""))
        If クライアントForm.dgv評価.Columns(e.ColumnIndex).Name = "結果" Then d詳細.結果 = v Else d詳細.コメント = v
        IsUpdate = True
    End Sub

    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()
        ' A copy is saved as a new record of the plan sheet 1 chosen in the dialog.
        mData.新規_データ_計画書_計画書1 = NewK1Data
        mData.評価日 = NewDate
    End Sub

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_サービス計画_居宅サービス計画_4_5_6("評価表", クライアントForm, mFirstCare_共通情報.Selected利用者Key, mK1List, 0, FCLib.en.印刷_方向.Portrait, mData, mData.FK_計画_基準, mViewList)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Public Overrides Sub 利用者リスト更新()
        利用者リスト更新_評価表("")
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' Writes the user's latest date and the number of these records into M_利用者_個人
    ''' (評価表_最新作成日, 評価表_回数); i条件 narrows the rows counted (empty: all of the user's).
    ''' </summary>
    Public Shared Sub 利用者リスト更新_評価表(ByVal i条件 As String)
        mBrivariaModule.利用者個人_計画書作成日_update(DB_TBL_NAME, "評価表_番号", "評価表_回数", "評価日", "評価表_最新作成日", True, i条件, Nothing)
    End Sub

End Class
