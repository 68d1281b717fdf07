''' <summary>
''' Care check sheet 1 of the 包括的自立支援プログラム. Written from its dispatch line (mRun_Brivaria)
''' and its data class cデータ_包括的自立支援プログラム_ケアチェック表1; no file names the sheet's items,
''' so its plain form holds only what the screen base needs (user panel, assessment list, save).
''' </summary>
Public Class c包括的自立支援プログラム_ケアチェック表1
    Inherits Abstract画面_包括的自立支援プログラム_ケアチェック表

    Private WithEvents クライアントForm As f包括的自立支援プログラム_ケアチェック表1
    Private mData As cデータ_包括的自立支援プログラム_ケアチェック表1

    Public Sub New()
        クライアントForm = New f包括的自立支援プログラム_ケアチェック表1
        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True
        Dim items As List(Of cItemData) = MyBase.CreateControlList()
        mData = New cデータ_包括的自立支援プログラム_ケアチェック表1(items, TBL_包括的自立支援プログラム_ケアチェック表1)
    End Sub

    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property PropData As Abstractデータ_アセスメント_包括的自立支援プログラム
        Get
            Return mData
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_アセスメントSelectList As ComboBox
        Get
            Return クライアントForm.cmbアセスメント作成日
        End Get
    End Property

End Class
