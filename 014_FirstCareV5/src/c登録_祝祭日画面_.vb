Imports FCLib

''' <summary>
''' 各種登録情報 その他情報 page 3: the registered holidays (M_登録情報_祝祭日), one per grid row with its
''' comment. Written from its dispatch line (Run.vb), the table and its readers (mCashManager.Holiday,
''' cデータ_登録_祝祭日.IsHoliday), following the 職員グループ screen of the same page set. Each grid row
''' keeps its record in Tag; a removed row is deleted on save. After a save the 祝祭日_更新日 stamp of
''' K_管理情報 is renewed so that every terminal reloads the holidays.
''' </summary>
Public Class c登録_祝祭日画面_
    Inherits c画面_基本

    Private WithEvents クライアントForm As f登録_祝祭日画面

    Private mData As New cデータ_登録_祝祭日
    Private m削除行 As New List(Of cデータ_登録_祝祭日)
    Private m入力行 As New List(Of cデータ_登録_祝祭日)

    Public Sub New()
        クライアントForm = New f登録_祝祭日画面
        初期処理前_コントロール非表示()

        With クライアントForm.dgv祝祭日
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = True
            .Columns.Add("年月日", "年月日")
            .Columns.Add("コメント", "コメント")
            .Columns("コメント").Width = 260
            AddHandler .CellValueChanged, AddressOf Event_値変更
            AddHandler .UserDeletingRow, AddressOf クライアントForm_行削除
        End With

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim itemList As List(Of cItemData) = MyBase.CreateControlList()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        InvokeData2Screen()
        初期処理前_コントロール全表示()
        クライアントForm.My登録情報_その他情報PageButton1.Enabled = True
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本
        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As Form
        Return クライアントForm
    End Function

    Private Sub クライアントForm_行削除(ByVal sender As Object, ByVal e As DataGridViewRowCancelEventArgs)
        Dim h As cデータ_登録_祝祭日 = TryCast(e.Row.Tag, cデータ_登録_祝祭日)
        If h IsNot Nothing AndAlso h.更新キー <> "" Then m削除行.Add(h)
        IsUpdate = True
    End Sub

    Public Overrides Sub InvokeData2Screen()
        Dim lastIsData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            m削除行.Clear()
            With クライアントForm.dgv祝祭日
                .Rows.Clear()
                For Each h In cデータ_登録_祝祭日.GetList()
                    Dim i As Integer = .Rows.Add()
                    .Rows(i).Tag = h
                    .Rows(i).Cells("年月日").Value = h.年月日.ToString("yyyy/MM/dd")
                    .Rows(i).Cells("コメント").Value = h.コメント
                Next
            End With
        Finally
            IsData2Screen処理中 = lastIsData2Screen
        End Try
        IsUpdate = False
    End Sub

    ''' <summary>Reads the grid; a row whose date can't be read refuses the save.</summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        m入力行.Clear()
        For Each gr As DataGridViewRow In クライアントForm.dgv祝祭日.Rows
            If gr.IsNewRow Then Continue For
            Dim s年月日 As String = fc.s文字関係.Null2String(gr.Cells("年月日").Value)
            Dim sコメント As String = fc.s文字関係.Null2String(gr.Cells("コメント").Value)
            If s年月日 = "" AndAlso sコメント = "" Then Continue For
            Dim d As Date
            If Not FCLib.DateJp.TryParse(s年月日, d) Then
                MsgBox("年月日が正しくありません。" & vbCrLf & s年月日)
                Return False
            End If
            Dim h As cデータ_登録_祝祭日 = TryCast(gr.Tag, cデータ_登録_祝祭日)
            If h Is Nothing Then
                h = New cデータ_登録_祝祭日
                gr.Tag = h
            End If
            h.年月日 = d.Date
            h.コメント = sコメント
            m入力行.Add(h)
        Next
        Return True
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Dim days As New HashSet(Of Date)
        For Each h In m入力行
            If Not days.Add(h.年月日) Then
                MsgBox("同じ年月日(" & h.年月日.ToString("yyyy/MM/dd") & ")が複数あるので保存できません")
                Return False
            End If
        Next
        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        For Each h In m削除行
            If Not h.DeleteData() Then Return False
        Next
        m削除行.Clear()
        For Each h In m入力行
            If Not h.SaveData(h.更新キー = "") Then Return False
        Next

        ' Stamp K_管理情報 so the other terminals reload the holidays, then reload them here.
        Dim adoObj As cAdo = fc.AdoObj_Seq
        Dim stamp As Date = Date.Now
        stamp = stamp.AddTicks(-(stamp.Ticks Mod TimeSpan.TicksPerSecond))
        adoObj.GetRs_Update("K_管理情報", "")
        Do While Not adoObj.EOF
            adoObj.SetDate("祝祭日_更新日", stamp)
            adoObj.Update()
            adoObj.MoveNext()
        Loop
        mCashManager.Holiday.Load(adoObj)
        mCashManager.mHolidayDate = stamp
        cデータ_登録_祝祭日.Reload()
        Return True
    End Function

    Public Overrides Sub bc保存成功()
        InvokeData2Screen()
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
    End Sub
    ''' <summary>
    ''' This screen shows no category list.
    ''' </summary>
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.リスト表示なし
    End Function

End Class
