''' <summary>
''' 吹き出しNo.03(医療訪問看護)のフォーム制御
''' </summary>
Public Class c吹き出し_月間_03_医療訪問看護_H30
    Inherits c吹き出し_月間_03_医療訪問看護
    ''' <summary>
    ''' Adds no state of its own. The medical billing info and the two schedule lists are optional
    ''' and default to Nothing, so callers may pass only the first seven arguments.
    ''' </summary>
    Public Sub New(ByRef iスケジュールデータ As c月間スケジュール13_訪問看護, ByRef riyosyaInf As c請求_利用者情報, ByRef i提供票_日付リスト() As Boolean, ByVal i中山間地域事業所リスト As List(Of String), ByVal i中山間地域利用者リスト As List(Of String), ByVal i初回加算事業所リスト As List(Of String), ByVal iスケジュール内全事業所リスト As List(Of String), Optional ByVal i医療_請求_利用者情報 As c医療_請求_利用者情報 = Nothing, Optional ByVal i月間スケジュール_リスト As List(Of c月間DB_データ) = Nothing, Optional ByVal i週間スケジュール_リスト As List(Of c週間DB_データ) = Nothing)
        ' Forwards every argument unchanged and in the same order to the base constructor, so all
        ' setup for this class happens there.
        MyBase.New(iスケジュールデータ, riyosyaInf, i提供票_日付リスト, i中山間地域事業所リスト, i中山間地域利用者リスト, i初回加算事業所リスト, iスケジュール内全事業所リスト, i医療_請求_利用者情報, i月間スケジュール_リスト, i週間スケジュール_リスト)
    End Sub

    ''' <summary>
    ''' フォームインスタンス生成
    ''' </summary>
    Protected Overrides Function createFormInstance() As f吹き出し_03_医療訪問看護
        ' Each call builds a new, separate form object rather than reusing one. The overrides
        ' after this have empty bodies, so any call that reaches them on this class returns
        ' without doing anything.
        Return New f吹き出し_03_医療訪問看護()
    End Function

    ''' <summary>
    ''' 療養費区分コンボボックス変更時処理
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub extractChanged療養費区分ComboBox()
    End Sub

    ''' <summary>
    ''' InvokeScreen2Dataによるデータセット
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub extractInvokeScreen2Data()
    End Sub

    ''' <summary>
    ''' クライアントフォーム_値変更イベント(医療)
    ''' </summary>
    Protected Overrides Sub extractクライアントForm_Value_Changed_医療(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' 初期表示処理()
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub extract初期表示処理(ByVal arg事業所情報 As cCashJigyosyo)
    End Sub

    ''' <summary>
    ''' 事業所体制加算と異なる値設定の場合に警告文表示
    ''' </summary>
    Protected Overrides Sub extractShowAlert事業所体制加算と異なる値設定(ByVal sender As Object)
    End Sub
End Class
