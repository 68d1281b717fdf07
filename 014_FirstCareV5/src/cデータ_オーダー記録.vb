' Defines an order-record data class mapped to table T_AP_オーダー記録 that formats itself as labelled
' text. It also defines three care-record adapters (vital signs, bathing and excretion) that
' extend existing data classes and implement Iデータ_ケア記録 and Iデータ_レポート, so care-record lists and
' reports can handle them through one set of getters. Each adapter turns its base fields into a
' sort date, a recorder name looked up in the mCashManager staff cache, an era-style timestamp
' string, multi-line content text, a category label and number, and user and service-type text.
' CreateDlgケア記録 builds the matching edit dialog and hands it the record instance, and
' Showデータtoケア記録行Ctl passes the record to a row control for display.
Option Explicit On
Imports System.Reflection
Imports FCLib
''' <summary>
''' The constructor discovers the public fields by reflection, so any public field added to this
''' class is also passed by name to ModifyList in the base class.
''' </summary>
Public Class cデータ_オーダー記録
    Inherits cデータ_基本

    Public FK_AP_更新キー As String
    Public オーダーグループ名 As String
    ''' <summary>
    ''' Holds "1" when the order was carried out; any other value, including Nothing or empty, is
    ''' shown as 未実施 by Get実施状況Str.
    ''' </summary>
    Public 実施有無 As String
    Public オーダー名 As String
    Public 備考 As String

    ''' <summary>
    ''' Shared so the parameterless constructor can pass the table name before an instance exists.
    ''' </summary>
    Public Shared ReadOnly Property _TBL名() As String
        Get
            Return ("T_AP_オーダー記録")
        End Get
    End Property

    Sub New()
        ' Calls the list/table overload below with no item list, so the reflection loop there
        ' still runs for every new record built this way.
        MyClass.New(Nothing, _TBL名)

    End Sub
    ''' <summary>
    ''' After the base class is set up, calls ModifyList once with the name of each public field of
    ''' the runtime type. GetDataClassType returns Me.GetType, so a derived class's public fields
    ''' are included too.
    ''' </summary>
    Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        Dim f As FieldInfo
        For Each f In GetDataClassType.GetFields
            ModifyList(f.Name)
        Next
    End Sub
    ''' <summary>
    ''' Builds the record from the ado object through the base class only; the field-registration
    ''' loop in the other constructor is not run on this path.
    ''' </summary>
    Sub New(ado As FCLib.cAdo)
        MyBase.New(ado)
    End Sub
    ''' <summary>
    ''' Returns the runtime type rather than a fixed type, so the constructor's reflection loop sees
    ''' the actual object's fields.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    ''' <summary>
    ''' Examples: 実施有無 = "1" gives "実施", while Nothing, "" or "0" give "未実施".
    ''' </summary>
    Public Function Get実施状況Str() As String
        Dim classname As String = "未実施"
        If String.IsNullOrEmpty(実施有無) Then Return classname
        If 実施有無.Equals("1") Then classname = "実施"
        Return classname
    End Function

    ''' <summary>
    ''' Only non-empty fields produce a line, but the status line is always written. For example,
    ''' group "A", empty order name, 実施有無 "1" and empty 備考 give "【オーダーグループ】A" and "【実施状況】実施", each
    ''' followed by vbCrLf.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim wStr As String = ""
        If Not String.IsNullOrEmpty(オーダーグループ名) Then wStr += "【オーダーグループ】" + オーダーグループ名 + vbCrLf
        If Not String.IsNullOrEmpty(オーダー名) Then wStr += "【オーダー】" + オーダー名 + vbCrLf
        wStr += "【実施状況】" + Get実施状況Str() + vbCrLf
        If Not String.IsNullOrEmpty(備考) Then wStr += "【メモ】" + 備考 + vbCrLf
        Return wStr
    End Function

End Class

