' Represents one check-in/check-out visit record from T_AP_チェックインチェックアウト記録 and exposes it through
' both the care-record list interface and the report interface. Most members read the public
' fields directly. Display text, category label and category number all branch on チェック種別. For
' order records (type 3), Makeオーダー記録データlist must be called first: it loads the linked order rows
' into a private list, which GetString内容 later joins into one text. User names, kana and staff job
' types are looked up in mCashManager by the stored keys.
Imports FCLib
Imports FirstCareV5.Lib共通クラス

Public Class cデータ_チェックインチェックアウト記録
    Inherits cデータ_基本
    Implements Iデータ_ケア記録
    Implements Iデータ_レポート

    ''' <summary>
    ''' Key that links this record to its order rows; Makeオーダー記録データlist matches it against the order
    ''' table's FK_AP_更新キー.
    ''' </summary>
    Public AP_更新キー As String
    Public サービス種類 As String
    Public FK_利用者 As String
    Public 氏名 As String
    Public 記録日時 As DateTime
    ''' <summary>
    ''' Record kind that drives GetString内容, GetString分類 and GetString分類番号; the values handled there
    ''' are 1, 2, 3, 9, 10 and 11.
    ''' </summary>
    Public チェック種別 As Integer
    ''' <summary>
    ''' Signature image key. When it is non-empty, both the row display and the report image load
    ''' it; Nothing or empty means no signature.
    ''' </summary>
    Public FK_署名画像キー As String
    Public 申し送り内容 As String
    Public 職員コード As String
    Public 職員名 As String


    ''' <summary>
    ''' Filled only by Makeオーダー記録データlist and read by Getオーダー記録_内容, so it stays empty until that
    ''' call.
    ''' </summary>
    Private オーダー記録データlist As New List(Of cデータ_オーダー記録)
    ''' <summary>
    ''' Receives four strings per order row, in this order: group name, status text, order name and
    ''' remark. Entry i*4 therefore starts row i.
    ''' </summary>
    Property オーダー記録_内容list As List(Of String)
    ''' <summary>
    ''' from ケア記録
    ''' </summary>
    ''' <returns></returns>
    Public Overrides Function ToString() As String
        Dim msg As String = ""
        msg = msg & Me.GetDataClassType.Name & " " & Me.氏名 & "(" & Me.GetString利用者キー & ")" & "記録日時:" & Me.GetString記録日時
        Return msg
    End Function

    Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

    Public Shared ReadOnly Property _TBL名 As String
        Get
            Return "T_AP_チェックインチェックアウト記録"
        End Get
    End Property
    Sub New()
        Me.New(Nothing, _TBL名)
    End Sub
    Sub New(ByVal itemList As List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)
        Dim 変数 As System.Reflection.FieldInfo

        ' Created before the field loop so the list exists even when no order rows are loaded.
        ' GetFields without binding flags returns only public fields, so neither this property's
        ' backing field nor the private order list is passed to ModifyList.
        Me.オーダー記録_内容list = New List(Of String)
        'コンストラクタで一度フィールドにアクセスしておくことで、その後 GetFields した時に出現する。
        For Each 変数 In Me.GetDataClassType.GetFields
            ModifyList(変数.Name)
        Next

    End Sub
    ''' <summary>
    ''' ケア記録行が作成するダイアログ
    ''' </summary>
    ''' <returns></returns>
    Function CreateDlgケア記録(ByVal IsNew As Boolean, 設定画面ID As String) As Form Implements Iデータ_ケア記録.CreateDlgケア記録, Iデータ_レポート.CreateDlgケア記録
        ' Returns Nothing for both interfaces, so this record supplies no edit dialog.
        Return Nothing
    End Function

