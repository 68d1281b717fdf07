''' <summary>
''' Binds the family-situation assessment screen to its table. The constructor creates the form,
''' runs the base handler wiring, and builds the control list once; it then passes that list to
''' SetContextMenu and to the data object. The class adds no handlers or combo lists of its own.
''' </summary>
Public Class cガイドライン02_家族状況
    Inherits Abstractアセスメント_ガイドライン

    Private WithEvents クライアントForm As fガイドライン02_家族状況
    Public Overrides Sub クライアントForm_Nothing()
        クライアントForm = Nothing
    End Sub

    Public Overrides ReadOnly Property 画面_クライアントForm As Form
        Get
            Return クライアントForm
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_利用者パネル As My利用者パネル
        Get
            Return クライアントForm.My利用者パネル1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_ガイドラインボタン As Myガイドラインボタン
        Get
            Return クライアントForm.Myガイドラインボタン1
        End Get
    End Property

    Public Overrides ReadOnly Property 画面_アセスメントSelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmbアセスメント作成日
        End Get
    End Property
    Public Overrides ReadOnly Property 画面_認定調査SelectList As System.Windows.Forms.ComboBox
        Get
            Return クライアントForm.cmb認定調査実施日
        End Get
    End Property
    Public Const DB_TBL_NAME As String = "T_アセスメント_ガイドライン02_家族状況"

    ''' <summary>
    ''' The order matters: the form exists before AddHandler_Sub dereferences it, and mData is set
    ''' last.
    ''' </summary>
    Sub New()

        クライアントForm = New fガイドライン02_家族状況

        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim items = MyBase.CreateControlList

        SetContextMenu(DB_TBL_NAME, items, "")
        mData = New cデータ_ガイドライン02_家族状況(items, DB_TBL_NAME)
    End Sub

    Private mData As cデータ_ガイドライン02_家族状況
    Public Overrides ReadOnly Property PropData As Abstractデータ_アセスメント_ガイドライン
        Get
            Return mData
        End Get
    End Property

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

End Class
