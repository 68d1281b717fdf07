''' <summary>
''' Wires up the residence-mode (居住) progress record screen. The data class tags every saved row
''' with service name 居住. The screen class loads the selected user's rows in the chosen order,
''' updates the user list's count and latest date from 居住 rows only, and creates the print handler.
''' The print class fills a fresh data object from the print dialog's date and author and prints it
''' in landscape or portrait.
''' </summary>
Public Class cV4_データ_健康管理_経過記録
    Inherits cデータ_提供_経過記録


    Public Overrides Sub InvokeSaveInf(ByRef adoobj As FCLib.cAdo, DataS As c記録系_基本)
        ' Base fields are written first, then サービス名称 is set to 居住. 利用者リスト更新 filters on this value.
        MyBase.InvokeSaveInf(adoobj, DataS)
        adoobj.SetString("サービス名称", "居住")
    End Sub
End Class


Public Class c居住_健康管理_経過記録
    Inherits c提供_経過記録


    Overrides ReadOnly Property 画面_背景Picture() As System.Windows.Forms.PictureBox
        Get
            Return CType(画面_クライアントForm, f介護支援経過).PictureBox1
        End Get
    End Property

    Sub New()
        m経過記録モード = FCLib.en.証跡モード.Is居住
        ' If the selected user is not a resident of the senior housing edition, the user list
        ' selection is cleared.
        If mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).Is高齢者住宅版_入居の利用者 = False Then m利用者リスト.UnSelectRiyosyaList()
    End Sub

    Public Overrides Sub InvokeLoadData()
        Dim buf As String = ""
        ' Single quotes in the key are doubled so the condition string stays intact, e.g. a'b
        ' becomes a''b.
        mData.LoadInf(DB_TBL_NAME, String.Format("[FK_利用者] = '{0}'", Replace(mFirstCare_共通情報.Selected利用者Key, "'", "''")), buf)
        mData.詳細行リスト.Sort()
        ' Rows are always sorted ascending first and then reversed when the descending option is
        ' checked.
        If Me.画面_rb降順.Checked Then
            mData.詳細行リスト.Reverse()
        End If
    End Sub
    Public Overrides Sub 利用者リスト更新()
        利用者個人_計画書作成日_update(DB_TBL_NAME, "", "居住_経過記録_回数", "年月日", "居住_経過記録_最新作成日", True, "[サービス名称] = '居住'", Nothing)
        MyBase.利用者リスト更新()
    End Sub

    ''' <summary>
    ''' One data instance serves every load and print setup through mData.
    ''' </summary>
    Dim myData As New cV4_データ_健康管理_経過記録
    Public Overrides ReadOnly Property mData() As cデータ_記録系クラス_基本
        Get
            Return myData
        End Get
    End Property
    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
    Protected Overrides Sub Create印刷処理クラスインスタンス()
        ' The handler is built from the current client form, the selected user and the loaded row
        ' list, so it must be created after InvokeLoadData.
        m印刷処理クラス_健康管理 = New c印刷_経過記録_健康管理居住モード(クライアントForm, mFirstCare_共通情報.Selected利用者Key, mData.詳細行リスト)
    End Sub


    Private m印刷処理クラス_健康管理 As c印刷_経過記録_健康管理居住モード
    Protected Overrides ReadOnly Property 印刷処理クラス() As I印刷_計画書系_基本
        Get
            Return m印刷処理クラス_健康管理
        End Get
    End Property

End Class

Public Class c印刷_経過記録_健康管理居住モード
    Inherits Abstract印刷_経過記録

    Sub New(ByVal ParentFom As System.Windows.Forms.Form, ByVal argFK_利用者 As String, ByVal argTargetListOf記録系_基本 As List(Of c記録系_基本))
        MyBase.New(ParentFom, argFK_利用者, argTargetListOf記録系_基本)
    End Sub

    Private m印刷ダイアログ As Dlg印刷_経過記録_健康管理居住モード
    Protected Overrides Sub Create印刷Dialog()
        ' doPrint経過記録 reads the date and author from this dialog, so it must be created before
        ' printing.
        m印刷ダイアログ = New Dlg印刷_経過記録_健康管理居住モード
    End Sub
    Protected Overrides ReadOnly Property Dlg印刷_記録系() As AbstractDlg印刷_経過記録
        Get
            Return m印刷ダイアログ
        End Get
    End Property

    ''' <summary>
    ''' The page argument is always 1, and the print orientation chosen in the base class picks
    ''' landscape or portrait output.
    ''' </summary>
    Protected Overrides Sub doPrint経過記録(ByVal arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim oData As New cV4_データ_健康管理_経過記録
        oData.利用者氏名 = Ger表示利用者氏名(Me.TargetFK_利用者)
        oData.FK_利用者 = Me.TargetFK_利用者
        oData.作成年月日 = Me.m印刷ダイアログ.date枠外作成年月日._My日付
        oData.計画作成者 = Me.m印刷ダイアログ.combo作成者.Text
        oData.詳細行リスト = 対象データ印刷用インスタンス
        If MyBase.Its印刷方向 = FCLib.en.印刷_方向.横 Then
            oData.PrintKeikakusyoYoko(1, arg印刷データ)
        Else
            oData.PrintKeikakusyoTate(1, arg印刷データ)
        End If
    End Sub
    Protected Overrides ReadOnly Property 印刷ドキュメント名() As String
        Get
            Return "経過記録"
        End Get
    End Property
    Protected Overrides ReadOnly Property 作成者選択欄のキャプション() As String
        Get
            Return "作成者（担当者）"
        End Get
    End Property

    ''' <summary>
    ''' The display order is read from and written straight to FCLib.PropIni, so it is kept in that
    ''' settings store.
    ''' </summary>
    Protected Overrides Property 表示順byPropIni() As String
        Get
            Return FCLib.PropIni.提供経過記録_表示順
        End Get
        Set(ByVal Value As String)
            FCLib.PropIni.提供経過記録_表示順 = Value
        End Set
    End Property
End Class
