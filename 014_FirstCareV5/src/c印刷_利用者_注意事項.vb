Imports FCLib

''' <summary>
''' Prints the 注意事項 of one user (cデータ_利用者_注意事項.Print注意事項, its rows as loaded on the
''' screen). Written for c利用者_注意事項 in the pattern of c印刷_利用者情報_認定調査票_実行メソッド.
''' </summary>
Public Class c印刷_利用者_注意事項
    Inherits Abstract印刷
    Implements I印刷_計画書系_基本

    Private mデータ_注意事項 As cデータ_利用者_注意事項

    Public Sub New(argデータ_注意事項 As cデータ_利用者_注意事項)
        mデータ_注意事項 = argデータ_注意事項
    End Sub

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))
        mデータ_注意事項.Print注意事項(1, arg印刷データ)
    End Sub

    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "注意事項"
        End Get
    End Property

    Public Shadows Sub DoPrint() Implements I印刷_計画書系_基本.DoPrint
        MyBase.DoPrint()
    End Sub

    Public Event Loaded印刷ダイアログ As I印刷_計画書系_基本.Loaded印刷ダイアログEventHandler Implements I印刷_計画書系_基本.Loaded印刷ダイアログ
End Class
