''' <summary>
''' Drives a dialog that collects options for printing a list of service records and hands them to
''' c印刷_実績一覧印刷. The constructor makes the d実績一覧印刷 form the current client form of Run and wires its
''' buttons and checkboxes. When the program starts, InitContorols resets the date, sort order and
''' copy-count entry, and enables and ticks each service checkbox from flags. Picking a user in the
''' shared list shows that user's name on the form. Preview copies the selections into shared
''' members of c印刷_実績一覧印刷 and into FCLib.PropRes, then closes through the same path as Cancel.
''' </summary>
Public Class c印刷ダイアログ_実績一覧印刷
    Inherits c画面_基本

    Public WithEvents クライアントForm As d実績一覧印刷
    Public mData As c印刷_実績一覧印刷
    Dim mSave利用者Key As String
    Dim mIs初期化中 As Boolean = True

    Sub New()

        クライアントForm = New d実績一覧印刷

        With クライアントForm
        End With
        ' The previous client form is kept in SaveクライアントForm before this dialog's form replaces
        ' it.
        Run.SaveクライアントForm = Run.クライアントForm
        Run.クライアントForm = クライアントForm

        ' Handlers must be attached after クライアントForm is created, because AddHandler reads its
        ' controls.
        Call AddHandler_Sub()

        Dim lst As List(Of cItemData) = MyBase.CreateControlList()


        mData = New c印刷_実績一覧印刷()
    End Sub

    Public Overrides Function Getデータ_基本() As cデータ_基本

        Return mData
    End Function

    Public Overrides Function Getフォーム_クライアント() As System.Windows.Forms.Form
        Return クライアントForm
    End Function

    Public Overrides Function IsDataOK(ByVal isNew As Boolean) As Boolean

        With mData

        End With

        Run.利用者一覧リスト付き_ダイアログ_戻り値 = CType(0, en.吹き出し_戻り値)
        Return True

    End Function
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides Sub カテゴリ別共通リスト_Click(ByVal PK_Key As String)
        MyBase.カテゴリ別共通リスト_Click(PK_Key)
        ' The base class handles the click first. The user's cached record is then looked up by
        ' the clicked key, and its simei value is shown on the panel.
        Dim Fデータ As cCashRiyosya = mCashManager.Get利用者情報(PK_Key)

        With クライアントForm
            .My3Dパネル1._My文字列 = Fデータ.simei
            ' Refresh redraws the panel so the new text appears at once.
            .My3Dパネル1.Refresh()
        End With
    End Sub

    Public Overrides Sub クライアントForm_Myプログラム開始()
        ' The currently selected user key is saved before the user list is cleared of its
        ' selection.
        mSave利用者Key = mFirstCare_共通情報.Selected利用者Key
        m利用者リスト.UnSelectRiyosyaList()

        With クライアントForm
            InitContorols()
        End With
    End Sub

    Private Sub AddHandler_Sub()
        AddHandler クライアントForm.Cancel_Button.Click, AddressOf クライアントForm_キャンセルボタンClick
        AddHandler クライアントForm.OK_Button.Click, AddressOf クライアントForm_プレビューボタンClick
        AddHandler クライアントForm.chk福祉用具貸与.CheckedChanged, AddressOf chk福祉用具貸与CheckedChanged
        AddHandler クライアントForm.btnCheckFalse.Click, AddressOf btnCheckFalse_Click
    End Sub

    ''' <summary>
    ''' The options are written to members reached through the class name rather than through mData,
    ''' so whatever runs the print reads them from there.
    ''' </summary>
    Private Sub クライアントForm_プレビューボタンClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        With クライアントForm

            c印刷_実績一覧印刷.選択利用者Key = mFirstCare_共通情報.Selected利用者Key
            c印刷_実績一覧印刷.印刷日付 = .MyDate1._My日付
            ' The stored value is the list position plus one, so the first entry (index 0) is
            ' stored as 1.
            FCLib.PropRes.DlgPrintBusu = .ComboBox1.SelectedIndex + 1
            FCLib.PropRes.DlgPrintJissekiItiran17 = .chk用具貸与_実績報告.Checked
            FCLib.PropRes.DlgJissekiRenzokuPrt = .chk連続印刷.Checked
            FCLib.PropRes.DlgPrintDate = .MyDate1._My日付

            c印刷_実績一覧印刷.Is訪問介護 = .chk訪問介護.Checked
            c印刷_実績一覧印刷.Is訪問入浴 = .chk訪問入浴介護.Checked
            c印刷_実績一覧印刷.Is訪問リハビリ = .chk訪問リハビリ.Checked
            c印刷_実績一覧印刷.Is訪問看護 = .chk訪問看護.Checked
            c印刷_実績一覧印刷.Is通所介護 = .chk通所介護.Checked
            c印刷_実績一覧印刷.Is通所リハビリ = .chk通所リハビリ.Checked
            c印刷_実績一覧印刷.Is福祉用具貸与 = .chk福祉用具貸与.Checked
            c印刷_実績一覧印刷.Is居宅療養管理指導 = .chk居宅療養管理指導.Checked
            c印刷_実績一覧印刷.Is認知症対応型通所介護 = .chk認知症対応型通所介護.Checked
            c印刷_実績一覧印刷.Is保険外サービス = .chk保険外サービス.Checked
            c印刷_実績一覧印刷.Is小規模多機能 = .chk小規模多機能.Checked
            c印刷_実績一覧印刷.Is定期巡回 = .chk定期巡回.Checked
            c印刷_実績一覧印刷.Is複合型サービス = .chk看護小規模多機能.Checked
            c印刷_実績一覧印刷.Is地域密着型通所介護 = .chk地域密着型通所介護.Checked


            c印刷_実績一覧印刷.Isソート名前順 = .RadioButton1.Checked
        End With

        Run.利用者一覧リスト付き_ダイアログ_戻り値 = CType(0, en.吹き出し_戻り値)
        クライアントForm_キャンセルボタンClick(Nothing, Nothing)
    End Sub


    Private Sub クライアントForm_キャンセルボタンClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        クライアントForm.Close()
        Run.Closed利用者一覧リスト付き_ダイアログ(False)
    End Sub
    Public Sub InitContorols()
        Dim hantei As _SS(Of Boolean)
        With クライアントForm
            .MyDate1._My日付 = Now
            mIs初期化中 = False

            .RadioButton1.Checked = True
            .ComboBox1.SelectedIndex = 0
            hantei = New _SS(Of Boolean)(True)
            ' hantei is created with True and passed to Get新認証番号. Each service checkbox then takes
            ' both Enabled and Checked from the same index, so a service that is not allowed
            ' starts disabled and unticked.
            m認証.Get新認証番号(hantei)
            .chk訪問介護.Enabled = hantei(11)
            .chk訪問介護.Checked = hantei(11)
            .chk訪問入浴介護.Enabled = hantei(12)
            .chk訪問入浴介護.Checked = hantei(12)
            .chk訪問看護.Enabled = hantei(13)
            .chk訪問看護.Checked = hantei(13)
            .chk訪問リハビリ.Enabled = hantei(14)
            .chk訪問リハビリ.Checked = hantei(14)
            .chk通所介護.Enabled = hantei(15)
            .chk通所介護.Checked = hantei(15)
            .chk通所リハビリ.Enabled = hantei(16)
            .chk通所リハビリ.Checked = hantei(16)
            .chk福祉用具貸与.Enabled = hantei(17)
            .chk福祉用具貸与.Checked = hantei(17)
            ' The record-report option follows the same flag as 福祉用具貸与. chk福祉用具貸与CheckedChanged
            ' keeps its Enabled state tied to that box afterwards.
            .chk用具貸与_実績報告.Enabled = hantei(17)
            .chk用具貸与_実績報告.Checked = hantei(17)
            .chk居宅療養管理指導.Enabled = hantei(31)
            .chk居宅療養管理指導.Checked = hantei(31)
            .chk認知症対応型通所介護.Enabled = hantei(72)
            .chk認知症対応型通所介護.Checked = hantei(72)
            .chk小規模多機能.Enabled = hantei(73)
            .chk小規模多機能.Checked = hantei(73)
            .chk保険外サービス.Enabled = hantei(99)
            .chk保険外サービス.Checked = hantei(99)
            .chk定期巡回.Enabled = hantei(76)
            .chk定期巡回.Checked = hantei(76)
            .chk看護小規模多機能.Enabled = hantei(77)
            .chk看護小規模多機能.Checked = hantei(77)
            .chk地域密着型通所介護.Enabled = hantei(78)
            .chk地域密着型通所介護.Checked = hantei(78)
        End With
    End Sub

    Private Sub chk福祉用具貸与CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            ' Only Enabled follows the rental box, so the record-report tick can stay set while
            ' the box is disabled.
            .chk用具貸与_実績報告.Enabled = .chk福祉用具貸与.Checked
        End With
    End Sub

    Private Sub btnCheckFalse_Click(ByVal sender As Object, ByVal e As EventArgs)
        With クライアントForm
            ' Clearing chk福祉用具貸与 here also fires chk福祉用具貸与CheckedChanged, which disables the
            ' record-report option without unticking it.
            .chk訪問介護.Checked = False
            .chk訪問入浴介護.Checked = False
            .chk訪問リハビリ.Checked = False
            .chk訪問看護.Checked = False
            .chk通所介護.Checked = False
            .chk通所リハビリ.Checked = False
            .chk福祉用具貸与.Checked = False
            .chk居宅療養管理指導.Checked = False
            .chk認知症対応型通所介護.Checked = False
            .chk保険外サービス.Checked = False
            .chk小規模多機能.Checked = False
            .chk定期巡回.Checked = False
            .chk看護小規模多機能.Checked = False
            .chk地域密着型通所介護.Checked = False
        End With
    End Sub

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function
End Class
