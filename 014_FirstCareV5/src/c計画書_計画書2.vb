Imports FCLib

''' <summary>
''' Plan sheet 2 (居宅サービス計画書(2)) of a service plan. Written from its dispatch line
''' (mRun_Brivaria) and the sheet-2 rows cデータ_計画書_計画書1 loads with its plan, in the pattern of
''' c計画書_計画書1: the list shows the user's plan sheets 1 and the rows of the chosen plan are edited
''' in the row editor the code holds (My詳細行_計画書2, one per line of the sheet, stacked in pnl項目).
''' An old-format plan keeps its rows (計画書2_詳細行データ); a plan in the new (tree) format shows one
''' line per issue, its first chain of goals, support content and service, and saves each line back
''' into that chain as 計画書1 turns old rows into issues (Upgrade計画書2To新形式). Saving renumbers the
''' lines in their order and deletes the removed ones. Sheet 2 belongs to its plan sheet 1, so this
''' screen has no new or delete of its own.
''' </summary>
Public Class c計画書_計画書2
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f計画書_計画書2

    Private mData As cデータ_計画書_計画書1
    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_1_2_3

    ''' <summary>The lines of the sheet, in order, and the one chosen for 行削除.</summary>
    Private ReadOnly m行 As New List(Of My詳細行_計画書2)
    Private m選択行 As My詳細行_計画書2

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
        m無視するコントロール = {クライアントForm.My居宅_計画書PageButton1}

        AddHandler_Sub()
        AddHandler クライアントForm.btn行追加.Click, Sub() m選択行 = 行追加(New cデータ_計画書2_詳細)
        AddHandler クライアントForm.btn行削除.Click, AddressOf btn行削除_Click
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        ' The form binds no field (its list holds the command buttons only): the plan is read whole, as its print takes it.
        mData = New cデータ_計画書_計画書1(Nothing, mAdo.TBL_KEIKAKUSYO_1)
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
    ''' Shows the plan's sheet-2 lines in the row editor: the old-format rows, or one line per issue
    ''' of the new format.
    ''' </summary>
    Public Overrides Sub InvokeData2Screen()
        Dim wasData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            クライアントForm.pnl項目.Controls.Clear()
            m行.Clear()
            m選択行 = Nothing
            If mData.計画書2_課題List IsNot Nothing AndAlso Not mData.計画書2Is旧形式 Then
                For Each k As cデータ_計画書2_詳細01_課題 In mData.計画書2_課題List
                    行追加(課題To行(k))
                Next
            ElseIf mData.計画書2_詳細行データ IsNot Nothing Then
                For Each d As cデータ_計画書2_詳細 In mData.計画書2_詳細行データ
                    行追加(d)
                Next
            End If
        Finally
            IsData2Screen処理中 = wasData2Screen
        End Try
        IsUpdate = False
    End Sub

    ''' <summary>One line of the editor showing d; its edits mark the screen as changed.</summary>
    Private Function 行追加(ByVal d As cデータ_計画書2_詳細) As My詳細行_計画書2
        Dim gyo As New My詳細行_計画書2
        cデータ_基本.CopyTo(d, gyo.mData)
        gyo.Data2Screen()
        gyo.Left = 10
        AddHandler gyo.値変更, AddressOf Event_値変更
        AddHandler gyo.SizeChanged, Sub() 行配置()
        For Each c As Control In gyo.Controls
            AddHandler c.Enter, Sub() 行選択(gyo)
        Next
        m行.Add(gyo)
        クライアントForm.pnl項目.Controls.Add(gyo)
        行配置()
        If Not IsData2Screen処理中 Then IsUpdate = True
        Return gyo
    End Function

    ''' <summary>Stacks the lines in their order, each under the one above.</summary>
    Private Sub 行配置()
        Dim top As Integer = クライアントForm.pnl項目.AutoScrollPosition.Y
        For Each gyo As My詳細行_計画書2 In m行
            gyo.Top = top
            top += gyo.Height
        Next
    End Sub

    Private Sub 行選択(ByVal gyo As My詳細行_計画書2)
        m選択行 = gyo
        For Each g As My詳細行_計画書2 In m行
            If g._Selected <> (g Is gyo) Then g._Selected = (g Is gyo)
        Next
    End Sub

    Private Sub btn行削除_Click(sender As Object, e As EventArgs)
        If m選択行 Is Nothing Then Exit Sub
        m行.Remove(m選択行)
        クライアントForm.pnl項目.Controls.Remove(m選択行)
        m選択行 = Nothing
        行配置()
        IsUpdate = True
    End Sub

    ''' <summary>A new-format issue as one line: its text and the first goal, content and service under it.</summary>
    Private Shared Function 課題To行(ByVal k As cデータ_計画書2_詳細01_課題) As cデータ_計画書2_詳細
        Dim d As New cデータ_計画書2_詳細
        d.課題 = k.課題
        Dim l = k.長期目標List.FirstOrDefault()
        If l Is Nothing Then Return d
        d.長期目標 = l.長期目標 : d.長期目標_期間 = l.長期目標_期間
        Dim t = l.短期目標List.FirstOrDefault()
        If t Is Nothing Then Return d
        d.短期目標 = t.短期目標 : d.短期目標_期間 = t.短期目標_期間
        Dim n = t.援助内容List.FirstOrDefault()
        If n Is Nothing Then Return d
        d.サービス内容 = n.サービス内容
        Dim v = n.サービス種別List.FirstOrDefault()
        If v Is Nothing Then Return d
        d.サービス種別 = v.サービス種別 : d.提供事業所 = v.提供事業所 : d.頻度 = v.頻度 : d.期間 = v.期間
        Return d
    End Function

    ''' <summary>
    ''' Saves the lines as the plan's sheet 2: old-format rows are updated in line order, added ones
    ''' inserted and rows beyond the lines deleted; in the new format each line is written into its
    ''' issue's first chain (a new issue with one of each level for an added line), as
    ''' Upgrade計画書2To新形式 maps a row, and the issues beyond the lines are deleted with their
    ''' children. The plan sheet 1 itself is not written.
    ''' </summary>
    Public Overrides Function InvokeSaveData(isNew As Boolean) As Boolean
        Dim lines As New List(Of cデータ_計画書2_詳細)
        For Each gyo As My詳細行_計画書2 In m行
            gyo.Screen2Data()
            lines.Add(DirectCast(gyo.mData, cデータ_計画書2_詳細))
        Next
        ' A sheet with no rows yet is written in the new format (goal/service tree, which 評価表 reads), as 計画書1 makes it,
        ' unless the setting keeps the old format.
        If mData.計画書2_課題List IsNot Nothing AndAlso (Not mData.計画書2Is旧形式 OrElse (Not If(mData.計画書2_詳細行データ, {}).Any AndAlso Not mBrivariaModule.Is計画書2を旧形式で作成)) Then Return Save新形式(lines)

        Dim old As New List(Of cデータ_計画書2_詳細)
        If mData.計画書2_詳細行データ IsNot Nothing Then old.AddRange(mData.計画書2_詳細行データ.Where(Function(d) d.更新キー <> ""))
        Dim rows As New List(Of cデータ_計画書2_詳細)
        Dim no As Integer = 0
        For Each line As cデータ_計画書2_詳細 In lines
            Dim d As cデータ_計画書2_詳細 = If(no < old.Count, old(no), New cデータ_計画書2_詳細)
            Dim key As String = d.更新キー
            cデータ_基本.CopyTo(line, d)
            d.更新キー = key
            no += 1
            d.FK_計画_基準 = mData.FK_計画_基準
            d.FK_利用者 = mData.FK_利用者
            d.姓名 = mData.利用者_氏名
            d.計画書2番号 = no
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

    Private Function Save新形式(ByVal lines As List(Of cデータ_計画書2_詳細)) As Boolean
        Dim old As List(Of cデータ_計画書2_詳細01_課題) = mData.計画書2_課題List
        Dim issues As New List(Of cデータ_計画書2_詳細01_課題)
        For i As Integer = 0 To lines.Count - 1
            Dim d As cデータ_計画書2_詳細 = lines(i)
            Dim k As cデータ_計画書2_詳細01_課題 = If(i < old.Count, old(i), cデータ_計画書2_詳細01_課題.CreateWithDescendants(mData.FK_計画_基準, mData.FK_利用者))
            If Not k.長期目標List.Any Then k.AddNewChildWithDescendants()
            k.FK_計画_基準 = mData.FK_計画_基準
            k.FK_利用者 = mData.FK_利用者
            k.姓名 = mData.姓名
            k.表示順 = i + 1
            k.課題 = d.課題_見出し & If(String.IsNullOrEmpty(d.課題_見出し), "", vbCrLf) & d.課題
            With k.長期目標List(0)
                .長期目標 = d.長期目標 : .長期目標_期間 = d.長期目標_期間
                If Not .短期目標List.Any Then .AddNewChildWithDescendants()
                With .短期目標List(0)
                    .短期目標 = d.短期目標 : .短期目標_期間 = d.短期目標_期間
                    If Not .援助内容List.Any Then .AddNewChildWithDescendants()
                    With .援助内容List(0)
                        .サービス内容 = d.サービス内容
                        If Not .サービス種別List.Any Then .AddNewChildWithDescendants()
                        With .サービス種別List(0)
                            .サービス種別 = d.サービス種別 : .提供事業所 = d.提供事業所 : .頻度 = d.頻度 : .期間 = d.期間
                        End With
                    End With
                End With
            End With
            If Not k.SaveDataHierarchyWithNewFk(String.IsNullOrEmpty(k.更新キー), "", "") Then Return False
            issues.Add(k)
        Next
        For i As Integer = lines.Count To old.Count - 1
            If Not old(i).DeleteData() Then Return False
        Next
        mData.計画書2_課題List = issues
        利用者リスト更新()
        Return True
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
