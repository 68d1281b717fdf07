' Specializes the record-list print flow for service-plan documents. On load, the record combo is
' locked, the outside-frame creation date defaults to now, and the consent text box shows the
' stored initial value or a subclass fallback. When the screen is read back, the entered date goes
' to a field and to PropRes. Consent text that differs from the cached initial value is written to
' the cache and to the M_初期値情報 row. Subclasses supply the dialog, the column name, the fallback
' text and the cached value.
Imports FCLib

Public MustInherit Class Abstract印刷_計画書関連_作成リストあり_サービス計画書系
    Inherits Abstract印刷_計画書関連_作成リストあり

    Private m枠外作成年月日 As Date

    ''' <summary>
    ''' The page list of the cell printing held in m印刷処理 (PrintDataListOfList), which
    ''' c印刷プレビュー prints from.
    ''' </summary>
    Protected Property Module上の印刷データ As List(Of List(Of c印刷_Cell))
        Get
            Return m印刷処理.PrintDataListOfList
        End Get
        Set(value As List(Of List(Of c印刷_Cell)))
            m印刷処理.PrintDataListOfList = value
        End Set
    End Property

    Public Sub New(arg項目名Is対象帳票作成日 As String, ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト() As cデータ_基本, argSelected作成状況リストIndex As Integer,
                    argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New(arg項目名Is対象帳票作成日, ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)

    End Sub
    Protected MustOverride ReadOnly Property 利用者同意欄文章_未設定時文字列() As String

    Protected Overrides ReadOnly Property Dlg印刷ダイアログ_作成リストあり() As AbstractDlg印刷_計画書関連_作成リストあり
        Get
            Return Dlg印刷ダイアログ_作成リストあり_サービス計画書系
        End Get
    End Property

    Protected MustOverride ReadOnly Property Dlg印刷ダイアログ_作成リストあり_サービス計画書系() As AbstractDlg印刷_計画書関連_作成リストあり_サービス計画書系

    Protected MustOverride Property 初期値情報_利用者同意欄文章() As String

    Public ReadOnly Property 枠外作成年月日() As Date
        Get
            Return m枠外作成年月日
        End Get
    End Property
    Protected MustOverride ReadOnly Property 利用者同意欄文章_フィールド名() As String

    Protected Overrides Sub InvokeDlg印刷Screen2Field()
        MyBase.InvokeDlg印刷Screen2Field()
        With Dlg印刷ダイアログ_作成リストあり_サービス計画書系
            ' Kept both on the instance, for 枠外作成年月日, and in PropRes, where other printing code
            ' can read it.
            m枠外作成年月日 = .date枠外作成年月日._My日付
            PropRes.印刷設定_居宅サービス計画_枠外作成年月日 = .date枠外作成年月日._My日付
        End With
        Screen2Field_同意欄文章()

    End Sub

    Protected Overrides Sub InvokeLoad時Controlセット()
        MyBase.InvokeLoad時Controlセット()
        With Dlg印刷ダイアログ_作成リストあり_サービス計画書系
            ' Disabled after the base load has selected the preset index, so the record being
            ' printed cannot be switched here.
            .cmb対象帳票作成日.Enabled = False
            .date枠外作成年月日._My日付 = Now

            .txt同意欄文章.ImeMode = Windows.Forms.ImeMode.[On]
        End With
        Load時Controlセット_同意欄文章()
    End Sub

    Protected Sub Screen2Field_同意欄文章()

        Dim scr = Dlg印刷ダイアログ_作成リストあり_サービス計画書系
        ' Writes only when the text changed, so an unchanged consent text causes no database
        ' update.
        If 初期値情報_利用者同意欄文章 <> scr.txt同意欄文章.Text Then
            初期値情報_利用者同意欄文章 = scr.txt同意欄文章.Text
            Save同意欄_交付欄_文章To初期値情報(利用者同意欄文章_フィールド名, scr.txt同意欄文章.Text)
        End If
    End Sub

    Protected Sub Load時Controlセット_同意欄文章()
        ' An empty stored text counts as unset, and the subclass's fallback wording is shown
        ' instead.
        If 初期値情報_利用者同意欄文章 <> "" Then

            Dlg印刷ダイアログ_作成リストあり_サービス計画書系.txt同意欄文章.Text = 初期値情報_利用者同意欄文章
        Else
            Dlg印刷ダイアログ_作成リストあり_サービス計画書系.txt同意欄文章.Text = 利用者同意欄文章_未設定時文字列

        End If
    End Sub
    Protected Sub Save同意欄_交付欄_文章To初期値情報(Field As String, Text As String)
        Dim pAdoUD = fc.AdoObj_Upd


        ' The row is found by the cached 更新キー, with single quotes doubled to fit the SQL string
        ' literal. Field must name a column of M_初期値情報.
        pAdoUD.GetRs_Update("M_初期値情報", String.Format("[更新キー] =  '{0}'", Convert.ToString(mCashManager.m初期値情報.更新キー).Replace("'", "''")))
        pAdoUD.SetString(Field, Text)
        pAdoUD.Update()

    End Sub

End Class
