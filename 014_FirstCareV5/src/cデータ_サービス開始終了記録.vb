' Holds one row of T_日常業務_サービス開始終了記録 and presents it through the Iデータ_ケア記録 members. Most display
' text depends on the first character of 記録区分, compared with 終了番号 "5" or the number 1, and on the
' text after its first two characters. The scheduled start and end times are private, so they are
' not among the public fields handed to ModifyList and must be supplied through the two Set
' methods before GetString内容 can show them. After loading, an empty 対象年月日 is filled from 記録日時, and
' every date display and sort key reads 対象年月日.
Option Strict On

Imports FCLib.fc.d日付関係
Imports FCLib


Public Class cデータ_サービス開始終了記録
    Inherits cデータ_基本
    Implements Iデータ_ケア記録
    Public FK_利用者 As String
    Public 氏名 As String
    Public 設定画面ID As String 'en.設定画面ID
    Public サービス種類 As String

    Public 対象年月日 As Date
    Public 記録日時 As Date
    Public 記録区分 As String 'en.サービス開始終了記録
    Public メモ As String '3-2追加 3-9変更　普通の文字列を許可

    Public 職員コード As String
    Public 職員名 As String

    Public 時間変更_開始時間 As String '2-4追加
    Public 時間変更_終了時間 As String '2-4追加
    Public 時間変更_日常生活上の世話 As Boolean '2-4追加

    ''' <summary>
    ''' 締操作時に記録するサービス開始時間として使用。
    ''' サービス開始~終了の入力は印刷時に利用者台帳の入力内容を流用。
    ''' </summary>
    Public サービス開始日時 As Date '6-4追加

