''' <summary>
''' Screen class for the pharmacist's 診療情報提供書 page. Written from its dispatch line
''' (mRun_Brivaria, 居宅療養管理指導 page 1), its data class cデータ_居宅療養管理指導計画書_診療情報提供書 and
''' the sibling 指導記録簿 screen; it shows and saves the record of the month selected on its form.
''' </summary>
Public Class c居宅療養管理指導計画書_診療情報提供書
    Inherits Abstract画面_居宅療養管理指導計画書_薬剤師

    Private WithEvents クライアントForm As f居宅療養管理指導計画書_診療情報提供書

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

    Public Const DB_TBL_NAME = "T_サービス計画_療養管理_薬剤師_診療情報提供書"

#Region "初期処理"
    Sub New()

        クライアントForm = New f居宅療養管理指導計画書_診療情報提供書
        'サブフォーム利用で、上書きしてしまうコントロール
        m無視するコントロール = New Windows.Forms.Control() _
                                 {クライアントForm.My居宅療養管理指導_計画書PageButton1}

        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim controlList As List(Of cItemData) = MyBase.CreateControlList

        mBrivariaModule.SetContextMenu(DB_TBL_NAME, controlList, "")
        'メインのリストをもとにしたデータクラス
        mData = New cデータ_居宅療養管理指導計画書_診療情報提供書(controlList, DB_TBL_NAME)

    End Sub
#End Region

#Region "プロパティ"
    Private mData As cデータ_居宅療養管理指導計画書_診療情報提供書
    Public Overrides ReadOnly Property PropData As cデータ_基本
        Get
            Return mData
        End Get
    End Property
#End Region

End Class
