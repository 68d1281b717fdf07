' Adapts one stored record from an external linked system into a care-record entry that the shared
' care-record list can sort, label, print and show. Staff names, user kana and job types are read
' through mCashManager by key when the matching property is read. The body text comes from pairing
' each entry of _pDic独自項目名 with one of the thirty 独自項目 fields. The caller must set that dictionary
' and _p連携システム名, because nothing in this class assigns them.
Imports FirstCareV5.FCLib

Public Class cデータ_連携情報
  Inherits cデータ_基本
  Implements Iデータ_ケア記録

  ''' <summary>
  ''' The public fields below are the record's columns; the constructor passes each one by name to
  ''' the base class.
  ''' </summary>
  Public 連携先ID As String
  Public 連携ファイルID As String
  Public 連携ファイルSUBID As String
  Public PK_利用者 As String
  Public 記録日時 As DateTime
  Public 職員コード As String
  Public 独自項目_01 As String
  Public 独自項目_02 As String
  Public 独自項目_03 As String
  Public 独自項目_04 As String
  Public 独自項目_05 As String
  Public 独自項目_06 As String
  Public 独自項目_07 As String
  Public 独自項目_08 As String
  Public 独自項目_09 As String
  Public 独自項目_10 As String
  Public 独自項目_11 As String
  Public 独自項目_12 As String
  Public 独自項目_13 As String
  Public 独自項目_14 As String
  Public 独自項目_15 As String
  Public 独自項目_16 As String
  Public 独自項目_17 As String
  Public 独自項目_18 As String
  Public 独自項目_19 As String
  Public 独自項目_20 As String
  Public 独自項目_21 As String
  Public 独自項目_22 As String
  Public 独自項目_23 As String
  Public 独自項目_24 As String
  Public 独自項目_25 As String
  Public 独自項目_26 As String
  Public 独自項目_27 As String
  Public 独自項目_28 As String
  Public 独自項目_29 As String
  Public 独自項目_30 As String
  Public レコード作成情報 As String
  Public レコード更新情報 As String
  Public レコード削除情報 As String
  Public 更新ユーザー情報 As String

  ''' <summary>
  ''' Gives a debug label, e.g. "cデータ_連携情報 S1 U001(U001)記録日時:" followed by the formatted date. The
  ''' key appears twice because GetString利用者キー returns PK_利用者.
  ''' </summary>
  Public Overrides Function ToString() As String
    Dim s = ""
    s += GetDataClassType().Name & " " & String.Format("{0} {1}", 連携先ID, PK_利用者) & "(" & GetString利用者キー & ")記録日時:" & GetString記録日時
    Return s
  End Function
  ''' <summary>
  ''' Maps a two-digit item id such as "03" to its display label. GetString内容 needs it set, since it
  ''' iterates this without a null check.
  ''' </summary>
  Public Property _pDic独自項目名 As Dictionary(Of String, String)
  Public Property _p連携システム名 As String

  ''' <summary>
  ''' Returns the runtime type, so a subclass reports, and the constructor reflects over, its own
  ''' fields.
  ''' </summary>
  Public Overrides Function GetDataClassType() As Type
    Return Me.GetType
  End Function

  Public Shared ReadOnly Property _TBL名 As String
    Get
      Return "T_記録_共通"
    End Get
  End Property

  ''' <summary>
  ''' Uses no item list and the common record table name.
  ''' </summary>
  Public Sub New()
    Me.New(Nothing, _TBL名)
  End Sub
  Public Sub New(itemList As List(Of cItemData), tblName As String)
    MyBase.New(itemList, tblName)
    Dim pi As System.Reflection.FieldInfo
    ' GetFields with no flags returns every public field, including inherited and shared ones, and
    ' ModifyList receives each field's name.
    For Each pi In GetDataClassType().GetFields
      ModifyList(pi.Name)
    Next
  End Sub

#Region "フォーム"
  ''' <summary>
  ''' Always returns Nothing, so this type supplies no edit dialog.
  ''' </summary>
  Public Function CreateDlgケア記録(IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録
    Return Nothing
  End Function
#End Region

#Region "Iデータケア記録"
  ReadOnly Property GetDateソート用日付 As Date Implements Iデータ_ケア記録.GetDateソート用日付
    Get
      Return 記録日時
    End Get
  End Property

  ReadOnly Property GetIntソート用番号 As Integer Implements Iデータ_ケア記録.GetIntソート用番号
    Get
      Return 1
    End Get
  End Property

  ReadOnly Property GetStringソート用利用者氏名カナ As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
    Get
      ' Looks up the user by PK_利用者 and passes the kana name through the shared sort-key adjuster.
      Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
    End Get
  End Property

  ReadOnly Property GetString記録者 As String Implements Iデータ_ケア記録.GetString記録者
    Get
      ' Looks up the staff record by 職員コード.
      Return mCashManager.Get職員情報(職員コード).氏名
    End Get
  End Property

  ReadOnly Property GetString記録日時 As String Implements Iデータ_ケア記録.GetString記録日時
    Get

      ' Joins the era date, the bracketed one-character weekday and the hour:minute of 記録日時, with
      ' no separators added.
      Return d日付関係.和暦YMD(記録日時) & d日付関係.曜日_カッコつき1文字(記録日時) & d日付関係.時間HM(記録日時)
    End Get
  End Property

  ReadOnly Property GetString職員情報 As String Implements Iデータ_ケア記録.GetString職員情報
    Get
      Return 職員コード
    End Get
  End Property

  ReadOnly Property GetString職員名 As String Implements Iデータ_ケア記録.GetString職員名
    Get
      Return GetString記録者
    End Get
  End Property

  ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
    Get
      ' An empty argument means the staff member's own job type is looked up; any other value is
      ' returned unchanged. IIf evaluates both branches, so the lookup runs in either case.
      Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
    End Get
  End Property

  ReadOnly Property GetString内容 As String Implements Iデータ_ケア記録.GetString内容
    Get
      ' With labels {"01":"体温","05":"食事"}, 独自項目_01 = "36.5" and 独自項目_05 = "完食", the result is
      ' "【体温】36.5" and "【食事】完食" on separate lines, in the dictionary's enumeration order.
      Dim list = New List(Of String)
      Dim settingValue As String
      For Each kvp In _pDic独自項目名
        Dim svKey = kvp.Key
        settingValue = kvp.Value
        Dim DataValue = Get独自項目Value(svKey)
        list.Add("【" & settingValue & "】" & DataValue)
      Next

      ' DecodeChar runs once on the whole joined text, not on each item.
      settingValue = String.Join(Environment.NewLine, list.ToArray)
      settingValue = s文字関係.DecodeChar(settingValue, True)
      Return settingValue
    End Get
  End Property

  ''' <summary>
  ''' Ids must be exactly "01" to "30". For example "1" or "31" falls to Case Else, and its label is
  ''' still listed, but with an empty value.
  ''' </summary>
  Private Function Get独自項目Value(id As String) As String
    Select Case id
      Case "01" : Return 独自項目_01
      Case "02" : Return 独自項目_02
      Case "03" : Return 独自項目_03
      Case "04" : Return 独自項目_04
      Case "05" : Return 独自項目_05
      Case "06" : Return 独自項目_06
      Case "07" : Return 独自項目_07
      Case "08" : Return 独自項目_08
      Case "09" : Return 独自項目_09
      Case "10" : Return 独自項目_10
      Case "11" : Return 独自項目_11
      Case "12" : Return 独自項目_12
      Case "13" : Return 独自項目_13
      Case "14" : Return 独自項目_14
      Case "15" : Return 独自項目_15
      Case "16" : Return 独自項目_16
      Case "17" : Return 独自項目_17
      Case "18" : Return 独自項目_18
      Case "19" : Return 独自項目_19
      Case "20" : Return 独自項目_20
      Case "21" : Return 独自項目_21
      Case "22" : Return 独自項目_22
      Case "23" : Return 独自項目_23
      Case "24" : Return 独自項目_24
      Case "25" : Return 独自項目_25
      Case "26" : Return 独自項目_26
      Case "27" : Return 独自項目_27
      Case "28" : Return 独自項目_28
      Case "29" : Return 独自項目_29
      Case "30" : Return 独自項目_30
      Case Else : Return ""
    End Select
  End Function


  ReadOnly Property GetString分類 As String Implements Iデータ_ケア記録.GetString分類
    Get
      Return _p連携システム名
    End Get
  End Property

  ReadOnly Property GetString分類番号 As Integer Implements Iデータ_ケア記録.GetString分類番号
    Get
      ' A fixed category number, the same for every instance.
      Return 9
    End Get
  End Property

  ReadOnly Property GetString分類補助情報 As String Implements Iデータ_ケア記録.GetString分類補助情報
    Get
      Return String.Empty
    End Get
  End Property

  ReadOnly Property GetString利用者キー As String Implements Iデータ_ケア記録.GetString利用者キー
    Get
      Return PK_利用者
    End Get
  End Property

  ReadOnly Property Getサービス種類 As String Implements Iデータ_ケア記録.Getサービス種類
    Get
      Return String.Empty
    End Get
  End Property

  ReadOnly Property Getサービス種類名称 As String Implements Iデータ_ケア記録.Getサービス種類名称
    Get
      Return String.Empty
    End Get
  End Property

  Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
    Ctl.ShowDataToScreen(Me, m検索_職種)
  End Sub

#End Region

End Class
