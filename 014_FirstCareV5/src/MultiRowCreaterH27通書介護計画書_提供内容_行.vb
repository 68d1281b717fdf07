' Defines the data classes and row-control creators for an H27-format day-care service plan. The
' base plan record owns one goal record and two child lists: provision-content rows and program
' rows, all linked by PK_通所介護計画書. On a new save the base record generates its key and plan number.
' LoadData_Ado, SaveData_Ado and DeleteData_Ado then carry that key to the goal record and both
' lists. When the shared copy flag is set and the copy-source plan has function-training plans,
' the executor and SaveData_Lock直後 also create renumbered function-training records. They also add
' a matching basic-info record.
Option Explicit On

Imports FCLib
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports Newtonsoft.Json

''' <summary>
''' Row creator for provision-content rows; each call of CreateInstance returns a new, separate row
''' control.
''' </summary>
Public Class MultiRowCreaterH27通書介護計画書_提供内容_行
	Inherits MultiRowCreater
	Public Overrides Function CreateInstance() As System.Windows.Forms.Control
		Return New My提供サービス計画_H27通書介護計画書_提供内容_行
	End Function

End Class
''' <summary>
''' Evaluation-row counterpart, built on H27MultiRowCreater through its H27CreateInstance hook.
''' </summary>
Public Class MultiRowCreaterH27通書介護計画書_提供内容_評価_行
	Inherits H27MultiRowCreater
	Public Overrides Function H27CreateInstance() As System.Windows.Forms.Control
		Return New My提供サービス計画_H27通書介護計画書_提供内容_評価_行
	End Function

End Class


#Region "T_サービス計画_提供_通所介護計画書_03_サービス提供内容"

''' <summary>
''' One provision-content row of a plan, numbered by サービス提供内容_No and tied to its parent by
''' PK_通所介護計画書.
''' </summary>
Public Class cデータ_提供サービス計画書_H27通所介護_サービス提供内容
	Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public PK_通所介護計画書 As String
    Public サービス提供内容_No As Integer

    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 開始年月日 As Date
    Public 終了年月日 As Date
    Public 目的とケアの提供方針_内容 As String
    Public 評価_実施 As String
    Public 評価_達成 As String
    Public 評価_効果満足度 As String

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画書_H27通所介護_サービス提供内容
    End Function

    ' 画面データを新規作成時に，関連データに移行
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        ' CType throws InvalidCastException if the parent is not the H27 base plan record, so only
        ' that record may be passed in.
        Dim tmp親 As cデータ_提供サービス計画書_H27通所介護計画書 = CType(ParentData, cデータ_提供サービス計画書_H27通所介護計画書)
        With tmp親
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名
        End With
    End Sub


    ''' <summary>
    ''' Declared Overloads rather than Overrides, so it is chosen only when called through this
    ''' class's type; it yields " T名=" followed by the table name.
    ''' </summary>
    Overloads Function ToString() As String
        Dim strRtn As String = ""
        strRtn &= " T名=" & TBL_NAME()
        Return strRtn
    End Function
    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_通所介護計画書H27_03_サービス提供内容"
    End Function
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    Public Sub New()
        ' A Nothing item list plus this class's own table name is the default path used by
        ' Createデータインスタンス.
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
		' These are the key column and the two fields copied from the parent record.
		Me.ModifyList("PK_通所介護計画書")
		Me.ModifyList("FK_利用者")
		Me.ModifyList("利用者_氏名")
	End Sub
End Class

#End Region

Public Class MultiRowCreaterH27通書介護計画書_プログラム_行
	Inherits MultiRowCreater
	Public Overrides Function CreateInstance() As System.Windows.Forms.Control
		Return New My提供サービス計画_H27通書介護計画書_プログラム_行
	End Function

End Class


#Region "T_サービス計画_提供_通所介護計画書_04_プログラム"

''' <summary>
''' One program row of a plan, numbered by プログラム_No and tied to its parent by PK_通所介護計画書.
''' </summary>
Public Class cデータ_提供サービス計画書_H27通所介護_プログラム
	Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public PK_通所介護計画書 As String
    Public プログラム_No As Integer

    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 予定時間 As String
    Public サービス内容 As String

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画書_H27通所介護_プログラム
    End Function

    ' 画面データを新規作成時に，関連データに移行
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        ' Same parent copy as the provision-content row; a parent of any other type makes the cast
        ' throw.
        Dim tmp親 As cデータ_提供サービス計画書_H27通所介護計画書 = CType(ParentData, cデータ_提供サービス計画書_H27通所介護計画書)
        With tmp親
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名
        End With
    End Sub


    Overloads Function ToString() As String
        Dim strRtn As String = ""
        strRtn &= " T名=" & TBL_NAME()
        Return strRtn
    End Function
    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_通所介護計画書H27_04_プログラム"
    End Function
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub
    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("PK_通所介護計画書")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
    End Sub
