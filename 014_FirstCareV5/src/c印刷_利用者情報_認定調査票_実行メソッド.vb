' Adapts the Abstract印刷 base to one cデータ_利用者情報_認定調査票 object, which fills the print cells. The
' class supplies portrait orientation and the document name.
Imports FCLib

Public Class c印刷_利用者情報_認定調査票_実行メソッド
    Inherits Abstract印刷
    Implements I印刷_計画書系_基本
    Private mデータ_認定調査票 As cデータ_利用者情報_認定調査票


    Public Sub New(argデータ_認定調査 As cデータ_利用者情報_認定調査票)
        Me.mデータ_認定調査票 = argデータ_認定調査
    End Sub

    Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

        ' The base class supplies the rows of cells, and the held object fills them.
        Me.mデータ_認定調査票.PrintData(arg印刷データ)
    End Sub

    Protected Overrides ReadOnly Property Its印刷方向 As en.印刷_方向
        Get
            Return en.印刷_方向.縦
        End Get
    End Property

    Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
        Get
            Return "認定調査票"
        End Get
    End Property

    ''' <summary>
    ''' Shadows hides the base DoPrint so the interface can bind to it, then passes straight through
    ''' to that base DoPrint.
    ''' </summary>
    Public Shadows Sub DoPrint() Implements I印刷_計画書系_基本.DoPrint
        MyBase.DoPrint()
    End Sub

    Public Event Loaded印刷ダイアログ As I印刷_計画書系_基本.Loaded印刷ダイアログEventHandler Implements I印刷_計画書系_基本.Loaded印刷ダイアログ
End Class
