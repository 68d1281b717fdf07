''' <summary>
''' Supplies the day-care (通所介護) plan printout's text and settings to its day-service base class,
''' and defines the screen class for the plan's user-status record page. Before printing, the print
''' dialog code sets the office name and key properties and the report type. The overridden
''' properties then feed the title, provision statement, consent text and delivery text into the
''' base class's drawing. The status record screen shares its last creation-status combo index with
''' the basic information screen through a shared property.
''' </summary>
Public Class cデータ_提供サービス計画書_通所介護計画書v5
    Inherits Abstractデータ_提供サービス計画書_通所系共通

    ''' <summary>
    ''' True only while PrintBody同意欄_交付欄_機能訓練計画書印刷用 runs, and lowered again as soon as the shared
    ''' drawing routine returns.
    ''' </summary>
    Private mIs機能訓練計画書印刷 As Boolean

    Public Overrides Function Createデータ_提供サービス計画書_通所系インスタンス() As cデータ_基本

        Return New cデータ_提供サービス計画書_通所介護計画書v5
    End Function

    Public Overrides Function GetDataClassType() As Type

        Return Me.GetType
    End Function

    Public Sub New()

        MyBase.New(Nothing, "T_サービス計画_提供_通所介護計画書01_基本")

    End Sub

    ''' <summary>
    ''' ＤＢ取得データ反映時に使用するコンストラクタ。
    ''' </summary>
    ''' <param name="itemList"></param>
    ''' <param name="tblName">リフレクションで渡されるテーブル名称</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)

        MyBase.New(itemList, tblName)
    End Sub

    ''' <summary>
    ''' Lets the consent and delivery section be appended below a function-training plan, raising
    ''' the flag around the same drawing routine the day-care plan uses.
    ''' </summary>
    Public Sub PrintBody同意欄_交付欄_機能訓練計画書印刷用(ByRef pdList As List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        mIs機能訓練計画書印刷 = True
        Me.PrintBody同意欄_交付欄(pdList, RefTop, printWidth)
        mIs機能訓練計画書印刷 = False
    End Sub

    Protected Overrides Sub PrintBody同意欄_交付欄(ByRef pdList As System.Collections.Generic.List(Of c印刷_Cell), ByRef RefTop As Integer, ByVal printWidth As Integer)

        ' Leaves a 10-unit gap below whatever was printed above before the section starts.
        RefTop += 10

        ' Captured before the first three parts run, so the user-consent name field and the
        ' delivery date and signature field start from this same row even if the earlier calls
        ' move RefTop.
        Dim YMDTop As Integer = RefTop

        'プリント:提供明示文
        Me.PrintParts提供明示文(pdList, RefTop)
        'プリント:説明日/説明者
        Me.PrintParts説明日_説明者(RefTop, pdList)
        'プリント:同意欄/交付欄
        Me.PrintParts同意欄_交付欄(pdList, RefTop)
        'プリント:利用者同意氏名欄
        Me.PrintParts利用者同意氏名欄(pdList, YMDTop)
        'プリント：交付日/交付者署名欄
        Me.PrintParts交付日_交付者署名欄(pdList, YMDTop)
    End Sub

    Protected Overrides ReadOnly Property 計画書タイトル() As String
        Get

            Return "通所介護計画書"

        End Get
    End Property

    Protected Overrides ReadOnly Property 交付文() As String
        Get

            Return mCashManager.m初期値情報.通所介護計画書_交付欄文章

        End Get
    End Property

    ''' <summary>
    ''' Filled by the print dialog only when an office is selected in its combo; otherwise the empty
    ''' default is printed.
    ''' </summary>
    Public Property jigsyosyoNameSelectedBySettingDlg() As String = ""

    Protected Overrides ReadOnly Property 事業所個別名称() As String
        Get

            Return jigsyosyoNameSelectedBySettingDlg
        End Get
    End Property

    Public Property jigyosyoKeySelectedBySettingDlg() As String = ""


    ''' <summary>
    ''' Looks up the office by the key chosen in the print dialog; with no selection the key is
    ''' still the empty default.
    ''' </summary>
    Protected Overrides Function get印刷用CashJigyosyo() As cCashJigyosyo

        Return mCashManager.Get_サービス事業所情報_PK_Key(jigyosyoKeySelectedBySettingDlg)
    End Function

    Protected Overrides ReadOnly Property 提供証明文() As String
        Get

            ' The regional flag comes from the report-type radio choices that
            ' Set帳票種類_PrintKeikakusyoの前にこれを呼ぶ passes in before printing.
            If _Is帳票種類_地域通所 Then

                Return "上記の地域密着型通所介護計画によりサービス提供を行います。"
            Else

                Return "上記の通所介護計画によりサービス提供を行います。"
            End If

        End Get
    End Property

    Protected Overrides ReadOnly Property 同意文() As String
        Get

            Return mCashManager.m初期値情報.通所介護計画書_利用者同意欄文章

        End Get
    End Property

End Class

Public Class c提供サービス計画書_利用者状況記録_通所介護
    Inherits Abstract画面_提供サービス計画書_利用者状況記録

    Public Overrides Function Create基本情報データインスタンス() As Abstractデータ_提供サービス計画書_基本情報v5

        Return New cデータ_提供サービス計画書_基本情報_通所介護
    End Function

    Protected Overrides Function Create印刷クラスインスタンス() As Abstract印刷_サービス計画_提供サービス計画書

        ' Passes the basic data's FK_計画基準 as the related-data key, whereas the basic information
        ' screen passes PK_計画基準.
        Return New c提供サービス計画書_印刷_通所介護(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mViewList, mSelIndex, mData, mData.FK_計画基準)
    End Function

    Public Overrides Function CreateMyページ切り替えボタン() As Abstract提供サービス計画書ページ切り替えボタン

        Return New My提供サービス計画書ページ切り替え_通所介護
    End Function

    Public Overrides Function サービス種類() As en.サービス種類

        Return en.サービス種類.通所介護
    End Function


    ''' <summary>
    ''' Reads and writes the shared index on the basic information screen class, so both day-care
    ''' screens restore the same creation-status selection.
    ''' </summary>
    Public Overrides Property 作成状況ComboLastSelectedIndex() As Integer

        Get
            Return c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex
        End Get
        Set(value As Integer)
            c提供サービス計画書_基本情報_通所介護計画書.通所介護作成状況ComboLastSelectedIndex = value
        End Set
    End Property
End Class
