''' <summary>
''' Holds one welfare-equipment rental plan for a care recipient: header fields kept in the table
''' named by the default constructor, plus four owned child lists (selected equipment, issues and
''' goals, reasons needed, proposed equipment). Load, save and delete act on the header through the
''' base class first, then on the four lists in a fixed order, and stop at the first failure;
''' ClearData follows the same order. Before a save, SaveData_Lock直後 numbers a new plan and copies
''' its key, user key and user name into every list, so the keys the lists carry come from that
''' step. The Get_Combined functions lay the print tables of two lists side by side, row by row, for
''' the printed forms.
''' </summary>
Public Class cデータ_サービス計画_提供サービス計画書_福祉用具
    Inherits cデータ_基本

#Region "サービス計画_提供_福祉用具個別援助計画書"

    ''' <summary>
    ''' Primary key of the plan. For a new plan it is numbered in SaveData_Lock直後 across the whole
    ''' table, and it becomes the parent key for all four child lists.
    ''' </summary>
    Public PK_福祉用具貸与計画書 As Integer
    ''' <summary>
    ''' Plan number counted per user, not per table. _管理番号 shows it padded to four digits.
    ''' </summary>
    Public 計画書番号 As Integer
    Public FK_利用者 As String
    Public 利用者_氏名 As String
    Public 基準年月 As String
    Public 作成日 As Date                      ' metsles2は作成者をhtmlタグ形式が多い
    Public 作成者 As String                    ' metsles2は作成者をhtmlタグ形式が多い
    Public 介護度 As String
    Public 認定期間_開始_年月日 As Date   ' 0001/1/1は未記入と見る
    Public 認定期間_終了_年月日 As Date   ' 0001/1/1は未記入と見る
    Public 利用者_住所_郵便番号 As String
    Public 利用者_住所_都道府県 As String
    Public 利用者_住所_市区町村 As String
    Public 利用者_住所_番地以下 As String
    Public 利用者_TEL As String
    Public 利用者_FAX As String
    Public 支援事業所_PK_事業所キー As String
    Public 担当ケアマネジャー As String            ' 印刷は担当ケアマネジャー（FK_担当ケアマネジャー）を使用
    Public 相談者 As String
    Public ご本人との続柄 As String
    Public 相談日 As Date   ' 0001/1/1は未記入と見る
    Public ご相談内容 As String
    Public ケアマネジャーとの相談日 As Date   ' 0001/1/1は未記入と見る
    Public ケアマネジャーとの相談記録 As String
    Public 身体状況ADL_現在日付_年月日 As Date   ' 0001/1/1は未記入と見る
    ''' <summary>
    ''' Held as one string such as "170.5"; the _整数 and _小数 properties below read and write the two
    ''' sides of the dot.
    ''' </summary>
    Public 身体状況ADL_身長 As String                  ' 整数６桁小数２桁
    Public 身体状況ADL_体重 As String                  ' 整数６桁小数２桁
    Public 身体状況ADL_寝返り As String                 ' 補助具、見守り等
    Public 身体状況ADL_起き上がり As String
    Public 身体状況ADL_立ち上がり As String
    Public 身体状況ADL_歩行 As String
    Public 身体状況ADL_移乗 As String
    Public 身体状況ADL_座位 As String
    Public 身体状況ADL_移動 As String   ' 自宅内では 　　外出時は

    Public 身体状況ADL_排泄 As String
    Public 身体状況ADL_入浴 As String
    Public 身体状況ADL_その他 As String
    Public 身体状況ADL_疾病 As String
    Public 身体状況ADL_麻痺 As String
    Public 他のサービス利用状況1 As String
    Public 他のサービス利用状況2 As String
    Public 他のサービス利用状況3 As String
    Public 他のサービス利用状況4 As String
    Public 他のサービス利用状況5 As String
    Public 他のサービス利用状況6 As String
    Public 他のサービス利用状況7 As String
    Public 他のサービス利用状況8 As String
    Public 家族構成_主介護者 As String
    Public 利用している福祉用具 As String
    Public 日常生活自立度_障害 As String
    Public 日常生活自立度_認知症 As String   ' 1自立,10,20,30,40,3A, 3B,4,M
    Public 特記事項 As String
    Public ご本人の気持ち_確認状態 As String       ' 直接, 間接(ご家族等からお聞きした内容を記載)
    Public ご本人の気持ち_内容 As String

    Public 生活に対する意向_ご本人 As String   ' 印刷では「生活に対する意向（本人）」としています。「意向（利用者）」という文字列は使わないでください。
    Public 生活に対する意向_ご家族 As String
    Public 総合的な援助方針 As String   ' 印刷では「総合的な援助の方向性」とします。「援助方針」か「援助の方向性」か。
    Public 生活全般の解決すべき課題 As String   ' H29年_以前用データ項目。印刷OK
    Public 住環境_住居 As String
    Public 住環境_階数 As String
    Public 住環境_エレベーター_有無 As String
    Public 住環境_備考 As String
    Public 福祉用具利用目標 As String   ' H29年_以前用データ項目。印刷OK
    Public 達成度 As String   ' H29年_以前用データ項目。H29.4以降は「達成度_達成」「達成度_一部達成」「達成度_未達成」を使う（別々）
    Public 達成状況詳細 As String   ' H29年_以前用データ項目。印刷OK

    Public 納入予定日 As Date   ' 0001/1/1は未記入と見る
    Public 留意点 As String

    Public エディション As Integer
    Public 身体状況ADL_屋内歩行 As String
    Public 身体状況ADL_屋外歩行 As String
    Public 身体状況ADL_食事 As String
    Public 身体状況ADL_更衣 As String
    Public 身体状況ADL_意思の伝達 As String
    Public 身体状況ADL_視覚聴覚 As String
    Public 身体状況ADL_特記事項 As String
    Public モニタリング実施日 As Date
    Public 前回実施日 As Date
    Public お話を伺った人 As String
    Public お話を伺った人他 As String
    Public 確認手段 As String
    Public 身体状況ADLの変化_有無 As String
    Public 身体状況ADLの変化_内容 As String
    Public 意欲_中黒_意向等の変化_有無 As String  ' column 意欲・意向等の変化_有無, as the screen's Tag names it
    Public 意欲_中黒_意向等の変化_内容 As String
    Public 介護環境1の変化_有無 As String
    Public 介護環境1の変化_内容 As String
    Public 介護環境2の変化_有無 As String
    Public 介護環境2の変化_内容 As String
    Public 見直しの必要性_有無 As String
    Public 見直しの必要性_内容 As String
    Public 次回実施予定日 As Date
    Public 説明日 As Date
    Public 説明担当者名 As String

    ''' <summary>
    ''' The four child lists are created empty with the object and are loaded, saved, deleted and
    ''' cleared together with the header, tied to it by PK_福祉用具貸与計画書.
    ''' </summary>
    Private m選定福祉用具リスト As New cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具リスト
    Private m課題と目標リスト As New cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標リスト
    Private m必要な理由リスト As New cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由リスト
    Private m提案福祉用具リスト As New cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具リスト

    ''' <summary>
    ''' Replacing a list through a setter changes which object is saved and loaded; the new object
    ''' gets its keys only when SaveData_Lock直後 next runs.
    ''' </summary>
    Public Property 選定福祉用具リスト() As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具リスト
        Get
            Return m選定福祉用具リスト
        End Get
        Set(ByVal value As cデータ_サービス計画_提供サービス計画書_福祉用具_選定福祉用具リスト)
            m選定福祉用具リスト = value
        End Set
    End Property
    Public Property 課題と目標リスト() As cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標リスト
        Get
            Return m課題と目標リスト
        End Get
        Set(ByVal value As cデータ_サービス計画_提供サービス計画書_福祉用具_課題と目標リスト)
            m課題と目標リスト = value
        End Set
    End Property
    Public Property 必要な理由リスト() As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由リスト
        Get
            Return m必要な理由リスト
        End Get
        Set(ByVal value As cデータ_サービス計画_提供サービス計画書_福祉用具_必要な理由リスト)
            m必要な理由リスト = value
        End Set
    End Property
    Public Property 提案福祉用具リスト() As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具リスト
        Get
            Return m提案福祉用具リスト
        End Get
        Set(ByVal value As cデータ_サービス計画_提供サービス計画書_福祉用具_提案福祉用具リスト)
            m提案福祉用具リスト = value
        End Set
    End Property

    ''' <summary>意欲・意向等の変化 under the name the screen's code and the prints read.</summary>
    Public ReadOnly Property 意欲意向等の変化_有無() As String
        Get
            Return 意欲_中黒_意向等の変化_有無
        End Get
    End Property
    ''' <summary>
    ''' Same alias as 意欲意向等の変化_有無, for the 内容 column.
    ''' </summary>
    Public ReadOnly Property 意欲意向等の変化_内容() As String
        Get
            Return 意欲_中黒_意向等の変化_内容
        End Get
    End Property

    Public ReadOnly Property _管理番号() As String
        Get
            ' Joins the user key and the zero-padded plan number, e.g. FK_利用者 "A01" and 計画書番号 7
            ' give "A01_0007".
            Return FK_利用者 + "_" + 計画書番号.ToString("0000")
        End Get
    End Property
#End Region


    Public Overrides Function GetDataClassType() As System.Type
        ' Returns the runtime type, so a derived class reports its own type rather than this one.
        Return Me.GetType()
    End Function

    ''' <summary>
    ''' Integer part of the height string, e.g. "170.5" reads as "170"; setting it keeps the
    ''' existing fraction.
    ''' </summary>
    Property 身体状況ADL_身長_整数() As String
        Get
            Return Get整数(身体状況ADL_身長)
        End Get
        Set(ByVal value As String)
            Set整数(身体状況ADL_身長, value)
        End Set
    End Property
    ''' <summary>
    ''' Fraction part of the height string, e.g. "170.5" reads as "5"; setting it keeps the existing
    ''' integer part.
    ''' </summary>
    Property 身体状況ADL_身長_小数() As String
        Get
            Return Get小数(身体状況ADL_身長)
        End Get
        Set(ByVal value As String)
            Set小数(身体状況ADL_身長, value)
        End Set
    End Property

    ''' <summary>
    ''' Integer part of the weight string, handled the same way as the height.
    ''' </summary>
    Property 身体状況ADL_体重_整数() As String
        Get
            Return Get整数(身体状況ADL_体重)
        End Get
        Set(ByVal value As String)
            Set整数(身体状況ADL_体重, value)
        End Set
    End Property
    ''' <summary>
    ''' Fraction part of the weight string, handled the same way as the height.
    ''' </summary>
    Property 身体状況ADL_体重_小数() As String
        Get
            Return Get小数(身体状況ADL_体重)
        End Get
        Set(ByVal value As String)
            Set小数(身体状況ADL_体重, value)
        End Set
    End Property

    ''' <summary>
    ''' The field is passed ByRef so these helpers work straight on 身長 or 体重. Returns the trimmed
    ''' text up to the first dot, or the whole trimmed text when there is no dot: " 62.30 " gives
    ''' "62", "62" gives "62".
    ''' </summary>
    Private Function Get整数(ByRef m変数 As String) As String
        Dim s As String = m変数.Trim
        Dim i As Integer = s.IndexOf(".")
        If i > -1 Then
            s = s.Substring(0, i)
        End If
        Return s
    End Function
    ''' <summary>
    ''' Puts the new integer text in front of the old dot and fraction: "170.5" with value "165"
    ''' becomes "165.5". With no dot the value replaces the whole string.
    ''' </summary>
    Private Sub Set整数(ByRef m変数 As String, ByVal value As String)
        Dim s As String = m変数.Trim
        Dim i As Integer = s.IndexOf(".")
        If i > -1 Then
            m変数 = value + s.Substring(i, s.Length - i)
        Else
            m変数 = value
        End If
    End Sub
    ''' <summary>
    ''' Returns the text after the first dot, so "62.30" gives "30" and "62." gives "". A string
    ''' with no dot has no fraction and yields "".
    ''' </summary>
    Private Function Get小数(ByRef m変数 As String) As String
        Dim s As String = m変数.Trim
        Dim i As Integer = s.IndexOf(".")
        If i > -1 Then
            i = i + 1
            s = s.Substring(i, s.Length - i)
        Else
            s = ""
        End If
        Return s
    End Function
    ''' <summary>
    ''' Rebuilds the string around the new fraction: "170.5" with "3" becomes "170.3", with ""
    ''' becomes "170" with the dot dropped, and "170" with "3" becomes "170.3". With no dot and an
    ''' empty value the field is left as it was, untrimmed.
    ''' </summary>
    Private Sub Set小数(ByRef m変数 As String, ByVal value As String)
        Dim s As String = m変数.Trim
        Dim i As Integer = s.IndexOf(".")
        If i > -1 Then
            If value = "" Then
                m変数 = s.Substring(0, i)
            Else
                m変数 = s.Substring(0, i) + "." + value
            End If
        Else
            If value <> "" Then
                m変数 = s + "." + value
            End If
        End If
    End Sub


    Public Sub New()
        ' Default form binds to the plan table with no item list.
        Me.New(Nothing, "T_サービス計画_提供_福祉用具貸与個別援助計画書")
    End Sub
    Public Sub New(ByVal itemList As System.Collections.Generic.List(Of cItemData), ByVal tblName As String)
        MyBase.New(itemList, tblName)

        ' Passes the keys, the user name, the height and weight strings and エディション to the base
        ' class's ModifyList; the other fields are not named here.
        Me.ModifyList("PK_福祉用具貸与計画書")
        Me.ModifyList("計画書番号")
        Me.ModifyList("FK_利用者")
        Me.ModifyList("利用者_氏名")
        Me.ModifyList("身体状況ADL_身長")
        Me.ModifyList("身体状況ADL_体重")
        Me.ModifyList("エディション")

    End Sub

    ' 親IDを再設定する必要がある場合等で、データを保存する直前に、ダミーデータをDBにinsertしLocK
    Public Overrides Function SaveData_Lock直後(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean

        ' Numbering is done only for a new plan; an existing plan keeps its key, number and user.
        If isNew = True Then
            ' 新規作成の場合
            ' 計画基準一連番号（基準単位で1から始まり続き番号）を探しセットする
            Me.PK_福祉用具貸与計画書 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_福祉用具貸与個別援助計画書", "PK_福祉用具貸与計画書", True, "")
            ' The plan number is numbered only among rows of the selected user. A Nothing key
            ' becomes an empty string, and single quotes are doubled so the key stays inside the
            ' quoted literal of the filter.
            Me.計画書番号 = Get最大_計画基準番号_改(adoObj, "T_サービス計画_提供_福祉用具貸与個別援助計画書", "計画書番号", False, String.Format("[FK_利用者] = '{0}'", If(mFirstCare_共通情報.Selected利用者Key, "").Replace("'", "''")))

            ' The user is taken from the shared selected-user state, the same key used in the
            ' filter above, and the name is looked up from the cache by that key.
            Me.FK_利用者 = mFirstCare_共通情報.Selected利用者Key
            Me.利用者_氏名 = mCashManager.Get利用者情報(Me.FK_利用者).simei

        End If

        ' まず外部キーをセットしておく。
        Me.選定福祉用具リスト.FK_親キー = Me.PK_福祉用具貸与計画書
        Me.課題と目標リスト.FK_親キー = Me.PK_福祉用具貸与計画書
        Me.必要な理由リスト.FK_親キー = Me.PK_福祉用具貸与計画書
        Me.提案福祉用具リスト.FK_親キー = Me.PK_福祉用具貸与計画書
        Me.選定福祉用具リスト.FK_利用者 = Me.FK_利用者
        Me.課題と目標リスト.FK_利用者 = Me.FK_利用者
        Me.必要な理由リスト.FK_利用者 = Me.FK_利用者
        Me.提案福祉用具リスト.FK_利用者 = Me.FK_利用者
        Me.選定福祉用具リスト.利用者_氏名 = Me.利用者_氏名
        Me.課題と目標リスト.利用者_氏名 = Me.利用者_氏名
        Me.必要な理由リスト.利用者_氏名 = Me.利用者_氏名
        Me.提案福祉用具リスト.利用者_氏名 = Me.利用者_氏名

        ' Returns True in every case; nothing in this step reports failure.
        Return True
    End Function
    Public Overrides Function SaveData_Ado(ByVal adoObj As FCLib.cAdo, ByVal isNew As Boolean) As Boolean
        ' The header is written first; if it fails, none of the lists is saved.
        Dim ret As Boolean = MyBase.SaveData_Ado(adoObj, isNew)
        If ret = False Then Return False

        ' Lists are saved in a fixed order, and each later save runs only while every earlier one
        ' has succeeded.
        ret = Me.選定福祉用具リスト.SaveData_Ado(adoObj, isNew)
        If ret Then ret = Me.課題と目標リスト.SaveData_Ado(adoObj, isNew)
        If ret Then ret = Me.必要な理由リスト.SaveData_Ado(adoObj, isNew)
        If ret Then ret = Me.提案福祉用具リスト.SaveData_Ado(adoObj, isNew)

        ' The user's management information is updated only after the header and all four lists
        ' saved.
        If ret Then Call mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return ret

    End Function
    Public Overrides Function DeleteData_Ado(ByVal adoObj As FCLib.cAdo) As Boolean
        ' Deletes the header first, then each list's rows by the plan key, stopping at the first
        ' failure.
        Dim ret As Boolean = MyBase.DeleteData_Ado(adoObj)
        If ret = False Then Return False

        ret = Me.選定福祉用具リスト.DeleteData_Ado(adoObj, Me.PK_福祉用具貸与計画書)
        If ret Then ret = Me.課題と目標リスト.DeleteData_Ado(adoObj, Me.PK_福祉用具貸与計画書)
        If ret Then ret = Me.必要な理由リスト.DeleteData_Ado(adoObj, Me.PK_福祉用具貸与計画書)
        If ret Then ret = Me.提案福祉用具リスト.DeleteData_Ado(adoObj, Me.PK_福祉用具貸与計画書)

        ' As with saving, the user's management information is updated only when every delete
        ' succeeded.
        If ret Then Call mCashManager.Update管理情報_利用者基本(adoObj, Me.FK_利用者, False)

        Return ret

    End Function

    Public Overrides Function LoadData(Optional ByVal defaultTblName As String = "", Optional ByVal defaultFindStr As String = "", Optional ByVal defaultOrderStr As String = "") As Boolean

        ' The header must load first because the lists are fetched by the PK_福祉用具貸与計画書 it fills
        ' in.
        Dim ret As Boolean = MyBase.LoadData(defaultTblName, defaultFindStr, defaultOrderStr)
        If ret = False Then Return False

        ' Lists load in the same fixed order, stopping at the first one that fails.
        ret = Me.選定福祉用具リスト.LoadDataByFK_親キー(Me.PK_福祉用具貸与計画書)
        If ret Then ret = Me.課題と目標リスト.LoadDataByFK_親キー(Me.PK_福祉用具貸与計画書)
        If ret Then ret = Me.必要な理由リスト.LoadDataByFK_親キー(Me.PK_福祉用具貸与計画書)
        If ret Then ret = Me.提案福祉用具リスト.LoadDataByFK_親キー(Me.PK_福祉用具貸与計画書)

        Return ret

    End Function
    Public Overrides Sub ClearData()
        ' Clears the header through the base class and then empties each list, leaving the lists
        ' as the same objects.
        MyBase.ClearData()
        Me.選定福祉用具リスト.Clear()
        Me.課題と目標リスト.Clear()
        Me.必要な理由リスト.Clear()
        Me.提案福祉用具リスト.Clear()
    End Sub
    ''' <summary>
    ''' Builds the older print table by pairing row i of the selected-equipment print table with row
    ''' i of the issues-and-goals print table. Each output row holds eight equipment column sets and
    ''' eight goal column sets, of which only the first four goal sets are filled.
    ''' </summary>
    Public Function Get_Combined印刷データテーブル_H26() As DataTable
        ' 「印刷データテーブル」を過去データ用前提として
        ' 課題と目標と選定と２つを１つにまとめる。
        ' つまり過去データ1に対し新データ２件が対応

        Dim myDataTable As New DataTable

        ' ヘッダを作る（過去データの空データはこれを使う）      
        With myDataTable.Columns
            ' Column names end in the set number 1 to 8, and the copy loops below depend on these
            ' exact names.
            For colIndex As Integer = 1 To 8
                .Add("品目" + CStr(colIndex), GetType(String))
                .Add("単位数" + CStr(colIndex), GetType(String))
                .Add("機種_型式" + CStr(colIndex), GetType(String))
                .Add("選定理由" + CStr(colIndex), GetType(String))
                .Add("利用開始日" + CStr(colIndex), GetType(String))
                .Add("利用状況の問題_なし" + CStr(colIndex), GetType(String))
                .Add("利用状況の問題_あり" + CStr(colIndex), GetType(String))
                .Add("点検結果_問題なし" + CStr(colIndex), GetType(String))
                .Add("点検結果_問題あり" + CStr(colIndex), GetType(String))
                .Add("今後の方針_継続" + CStr(colIndex), GetType(String))
                .Add("今後の方針_再検討" + CStr(colIndex), GetType(String))
                .Add("再検討の理由等" + CStr(colIndex), GetType(String))
                ' colIndex never exceeds 8 here, so all of these conditions hold and every goal
                ' column set 1 to 8 is added.
                If colIndex < 13 Then .Add("生活全般の解決すべき課題" + CStr(colIndex), GetType(String))
                If colIndex < 14 Then .Add("福祉用具利用目標" + CStr(colIndex), GetType(String))
                If colIndex < 15 Then .Add("達成度_達成" + CStr(colIndex), GetType(String))
                If colIndex < 16 Then .Add("達成度_一部達成" + CStr(colIndex), GetType(String))
                If colIndex < 17 Then .Add("達成度_未達成" + CStr(colIndex), GetType(String))
                If colIndex < 18 Then .Add("達成状況詳細" + CStr(colIndex), GetType(String))
            Next
        End With

        ' "old" is the selected-equipment table and "new" the issues-and-goals table; each is read
        ' once.
        Dim oldData As DataTable = 選定福祉用具リスト.Get_印刷データテーブル_H26
        Dim newData As DataTable = 課題と目標リスト.Get_印刷データテーブル_H26

        Dim rowcnt As Integer = 0

        ' The output has as many rows as the longer input: 3 equipment rows and 1 goal row give 3
        ' rows, with the goal columns of rows 2 and 3 left unset.
        rowcnt = System.Math.Max(oldData.Rows.Count, newData.Rows.Count)

        For rowIndex As Integer = 0 To rowcnt - 1
            Dim myNewRow As DataRow = myDataTable.NewRow

            ' Only rows that exist in the equipment table are copied; beyond its end those columns
            ' stay unset.
            If rowIndex <= oldData.Rows.Count - 1 Then

                For rowData As Integer = 1 To 8
                    myNewRow("品目" + CStr(rowData)) = oldData.Rows(rowIndex)("品目" + CStr(rowData))
                    myNewRow("単位数" + CStr(rowData)) = oldData.Rows(rowIndex)("単位数" + CStr(rowData))
                    myNewRow("機種_型式" + CStr(rowData)) = oldData.Rows(rowIndex)("機種_型式" + CStr(rowData))
                    myNewRow("選定理由" + CStr(rowData)) = oldData.Rows(rowIndex)("選定理由" + CStr(rowData))
                    myNewRow("利用開始日" + CStr(rowData)) = oldData.Rows(rowIndex)("利用開始日" + CStr(rowData))

                    ' When the first box of a pair is empty, both are printed as "□" (empty
                    ' boxes); otherwise both marks are copied as they are, so the second box is
                    ' never looked at alone.
                    If oldData.Rows(rowIndex)("利用状況の問題_なし" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("利用状況の問題_なし" + CStr(rowData)) = "□"
                        myNewRow("利用状況の問題_あり" + CStr(rowData)) = "□"
                    Else
                        myNewRow("利用状況の問題_なし" + CStr(rowData)) = oldData.Rows(rowIndex)("利用状況の問題_なし" + CStr(rowData))
                        myNewRow("利用状況の問題_あり" + CStr(rowData)) = oldData.Rows(rowIndex)("利用状況の問題_あり" + CStr(rowData))
                    End If

                    ' Same empty-box rule for the inspection result pair.
                    If oldData.Rows(rowIndex)("点検結果_問題なし" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("点検結果_問題なし" + CStr(rowData)) = "□"
                        myNewRow("点検結果_問題あり" + CStr(rowData)) = "□"
                    Else
                        myNewRow("点検結果_問題なし" + CStr(rowData)) = oldData.Rows(rowIndex)("点検結果_問題なし" + CStr(rowData))
                        myNewRow("点検結果_問題あり" + CStr(rowData)) = oldData.Rows(rowIndex)("点検結果_問題あり" + CStr(rowData))
                    End If

                    ' Same empty-box rule for the future plan pair.
                    If oldData.Rows(rowIndex)("今後の方針_継続" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("今後の方針_継続" + CStr(rowData)) = "□"
                        myNewRow("今後の方針_再検討" + CStr(rowData)) = "□"
                    Else
                        myNewRow("今後の方針_継続" + CStr(rowData)) = oldData.Rows(rowIndex)("今後の方針_継続" + CStr(rowData))
                        myNewRow("今後の方針_再検討" + CStr(rowData)) = oldData.Rows(rowIndex)("今後の方針_再検討" + CStr(rowData))
                    End If

                    myNewRow("再検討の理由等" + CStr(rowData)) = oldData.Rows(rowIndex)("再検討の理由等" + CStr(rowData))
                Next
            End If

            ' Only the first four goal column sets are copied from the goal table; sets 5 to 8
            ' stay unset.
            If rowIndex <= newData.Rows.Count - 1 Then
                For rowData As Integer = 1 To 4
                    myNewRow("生活全般の解決すべき課題" + CStr(rowData)) = newData.Rows(rowIndex)("生活全般の解決すべき課題" + CStr(rowData))
                    myNewRow("福祉用具利用目標" + CStr(rowData)) = newData.Rows(rowIndex)("福祉用具利用目標" + CStr(rowData))
                    ' The three achievement boxes are treated as a group: an empty 達成 prints all
                    ' three as "□", otherwise all three marks are copied as they are.
                    If newData.Rows(rowIndex)("達成度_達成" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("達成度_達成" + CStr(rowData)) = "□"
                        myNewRow("達成度_一部達成" + CStr(rowData)) = "□"
                        myNewRow("達成度_未達成" + CStr(rowData)) = "□"
                    Else
                        myNewRow("達成度_達成" + CStr(rowData)) = newData.Rows(rowIndex)("達成度_達成" + CStr(rowData))
                        myNewRow("達成度_一部達成" + CStr(rowData)) = newData.Rows(rowIndex)("達成度_一部達成" + CStr(rowData))
                        myNewRow("達成度_未達成" + CStr(rowData)) = newData.Rows(rowIndex)("達成度_未達成" + CStr(rowData))
                    End If
                    myNewRow("達成状況詳細" + CStr(rowData)) = newData.Rows(rowIndex)("達成状況詳細" + CStr(rowData))
                Next
            End If

            ' A row is added even when one side had no data, which keeps both sides aligned by
            ' index.
            myDataTable.Rows.Add(myNewRow)
        Next

        Return myDataTable
    End Function

    ''' <summary>
    ''' Builds the newer print table for reasons and proposals by pairing row i of the
    ''' reasons-needed print table with row i of the proposed-equipment print table.
    ''' </summary>
    Public Function Get_Combined印刷データテーブル_必要な理由_提案福祉用具_H30() As DataTable
        Dim myDataTable As New DataTable

        ' ヘッダを作る（過去データの空データはこれを使う）      
        With myDataTable.Columns
            ' Each row holds three reason column sets and ten proposal column sets.
            For colIndex As Integer = 1 To 10
                ' Reason columns exist only for sets 1 to 3, so the copy loop for reasons also
                ' stops at 3.
                If colIndex < 4 Then
                    .Add("※" + CStr(colIndex), GetType(String))
                    .Add("福祉用具が必要な理由" + CStr(colIndex), GetType(String))
                End If
                .Add("※との対応" + CStr(colIndex), GetType(String))
                .Add("種目" + CStr(colIndex), GetType(String))
                .Add("補記" + CStr(colIndex), GetType(String))
                .Add("提案品目_商品名" + CStr(colIndex), GetType(String))
                .Add("機種_型式_TAISコード" + CStr(colIndex), GetType(String))
                .Add("貸与価格_円" + CStr(colIndex), GetType(String))
                .Add("全国平均貸与価格_円" + CStr(colIndex), GetType(String))
                .Add("提案する理由" + CStr(colIndex), GetType(String))
                .Add("説明方法" + CStr(colIndex), GetType(String))
                .Add("採否" + CStr(colIndex), GetType(String))
            Next
        End With

        ' "old" is the reasons-needed table and "new" the proposed-equipment table.
        Dim oldData As DataTable = 必要な理由リスト.Get_印刷データテーブル_H30
        Dim newData As DataTable = 提案福祉用具リスト.Get_印刷データテーブル_H30

        Dim rowcnt As Integer = 0

        ' The row count is the longer of the two tables; the shorter side's columns stay unset in
        ' the extra rows.
        rowcnt = System.Math.Max(oldData.Rows.Count, newData.Rows.Count)

        For rowIndex As Integer = 0 To rowcnt - 1

            Dim myNewRow As DataRow = myDataTable.NewRow

            ' Copies the three reason sets only while the reasons table still has a row at this
            ' index.
            If rowIndex <= oldData.Rows.Count - 1 Then
                For rowData As Integer = 1 To 3
                    myNewRow("※" + CStr(rowData)) = oldData.Rows(rowIndex)("※" + CStr(rowData))
                    myNewRow("福祉用具が必要な理由" + CStr(rowData)) = oldData.Rows(rowIndex)("福祉用具が必要な理由" + CStr(rowData))
                Next
            End If

            ' Copies all ten proposal sets only while the proposals table still has a row at this
            ' index.
            If rowIndex <= newData.Rows.Count - 1 Then
                For rowData As Integer = 1 To 10
                    myNewRow("※との対応" + CStr(rowData)) = newData.Rows(rowIndex)("※との対応" + CStr(rowData))
                    myNewRow("種目" + CStr(rowData)) = newData.Rows(rowIndex)("種目" + CStr(rowData))
                    myNewRow("補記" + CStr(rowData)) = newData.Rows(rowIndex)("補記" + CStr(rowData))
                    myNewRow("提案品目_商品名" + CStr(rowData)) = newData.Rows(rowIndex)("提案品目_商品名" + CStr(rowData))
                    myNewRow("機種_型式_TAISコード" + CStr(rowData)) = newData.Rows(rowIndex)("機種_型式_TAISコード" + CStr(rowData))
                    myNewRow("貸与価格_円" + CStr(rowData)) = newData.Rows(rowIndex)("貸与価格_円" + CStr(rowData))
                    myNewRow("全国平均貸与価格_円" + CStr(rowData)) = newData.Rows(rowIndex)("全国平均貸与価格_円" + CStr(rowData))
                    myNewRow("提案する理由" + CStr(rowData)) = newData.Rows(rowIndex)("提案する理由" + CStr(rowData))
                    myNewRow("説明方法" + CStr(rowData)) = newData.Rows(rowIndex)("説明方法" + CStr(rowData))
                    myNewRow("採否" + CStr(rowData)) = newData.Rows(rowIndex)("採否" + CStr(rowData))
                Next
            End If

            ' As in the older table, every index up to the longer input produces one row.
            myDataTable.Rows.Add(myNewRow)
        Next

        Return myDataTable
    End Function

    ''' <summary>
    ''' Builds the newer print table by pairing row i of the issues-and-goals print table with row i
    ''' of the selected-equipment print table, and adds running row labels for both sides.
    ''' </summary>
    Public Function Get_Combined印刷データテーブル_課題目標_選定福祉用具_H30() As DataTable
        ' 「印刷データテーブル」を過去データ用前提として
        ' 課題と目標と選定と２つを１つにまとめる。
        ' つまり過去データ1に対し新データ２件が対応

        Dim myDataTable As New DataTable

        ' ヘッダを作る（過去データの空データはこれを使う）      
        With myDataTable.Columns
            ' Each output row has four goal column sets and eight equipment column sets, each set
            ' led by its own label column.
            For colIndex As Integer = 1 To 8
                If colIndex < 5 Then
                    .Add("目標_行" + CStr(colIndex), GetType(String))
                    .Add("生活全般の解決すべき課題" + CStr(colIndex), GetType(String))
                    .Add("福祉用具利用目標" + CStr(colIndex), GetType(String))
                    .Add("達成度_達成" + CStr(colIndex), GetType(String))
                    .Add("達成度_一部達成" + CStr(colIndex), GetType(String))
                    .Add("達成度_未達成" + CStr(colIndex), GetType(String))
                    .Add("達成状況詳細" + CStr(colIndex), GetType(String))
                End If
                .Add("福祉用具_行" + CStr(colIndex), GetType(String))
                .Add("品目" + CStr(colIndex), GetType(String))
                .Add("単位数" + CStr(colIndex), GetType(String))
                .Add("機種_型式" + CStr(colIndex), GetType(String))
                .Add("選定理由" + CStr(colIndex), GetType(String))
                .Add("利用開始日" + CStr(colIndex), GetType(String))
                .Add("利用状況の問題_なし" + CStr(colIndex), GetType(String))
                .Add("利用状況の問題_あり" + CStr(colIndex), GetType(String))
                .Add("点検結果_問題なし" + CStr(colIndex), GetType(String))
                .Add("点検結果_問題あり" + CStr(colIndex), GetType(String))
                .Add("今後の方針_継続" + CStr(colIndex), GetType(String))
                .Add("今後の方針_再検討" + CStr(colIndex), GetType(String))
                .Add("再検討の理由等" + CStr(colIndex), GetType(String))
            Next
        End With

        ' Here "new" is the issues-and-goals table and "old" the selected-equipment table, in the
        ' opposite order to the older function.
        Dim newData As DataTable = 課題と目標リスト.Get_印刷データテーブル_H30
        Dim oldData As DataTable = 選定福祉用具リスト.Get_印刷データテーブル_H30

        Dim rowcnt As Integer = 0
        ' Row count is the longer of the two tables; for example, 2 goal rows and 1 equipment row
        ' give 2 rows.
        rowcnt = System.Math.Max(oldData.Rows.Count, newData.Rows.Count)

        For rowIndex As Integer = 0 To rowcnt - 1

            Dim myNewRow As DataRow = myDataTable.NewRow

            ' Goal sets 1 to 4 are copied only while the goal table has a row at this index.
            If rowIndex <= newData.Rows.Count - 1 Then
                ' 課題と目標部
                For rowData As Integer = 1 To 4
                    myNewRow("生活全般の解決すべき課題" + CStr(rowData)) = newData.Rows(rowIndex)("生活全般の解決すべき課題" + CStr(rowData))
                    myNewRow("福祉用具利用目標" + CStr(rowData)) = newData.Rows(rowIndex)("福祉用具利用目標" + CStr(rowData))
                    ' Empty 達成 prints all three achievement boxes as "□", otherwise all three are
                    ' copied.
                    If newData.Rows(rowIndex)("達成度_達成" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("達成度_達成" + CStr(rowData)) = "□"
                        myNewRow("達成度_一部達成" + CStr(rowData)) = "□"
                        myNewRow("達成度_未達成" + CStr(rowData)) = "□"
                    Else

                        myNewRow("達成度_達成" + CStr(rowData)) = newData.Rows(rowIndex)("達成度_達成" + CStr(rowData))
                        myNewRow("達成度_一部達成" + CStr(rowData)) = newData.Rows(rowIndex)("達成度_一部達成" + CStr(rowData))
                        myNewRow("達成度_未達成" + CStr(rowData)) = newData.Rows(rowIndex)("達成度_未達成" + CStr(rowData))
                    End If

                    myNewRow("達成状況詳細" + CStr(rowData)) = newData.Rows(rowIndex)("達成状況詳細" + CStr(rowData))
                Next
            End If

            ' All eight equipment sets are copied only while the equipment table has a row at this
            ' index, using the same empty-box rule as the older table.
            If rowIndex <= oldData.Rows.Count - 1 Then
                ' 選定福祉用具部
                For rowData As Integer = 1 To 8


                    myNewRow("品目" + CStr(rowData)) = oldData.Rows(rowIndex)("品目" + CStr(rowData))
                    myNewRow("単位数" + CStr(rowData)) = oldData.Rows(rowIndex)("単位数" + CStr(rowData))
                    myNewRow("機種_型式" + CStr(rowData)) = oldData.Rows(rowIndex)("機種_型式" + CStr(rowData))
                    myNewRow("選定理由" + CStr(rowData)) = oldData.Rows(rowIndex)("選定理由" + CStr(rowData))
                    myNewRow("利用開始日" + CStr(rowData)) = oldData.Rows(rowIndex)("利用開始日" + CStr(rowData))

                    If oldData.Rows(rowIndex)("利用状況の問題_なし" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("利用状況の問題_なし" + CStr(rowData)) = "□"
                        myNewRow("利用状況の問題_あり" + CStr(rowData)) = "□"
                    Else
                        myNewRow("利用状況の問題_なし" + CStr(rowData)) = oldData.Rows(rowIndex)("利用状況の問題_なし" + CStr(rowData))
                        myNewRow("利用状況の問題_あり" + CStr(rowData)) = oldData.Rows(rowIndex)("利用状況の問題_あり" + CStr(rowData))
                    End If

                    If oldData.Rows(rowIndex)("点検結果_問題なし" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("点検結果_問題なし" + CStr(rowData)) = "□"
                        myNewRow("点検結果_問題あり" + CStr(rowData)) = "□"
                    Else
                        myNewRow("点検結果_問題なし" + CStr(rowData)) = oldData.Rows(rowIndex)("点検結果_問題なし" + CStr(rowData))
                        myNewRow("点検結果_問題あり" + CStr(rowData)) = oldData.Rows(rowIndex)("点検結果_問題あり" + CStr(rowData))
                    End If

                    If oldData.Rows(rowIndex)("今後の方針_継続" + CStr(rowData)).ToString.Equals("") = True Then
                        myNewRow("今後の方針_継続" + CStr(rowData)) = "□"
                        myNewRow("今後の方針_再検討" + CStr(rowData)) = "□"
                    Else
                        myNewRow("今後の方針_継続" + CStr(rowData)) = oldData.Rows(rowIndex)("今後の方針_継続" + CStr(rowData))
                        myNewRow("今後の方針_再検討" + CStr(rowData)) = oldData.Rows(rowIndex)("今後の方針_再検討" + CStr(rowData))
                    End If

                    myNewRow("再検討の理由等" + CStr(rowData)) = oldData.Rows(rowIndex)("再検討の理由等" + CStr(rowData))
                Next
            End If

            ' Goal labels run on across rows, four per row: k + rowIndex*4, so rowIndex 2, set 3
            ' gives 11. They are written whether or not the goal side had data.
            For rowData1 As Integer = 1 To 4
                myNewRow("目標_行" + CStr(rowData1)) = rowData1 + rowIndex * 4
            Next
            ' Equipment labels are written for every row too, eight per row.
            set福祉用具_行(rowIndex, myNewRow, "福祉用具_行")

            myDataTable.Rows.Add(myNewRow)
        Next

        Return myDataTable
    End Function

    ''' <summary>
    ''' Writes circled numbers into eight columns named by the col31 prefix plus 1 to 8. Output row
    ''' rowIndex, column k gets the number 8*rowIndex + k, so rowIndex 1, column 3 gets ⑪.
    ''' </summary>
    Public Sub set福祉用具_行(ByVal rowIndex As Integer, ByVal myNewRow As DataRow, ByVal col31 As String)

        ' Only rowIndex 0 to 3 are handled, covering ① to ㉜; for rowIndex 4 and above no case
        ' matches and the label columns stay unset.
        Select Case rowIndex

            Case 0
                myNewRow(col31 + CStr(1)) = "①"
                myNewRow(col31 + CStr(2)) = "②"
                myNewRow(col31 + CStr(3)) = "③"
                myNewRow(col31 + CStr(4)) = "④"
                myNewRow(col31 + CStr(5)) = "⑤"
                myNewRow(col31 + CStr(6)) = "⑥"
                myNewRow(col31 + CStr(7)) = "⑦"
                myNewRow(col31 + CStr(8)) = "⑧"

            Case 1
                myNewRow(col31 + CStr(1)) = "⑨"
                myNewRow(col31 + CStr(2)) = "⑩"
                myNewRow(col31 + CStr(3)) = "⑪"
                myNewRow(col31 + CStr(4)) = "⑫"
                myNewRow(col31 + CStr(5)) = "⑬"
                myNewRow(col31 + CStr(6)) = "⑭"
                myNewRow(col31 + CStr(7)) = "⑮"
                myNewRow(col31 + CStr(8)) = "⑯"

            Case 2
                myNewRow(col31 + CStr(1)) = "⑰"
                myNewRow(col31 + CStr(2)) = "⑱"
                myNewRow(col31 + CStr(3)) = "⑲"
                myNewRow(col31 + CStr(4)) = "⑳"
                myNewRow(col31 + CStr(5)) = "㉑"
                myNewRow(col31 + CStr(6)) = "㉒"
                myNewRow(col31 + CStr(7)) = "㉓"
                myNewRow(col31 + CStr(8)) = "㉔"

            Case 3
                myNewRow(col31 + CStr(1)) = "㉕"
                myNewRow(col31 + CStr(2)) = "㉖"
                myNewRow(col31 + CStr(3)) = "㉗"
                myNewRow(col31 + CStr(4)) = "㉘"
                myNewRow(col31 + CStr(5)) = "㉙"
                myNewRow(col31 + CStr(6)) = "㉚"
                myNewRow(col31 + CStr(7)) = "㉛"
                myNewRow(col31 + CStr(8)) = "㉜"


        End Select
    End Sub

End Class