End Class

#End Region
#Region "02_利用目標_通所介護計画書H27"

''' <summary>
''' The single goal record of a plan, holding long- and short-term goal dates, text and achievement.
''' </summary>
Public Class cデータ_提供サービス計画書_H27通所介護_利用目標
	Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有

    Public PK_通所介護計画書 As String
    Public FK_利用者 As String
    Public 利用者_氏名 As String

    Public 長期目標_設定日 As Date
    Public 長期目標_達成予定日 As Date
    Public 長期目標_内容 As String
    Public 長期目標_目標達成度 As String

    Public 短期目標_設定日 As Date
    Public 短期目標_達成予定日 As Date
    Public 短期目標_内容 As String
    Public 短期目標_目標達成度 As String

    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画書_H27通所介護_利用目標
    End Function

    ' 画面データを新規作成時に，関連データに移行
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時
        Dim tmp親 As cデータ_提供サービス計画書_H27通所介護計画書 = CType(ParentData, cデータ_提供サービス計画書_H27通所介護計画書)
        With tmp親
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名
        End With
    End Sub

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_通所介護計画書H27_02_利用目標"
    End Function

    Public Sub New()
        Me.New(Nothing, TBL_NAME)
    End Sub

    Public Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Me.ModifyList("PK_通所介護計画書")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
    End Sub

    ''' <summary>削除処理
    ''' </summary>
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' A record with no 更新キー has never been stored, so there is nothing to remove and deletion
        ' counts as success.
        If String.IsNullOrEmpty(Me.更新キー) Then Return True

        'まず自身の保持しているデータ行を記録
        adoObj.GetRs_Update(Me.TBL_NAME, String.Format("更新キー = '{0}'", Me.更新キー))
        ' If no row with this 更新キー is found, it is already gone and the delete succeeds without
        ' calling the base.
        If adoObj.EOF Then Return True

        Return MyBase.DeleteData_Ado(adoObj)
    End Function

End Class

#End Region
#Region "T_サービス計画_提供_通所介護計画書H27_01_基本"

''' <summary>
''' データクラス群
''' </summary>
Public Class cデータ_提供サービス計画書_H27通所介護計画書
    Inherits cデータ_基本
    Implements Iデータ_計画書系_新規_複写_関連データ有,
                ITargetExecuterOf計画書系_新規_複写_削除
    ''' <summary>
    ''' Default constructor used by Createデータインスタンス; it goes through the full constructor, so the
    ''' key list, child objects and executor all exist.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, TBL_NAME)
        Me._利用目標データ = New cデータ_提供サービス計画書_H27通所介護_利用目標
        Me._提供内容データ = New cデータ_提供サービス計画書_H27通所介護_サービス提供内容
        Me._プログラムデータ = New cデータ_提供サービス計画書_H27通所介護_プログラム

    End Sub

    ''' <summary>コンストラクタ</summary>
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' The plan number is registered here in addition to the three columns that the child
        ' classes register.
        ModifyList("PK_通所介護計画書")
        ModifyList("計画書番号")
        ModifyList("FK_利用者")
        ModifyList("利用者_氏名")

        Me._利用目標データ = New cデータ_提供サービス計画書_H27通所介護_利用目標
        Me._提供内容データ = New cデータ_提供サービス計画書_H27通所介護_サービス提供内容
        Me._プログラムデータ = New cデータ_提供サービス計画書_H27通所介護_プログラム
        ' The provision-content list is created again here, replacing the instance made by the
        ' property initializer.
        mListデータ_提供内容 = New Listデータ_提供サービス計画_通所介護計画書H27_03_提供内容

        ' The executor receives this record as its target and drives the new/copy/delete
        ' related-data steps through this class's interface methods.
        Me.executor新規_複写 = New ExecuterOf計画書系_新規_複写_削除(Me)
    End Sub
    ''' <summary>
    ''' Copy-mode flag read by SaveData_Lock直後 and SaveData_Ado; it is reset only after a fully
    ''' successful SaveData_Ado.
    ''' </summary>
    Private is複写 As Boolean = False
    Property IsRunning複写処理() As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.IsRunning複写処理
        Set(value As Boolean)
            Me.is複写 = value
        End Set
        Get
            Return Me.is複写
        End Get
    End Property

    Public PK_通所介護計画書 As String

    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 計画書番号 As Integer
    Public 作成日 As Date
    Public 前回作成日 As Date
    Public 計画作成者 As String
    Public 共同作成者 As String
    Public 評価者 As String
    Public 共同評価者 As String


    Public 通所介護利用までの経緯 As String

    Public 本人の希望 As String
    Public 家族の希望 As String
    Public 障害老人の日常生活自立度 As String
    Public 認知症老人の日常生活自立度 As String

    Public 健康状態 As String
    Public ケアの上での医学的リスク_留意事項 As String

    Public 自宅での活動_参加の状況 As String
    Public 迎え As String
    Public 送り As String

    Public 特記事項 As String
    Public 実施後の変化 As String
    Public 再評価日 As Date

    Public FK_介護支援事業所 As String
    Public 介護支援専門員名称 As String
    Public 要介護度 As String

    Public 短期目標_設定日 As Date
    Public 短期目標_達成予定日 As Date

    Public Shared Function TBL_NAME() As String
        Return "T_サービス計画_提供_通所介護計画書H27_01_基本"
    End Function

