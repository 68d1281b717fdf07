' Holds one service-use application record for the table T_サービス計画_居宅_サービス利用申込み, with public fields
' grouped by service-type code, and handles its save, delete and print steps. The constructor
' passes an item list and table name to the base class and then calls ModifyList on a series of
' column names. Saving a new record takes the next 登録seq番号 for the selected user and stamps FK_利用者
' from that same user key. After a successful base save or delete, the user's management
' information is refreshed. PrintKeikakusyo builds one cell list from a header, a body chosen by
' サービス種類, and a footer, and appends it to the caller's list.
Imports FCLib

Partial Public Class cデータ_サービス計画_サービス利用申込み
    Inherits cデータ_基本

    ''' <summary>
    ''' Only set automatically on new saves, from mFirstCare_共通情報.Selected利用者Key; existing records
    ''' keep whatever value was loaded.
    ''' </summary>
    Public FK_利用者 As String
    Public 氏名 As String
    Public 登録seq番号 As Integer
    Public 作成年月日 As DateTime
    Public サービス種類 As String
    Public FK_サービス事業所番号 As String
    Public 担当者名 As String
    Public 申込日 As DateTime
    Public 申込者_氏名 As String
    Public 申込者_続柄 As String
    Public 申込者_住所_郵便番号 As String
    Public 申込者_住所_都道府県 As String
    Public 申込者_住所_市区町村 As String
    Public 申込者_住所_その他 As String
    Public 申込者_TEL As String
    Public 申込者_FAX As String
    Public 利用開始日 As DateTime
    Public wr As String
    Public 主治医施設 As String
    Public 主治医師名 As String
    Public 主治医住所 As String
    Public 主治医TEL As String

    '種類11
    Public 種類11_生活_調理_有無 As Boolean
    Public 種類11_生活_洗濯_有無 As Boolean
    Public 種類11_生活_掃除_有無 As Boolean
    Public 種類11_生活_買物_有無 As Boolean
    Public 種類11_生活_その他_有無 As Boolean
    ''' <summary>
    ''' Free text that goes with the 種類11_生活_その他_有無 flag above; 種類11_身体_その他 pairs with its own flag
    ''' in the same way.
    ''' </summary>
    Public 種類11_生活_その他 As String
    Public 種類11_身体_食事_有無 As Boolean
    Public 種類11_身体_排泄_有無 As Boolean
    Public 種類11_身体_衣類_有無 As Boolean
    Public 種類11_身体_入浴_有無 As Boolean
    Public 種類11_身体_清拭_有無 As Boolean
    Public 種類11_身体_洗髪_有無 As Boolean
    Public 種類11_身体_外出_有無 As Boolean
    Public 種類11_身体_その他_有無 As Boolean
    Public 種類11_身体_その他 As String
    '/種類11


    '種類12
    Public 種類12_第１希望曜日 As String
    Public 種類12_第２希望曜日 As String
    Public 種類12_第３希望曜日 As String
    Public 種類12_第１希望時間 As DateTime
    Public 種類12_第２希望時間 As DateTime
    Public 種類12_第３希望時間 As DateTime
    '/種類12

    '種類13,14,16
    Public 種類13_14_16_第１希望曜日 As String
    Public 種類13_14_16_第２希望曜日 As String
    Public 種類13_14_16_第３希望曜日 As String
    Public 種類13_14_16_希望時間から As DateTime
    Public 種類13_14_16_希望時間まで As DateTime
    Public 種類13_14_16_希望利用日_週 As String
    Public 種類13_14_16_希望利用日_月 As String
    '/種類13,14,16

    '種類15
    Public 種類15_第１希望_月 As Boolean
    Public 種類15_第１希望_火 As Boolean
    Public 種類15_第１希望_水 As Boolean
    Public 種類15_第１希望_木 As Boolean
    Public 種類15_第１希望_金 As Boolean
    Public 種類15_第１希望_土 As Boolean
    Public 種類15_第１希望_日 As Boolean

    ''' <summary>
    ''' Each weekday is a separate Boolean, so a first or second choice can mark several days at
    ''' once.
    ''' </summary>
    Public 種類15_第２希望_月 As Boolean
    Public 種類15_第２希望_火 As Boolean
    Public 種類15_第２希望_水 As Boolean
    Public 種類15_第２希望_木 As Boolean
    Public 種類15_第２希望_金 As Boolean
    Public 種類15_第２希望_土 As Boolean
    Public 種類15_第２希望_日 As Boolean

    Public 種類15_希望利用日_週 As String
    Public 種類15_希望サービス_レクリエーション As Boolean
    Public 種類15_希望サービス_機能訓練 As Boolean
    Public 種類15_希望サービス_入浴 As Boolean
    Public 種類15_希望サービス_送迎 As Boolean
    Public 種類15_希望サービス_食事 As Boolean

    ''' <summary>
    ''' Unlike the 種類11 flags, these 有無 values are Strings rather than Booleans.
    ''' </summary>
    Public 種類15_機能障害_有無 As String
    Public 種類15_既往症_有無 As String
    Public 種類15_使用薬_有無 As String
    Public 種類15_アレルギー_有無 As String
    Public 種類15_機能障害_テキスト As String
    Public 種類15_既往症_テキスト As String
    Public 種類15_使用薬_テキスト As String
    Public 種類15_アレルギー_テキスト As String

    Public 種類15_自宅の状況 As String
    Public 種類15_自宅の状況_テキスト As String
    Public 種類15_玄関までの段差_有無 As String
    Public 種類15_エレベーター_有無 As String
    Public 種類15_周辺に狭い路地_有無 As String

    Public 種類15_緊急_氏名 As String
    Public 種類15_緊急_続柄 As String
    Public 種類15_緊急_住所_郵便 As String
    Public 種類15_緊急_住所_都道府県 As String
    Public 種類15_緊急_住所_市区町村 As String
    Public 種類15_緊急_住所 As String
    Public 種類15_緊急_TEL As String
    '/種類15

    '種類17

    '/種類17

    '種類21
    Public 種類21_利用希望日１から As DateTime
    Public 種類21_利用希望日１まで As DateTime
    Public 種類21_利用希望日２から As DateTime
    Public 種類21_利用希望日２まで As DateTime

    Public 種類21_送迎サービス１ As String
    Public 種類21_送迎サービス２ As String

    Public 種類21_機能障害_有無 As String
    Public 種類21_既往症_有無 As String
    Public 種類21_使用薬_有無 As String
    Public 種類21_アレルギー_有無 As String
    Public 種類21_機能障害_テキスト As String
    Public 種類21_既往症_テキスト As String
    Public 種類21_使用薬_テキスト As String
    Public 種類21_アレルギー_テキスト As String

    Public 種類21_自宅の状況 As String
    Public 種類21_自宅の状況_テキスト As String
    Public 種類21_玄関までの段差_有無 As String
    Public 種類21_エレベーター_有無 As String
    Public 種類21_周辺に狭い路地_有無 As String
    '/種類21

    Private m新規_作成日 As DateTime
    Public Property 新規_作成日() As DateTime
        Get
            ' For a DateTime, Nothing is DateTime.MinValue, so callers see MinValue whenever
            ' mAdo.isNullDate reports the stored date as null.
            If mAdo.isNullDate(m新規_作成日) Then
                Return Nothing
            Else
                Return m新規_作成日
            End If
        End Get
        Set(value As DateTime)
            m新規_作成日 = value
        End Set
    End Property
    Private m新規_登録seq番号 As Integer
    Public Property 新規_登録seq番号() As Integer
        Get
            ' For an Integer, Nothing is 0, so both branches hand back the stored value; an unset
            ' number reads as 0.
            If m新規_登録seq番号 = Nothing Then
                Return Nothing
            Else
                Return m新規_登録seq番号
            End If
        End Get
        Set(value As Integer)
            m新規_登録seq番号 = value
        End Set
    End Property
    Private m新規_サービス種類 As String
    Public Property 新規_サービス種類() As String
        Get
            ' In VB, comparing a Nothing string with "" is True, so an unset value reads as ""
            ' rather than Nothing.
            If m新規_サービス種類 = "" Then
                Return ""
            Else
                Return m新規_サービス種類
            End If
        End Get
        Set(value As String)
            m新規_サービス種類 = value
        End Set
    End Property
    '申込者住所
    Public ReadOnly Property 申込者_住所_結合() As String
        Get
            ' The & operator treats Nothing as empty, so missing parts simply drop out. For
            ' example, only 都道府県 "A" and その他 "C" give "AC". The postal code is not included.
            Return 申込者_住所_都道府県 & 申込者_住所_市区町村 & 申込者_住所_その他
        End Get
    End Property
    '/申込者住所

    '複写時に高さを基準としてずらす変数
    Public 複写フラグ As Boolean
    Public 高さ基準変数 As Integer

    Public 主治医_郵便番号 As String
    Public 主治医_都道府県 As String
    Public 主治医_市区町村 As String

    Public Sub New()
        ' Passes no item list and the same table name that SaveData_Lock直後 uses when it looks up
        ' the next sequence number.
        Me.New(Nothing, "T_サービス計画_居宅_サービス利用申込み")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)

        ModifyList("FK_利用者") '本来は文字列だが数字が入っているため
        ModifyList("氏名")
        ModifyList("登録seq番号")
        ModifyList("作成年月日")

        ModifyList("サービス種類")
        ModifyList("サービス事業所名称")
        ModifyList("計画作成者名")
        ModifyList("計画作成者コード")

        ModifyList("利用者_生年月日")
        ModifyList("利用者_郵便")
        ModifyList("利用者_住所")
        ModifyList("利用者_TEL")
        ModifyList("支援事業所_名称")
        ModifyList("支援事業所_番号")
        ModifyList("支援事業所_住所")
        ModifyList("支援事業所_電話番号")
        ModifyList("支援事業所_FAX")
        ModifyList("保険者_名称")
        ModifyList("保険者番号")
        ModifyList("被保険者番号")
        ModifyList("有効FROM")
        ModifyList("有効TO")
        ModifyList("要介護度")
        ModifyList("申請区分")


    End Sub
    Public Overrides Sub ClearData()
        ' Adds nothing to the base clearing; no field of this class is reset here.
        MyBase.ClearData()
    End Sub
    Public Overrides Function GetDataClassType() As Type
        ' Returns the runtime type, so an instance of a derived class reports its own type.
        Return Me.GetType
    End Function
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean

        ' Only new records get a number. The lookup is limited to the selected user's rows, and
        ' single quotes are doubled so a key such as ab'c becomes ab''c and stays inside the SQL
        ' literal.
        If isNew Then
            登録seq番号 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_居宅_サービス利用申込み", "登録seq番号", False,
            String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key.Replace("'", "''")))

        End If

        ' Always reports success; a failed number lookup is not turned into False here.
        Return True
    End Function

    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean

        Dim SR As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        ' Assigned before the base save so the new row is stored under the selected user.
        If isNew Then
            FK_利用者 = mFirstCare_共通情報.Selected利用者Key

        End If

        ' If the base save fails, this returns False before the management information is touched.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False

        ' Runs only after a successful base save and uses FK_利用者, which was set above for new
        ' records.
        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)


        Return True
    End Function

    Public Overrides Function SaveData_Extra(adoObj As cAdo, ByRef isUpdate As Boolean) As Boolean

        ' isUpdate is ByRef, so the caller always sees True after this call.
        isUpdate = True
        Return True
    End Function

    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean

        ' Same order as saving: the management information is refreshed only after the base delete
        ' succeeds.
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False

        mCashManager.Update管理情報_利用者基本(adoObj, FK_利用者, False)

        Return True
    End Function


    Public Sub PrintKeikakusyo(ByRef argPrintDataListOfList As List(Of List(Of c印刷_Cell)))

        '印刷データのインスタンス生成
        Dim printDataList As New List(Of c印刷_Cell)
        ' This printable width is passed to every section builder so they all lay out against the
        ' same width.
        Dim PW As Integer = m印刷処理.PrintableSize.Width

        Dim SR As cCashRiyosya = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key)

        'ヘッダー
        printHeader(printDataList, PW)

        '内容
        Select Case サービス種類
            ' Matches the whole label, including its numeric prefix, so the text must match
            ' exactly. Types 15 and 78 share one layout, and any other value gets only the header
            ' and footer.
            Case "11.訪問介護"
                printSyurui11(printDataList, PW)
            Case "12.訪問入浴介護"
                printSyurui12(printDataList, PW)
            Case "13.訪問看護"
                printSyurui13(printDataList, PW)
            Case "14.訪問リハビリ"
                printSyurui14(printDataList, PW)
            Case "15.通所介護", "78.地域密着型通所介護"
                printSyurui15(printDataList, PW)
            Case "16.通所リハビリ"
                printSyurui16(printDataList, PW)
            Case "17.福祉用具貸与"        '2020年7月17日追記
                printSyurui17(printDataList, PW)
            Case "21.短期入所・療養"
                printSyurui21(printDataList, PW)
            Case Else

        End Select
        printFooter(printDataList, PW)

        ' Each call appends one finished cell list, so repeated calls build up several entries in
        ' the caller's list.
        argPrintDataListOfList.Add(printDataList)
    End Sub

End Class