''' <summary>
''' Adapter for vital-sign records: category "バイタル記録", category number 3, fixed sort number 1.
''' </summary>
Public Class cデータ_ケア記録用_バイタル記録
    Inherits cデータ_バイタル
    Implements Iデータ_ケア記録, Iデータ_レポート
    ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付, Iデータ_レポート.GetDateソート用日付
        Get
            '記録日時
            Return 記録日時
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者, Iデータ_レポート.GetString記録者
        Get
            ' Looks the staff member up by 職員コード and reads 氏名 directly from the returned object.
            Return mCashManager.Get職員情報(職員コード).氏名
        End Get
    End Property
    ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報, Iデータ_レポート.GetString職員情報
        Get
            Return 職員コード
        End Get
    End Property
    ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時, Iデータ_レポート.GetString記録日時
        Get
            ' Date, bracketed one-character weekday and hour:minute are all taken from the same
            ' 記録日時 value.
            Return fc.d日付関係.和暦YMD(記録日時) + fc.d日付関係.曜日_カッコつき1文字(記録日時) + fc.d日付関係.時間HM(記録日時)
        End Get
    End Property
    ''' <summary>
    ''' Joins the vital-sign fragments into lines that respect a byte budget, then appends the
    ''' comment as a separate wrapped memo block.
    ''' </summary>
    ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容, Iデータ_レポート.GetString内容
        Get
            '項目ダブり候補：体温、SPO2、脈拍、呼吸
            Dim wStr As String = ""
            Dim w一行の最大バイト数 As Integer = 68 '申し送り欄は２列印刷なので90くらい取れるが注釈インデントした時に見苦しいので抑えておく
            Dim w今まで出力した文字のバイト数 As Integer = 0
            ' Fragment order is weight, pulse, respiration, blood pressure, temperature, SpO2. An
            ' absent value yields "", which adds nothing to the text.
            For Each cur As String In {Get体重String(体重), Get脈拍String(脈拍), Get呼吸String(呼吸), Get血圧String(血圧_高, 血圧_低), Get体温String(体温), Get酸素飽和度String(酸素)}
                ' A break is inserted before a fragment that would reach the limit. Example: with
                ' 40 bytes already on the line and a 30-byte fragment, 70 >= 68, so vbCrLf is
                ' added and the counter restarts at 0, then rises to 30.
                If w今まで出力した文字のバイト数 + fc.s文字関係.ByteLengthFromString(cur) >= w一行の最大バイト数 Then
                    '長文なので途中改行
                    wStr += vbCrLf
                    w今まで出力した文字のバイト数 = 0
                End If
                wStr += cur
                w今まで出力した文字のバイト数 += fc.s文字関係.ByteLengthFromString(cur)
            Next
            ' The memo is set off by a blank line and a ruled line, and コメント is wrapped by
            ' SenteceToString with 26 as its width argument.
            If "" <> コメント Then
                wStr += vbCrLf + vbCrLf + "メモ：" + vbCrLf
                wStr += " -------------------------------------------------------" + vbCrLf
                wStr += m印刷処理.SenteceToString(コメント, 26)
            End If
            Return wStr
        End Get
    End Property
    Private Function Get体重String(arg体重 As String) As String
        ' Weight is dropped when it is "", "0.0" or "000.0". Otherwise Val normalises it; for
        ' example "065.5" becomes 65.5, giving "【体重】65.5Kg".
        If "" <> arg体重 And "0.0" <> arg体重 And "000.0" <> arg体重 Then Return "【体重】" & Val(arg体重) & "Kg"
        Return ""
    End Function
    Private Function Get脈拍String(arg脈拍 As String) As String
        ' Output is padded with spaces and cut to 3 characters by Mid, so the column width stays
        ' fixed: "72" becomes "72 " and "1234" becomes "123". The text comes from the 脈拍 field,
        ' and the argument only decides whether the fragment appears.
        If "" <> arg脈拍 Then Return "【脈拍】" + Mid(脈拍 + "   ", 1, 3) + "回/分"
        Return ""
    End Function
    Private Function Get呼吸String(arg呼吸 As String) As String
        ' Same 3-character padding as pulse. The output reads the 呼吸 field, and the argument only
        ' gates the fragment.
        If "" <> arg呼吸 Then Return "【呼吸】" + Mid(呼吸 + "   ", 1, 3) + "回/分"
        Return ""
    End Function
    Private Function Get血圧String(arg血圧_高 As String, arg血圧_低 As String) As String
        ' Appears only when the high value is present. The low value is padded even when empty, so
        ' "120" with "" gives "120/   mmHg", and "120" with "80" gives "120/80 mmHg".
        If "" <> arg血圧_高 Then Return "【血圧高/低】" + Mid(arg血圧_高 + "   ", 1, 3) + "/" + Mid(arg血圧_低 + "   ", 1, 3) + "mmHg"
        Return ""
    End Function
    Private Function Get体温String(arg体温 As String) As String
        ' Padded and cut to 5 characters, so "36.5" becomes "36.5 " followed by "℃ ".
        If "" <> arg体温 Then Return "【体温】" + Mid(arg体温 + "     ", 1, 5) + "℃ "
        Return ""
    End Function
    Private Function Get酸素飽和度String(arg酸素 As String) As String
        ' Same 3-character padding as pulse, so "98" becomes "98 " followed by "％ ".
        If "" <> arg酸素 Then Return "【血中酸素飽和度】" + Mid(arg酸素 + "   ", 1, 3) + "％ "
        Return ""
    End Function

    ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類, Iデータ_レポート.GetString分類
        Get
            Return "バイタル記録"
        End Get
    End Property
    ''' <summary>
    ''' Category number for vital records. The bathing adapter uses 5 and the excretion adapter uses
    ''' 4.
    ''' </summary>
    ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            Return 3
        End Get
    End Property

    ''' <summary>
    ''' Rendering is done by the row control, which receives this record and the current job-type
    ''' filter.
    ''' </summary>
    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        Ctl.ShowDataToScreen(Me, m検索_職種)
    End Sub
    ''' <summary>
    ''' The dialog is returned unshown, with the new-record flag and this instance already set; the
    ''' caller decides how to display it.
    ''' </summary>
    Public Function CreateDlgケア記録(IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録, Iデータ_レポート.CreateDlgケア記録
        Dim dlg As New dケア記録_バイタル(設定画面ID)
        dlg.Is新規 = IsNew
        dlg.mdata = Me
        Return dlg
    End Function
    Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            ' With no job-type filter, returns the recorder's job type from the staff cache;
            ' otherwise returns the filter unchanged. IIf evaluates both branches, so the staff
            ' lookup runs even when a filter is given.
            Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
        End Get
    End Property
    ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類, Iデータ_レポート.Getサービス種類
        Get
            Return サービス種類
        End Get
    End Property
    ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            ' All three adapters return 1, so this value does not separate them from each other.
            Return 1
        End Get
    End Property
    ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            Return Me.GetString記録者
        End Get
    End Property
    ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            Return String.Empty
        End Get
    End Property
    ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー, Iデータ_レポート.GetString利用者キー
        Get
            Return FK_利用者
        End Get
    End Property
    ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            ' Takes the user's kana name from the user cache and normalises it with
            ' f_Adjustソート用_姓名 so that sorting is consistent.
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
        End Get
    End Property
    ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称, Iデータ_レポート.Getサービス種類名称
        Get
            ' サービス種類 holds comma-separated IDs. Each ID becomes its short name, one per line, and
            ' IDs that Is小規模系短期利用スケジュール accepts are first replaced by 短期利用. For example, "A,B"
            ' yields two lines joined by Environment.NewLine; empty or Nothing yields an empty
            ' string.
            If Getサービス種類 Is Nothing OrElse Getサービス種類.Length = 0 Then Return String.Empty
            Dim W_str As String = ""
            For Each cur As String In Split(Getサービス種類, ",")
                If W_str <> "" Then W_str += Environment.NewLine
                Dim curSvID As String = cur
                If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(curSvID)) Then
                    curSvID = CInt(en.サービス種類.短期利用)
                End If
                W_str += KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(curSvID, True)).短縮名称
            Next
            Return W_str
        End Get
    End Property
    ReadOnly Property GetStringソート用利用者名() As String Implements Iデータ_レポート.GetStringソート用利用者名
        Get
            ' Same normalised kana value as GetStringソート用利用者氏名カナ, exposed through the report
            ' interface.
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
        End Get
    End Property
    ReadOnly Property GetString利用者名() As String Implements Iデータ_レポート.GetString利用者名
        Get
            Return 氏名
        End Get
    End Property
    ReadOnly Property GetImage掲載() As Image Implements Iデータ_レポート.GetImage掲載
        Get
            ' The posting image is chosen from the selected period value 期間_選択項目, so this matches
            ' GetInteger掲載期間.
            Return cレポート一覧.Get掲載イメージ(期間_選択項目, True)
        End Get
    End Property
    ReadOnly Property GetImage内容() As Image Implements Iデータ_レポート.GetImage内容
        Get
            ' Vital records supply no content image to reports.
            Return Nothing
        End Get
    End Property
    ReadOnly Property GetDateソート用掲載期限日() As Date Implements Iデータ_レポート.GetDateソート用掲載期限日
        Get
            Return 掲載期限日
        End Get
    End Property
    ReadOnly Property GetInteger掲載期間() As Integer Implements Iデータ_レポート.GetInteger掲載期間
        Get
            Return 期間_選択項目
        End Get
    End Property

End Class

''' <summary>
''' Adapter for bathing records: category "入浴記録", category number 5. The 時間帯 value is exposed as
''' sub-category information.
''' </summary>
Public Class cデータ_ケア記録用_入浴記録
    Inherits cデータ_入浴記録
    Implements Iデータ_ケア記録, Iデータ_レポート
    ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付, Iデータ_レポート.GetDateソート用日付
        Get
            '記録日時
            Return Getソート用日付()
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者, Iデータ_レポート.GetString記録者
        Get
            Return mCashManager.Get職員情報(職員コード).氏名
        End Get
    End Property
    ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報, Iデータ_レポート.GetString職員情報
        Get
            Return 職員コード
        End Get
    End Property
    ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時, Iデータ_レポート.GetString記録日時
        Get
            ' When 入浴時刻 is set, it shows hour:minute after the date of 対象年月日. When it is a null
            ' date according to mAdo.isNullDate, the 時間帯 text takes its place.
            If Not mAdo.isNullDate(入浴時刻) Then
                Return fc.d日付関係.和暦YMD(対象年月日) + fc.d日付関係.曜日_カッコつき1文字(対象年月日) + fc.d日付関係.時間HM(入浴時刻)
            Else
                Return fc.d日付関係.和暦YMD(対象年月日) + fc.d日付関係.曜日_カッコつき1文字(対象年月日) + 時間帯
            End If
        End Get
    End Property
    ''' <summary>
    ''' Starts with the 入浴実施 text as stored, then adds the decoded bathing method on a new line and
    ''' a memo block wrapped at width 20.
    ''' </summary>
    ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容, Iデータ_レポート.GetString内容
        Get
            Dim wStr As String = ""
            wStr += 入浴実施
            If 入浴方法 <> "" Then wStr += vbCrLf + "【入浴方法】" + fc.s文字関係.DecodeChar(入浴方法)
            If "" <> メモ Then
                wStr += vbCrLf + vbCrLf + "メモ：" + vbCrLf
                wStr += " -------------------------------------------------------" + vbCrLf
                wStr += m印刷処理.SenteceToString(メモ, 20)
            End If
            Return wStr
        End Get
    End Property
    ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類, Iデータ_レポート.GetString分類
        Get
            Return "入浴記録"
        End Get
    End Property
    ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            Return 5
        End Get
    End Property

    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        Ctl.ShowDataToScreen(Me, m検索_職種)
    End Sub
    Public Function CreateDlgケア記録(IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録, Iデータ_レポート.CreateDlgケア記録
        Dim dlg As New dケア記録_入浴(設定画面ID)
        dlg.Is新規 = IsNew
        dlg.mdata = Me
        Return dlg
    End Function
    Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
        End Get
    End Property
    ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類, Iデータ_レポート.Getサービス種類
        Get
            Return サービス種類
        End Get
    End Property
    ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            Return 1
        End Get
    End Property
    ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            Return Me.GetString記録者
        End Get
    End Property
    ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            'サブカテゴリー分けのある情報はこのプロパティで設定
            Return 時間帯
        End Get
    End Property
    ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー, Iデータ_レポート.GetString利用者キー
        Get
            Return FK_利用者
        End Get
    End Property
    ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
        End Get
    End Property
    ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称, Iデータ_レポート.Getサービス種類名称
        Get
            ' Same service-type mapping as the vital adapter: comma-separated IDs become short
            ' names, one per line.
            If Getサービス種類 Is Nothing OrElse Getサービス種類.Length = 0 Then Return String.Empty
            Dim W_str As String = ""
            For Each cur As String In Split(Getサービス種類, ",")
                If W_str <> "" Then W_str += Environment.NewLine
                Dim curSvID As String = cur
                If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(curSvID)) Then
                    curSvID = CInt(en.サービス種類.短期利用)
                End If
                W_str += KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(curSvID, True)).短縮名称
            Next
            Return W_str
        End Get
    End Property
    ReadOnly Property GetStringソート用利用者名() As String Implements Iデータ_レポート.GetStringソート用利用者名
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
        End Get
    End Property
    ReadOnly Property GetString利用者名() As String Implements Iデータ_レポート.GetString利用者名
        Get
            Return 氏名
        End Get
    End Property

    ReadOnly Property GetImage掲載() As Image Implements Iデータ_レポート.GetImage掲載
        Get
            ' Posting image comes from 期間_選択項目, as in the vital adapter.
            Return cレポート一覧.Get掲載イメージ(期間_選択項目, True)
        End Get
    End Property
    ReadOnly Property GetImage内容() As Image Implements Iデータ_レポート.GetImage内容
        Get
            Return Nothing
        End Get
    End Property
    ReadOnly Property GetDateソート用掲載期限日() As Date Implements Iデータ_レポート.GetDateソート用掲載期限日
        Get
            Return 掲載期限日
        End Get
    End Property
    ReadOnly Property GetInteger掲載期間() As Integer Implements Iデータ_レポート.GetInteger掲載期間
        Get
            Return 期間_選択項目
        End Get
    End Property

End Class

''' <summary>
''' Adapter for excretion records: category "排泄記録", category number 4. Here the staff code comes
''' from the 記録者 field, not from 職員コード.
''' </summary>
Public Class cデータ_ケア記録用_排泄記録
    Inherits cデータ_排泄管理
    Implements Iデータ_ケア記録, Iデータ_レポート

    ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付, Iデータ_レポート.GetDateソート用日付
        Get
            '記録日時
            Return 記録日時
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者, Iデータ_レポート.GetString記録者
        Get
            ' 記録者 holds the staff code used for the cache lookup, so this returns a name, not the
            ' raw field.
            Return mCashManager.Get職員情報(記録者).氏名
        End Get
    End Property
    ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報, Iデータ_レポート.GetString職員情報
        Get
            Return 記録者
        End Get
    End Property
    ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時, Iデータ_レポート.GetString記録日時
        Get
            Return fc.d日付関係.和暦YMD(記録日時) + fc.d日付関係.曜日_カッコつき1文字(記録日時) + fc.d日付関係.時間HM(記録日時)
        End Get
    End Property

    ''' <summary>
    ''' Decodes 排泄用具 and turns tab separators into commas, so a decoded "A&lt;tab&gt;B" is shown as
    ''' "A,B".
    ''' </summary>
    Private ReadOnly Property Get表示用_排泄用具() As String
        Get
            Dim result As String = fc.s文字関係.DecodeChar(排泄用具)
            Return result.Replace(vbTab, ",")
        End Get
    End Property

    ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容, Iデータ_レポート.GetString内容
        Get
            Dim wStr As String = ""
            ' The tool list is wrapped with width 34 before its line break, so a long list does
            ' not stretch the row.
            If 排泄用具 <> "" Then wStr += m印刷処理.SenteceToString("【排泄用具】" + Get表示用_排泄用具, 34) + vbCrLf
            If 失禁 <> "" Then wStr += "失禁" + vbCrLf
            ' A missing urine amount is shown as "【排尿】なし" rather than being left out, so the
            ' reader sees there was none.
            If 排尿量 <> "" Then
                wStr += "【排尿量】" + fc.s文字関係.DecodeChar(排尿量)
            Else
                wStr += "【排尿】なし"
            End If
            If 排尿形態 <> "" Then
                wStr += "【排尿形態】" + fc.s文字関係.DecodeChar(排尿形態)
            End If
            ' Both branches above put "排尿" into wStr, so this break is always added and the stool
            ' part always starts on its own line.
            If InStr(wStr, "排尿") > 0 Then wStr += vbCrLf
            ' Stool follows the same pattern as urine: the amount, or "【排便】なし", followed by the
            ' form if one is given.
            If 排便量 <> "" Then
                wStr += "【排便量】" + fc.s文字関係.DecodeChar(排便量)
            Else
                wStr += "【排便】なし"
            End If
            If 排便形態 <> "" Then
                wStr += "【排便形態】" + fc.s文字関係.DecodeChar(排便形態)
            End If
            ' The memo block matches the other adapters, but the width here is 29.
            If "" <> コメント Then
                wStr += vbCrLf + vbCrLf + "メモ：" + vbCrLf
                wStr += " -------------------------------------------------------" + vbCrLf
                wStr += m印刷処理.SenteceToString(コメント, 29)
            End If
            Return wStr
        End Get
    End Property
    ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類, Iデータ_レポート.GetString分類
        Get
            Return "排泄記録"
        End Get
    End Property
    ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            Return 4
        End Get
    End Property

    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        Ctl.ShowDataToScreen(Me, m検索_職種)
    End Sub
    Public Function CreateDlgケア記録(IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録, Iデータ_レポート.CreateDlgケア記録
        Dim dlg As New dケア記録_排泄(設定画面ID)
        dlg.Is新規 = IsNew
        dlg.mdata = Me
        Return dlg
    End Function
    Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            ' Same job-type rule as the other adapters. Here GetString職員情報 returns 記録者, so the
            ' lookup uses that code.
            Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(GetString職員情報).職種(True), arg検索中の職種)
        End Get
    End Property
    ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類, Iデータ_レポート.Getサービス種類
        Get
            Return サービス種類
        End Get
    End Property
    ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            Return 1
        End Get
    End Property
    ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            Return Me.GetString記録者
        End Get
    End Property
    ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            Return String.Empty
        End Get
    End Property
    ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー, Iデータ_レポート.GetString利用者キー
        Get
            Return FK_利用者
        End Get
    End Property
    ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
        End Get
    End Property
    ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称, Iデータ_レポート.Getサービス種類名称
        Get
            ' Same comma-separated service-type mapping as the vital and bathing adapters.
            If Getサービス種類 Is Nothing OrElse Getサービス種類.Length = 0 Then Return String.Empty
            Dim W_str As String = ""
            For Each cur As String In Split(Getサービス種類, ",")
                If W_str <> "" Then W_str += Environment.NewLine
                Dim curSvID As String = cur
                If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(curSvID)) Then
                    curSvID = CInt(en.サービス種類.短期利用)
                End If
                W_str += KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(curSvID, True)).短縮名称
            Next
            Return W_str
        End Get
    End Property
    ReadOnly Property GetStringソート用利用者名() As String Implements Iデータ_レポート.GetStringソート用利用者名
        Get
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(GetString利用者キー).simeiKana)
        End Get
    End Property
    ReadOnly Property GetString利用者名() As String Implements Iデータ_レポート.GetString利用者名
        Get
            Return 氏名
        End Get
    End Property
    ReadOnly Property GetImage掲載() As Image Implements Iデータ_レポート.GetImage掲載
        Get
            ' Posting image is chosen from 期間_選択項目, which matches GetInteger掲載期間.
            Return cレポート一覧.Get掲載イメージ(期間_選択項目, True)
        End Get
    End Property
    ReadOnly Property GetImage内容() As Image Implements Iデータ_レポート.GetImage内容
        Get
            Return Nothing
        End Get
    End Property
    ReadOnly Property GetDateソート用掲載期限日() As Date Implements Iデータ_レポート.GetDateソート用掲載期限日
        Get
            Return 掲載期限日
        End Get
    End Property
    ReadOnly Property GetInteger掲載期間() As Integer Implements Iデータ_レポート.GetInteger掲載期間
        Get
            Return 期間_選択項目
        End Get
    End Property

End Class
