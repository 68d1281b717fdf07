Imports FCLib

''' <summary>
''' 照会内容 of a service plan (居宅サービス計画). Written from its dispatch line (mRun_Brivaria),
''' and c計画書_計画書1 (which calls 利用者リスト更新_照会内容), and its data class cデータ_照会内容, in the pattern of c計画書_計画書1: the list shows the
''' user's records joined to their plan sheet 1; a new record belongs to the plan sheet 1 chosen
''' in the new-record dialog.
''' </summary>
Public Class c計画書_照会内容
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f計画書_照会内容

    Private mData As cデータ_照会内容
    Private mK1List() As cデータ_計画書_計画書1 = {}
    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_4_5_6

    Public Shared ReadOnly DB_TBL_NAME As String = mAdo.TBL_KEIKAKUSYO_5_KIHON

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
        クライアントForm = New f計画書_照会内容
        m無視するコントロール = {クライアントForm.My居宅_計画書PageButton1}

        AddHandler_Sub()
        For Each row In 詳細行Controls()
            For Each t In row
                AddHandler t.TextChanged, AddressOf Event_値変更
            Next
        Next
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cItems, "")
        mData = New cデータ_照会内容(cItems, DB_TBL_NAME)
    End Sub

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mK1List = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(mAdo.TBL_KEIKAKUSYO_1,
                                                   String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                                                   "[計画書番号] desc", "", Nothing)
        If mK1List Is Nothing Then mK1List = {}
        makeViewList居宅サービス計画_4_5_6(mData, mK1List, DB_TBL_NAME, "T_サービス計画_居宅_計画書5_基本.計画書番号 desc, T_サービス計画_居宅_計画書5_基本.基本seq番号 desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    ''' <summary>The form's detail rows, top to bottom, each as 照会先, 照会年月日, 照会内容, 回答者氏名, 回答年月日, 回答内容 of 詳細行データ(row).</summary>
    Private Function 詳細行Controls() As TextBox()()
        With クライアントForm
            Return {New TextBox() {.txt照会先1, .txt照会年月日1, .txt照会内容1, .txt回答者氏名1, .txt回答年月日1, .txt回答内容1},
                    New TextBox() {.txt照会先2, .txt照会年月日2, .txt照会内容2, .txt回答者氏名2, .txt回答年月日2, .txt回答内容2},
                    New TextBox() {.txt照会先3, .txt照会年月日3, .txt照会内容3, .txt回答者氏名3, .txt回答年月日3, .txt回答内容3}}
        End With
    End Function

    Public Overrides Sub InvokeData2Screen()
        MyBase.InvokeData2Screen()
        Dim last As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            Dim rows = 詳細行Controls()
            For i As Integer = 0 To rows.Length - 1
                Dim d As cデータ_照会内容_詳細 = If(mData.詳細行データ IsNot Nothing AndAlso i < mData.詳細行データ.Length, mData.詳細行データ(i), New cデータ_照会内容_詳細)
                rows(i)(0).Text = d.照会先 : rows(i)(1).Text = d.照会年月日ver3 : rows(i)(2).Text = d.照会内容
                rows(i)(3).Text = d.回答者氏名 : rows(i)(4).Text = d.回答年月日ver3 : rows(i)(5).Text = d.回答内容
            Next
        Finally
            IsData2Screen処理中 = last
        End Try
        IsUpdate = False
    End Sub

    ''' <summary>The detail rows go back into 詳細行データ in their order (a record read with fewer rows gets the missing ones).</summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False
        Dim rows = 詳細行Controls()
        Dim list As New List(Of cデータ_照会内容_詳細)
        If mData.詳細行データ IsNot Nothing Then list.AddRange(mData.詳細行データ)
        For i As Integer = 0 To rows.Length - 1
            If list.Count <= i Then list.Add(New cデータ_照会内容_詳細)
            Dim d As cデータ_照会内容_詳細 = list(i)
            d.照会先 = rows(i)(0).Text : d.照会年月日ver3 = rows(i)(1).Text : d.照会内容 = rows(i)(2).Text
            d.回答者氏名 = rows(i)(3).Text : d.回答年月日ver3 = rows(i)(4).Text : d.回答内容 = rows(i)(5).Text
        Next
        mData.詳細行データ = list.ToArray
        Return True
    End Function

    ''' <summary>The detail rows (untagged, so the base passes them by) are enabled and greyed with the record's fields.</summary>
    Public Overrides Sub InvokeEnabledControls(ByRef itemList As List(Of cItemData), isEnabled As Boolean)
        MyBase.InvokeEnabledControls(itemList, isEnabled)
        詳細行Enabled(isEnabled)
    End Sub

    Public Overrides Sub 初期状態_コントロール全有効化(isEnable As Boolean, Optional i無視するコントロールリスト() As Control = Nothing)
        MyBase.初期状態_コントロール全有効化(isEnable, i無視するコントロールリスト)
        詳細行Enabled(isEnable)
    End Sub

    Private Sub 詳細行Enabled(isEnabled As Boolean)
        For Each row In 詳細行Controls()
            For Each t In row
                t.Enabled = isEnabled
            Next
        Next
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Return CType(d, Abstractデータ_サービス計画_居宅サービス計画_4_5_6).CreateComboDataBy計画書毎()
    End Function

    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.新規_データ_計画書_計画書1 = NewK1Data
        mData.作成年月日 = NewDate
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
        m印刷処理クラス = New c印刷_サービス計画_居宅サービス計画_4_5_6("照会内容", クライアントForm, mFirstCare_共通情報.Selected利用者Key, mK1List, 0, FCLib.en.印刷_方向.Portrait, mData, mData.FK_計画_基準, mViewList)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Public Overrides Sub 利用者リスト更新()
        利用者リスト更新_照会内容("")
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' Writes the user's latest date and the number of these records into M_利用者_個人
    ''' (照会内容_最新作成日, 照会内容_回数); i条件 narrows the rows counted (empty: all of the user's).
    ''' </summary>
    Public Shared Sub 利用者リスト更新_照会内容(ByVal i条件 As String)
        mBrivariaModule.利用者個人_計画書作成日_update(DB_TBL_NAME, "基本seq番号", "照会内容_回数", "作成年月日", "照会内容_最新作成日", True, i条件, Nothing)
    End Sub

End Class
