' Written from its dispatch lines (Run.vb, 各種登録情報 in 居住 mode), the callers of Get建物名称, the M_登録情報_部屋 columns and the holiday screen of the same page set (c登録_祝祭日画面_).

''' <summary>
''' 各種登録情報 その他情報 page 1 in residential (居住) mode: the rooms (M_登録情報_部屋), one per grid row
''' (コード, building, floor, name, the kinds of its up to four beds, note). Each grid row keeps its record
''' in Tag; a removed row is deleted on save. After a save mCashManager reads the rooms again.
''' </summary>
Public Class c登録_NewType_部屋情報画面
    Inherits c画面_基本

    Private WithEvents クライアントForm As f登録_NewType_部屋情報画面

    Private mData As New cデータ_NewType_登録_部屋情報
    Private m削除行 As New List(Of cデータ_NewType_登録_部屋情報)
    Private m入力行 As New List(Of cデータ_NewType_登録_部屋情報)

    Private Shared ReadOnly 列名() As String = {"コード", "棟コード", "棟名", "階", "部屋名称", "ベッド区分1", "ベッド区分2", "ベッド区分3", "ベッド区分4", "備考"}

    ''' <summary>
    ''' The name of a building (棟名) from its 棟コード, as the rooms registered here give it; "" when no
    ''' room has that code.
    ''' </summary>
    Public Shared Function Get建物名称(ByVal i棟コード As String) As String
        If i棟コード Is Nothing Then Return ""
        i棟コード = i棟コード.Trim()
        If "" = i棟コード Then Return ""
        For Each r As cデータ_NewType_登録_部屋情報 In mCashManager.mRoom
            If r Is Nothing Then Continue For
            If CStr(r.棟コード) = i棟コード Then Return If(r.棟名, "")
        Next
        Return ""
    End Function

    Public Sub New()
        クライアントForm = New f登録_NewType_部屋情報画面
        初期処理前_コントロール非表示()

        With クライアントForm.dgv部屋
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = True
            For Each s As String In 列名
                .Columns.Add(s, s)
            Next
            .Columns("部屋名称").Width = 160
            .Columns("備考").Width = 200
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
        Dim h As cデータ_NewType_登録_部屋情報 = TryCast(e.Row.Tag, cデータ_NewType_登録_部屋情報)
        If h IsNot Nothing AndAlso h.更新キー <> "" Then m削除行.Add(h)
        IsUpdate = True
    End Sub

    Public Overrides Sub InvokeData2Screen()
        Dim lastIsData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            m削除行.Clear()
            mCashManager.Load部屋情報(True, #1901-01-01#)
            With クライアントForm.dgv部屋
                .Rows.Clear()
                For Each r As cデータ_NewType_登録_部屋情報 In mCashManager.mRoom
                    If r Is Nothing Then Continue For
                    Dim i As Integer = .Rows.Add()
                    .Rows(i).Tag = r
                    .Rows(i).Cells("コード").Value = r.コード
                    .Rows(i).Cells("棟コード").Value = CStr(r.棟コード)
                    .Rows(i).Cells("棟名").Value = r.棟名
                    .Rows(i).Cells("階").Value = CStr(r.階)
                    .Rows(i).Cells("部屋名称").Value = r.部屋名称
                    .Rows(i).Cells("ベッド区分1").Value = r.ベッド区分1
                    .Rows(i).Cells("ベッド区分2").Value = r.ベッド区分2
                    .Rows(i).Cells("ベッド区分3").Value = r.ベッド区分3
                    .Rows(i).Cells("ベッド区分4").Value = r.ベッド区分4
                    .Rows(i).Cells("備考").Value = r.備考
                Next
            End With
        Finally
            IsData2Screen処理中 = lastIsData2Screen
        End Try
        IsUpdate = False
    End Sub

    ''' <summary>Reads the grid; a row without コード, or whose 棟コード or 階 is not a number, refuses the save.</summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        m入力行.Clear()
        For Each gr As DataGridViewRow In クライアントForm.dgv部屋.Rows
            If gr.IsNewRow Then Continue For
            Dim v As New Dictionary(Of String, String)
            Dim isEmpty As Boolean = True
            For Each s As String In 列名
                v(s) = fc.s文字関係.Null2String(gr.Cells(s).Value).Trim()
                If "" <> v(s) Then isEmpty = False
            Next
            If isEmpty Then Continue For
            If "" = v("コード") Then
                MsgBox("コードが入力されていない行があります。")
                Return False
            End If
            If ("" <> v("棟コード") AndAlso Not IsNumeric(v("棟コード"))) OrElse ("" <> v("階") AndAlso Not IsNumeric(v("階"))) Then
                MsgBox("棟コード・階は数字で入力してください。" & vbCrLf & v("コード"))
                Return False
            End If
            Dim r As cデータ_NewType_登録_部屋情報 = TryCast(gr.Tag, cデータ_NewType_登録_部屋情報)
            If r Is Nothing Then
                r = New cデータ_NewType_登録_部屋情報
                gr.Tag = r
            End If
            r.コード = v("コード")
            r.棟コード = fc.ToInt(v("棟コード"))
            r.棟名 = v("棟名")
            r.階 = fc.ToInt(v("階"))
            r.部屋名称 = v("部屋名称")
            r.ベッド区分1 = v("ベッド区分1")
            r.ベッド区分2 = v("ベッド区分2")
            r.ベッド区分3 = v("ベッド区分3")
            r.ベッド区分4 = v("ベッド区分4")
            r.備考 = v("備考")
            m入力行.Add(r)
        Next
        Return True
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Dim codes As New HashSet(Of String)
        For Each r In m入力行
            If Not codes.Add(r.コード) Then
                MsgBox("同じコード(" & r.コード & ")が複数あるので保存できません")
                Return False
            End If
        Next
        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        For Each r In m削除行
            If Not r.DeleteData() Then Return False
        Next
        m削除行.Clear()
        For Each r In m入力行
            If Not r.SaveData(r.更新キー = "") Then Return False
        Next
        mCashManager.Load部屋情報(True, #1901-01-01#)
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
