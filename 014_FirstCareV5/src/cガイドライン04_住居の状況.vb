' Binds the housing-situation assessment screen to its table. The constructor creates the form,
' wires the base handlers, and builds the control list once; it then gives that list to
' SetContextMenu and to the data object. One room-status combo is filled with numeric choices.
Option Explicit On

Public Class cガイドライン04_住居の状況
    Inherits Abstractアセスメント_ガイドライン
    Private WithEvents クライアントForm As fガイドライン04_住居の状況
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
    Public Const DB_TBL_NAME As String = "T_アセスメント_ガイドライン04_住居の状況"

    ''' <summary>
    ''' The form must exist before AddHandler_Sub, and mData is assigned last.
    ''' </summary>
    Sub New()

        クライアントForm = New fガイドライン04_住居の状況

        AddHandler_Sub()
        Run.クライアントForm = クライアントForm
        Run.クライアントFormLoadCompeted = True

        Dim items = MyBase.CreateControlList

        SetContextMenu(DB_TBL_NAME, items, "")
        mData = New cデータ_ガイドライン04_住居の状況(items, DB_TBL_NAME)
    End Sub

    Private mData As cデータ_ガイドライン04_住居の状況
    Public Overrides ReadOnly Property PropData As Abstractデータ_アセスメント_ガイドライン
        Get
            Return mData
        End Get
    End Property

    Public Overrides Function 選択タブとカテゴリ別_共通リスト表示() As en.XXリスト表示
        Return en.XXリスト表示.利用者情報リスト
    End Function

    ''' <summary>
    ''' A Tag containing "c04居室等の状況_イ_コンボ" gets eight items, 3 to 10 inclusive, each with the same
    ''' display text and key. Any other combo keeps what the base filled in.
    ''' </summary>
    Public Overrides Sub bcInitCombo(combo As ComboBox)
        MyBase.bcInitCombo(combo)

        If combo Is Nothing OrElse combo.Tag Is Nothing Then Exit Sub

        ' The Tag object is implicitly converted to String; the Nothing check above guards this
        ' conversion.
        Dim tag As String = combo.Tag
        Dim Name As String = combo.Name

        '-----------------------------------------------
        With combo
            If InStr(tag, "c04居室等の状況_イ_コンボ") > 0 Then
                .Items.Clear()
                For i As Integer = 3 To 10
                    .Items.Add(New FCLib.cComboData(i.ToString, i.ToString))
                Next
            End If

        End With
    End Sub
End Class
