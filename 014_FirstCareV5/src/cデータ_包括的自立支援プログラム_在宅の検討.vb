' Keeps one home-return and home-support review for a care recipient: caregiving capacity, living
' environment, available services, social activities, emergency arrangements and family guidance.
' The record is bound to table T_アセスメント_包括的自立支援_在宅医療の検討 through its base class. Saving and
' deleting run the base-class step first and then forward to an ExecuterOf計画書系_新規_複写_削除 built
' around this instance. The interface members give that workflow its hooks: key assignment for a
' new record, a copy flag, and the same seven care-check-table records for new, copy and delete.
' PrintKeikakusyo lays the form out as absolutely positioned c印刷_Cell objects and queues them on
' m印刷処理.PrintDataListOfList.
Imports FCLib
Imports FCLib.en

Public Class cデータ_包括的自立支援プログラム_在宅の検討
    Inherits Abstractデータ_アセスメント_包括的自立支援プログラム
    Implements ITargetExecuterOf計画書系_新規_複写_削除

    ''' <summary>
    ''' Per-recipient sequence number. It is set only in 新規作成時の処理AtSaveDataLocked when a new record
    ''' is saved, and PrintKeikakusyo does not print it.
    ''' </summary>
    Public 作成番号 As Integer
    Public 作成年月日 As Date
    ''' <summary>
    ''' The String answers below hold option labels. PrintKeikakusyo checks a box only when the
    ''' field exactly equals the label printed beside it, here "あり" or "なし". Any other value, an
    ''' empty string or Nothing leaves every box of that item unchecked.
    ''' </summary>
    Public 主介護者 As String
    Public 介護意欲 As String
    Public 健康状態 As String
    Public 就労 As String
    Public 介護可能時間 As String
    Public 精神的負担感 As String
    ''' <summary>
    ''' 面会の頻度_回 is the count printed in parentheses. 面会の頻度_期間 chooses which of 週, 月 or 年 gets a
    ''' circle, and it must equal that text exactly.
    ''' </summary>
    Public 面会の頻度_回 As String
    Public 面会の頻度_期間 As String
    Public 副介護者 As String
    ''' <summary>
    ''' Year and month parts of the caregiving period. They are printed as （年月）, with four spaces
    ''' standing in for an empty part.
    ''' </summary>
    Public 介護期間_年 As String
    Public 介護期間_月 As String
    Public 家族関係 As String
    Public 育児 As String
    Public 身体的負担感 As String
    Public 経済的負担感 As String
    Public 外出外泊_回 As String
    Public 外出外泊_期間 As String
    ''' <summary>
    ''' Free-text note for section 1. The printout wraps it with m印刷処理.MakeSentence using a width
    ''' argument of 33 and keeps at most two lines. 特記事項2 to 特記事項6 follow the same rule for sections
    ''' 2 to 6.
    ''' </summary>
    Public 特記事項1 As String
    Public 福祉用具の利用 As String
    Public 福祉用具の充足度 As String
    Public 住宅改修の必要性 As String
    ''' <summary>
    ''' 住宅環境_家, 住宅環境_自室, 住宅環境_種類 and 住居環境_回数 are four independent choices. Each is printed as its
    ''' own box row in the 住宅環境 area of section 2.
    ''' </summary>
    Public 住宅環境_家 As String
    Public 住宅環境_自室 As String
    Public 住宅環境_種類 As String
    Public 住居環境_回数 As String
    Public 特記事項2 As String
    ''' <summary>
    ''' Flags for whether each service exists in the recipient's area. PrintKeikakusyo packs them
    ''' into arrays in this field order, so that order must stay aligned with the printed row
    ''' labels.
    ''' </summary>
    Public 居住地域_訪問介護 As Boolean
    Public 居住地域_訪問入浴介護 As Boolean
    Public 居住地域_訪問看護 As Boolean
    Public 居住地域_訪問リハ As Boolean
    Public 居住地域_居宅療養管理指導 As Boolean
    Public 居住地域_通所介護 As Boolean
    Public 居住地域_通所リハ As Boolean
    Public 居住地域_介護老人福祉施設 As Boolean
    Public 居住地域_介護老人保健施設 As Boolean
    Public 居住地域_介護療養型医療施設 As Boolean
    Public 居住地域_施設_その他 As Boolean
    ''' <summary>
    ''' Willingness-to-use flags, one for each 居住地域_ flag above. Each is printed in the box column
    ''' to the right of its 居住地域_ partner.
    ''' </summary>
    Public 利用意思_訪問介護 As Boolean
    Public 利用意思_訪問入浴介護 As Boolean
    Public 利用意思_訪問看護 As Boolean
    Public 利用意思_訪問リハ As Boolean
    Public 利用意思_居宅療養管理指導 As Boolean
    Public 利用意思_通所介護 As Boolean
    Public 利用意思_通所リハ As Boolean
    Public 利用意思_介護老人福祉施設 As Boolean
    Public 利用意思_介護老人保健施設 As Boolean
    Public 利用意思_介護療養型医療施設 As Boolean
    Public 利用意思_施設_その他 As Boolean
    ''' <summary>
    ''' Second group of services: rental, short stays, group living, designated facilities,
    ''' purchase, renovation and other. This group is printed in the right-hand block, which has no
    ''' spacer row.
    ''' </summary>
    Public 居住地域_福祉用具貸与 As Boolean
    Public 居住地域_短期入所生活介護 As Boolean
    Public 居住地域_短期入所療養介護 As Boolean
    Public 居住地域_認知症対応型共同生活介護 As Boolean
    Public 居住地域_特定施設入所者生活介護 As Boolean
    Public 居住地域_福祉用具購入 As Boolean
    Public 居住地域_住宅改修 As Boolean
    Public 居住地域_サービス_その他 As Boolean
    Public 利用意思_福祉用具貸与 As Boolean
    Public 利用意思_短期入所生活介護 As Boolean
    Public 利用意思_短期入所療養介護 As Boolean
    Public 利用意思_認知症対応型共同生活介護 As Boolean
    Public 利用意思_特定施設入所者生活介護 As Boolean
    Public 利用意思_福祉用具購入 As Boolean
    Public 利用意思_住宅改修 As Boolean
    Public 利用意思_サービス_その他 As Boolean
    Public 特記事項3 As String
    Public 趣味 As String
    Public 散歩 As String
    Public 付き合い As String
    Public 老人クラブの参加 As String
    Public 買物 As String
    Public その他の活動 As String
    Public 特記事項4 As String
    Public 主治医 As String
    Public 家族間の連絡網 As String
    Public 入院受入先 As String
    Public 特記事項5 As String
    Public 介護方法の指導 As String
    Public 社会資源の利用方法 As String
    Public 社会資源の利用費用 As String
    Public 特記事項6 As String

