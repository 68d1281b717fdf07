' Written from its dispatch line (mRun_Brivaria: 健康管理 排泄管理 page 1), the views that draw its records (Myビュー_日常業務_排泄管理, Myビュー_日常業務_排泄一覧), cデータ_排泄管理 and the care-record dialog of an excretion record (dケア記録_排泄).

''' <summary>
''' 健康管理 排泄管理, one resident: the excretion records (T_日常業務_排泄記録) of the resident chosen in the
''' user list over the week ending on the base day, drawn by Myビュー_日常業務_排泄管理. A double-click on a
''' record edits it, on an empty place makes a record at that hour; the care-record dialog saves it.
''' </summary>
Public Class cV4_日常業務_排泄管理_利用者
    Inherits c画面_基本

    ''' <summary>One excretion record as the views draw it.</summary>
    Public Class c排泄_Data
        Inherits cデータ_排泄管理

        ''' <summary>Made by a double-click on an empty place of the view (a new record at that hour).</summary>
        Public Isダブルクリック新規 As Boolean

        ''' <summary>The colour a record is drawn in: urine only, stool only, or neither.</summary>
        Public ReadOnly Property _色 As Color
            Get
                Dim is尿 As Boolean = "" <> If(排尿量, "")
                Dim is便 As Boolean = "" <> If(排便量, "")
                If is尿 AndAlso Not is便 Then Return Color.FromArgb(&HFF, &HF0, &H8C)
                If is便 AndAlso Not is尿 Then Return Color.FromArgb(&HD2, &HB4, &H8C)
                Return Color.FromArgb(&HDC, &HDC, &HDC)
            End Get
        End Property

        ''' <summary>The end the views draw a record to: 20 minutes (a third of an hour row) after it.</summary>
        Public ReadOnly Property _記録終了時間 As Date
            Get
                Return 記録日時.AddMinutes(20)
            End Get
        End Property
    End Class

    ''' <summary>The counts of one resident's records (the 一覧 view's row).</summary>
    Public Class 排泄_利用者単位集計データ
        Public FK_利用者 As String = ""
        Public 排尿回数 As Integer
        Public 排便回数 As Integer
        Public 失禁回数 As Integer

        Public Sub New()
        End Sub
        ''' <summary>Counts the records of the list (a record with an amount of urine or stool counts for it).</summary>
        Public Sub New(ByVal iFK_利用者 As String, ByVal iリスト As IEnumerable(Of c排泄_Data))
            FK_利用者 = iFK_利用者
            If iリスト Is Nothing Then Exit Sub
            For Each d As c排泄_Data In iリスト
                If "" <> If(d.排尿量, "") Then 排尿回数 += 1
                If "" <> If(d.排便量, "") Then 排便回数 += 1
                If "1" = d.失禁 Then 失禁回数 += 1
            Next
        End Sub
    End Class

    Private WithEvents クライアントForm As fV4_日常業務_排泄管理_利用者
    Private mData As New cデータ_排泄管理
    Private mFK_利用者 As String = ""

    Public Sub New()
        クライアントForm = New fV4_日常業務_排泄管理_利用者
        初期処理前_コントロール非表示()
        クライアントForm.Myビュー_日常業務_排泄管理1.My基準年月日 = fc.d日付関係.当日(False)
        AddHandler クライアントForm.Myビュー_日常業務_排泄管理1._My排泄管理DoubleClick, AddressOf クライアントForm_排泄管理DoubleClick
        AddHandler クライアントForm.btn前週.Click, AddressOf クライアントForm_btn前週Click
        AddHandler クライアントForm.btn翌週.Click, AddressOf クライアントForm_btn翌週Click

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim itemList As List(Of cItemData) = MyBase.CreateControlList()
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        mFK_利用者 = If(mFirstCare_共通情報.Selected利用者Key, "")
        Load排泄記録()
        初期処理前_コントロール全表示()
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

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean
        Return True
    End Function

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        mFK_利用者 = If(PK_Key, "")
        Load排泄記録()
    End Sub

    Private Sub クライアントForm_btn前週Click(sender As Object, e As EventArgs)
        With クライアントForm.Myビュー_日常業務_排泄管理1
            .My基準年月日 = fc.d日付関係.翌日または前日(.My基準年月日, -7)
        End With
        Load排泄記録()
    End Sub

    Private Sub クライアントForm_btn翌週Click(sender As Object, e As EventArgs)
        With クライアントForm.Myビュー_日常業務_排泄管理1
            .My基準年月日 = fc.d日付関係.翌日または前日(.My基準年月日, 7)
        End With
        Load排泄記録()
    End Sub

    ''' <summary>
    ''' Reads the records of the week the view shows and gives the chosen resident's to the view. cAdo
    ''' has no parameterised SELECT: only the week's dates (Date values) go into the WHERE, and the
    ''' resident is picked out here.
    ''' </summary>
    Private Sub Load排泄記録()
        If クライアントForm Is Nothing Then Exit Sub
        Dim view = クライアントForm.Myビュー_日常業務_排泄管理1
        Dim days() As Date = view.週間日付リスト
        Dim list As New List(Of c排泄_Data)
        If "" <> mFK_利用者 Then
            Dim where As String = String.Format("[記録日時] Between '{0} 00:00:00' And '{1} 23:59:59'", fc.d日付関係.西暦YMD(days(1)), fc.d日付関係.西暦YMD(days(7)))
            For Each ado As cAdo In New SelectAll(mAdo_Brivaria.TBL_施設_排泄管理, where, "[記録日時]", Nothing)
                Dim d As New c排泄_Data
                d.LoadData_Ado(ado)
                If d.FK_利用者 = mFK_利用者 Then list.Add(d)
            Next
        End If
        クライアントForm.lbl利用者.Text = If("" = mFK_利用者, "利用者を選んでください", mCashManager.Get利用者情報(mFK_利用者).simei & " さま")
        クライアントForm.lbl期間.Text = fc.d日付関係.和暦YMD(days(1), False) & " ～ " & fc.d日付関係.和暦YMD(days(7), False)
        view.Items = list
        view.Refresh()
    End Sub

    ''' <summary>Edits the record double-clicked, or makes one at the hour of the empty place.</summary>
    Private Sub クライアントForm_排泄管理DoubleClick(sender As Myビュー_日常業務_排泄管理, Selected As c排泄_Data)
        If Selected Is Nothing Then Exit Sub
        If "" = mFK_利用者 Then
            MsgBox("利用者を選んでください。", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim is新規 As Boolean = Selected.Isダブルクリック新規 OrElse "" = Selected.更新キー
        Dim rec As New cデータ_ケア記録用_排泄記録
        If is新規 Then
            rec.FK_利用者 = mFK_利用者
            rec.氏名 = mCashManager.Get利用者情報(mFK_利用者).simei
            rec.記録日時 = Selected.記録日時
            rec.記録者 = PropRes.LoginUserId
        Else
            rec.Clone(Selected)
        End If
        Dim dlg As Form = rec.CreateDlgケア記録(is新規, If(rec.設定画面ID, ""))
        If dlg.ShowDialog(クライアントForm) = DialogResult.OK Then Load排泄記録()
    End Sub

    Public Overrides Sub bcカテゴリ別共通リスト_Refresh()
    End Sub
    Public Overrides Sub カテゴリ別共通リスト_Clicking(ByRef isCancel As Boolean)
    End Sub

End Class
