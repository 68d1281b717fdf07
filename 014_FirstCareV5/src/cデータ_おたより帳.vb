' Holds one row of T_日常業務_おたより帳 as public fields and presents it through the Iデータ_ケア記録 members
' used to list care records. After loading, LoadData_直後の処理 rewraps 内容 into at most four
' 30-character lines. The interface properties then build display text from the fields: dates come
' from 対象年月日, staff and user names are looked up through mCashManager by 職員コード and FK_利用者, and
' service-type codes become short names. Category text, sort number and category number are
' constants for this record type.
Option Strict On

Imports FCLib.fc.d日付関係
Imports FCLib


Public Class cデータ_おたより帳
    Inherits cデータ_基本
    Implements Iデータ_ケア記録
    Public 対象年月日 As Date
    Public FK_利用者 As String
    Public 氏名 As String
    Public 設定画面ID As String 'en.設定画面ID
    Public サービス種類 As String

    Public 内容 As String

    Public 職員コード As String
    Public 職員名 As String

    Public Overrides Function ToString() As String
        Dim retText As String = ""

        retText &= 氏名 & "(" & FK_利用者 & ") " & __和暦YMD_MyDate内部用(対象年月日.ToString(), "") & " サービス：" & サービス種類 & " 画面ID：" & 設定画面ID
        Return retText
    End Function
    Public Overrides Function GetDataClassType() As System.Type
        Return Me.GetType()
    End Function

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_日常業務_おたより帳"
        End Get

    End Property
    Public Sub New()
        Me.New(Nothing, _TBL名)
    End Sub
    ''' <summary>
    ''' GetFields returns the public fields of the runtime type, so adding or removing a public
    ''' field changes which names reach ModifyList, and private fields are never passed.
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

    Public Overrides Sub LoadData_直後の処理()
        MyBase.LoadData_直後の処理()

        Dim 上限文字数 As Integer
        Dim buff As String = fc.s文字関係.DecodeChar(内容, True)
        Dim lines() As String = fc.s文字関係.MakeSentence(buff, 30, vbCrLf, False, True)
        buff = ""
        For i As Integer = 1 To Math.Min(4, lines.Length - 1)
            If "" <> buff Then buff &= vbCrLf
            buff &= lines(i)
        Next

        上限文字数 = (30 + Len(vbCrLf)) * 4
        Do While 上限文字数 < Len(buff)
            If Mid(buff, Len(buff) - 2, 2) = vbCrLf Then
                buff = Mid(buff, 1, Len(buff) - 2)
            Else
                buff = Mid(buff, 1, Len(buff) - 1)
            End If
        Loop
        内容 = buff
    End Sub

    Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付
        Get
            ' Formatting to a slash date and appending 00:00 before parsing drops any time of day,
            ' so every note of the same day gets the same midnight sort key.
            Dim buff As String = fc.d日付関係.西暦YMD_SQL形式111_Slash(対象年月日)
            buff &= " 00:00"
            Return DateJp.CDate(buff)
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者
        Get
            ' The name comes from the cached staff record for 職員コード, not from the stored 職員名
            ' field; GetString職員名 returns this same value.
            Return mCashManager.Get職員情報(職員コード).氏名
        End Get
    End Property

    Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報
        Get
            Return 職員コード
        End Get
    End Property

    Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容
        Get
            Dim retText As String = ""
            retText &= m印刷処理.SenteceToString(内容, 30)
            Return retText
        End Get
    End Property


    Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時
        Get
            Return fc.d日付関係.和暦YMD(対象年月日, False) & fc.d日付関係.曜日_カッコつき1文字(対象年月日)
        End Get
    End Property

    Public ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類
        Get
            Return "お便りノート"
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
            ' IIf evaluates both branches, so the staff lookup runs even when a job type is
            ' passed; an empty argument returns the staff member's own job type.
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
            ' Constant for every おたより帳 row; the start/end record class returns 0, 3 or 4 from the
            ' same property.
            Return 5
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
            Return String.Empty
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
            ' Nothing or empty gives an empty name; otherwise each comma-separated code becomes
            ' one short name, joined with NewLine, so a value "a,b" yields two lines.
            If Me.Getサービス種類 Is Nothing OrElse Me.Getサービス種類.Length = 0 Then
                Return String.Empty
            End If

            Dim buff As String = ""
            For Each item As String In Split(Me.Getサービス種類, ",")
                If buff <> "" Then
                    buff &= System.Environment.NewLine
                End If

                Dim v = item
                ' Codes that Is小規模系短期利用スケジュール accepts are swapped for the numeric text of 小規模多機能短期
                ' (CStr of the enum), so they all show that one short name.
                If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(v, False)) Then
                    v = CStr(en.サービス種類.小規模多機能短期)
                End If
                buff &= KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(v, True)).短縮名称
            Next
            Return buff
        End Get
    End Property

End Class
