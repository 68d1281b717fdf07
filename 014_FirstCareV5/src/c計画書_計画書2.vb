Imports FCLib

''' <summary>
''' Plan sheet 2 (居宅サービス計画書(2)) of a service plan. Written from its dispatch line
''' (mRun_Brivaria) and the sheet-2 rows cデータ_計画書_計画書1 loads with its plan
''' (計画書2_詳細行データ, cデータ_計画書2_詳細), in the pattern of c計画書_計画書1: the list shows the
''' user's plan sheets 1 and the rows of the chosen plan are edited in a grid, one row per line of
''' the sheet; saving writes the rows (renumbered in grid order) and deletes the removed ones. A
''' plan kept in the new (tree) format is shown but not edited here. Sheet 2 belongs to its plan
''' sheet 1, so this screen has no new or delete of its own.
''' </summary>
Public Class c計画書_計画書2
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f計画書_計画書2

    Private mData As cデータ_計画書_計画書1
    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_1_2_3

    ''' <summary>Grid columns, in order, and the row fields they show.</summary>
    Private Shared ReadOnly m列項目() As String = {"課題_見出し", "課題", "長期目標", "長期目標_期間", "短期目標", "短期目標_期間", "サービス内容", "サービス種別", "提供事業所", "頻度", "期間"}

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
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Sub New()
        クライアントForm = New f計画書_計画書2

        With クライアントForm.dgv計画書2
            .Columns.Clear()
            For Each name As String In m列項目
                Dim col As New DataGridViewTextBoxColumn
                col.Name = name
                col.HeaderText = name
                col.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                .Columns.Add(col)
            Next
        End With

        AddHandler_Sub()
        AddHandler クライアントForm.dgv計画書2.CellValueChanged, AddressOf Event_値変更
        AddHandler クライアントForm.dgv計画書2.RowsRemoved, AddressOf Event_値変更
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        mData = New cデータ_計画書_計画書1(cItems, mAdo.TBL_KEIKAKUSYO_1)
    End Sub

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
    ''' Shows the plan's sheet-2 rows; a plan in the new format is shown read-only, one line per
    ''' support content of its issues.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        Dim wasData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            With クライアントForm.dgv計画書2
                .Rows.Clear()
                If mData.計画書2_課題List IsNot Nothing AndAlso Not mData.計画書2Is旧形式 Then
                    .ReadOnly = True
                    .AllowUserToAddRows = False
                    For Each k As cデータ_計画書2_詳細01_課題 In mData.計画書2_課題List
                        For Each d As cデータ_計画書2Base In k.EnumerateDescendants
                            .Rows.Add(d.ToString)
                        Next
                    Next
                Else
                    .ReadOnly = False
                    .AllowUserToAddRows = True
                    If mData.計画書2_詳細行データ IsNot Nothing Then
                        For Each d As cデータ_計画書2_詳細 In mData.計画書2_詳細行データ
                            .Rows.Add(d.課題_見出し, d.課題, d.長期目標, d.長期目標_期間, d.短期目標, d.短期目標_期間, d.サービス内容, d.サービス種別, d.提供事業所, d.頻度, d.期間)
                        Next
                    End If
                End If
            End With
        Finally
            IsData2Screen処理中 = wasData2Screen
        End Try
        IsUpdate = False
    End Sub

    ''' <summary>
    ''' Saves the grid's rows as the plan's sheet-2 rows: existing rows are updated in grid order,
    ''' added ones inserted, and rows beyond the grid deleted. The plan sheet 1 itself is not
    ''' written.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        If mData.計画書2_課題List IsNot Nothing AndAlso Not mData.計画書2Is旧形式 Then Return True
        Dim old As New List(Of cデータ_計画書2_詳細)
        If mData.計画書2_詳細行データ IsNot Nothing Then old.AddRange(mData.計画書2_詳細行データ.Where(Function(d) d.更新キー <> ""))
        Dim rows As New List(Of cデータ_計画書2_詳細)
        Dim no As Integer = 0
        For Each r As DataGridViewRow In クライアントForm.dgv計画書2.Rows
            If r.IsNewRow Then Continue For
            Dim d As cデータ_計画書2_詳細 = If(no < old.Count, old(no), New cデータ_計画書2_詳細)
            no += 1
            d.FK_計画_基準 = mData.FK_計画_基準
            d.FK_利用者 = mData.FK_利用者
            d.姓名 = mData.利用者_氏名
            d.計画書2番号 = no
            d.課題_見出し = CellText(r, 0) : d.課題 = CellText(r, 1)
            d.長期目標 = CellText(r, 2) : d.長期目標_期間 = CellText(r, 3)
            d.短期目標 = CellText(r, 4) : d.短期目標_期間 = CellText(r, 5)
            d.サービス内容 = CellText(r, 6) : d.サービス種別 = CellText(r, 7)
            d.提供事業所 = CellText(r, 8) : d.頻度 = CellText(r, 9) : d.期間 = CellText(r, 10)
            If Not d.SaveData(d.更新キー = "") Then Return False
            rows.Add(d)
        Next
        For i As Integer = no To old.Count - 1
            If Not old(i).DeleteData() Then Return False
        Next
        mData.計画書2_詳細行データ = rows.ToArray
        利用者リスト更新()
        Return True
    End Function

    Private Shared Function CellText(r As DataGridViewRow, i As Integer) As String
        Return fc.s文字関係.Null2String(r.Cells(i).Value)
    End Function

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
        With CType(sender, Dlg印刷_サービス計画_居宅サービス計画_1_2_3)
            .Select印刷対象({.chkサービス計画書2})
        End With
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_サービス計画_居宅サービス計画_1_2_3(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, FCLib.en.印刷_方向.Landscape, mData, mData.FK_計画_基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

End Class