#Region " 新規作成時 "
    ''' <summary>
    ''' Created with Me in the constructor. SaveData_Lock直後, SaveData_Ado and DeleteData_Ado all
    ''' forward to it, so every construction path must create it before any save or delete.
    ''' </summary>
    Private Property executor新規_複写 As ExecuterOf計画書系_新規_複写_削除
    ''' <summary>
    ''' Backing field for IsRunning複写処理. It starts False and changes only through that property.
    ''' </summary>
    Private _Is複写 As Boolean = False

    ''' <summary>
    ''' Appends one fresh instance of each of the seven care-check-table classes to argList, in
    ''' table order 1 to 7, each with the same SQL_Find filter. Only the filter is set here; nothing
    ''' is read from the database. Entries already in argList are kept, and the seven go after them.
    ''' </summary>
    Private Sub Create関連データリストインスタンスExtracted(ByVal argList As List(Of cデータ_基本))
        Dim Target1 As cデータ_包括的自立支援プログラム_ケアチェック表1
        Dim Target2 As cデータ_包括的自立支援プログラム_ケアチェック表2
        Dim Target3 As cデータ_包括的自立支援プログラム_ケアチェック表3
        Dim Target4 As cデータ_包括的自立支援プログラム_ケアチェック表4
        Dim Target5 As cデータ_包括的自立支援プログラム_ケアチェック表5
        Dim Target6 As cデータ_包括的自立支援プログラム_ケアチェック表6
        Dim Target7 As cデータ_包括的自立支援プログラム_ケアチェック表7
        ' The filter is built from 登録seq番号 at call time, so it follows whatever key the instance
        ' holds at that moment. For example, 登録seq番号 = 15 gives "登録Seq番号 = 15". The number is
        ' formatted straight into the condition text.
        Dim searchSql As String = String.Format("登録Seq番号 = {0}", 登録seq番号)
        Target1 = New cデータ_包括的自立支援プログラム_ケアチェック表1
        Target1.SQL_Find = searchSql
        Target2 = New cデータ_包括的自立支援プログラム_ケアチェック表2
        Target2.SQL_Find = searchSql
        Target3 = New cデータ_包括的自立支援プログラム_ケアチェック表3
        Target3.SQL_Find = searchSql
        Target4 = New cデータ_包括的自立支援プログラム_ケアチェック表4
        Target4.SQL_Find = searchSql
        Target5 = New cデータ_包括的自立支援プログラム_ケアチェック表5
        Target5.SQL_Find = searchSql
        Target6 = New cデータ_包括的自立支援プログラム_ケアチェック表6
        Target6.SQL_Find = searchSql
        Target7 = New cデータ_包括的自立支援プログラム_ケアチェック表7
        Target7.SQL_Find = searchSql
        argList.Add(Target1)
        argList.Add(Target2)
        argList.Add(Target3)
        argList.Add(Target4)
        argList.Add(Target5)
        argList.Add(Target6)
        argList.Add(Target7)

    End Sub
    ''' <summary>
    ''' New, delete and copy all receive the identical set of seven related records. None of the
    ''' three uses adoObj.
    ''' </summary>
    Public Sub Create新規作成時_関連データリストインスタンス(ByVal argList As List(Of cデータ_基本), ByVal adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create新規作成時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub
    Public Sub Create削除時_関連データリストインスタンス(ByVal argList As List(Of cデータ_基本), ByVal adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create削除時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub
    Public Sub Create複写作成時_関連データリストインスタンス(ByVal argList As List(Of cデータ_基本), ByVal adoObj As cAdo) Implements ITargetExecuterOf計画書系_新規_複写_削除.Create複写作成時_関連データリストインスタンス
        Create関連データリストインスタンスExtracted(argList)
    End Sub
    ''' <summary>
    ''' Copy-in-progress flag required by the interface, stored in _Is複写 with no other logic.
    ''' </summary>
    Public Property IsRunning複写処理 As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.IsRunning複写処理
        Get
            Return _Is複写
        End Get
        Set(value As Boolean)
            _Is複写 = value
        End Set
    End Property
    ''' <summary>
    ''' Fills the keys of a new record. The recipient key and name come from the user currently
    ''' selected in mFirstCare_共通情報, and both numbers come from mBrivariaModule.Get最大_計画基準番号_改 on
    ''' the open adoObj. The function always returns True; nothing here checks the values it looked
    ''' up.
    ''' </summary>
    Public Function 新規作成時の処理AtSaveDataLocked(ByVal adoObj As cAdo) As Boolean Implements ITargetExecuterOf計画書系_新規_複写_削除.新規作成時の処理AtSaveDataLocked
        ' The name is looked up through mCashManager with the same selected key, so FK_利用者 and
        ' 利用者氏名 refer to the same person.
        FK_利用者 = mFirstCare_共通情報.Selected利用者Key
        利用者氏名 = mCashManager.Get利用者情報(mFirstCare_共通情報.Selected利用者Key).simei


        登録seq番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_アセスメント_包括的自立支援_在宅医療の検討", "登録seq番号", True, "")
        作成番号 = mBrivariaModule.Get最大_計画基準番号_改(adoObj, "T_アセスメント_包括的自立支援_在宅医療の検討", "作成番号", False,
                                  String.Format("[FK_利用者] = '{0}'", mFirstCare_共通情報.Selected利用者Key))

        Return True
    End Function

#End Region

#Region " クラス初期化 "

    ''' <summary>
    ''' Returns the runtime type of the instance rather than a fixed type, so a derived class would
    ''' report its own type.
    ''' </summary>
    Public Overrides Function GetDataClassType() As Type
        Return Me.GetType
    End Function

#Region " コンストラクタ "

    ''' <summary>
    ''' Default construction passes no item list and binds the record to the same table name that
    ''' 新規作成時の処理AtSaveDataLocked uses for its number lookups.
    ''' </summary>
    Public Sub New()
        Me.New(Nothing, "T_アセスメント_包括的自立支援_在宅医療の検討")
    End Sub
    Public Sub New(itemList As List(Of cItemData), tblName As String)
        MyBase.New(itemList, tblName)
        ' The executor is created after the base constructor has run and is handed this instance,
        ' the object that implements the interface members above.
        executor新規_複写 = New ExecuterOf計画書系_新規_複写_削除(Me)
    End Sub
#End Region

    ''' <summary>
    ''' Right after the lock is taken, this step is handled entirely by the executor; the base-class
    ''' version is not called.
    ''' </summary>
    Public Overrides Function SaveData_Lock直後(adoObj As cAdo, isNew As Boolean) As Boolean
        Return executor新規_複写.SaveData_Lock直後(adoObj, isNew)
    End Function
    Public Overrides Function SaveData_Ado(adoObj As cAdo, isNew As Boolean) As Boolean
        ' The base save runs first, and a False result stops here. The executor's save step
        ' therefore runs only after this record's own save has succeeded.
        If Not MyBase.SaveData_Ado(adoObj, isNew) Then Return False
        Return executor新規_複写.SaveData_Ado(adoObj, isNew)
    End Function
    Public Overrides Function DeleteData_Ado(adoObj As cAdo) As Boolean
        ' Delete uses the same order: the base-class delete must return True before the executor
        ' runs.
        If Not MyBase.DeleteData_Ado(adoObj) Then Return False
        Return executor新規_複写.DeleteData_Ado(adoObj)
    End Function

#End Region


    ''' <summary>
    ''' Builds the whole form as c印刷_Cell objects in strList and appends that list to
    ''' m印刷処理.PrintDataListOfList; nothing is drawn here. Positions are absolute: each left is an
    ''' offset from lineTop (0), and each top is an offset from インデント or 最終行. Moving a block
    ''' therefore means changing its constants. Field values are read through Me.
    ''' </summary>
    Public Overrides Sub PrintKeikakusyo(ByVal printWidth As Integer, ByVal KihonData As FirstCareV5.cデータ_包括的自立支援プログラム_在宅の検討)
        Const GOTHIC As String = "ＭＳ ゴシック"
        Dim oneLineStr(0) As String

        Dim 最終行 As Integer
        Dim i As Integer
        Dim strList As List(Of c印刷_Cell)
        ' These locals share their names with fields, so inside this method the bare names mean
        ' the locals. The fields must be reached as Me.介護期間_月 and Me.介護期間_年.
        Dim 介護期間_月 As String
        Dim 介護期間_年 As String




        ' lineTop stays 0 and acts as the horizontal origin. インデント starts at 100 and is the
        ' vertical origin for the header and section 1.
        Dim lineTop As Integer = 0
        Dim インデント As Integer = 100
        strList = New List(Of c印刷_Cell)

        Dim oneCell As c印刷_Cell

        '▼▼▼ヘッダタイトル▼▼▼
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 12
            .NoFrame = True
            .Text1 = "在宅復帰および在宅支援の検討"
            .TextAlignH = 印刷セル_テキスト印刷位置.中央
            .left = lineTop
            .top = インデント
            .height = 60
            ' 1520 + 60 = 1580 is the full width used by every heading and 特記事項 box.
            .width = 1520 + 60

        End With

        ' Blank cell at left 240, top 160, width 900. It only serves as the source for the copy to
        ' its right, which carries the recipient's name.
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .FontBold = True
            .NoFrame = True
            .Text1 = ""
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 60 * 4
            .top = インデント + 60
            .height = 60
            .width = 30 * 30
        End With

        ' CellCopy is given the current cell and strList and returns the next cell in the given
        ' direction. The following lines change only what differs, leaving font, size and frame as
        ' they were on the source cell.
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.右, 1)
        oneCell.Text1 = "要介護者等の氏名：" & 利用者氏名

        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 9
            .FontBold = True
            .NoFrame = True
            .Text1 = "包括的自立支援プログラム"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1300
            .top = インデント
            .height = 60
            .width = 60 * 5
        End With


        インデント = インデント + 100



        '▲▲▼▼▼  ア セ ス メ ン ト ▼▼▼▲▲
        '▲▲▼▼▼ 1.介護力　▼▼▼▲▲
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "１.介護力"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop
            .top = インデント
            .height = 60
            .width = 1520 + 60
        End With

        ' Label column at left 40. Each later label is a downward copy, so the label order here
        ' must match the row order of the option columns at 450 and 650.
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "主介護者"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 40
            .top = インデント + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "介護意欲"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "主介護者の健康状態"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "主介護者の就労"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "介護可能時間"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "精神的負担感"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "面会の頻度"
        '----------
        oneCell = New c印刷_Cell
        ' First option column at 450. Each row shows its first option with ■ when the field equals
        ' that exact text, and with □ otherwise. The column at 650 tests the same field against
        ' the other option, so at most one box of a pair is checked, and none when the field holds
        ' anything else.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "あり"
            If Me.主介護者 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450
            .top = インデント + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "積極的"
        If Me.介護意欲 = "積極的" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "よい"
        If Me.健康状態 = "よい" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.就労 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        ' In Visual Basic a Nothing string compares equal to "", so an unset field also prints the
        ' empty parentheses instead of failing.
        If Me.介護可能時間 <> "" Then
            oneCell.Text1 = "　(" & Me.介護可能時間 & ")"
        Else
            oneCell.Text1 = "　(　)"
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.精神的負担感 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If


        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        If Me.面会の頻度_回 <> "" Then
            oneCell.Text1 = "　(" & Me.面会の頻度_回 & ")"
        Else
            oneCell.Text1 = "　(　)"
        End If


        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "なし"
            If Me.主介護者 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450 + 200
            .top = インデント + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "消極的"
        If Me.介護意欲 = "消極的" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "悪い"
        If Me.健康状態 = "悪い" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.就労 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If

        ' This row has no second option. The cell holds the unit label instead, moved to 600 so it
        ' sits just after the value in parentheses.
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "時間／日"
        oneCell.left = lineTop + 600
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.精神的負担感 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        ' The copy inherits left 600 from the unit-label row above, so this box is set back to
        ' 650.
        oneCell.left = lineTop + 650
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "回／週・月・年"
        ' Unit label for the visit-frequency row, again at 600.
        oneCell.left = lineTop + 600


        '木ツキ
        oneCell = New c印刷_Cell
        ' Bare cells without text overlay the "週・月・年" wording. The cell whose unit equals 面会の頻度_期間
        ' gets WithCircle = 20. They sit at left 700, 775 and 850, at top インデント + 370 = 570. For
        ' any other value, including empty, none of these lines sets a circle.
        strList.Add(oneCell)
        With oneCell
            If 面会の頻度_期間 = "週" Then
                .WithCircle = 20
            End If
            .left = lineTop + 700
            .top = インデント + 370
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.右, 1)
        If 面会の頻度_期間 = "月" Then
            oneCell.WithCircle = 20
        End If
        oneCell.left = lineTop + 775
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.右, 1)
        If 面会の頻度_期間 = "年" Then
            oneCell.WithCircle = 20
        End If
        oneCell.left = lineTop + 850

        '----------
        oneCell = New c印刷_Cell
        ' The right half of section 1 mirrors the left: labels at 900, option columns at 1300 and
        ' 1500.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "副介護者"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 900
            .top = インデント + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "介護期間"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "主介護者との家族関係"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "主介護者の育児"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "身体的負担感"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "経済的負担感"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "外出＋外泊の頻度"
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "あり"
            If Me.副介護者 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1300
            .top = インデント + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        介護期間_年 = Space(4)
        介護期間_月 = Space(4)
        ' Both parts default to four spaces so the bracket keeps its width. For example, 年 "3"
        ' with an empty 月 prints "（3年    月）".
        If Me.介護期間_年 <> "" Then 介護期間_年 = Me.介護期間_年
        If Me.介護期間_月 <> "" Then 介護期間_月 = Me.介護期間_月
        oneCell.Text1 = String.Format("（{0}年{1}月）", 介護期間_年, 介護期間_月)
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "よい"
        If Me.家族関係 = "よい" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.育児 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.身体的負担感 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.経済的負担感 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        If Me.外出外泊_回 <> "" Then
            oneCell.Text1 = "　(" & Me.外出外泊_回 & ")"
        Else
            oneCell.Text1 = "　(　)"
        End If

        '----------

        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "なし"
            If Me.副介護者 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1500
            .top = インデント + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        ' The period row has no second option, so the copied text is cleared and this column stays
        ' aligned row by row with the labels.
        oneCell.Text1 = ""
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "悪い"
        If Me.家族関係 = "悪い" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.育児 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.身体的負担感 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.経済的負担感 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        ' Unit label at 1450. Its three circle cells are at 1550, 1625 and 1700, which are the
        ' left-half positions shifted by 850.
        oneCell.Text1 = "回／週・月・年"
        oneCell.left = lineTop + 1450

        '木ツキ
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            If 外出外泊_期間 = "週" Then
                .WithCircle = 20
            End If
            .left = lineTop + 850 + 700
            .top = インデント + 370
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.右, 1)
        If 外出外泊_期間 = "月" Then
            oneCell.WithCircle = 20
        End If
        oneCell.left = lineTop + 850 + 775
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.右, 1)
        If 外出外泊_期間 = "年" Then
            oneCell.WithCircle = 20
        End If
        oneCell.left = lineTop + 850 + 850


        '----------
        oneCell = New c印刷_Cell
        ' Framed note box for section 1 at top インデント + 400 = 600. The unframed cell copied from it
        ' below carries the text.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = False
            .Text1 = "特記事項："
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 50
            .top = インデント + 400
            .height = 70
            .width = 1520 + 60
        End With

        ' MakeSentence breaks the note using a width argument of 33, and the result is read from
        ' index 1, leaving index 0 unused. ReDim Preserve to bound 2 makes indexes 1 and 2 exist
        ' even when fewer lines come back, so a missing line is Nothing. It also drops any further
        ' lines, so at most two lines print.
        oneLineStr = m印刷処理.MakeSentence(Me.特記事項1, 33, vbCrLf, False)
        ReDim Preserve oneLineStr(2)
        ' The text cell is copied in place, then given font 8 and height 30. It is moved 20 down
        ' and to left 250, inside the frame and to the right of "特記事項：".
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.なし, 1)
        oneCell.Text1 = oneLineStr(1)
        oneCell.Text2 = oneLineStr(2)
        oneCell.FontName = GOTHIC
        oneCell.Fontsize = 8
        oneCell.height = 30 * 1

        oneCell.top = インデント + 420
        oneCell.left = lineTop + 250
        oneCell.NoFrame = True


        '▲▲▼▼▼ 2.生活環境　▼▼▼▲▲
        最終行 = インデント + 480
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "２.生活環境"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop
            .top = 最終行
            .height = 60
            .width = 1520 + 60
        End With

        ' There are only three labels, but each option column has four rows. The 住宅環境 label row
        ' carries 持ち家/借家, and the 自室 row beneath it has no label of its own.
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "福祉用具の利用"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 40
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "住宅改修の必要性"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "住宅環境"
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "あり"
            If Me.福祉用具の利用 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "不要"
        If Me.住宅改修の必要性 = "不要" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "持ち家"
        If Me.住宅環境_家 = "持ち家" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "自室あり"
        If Me.住宅環境_自室 = "自室あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "なし"
            If Me.福祉用具の利用 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450 + 200
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "必要"
        If Me.住宅改修の必要性 = "必要" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "借家"
        If Me.住宅環境_家 = "借家" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "自室なし"
        If Me.住宅環境_自室 = "自室なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If


        '----------
        oneCell = New c印刷_Cell
        ' Right block of section 2. 福祉用具の充足度 takes the first row, the second row is cleared to
        ' line up with 住宅改修, and the last two rows show 一戸建て/集合住宅 and １階/２階以上 from the columns at
        ' 900 and 1100.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "福祉用具の充足度"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 900
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = ""
        ' -------------
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "一戸建て"
        If Me.住宅環境_種類 = "一戸建て" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "１階"
        If Me.住居環境_回数 = "１階" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If

        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = ""
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 900 + 200
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = ""
        ' -------------
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "集合住宅"
        If Me.住宅環境_種類 = "集合住宅" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "２階以上"
        If Me.住居環境_回数 = "２階以上" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If

        ' -------------
        oneCell = New c印刷_Cell
        ' 充足 and 不足 are separate new cells on the first row only, at 1300 and 1500.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "充足"
            If Me.福祉用具の充足度 = "充足" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1300
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "不足"
            If Me.福祉用具の充足度 = "不足" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1500
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        '----------

        oneCell = New c印刷_Cell
        ' Note box at 最終行 + 250 = 930, with its text cell 20 lower.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = False
            .Text1 = "特記事項："
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 50
            .top = 最終行 + 250
            .height = 70
            .width = 1520 + 60
        End With
        oneLineStr = m印刷処理.MakeSentence(Me.特記事項2, 33, vbCrLf, False)
        ReDim Preserve oneLineStr(2)
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.なし, 1)
        oneCell.Text1 = oneLineStr(1)
        oneCell.Text2 = oneLineStr(2)
        oneCell.FontName = GOTHIC
        oneCell.Fontsize = 8
        oneCell.height = 30 * 1

        oneCell.top = 最終行 + 270
        oneCell.left = lineTop + 250
        oneCell.NoFrame = True


        '▲▲▼▼▼ 3.利用できる社会資源　▼▼▼▲▲
        最終行 = 最終行 + 330
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "３.利用できる社会資源"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop
            .top = 最終行
            .height = 60
            .width = 1520 + 60
        End With
        ' Two-line column headings (Text1 and Text2) at 500. They are copied to the right for the
        ' willingness column.
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "居住地域に"
            .Text2 = "ある"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 500
            .top = 最終行 + 50
            .height = 80
            .width = 220
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.右, 1)
        oneCell.Text1 = "利用する"
        oneCell.Text2 = "意志あり"

        '----------
        oneCell = New c印刷_Cell
        ' Twelve label rows starting at 最終行 + 150. The eighth row (index 7) is blank and separates
        ' home services from facilities. The flag arrays below list their values in this same
        ' order.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "訪問介護(ﾎｰﾑﾍﾙﾌﾟｻｰﾋﾞｽ)"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 40
            .top = 最終行 + 50 * 3
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "訪問入浴介護"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "訪問看護"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "訪問ﾘﾊﾋﾞﾘﾃｰｼｮﾝ"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "居宅療養管理指導"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "通所介護(ﾃﾞｲｻｰﾋﾞｽ)"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "通所ﾘﾊﾋﾞﾘﾃｰｼｮﾝ(ﾃﾞｲｹｱ)"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = ""
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "介護老人福祉施設"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "介護老人保健施設"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "介護療養型医療施設"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "その他"


        '-----

        Dim 居住地域あり() As Boolean _
        = {Me.居住地域_訪問介護, Me.居住地域_訪問入浴介護, Me.居住地域_訪問看護, Me.居住地域_訪問リハ, Me.居住地域_居宅療養管理指導,
            Me.居住地域_通所介護, Me.居住地域_通所リハ,
            False,
            Me.居住地域_介護老人福祉施設, Me.居住地域_介護老人保健施設, Me.居住地域_介護療養型医療施設, Me.居住地域_施設_その他}

        ' The arrays index the flags by printed row. The literal False at index 7 of both
        ' twelve-element arrays pairs with the blank spacer row. The two eight-element arrays for
        ' the right block have no spacer. Adding or reordering a service means changing the labels
        ' and the arrays together.
        Dim 居住地域あり意志() As Boolean _
        = {Me.利用意思_訪問介護, Me.利用意思_訪問入浴介護, Me.利用意思_訪問看護, Me.利用意思_訪問リハ, Me.利用意思_居宅療養管理指導,
            Me.利用意思_通所介護, Me.利用意思_通所リハ,
            False,
            Me.利用意思_介護老人福祉施設, Me.利用意思_介護老人保健施設, Me.利用意思_介護療養型医療施設, Me.利用意思_施設_その他}

        Dim 居住地域ありサービス() As Boolean _
        = {Me.居住地域_福祉用具貸与, Me.居住地域_短期入所生活介護, Me.居住地域_短期入所療養介護, Me.居住地域_認知症対応型共同生活介護, Me.居住地域_特定施設入所者生活介護,
            Me.居住地域_福祉用具購入, Me.居住地域_住宅改修, Me.居住地域_サービス_その他}

        Dim 居住地域あり意志サービス() As Boolean _
        = {Me.利用意思_福祉用具貸与, Me.利用意思_短期入所生活介護, Me.利用意思_短期入所療養介護, Me.利用意思_認知症対応型共同生活介護, Me.利用意思_特定施設入所者生活介護,
            Me.利用意思_福祉用具購入, Me.利用意思_住宅改修, Me.利用意思_サービス_その他}

        ' The first box of each column is created explicitly from index 0. The loop after it
        ' starts at 1 and copies downward once per remaining element, so the column has exactly as
        ' many rows as the array has elements.
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            If 居住地域あり(0) Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 560
            .top = 最終行 + 150
            .height = 50
            .width = 60 * 5
        End With

        ' i runs 1 to 11, producing rows 2 to 12 of the column at 560, one for each label row.
        For i = 1 To 居住地域あり.Length - 1
            oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
            ' Index 7 is the blank spacer row, so neither flag is read for it and the box text
            ' copied from the row above is cleared.
            If i <> 7 Then
                If 居住地域あり(i) Then
                    oneCell.Text1 = "■"
                Else
                    oneCell.Text1 = "□"
                End If
            Else
                oneCell.Text1 = ""
            End If
        Next
        '----------
        oneCell = New c印刷_Cell
        ' Willingness column at 770, built the same way from 居住地域あり意志, with the same handling of
        ' index 7.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            If 居住地域あり意志(0) Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 770
            .top = 最終行 + 150
            .height = 50
            .width = 60 * 5
        End With

        For i = 1 To 居住地域あり意志.Length - 1
            oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
            If i <> 7 Then
                If 居住地域あり意志(i) Then
                    oneCell.Text1 = "■"
                Else
                    oneCell.Text1 = "□"
                End If
            Else
                oneCell.Text1 = ""
            End If
        Next

        '-----
        oneCell = New c印刷_Cell
        ' Headings for the right block at 1400 and to its right, above the box columns at 1460 and
        ' 1670.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "居住地域に"
            .Text2 = "ある"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1400
            .top = 最終行 + 50
            .height = 80
            .width = 220
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.右, 1)
        oneCell.Text1 = "利用する"
        oneCell.Text2 = "意志あり"

        '----------サービス１
        oneCell = New c印刷_Cell
        ' Eight label rows at left 900, with the same starting top as the left block, so the first
        ' eight rows of both blocks line up.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "福祉用具貸与"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 900
            .top = 最終行 + 50 * 3
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "短期入所生活介護(特養)"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "短期入所療養介護(老健等)"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "認知症対応型共同生活介護"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "特定施設入所者生活介護"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "福祉用具購入"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "住宅改修"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "その他"


        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            If 居住地域ありサービス(0) Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1460
            .top = 最終行 + 150
            .height = 50
            .width = 60 * 5
        End With
        ' No spacer here: index 0 is the box above, and indexes 1 to 7 map to the seven copies
        ' below it.
        For i = 1 To 居住地域ありサービス.Length - 1
            oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
            If 居住地域ありサービス(i) Then
                oneCell.Text1 = "■"
            Else
                oneCell.Text1 = "□"
            End If
        Next
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            If 居住地域あり意志サービス(0) Then
                .Text1 = "■"
            Else
                .Text1 = "□"
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1670
            .top = 最終行 + 150
            .height = 50
            .width = 60 * 5
        End With

        For i = 1 To 居住地域あり意志サービス.Length - 1
            oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
            If 居住地域あり意志サービス(i) Then
                oneCell.Text1 = "■"
            Else
                oneCell.Text1 = "□"
            End If
        Next

        '----------
        oneCell = New c印刷_Cell
        ' Note box at 最終行 + 50 * 15, 750 below the section heading and past the twelve-row left
        ' block.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = False
            .Text1 = "特記事項："
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 50
            .top = 最終行 + 50 * 15
            .height = 70
            .width = 1520 + 60
        End With

        oneLineStr = m印刷処理.MakeSentence(Me.特記事項3, 33, vbCrLf, False)
        ReDim Preserve oneLineStr(2)
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.なし, 1)
        oneCell.Text1 = oneLineStr(1)
        oneCell.Text2 = oneLineStr(2)
        oneCell.FontName = GOTHIC
        oneCell.Fontsize = 8
        oneCell.height = 30 * 1

        oneCell.top = 最終行 + 50 * 15 + 20
        oneCell.left = lineTop + 250
        oneCell.NoFrame = True


        '▲▲▼▼▼ 4.社会活動への参加　▼▼▼▲▲
        最終行 = 最終行 + 830
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "４.社会活動への参加"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop
            .top = 最終行
            .height = 60
            .width = 1520 + 60
        End With

        ' Same two-option layout as section 1. Labels are at 40 and 900, option columns at 450/650
        ' and 1300/1500, with three rows in each half.
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "趣味"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 40
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "散歩"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "付き合い(近所、友人)"
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "あり"
            If Me.趣味 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.散歩 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.付き合い = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "なし"
            If Me.趣味 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450 + 200
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.散歩 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.付き合い = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If


        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "老人クラブの参加"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 900
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "買物"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "その他の活動"
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "あり"
            If Me.老人クラブの参加 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1300
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.買物 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.その他の活動 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "なし"
            If Me.老人クラブの参加 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1500
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.買物 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.その他の活動 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If

        '----------
        oneCell = New c印刷_Cell
        ' Note box at 最終行 + 200 = 2040, with its text 20 lower.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = False
            .Text1 = "特記事項："
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 50
            .top = 最終行 + 200
            .height = 70
            .width = 1520 + 60
        End With
        oneLineStr = m印刷処理.MakeSentence(Me.特記事項4, 33, vbCrLf, False)
        ReDim Preserve oneLineStr(2)
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.なし, 1)
        oneCell.Text1 = oneLineStr(1)
        oneCell.Text2 = oneLineStr(2)
        oneCell.FontName = GOTHIC
        oneCell.Fontsize = 8
        oneCell.height = 30 * 1
        oneCell.top = 最終行 + 220
        oneCell.left = lineTop + 250
        oneCell.NoFrame = True

        '▲▲▼▼▼ 5.緊急時の対応　▼▼▼▲▲
        最終行 = 最終行 + 290
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "５.緊急時の対応"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop
            .top = 最終行
            .height = 60
            .width = 1520 + 60
        End With

        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "主治医"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 40
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "家族間の連絡網"

        '----------

        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "あり"
            If Me.主治医 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "あり"
        If Me.家族間の連絡網 = "あり" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "なし"
            If Me.主治医 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450 + 200
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "なし"
        If Me.家族間の連絡網 = "なし" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If

        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "入院受け入れ先"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 900
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With


        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "あり"
            If Me.入院受入先 = "あり" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1300
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With

        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "なし"
            If Me.入院受入先 = "なし" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 1500
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With

        '----------

        oneCell = New c印刷_Cell
        ' Note box at 最終行 + 150 = 2280.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = False
            .Text1 = "特記事項："
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 50
            .top = 最終行 + 150
            .height = 70
            .width = 1520 + 60
        End With
        oneLineStr = m印刷処理.MakeSentence(Me.特記事項5, 33, vbCrLf, False)
        ReDim Preserve oneLineStr(2)
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.なし, 1)
        oneCell.Text1 = oneLineStr(1)
        oneCell.Text2 = oneLineStr(2)
        oneCell.FontName = GOTHIC
        oneCell.Fontsize = 8
        oneCell.height = 30 * 1
        oneCell.top = 最終行 + 170
        oneCell.left = lineTop + 250
        oneCell.NoFrame = True


        '▲▲▼▼▼ 6.家族への指導　▼▼▼▲▲
        最終行 = 最終行 + 240
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "６.家族への指導"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop
            .top = 最終行
            .height = 60
            .width = 1520 + 60
        End With

        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "介護方法の指導"
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 40
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "社会資源の利用方法"
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "社会資源の利用費用"
        '----------
        oneCell = New c印刷_Cell
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "受けた"
            If Me.介護方法の指導 = "受けた" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "知っている"
        If Me.社会資源の利用方法 = "知っている" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "知っている"
        If Me.社会資源の利用費用 = "知っている" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        '----------
        oneCell = New c印刷_Cell
        ' This second option column is at 450 + 250 = 700, 50 further right than the 650 used in
        ' the other sections.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = True
            .Text1 = "受けていない"
            If Me.介護方法の指導 = "受けていない" Then
                .Text1 = "■" & .Text1
            Else
                .Text1 = "□" & .Text1
            End If
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 450 + 250
            .top = 最終行 + 50
            .height = 50
            .width = 60 * 5
        End With
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "知らない"
        If Me.社会資源の利用方法 = "知らない" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.下, 1)
        oneCell.Text1 = "知らない"
        If Me.社会資源の利用費用 = "知らない" Then
            oneCell.Text1 = "■" & oneCell.Text1
        Else
            oneCell.Text1 = "□" & oneCell.Text1
        End If


        '----------
        oneCell = New c印刷_Cell
        ' Final note box at 最終行 + 200 = 2570, with its text at 2590.
        strList.Add(oneCell)
        With oneCell
            .FontName = GOTHIC
            .Fontsize = 10
            .NoFrame = False
            .Text1 = "特記事項："
            .TextAlignH = 印刷セル_テキスト印刷位置.左
            .left = lineTop + 50
            .top = 最終行 + 200
            .height = 70
            .width = 1520 + 60
        End With
        oneLineStr = m印刷処理.MakeSentence(Me.特記事項6, 33, vbCrLf, False)
        ReDim Preserve oneLineStr(2)
        oneCell = oneCell.CellCopy(oneCell, strList, 印刷セル_コピー方向.なし, 1)
        oneCell.Text1 = oneLineStr(1)
        oneCell.Text2 = oneLineStr(2)
        oneCell.FontName = GOTHIC
        oneCell.Fontsize = 8
        oneCell.height = 30 * 1
        oneCell.top = 最終行 + 220
        oneCell.left = lineTop + 250
        oneCell.NoFrame = True
        ' All cells of this form go into one list appended to PrintDataListOfList. Each call
        ' appends another list, so calling twice adds the form twice.
        m印刷処理.PrintDataListOfList.Add(strList)


    End Sub

End Class
