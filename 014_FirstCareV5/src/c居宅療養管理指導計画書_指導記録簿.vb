''' <summary>
''' Drives the guidance-record-book page of the pharmacist's home-care management plan. The
''' constructor binds the form, excludes its page buttons from enable toggling, and builds the
''' record-book data class on DB_TBL_NAME from the base control list. Handlers keep the group boxes
''' stacked as their text boxes resize. A button pulls the past and family history from the stored
''' information document that shares this record's plan-basis key.
''' </summary>
Public Class c居宅療養管理指導計画書_指導記録簿
    Inherits Abstract画面_居宅療養管理指導計画書_薬剤師

    Private WithEvents クライアントForm As f居宅療養管理指導計画書_記録簿

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_My_Form As System.Windows.Forms.Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_DataSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb計画作成日
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_My_Pagebuttons As My居宅療養管理指導_計画書PageButton
        Get
            Return クライアントForm.My居宅療養管理指導_計画書PageButton1
        End Get
    End Property

    ''' <summary>
    ''' Table for the record-book data and its context menus.
    ''' </summary>
    Public Const DB_TBL_NAME = "T_サービス計画_療養管理_薬剤師_管理指導記録簿"

#Region "初期処理"
    ''' <summary>
    ''' Only the page-button control is ignored when the base class toggles enabling.
    ''' </summary>
    Sub New()

        クライアントForm = f居宅療養管理指導計画書_記録簿
        'サブフォーム利用で、上書きしてしまうコントロール
        m無視するコントロール = New Windows.Forms.Control() _
                                 {クライアントForm.My居宅療養管理指導_計画書PageButton1}


        ' Handlers are wired before Run receives the form and loading is marked complete.
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim controlList As List(Of cItemData) = MyBase.CreateControlList

        mBrivariaModule.SetContextMenu(DB_TBL_NAME, controlList, "")
        'メインのリストをもとにしたデータクラス
        mData = New cデータ_居宅療養管理指導計画書_指導記録簿(controlList, DB_TBL_NAME)


    End Sub
#End Region


#Region "プロパティ"
    Private mData As cデータ_居宅療養管理指導計画書_指導記録簿
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property

#End Region
#Region "イベント"
    ''' <summary>
    ''' Each listed text box triggers the same relayout; tb4 is not wired, so gb4 keeps its designed
    ''' height.
    ''' </summary>
    Public Overrides Sub AddHandler_Sub()
        MyBase.AddHandler_Sub()
        With クライアントForm
            AddHandler .btn病歴取得.Click, AddressOf クライアントForm_btn病歴取得_Click
            AddHandler .tb1.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb2.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb3.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb5.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb6.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb7.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb8.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb9.SizeChanged, AddressOf クライアントForm_TextSizeChanged
            AddHandler .tb10.SizeChanged, AddressOf クライアントForm_TextSizeChanged
        End With
    End Sub
    ''' <summary>
    ''' Restacks the group boxes top to bottom: each box is sized to end 10 below its text box and
    ''' starts 10 below the previous box. For example, tb1 at Top 20 with Height 100 makes gb1 130
    ''' tall, and gb2 starts 140 below gb1's top.
    ''' </summary>
    Private Sub クライアントForm_TextSizeChanged(sender As Object, e As EventArgs)
        With クライアントForm
            .gb1.Height = .tb1.Top + .tb1.Height + 10
            .gb2.Top = .gb1.Top + .gb1.Height + 10
            .gb2.Height = .tb2.Top + .tb2.Height + 10
            .gb3.Top = .gb2.Top + .gb2.Height + 10
            .gb3.Height = .tb3.Top + .tb3.Height + 10
            .gb4.Top = .gb3.Top + .gb3.Height + 10
            .gb5.Top = .gb4.Top + .gb4.Height + 10
            .gb5.Height = .tb5.Top + .tb5.Height + 10
            .gb6.Top = .gb5.Top + .gb5.Height + 10
            .gb6.Height = .tb6.Top + .tb6.Height + 10
            .gb7.Top = .gb6.Top + .gb6.Height + 10
            .gb7.Height = .tb7.Top + .tb7.Height + 10
            .gb8.Top = .gb7.Top + .gb7.Height + 10
            .gb8.Height = .tb8.Top + .tb8.Height + 10
            .gb9.Top = .gb8.Top + .gb8.Height + 10
            .gb9.Height = .tb9.Top + .tb9.Height + 10
            .gb10.Top = .gb9.Top + .gb9.Height + 10
            .gb10.Height = .tb10.Top + .tb10.Height + 10
        End With
    End Sub
    Private Sub クライアントForm_btn病歴取得_Click(sender As Object, e As EventArgs)
        'データベース情報を読み込んで 表示
        Dim data As New cデータ_居宅療養管理指導計画書_診療情報提供書
        ' The row is matched on this record's plan-basis key, so the result depends on mData
        ' already being loaded.
        data.LoadData("T_サービス計画_療養管理_薬剤師_診療情報提供書", $"[PK_計画基準] ={mData.PK_計画基準}", "")
        クライアントForm.tb7.Text = data.既往歴及び家族歴
    End Sub
#End Region
End Class
