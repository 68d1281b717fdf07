''' <summary>
''' Prints the hospital and clinic variant of the home care management guidance plan. It supplies
''' the abstract base with its own print dialog, consent-text settings, document name and
''' copy-checkbox caption. In doPrint it prints up to three documents, chosen by the dialog's
''' checkboxes. m印刷ダイアログ is assigned only in Create印刷Dialog, so every member that reads it depends
''' on that method having run first.
''' </summary>
Public Class c印刷_居宅療養管理指導計画書_病院診療所
    Inherits Abstract印刷_居宅療養管理指導計画書

    Private m印刷ダイアログ As Dlg印刷_居宅療養管理指導計画書_病院診療所

    Public Sub New(ParentFom As Form, argFK_利用者 As String, argArray作成状況リスト As Iデータ_居宅療養管理指導計画書(), argSelected作成状況リストIndex As Integer, argTargetデータ As cデータ_基本, argKeyOf関連データ As Integer)
        MyBase.New(ParentFom, argFK_利用者, argArray作成状況リスト, argSelected作成状況リストIndex, argTargetデータ, argKeyOf関連データ)
    End Sub
    Protected Overrides Sub AddItemsTo作成対象帳票ComboList(TargetCombo As ComboBox)
        ' Fills the dialog's 対象帳票作成日 combo instead of TargetCombo, using the shared month-list
        ' builder of the plan screen, so both combos list months the same way.
        c療養管理_在宅医療計画書.利用者リスト_make基準年月コンボ(居宅療養管理指導計画書_作成状況リスト, m印刷ダイアログ.cmb対象帳票作成日)
    End Sub
    Protected Overrides Sub Create印刷Dialog()
        m印刷ダイアログ = New Dlg印刷_居宅療養管理指導計画書_病院診療所
    End Sub

    ''' <summary>
    ''' Reads and writes the cached 初期値情報 object held by mCashManager, so a change made here is seen
    ''' by every other user of that cache.
    ''' </summary>
    Protected Overrides Property 初期値情報_利用者同意欄文章 As String
        Get
            Return mCashManager.m初期値情報.居宅療養管理指導計画書_利用者同意欄文章
        End Get
        Set(value As String)
            mCashManager.m初期値情報.居宅療養管理指導計画書_利用者同意欄文章 = value
        End Set
    End Property
    Protected Overrides ReadOnly Property 利用者同意欄文章_フィールド名 As String
        Get
            Return "居宅療養管理指導計画書_利用者同意欄文章"
        End Get
    End Property
    Protected Overrides ReadOnly Property 利用者同意欄文章_未設定時文字列 As String
        Get
            Return "上記、訪問診療計画の内容について説明を受け、居宅での療養を行っていただくことに同意いたします。"
        End Get
    End Property
    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        Dim t在宅 As cデータ_療養管理_在宅医療計画書

        ' A target that is already a plan is printed as is; otherwise the plan is loaded by
        ' matching PK_計画基準 to mKeyOf関連データ.
        If TypeOf (Me.PrintTargetData) Is cデータ_療養管理_在宅医療計画書 Then
            t在宅 = Me.PrintTargetData
        Else
            t在宅 = New cデータ_療養管理_在宅医療計画書
            t在宅.LoadData("", String.Format("[PK_計画基準] = '{0}'", Me.mKeyOf関連データ), "")
        End If

        ' The printable width is passed as the ratio argument to each of the three print routines.
        Dim ratio As Integer = m印刷処理.PrintableSize.Width
        Dim wStrPK_計画基準計 As String = String.Format("[PK_計画基準] = '{0}'", t在宅.PK_計画基準)


        With Me.m印刷ダイアログ
            If .chk日常生活自立度説明書.Checked Then
                t在宅.Print説明書(ratio)
            End If

            ' The plan is printed once with Is事業所控 False. When the ini setting 計画書_療養管理指導_控印刷 is
            ' non-empty, it is printed again with Is事業所控 True.
            If .chk在宅医療計画書.Checked Then
                t在宅.Is事業所控 = False
                t在宅.PrintKeikakusyo(ratio)

                If FCLib.PropIni.計画書_療養管理指導_控印刷 <> "" Then
                    t在宅.Is事業所控 = True
                    t在宅.PrintKeikakusyo(ratio)
                End If
            End If

            If .chk診療情報提供書.Checked Then
                Dim t支援向け診療情報 As cデータ_療養管理_支援向け診療情報提供書
                ' Uses the same reuse-or-load rule as the plan, keyed by mKeyOf関連データ.
                If TypeOf (Me.PrintTargetData) Is cデータ_療養管理_支援向け診療情報提供書 Then
                    t支援向け診療情報 = Me.PrintTargetData
                Else
                    t支援向け診療情報 = New cデータ_療養管理_支援向け診療情報提供書
                    t支援向け診療情報.LoadData("", String.Format("[PK_計画基準] = '{0}'", Me.mKeyOf関連データ), "")
                End If

                t支援向け診療情報.PrintKeikakusyo(ratio)
            End If
        End With
    End Sub
    Protected Overrides ReadOnly Property Its印刷ダイアログ As AbstractDlg印刷_居宅療養管理指導計画書
        Get
            Return m印刷ダイアログ
        End Get
    End Property
    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "居宅療養管理指導計画書"
        End Get
    End Property
    Protected Overrides ReadOnly Property 控印刷CheckBoxキャプション As String
        Get
            Return "在宅医療"
        End Get
    End Property

    ''' <summary>
    ''' This variant builds no per-record combo entry here, because AddItemsTo作成対象帳票ComboList fills
    ''' the list combo.
    ''' </summary>
    Protected Overrides Function make作成状況リストcombodata(TargetData As cデータ_基本) As FCLib.cComboData
        Return Nothing
    End Function
End Class
