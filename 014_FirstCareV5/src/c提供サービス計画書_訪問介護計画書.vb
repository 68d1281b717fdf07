' Written from the dispatch in mRun_Brivaria (訪問介護 page 2), the plan's data class cデータ_提供サービス計画書_訪問介護計画書
' (made with each 訪問介護 基本情報 by cデータ_提供サービス計画書_基本情報_訪問介護), its print c提供サービス計画書_印刷_訪問介護 and
' the 利用者状況記録 page beside it (Abstract画面_提供サービス計画書_利用者状況記録), which lists, loads and prints the same way.
''' <summary>
''' The 訪問介護計画書 screen of the 提供サービス計画書 tab: lists the user's plans (one is made with each 訪問介護
''' 基本情報), shows and saves the chosen plan's fields and prints it.
''' </summary>
Public Class c提供サービス計画書_訪問介護計画書
    Inherits Abstract画面_基本_計画書関連

    Private Const DB_TBL_NAME As String = "T_サービス計画_提供_訪問介護計画書"

    Private WithEvents クライアントForm As f提供サービス計画書_訪問介護計画書
    Private mData As cデータ_提供サービス計画書_訪問介護計画書
    Private m印刷処理クラス As c提供サービス計画書_印刷_訪問介護

    Public Sub New()
        クライアントForm = New f提供サービス計画書_訪問介護計画書
        ReDim m無視するコントロール(0)
        m無視するコントロール(0) = クライアントForm.My提供サービス計画書ページ切り替え_訪問介護1

        AddHandler_Sub()

        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim itemlist As List(Of cItemData) = MyBase.CreateControlList()
        mBrivariaModule.SetContextMenu(DB_TBL_NAME, itemlist, "")
        mData = New cデータ_提供サービス計画書_訪問介護計画書(itemlist, DB_TBL_NAME)

        ' The list shares the index the 一覧's plan print and the 基本情報 page keep for 訪問介護.
        mSelIndex = c提供サービス計画書_基本情報_訪問介護計画書.訪問介護作成状況ComboLastSelectedIndex
    End Sub

    Public Overrides ReadOnly Property PropData() As cデータ_基本
        Get
            Return mData
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_DataSelectList() As ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_クライアントForm() As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル() As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        AddHandler クライアントForm.My提供サービス計画書ページ切り替え_訪問介護1._MyButtonsClicking, AddressOf クライアントForm_ページ切り替えボタンClicking
    End Sub

    Private Sub クライアントForm_ページ切り替えボタンClicking(ByVal sender As MyButton, ByRef isCancel As Boolean)
        Dim b As Boolean
        Me.カテゴリ別共通リスト_Clicking(b)
        クライアントForm.My提供サービス計画書ページ切り替え_訪問介護1.変更フラグ = b
    End Sub

    Protected Overrides Function Createデータ_基本インスタンス() As cデータ_基本
        Return New cデータ_提供サービス計画書_訪問介護計画書
    End Function

    Public Overrides Sub InvokeMakeList(Optional findStr As String = "", Optional key1 As String = "", Optional key2 As String = "", Optional key3 As String = "", Optional key4 As String = "", Optional orderStr As String = "")
        mViewList = Me.MakeListOfNew(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), "[計画書番号] desc")
        MyBase.InvokeMakeList("", "", "", "", "", "")
    End Sub

    Public Overrides Function InvokeMakeListData(ByVal d As cデータ_基本) As cComboData
        Dim d2 As cデータ_提供サービス計画書_訪問介護計画書 = d
        Return New cComboData(Format(d2.計画書番号, "0#") & "　" & FCLib.fc.d日付関係.和暦YMD(d2.作成日, False), d2.更新キー)
    End Function

    Public Overrides Sub クライアントForm_DataListSelected(ByVal sender As Object, ByVal e As EventArgs)
        MyBase.クライアントForm_DataListSelected(sender, e)
        c提供サービス計画書_基本情報_訪問介護計画書.訪問介護作成状況ComboLastSelectedIndex = mSelIndex
    End Sub

    Public Overrides Sub bcInitCombo(ByVal combo As ComboBox)
        MyBase.bcInitCombo(combo)
        If combo Is クライアントForm.cmb作成者 Then
            combo.Items.Clear()
            For Each d As cデータ_ログイン In mCashManager.mSyokuinJoho
                If d IsNot Nothing AndAlso d.IsYuko Then combo.Items.Add(New cComboData(d.Sei & " " & d.Mei, d.SyokuinCode))
            Next
        End If
    End Sub

    Protected Overrides Sub Create印刷処理クラスインスタンス()
        m印刷処理クラス = New c提供サービス計画書_印刷_訪問介護(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, mData, mData.FK_計画基準)
    End Sub

    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス
        End Get
    End Property

    ''' <summary>
    ''' Nothing is done when the print dialog loads.
    ''' </summary>
    Protected Overrides Sub 印刷処理クラス_ダイアログLoad(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
