''' <summary>
''' Screen class for the pharmacist's 訪問記録簿 page. Written from its dispatch line (mRun_Brivaria,
''' 居宅療養管理指導 page 4), its data class cデータ_居宅療養管理指導計画書_訪問記録簿 and the sibling
''' 指導記録簿 screen. The record is a list of visit rows (Shared 行データ_リスト of the data class), shown
''' one visit per grid row; each grid row keeps its row object in Tag so a saved row keeps its 更新キー.
''' </summary>
Public Class c居宅療養管理指導計画書_訪問記録簿
    Inherits Abstract画面_居宅療養管理指導計画書_薬剤師

    Private WithEvents クライアントForm As f居宅療養管理指導計画書_訪問記録簿

    ''' <summary>Grid columns, in the order of the visit row's fields after 訪問日.</summary>
    Private Shared ReadOnly 項目名() As String = {"健康状態", "動作", "食欲", "排泄状態", "皮膚状態", "睡眠", "服薬状況", "服薬指導", "保管状況", "指導事項", "特記事項"}

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_My_Form As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_DataSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_Pagebuttons As My居宅療養管理指導_計画書PageButton
        Get
            Return クライアントForm.My居宅療養管理指導_計画書PageButton1
        End Get
    End Property

    Public Const DB_TBL_NAME = "T_サービス計画_療養管理_薬剤師_訪問記録簿"

#Region "初期処理"
    Sub New()

        クライアントForm = New f居宅療養管理指導計画書_訪問記録簿
        'サブフォーム利用で、上書きしてしまうコントロール
        m無視するコントロール = New Windows.Forms.Control() _
                                 {クライアントForm.My居宅療養管理指導_計画書PageButton1}

        With クライアントForm.dgv訪問記録
            .AllowUserToAddRows = True
            .AllowUserToDeleteRows = True
            .Columns.Add("訪問日", "訪問日")
            For Each name As String In 項目名
                .Columns.Add(name, name)
            Next
        End With

        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim controlList As List(Of cItemData) = MyBase.CreateControlList

        'メインのリストをもとにしたデータクラス (the header is read from the plan's 基本情報 record)
        mData = New cデータ_居宅療養管理指導計画書_訪問記録簿(controlList, "T_サービス計画_療養管理_薬剤師_計画書_基本情報")

    End Sub
#End Region

#Region "プロパティ"
    Private mData As cデータ_居宅療養管理指導計画書_訪問記録簿
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property
#End Region

#Region "イベント"
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        With クライアントForm.dgv訪問記録
            AddHandler .CellValueChanged, AddressOf Event_値変更
            AddHandler .UserDeletedRow, AddressOf Event_値変更
        End With
    End Sub
#End Region

#Region "データと画面の受け渡し"
    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        Dim lastIsData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            With クライアントForm.dgv訪問記録
                .Rows.Clear()
                If cデータ_居宅療養管理指導計画書_訪問記録簿.行データ_リスト Is Nothing Then Exit Sub
                For Each row In cデータ_居宅療養管理指導計画書_訪問記録簿.行データ_リスト
                    Dim i As Integer = .Rows.Add()
                    With .Rows(i)
                        .Tag = row
                        If Not mAdo.isNullDate(row.訪問日) Then .Cells("訪問日").Value = row.訪問日.ToString("yyyy/MM/dd")
                        For Each name As String In 項目名
                            .Cells(name).Value = fc.s文字関係.Null2String(row.GetType.GetField(name).GetValue(row))
                        Next
                    End With
                Next
            End With
        Finally
            IsData2Screen処理中 = lastIsData2Screen
        End Try
        IsUpdate = False
    End Sub

    ''' <summary>
    ''' Rebuilds 行データ_リスト from the grid: blank grid rows are dropped, so SaveData_Ado deletes
    ''' their stored rows; a row without 訪問日 or with an unreadable one refuses the save.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If MyBase.InvokeScreen2Data() = False Then Return False
        Dim list As New List(Of cデータ_居宅療養管理指導計画書_訪問記録簿_行)
        For Each gr As DataGridViewRow In クライアントForm.dgv訪問記録.Rows
            If gr.IsNewRow Then Continue For
            Dim isEmpty As Boolean = True
            For Each c As DataGridViewCell In gr.Cells
                If fc.s文字関係.Null2String(c.Value) <> "" Then isEmpty = False
            Next
            If isEmpty Then Continue For

            Dim d As Date
            Dim s訪問日 As String = fc.s文字関係.Null2String(gr.Cells("訪問日").Value)
            If Not FCLib.DateJp.TryParse(s訪問日, d) Then
                MsgBox("訪問日が正しくありません。" & vbCrLf & s訪問日)
                Return False
            End If
            Dim row As cデータ_居宅療養管理指導計画書_訪問記録簿_行 = TryCast(gr.Tag, cデータ_居宅療養管理指導計画書_訪問記録簿_行)
            If row Is Nothing Then
                row = New cデータ_居宅療養管理指導計画書_訪問記録簿_行
                gr.Tag = row
            End If
            ' A row with an empty FK_利用者 is never inserted by SaveData_Ado.
            row.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            row.訪問日 = d
            For Each name As String In 項目名
                row.GetType.GetField(name).SetValue(row, fc.s文字関係.Null2String(gr.Cells(name).Value))
            Next
            list.Add(row)
        Next
        cデータ_居宅療養管理指導計画書_訪問記録簿.行データ_リスト = list
        Return True
    End Function

    Public Overrides Function InvokeClearData() As Boolean
        Dim ret As Boolean = MyBase.InvokeClearData()
        cデータ_居宅療養管理指導計画書_訪問記録簿.行データ_リスト = New List(Of cデータ_居宅療養管理指導計画書_訪問記録簿_行)
        クライアントForm.dgv訪問記録.Rows.Clear()
        Return ret
    End Function
#End Region
End Class
