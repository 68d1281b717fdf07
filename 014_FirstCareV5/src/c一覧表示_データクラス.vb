' Holds one row of a list screen as public fields that callers fill and read, grouped by feature:
' document dates, billing amounts, ADL tallies, facility applications, meal and vital records, and
' residence charges. Rows sort through IComparable, and the shared 一覧_ソート_mode picks the field
' CompareTo reads, so every row in every list sorts by the same key and the mode must be set
' before a sort. Most modes compare date fields and treat unset dates as the earliest, while three
' modes compare text. ToString and two read-only properties derive values from the row's cached
' user and insured-card data.
Imports FCLib


''' <summary>
''' 一覧表示用に、１行分のデータを格納するクラス
''' </summary>
Public Class c一覧表示_データクラス
    Implements IComparable

    ''' <summary>
    ''' Builds a one-line text of the user's name followed by the display unit counts and cost
    ''' amounts. It returns an empty string when 利用者キャッシュデータ is Nothing, so rows without user data
    ''' print nothing.
    ''' </summary>
    Public Function ToString() As String
        Dim s As String = ""
        ' Nothing is appended without user data, so the unit and amount fields are not shown even
        ' if they are set.
        If Me.利用者キャッシュデータ IsNot Nothing Then
            s &= Me.利用者キャッシュデータ.simei
            s &= " 給付単位数:" & Me.表示用_給付単位数
            s &= " 制限給付単位数:" & Me.表示用_制限給付単位数
            s &= " 自費単位数:" & Me.表示用_自費単位数
            s &= " 計画単位数:" & Me.表示用_計画単位数
            s &= " 利用単位数:" & Me.表示用_利用単位数
            s &= " 保険負担額:" & Me.表示用_保険負担額
            s &= " 公費負担額:" & Me.表示用_公費負担額
            s &= " 利用者負担額:" & Me.表示用_利用者負担額
        End If
        Return s
    End Function
    Public 行Index As Integer 'Get用

    ''' <summary>
    ''' Shared, so one value governs CompareTo for every instance. Setting it for one list changes
    ''' how any other list of these rows sorts until it is set again.
    ''' </summary>
    Public Shared 一覧_ソート_mode As en.一覧_ソート_Mode
    ''' <summary>
    ''' Read by ToString, by 居宅支援_Is設定不可 and by the 利用者_住所 sort mode, which dereferences it without
    ''' a Nothing check.
    ''' </summary>
    Public 利用者キャッシュデータ As cCashRiyosya
    Public 被保険者証データ As cCashHokensyo
    Public 事業所キャッシュデータ As cCashJigyosyo

    'Excelシート出力用 ******************
    Public Is請求履歴 As Boolean
    Public よみ As String = ""
    Public 担当者 As String = ""
    Public 基準年月 As String = ""
    Public 事業所 As String = ""
    Public Is他事業所 As Boolean = False 'logic関数で値が入るときと、最初から入れているときがある

    Public 要介護度 As String = ""
    Public Dis負担割合 As String = ""
    Public 申請区分 As String = ""
    Public 請求先 As String = ""

    '事業所指定データから追加したパラメータ *************************
    Public Chk有効 As Boolean = False
    Public Chk予防 As Boolean = False
    Public Chk事業対象 As Boolean = False

    Public Dis利用者名 As String = ""
    Public Dis被保険者番号 As String = ""
    Public Dis申請区分 As String = ""

    Public Dis要介護度 As String = ""
    Public Dis被保険者証有効期限 As String = ""
    Public Dis担当者名 As String = ""

    Public 利用者_独居高齢者 As String = ""
    Public 利用者_認知症度 As String = ""
    Public 利用者_中山間地域居住 As String = ""

    Public Dis基本調査票No As Integer = 0
    Public Dis基本調査票Date As Date = Nothing
    Public Dis担当者会議No As Integer = 0
    Public Dis担当者会議Date As Date = Nothing
    Public Dis居宅サービス計画No As Integer = 0
    Public Dis居宅サービス計画Date As Date = Nothing
    Public Dis予防サービス計画No As Integer = 0
    Public Dis予防サービス計画Date As Date = Nothing
    Public DisモニタリングOr評価表No As Integer = 0
    Public DisモニタリングOr評価表Date As Date = Nothing
    Public Dis経過記録No As Integer = 0
    Public Dis経過記録Date As Date = Nothing

    Public Dis簡易アセスメントNo As Integer = 0
    Public Dis簡易アセスメントDate As Date = Nothing
    Public DisガイドラインNo As Integer = 0
    Public DisガイドラインDate As Date = Nothing
    Public Dis包括的自立支援No As Integer = 0
    Public Dis包括的自立支援Date As Date = Nothing

    Public Dis提供サービス計画No As Integer = 0
    Public Dis提供サービス計画Date As Date = Nothing
    Public Dis提供サービス報告Date As Date = Nothing
    Public Dis提供サービス計画_訪問看護指示書_開始Date As Date = Nothing '出力されていたら日付が入っている
    Public Dis提供サービス計画_訪問看護指示書_終了Date As Date = Nothing '出力されていたら日付が入っている
    Public Dis提供サービス計画_訪問看護情報提供書Date As Date = Nothing '出力されていたら日付が入っている

    Public Dis提供_経過記録No As Integer = 0
    Public Dis提供_経過記録Date As Date = Nothing

    '**********************************

    Public Is医療 As Boolean = False
    Public Is実績あり_医療 As Boolean = False
    Public Is実績あり_介護 As Boolean = False
    Public en介護と医療_利用者ステータス As en.介護と医療 = en.介護と医療.未定義
    Public 医療用_保険負担額 As Integer = 0
    Public 医療用_利用者負担額 As Integer = 0
    Public 医療用_公費負担額 As Integer = 0

    Public Is要支援_総合事業のみ利用 As Boolean = False
    Public 総合事業_定率定額_サービスコード As String

    Public Dis機能訓練加算1_達成日 As Date = Nothing
    Public Dis機能訓練加算2_達成日 As Date = Nothing
    Public Is当月分あり As Boolean = False


    '【ADL値】ソート処理 ****************************
    Public ADL一覧_要介護度 As String
    Public ADL一覧_申請区分 As String

    Public ADL一覧_初回認定日 As Date

    Public ADL一覧_初回認定から12月以内 As Boolean

    ''' <summary>
    ''' New Integer(12) allocates 13 elements, indices 0 to 12, so 12 is a valid index. The two
    ''' arrays that follow and 月別ADL件数 have the same size.
    ''' </summary>
    Public ADL一覧_ADL値() As Integer = New Integer(12) {} '12月を表す
    Public ADL一覧_ADL値測定日() As Date = New Date(12) {} '日付
    Public ADL一覧_月別利用有無() As Boolean = New Boolean(12) {} '利用者 利用情報クラス


    Public ADL一覧_サービス種類 As String
    Public ADL一覧_事業所番号 As String

    Public ADL一覧_利得値 As String


    Public ADL一覧_開始月 As Integer
    Public ADL一覧_終了月 As Integer


    Public ADL一覧_月別ADL件数() As Integer = New Integer(12) {} '12月を表す


    Public ADL一覧_5H以上_回数 As Integer

    Public ADL一覧_5H未満_回数 As Integer

    Public ADL一覧_6月連続利用 As Boolean
    Public ADL一覧_5H以上が5H未満より多い As Boolean

    Public ADL一覧_要介護3から5 As Boolean

    Public ADL一覧_両月にADL値提出 As Boolean

    Public ADL一覧_区分 As Integer
    Public ADL一覧_利得値降順上位 As Boolean

    Public ソート用_キー_補助情報 As String

    '報酬請求用 *************************
    Public 表示用_利用者_入居中 As Boolean
    Public 表示用_利用者_入居者不在 As Boolean
    Public 表示用_申請区分 As String
    Public 表示用_FK_支援事業所 As String
    Public 表示用_FK_支援事業所_担当者名 As String
    Public 一覧表示用_担当者ID As String
    Public 表示用_プラン状態 As String



    Public 表示用_週月スケジュール_最新更新日 As Date
    Public 表示用_確定日時 As Date
    ''' <summary>
    ''' One statement declares five Integer fields. All five appear in ToString.
    ''' </summary>
    Public 表示用_利用単位数, 表示用_計画単位数, 表示用_給付単位数, 表示用_制限給付単位数, 表示用_自費単位数 As Integer
    Public 表示用_備考 As String

    Public 表示用_Is試算データあり As Boolean
    Public 表示用_更新日時 As Date
    Public 表示用_初回加算 As String
    Public 表示用_運営減算 As String
    Public 表示用_保険負担額 As Integer
    Public 表示用_公費負担額 As Integer
    Public 表示用_利用者負担額 As Integer

    Public 表示用_実施チェック As Boolean
    Public 表示用_事業所番号 As String
    Public 表示用_事業所名 As String
    Public 表示用_サービス種類 As String
    Public 表示用_自費優先 As Integer
    Public 表示用_請求対象外 As Boolean

    Public 内部キー_FK_利用者 As String
    Public 内部キー_FK_事業者 As String
    Public 内部キー_実績単位数TBL_更新キー As String


    Public 内部キー_請求履歴TBL_更新キー As String

    '請求 計算一覧専用
    Public 表示用_請求計算完了日時 As Date
    Public 表示用_請求対象年月 As Date
    Public 表示用_請求先 As String
    Public 表示用_請求事業所番号 As String
    Public 表示用_請求該当者数 As Integer
    Public 表示用_請求内容 As String
    Public 表示用_請求出力先 As String
    Public 表示用_請求メモ As String

    Public 表示用_サービス日 As Date
    Public 表示用_サービス開始_終了時間 As String
    Public 表示用_サービス名称 As String
    Public 表示用_サービス種類数 As Integer
    Public 表示用_利用者件数 As Integer
    Public 表示用_利用回数 As Integer

    Public 表示用_付帯サービス限定_被保険者番号 As String

    Public 表示用_付帯サービス_行ごとの合計件数 As Integer
    Public 表示用_付帯サービス_行ごとの合計金額 As Integer
    ''' <summary>
    ''' Declared without a size, so this array and the next stay Nothing until a caller assigns
    ''' them.
    ''' </summary>
    Public 付帯_サービス_保険外コード() As String
    Public 付帯_サービス_保険外件数() As Integer

    '*********************************
    Public 内部キー_更新キー As String '内部キーとはちょっと違う

    Public 月間スケジュール As c月間DB_データ

    Public Dic一行分の月間スケジュール As Dictionary(Of String, c月間DB_データ)

    Public 月単位情報 As c請求_月単位情報 'c一行分の月間スケジュールクラスのattribute

    Public Is更新あり As Boolean
    Public Is月単位情報_更新あり As Boolean

    'DB追加テーブル処理用
    Public 入浴記録データ As cデータ_入浴記録
    Public 訓練記録データ As cデータ_機能訓練記録01_基本

    Public 居宅支援_対象年月01日 As Date
    Public 居宅支援_契約日 As Date
    Public 居宅支援_Is変更あり As Boolean
    Public 居宅支援_Is未利用 As Boolean
    Public 居宅支援_実績状態 As String
    Public 居宅支援_前月_実績状態 As String
    Public 居宅支援_前前月_実績状態 As String
    Public 居宅支援_合計_利用単位数 As Integer
    Public 居宅支援_Is初回加算_要確認 As Boolean
    Public 居宅支援_居宅介護支援費 As String
    Public 居宅支援_初回加算 As String
    Public 居宅支援_退院_退所加算 As String
    Public 居宅支援_中山間地域加算 As String
    Public 居宅支援_入院時連携加算 As String
    Public 居宅支援_運営基準減算 As String

    Public 居宅支援_小規模多機能連携加算 As String
    Public 居宅支援_緊急時カンファレンス加算 As String
    Public 居宅支援_看護小規模連携加算 As String
    Public 居宅支援_ターミナルケア加算 As String

    '入所申込み用
    Public 施設利用_FK_利用者 As String
    Public 施設利用_申込み番号 As Integer
    Public 施設利用_通所系サービス As Boolean
    Public 施設利用_短期系サービス As Boolean
    Public 施設利用_施設系サービス As Boolean

    Public 施設利用_受付日付 As Date
    Public 施設利用_受付時間 As Date
    Public 施設利用_受付担当 As String
    Public 施設利用_利用者名 As String
    Public 施設利用_申込者名 As String
    Public 施設利用_本人との関係 As String
    Public 施設利用_申込み状態 As String
    Public 施設利用_申込み状態_その他 As String
    Public 施設利用_予定日 As Date 'この空白はYYYY/MM/DD → \ [YYYY]年[MM]月[DD]日 に自動で出力する
    Public 施設利用_利用希望時期_区分 As String
    Public 施設利用_利用希望時期_期日 As String
    Public 施設利用_利用希望時期_その他 As String
    Public 施設利用_要介護度 As String
    Public 施設利用_申込み区分 As String
    Public 施設利用_面談日付 As Date 'この空白はYYYY/MM/DD → \ [YYYY]年[MM]月[DD]日 に自動で出力する
    Public 施設利用_面談時間 As Date '編集書式 「HH:mm」 OLEチェックボックス リストボックスの編集ロックをFalse
    Public 施設利用_面談場所 As String
    Public 施設利用_面談担当者 As String
    Public 施設利用_判定会予定日 As Date
    Public 施設利用_性別 As String
    Public 施設利用_希望する部屋 As String
    Public 施設利用_認知症度 As String

    Public 施設利用_入所予定日 As Date

    Public 食事管理情報_登録状況一覧用_データ As cデータ_食事管理情報

    Public 食事管理情報_Is施設に在所していない As Boolean
    Public 食事管理情報_対象年月日 As Date
    Public 食事管理情報_基準年月_初日 As Date
    Public 食事管理情報_利用サービス As String
    Public 食事管理情報_区分_朝 As String
    Public 食事管理情報_区分_理由_朝 As String

    Public 食事管理情報_区分_昼 As String
    Public 食事管理情報_区分_理由_昼 As String

    Public 食事管理情報_区分_夕 As String
    Public 食事管理情報_区分_理由_夕 As String

    Public 食事管理情報_食種区分_朝 As String
    Public 食事管理情報_食種区分_昼 As String
    Public 食事管理情報_食種区分_夕 As String
    Public 食事管理情報_食種区分_療養食_朝 As String
    Public 食事管理情報_食種区分_療養食_昼 As String
    Public 食事管理情報_食種区分_療養食_夕 As String

    Public 食事管理情報_主食区分_朝 As String
    Public 食事管理情報_主食区分_昼 As String
    Public 食事管理情報_主食区分_夕 As String
    Public 食事管理情報_副食形態_朝 As String
    Public 食事管理情報_副食形態_昼 As String
    Public 食事管理情報_副食形態_夕 As String

    Public 食事管理情報_施設入所区分 As String
    Public 食事管理情報_建物区分 As String

    Public 食事管理情報_食数_普通食_朝 As Integer
    Public 食事管理情報_食数_流動食_朝 As Integer
    Public 食事管理情報_食数_療養食_朝 As Integer
    Public 食事管理情報_食数_その他_朝 As Integer
    Public 食事管理情報_食数_食止め_朝 As Integer

    Public 食事管理情報_食数_普通食_amおやつ As Integer
    Public 食事管理情報_食数_その他_amおやつ As Integer
    Public 食事管理情報_食数_食止め_amおやつ As Integer

    Public 食事管理情報_食数_普通食_昼 As Integer
    Public 食事管理情報_食数_流動食_昼 As Integer
    Public 食事管理情報_食数_療養食_昼 As Integer
    Public 食事管理情報_食数_その他_昼 As Integer
    Public 食事管理情報_食数_食止め_昼 As Integer

    Public 食事管理情報_食数_普通食_pmおやつ As Integer
    Public 食事管理情報_食数_その他_pmおやつ As Integer
    Public 食事管理情報_食数_食止め_pmおやつ As Integer

    Public 食事管理情報_食数_普通食_夕 As Integer
    Public 食事管理情報_食数_流動食_夕 As Integer
    Public 食事管理情報_食数_療養食_夕 As Integer
    Public 食事管理情報_食数_その他_夕 As Integer
    Public 食事管理情報_食数_食止め_夕 As Integer

    Public 食事管理情報_開始年月日 As Date

    Public 日常業務_食事摂取_Is食止め As Boolean
    Public 日常業務_食事摂取_Is食事箋または連絡票の退所による食止め As Boolean

    Public 日常業務_食事摂取_食止め_理由 As String
    Public 日常業務_食事摂取_対象年月日 As Date
    Public 日常業務_食事摂取_食事またはおやつ As String
    Public 日常業務_食事摂取_主食 As String
    Public 日常業務_食事摂取_副食 As String
    Public 日常業務_食事摂取_汁物 As String
    Public 日常業務_食事摂取_お茶類 As String
    Public 日常業務_食事摂取_おやつ As String
    Public 日常業務_食事摂取_飲み物 As String
    Public 日常業務_食事摂取_その他水分摂取 As String
    Public 日常業務_食事摂取_メモ As String
    Public 日常業務_食事摂取_備考 As String
    Public 日常業務_食事摂取_Is全て入力済み As Boolean
    Public 日常業務_食事摂取_更新キー As String

    Public バイタル管理情報_施設入所区分 As String
    Public バイタル管理情報_建物区分 As String
    Public バイタル管理情報_Is施設に在所していない As Boolean

    Public 日常業務_バイタル_記録日時 As Date
    Public 日常業務_バイタル_脈拍 As String
    Public 日常業務_バイタル_呼吸 As String
    Public 日常業務_バイタル_血圧_高 As String
    Public 日常業務_バイタル_血圧_低 As String
    Public 日常業務_バイタル_体温 As String
    Public 日常業務_バイタル_酸素 As String

    Public 日常業務_バイタル_コメント As String

    Public 日常業務_バイタル_前回_記録日時 As Date
    Public 日常業務_バイタル_前回_脈拍 As String
    Public 日常業務_バイタル_前回_呼吸 As String
    Public 日常業務_バイタル_前回_血圧_高 As String
    Public 日常業務_バイタル_前回_血圧_低 As String
    Public 日常業務_バイタル_前回_体温 As String
    Public 日常業務_バイタル_前回_酸素 As String

    Public 日常業務_バイタル_前回_コメント As String


    Public 居住利用_対象年月日 As Date
    Public 居住利用_利用者氏名 As String
    Public 居住利用_居室情報 As String
    Public 居住利用_表示用通番 As Integer
    Public 居住利用_家賃 As Integer
    Public 居住利用_外出_外泊状況 As String


    Public 居住利用_対象外の合計値 As Integer '介護保険対象外、家賃のみの部分

    ''' <summary>
    ''' Recomputed on every read, so it reflects the current list contents. The row total is the
    ''' non-insurance amount plus whatever cデータ_居住利用.Calc合計金額 sums from 居住利用_有料サービス_リスト.
    ''' </summary>
    Public ReadOnly Property 居住利用_行全体の合計金額 As Integer
        Get
            居住利用_行全体の合計金額 = 居住利用_対象外の合計値 + cデータ_居住利用.Calc合計金額(Me.居住利用_有料サービス_リスト)
        End Get

    End Property


    ''' <summary>
    ''' Passed as a whole to cデータ_居住利用.Calc合計金額 by 居住利用_行全体の合計金額, so adding or removing items
    ''' changes that total immediately.
    ''' </summary>
    Public 居住利用_有料サービス_リスト As List(Of cデータ_居住利用) 'データを1行ずつ持ち、データのcode同士で足す処理とする
    Public 居住利用_提供したサービス種類List As _SS(Of String) = New _SS(Of String)(True)
    Public 居住利用_通所日付別専用の保険外単独サービス_略称 As String

    Public 売掛入金管理_データ As cV4_データ_売掛入金

    ''' <summary>
    ''' Returns True when the row cannot be set up for home care support. This is the case when the
    ''' cached user is not valid (IsYuko False), when there is no insured-card data or its HihoNo is
    ''' empty, or when its SinseiKubun contains "その他". Otherwise it returns False.
    ''' </summary>
    Public ReadOnly Property 居宅支援_Is設定不可 As Boolean
        Get
            If Me.利用者キャッシュデータ IsNot Nothing Then
                If Me.利用者キャッシュデータ.IsYuko = False Then Return True
            ElseIf Me.被保険者証データ IsNot Nothing Then
            End If

            ' When 被保険者証データ is Nothing, OrElse stops before HihoNo is read, so the check cannot
            ' dereference Nothing.
            If Me.被保険者証データ Is Nothing OrElse Me.被保険者証データ.HihoNo = "" Then Return True

            ' InStr returns 0 when the text is absent, so any position above 0 means "その他" appears
            ' somewhere in SinseiKubun.
            If Me.被保険者証データ IsNot Nothing AndAlso InStr(Me.被保険者証データ.SinseiKubun, "その他") > 0 Then Return True

            Return False

        End Get
    End Property

    ''' <summary>
    ''' 並び順を決定する関数
    ''' </summary>
    ''' <param name="o"></param>
    ''' <returns></returns>
    Public Function CompareTo(o As Object) As Integer Implements IComparable.CompareTo '並び順を決定する関数

        ' TypeOf is False for Nothing as well, so comparing with Nothing also throws here.
        If Not TypeOf o Is c一覧表示_データクラス Then Throw New ArgumentException("o must be of type 'MyType'")

        Dim other As c一覧表示_データクラス = CType(o, c一覧表示_データクラス)

        ' Both start as the default Date. A mode with no matching Case leaves them unchanged, and
        ' the date comparison below then normally returns 0.
        Dim d1 As Date, _
            d2 As Date

        ' Date modes only load d1 and d2 and fall through to the shared comparison at the end. なし
        ' and the three text modes return directly.
        Select Case 一覧_ソート_mode
            Case en.一覧_ソート_Mode.利用者_被保険者証_有効期限
                ' The expiry is stored as text, so text that IsDate rejects, including an empty
                ' string, is treated as an unset date. Valid text is parsed through
                ' FCLib.DateJp.CDate.
                If IsDate(Me.Dis被保険者証有効期限) = False Then
                    d1 = Nothing
                Else
                    d1 = FCLib.DateJp.CDate(Me.Dis被保険者証有効期限)
                End If
                If IsDate(other.Dis被保険者証有効期限) = False Then
                    d2 = Nothing
                Else
                    d2 = FCLib.DateJp.CDate(other.Dis被保険者証有効期限)
                End If

            Case en.一覧_ソート_Mode.居宅サービス計画_日付_居宅計画書
                d1 = Me.Dis居宅サービス計画Date
                d2 = other.Dis居宅サービス計画Date

            Case en.一覧_ソート_Mode.居宅サービス計画_日付_予防計画書
                d1 = Me.Dis予防サービス計画Date
                d2 = other.Dis予防サービス計画Date

            Case en.一覧_ソート_Mode.居宅サービス計画_日付_経過記録
                d1 = Me.Dis経過記録Date
                d2 = other.Dis経過記録Date

            Case en.一覧_ソート_Mode.居宅サービス計画_日付_モニタリングOr評価表
                d1 = Me.DisモニタリングOr評価表Date
                d2 = other.DisモニタリングOr評価表Date

            Case en.一覧_ソート_Mode.アセスメント_日付_簡易
                d1 = Me.Dis簡易アセスメントDate
                d2 = other.Dis簡易アセスメントDate

            Case en.一覧_ソート_Mode.アセスメント_日付_ガイドライン
                d1 = Me.DisガイドラインDate
                d2 = other.DisガイドラインDate

            Case en.一覧_ソート_Mode.アセスメント_日付_包括的自立支援
                d1 = Me.Dis包括的自立支援Date
                d2 = other.Dis包括的自立支援Date

            Case en.一覧_ソート_Mode.アセスメント_日付_基本調査票
                d1 = Me.Dis担当者会議Date
                d2 = other.Dis担当者会議Date

            Case en.一覧_ソート_Mode.提供サービス計画_日付
                d1 = Me.Dis提供サービス計画Date
                d2 = other.Dis提供サービス計画Date

            Case en.一覧_ソート_Mode.提供サービス報告_日付
                d1 = Me.Dis提供サービス報告Date
                d2 = other.Dis提供サービス報告Date

            Case en.一覧_ソート_Mode.提供サービス計画_訪問看護指示書_開始日付
                d1 = Me.Dis提供サービス計画_訪問看護指示書_開始Date
                d2 = other.Dis提供サービス計画_訪問看護指示書_開始Date

            Case en.一覧_ソート_Mode.提供サービス計画_訪問看護指示書_終了日付
                d1 = Me.Dis提供サービス計画_訪問看護指示書_終了Date
                d2 = other.Dis提供サービス計画_訪問看護指示書_終了Date

            Case en.一覧_ソート_Mode.提供サービス計画_訪問看護情報提供書_日付
                d1 = Me.Dis提供サービス計画_訪問看護情報提供書Date
                d2 = other.Dis提供サービス計画_訪問看護情報提供書Date

            Case en.一覧_ソート_Mode.機能訓練加算1_達成日
                d1 = Me.Dis機能訓練加算1_達成日
                d2 = other.Dis機能訓練加算1_達成日

            Case en.一覧_ソート_Mode.機能訓練加算2_達成日
                d1 = Me.Dis機能訓練加算2_達成日
                d2 = other.Dis機能訓練加算2_達成日

            Case en.一覧_ソート_Mode.提供_経過記録_日付
                d1 = Me.Dis提供_経過記録Date
                d2 = other.Dis提供_経過記録Date


            ' Every pair compares equal, so the sort key gives no order of its own.
            Case en.一覧_ソート_Mode.なし
                Return 0
            Case en.一覧_ソート_Mode.利用者_申請区分
                ' Text is compared with the VB string operators, which follow the file's Option
                ' Compare setting. For example, "A" against "B" returns -1.
                If Me.Dis申請区分 < other.Dis申請区分 Then
                    Return -1
                ElseIf Me.Dis申請区分 > other.Dis申請区分 Then
                    Return 1
                Else
                    Return 0
                End If
            Case en.一覧_ソート_Mode.利用者_住所
                ' Both rows must have 利用者キャッシュデータ set, or reading jusyo fails.
                If Me.利用者キャッシュデータ.jusyo < other.利用者キャッシュデータ.jusyo Then
                    Return -1
                ElseIf Me.利用者キャッシュデータ.jusyo > other.利用者キャッシュデータ.jusyo Then
                    Return 1
                Else
                    Return 0
                End If
            Case en.一覧_ソート_Mode.利用者_被保険者番号
                If Me.Dis被保険者番号 < other.Dis被保険者番号 Then
                    Return -1
                ElseIf Me.Dis被保険者番号 > other.Dis被保険者番号 Then
                    Return 1
                Else
                    Return 0
                End If

        End Select

        ' A null date is replaced by 1900/1/1 so that it sorts ahead of any real date. For
        ' example, with the 居宅計画書 mode, a row whose date is unset compared to a row with any later
        ' date returns -1 and goes first. A row with a date compared to an unset one returns 1.
        If FCLib.mAdo.isNullDate(d1) Then
            d1 = FCLib.DateJp.CDate("1900/1/1")
        Else
            ' The date is formatted through fc.d日付関係 into date text and time text and parsed back,
            ' so only what those two texts keep affects the ordering.
            d1 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(d1) & " " & fc.d日付関係.時間HM(d1, False))
        End If
        If FCLib.mAdo.isNullDate(d2) Then
            d2 = FCLib.DateJp.CDate("1900/1/1")
        Else
            d2 = FCLib.DateJp.CDate(fc.d日付関係.西暦YMD(d2) & " " & fc.d日付関係.時間HM(d2, False))
        End If

        '前のほうが日付が古い
        If d1 < d2 Then
            ' Ascending order: the row with the earlier date is placed before the other.
            Return -1 '-1は前
        ElseIf d1 > d2 Then
            Return 1 'は後ろ
        Else
            Return 0

        End If
    End Function

End Class
