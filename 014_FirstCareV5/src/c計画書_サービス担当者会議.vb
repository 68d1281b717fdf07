Imports FCLib

''' <summary>
''' サービス担当者会議の要点 of a service plan (居宅サービス計画). Written from its dispatch line (mRun_Brivaria),
''' and c計画書_計画書1 (which calls 利用者リスト更新_担当者会議), and its data class cデータ_サービス担当者会議, in the pattern of c計画書_計画書1: the list shows the
''' user's records joined to their plan sheet 1; a new record belongs to the plan sheet 1 chosen
''' in the new-record dialog.
''' </summary>
Public Class c計画書_サービス担当者会議
    Inherits Abstract画面_基本_計画書関連

    Private WithEvents クライアントForm As f計画書_サービス担当者会議

    Private mData As cデータ_サービス担当者会議
    Private mK1List() As cデータ_計画書_計画書1 = {}
    Private m印刷処理クラス As c印刷_サービス計画_居宅サービス計画_4_5_6

    Public Shared ReadOnly DB_TBL_NAME As String = mAdo.TBL_KEIKAKUSYO_4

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
        クライアントForm = New f計画書_サービス担当者会議
        m無視するコントロール = {クライアントForm.My居宅_計画書PageButton1}

        AddHandler_Sub()
        Run.クライアントForm = Me.クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim cItems As List(Of cItemData) = CreateControlList()
        SetContextMenu(DB_TBL_NAME, cItems, "")
        mData = New cデータ_サービス担当者会議(cItems, DB_TBL_NAME)
    End Sub

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mK1List = cデータ_基本.MakeList(Of cデータ_計画書_計画書1)(mAdo.TBL_KEIKAKUSYO_1,
                                                   String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")),
                                                   "[計画書番号] desc", "", Nothing)
        If mK1List Is Nothing Then mK1List = {}
        makeViewList居宅サービス計画_4_5_6(mData, mK1List, DB_TBL_NAME, "T_サービス計画_居宅_計画書4.計画書番号 desc, T_サービス計画_居宅_計画書4.回数 desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(d As cデータ_基本) As FCLib.cComboData
        Return CType(d, Abstractデータ_サービス計画_居宅サービス計画_4_5_6).CreateComboDataBy計画書毎()
    End Function

    Public Overrides Sub Invoke新規作成時DataSet(NewDate As Date, NewK1Data As cデータ_計画書_計画書1, NewService As String, Newひな型 As cデータ_日常業務_日誌_基本)
        mData.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        mData.新規_データ_計画書_計画書1 = NewK1Data
        mData.開催日 = NewDate
        ' No number yet: the save gives the next meeting number of the plan (SaveData_Lock直後).
        mData.回数 = 0
    End Sub

    Public Overrides Sub 新規作成のデータ複写後の処理()
        MyBase.新規作成のデータ複写後の処理()
        ' A copy is saved as a new record of the plan sheet 1 chosen in the dialog.
        mData.新規_データ_計画書_計画書1 = NewK1Data
        mData.開催日 = NewDate
        mData.回数 = 0
    End Sub

    ''' <summary>
    ''' The attendees are the lines of the 出席者 box: kept CR-separated, as the prints split them, and
    ''' one by one in 出席者Str for the attendee history the save writes.
    ''' </summary>
    Public Overrides Function InvokeScreen2Data() As Boolean
        If Not MyBase.InvokeScreen2Data() Then Return False
        Dim lines() As String = Split(Replace(Replace(fc.s文字関係.Null2String(mData.出席者), vbCrLf, vbLf), vbCr, vbLf), vbLf)
        mData.出席者 = Join(lines, vbCr)
        mData.出席者Str = lines.Where(Function(s) Trim(s) <> "").ToList
        Return True
    End Function

    Public Overrides Sub InvokeData2Screen()
        Dim wasData2Screen As Boolean = IsData2Screen処理中
        IsData2Screen処理中 = True
        Try
            MyBase.InvokeData2Screen()
            クライアントForm.txt出席者.Text = Join(Split(Replace(Replace(fc.s文字関係.Null2String(mData.出席者), vbCrLf, vbLf), vbCr, vbLf), vbLf), vbCrLf)
        Finally
            IsData2Screen処理中 = wasData2Screen
        End Try
    End Sub

    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(sender As Object, e As EventArgs)
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c印刷_サービス計画_居宅サービス計画_4_5_6("サービス担当者会議の要点", クライアントForm, mFirstCare_共通情報.Selected利用者Key, mK1List, 0, FCLib.en.印刷_方向.Portrait, mData, mData.FK_計画_基準, mViewList)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    Public Overrides Sub 利用者リスト更新()
        利用者リスト更新_担当者会議()
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' Writes the user's latest date and the number of these records into M_利用者_個人
    ''' (会議要点_最新作成日, 会議要点_回数).
    ''' </summary>
    Public Shared Sub 利用者リスト更新_担当者会議()
        mBrivariaModule.利用者個人_計画書作成日_update(DB_TBL_NAME, "回数", "会議要点_回数", "開催日", "会議要点_最新作成日", True, "", Nothing)
    End Sub

End Class