#Region "スケジュール参照データを直に入力"

    ''' <summary>
    ''' Only GetString内容 reads these; they keep the Date default until the Set methods are called.
    ''' </summary>
    Private _スケジュール_サービス開始時間 As Date
    Private _スケジュール_サービス終了時間 As Date

    Public Sub Setスケジュール_サービス開始時間(ByVal value As System.DateTime)
        _スケジュール_サービス開始時間 = value
    End Sub

    Public Sub Setスケジュール_サービス終了時間(ByVal value As System.DateTime)
        _スケジュール_サービス終了時間 = value
    End Sub
#End Region

    Private Const 締め番号 As String = "6"  '文字列として運用
    ''' <summary>
    ''' 終了番号 is compared as a one-character string with the first character of 記録区分.
    ''' </summary>
    Private Const 終了番号 As String = "5"


    Public Overrides Function ToString() As String
        Dim retText As String = ""

        retText &= 氏名 & "(" & FK_利用者 & ") 区分：" & 記録区分 & " 年月日：" & 和暦YMD(対象年月日, False) _
            & " サービス：" & サービス種類 & " 画面ID：" & 設定画面ID & " 記録日時:" & 和暦YMDHM(記録日時)
        Return retText
    End Function

    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_日常業務_サービス開始終了記録"
        End Get

    End Property
    Public Sub New()
        Me.New(Nothing, _TBL名)
    End Sub
    ''' <summary>
    ''' Only public fields reach ModifyList, so the private schedule times are excluded.
    ''' </summary>
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        Dim i As Reflection.FieldInfo
        For Each i In GetDataClassType().GetFields()
            ModifyList(i.Name)
        Next
    End Sub

    '画面ID Webとの連結時に使用します。
    Public Property _p設定画面ID() As en.設定画面ID
        Get
            Return CType(fc.ToInt(設定画面ID, False), en.設定画面ID)
        End Get
        Set(ByVal Value As en.設定画面ID)
            設定画面ID = en.enumToString(Value, True)
        End Set
    End Property

    Public Property _p記録区分() As en.サービス開始終了記録
        Get
            Return CType(fc.ToInt(記録区分, False), en.サービス開始終了記録)
        End Get
        Set(ByVal Value As en.サービス開始終了記録)
            記録区分 = en.enumToString(Value, True)
        End Set
    End Property

    Public Overrides Sub LoadData_直後の処理()
        ' The base class's post-load step is not called here; the only work is the fallback that
        ' gives rows without 対象年月日 the record timestamp, so date display and sorting still have a
        ' value.
        If mAdo.isNullDate(対象年月日) Then
            対象年月日 = 記録日時
        End If
    End Sub

    Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付
        Get
            Dim buff As String = fc.d日付関係.西暦YMD_SQL形式111_Slash(対象年月日)
            buff &= " 00:00"
            Return DateJp.CDate(buff)
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者
        Get
            Return mCashManager.Get職員情報(職員コード).氏名
        End Get
    End Property

    Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報
        Get
            Return 職員コード
        End Get
    End Property

    Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時
        Get
            Dim retText As String = ""

            '終了記録行以外は先頭に記録区分をつける
            If 記録区分.Length >= 3 Then
                retText &= 記録区分.Substring(2, 記録区分.Length - 2)
            End If

            '終了記録行の場合、時間変更が分かるようにする
            If 記録区分.Length >= 1 AndAlso 記録区分.Substring(0, 1) = 終了番号 Then
                ' Comparing a String with Nothing treats Nothing as empty, so an empty change time
                ' counts as unchanged; either time being set marks the end row with (変).
                If 時間変更_開始時間 <> Nothing OrElse 時間変更_終了時間 <> Nothing Then
                    retText &= "(変)"
                End If
            End If

            ' A label measuring more than 4 by ByteLengthFromString moves to its own line and is
            ' right-aligned: one leading space is added per pass until the measure is at least 25,
            ' so a label measuring 10 gets 15 spaces when each space adds one; shorter labels stay
            ' on the date line.
            If fc.s文字関係.ByteLengthFromString(retText) > 4 Then
                Do Until fc.s文字関係.ByteLengthFromString(retText) >= 25
                    retText = retText.PadLeft(1 + retText.Length) '5文字から25文字になるまで最初の文字を半角スペースで埋める
                Loop

                retText = vbCrLf & retText '改行を先頭に追加
            End If

            Return fc.d日付関係.和暦YMD(対象年月日, False) & fc.d日付関係.曜日_カッコつき1文字(対象年月日) & retText
        End Get
    End Property


    Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容
        Get
            Dim retText As String = ""

            '終了記録行で提供時間が変更されている場合、先頭に記載する
            If 記録区分.Length >= 1 AndAlso 記録区分.Substring(0, 1) = 終了番号 Then
                If 時間変更_開始時間 <> Nothing OrElse 時間変更_終了時間 <> Nothing Then
                    retText &= "【変更後の提供時間】" & 時間変更_開始時間 & "～" & 時間変更_終了時間 & vbCrLf
                End If
            End If

            ' CInt throws when the first character of 記録区分 is not a digit, so every row needs a
            ' leading digit here; 1 shows the start time, preferring the recorded サービス開始日時 over
            ' the scheduled start.
            If CInt(Left(記録区分, 1)) = 1 Then
                If Not mAdo.isNullDate(サービス開始日時) Then
                    retText &= String.Format("【開始時間】{0}{1}", fc.d日付関係.時間HM(サービス開始日時, True), vbCrLf)
                ElseIf Not mAdo.isNullDate(_スケジュール_サービス開始時間) Then
                    retText &= String.Format("【開始時間】{0}{1}", fc.d日付関係.時間HM(_スケジュール_サービス開始時間, True), vbCrLf)
                End If
            ElseIf 記録区分.Length >= 1 AndAlso 記録区分.Substring(0, 1) = 終了番号 Then
                ' End rows show only the scheduled end time, and show nothing when it was never
                ' set or is a null date.
                If Not mAdo.isNullDate(_スケジュール_サービス終了時間) Then
                    retText &= String.Format("【終了時間】{0}{1}", fc.d日付関係.時間HM(_スケジュール_サービス終了時間, True), vbCrLf)
                End If
            End If

            ' A Nothing memo compares equal to "" and is skipped; otherwise a blank line separates
            ' it from earlier text and a dashed rule precedes it.
            If メモ <> "" Then
                retText &= If(String.IsNullOrEmpty(retText), String.Empty, vbCrLf) & "メモ：" & vbCrLf & " -------------------------------------------------------" & vbCrLf & メモ & vbCrLf
            End If


            Return retText
        End Get
    End Property

    Public ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類
        Get
            Return "出欠席"
        End Get
    End Property

    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        Ctl.ShowDataToScreen(Me, m検索_職種)
    End Sub

    Public Function CreateDlgケア記録(IsNew As Boolean, ByVal 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録
        Return Nothing
    End Function

    Public ReadOnly Property GetString職種(ByVal arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            Return CStr(IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種))
        End Get
    End Property

    Public ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類
        Get
            Return サービス種類
        End Get
    End Property


    ''' <summary>
    ''' ソート用の番号を返す
    ''' </summary>
    Public ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            ' 記録区分 is read through fc.ToInt: 1–3 give 0, 4–5 give 3, 6 gives 4, and any other
            ' value leaves the Integer default 0; for example 5 sorts with key 3.
            Dim retValue As Integer
            If fc.ToInt(記録区分, False) = 2 OrElse fc.ToInt(記録区分, False) = 1 OrElse fc.ToInt(記録区分, False) = 3 Then
                retValue = 0
            ElseIf fc.ToInt(記録区分, False) = 5 OrElse fc.ToInt(記録区分, False) = 4 Then
                retValue = 3
            ElseIf fc.ToInt(記録区分, False) = 6 Then
                retValue = 4
            End If
            Return retValue
        End Get
    End Property

    Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            Return GetString記録者
        End Get
    End Property


    Public ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            ' Same label and (変) rule as GetString記録日時, but without the padding or line break.
            Dim retText As String = ""
            '終了記録行以外は先頭に記録区分をつける
            If 記録区分.Length >= 3 Then
                retText &= 記録区分.Substring(2, 記録区分.Length - 2)
            End If

            '終了記録行の場合、時間変更が分かるようにする
            If 記録区分.Length >= 1 AndAlso 記録区分.Substring(0, 1) = 終了番号 Then
                If 時間変更_開始時間 <> Nothing OrElse 時間変更_終了時間 <> Nothing Then
                    retText &= "(変)"
                End If
            End If
            Return retText
        End Get
    End Property

    Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー
        Get
            Return FK_利用者
        End Get
    End Property

    Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
        End Get
    End Property


    Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称
        Get
            If Me.Getサービス種類 Is Nothing OrElse Me.Getサービス種類.Length = 0 Then
                Return String.Empty
            End If

            Dim buff As String = ""
            For Each item As String In Split(Me.Getサービス種類, ",")
                If buff <> "" Then
                    buff &= System.Environment.NewLine
                End If

                Dim v = item
                ' Codes accepted by Is小規模系短期利用スケジュール are shown under the 小規模多機能短期 short name, one
                ' name per comma-separated code, joined with NewLine.
                If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(v, False)) Then
                    v = CStr(en.サービス種類.小規模多機能短期)
                End If
                buff &= KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(v, True)).短縮名称
            Next
            Return buff
        End Get
    End Property


End Class