#Region "Iデータ_ケア記録"
    Public ReadOnly Property GetDateソート用日付() As Date Implements Iデータ_ケア記録.GetDateソート用日付, Iデータ_レポート.GetDateソート用日付
        Get
            Return Me.記録日時
        End Get
    End Property

    Public ReadOnly Property GetIntソート用番号() As Integer Implements Iデータ_ケア記録.GetIntソート用番号
        Get
            Return 1
        End Get
    End Property

    Public ReadOnly Property GetStringソート用利用者氏名カナ() As String Implements Iデータ_ケア記録.GetStringソート用利用者氏名カナ
        Get
            ' Looks up the user by FK_利用者 in the cache and normalizes the kana name with
            ' f_Adjustソート用_姓名 before it is used as a sort key.
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(Me.GetString利用者キー).simeiKana)
        End Get
    End Property

    Public ReadOnly Property GetString記録者() As String Implements Iデータ_ケア記録.GetString記録者, Iデータ_レポート.GetString記録者
        Get
            Return Me.GetString職員名
        End Get
    End Property

    Public ReadOnly Property GetString記録日時() As String Implements Iデータ_ケア記録.GetString記録日時, Iデータ_レポート.GetString記録日時
        Get
            ' Concatenates the Japanese-era date, the bracketed one-character weekday and the
            ' hour-minute time of 記録日時, with no separator added between the parts.
            Return fc.d日付関係.和暦YMD(Me.記録日時) & fc.d日付関係.曜日_カッコつき1文字(Me.記録日時) & fc.d日付関係.時間HM(Me.記録日時)
        End Get
    End Property

    Public ReadOnly Property GetString職員情報() As String Implements Iデータ_ケア記録.GetString職員情報, Iデータ_レポート.GetString職員情報
        Get
            Return Me.職員コード
        End Get
    End Property

    Public ReadOnly Property GetString職員名() As String Implements Iデータ_ケア記録.GetString職員名
        Get
            Return Me.職員名
        End Get
    End Property

    Public ReadOnly Property GetString職種(arg検索中の職種 As String) As String Implements Iデータ_ケア記録.GetString職種
        Get
            ' IIf evaluates both branches, so the staff cache lookup by 職員コード runs even when a job
            ' type is passed in. A non-empty argument is returned unchanged.
            Return IIf("" = arg検索中の職種, mCashManager.Get職員情報(Me.GetString職員情報).職種(True), arg検索中の職種)
        End Get
    End Property

    Public ReadOnly Property GetString内容() As String Implements Iデータ_ケア記録.GetString内容, Iデータ_レポート.GetString内容
        Get
            '1=チェックイン
            '2=チェックアウト
            '3=オーダー記録
            '9=利用者署名
            '10=訪問申し送り
            '11=記録書類

            Dim msg As String = ""
            ' Types 9 and 11, and any value not listed, leave the text as an empty string.
            Select Case Me.Getチェック種別
                Case 1
                    msg = "チェックイン"
                Case 2
                    msg = "チェックアウト"

                Case 3  'オーダー記録
                    ' Reads the private order list, so the result is empty unless
                    ' Makeオーダー記録データlist ran first; the joined text is then passed through
                    ' DecodeChar.
                    msg = fc.s文字関係.DecodeChar(Me.Getオーダー記録_内容)
                Case 9  '利用者署名
                Case 10
                    ' Handover text goes through the same DecodeChar call as order text.
                    msg = fc.s文字関係.DecodeChar(Me.申し送り内容)
                Case 11 '記録書類
                Case Else
            End Select

            Return msg
        End Get
    End Property
    Private Function Getオーダー記録_内容() As String
        '２行で１オーダーだったのを改行

        Dim 戻り As String = ""
        ' Appended directly after each order's text and before its line break; only the last
        ' occurrence is trimmed below.
        Dim s As String = "---------------------------------------------------"
        For Each 実施データ As cデータ_オーダー記録 In Me.オーダー記録データlist
            戻り = 戻り & 実施データ.ToString
            戻り = 戻り & s
            戻り = 戻り & vbCrLf
        Next
        ' Cuts at the last separator, which drops both the final separator and its line break.
        ' Example with orders A and B: A, sep, CRLF, B, sep, CRLF becomes A, sep, CRLF, B. With no
        ' orders the string is empty, pos is -1 and nothing is cut.
        Dim pos As Integer = 戻り.LastIndexOf(s)
        If -1 < pos Then
            戻り = 戻り.Substring(0, pos)
        End If
        Return 戻り
    End Function

    ''' <summary>
    ''' 一覧表示なんかの時に値が使われる
    ''' オーダー記録、申し送り、署名
    ''' </summary>
    Public ReadOnly Property GetString分類() As String Implements Iデータ_ケア記録.GetString分類, Iデータ_レポート.GetString分類
        Get
            '1=チェックイン
            '2=チェックアウト
            '3=オーダー記録
            '9=利用者署名
            '10=訪問申し送り
            '11=記録書類

            Dim msg As String = ""
            Select Case Me.Getチェック種別
                ' Check-in and check-out share one two-line label, so both appear as the same
                ' category. Type 11 and unknown types return an empty string.
                Case 1, 2
                    msg = "チェックイン／" & vbCrLf & "チェックアウト"
                Case 3  'オーダー記録
                    msg = "オーダー記録"
                Case 9  '利用者署名
                    msg = "利用者署名"
                Case 10 '申し送り
                    msg = "訪問申し送り"
                Case 11 '記録書類
                Case Else
            End Select

            Return msg
        End Get
    End Property
    ''' <summary>
    ''' 一覧表示なんかの時に値が使われる
    ''' </summary>
    Public ReadOnly Property GetString分類番号() As Integer Implements Iデータ_ケア記録.GetString分類番号
        Get
            '1=チェックイン
            '2=チェックアウト
            '3=オーダー記録
            '9=利用者署名
            '10=訪問申し送り
            '11=記録書類

            Dim msg As en.ケア記録分類番号 = en.ケア記録分類番号.未定義
            Select Case Me.Getチェック種別
                ' Check-in and check-out both map to the general ケア記録 number. Type 11 and unknown
                ' types keep 未定義.
                Case 1, 2
                    msg = en.ケア記録分類番号.ケア記録
                Case 3  'オーダー記録
                    msg = en.ケア記録分類番号.オーダー記録
                Case 9  '利用者署名
                    msg = en.ケア記録分類番号.利用者署名
                Case 10 '申し送り
                    msg = en.ケア記録分類番号.訪問申し送り
                Case 11 '記録書類
                Case Else
            End Select

            Return msg
        End Get
    End Property

    Public ReadOnly Property GetString分類補助情報() As String Implements Iデータ_ケア記録.GetString分類補助情報
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property GetString利用者キー() As String Implements Iデータ_ケア記録.GetString利用者キー, Iデータ_レポート.GetString利用者キー
        Get
            Return Me.FK_利用者
        End Get
    End Property

    Public ReadOnly Property Getサービス種類() As String Implements Iデータ_ケア記録.Getサービス種類, Iデータ_レポート.Getサービス種類
        Get
            Return Me.サービス種類
        End Get
    End Property
    Public ReadOnly Property Getサービス種類名称() As String Implements Iデータ_ケア記録.Getサービス種類名称, Iデータ_レポート.Getサービス種類名称
        Get
            ' A service type of Nothing or empty returns an empty name without splitting.
            If Me.Getサービス種類 Is Nothing OrElse Me.Getサービス種類.Length = 0 Then Return String.Empty

            Dim 戻り As String = ""
            Dim tmpstr As String
            ' The stored value is a comma-separated list of service type codes. Each code's short
            ' name goes on its own line, so two codes give two lines separated by NewLine.
            For Each サービス種類 As String In Split(Me.Getサービス種類, ",")
                If 戻り <> "" Then
                    戻り &= System.Environment.NewLine
                End If
                tmpstr = サービス種類
                ' Codes accepted by Is小規模系短期利用スケジュール are replaced by the 短期利用 type before the name
                ' lookup, so they all show the short-stay short name.
                If c請求_基本.Is小規模系短期利用スケジュール(fc.ToInt(tmpstr)) Then
                    tmpstr = en.サービス種類.短期利用
                End If
                戻り &= KaigoSeriveTypeInfos.getサービス種類情報(en.StringToenum(Of en.サービス種類)(tmpstr)).短縮名称
            Next
            Return 戻り
        End Get
    End Property

    Public ReadOnly Property GetImage内容() As Image Implements Iデータ_レポート.GetImage内容
        Get
            'レポート用ケア記録一覧の添付データ編集に使用するプロパティー

            Dim myImage As New MyImage
            ' The signature image is loaded only when a key is set. The three flags are assigned
            ' before _LoadData so they are already in place when the data loads.
            If Not String.IsNullOrEmpty(Me.FK_署名画像キー) Then
                myImage.Visible = True

                'イメージの設定
                myImage._Isコンテクスト非表示 = True
                myImage._Isサイズ変換 = True
                myImage._IsThumbnail = True 'サムネイル表示
                myImage._LoadData(Me.FK_署名画像キー)
            End If

            ' The result comes from createThumbnail of _MyOrgImage at 106 by 76; when no key is
            ' set, _LoadData is not called beforehand.
            Return myImage.createThumbnail(myImage._MyOrgImage, 106, 76, True)
        End Get
    End Property
    ''' <summary>
    ''' レポート用ケア記録一覧の掲載データ編集に使用するプロパティー
    ''' </summary>
    ''' <returns></returns>
    Public ReadOnly Property GetImage掲載() As Image Implements Iデータ_レポート.GetImage掲載
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property GetDateソート用掲載期限日() As Date Implements Iデータ_レポート.GetDateソート用掲載期限日
        Get
            ' Nothing for a Date is Date.MinValue, so this record always reports the minimum date
            ' as its posting deadline.
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property GetInteger掲載期間() As Integer Implements Iデータ_レポート.GetInteger掲載期間
        Get
            ' Nothing for an Integer is 0, so the posting period is always 0.
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property GetStringソート用利用者名() As String Implements Iデータ_レポート.GetStringソート用利用者名
        Get
            ' Uses the same cache lookup and kana normalization as GetStringソート用利用者氏名カナ.
            Return cCashComparer(Of Object).f_Adjustソート用_姓名(mCashManager.Get利用者情報(Me.GetString利用者キー).simeiKana)
        End Get
    End Property

    Public ReadOnly Property GetString利用者名() As String Implements Iデータ_レポート.GetString利用者名
        Get
            Return mCashManager.Get利用者情報(Me.GetString利用者キー).simei
        End Get
    End Property

    Public Sub Showデータtoケア記録行Ctl(Ctl As ケア記録行表示Ctl, m検索_職種 As String) Implements Iデータ_ケア記録.Showデータtoケア記録行Ctl
        ' Fills the row control first; the signature layout below is then applied on top of that
        ' result.
        Ctl.ShowDataToScreen(Me, m検索_職種)
        With Ctl
            'Ctlへの各プロパティー設定

            If Me.FK_署名画像キー = "" Then

            Else
                ' With a signature, the image is placed at x 290, and the content box is moved to
                ' x 440 and narrowed to 313 so the two sit side by side. Without a key, the layout
                ' set by ShowDataToScreen is left unchanged.
                .MyImage1.Visible = True
                .MyImage1.Location = New Point(290, 1)
                .MyImage1._LoadData(Me.FK_署名画像キー)
                .rtxt内容.Location = New Point(440, 1)
                .rtxt内容.Width = 313
            End If

        End With
    End Sub


#End Region

    Public ReadOnly Property GetAP更新キー() As String
        Get
            Return Me.AP_更新キー
        End Get
    End Property
    Public ReadOnly Property Getチェック種別() As Integer
        Get
            Return Me.チェック種別
        End Get
    End Property
    Public Sub Makeオーダー記録データlist()
        Dim adoObj As cAdo = fc.AdoObj_Upd
        Dim reader As cAdo
        ' Selects order rows whose FK_AP_更新キー equals this record's AP_更新キー, ordered by 表示順. Single
        ' quotes in the key are doubled so it stays a valid SQL string literal.
        For Each reader In New SelectAll(cデータ_オーダー記録._TBL名, String.Format("[FK_AP_更新キー] = '{0}'", Replace(Me.GetAP更新キー, "'", "''")), "[表示順] ASC", adoObj)
            Dim 新規データ As New cデータ_オーダー記録(reader)
            ' Neither list is cleared first, so a second call appends every row again and
            ' Getオーダー記録_内容 then shows each order twice.
            Me.オーダー記録データlist.Add(新規データ)
            Me.オーダー記録_内容list.Add(新規データ.オーダーグループ名)
            Me.オーダー記録_内容list.Add(新規データ.Get実施状況Str)
            Me.オーダー記録_内容list.Add(新規データ.オーダー名)
            Me.オーダー記録_内容list.Add(新規データ.備考)

        Next
    End Sub

End Class
