Imports FCLib

''' <summary>
''' 各種登録情報 その他情報 page 5: the 機能訓練 training-item master (M_登録情報_機能訓練_訓練内容), one item
''' per grid row. Written from its dispatch line (Run.vb), its data class and the master's readers
''' (cデータ_機能訓練記録02_詳細._機能訓練マスター, the plan line's item combo), following the holiday page of
''' the same page set. Items are never deleted, since plans and records keep their PK_訓練内容: an item
''' no longer offered is unticked (有効). A new item takes the next PK_訓練内容.
''' </summary>
Public Class c登録情報_機能訓練_訓練内容
    Inherits c画面_基本

    Private WithEvents クライアントForm As f登録情報_機能訓練_訓練内容

    Private mData As New cデータ_登録情報_機能訓練_訓練内容
    Private m入力行 As New List(Of cデータ_登録情報_機能訓練_訓練内容)

    ''' <summary>Text columns, named after the data class fields.</summary>
    Private Shared ReadOnly 項目名() As String = {"カテゴリ1", "カテゴリ2", "訓練内容名", "単位_強度", "単位_量", "単位_セット", "特記事項"}

    Public Sub New()
        クライアントForm = New f登録情報_機能訓練_訓練内容
        初期処理前_コントロール非表示()

        With クライアントForm.dgv訓練内容
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = False
            For Each name As String In 項目名
                .Columns.Add(name, name)
            Next
            Dim chk As New DataGridViewCheckBoxColumn
            chk.Name = "有効フラグ"
            chk.HeaderText = "有効"
            .Columns.Add(chk)
            AddHandler .CellValueChanged, AddressOf Event_値変更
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

    Public Overrides Sub InvokeData2Screen()
        Dim lastIsData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            With クライアントForm.dgv訓練内容
                .Rows.Clear()
                For Each item In cデータ_基本.MakeList(Of cデータ_登録情報_機能訓練_訓練内容)(cデータ_登録情報_機能訓練_訓練内容.TBL_NAME, "", "[カテゴリ1],[カテゴリ2],[訓練内容名]", "", Nothing)
                    Dim i As Integer = .Rows.Add()
                    With .Rows(i)
                        .Tag = item
                        For Each name As String In 項目名
                            .Cells(name).Value = fc.s文字関係.Null2String(item.GetType.GetField(name).GetValue(item))
                        Next
                        .Cells("有効フラグ").Value = item.有効フラグ
                    End With
                Next
            End With
        Finally
            IsData2Screen処理中 = lastIsData2Screen
        End Try
        IsUpdate = False
    End Sub

    Public Overrides Function InvokeScreen2Data() As Boolean
        クライアントForm.dgv訓練内容.EndEdit()
        m入力行.Clear()
        For Each gr As DataGridViewRow In クライアントForm.dgv訓練内容.Rows
            If gr.IsNewRow Then Continue For
            Dim item As cデータ_登録情報_機能訓練_訓練内容 = TryCast(gr.Tag, cデータ_登録情報_機能訓練_訓練内容)
            Dim isEmpty As Boolean = True
            For Each name As String In 項目名
                If fc.s文字関係.Null2String(gr.Cells(name).Value) <> "" Then isEmpty = False
            Next
            If isEmpty AndAlso item Is Nothing Then Continue For
            If item Is Nothing Then
                item = New cデータ_登録情報_機能訓練_訓練内容
                item.SQL_TblName = cデータ_登録情報_機能訓練_訓練内容.TBL_NAME
                gr.Tag = item
            End If
            For Each name As String In 項目名
                item.GetType.GetField(name).SetValue(item, fc.s文字関係.Null2String(gr.Cells(name).Value))
            Next
            item.有効フラグ = CBool(If(gr.Cells("有効フラグ").Value, False))
            m入力行.Add(item)
        Next
        Return True
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        For Each item In m入力行
            If fc.s文字関係.Null2String(item.訓練内容名) = "" Then
                MsgBox("訓練内容名を入力してください")
                Return False
            End If
        Next
        Return True
    End Function

    Public Overrides Function InvokeSaveData(ByVal isNew As Boolean) As Boolean
        Dim maxPK As Integer = 0
        For Each item In cデータ_機能訓練記録02_詳細._機能訓練マスター.Values
            maxPK = Math.Max(maxPK, item.PK_訓練内容)
        Next
        For Each item In m入力行
            maxPK = Math.Max(maxPK, item.PK_訓練内容)
        Next
        For Each item In m入力行
            Dim isNewItem As Boolean = (item.更新キー = "")
            If isNewItem Then
                maxPK += 1
                item.PK_訓練内容 = maxPK
            End If
            If Not item.SaveData(isNewItem, cデータ_登録情報_機能訓練_訓練内容.TBL_NAME) Then Return False
        Next
        ' The plan and record lines read the master from this cache.
        cデータ_機能訓練記録02_詳細.CreateCashList機能訓練マスター()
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
