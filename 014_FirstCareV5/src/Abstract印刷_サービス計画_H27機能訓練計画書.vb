''' <summary>
''' Abstract print base for the H27 functional-training plan document. The constructor hands the
''' parent form, user key, target data and related-data key to the base class. It keeps the service
''' type, both plan strings, the title and the evaluation flag in fields that subclasses read
''' through protected read-only properties. Each subclass supplies the print dialog, which the base
''' class reaches through Dlg印刷_計画書関連_基本, and a factory for a data instance. Orientation and
''' document name are fixed values.
''' </summary>
Public MustInherit Class Abstract印刷_サービス計画_H27機能訓練計画書
  Inherits FirstCareV5.Abstract印刷_計画書関連_基本

  ''' <summary>
  ''' Same object the constructor passes to the base class as the print target; exposed to
  ''' subclasses as データ_機能訓練.
  ''' </summary>
  Private mData_機能訓練 As cデータ_提供サービス計画_H27機能訓練計画01_基本
  Private mデータ_利用者状況記録 As cデータ_提供サービス計画_H27機能訓練計画01_基本
  Private mサービス種類 As en.サービス種類

  Private m通所介護計画書 As String
  Private m機能訓練計画書 As String
  Private m機能訓練計画書タイトル As String
  ''' <summary>
  ''' Set from argIs評価 and readable only through Is機能訓練評価.
  ''' </summary>
  Private mIs評価 As Boolean
  Private mIs題名に介護予防をつける As Boolean

  ''' <summary>
  ''' Subclass-provided dialog. Dlg印刷_計画書関連_基本 returns it, so the base class works with the concrete
  ''' dialog.
  ''' </summary>
  Protected MustOverride ReadOnly Property Dlg印刷_H27機能訓練計画 As AbstractDlg印刷_計画書関連_基本
  Protected MustOverride Function Create印刷用_データ_基本情報インスタンス() As cデータ_提供サービス計画_H27機能訓練計画01_基本

  Public Sub New(ParentFom As Form _
                 , argFK_利用者 As String _
                 , argTargetデータ As cデータ_提供サービス計画_H27機能訓練計画01_基本 _
                 , argサービス種類 As en.サービス種類 _
                 , argKeyOf関連データ As Integer _
                 , arg通所介護計画書 As String _
                 , arg機能訓練計画書 As String _
                 , argタイトル As String _
                 , argIs評価 As Boolean _
                 )
    MyBase.New(ParentFom, argFK_利用者, argTargetデータ, argKeyOf関連データ)
    Me.mサービス種類 = argサービス種類
    Me.mData_機能訓練 = argTargetデータ
    Me.m通所介護計画書 = arg通所介護計画書
    Me.m機能訓練計画書 = arg機能訓練計画書
    Me.m機能訓練計画書タイトル = argタイトル
    Me.mIs評価 = argIs評価
  End Sub

  Protected Overrides ReadOnly Property Its印刷方向 As FCLib.en.印刷_方向
    Get
      Return FCLib.en.印刷_方向.プロパティ設定
    End Get
  End Property

  Protected Overrides ReadOnly Property Dlg印刷_計画書関連_基本 As AbstractDlg印刷_計画書関連_基本
    Get
      Return Me.Dlg印刷_H27機能訓練計画
    End Get
  End Property
  Protected ReadOnly Property データ_機能訓練 As cデータ_提供サービス計画_H27機能訓練計画01_基本
    Get
      Return mData_機能訓練
    End Get
  End Property
  Protected ReadOnly Property データ_利用者状況記録 As cデータ_提供サービス計画_H27機能訓練計画01_基本
    Get
      Return Me.mデータ_利用者状況記録
    End Get
  End Property

  Protected ReadOnly Property サービス種類 As en.サービス種類
    Get
      Return mサービス種類
    End Get
  End Property

  Protected ReadOnly Property 通所介護計画書 As String
    Get
      Return m通所介護計画書
    End Get
  End Property
  Protected ReadOnly Property 機能訓練計画書 As String
    Get
      Return m機能訓練計画書
    End Get
  End Property
  Protected ReadOnly Property 機能訓練計画書タイトル As String
    Get
      Return m機能訓練計画書タイトル
    End Get
  End Property
  Protected ReadOnly Property Is機能訓練評価 As Boolean
    Get
      Return mIs評価
    End Get
  End Property

  Protected ReadOnly Property Is題名に介護予防をつける As Boolean
    Get
      Return mIs題名に介護予防をつける
    End Get
  End Property

  Protected Overrides Sub doPrint各計画書毎の印刷(arg印刷データ As List(Of List(Of c印刷_Cell)))

  End Sub

  Protected Overrides Sub InvokeLoad時Controlセット()
    MyBase.InvokeLoad時Controlセット()

  End Sub

  Protected Overrides Sub InvokeDlg印刷Screen2Field()
    MyBase.InvokeDlg印刷Screen2Field()

    Dim DlgTarget = Dlg印刷_H27機能訓練計画

  End Sub

  ''' <summary>
  ''' Same name as the other two print classes here, so all three print under 提供サービス計画書.
  ''' </summary>
  Protected Overrides ReadOnly Property 印刷ドキュメント名 As String
    Get
      Return "提供サービス計画書"
    End Get
  End Property

End Class