#Region "関連データ"

    ''' <summary>
    ''' Each 削除 list is passed to DeleteData in SaveData_Ado before the matching live list is saved.
    ''' </summary>
    Public Property mListデータ_提供内容 As New Listデータ_提供サービス計画_通所介護計画書H27_03_提供内容
    Public Property mList削除データ_提供内容 As New Listデータ_提供サービス計画_通所介護計画書H27_03_提供内容

    Public Property mListデータ_プログラム As New Listデータ_提供サービス計画_通所介護計画書H27_04_プログラム
    Public Property mList削除データ_プログラム As New Listデータ_提供サービス計画_通所介護計画書H27_04_プログラム

#End Region

    Private _利用目標データ As cデータ_提供サービス計画書_H27通所介護_利用目標
    Private _提供内容データ As cデータ_提供サービス計画書_H27通所介護_サービス提供内容
    Private _プログラムデータ As cデータ_提供サービス計画書_H27通所介護_プログラム

    Public Property 利用目標データ As cデータ_提供サービス計画書_H27通所介護_利用目標
        Get
            Return _利用目標データ
        End Get
        Set(value As cデータ_提供サービス計画書_H27通所介護_利用目標)
            _利用目標データ = value
        End Set
    End Property
    Public Property 提供内容データ As cデータ_提供サービス計画書_H27通所介護_サービス提供内容
        Get
            Return _提供内容データ
        End Get
        Set(value As cデータ_提供サービス計画書_H27通所介護_サービス提供内容)
            _提供内容データ = value
        End Set
    End Property
    Public Property プログラムデータ As cデータ_提供サービス計画書_H27通所介護_プログラム
        Get
            Return _プログラムデータ
        End Get
        Set(value As cデータ_提供サービス計画書_H27通所介護_プログラム)
            _プログラムデータ = value
        End Set
    End Property

    ''' <summary>
    ''' Shared by all instances: the copy-source plan key and the copy flag live at class level, not
    ''' per record.
    ''' </summary>
    Private Shared _コピー元_通所介護計画書番号 As String = ""
    Private Shared _isCopyH27通所介護計画書 As Boolean = False

#Region "重要項目属性の変更をともなう変更の伝播"

    Public Shared Property コピー元_通所介護計画書番号 As String
        Get
            Return _コピー元_通所介護計画書番号
        End Get
        Set(value As String)
            _コピー元_通所介護計画書番号 = value
        End Set
    End Property

    Public Shared Property isCopyH27通所介護計画書 As Boolean
        Get
            Return _isCopyH27通所介護計画書
        End Get
        Set(value As Boolean)
            _isCopyH27通所介護計画書 = value
        End Set
    End Property
#End Region
    Public Function Createデータインスタンス() As cデータ_基本 Implements Iデータ_計画書系_新規_複写_関連データ有.Createデータインスタンス
        Return New cデータ_提供サービス計画書_H27通所介護計画書
    End Function

    ' 画面データを新規作成時に，関連データに移行
    Public Sub SetParamaterTo関連データAt新規作成時(ByVal ParentData As cデータ_基本) Implements Iデータ_計画書系_新規_複写_関連データ有.SetParamaterTo関連データAt新規作成時

        Dim tmp親 As cデータ_提供サービス計画書_H27通所介護計画書 = CType(ParentData, cデータ_提供サービス計画書_H27通所介護計画書)

        With tmp親
            Me.FK_利用者 = .FK_利用者
            Me.利用者_氏名 = .利用者_氏名
        End With

    End Sub

#Region "新規作成後時処理Implementation-ITargetExecuterOf計画書系_新規時処理-通常はオーバーライドパターンを採用する"
    Public Overridable Function 新規作成時の処理AtSaveDataLocked(adoObj As cAdo) As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.新規作成時の処理AtSaveDataLocked
        Return True
    End Function

#End Region

    Protected Property executor新規_複写() As ExecuterOf計画書系_新規_複写_削除

    ''' <summary>
    ''' 新規作成時に取得しておく関連データに生成結果として，機能訓練計画書_新規_複写追加
    ''' </summary>
    ''' <param name="argList">新規作成時取得データ</param>
    ''' <remarks>
    ''' cデータ_提供サービス計画_H27機能訓練計画01_基本.new時に生成された項目
    ''' デフォルト値を設定することして，基本的に作成ロジックは記載する必要はない．
    ''' </remarks>
    Public Overridable Sub Create関連データリストインスタンスExtracted(argList As List(Of cデータ_基本))
        Dim adoObj As cAdo = fc.AdoObj_Seq
        Dim 関連データ_基本 As cデータ_提供サービス計画_H27機能訓練計画01_基本
        Dim 関連データ_目標 As cデータ_提供サービス計画_H27機能訓練計画03_目標
        Dim 関連データ_詳細 As cデータ_提供サービス計画_H27機能訓練計画02_詳細
        Dim FK_通所介護計画書 As Integer
        ' Looks up the newest function-training basic record made under the copy-source plan; if
        ' none is found the key is 0.
        FK_通所介護計画書 = Get_最新PK機能訓練計画書基本_通所介護計画書指定(AdoObj:=adoObj, FK_利用者:=Me.FK_利用者, PK_通所介護計画書:=Me._コピー元_通所介護計画書番号)
        ' Both filters quote a numeric key as text; the basic filter matches the record's own key,
        ' while the detail and goal filters match their foreign key to it.
        Dim whereClause_基本 As String = String.Format("[FK_利用者] = '{0}' And [PK_機能訓練計画書_基本] ='{1}'", SqlEscape(Me.FK_利用者), FK_通所介護計画書)
        Dim whereClause_詳細_目標 As String = String.Format("[FK_利用者] = '{0}' And [FK_機能訓練計画書_基本] ='{1}'", SqlEscape(Me.FK_利用者), FK_通所介護計画書)
        関連データ_基本 = New cデータ_提供サービス計画_H27機能訓練計画01_基本
        関連データ_基本.SQL_Find = whereClause_基本
        関連データ_詳細 = New cデータ_提供サービス計画_H27機能訓練計画02_詳細
        関連データ_詳細.SQL_Find = whereClause_詳細_目標
        関連データ_目標 = New cデータ_提供サービス計画_H27機能訓練計画03_目標
        関連データ_目標.SQL_Find = whereClause_詳細_目標
        ' The basic record is added first, so code that walks this list can assign the basic key
        ' before handling details and goals.
        argList.Add(関連データ_基本)
        argList.Add(関連データ_詳細)
        argList.Add(関連データ_目標)
    End Sub

    ''' <summary>
    ''' New, delete and copy all collect the same three function-training queries for the
    ''' copy-source plan.
    ''' </summary>
    Public Overridable Sub Create新規作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create新規作成時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub
    Public Overridable Sub Create削除時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create削除時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub
    Public Overridable Sub Create複写作成時_関連データリストインスタンス(argList As List(Of cデータ_基本), adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create複写作成時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub

    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        Dim leb_登録完了 As Boolean
        ' If the base lock step fails, none of the key generation or copy work runs.
        If MyBase.SaveData_Lock直後(adoObj, isNew) = False Then
            Return False
        End If
        If isNew Then
            ' Both calls query the current maximum plan number for this user plus one, so the
            ' key's leading number and 計画書番号 normally match. For example, with a maximum of 4 both
            ' use 5.
            PK_通所介護計画書 = GetPK通所介護計画書(adoObj, mFirstCare_共通情報.Selected利用者Key)
            計画書番号 = Get計画書番号(adoObj, mFirstCare_共通情報.Selected利用者Key, True)

        End If
        ' Related records are created only in copy mode and only when the source plan has at least
        ' one live function-training plan.
        If Me.IsRunning複写処理 Then
            If Me.IsExist_機能訓練計画書_通所介護計画書指定(adoObj, Me.FK_利用者, Me._コピー元_通所介護計画書番号) Then
                Dim 機能訓練01_PK As Integer = 0
                Dim 機能訓練01_計画書番号_通所介護 As Integer = 0
                Dim 機能訓練01_計画基準 As Integer = 0

                Dim 作成日 As Date
                Dim 詳細_PK As Integer = 0
                Dim 目標_PK As Integer = 0
                ' The executor fills List新規作成時関連データ, whose records are renumbered below.
                executor新規_複写.SaveData_Lock直後(adoObj, isNew)
                Dim db関連データ_機能訓練計画_基本 As cデータ_提供サービス計画_H27機能訓練計画01_基本
                For Each 関連データ As cデータ_基本 In executor新規_複写.List新規作成時関連データ
                    If (TypeOf 関連データ Is cデータ_提供サービス計画_H27機能訓練計画01_基本) Then
                        ' All new keys and the basic-info plan base number are fetched here, while
                        ' handling the basic record. The detail and goal branches below depend on
                        ' the basic key set here.
                        db関連データ_機能訓練計画_基本 = 関連データ
                        機能訓練01_PK = cデータ_提供サービス計画_H27機能訓練計画01_基本.get_max_PK_機能訓練計画書_基本(adoObj)
                        機能訓練01_計画書番号_通所介護 = cデータ_提供サービス計画_H27機能訓練計画01_基本.Get_計画書番号_通所介護計画書指定(adoObj, Me.PK_通所介護計画書, Me.FK_利用者)
                        作成日 = Abstract画面_基本_H27機能訓練計画書関連.Get機能訓練計画書_前回作成日(adoObj, mFirstCare_共通情報.Selected利用者Key, Me._コピー元_通所介護計画書番号)
                        詳細_PK = cデータ_提供サービス計画_H27機能訓練計画02_詳細.get_max_PK_機能訓練計画書_詳細(adoObj)
                        目標_PK = cデータ_提供サービス計画_H27機能訓練計画03_目標.get_max_PK_機能訓練計画書_目標(adoObj)
                        機能訓練01_計画基準 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_基本情報", "PK_計画基準", True, "")

                        ' The copied function-training plan is re-pointed to the new day-care plan
                        ' and marked as H27 format.
                        db関連データ_機能訓練計画_基本.FK_通所介護計画書 = Me.PK_通所介護計画書
                        db関連データ_機能訓練計画_基本.PK_機能訓練計画書_基本 = 機能訓練01_PK
                        db関連データ_機能訓練計画_基本.計画書番号 = 機能訓練01_計画書番号_通所介護
                        db関連データ_機能訓練計画_基本.FK_計画基準 = 機能訓練01_計画基準
                        db関連データ_機能訓練計画_基本.前回作成日 = 作成日
                        db関連データ_機能訓練計画_基本.H27フォーマット = "1"
                    End If
                    If (TypeOf 関連データ Is cデータ_提供サービス計画_H27機能訓練計画02_詳細) Then
                        ' Details receive consecutive keys from the fetched start value. For
                        ' example, a start of 10 and two details give 10 and 11, both pointing to
                        ' 機能訓練01_PK.
                        CType(関連データ, cデータ_提供サービス計画_H27機能訓練計画02_詳細).PK_機能訓練計画書_詳細 = 詳細_PK
                        詳細_PK = 詳細_PK + 1
                        CType(関連データ, cデータ_提供サービス計画_H27機能訓練計画02_詳細).FK_機能訓練計画書_基本 = 機能訓練01_PK
                    End If
                    If (TypeOf 関連データ Is cデータ_提供サービス計画_H27機能訓練計画03_目標) Then
                        ' Goals are numbered the same way as details, from their own start value.
                        CType(関連データ, cデータ_提供サービス計画_H27機能訓練計画03_目標).PK_機能訓練計画書_目標 = 目標_PK
                        目標_PK = 目標_PK + 1
                        CType(関連データ, cデータ_提供サービス計画_H27機能訓練計画03_目標).FK_機能訓練計画書_基本 = 機能訓練01_PK
                    End If
                Next
                ' A basic-info record for the new plan base number, typed as day care, accompanies
                ' the copied function-training plan.
                Dim d次データ As New cデータ_提供サービス計画書_基本
                d次データ.PK_計画基準 = 機能訓練01_計画基準
                d次データ.計画書番号 = 機能訓練01_計画書番号_通所介護
                d次データ.サービス区分 = en.サービス種類.通所介護
                d次データ.FK_利用者 = Me.FK_利用者
                d次データ.利用者_氏名 = Me.利用者_氏名
                d次データ.H27フォーマット = "1"

                ' Selects the live basic-info row for that base number on adoObj just before the
                ' save uses the same object.
                adoObj.GetRs_Update("T_サービス計画_提供_基本情報", String.Format("[PK_計画基準] = '{0}' AND [レコード削除情報] IS NULL", 機能訓練01_計画基準))
                leb_登録完了 = d次データ.SaveData_Ado(adoObj, isNew)
            End If
        End If
        ' Returns True whenever the base lock step succeeds; the outcome of the copy branch does
        ' not change the result.
        Return True
    End Function

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    Private Function SqlIs関連レコード() As String
        ' Filter for rows of this plan that carry no deletion mark; quotes in the key are escaped.
        Return String.Format("[PK_通所介護計画書] = '{0}' AND [レコード削除情報] IS NULL", SqlEscape(Me.PK_通所介護計画書))
    End Function

    Private Shared Function SqlEscape(ByVal value As String) As String
        ' Doubling single quotes keeps the value inside its SQL literal, for example O'Neil
        ' becomes O''Neil; Nothing is returned unchanged.
        If value Is Nothing Then Return Nothing
        Return value.Replace("'", "''")
    End Function

    Public Overrides Sub ClearData()
        ' Both live lists and both deletion lists are emptied before the base clear, so no rows
        ' from a previous plan remain.
        Me.mListデータ_提供内容.Clear()
        Me.mList削除データ_提供内容.Clear()
        Me.mListデータ_プログラム.Clear()
        Me.mList削除データ_プログラム.Clear()
        MyBase.ClearData()
    End Sub


    Public Overrides Function LoadData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        Dim leb_登録完了 As Boolean = MyBase.LoadData_Ado(adoObj)
        ' Opens this plan's goal row on adoObj right before the goal record loads through the same
        ' object.
        adoObj.GetRs_SelectAll("T_サービス計画_提供_通所介護計画書H27_02_利用目標",
            Me.SqlIs関連レコード, "")
        Dim leb_プログラム As Boolean
        Dim leb_利用目標 As Boolean = Me._利用目標データ.LoadData_Ado(adoObj)
        Me.mListデータ_提供内容.Clear()
        Me.mList削除データ_提供内容.Clear()
        ' The third argument names the number column, so rows come back ordered by their row
        ' number.
        Dim leb_提供内容 As Boolean = Me.mListデータ_提供内容.LoadData(adoObj, Me.SqlIs関連レコード, "サービス提供内容_No")
        ' Resets the shared selected evaluation-row index, because the rows it pointed at were
        ' just replaced.
        c提供サービス計画書_H27通所介護計画書評価.提供内容評価行_選択番号 = 0

        Me.mListデータ_プログラム.Clear()
        Me.mList削除データ_プログラム.Clear()
        leb_プログラム = Me.mListデータ_プログラム.LoadData(adoObj, Me.SqlIs関連レコード, "プログラム_No")
        ' Non-short-circuit And: every load runs, and the result is True only if all four
        ' succeeded.
        Return leb_登録完了 And leb_利用目標 And leb_提供内容 And leb_プログラム
    End Function

    ''' <summary>データの保存  関連データがある場合はオーバーライドするとよい</summary>
    ''' <param name="adoObj">呼び出し元で作成されたadoオブジェクト</param>
    ''' <param name="isNew">新規作成かを指定</param>
    ''' <returns>成否</returns>
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        Dim leb_登録完了 As Boolean = MyBase.SaveData_Ado(adoObj, isNew)

        ' The goal record receives the parent's user and key before it is saved, so it must follow
        ' the base save that may have set the key.
        Me._利用目標データ.FK_利用者 = Me.FK_利用者
        Me._利用目標データ.利用者_氏名 = Me.利用者_氏名
        Me._利用目標データ.PK_通所介護計画書 = Me.PK_通所介護計画書

        ' Opens the existing goal row of this plan on adoObj for the goal record's save.
        adoObj.GetRs_Update("T_サービス計画_提供_通所介護計画書H27_02_利用目標",
            Me.SqlIs関連レコード)
        Dim leb_プログラム As Boolean
        Dim leb_利用目標 As Boolean = Me._利用目標データ.SaveData_Ado(adoObj, isNew)

        ' Despite its name, this holds success: True only if the deletions and the save of the
        ' provision-content lists both returned True.
        Dim isSaveError As Boolean = False

        mListデータ_提供内容.PK_通所介護計画書 = PK_通所介護計画書
        mListデータ_提供内容.FK_利用者 = FK_利用者
        mListデータ_提供内容.利用者_氏名 = 利用者_氏名
        mList削除データ_提供内容.PK_通所介護計画書 = PK_通所介護計画書
        ' The lists receive the shared copy flag, so they can treat a copied plan's rows
        ' accordingly.
        mListデータ_提供内容.IsCopy = cデータ_提供サービス計画書_H27通所介護計画書._isCopyH27通所介護計画書
        mList削除データ_提供内容.IsCopy = cデータ_提供サービス計画書_H27通所介護計画書._isCopyH27通所介護計画書
        ' Deletions run before saves, so removed rows are dropped before the remaining rows are
        ' written.
        isSaveError = mList削除データ_提供内容.DeleteData(adoObj)
        isSaveError = isSaveError And mListデータ_提供内容.SaveData(adoObj)

        leb_プログラム = False
        mListデータ_プログラム.PK_通所介護計画書 = PK_通所介護計画書
        mListデータ_プログラム.FK_利用者 = FK_利用者
        mListデータ_プログラム.利用者_氏名 = 利用者_氏名
        mList削除データ_プログラム.PK_通所介護計画書 = PK_通所介護計画書
        mListデータ_プログラム.IsCopy = cデータ_提供サービス計画書_H27通所介護計画書._isCopyH27通所介護計画書
        mList削除データ_プログラム.IsCopy = cデータ_提供サービス計画書_H27通所介護計画書._isCopyH27通所介護計画書
        leb_プログラム = mList削除データ_プログラム.DeleteData(adoObj)
        leb_プログラム = leb_プログラム And mListデータ_プログラム.SaveData(adoObj)

        ' The copy-mode check and the executor save use a separate connection object taken from
        ' fc.AdoObj_Seq, not adoObj.
        Dim adoObj2 As cAdo = fc.AdoObj_Seq
        If Me.IsRunning複写処理 Then
            If Me.IsExist_機能訓練計画書_通所介護計画書指定(adoObj2, Me.FK_利用者, Me._コピー元_通所介護計画書番号) Then
                executor新規_複写.SaveData_Ado(adoObj2, isNew)
            End If
        End If
        ' Every part runs regardless of earlier failures; only when all four succeed are the cache
        ' updated and the copy flags cleared. After a failure, copy mode stays on.
        If (leb_登録完了 And
            leb_利用目標 And
            isSaveError And
            leb_プログラム) Then

            mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)
            Me.IsRunning複写処理 = False
            cデータ_提供サービス計画書_H27通所介護計画書.isCopyH27通所介護計画書 = False
            Return True
        End If
        Return False
    End Function

    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' The deletion lists receive the key, although the delete below runs on the live lists.
        Me.mList削除データ_提供内容.PK_通所介護計画書 = Me.PK_通所介護計画書
        Me.mList削除データ_プログラム.PK_通所介護計画書 = Me.PK_通所介護計画書
        ' VB's And does not short-circuit, so the base row, goal row, program rows and
        ' provision-content rows are all deleted even if an earlier step returns False.
        If MyBase.DeleteData_Ado(adoObj) And
            _利用目標データ.DeleteData_Ado(adoObj) And
            mListデータ_プログラム.DeleteData(adoObj) And
            mListデータ_提供内容.DeleteData(adoObj) Then

            mCashManager.Update管理情報_利用者基本(adoObj, mFirstCare_共通情報.Selected利用者Key, False)

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>通所介護計画書指定で機能訓練計画書が存在するときTrue</summary>
    ''' <param name="adoObj">ADOオブジェクト</param>
    ''' <param name="pFK_利用者">FK_利用者の文字列</param>
    ''' <param name="pFK_通所介護計画書">通所介護計画書番号</param>
    ''' <returns>存在の成否</returns>
    Private Function IsExist_機能訓練計画書_通所介護計画書指定(adoObj As cAdo, pFK_利用者 As String, pFK_通所介護計画書 As String) As Boolean
        Dim 規定数 As Integer = 0
        Dim ret As Boolean = False
        規定数 = adoObj.GetRs_SelectCount(cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME, String.Format("FK_通所介護計画書 = '{0}' AND FK_利用者 = '{1}' AND レコード削除情報 IS NULL", SqlEscape(pFK_通所介護計画書), SqlEscape(pFK_利用者)), "", False)
        If (規定数 > 0) Then ret = True

        Return ret
    End Function

    ''' <summary>通所介護計画書指定で最新計画書の作成日を返す
    ''' </summary>
    ''' <param name="adoObj">ADOオブジェクト</param>
    ''' <param name="FK_利用者">FK_利用者の文字列</param>
    ''' <param name="PK_通所介護計画書">通所介護計画書番号</param>
    ''' <returns>最新の作成日</returns>
    Private Function Get_最新作成日_通所介護計画書指定(adoObj As cAdo, FK_利用者 As String, PK_通所介護計画書 As String) As Date
        Dim retStr As String = ""
        ' With no matching rows, MAX yields an empty string and the result stays at Date's default
        ' value.
        Dim ret As Date = Nothing
        adoObj.GetRs(String.Format("SELECT MAX([作成日]) AS [LATEST] FROM [{0}] WHERE レコード削除情報 Is NULL AND [FK_利用者] = '{1}' AND [FK_通所介護計画書] = '{2}'", cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME, SqlEscape(FK_利用者), SqlEscape(PK_通所介護計画書)))
        retStr = adoObj.GetString("LATEST")
        If retStr <> "" Then
            ret = DateJp.Parse(retStr)
        End If
        Return ret
    End Function

    ''' <summary>通所介護計画書指定で最新計画書を探す
    ''' </summary>
    ''' <param name="adoObj">ADOオブジェクト</param>
    ''' <param name="FK_利用者">FK_利用者の文字列</param>
    ''' <param name="PK_通所介護計画書">通所介護計画書番号</param>
    ''' <returns>最新の機能訓練計画書基本情報のPK_機能訓練計画書_基本</returns>
    Private Function Get_最新PK機能訓練計画書基本_通所介護計画書指定(adoObj As cAdo, FK_利用者 As String, PK_通所介護計画書 As String) As Integer
        Dim retStr As String = ""
        Dim ret As Integer = Nothing
        Dim 作成日 As Date = Nothing

        作成日 = Get_最新作成日_通所介護計画書指定(adoObj, FK_利用者, PK_通所介護計画書)
        ' Among records under the plan whose 作成日 equals the latest date, takes the highest key; if
        ' there are none the result is 0.
        adoObj.GetRs(String.Format("SELECT MAX([PK_機能訓練計画書_基本]) AS [PKMAX] FROM [{0}] WHERE [FK_利用者] = '{1}' AND [作成日] = '{2}' AND [FK_通所介護計画書] = '{3}'", cデータ_提供サービス計画_H27機能訓練計画01_基本.TBL_NAME, SqlEscape(FK_利用者), 作成日, SqlEscape(PK_通所介護計画書)))
        retStr = adoObj.GetString("PKMAX")
        If retStr <> "" Then
            ret = Integer.Parse(retStr)
        End If
        Return ret

    End Function

    ''' <summary>次の計画書を生成する
    ''' </summary>
    Private Function GetPK通所介護計画書(ByVal adoObj As FCLib.cAdo, ByVal pFK_利用者 As String) As String

        Dim strUniqueNumber As String
        strUniqueNumber = SetUniqueNumberForPK通所介護計画書()

        Dim 次の計画書番号 As Integer = Get計画書番号(adoObj, pFK_利用者, True)

        ' The key has the form number_timestamp_userkey, with "KY" removed from the user key. For
        ' example, number 3 and key KY0012 give "3_<timestamp>_0012".
        Return 次の計画書番号.ToString & "_" & strUniqueNumber & "_" & pFK_利用者.Replace("KY", "")
    End Function

    Private Function SetUniqueNumberForPK通所介護計画書() As String
        Dim dNow As Date = Date.Now
        ' Milliseconds are appended without padding, so 5 ms adds one digit and 123 ms adds three.
        Return dNow.ToString("yyyyMMddHHmmss") & dNow.Millisecond
    End Function

    ''' <summary>最大計画書番号を返す</summary>
    Private Function Get計画書番号(ByVal adoObj As FCLib.cAdo, ByVal pFK_利用者 As String, Optional ByVal DB登録用番号 As Boolean = False) As Integer
        Dim max計画書番号Str As String
        Dim max計画書番号 As Integer = 0

        ' Only live plans of this user count toward the maximum.
        Dim mySql As String = "SELECT MAX(計画書番号) AS [MAX] FROM T_サービス計画_提供_通所介護計画書H27_01_基本 WHERE " &
        String.Format("FK_利用者 = '{0}' AND レコード削除情報 IS NULL", SqlEscape(pFK_利用者))
        adoObj.GetRs(mySql)
        max計画書番号Str = adoObj.GetString("MAX")
        ' With no plans yet, MAX returns an empty string and the maximum stays 0.
        If max計画書番号Str <> "" Then
            max計画書番号 = Integer.Parse(max計画書番号Str)

        End If
        ' With DB登録用番号 set, the next free number is returned: 0 becomes 1, and 4 becomes 5.
        If DB登録用番号 Then
            max計画書番号 = max計画書番号 + 1
        End If
        Return max計画書番号
    End Function
End Class

#End Region
