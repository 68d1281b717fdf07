''' <summary>
''' Data that is saved together with the 計画書 it belongs to: when a new 計画書 is made (or copied),
''' ExecuterOf計画書系_新規_複写_削除 makes an instance of each related record, hands it the parent's
''' keys and saves it in the same transaction.
''' </summary>
Public Interface Iデータ_計画書系_新規_複写_関連データ有
    Function Createデータインスタンス() As cデータ_基本
    Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本)
End Interface

''' <summary>
''' A 計画書 whose new/copy/delete is run by ExecuterOf計画書系_新規_複写_削除: it lists the related
''' records to create, copy or delete, and does its own extra work once the row is locked.
''' </summary>
Public Interface ITargetExecuterOf計画書系_新規_複写_削除
    Property IsRunning複写処理 As Boolean
    Sub Create新規作成時_関連データリストインスタンス(ByVal argList As List(Of cデータ_基本), ByVal adoObj As FCLib.cAdo)
    Sub Create削除時_関連データリストインスタンス(ByVal argList As List(Of cデータ_基本), ByVal adoObj As FCLib.cAdo)
    Sub Create複写作成時_関連データリストインスタンス(ByVal argList As List(Of cデータ_基本), ByVal adoObj As FCLib.cAdo)
    Function 新規作成時の処理AtSaveDataLocked(ByVal adoObj As FCLib.cAdo) As Boolean
End Interface

''' <summary>
''' Sheets of 居宅療養管理指導計画書: keyed records with a made-on date and a target month.
''' </summary>
Public Interface Iデータ_居宅療養管理指導計画書
    Inherits Iデータ_基本, Iデータ_基準系
End Interface

''' <summary>
''' Sheets of the visiting-nursing plan from the 指示書 on; the list screen shows each as one
''' combo entry built from the plan's 基本情報 and 指示書 lists.
''' </summary>
Public Interface Iデータ_提供サービス計画_訪問看護指示書以降
    Function GetCombodata(ByVal arrayデータ_基本情報() As cデータ_提供サービス計画書_基本情報_訪問看護, ByVal arrayデータ_指示書() As cデータ_提供サービス計画書_訪問看護指示書) As FCLib.cComboData
End Interface
