' The main part of cデータ_簡易アセスメント (T_アセスメント_簡易アセスメント): the record's keys and the face-sheet and assessment-sheet fields the print parts read, written from the screen f簡易アセスメント's Tags ("寝返り,varchar,10,自立", check boxes as Boolean), the print parts and the callers c簡易アセスメント and c印刷_アセスメント_簡易アセスメント.

Partial Public Class cデータ_簡易アセスメント
    Inherits cデータ_基本

    Public 作成番号 As Integer
    ''' <summary>一覧表示だけの番号（表示モード制御のとき、利用者ごとに 1 から振り直す）。DB には保存しない。</summary>
    Public 表示用_作成番号 As Integer
    Public 登録seq番号 As Integer
    ''' <summary>作成したときの業務モード（en.アセスメント_業務モード の 支援 / 提供）。</summary>
    Public 作成モード As String
    Public 表示モード As String

    Public 作成年月日 As DateTime
    Public 作成者 As String
    Public 氏名 As String
    Public 初回受付日 As DateTime
    Public 受付対応者 As String
    Public 相談者_氏名 As String
    Public 相談者_続柄 As String
    Public 受付方法 As String
    Public 緊急_住所_郵便 As String
    Public 緊急_住所 As String
    Public 緊急_続柄 As String
    Public 緊急_住所_都道府県 As String
    Public 緊急_住所_市区町村 As String
    Public 緊急_氏名 As String
    Public 緊急_携帯TEL As String
    Public 緊急_TEL As String
    Public 緊急_主治医住所_郵便 As String
    Public 主治医住所 As String
    Public 緊急_主治医住所_都道府県 As String
    Public 緊急_主治医住所_市区町村 As String
    Public 主治医施設 As String
    Public 主治医師名 As String
    Public 主治医TEL As String
    Public 主治医FAX As String
    Public 支援事業所_番号 As String
    Public 地域包括支援センター事業者番号 As String
    Public 支援事業所_ケアマネ As String
    Public 支援事業所_住所 As String
    Public 支援事業所_郵便番号 As String
    Public 支援事業所_都道府県 As String
    Public 支援事業所_市区町村 As String
    Public 支援事業所_TEL As String
    Public 支援事業所_FAX As String
    Public 家族図 As String
    Public 生活状況_入院 As String
    Public 生活状況_住居の状況 As String
    Public 生活状況_アパート As String
    Public 生活状況_マンション As String
    Public 生活状況_エレベータ As Boolean
    Public 生活状況_その他 As String
    Public 居室_専用居室 As String
    Public 居室_専用居_テキスト As String
    Public 居室_冷暖房 As String
    Public 居室_段差 As String
    Public トイレ As String
    Public トイレ_手すり As String
    Public トイレ_段差 As String
    Public 浴室 As String
    Public 浴室_手すり As String
    Public 浴室_段差 As String
    Public 寝室 As String
    Public 主介護者 As String
    Public 主介護者_テキスト As String
    Public 主介護者_健康状態 As String
    Public 主介護者_備考 As String
    Public 主介護者_仕事 As String
    Public 主介護者_仕事_テキスト As String
    Public アセスメント理由 As String
    Public アセスメント回数 As String
    Public 既往症 As String
    Public 現症病 As String
    Public 服用中の薬 As String
    Public 下痢 As Boolean
    Public 排尿困難 As Boolean
    Public 頻尿 As Boolean
    Public うつ状態 As Boolean
    Public 嘔吐 As Boolean
    Public 吐き気 As Boolean
    Public 浮腫 As Boolean
    Public めまい As Boolean
    Public 麻痺 As Boolean
    Public 麻痺_テキスト As String
    Public 痛み As Boolean
    Public 痛み_テキスト As String
    Public 寝返り As String
    Public 移動 As String
    Public 起き上がり As String
    Public 移動手段 As String
    Public 歩行 As String
    Public 座位保持 As String
    Public 入浴 As String
    Public 立ち上がり As String
    Public 整容 As String
    Public 立位保持 As String
    Public 着替え As String
    Public 食事 As String
    Public 移乗 As String
    Public 排泄 As String
    Public 調理 As String
    Public 金銭管理 As String
    Public 掃除 As String
    Public 服薬管理 As String
    Public 洗濯 As String
    Public 電話の利用 As String
    Public 買物 As String
    Public 交通機関 As String
    Public 読書 As String
    Public 物忘れ As String
    Public 物忘れ_テキスト As String
    Public 物取られ As Boolean
    Public 精神状態_なし As Boolean
    Public 精神状態_妄想 As Boolean
    Public 精神状態_その他 As Boolean
    Public 精神状態_その他_テキスト As String
    Public 精神状態_幻覚 As Boolean
    Public 精神状態_興奮 As Boolean
    Public 精神状態_せん妄 As Boolean
    Public 言語理解 As String
    Public 意思の伝達 As String
    Public 視力 As String
    Public 他者の理解 As String
    Public 聴力 As String
    Public 補聴器 As String
    Public 社会活動参加 As String
    Public 喪失感 As String
    Public 参加意欲 As String
    Public 孤立 As String
    Public 尿意 As String
    Public 失禁 As String
    Public 便意 As String
    Public 便秘 As String
    Public おむつ使用 As Boolean
    Public ポータブルトイレ As Boolean
    Public カテーテル As Boolean
    Public 採尿器 As Boolean
    Public 辱そう As String
    Public かゆみ As String
    Public 湿疹 As String
    Public 辱そう_テキスト As String
    Public かゆみ_テキスト As String
    Public 湿疹_テキスト As String
    Public 疥癬 As String
    Public 感染症 As String
    Public 皮膚_その他 As String
    Public 生活実態_その他 As String
    Public 住居の間取り As String

    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType()
    End Function

    Public Sub New()
        MyClass.New(Nothing, FCLib.mAdo.TBL_ASESUMENTO)
    End Sub

    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ModifyList("FK_利用者")
        ModifyList("作成番号")
        ModifyList("作成モード")
    End Sub

    ''' <summary>A new sheet takes the next 作成番号 among its user's sheets, as the guideline numbers its rows.</summary>
    Public Overrides Function SaveData_Lock直後(adoObj As FCLib.cAdo, isNew As Boolean) As Boolean
        If isNew Then
            作成番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, SQL_TblName, "作成番号", False, String.Format("[FK_利用者] = '{0}'", Replace(FK_利用者, "'", "''")))
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds the sheet's pages to argPrintDataListOfList: フェースシート 1 and 2, then アセスメントシート 1 and 2.
    ''' With Isフェースシートのみ (the new layout) only the face sheets are added; the assessment pages
    ''' then come from rptアセスメント.
    ''' </summary>
    Public Sub PrintKeikakusyo(ByRef argPrintDataListOfList As List(Of List(Of c印刷_Cell)), ByVal Isフェースシートのみ As Boolean)
        Dim printWidth As Integer = m印刷処理.PrintableSize.Width
        Dim pdList As List(Of c印刷_Cell)

        pdList = New List(Of c印刷_Cell)
        print簡易アセスメント_フェースシート1(pdList, printWidth)
        argPrintDataListOfList.Add(pdList)

        pdList = New List(Of c印刷_Cell)
        print簡易アセスメント_フェースシート2(pdList, printWidth)
        argPrintDataListOfList.Add(pdList)

        If Isフェースシートのみ Then Exit Sub

        pdList = New List(Of c印刷_Cell)
        print簡易アセスメント_アセスメントシート1(pdList, printWidth)
        argPrintDataListOfList.Add(pdList)

        pdList = New List(Of c印刷_Cell)
        print簡易アセスメント_アセスメントシート2(pdList, printWidth)
        argPrintDataListOfList.Add(pdList)
    End Sub

End Class
