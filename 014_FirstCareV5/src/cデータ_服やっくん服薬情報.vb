' Adapts one medication record row to the care-record list. It sorts and dates entries by 投薬日時 and
' resolves the recorder name and job type from 職員コード through mCashManager. Display text is built
' from the scheduled date, time slot, memo, result kind, reason and special notes. The service
' type members return empty text, and the category is fixed to 服薬記録.
Imports FCLib
Imports FirstCareV5.Lib共通クラス


Public Class cデータ_服やっくん服薬情報
    Inherits cデータ_基本
    Implements Iデータ_ケア記録

    Public FK_利用者 As String
    Public 利用者_姓 As String
    Public 利用者_名 As String
    Public 職員コード As String
    Public 投薬させた職員の姓 As String
    Public 投薬させた職員の名 As String
    Public 行番号 As String
    Public 投薬予定日 As Date
    Public 投薬時間区分 As String
    Public 投薬時間区分表示順 As Integer
    Public 時間設定種別 As Integer
    Public 開始時間1 As Date
    Public 終了時間1 As Date
    Public 開始時間2 As Date
    Public 終了時間2 As Date
    Public 開始時間3 As Date
    Public 終了時間3 As Date
    Public 時間間隔 As Integer
    Public 投薬メモ As String
    Public 予定フラグ As Boolean
    Public 実績フラグ As Boolean
    ''' <summary>
    ''' GetString内容 treats Integer.MinValue here as 未設定.
    ''' </summary>
    Public 実績種別 As Integer
    Public 投薬日時 As Date
    Public 理由 As String
    Public 理由管理番号 As String
    Public 特記事項 As String
    Public 論理削除フラグ As Boolean


    ''' <summary>
    ''' from ケア記録
    ''' </summary>
    ''' <returns></returns>
    Public Overrides Function ToString() As String
        Dim msg As String = ""
        ' Joins 姓 and 名 with one space, then appends the user key in parentheses and the formatted
        ' 投薬日時.
        msg = msg & Me.GetDataClassType.Name & " " & String.Format("{0} {1}", Me.利用者_姓, Me.利用者_名) & "(" & Me.GetString利用者キー & ")" & "記録日時:" & Me.GetString記録日時
        Return msg
    End Function

    Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_服やっくん服薬情報"
        End Get
    End Property

    Sub New()
        Me.New(Nothing, _TBL名)
    End Sub
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Dim 変数 As System.Reflection.FieldInfo
        'コンストラクタで一度フィールドにアクセスしておくことで、その後 GetFields した時に出現する。
        For Each 変数 In Me.GetDataClassType.GetFields
            ' Every field declared above is public, so GetFields returns each of them and each is
            ' registered.
            ModifyList(変数.Name)
        Next

    End Sub
    ''' <summary>
    ''' ケア記録行が作成するダイアログ
    ''' </summary>
    ''' <returns></returns>
    Function CreateDlgケア記録(ByVal IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録
        Return Nothing
    End Function

    Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付
        Get
            ' Sorting uses the actual dosing time, not the scheduled date 投薬予定日.
            Return Me.投薬日時
        End Get
    End Property

    Public ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            Return 1
        End Get
    End Property

    Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(Me.GetString利用者キー).simeiKana)
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者
        Get
            ' The name comes from the staff cache by 職員コード, not from 投薬させた職員の姓 and 投薬させた職員の名.
            Return mCashManager.Get職員情報(職員コード).氏名
        End Get
    End Property

    Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時
        Get
            Return fc.d日付関係.和暦YMD(Me.投薬日時) & fc.d日付関係.曜日_カッコつき1文字(Me.投薬日時) & fc.d日付関係.時間HM(Me.投薬日時)
        End Get
    End Property

    Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報
        Get
            Return 職員コード
        End Get
    End Property

    Public ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            ' Delegates to GetString記録者, so both names come from the same cache lookup.
            Return GetString記録者
        End Get
    End Property

    Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            ' IIf evaluates both branches, so the cache lookup runs even when a job type is passed
            ' in; a non-empty argument is returned as is.
            Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
        End Get
    End Property

    Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容
        Get
            Dim 行list As New List(Of String)

            Dim tmp As String = String.Empty
            ' An empty result skips the scheduled-date line; otherwise the bracketed weekday is
            ' appended to the era date.
            tmp = fc.d日付関係.和暦YMD(投薬予定日, True)
            If Not String.IsNullOrEmpty(tmp) Then
                tmp &= (fc.d日付関係.曜日_カッコつき1文字(投薬予定日))
                行list.Add(String.Format("【投薬予定日】{0}", tmp))
            End If

            tmp = 投薬時間区分
            If Not String.IsNullOrEmpty(tmp) Then
                行list.Add(String.Format("【投薬時間】{0}", tmp))
            End If

            tmp = 投薬メモ
            If Not String.IsNullOrEmpty(tmp) Then
                行list.Add(String.Format("【投薬メモ】{0}", tmp))
            End If

            ' 実績種別: (0: 未チェック  1: チェック  2: 不在によりチェックなし  )
            Dim 実績種別value As en.服薬情報_実績種別 = If(Me.実績種別 = Integer.MinValue, en.服薬情報_実績種別.未設定, 実績種別)
            ' Integer.MinValue has already been mapped to 未設定 and any other number is used as the
            ' enum value. enumToString then gives the label, and an empty label drops the line.
            tmp = en.enumToString(実績種別value)
            If Not String.IsNullOrEmpty(tmp) Then
                行list.Add(String.Format("【実績】{0}", tmp))
            End If

            tmp = 理由
            If Not String.IsNullOrEmpty(tmp) Then
                行list.Add(String.Format("【理由】{0}", tmp))
            End If

            tmp = 特記事項
            If Not String.IsNullOrEmpty(tmp) Then
                行list.Add(String.Format("【特記事項】{0}", tmp))
            End If

            ' Each labeled line is passed to SenteceToString with 26 before the lines are joined
            ' with NewLine. Empty items never produce a line, so a record with none of them yields
            ' an empty string.
            For i As Integer = 0 To 行list.Count - 1
                行list(i) = m印刷処理.SenteceToString(行list(i), 26)
            Next
            Return String.Join(Environment.NewLine, 行list.ToArray())
        End Get
    End Property
    ''' <summary>
    ''' 一覧表示なんかの時に値が使われる
    ''' </summary>
    Public ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類
        Get
            ' Fixed category text; GetString分類番号 returns the matching 服薬記録 number.
            Return "服薬記録"
        End Get
    End Property
    ''' <summary>
    ''' 一覧表示なんかの時に値が使われる
    ''' </summary>
    Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            Return en.ケア記録分類番号.服薬記録
        End Get
    End Property

    Public ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー
        Get
            Return Me.FK_利用者
        End Get
    End Property

    Public ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類
        Get
            ' This record stores no service type, so both service members return empty text.
            Return String.Empty
        End Get
    End Property
    Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称
        Get
            Return String.Empty
        End Get
    End Property
    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        ' Applies only the shared row display, without the extra signature layout used for
        ' check-in records.
        Ctl.ShowDataToScreen(Me, m検索_職種)
    End Sub

End Class
